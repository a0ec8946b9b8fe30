Option Strict Off
Option Explicit On

Imports System.IO
Imports log4net

''' <summary>
''' Adds (glbShipOpenMode = OPEMODE_ADD) or modifies the M_SHIP row of the active row of
''' frmMain.sprSHIP_HQS. Returns OK after a saved change.
''' </summary>
Public Class frmShipEdit

    ''' <summary>
    ''' Shared logger keyed on this class's type, used for the trace, database and warning lines
    ''' below.
    ''' </summary>
    Private Shared ReadOnly log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' SHIP_ID of the row being modified, read from the grid on load; it stays 0 in add mode, where
    ''' the UPDATE that uses it never runs.
    ''' </summary>
    Private m_ShipID As Long = 0

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' ＵＩ文言設定
        If glbAppInfo.LANG = 1 Then
            ' Labels get Japanese text only when LANG is 1; otherwise the designer text stays.
            setJText(lblName, "船名:", True, 0)
            setJText(lblCode, "コード:", True, 0)
            setJText(lblDeliv, "就航日:", True, 0)
            setJText(btnOK, "保存", True, 0)
            setJText(btnCancel, "キャンセル", True, 0)
        End If
    End Sub

    Private Sub frmShipEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        Dim cnSYS As Object = Nothing
        Dim cmSYS As Object = Nothing
        Dim drSYS As Object = Nothing

        ' These are the add-mode defaults, and in modify mode they also remain when no M_SHIP row
        ' matches the ID.
        txtName.Text = ""
        txtCode.Text = ""
        dtpDeliv.Value = Today
        m_ShipID = 0

        If glbShipOpenMode = EnumOpeMode.OPEMODE_ADD Then
            If glbAppInfo.LANG = 1 Then setJText(Me, "船舶の追加", True, 0) Else Me.Text = "Add Ship"
            txtCode.ReadOnly = False
        Else
            If glbAppInfo.LANG = 1 Then setJText(Me, "船舶の修正", True, 0) Else Me.Text = "Modify Ship"
            ' The code names the ship's files and folders, so it is not changed here.
            txtCode.ReadOnly = True
            ' The ship is the grid's active row, so the caller must select a row in
            ' frmMain.sprSHIP_HQS before opening in modify mode.
            With frmMain.sprSHIP_HQS.Sheets(0)
                m_ShipID = NULLToZERO(.GetValue(.ActiveRowIndex, COLSHIP_SHIP_ID))
            End With

            cnSYS = openDatabase(glbCNN_SYSDB)
            setCommandObj(cmSYS, cnSYS, "SELECT SHIP_NAME, SHIP_CODE, SHIP_DELIV FROM M_SHIP WHERE SHIP_ID=@SHIP_ID;")
            cmSYS.Parameters.AddWithValue("@SHIP_ID", m_ShipID)
            drSYS = setDataReader(cmSYS)
            If drSYS.Read Then
                txtName.Text = DECODE_Str(drSYS.Item("SHIP_NAME"), 0)
                txtCode.Text = DECODE_Str(drSYS.Item("SHIP_CODE"), 0)
                ' A delivery value that is not a date leaves today's date in the picker.
                If IsDate(drSYS.Item("SHIP_DELIV")) Then dtpDeliv.Value = CDate(drSYS.Item("SHIP_DELIV"))
            End If
            closeDataReader(drSYS)
            closeDatabase(cnSYS)
            subDispose(drSYS)
            subDispose(cmSYS)
        End If

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    Private Sub frmShipEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The default instance is renewed on the next use.
        Me.Dispose()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim cnSYS As Object = Nothing
        Dim cmSYS As Object = Nothing
        Dim shipDB As String

        ' Checks run before any connection is opened; a name of only spaces counts as empty after
        ' Trim.
        If Trim(txtName.Text) = "" Then
            glbMSG = setIfLangText("Please enter the ship name.", "船名を入力してください。")
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtName.Focus()
            Exit Sub
        End If
        If Trim(txtCode.Text) = "" Then
            glbMSG = setIfLangText("Please enter the ship code.", "船舶コードを入力してください。")
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtCode.Focus()
            Exit Sub
        End If

        ' The connection is opened before Try so the Finally closes it on every exit, including
        ' the duplicate-code Exit Sub.
        cnSYS = openDatabase(glbCNN_SYSDB)
        Try
            If glbShipOpenMode = EnumOpeMode.OPEMODE_ADD Then
                ' 船舶コードの重複チェック
                setCommandObj(cmSYS, cnSYS, "SELECT COUNT(*) FROM M_SHIP WHERE COMPANY_ID=@COMPANY_ID AND SHIP_CODE=@SHIP_CODE;")
                ' The check uses the same trimmed, upper-cased code that is inserted, within the
                ' current company; for example " ab1 " is checked and saved as "AB1", so "AB1" and
                ' "ab1" collide.
                cmSYS.Parameters.AddWithValue("@COMPANY_ID", glbCompanyID)
                cmSYS.Parameters.AddWithValue("@SHIP_CODE", UCase(Trim(txtCode.Text)))
                If NULLToZERO(cmSYS.ExecuteScalar) > 0 Then
                    glbMSG = setIfLangText("The ship code is already registered.", "この船舶コードは既に登録されています。")
                    gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    txtCode.Focus()
                    Exit Sub
                End If

                ' The count command is disposed before the insert command is built on the same
                ' connection.
                subDispose(cmSYS)
                cmSYS = Nothing
                setCommandObj(cmSYS, cnSYS, "INSERT INTO M_SHIP (COMPANY_ID, SHIP_NAME, SHIP_CODE, SHIP_DELIV, SYSTEM_FLAG1, SYSTEM_FLAG10, RUN_RATE_OR_HOUR) " & _
                              "VALUES (@COMPANY_ID, @SHIP_NAME, @SHIP_CODE, @SHIP_DELIV, @SYSTEM_FLAG1, @SYSTEM_FLAG10, @RUN_RATE_OR_HOUR);")
                cmSYS.Parameters.AddWithValue("@COMPANY_ID", glbCompanyID)
                cmSYS.Parameters.AddWithValue("@SHIP_NAME", Trim(txtName.Text))
                cmSYS.Parameters.AddWithValue("@SHIP_CODE", UCase(Trim(txtCode.Text)))
                cmSYS.Parameters.AddWithValue("@SHIP_DELIV", dtpDeliv.Value.Date)
                cmSYS.Parameters.AddWithValue("@SYSTEM_FLAG1", True)
                cmSYS.Parameters.AddWithValue("@SYSTEM_FLAG10", False)
                cmSYS.Parameters.AddWithValue("@RUN_RATE_OR_HOUR", False)
                log.InfoFormat("[DB] {0}", cmSYS.CommandText)
                ' The row is inserted before the file copy, so a copy failure reaches the Catch
                ' after the row already exists.
                cmSYS.ExecuteNonQuery()

                ' MDB: each ship has its own database file, made from the empty one.
                If glbAppInfo.DB_TYPE = 0 Then
                    ' Each "xxx" in the template file name becomes the upper-cased code, and
                    ' DB_PATH is joined by plain concatenation, so it must end with a path
                    ' separator.
                    shipDB = glbAppInfo.DB_PATH + Replace(FILENAME_DBPMSC, "xxx", UCase(Trim(txtCode.Text)))
                    ' An existing file for this code is kept and not overwritten.
                    If File.Exists(shipDB) = False Then
                        File.Copy(glbAppInfo.DB_PATH + FILENAME_DBPMSC, shipDB)
                    End If
                End If
            Else
                ' SHIP_CODE is not in the SET list, matching the read-only code box in modify
                ' mode.
                setCommandObj(cmSYS, cnSYS, "UPDATE M_SHIP SET SHIP_NAME=@SHIP_NAME, SHIP_DELIV=@SHIP_DELIV WHERE SHIP_ID=@SHIP_ID;")
                cmSYS.Parameters.AddWithValue("@SHIP_NAME", Trim(txtName.Text))
                cmSYS.Parameters.AddWithValue("@SHIP_DELIV", dtpDeliv.Value.Date)
                cmSYS.Parameters.AddWithValue("@SHIP_ID", m_ShipID)
                log.InfoFormat("[DB] {0}", cmSYS.CommandText)
                cmSYS.ExecuteNonQuery()
            End If
        Catch ex As Exception
            ' Any error is logged and shown, and the form stays open with no DialogResult set, so
            ' the user can correct and retry.
            log.WarnFormat("[MESSAGE] {0}", ex.Message)
            gclsMessageBox.Show(ex.Message, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Finally
            ' Finally also runs for the Exit Sub paths inside Try.
            closeDatabase(cnSYS)
            subDispose(cmSYS)
        End Try

        ' OK is set only after a statement succeeded; every validation or error path exits before
        ' this.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel lets the caller tell that nothing was saved.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
