Option Strict Off
Option Explicit On

''' <summary>
''' Tool dialog shown when the program starts without arguments. The user picks the source and
''' target database folders and the database type, then runs clsDBConv interactively (g_RUNType 0).
''' The MySQL settings come from the PMSC.ini beside the tool.
''' </summary>
Public Class frmTool

    ''' <summary>
    ''' Response receives clsDBConv's Response events through this field. It is assigned at the
    ''' start of each Convert or Merge run and set to Nothing afterwards, so progress events reach
    ''' the form only while a run is in progress.
    ''' </summary>
    Private WithEvents m_clsDBConv As clsDBConv

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' The Japanese captions are applied only when g_Lang is "Japan". Any other value keeps the
        ' designer's English text.
        If g_Lang = "Japan" Then
            Me.Text = "データベース変換ツール"
            lblInPath.Text = "変換元のデータベースフォルダ"
            lblOutPath.Text = "変換先のデータベースフォルダ"
            grpDBType.Text = "データベースの種類"
            btnBrowseIn.Text = "参照"
            btnBrowseOut.Text = "参照"
            btnConvert.Text = "変換"
            btnMerge.Text = "統合MDB取込"
            btnExit.Text = "閉じる"
        End If
    End Sub

    Private Sub frmTool_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        g_AsmName = Me.GetType().Assembly.GetName().Name
        g_RUNType = 0

        'ツールと同じフォルダの PMSC.ini
        glbAppInfo.MYSQL_DS = GetINIValue("DB", "MYSQL_DS", "localhost")
        glbAppInfo.MYSQL_UID = GetINIValue("DB", "MYSQL_UID", "")
        glbAppInfo.MYSQL_PWD = GetINIValue("DB", "MYSQL_PWD", "")

        ' Val gives 0 for a TYPE of "0" or for non-numeric text, and both select Access. Any other
        ' number selects MySQL. Setting Checked raises rbtn_CheckedChanged, which enables or
        ' disables the target-folder controls to match.
        If Val(GetINIValue("DB", "TYPE", "0")) = 0 Then
            rbtnAccess.Checked = True
        Else
            rbtnMySQL.Checked = True
        End If
        ' Trailing separators are trimmed because later code appends "\" and a file name. For
        ' example, "C:\DB\" becomes "C:\DB", so the merge target is "C:\DB\ADMAXC_DB.mdb" with no
        ' doubled separator.
        txtOutPath.Text = GetINIValue("DB", "PATH", "").TrimEnd("\"c, "/"c)
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnBrowseIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseIn.Click
        selectFolder(txtInPath)
    End Sub

    Private Sub btnBrowseOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseOut.Click
        selectFolder(txtOutPath)
    End Sub

    Private Sub selectFolder(ByVal p_txt As TextBox)
        With FolderBrowserDialog
            ' An empty text box starts the dialog in My Documents. If the user cancels, the text
            ' box keeps its old path.
            .SelectedPath = IIf(p_txt.Text = "", My.Computer.FileSystem.SpecialDirectories.MyDocuments, p_txt.Text)
            If .ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
                Return
            End If
            p_txt.Text = .SelectedPath
        End With
    End Sub

    'MySQLは変換先フォルダを使わない
    Private Sub rbtn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnAccess.CheckedChanged, rbtnMySQL.CheckedChanged
        txtOutPath.Enabled = rbtnAccess.Checked
        btnBrowseOut.Enabled = rbtnAccess.Checked
    End Sub

    '** 概要： 既存DBの変換 (会社登録 → システム・船舶テーブル)
    Private Sub btnConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConvert.Click
        Dim blnRet As Boolean = False

        ' Passing an empty name makes chkSetting check only the folders, not a particular database
        ' file.
        If chkSetting("") = False Then Exit Sub

        setRunning(True)
        Try
            m_clsDBConv = New clsDBConv
            m_clsDBConv.InPath = txtInPath.Text
            m_clsDBConv.OutPath = txtOutPath.Text
            ' Create_DORLELIO_DB runs only when Create_CompanyREC returns True. Otherwise blnRet
            ' stays False and the failure message is shown.
            If m_clsDBConv.Create_CompanyREC() = True Then
                blnRet = m_clsDBConv.Create_DORLELIO_DB()
            End If
        Catch ex As Exception
            WriteTraceLog("frmTool Convert", ex)
            blnRet = False
        End Try
        ' This line runs after both success and a caught exception, so the event source is always
        ' released before the buttons are re-enabled.
        m_clsDBConv = Nothing
        setRunning(False)
        showResult(blnRet)
    End Sub

    '** 概要： 統合MDB(ADMAXC_DB.mdb)より設定
    Private Sub btnMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMerge.Click
        Dim blnRet As Boolean = False

        ' The source folder must hold ADMAXC_DB.mdb. When Access is selected, the target folder
        ' must hold one too.
        If chkSetting("ADMAXC_DB.mdb") = False Then Exit Sub

        setRunning(True)
        Try
            m_clsDBConv = New clsDBConv
            m_clsDBConv.margeADMAXC_DB(txtInPath.Text & "\ADMAXC_DB.mdb", txtOutPath.Text & "\ADMAXC_DB.mdb")
            ' Here success means only that the merge call returned without throwing.
            blnRet = True
        Catch ex As Exception
            WriteTraceLog("frmTool Merge", ex)
            blnRet = False
        End Try
        m_clsDBConv = Nothing
        setRunning(False)
        showResult(blnRet)
    End Sub

    'フォルダ(とファイル)の確認、確認メッセージ、DB種別の設定。Access の変換先フォルダは作成する
    Private Function chkSetting(ByVal p_file As String) As Boolean
        ' The checks run in order, and only the first failure is reported. When MySQL is selected,
        ' both target-folder checks are skipped.
        If txtInPath.Text = "" OrElse System.IO.Directory.Exists(txtInPath.Text) = False Then
            g_strMsg = IIf(g_Lang = "Japan", "変換元のデータベースフォルダが見つかりません。", "Source Database folder is not found.")
        ElseIf p_file <> "" AndAlso System.IO.File.Exists(txtInPath.Text & "\" & p_file) = False Then
            g_strMsg = IIf(g_Lang = "Japan", "変換元のデータベースが見つかりません。", "Source Database is not found.") & vbCrLf & p_file
        ElseIf rbtnAccess.Checked AndAlso txtOutPath.Text = "" Then
            g_strMsg = IIf(g_Lang = "Japan", "変換先のデータベースフォルダが見つかりません。", "Target Database folder is not found.")
        ElseIf rbtnAccess.Checked AndAlso p_file <> "" AndAlso System.IO.File.Exists(txtOutPath.Text & "\" & p_file) = False Then
            g_strMsg = IIf(g_Lang = "Japan", "変換先のデータベースが見つかりません。", "Target Database is not found.") & vbCrLf & p_file
        Else
            g_strMsg = ""
        End If
        If g_strMsg <> "" Then
            MessageBox.Show(g_strMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        ' If the user answers No, the function returns before g_DBType changes, so the previous
        ' database type stays in effect.
        g_strMsg = IIf(g_Lang = "Japan", "この設定でよろしいですか?", "Is it correct in this setting?")
        If MessageBox.Show(g_strMsg, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Return False
        End If

        ' The escaping depends on this value. chkEscapeString doubles single quotes when g_DBType
        ' is 0 and uses backslash escapes otherwise, so it must be set here, before any conversion
        ' starts.
        g_DBType = IIf(rbtnMySQL.Checked, 1, 0)
        g_RUNType = 0
        If g_DBType = 0 Then
            Try
                ' The target folder is prepared only for Access. If that step throws, the run is
                ' cancelled before any conversion begins.
                SetFolderAccess(txtOutPath.Text)
            Catch ex As Exception
                g_strMsg = IIf(g_Lang = "Japan", "新規のデータベースフォルダが作成できません。", "Can not make new DB folder.")
                MessageBox.Show(g_strMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End Try
        End If
        Return True
    End Function

    Private Sub setRunning(ByVal p_run As Boolean)
        ' The conversion runs synchronously inside the click handler. Disabling these controls and
        ' showing the wait cursor marks the form as busy until setRunning(False).
        btnConvert.Enabled = Not p_run
        btnMerge.Enabled = Not p_run
        btnExit.Enabled = Not p_run
        grpDBType.Enabled = Not p_run
        Me.Cursor = IIf(p_run, Cursors.WaitCursor, Cursors.Default)
    End Sub

    Private Sub showResult(ByVal p_ret As Boolean)
        If p_ret = True Then
            g_strMsg = IIf(g_Lang = "Japan", "データベースの変換が完了しました。", "Database conversion has been successfully completed.")
            MessageBox.Show(g_strMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.None)
        Else
            g_strMsg = IIf(g_Lang = "Japan", "データベースの変換は行われませんでした。", "The database was not able to be converted.")
            MessageBox.Show(g_strMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        ' This clears the progress text that Response left on the label during the run.
        lblNote.Text = ""
    End Sub

    Private Sub Response(ByRef msg As String) Handles m_clsDBConv.Response
        ' The "End DBConv" message is not shown, so the label keeps the last progress step.
        ' Refresh repaints the label immediately, because the click handler is still running and
        ' normal painting would wait until it returns.
        If msg <> "End DBConv" Then
            lblNote.Text = msg
            lblNote.Refresh()
        End If
    End Sub

End Class
