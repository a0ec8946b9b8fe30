' Dialog that deletes the ship whose code is typed into txtCode. After a confirmation, it checks
' that M_SHIP has a row for glbCompanyID and that code. It then deletes that row inside a
' transaction, and when DB_TYPE is 0 it also deletes the ship's mdb file. It then selects the
' matching row in frmMain's ship list and closes with OK. An unknown code closes with Cancel,
' while No or a failed delete leaves the dialog open.
Option Strict Off
Option Explicit On

Imports System.IO
Imports log4net
Imports System.Data.OleDb

Public Class frmShipDelete

    Private Shared ReadOnly log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Public Sub New()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        ' ＵＩ文言設定
        If glbAppInfo.LANG = LANG_TYPE.JPN Then
            ' The Japanese texts replace the designer texts only when the language is Japanese.
            setJText(Me, "船舶の削除", True, 0)
            setJText(lblGuide, "削除する船舶コード入力してください。", True, 0)
            setJText(lblCode, "コード:", True, 0)
            setJText(btnDelete, "削除", True, 0)
            setJText(btnCancel, "キャンセル", True, 0)
        End If

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    Private Sub frmShipDelete_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' The code box is emptied on every load.
        txtCode.Text = ""
        txtCode.SelectAll()

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    Private Sub frmShipDelete_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Once closed, the form is disposed, so each showing needs a new instance.
        Me.Dispose()
    End Sub
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim cnSYS As Object = Nothing
        Dim cmSYS As Object = Nothing
        Dim trsSYS As Object = Nothing
        Dim drSYS As Object = Nothing
        Dim SQLcmd As String
        Dim i As Integer

        ' An empty code jumps to TRAP1 without opening a connection. There, only disposal of the
        ' still-Nothing objects runs.
        If txtCode.Text = "" Then
            GoTo TRAP1
        End If

        ' DBオープン
        cnSYS = openDatabase(glbCNN_SYSDB)
        setCommandObj(cmSYS, cnSYS, "")

        ' 選択されている船舶に関連する全てのデータは削除されます。よろしいですか？
        glbMSG = setIfLangText("Are you sure to delete all relational data of selected ship?", "選択されている船舶に関連する全てのデータは削除されます。よろしいですか？")
        log.WarnFormat("[MESSAGE] {0}", glbMSG)
        If gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Question, CType(-1, MessageBoxDefaultButton)) = Windows.Forms.DialogResult.Yes Then

            log.WarnFormat("[UI] Click Yes")

            ' Single quotes in the code are doubled so the value stays inside the SQL literal; A'B
            ' becomes 'A''B'.
            SQLcmd = "SELECT * FROM M_SHIP WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_CODE='" & Replace(txtCode.Text, "'", "''") & "';"
            setCommandObj(cmSYS, Nothing, SQLcmd)
            drSYS = setDataReader(cmSYS)

            ' 削除する船コードは登録されていない
            If Not drSYS.HasRows Then
                ' 選択した船コードは存在しません
                glbMSG = setIfLangText("The Ship Code is not correct.", "選択した船コードは存在しません")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)
                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, CType(-1, MessageBoxDefaultButton))
                closeDataReader(drSYS)
                closeDatabase(cnSYS)

                subDispose(drSYS)
                subDispose(cmSYS)

                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
                Exit Sub
            End If
            ' The reader is closed before the same command object is reused for the delete.
            closeDataReader(drSYS)

            ' シップ削除トランザクション開始
            trsSYS = setTransaction(cnSYS, cmSYS)
            Try
                ' 該当シップのデータを削除
                SQLcmd = "DELETE FROM M_SHIP WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_CODE='" & Replace(txtCode.Text, "'", "''") & "';"
                setCommandObj(cmSYS, Nothing, SQLcmd)
                log.InfoFormat("[DB] {0}", SQLcmd)

                ' The delete runs on cmSYS after the transaction is set up, and it is committed
                ' only if ExecuteNonQuery does not throw.
                cmSYS.ExecuteNonQuery()
                trsSYS.Commit()
            Catch objException As Exception
                log.WarnFormat("[MESSAGE] {0}", objException.Message)
                gclsMessageBox.Show(objException.Message, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
                ' After rollback, control jumps to TRAP0. The connection is closed and the dialog
                ' stays open, with no DialogResult set.
                trsSYS.Rollback()
                GoTo TRAP0
            End Try

            ' シップ削除成功
            If glbAppInfo.DB_TYPE = 0 Then
                ' The first "xxx" in the template is replaced by the code, so code S01 gives
                ' DB_PATH followed by PMSC_DB_S01.mdb.
                File.Delete(glbAppInfo.DB_PATH & Replace("PMSC_DB_xxx.mdb", "xxx", txtCode.Text, 1, 1))
            End If

            With frmMain.sprSHIP_HQS.Sheets(0)
                For i = 0 To .RowCount - 1
                    ' Column 2 of the main ship list is compared with the code. The first match
                    ' becomes the active row, and if nothing matches the active row is left
                    ' unchanged.
                    If .GetValue(i, 2) = txtCode.Text Then
                        ' リストの先頭に強制移動してからシップ削除を行う
                        .ActiveRowIndex = i
                        Exit For
                    End If
                Next
            End With

            ' OK tells the caller the deletion succeeded. After Close, execution still falls
            ' through to TRAP0 and TRAP1 for cleanup.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            ' Choosing No keeps the dialog open and falls through to close the connection.
            log.WarnFormat("[UI] Click No")
        End If
TRAP0:
        ' 例外補足

        ' DBクローズ
        closeDatabase(cnSYS)
TRAP1:
        subDispose(drSYS)
        subDispose(cmSYS)
    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel reports that nothing was deleted.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
