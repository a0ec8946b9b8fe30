' Sets up the database folder for the installed program in one of three modes chosen by radio
' buttons: start from the bundled databases, convert an existing old database, or only record the
' folder path. On load, the form fills the input path from the old program's ini and the output
' path from a PMSC.ini copied from the install folder into g_TargetDir. btnStart checks the folder
' the mode needs, creates and unlocks the output folder, copies template files, and then either
' copies .mdb files or drives clsDBConv, whose Response events update lblNote. It then copies csv
' tables, deletes a per-user PMSC.ini, reports the result and closes. The globals g_InstDir,
' g_TargetDir, g_oldPGPath and g_RUNType carry state between this form and other modules.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.FileIO

Public Class frmInstDB

    ''' <summary>
    ''' Declared WithEvents so that Response receives this object's Response events. btnStart
    ''' assigns a new instance for each conversion or merge, and the handler follows whichever
    ''' instance is currently assigned.
    ''' </summary>
    Private WithEvents m_clsDBConv As clsDBConv


    ''' <summary>
    ''' Localizes the captions when g_Lang is "Japan"; otherwise only the fonts of the two path
    ''' boxes change. The window title is rewritten when the install PMSC.ini has SYSTEM TYPE "1".
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windowsフォーム デザイナーで必要です。
        InitializeComponent()
        'InitializeComponent() の呼び出しの後で初期化を追加してください。

        If g_Lang = "Japan" Then
            rbtnNEWDB.Text = "新規のデータベースを使用。"
            rbtnREPLDB.Text = "既存のデータベースを変換して使用。"
            rbtnPATHDB.Text = "データベースのフォルダ情報のみを登録。"
            Label1.Text = "既存のデータベースフォルダ"
            lblDBFolder.Text = "新規のデータベースフォルダ"
            btnBrowse1.Text = "参照"
            btnBrowse2.Text = "参照"
            btnExit.Text = "キャンセル"
        Else
            ' The last Font argument is the GDI character set, and 1 means the default character
            ' set. Size and style are kept from the designer font.
            txtInDBPath.Font = New Font("Arial", txtInDBPath.Font.Size, txtInDBPath.Font.Style, GraphicsUnit.Point, 1)
            txtOutDBPath.Font = New Font("Arial", txtOutDBPath.Font.Size, txtOutDBPath.Font.Style, GraphicsUnit.Point, 1)
        End If

        If System.IO.File.Exists(g_InstDir & "\PMSC.ini") = True Then
            If GetINIValue("SYSTEM", "TYPE", g_InstDir & "\PMSC.ini") = "1" Then
                ' Replace changes only one fixed substring of the caption. If the substring is
                ' absent, the title stays as it is.
                Me.Text = Replace(Me.Text, "CMAXS-AD", "ADMAX")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Records the assembly name in g_AsmName and resets g_DBType and g_SYSMODE to 0. It selects
    ''' new-database mode and seeds both path boxes. The g_InstDir cleanup below must run before any
    ''' path is built from it.
    ''' </summary>
    Private Sub frmInstDB_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim t_ASM As System.Reflection.Assembly
        t_ASM = Me.GetType().Assembly
        g_AsmName = t_ASM.GetName().Name

        g_DBType = 0
        g_SYSMODE = 0

        ' Checking rbtnNEWDB raises rbtn_CheckedChanged, which disables the input path controls
        ' for this default mode.
        rbtnNEWDB.Checked = True
        rbtnREPLDB.Checked = False
        rbtnPATHDB.Checked = False

        txtInDBPath.Text = "C:\ADMAX2000\SBS\Database\DORLELIO"
        ' This fixed folder is also where createINI later looks for the old ini.
        g_oldPGPath = "C:\ADMAX2000\SBS\Program\DORLELIO"

        Dim strRtn As String = ""
        If System.IO.File.Exists(g_oldPGPath & "\DORLELIO7.ini") = True Then
            strRtn = GetINIValue("Database_Path", "DBPath", g_oldPGPath & "\DORLELIO7.ini")
            ' A trailing backslash is dropped so that later code can append "\name". For example,
            ' "D:\Data\" becomes "D:\Data". A value shorter than two characters, such as a lone
            ' "\", is left alone.
            If strRtn.Length >= 2 Then
                If strRtn.Substring(strRtn.Length - 1, 1) = "\" Then
                    strRtn = strRtn.Substring(0, strRtn.Length - 1)
                End If
            End If
        End If
        ' Holds the old DORLELIO7.ini DBPath, or stays empty when that file is absent. In convert mode,
        ' btnStart refuses an empty input path.
        txtInDBPath.Text = strRtn

        'インストールフォルダ末尾のダブルコーテーション削除
        If g_InstDir.Length > 2 Then
            ' A trailing double quote is removed first and the trailing backslash second, so
            ' `C:\App\"` becomes `C:\App\` and then `C:\App`. In the reverse order, the backslash
            ' would survive behind the quote.
            If g_InstDir.Substring(g_InstDir.Length - 1, 1) = Chr(34) Then
                g_InstDir = g_InstDir.Substring(0, g_InstDir.Length - 1)
            End If
        End If
        '        インストールフォルダ末尾の￥削除
        If g_InstDir.Substring(g_InstDir.Length - 1, 1) = "\" Then
            g_InstDir = g_InstDir.Substring(0, g_InstDir.Length - 1)
        End If

        If System.IO.File.Exists(g_InstDir & "\PMSC.ini") = True Then
            ' Copies the install PMSC.ini over the target copy and then clears its read-only flag,
            ' so that the later SetINIValue writes can change it. If the install copy is absent,
            ' whatever file already sits in g_TargetDir is used.
            System.IO.File.Copy(g_InstDir & "\PMSC.ini", g_TargetDir & "\PMSC.ini", True)
            Dim attributes As System.IO.FileAttributes
            attributes = System.IO.File.GetAttributes(g_TargetDir & "\PMSC.ini")
            If (attributes And System.IO.FileAttributes.ReadOnly) = System.IO.FileAttributes.ReadOnly Then
                ' Make the file RW
                attributes = attributes And (Not System.IO.FileAttributes.ReadOnly)
                System.IO.File.SetAttributes(g_TargetDir & "\PMSC.ini", attributes)
            End If
        End If

        ' btnStart writes DB PATH back with a trailing backslash, so the backslash is trimmed here
        ' for display, in the same way as the input path.
        strRtn = GetINIValue("DB", "PATH", g_TargetDir & "\PMSC.ini")
        If strRtn.Length >= 2 Then
            If strRtn.Substring(strRtn.Length - 1, 1) = "\" Then
                strRtn = strRtn.Substring(0, strRtn.Length - 1)
            End If
        End If
        txtOutDBPath.Text = strRtn
    End Sub

    ''' <summary>
    ''' Asks for confirmation, worded for path-only mode or the other two modes. Yes closes the form
    ''' without touching any file or ini. No leaves the form open.
    ''' </summary>
    Private Sub btnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnExit.Click
        '終了
        If g_Lang = "Japan" Then
            If rbtnPATHDB.Checked = True Then
                g_strMsg = "キャンセルするとデータベースの位置情報は設定されません。" & vbCrLf & "よろしいですか?"
            Else
                g_strMsg = "キャンセルするとデータベースは設定されません。" & vbCrLf & "よろしいですか?"
            End If
        Else
            If rbtnPATHDB.Checked = True Then
                g_strMsg = "When the cancellation is selected, the database path is not set." & vbCrLf & "Do you continue?"
            Else
                g_strMsg = "When the cancellation is selected, the database is not set." & vbCrLf & "Do you continue?"
            End If
        End If
        If MessageBox.Show(g_strMsg, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            Me.Close()
        Else
            Return
        End If
    End Sub

    '** 概要： インストール開始
    '	
    Private Sub btnStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnStart.Click
        ' Runs the whole setup in order: validate, confirm, prepare the output folder, do the
        ' per-mode work, copy csv tables, clean up the per-user ini, report and close. Early exits
        ' through End_Sub happen before any file is touched.
        Dim msgIcon As MessageBoxIcon = MessageBoxIcon.None

        'パス存在確認
        If rbtnREPLDB.Checked = True Then
            ' Convert mode needs an existing input folder, and path-only mode needs an existing
            ' output folder. New-database mode checks neither, because its output folder is
            ' created below when it is missing.
            If txtInDBPath.Text = "" OrElse System.IO.Directory.Exists(txtInDBPath.Text) = False Then
                If g_Lang = "Japan" Then
                    g_strMsg = "既存のデータベースフォルダが見つかりません。"
                Else
                    g_strMsg = "Existing Database folder is not found."
                End If
                MessageBox.Show(g_strMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                GoTo End_Sub
            End If
        ElseIf rbtnPATHDB.Checked = True Then
            If txtOutDBPath.Text = "" OrElse System.IO.Directory.Exists(txtOutDBPath.Text) = False Then
                If g_Lang = "Japan" Then
                    g_strMsg = "データベースフォルダが見つかりません。"
                Else
                    g_strMsg = "Database path is not found."
                End If
                MessageBox.Show(g_strMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                GoTo End_Sub
            End If
        End If
        If g_Lang = "Japan" Then
            g_strMsg = "この設定でよろしいですか?"
        Else
            g_strMsg = "Is it correct in this setting?"
        End If
        ' Answering No leaves both folders and both ini files untouched.
        If MessageBox.Show(g_strMsg, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            GoTo End_Sub
        End If

        '

        Dim blnRet As Boolean

        Dim oDirectoryInfo As System.IO.DirectoryInfo

        '新規DBフォルダの作成
        If System.IO.Directory.Exists(txtOutDBPath.Text) = False Then
            ' Directory.CreateDirectory also creates any missing parent folders. On failure the
            ' sub ends after the error box, before the buttons are disabled, so the form stays
            ' usable.
            Try
                '単一階層のフォルダの場合
                System.IO.Directory.CreateDirectory(txtOutDBPath.Text)
            Catch ex As Exception
                If g_Lang = "Japan" Then
                    g_strMsg = "新規のデータベースフォルダが作成できません。"
                Else
                    g_strMsg = "Can not make new DB folder."
                End If
                MessageBox.Show(g_strMsg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
        End If
        ' The buttons stay disabled and the wait cursor stays on while the file work runs on the
        ' UI thread. They are restored just before the form closes.
        btnBrowse1.Enabled = False
        btnBrowse2.Enabled = False
        btnStart.Enabled = False
        btnExit.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' SetFolderAccess runs on the output folder here and runs again at the end, after all
        ' files have been placed in it.
        SetFolderAccess(txtOutDBPath.Text)
        oDirectoryInfo = My.Computer.FileSystem.GetDirectoryInfo(txtOutDBPath.Text)
        ' File.SetAttributes also accepts a directory path, so it is used here to clear the
        ' read-only flag from the folder itself.
        If (oDirectoryInfo.Attributes And System.IO.FileAttributes.ReadOnly) > 0 Then
            oDirectoryInfo.Attributes = oDirectoryInfo.Attributes And (Not System.IO.FileAttributes.ReadOnly)
            System.IO.File.SetAttributes(txtOutDBPath.Text, oDirectoryInfo.Attributes)
        End If

        blnRet = False
        ' Template files are refreshed in new-database and convert modes only. Each file is
        ' overwritten and made writable. Any exception ends the copy loop silently, keeps the
        ' files already copied and does not affect blnRet.
        If rbtnPATHDB.Checked = False Then
            ' Template作成
            If System.IO.Directory.Exists(g_TargetDir & "\Template") = False Then
                System.IO.Directory.CreateDirectory(g_TargetDir & "\Template")
            End If
            Try
                Dim oFiles As System.IO.FileInfo() = My.Computer.FileSystem.GetDirectoryInfo(g_InstDir & "\Template").GetFiles("*.*")
                Dim i As Short
                For i = 0 To oFiles.Length - 1
                    System.IO.File.Copy(oFiles(i).FullName, g_TargetDir & "\Template\" & oFiles(i).Name, True)
                    Dim attributes As System.IO.FileAttributes
                    attributes = System.IO.File.GetAttributes(g_TargetDir & "\Template\" & oFiles(i).Name)
                    If (attributes And System.IO.FileAttributes.ReadOnly) = System.IO.FileAttributes.ReadOnly Then
                        ' Make the file RW
                        attributes = attributes And (Not System.IO.FileAttributes.ReadOnly)
                        System.IO.File.SetAttributes(g_TargetDir & "\Template\" & oFiles(i).Name, attributes)
                    End If
                Next
            Catch ex As Exception
                'あきらめる
            End Try
        End If

        ' New-database mode: stores the output path, with a trailing backslash, in the target ini.
        ' It then takes each .mdb from the install Database folder. Every file is copied with
        ' overwrite, except ADMAXC_DB.mdb when that file already exists in the output folder.
        If rbtnNEWDB.Checked = True Then
            'ini書き替え
            SetINIValue("DB", "PATH", txtOutDBPath.Text & "\", g_TargetDir & "\PMSC.ini")

            '新規DBの使用
            Try
                Dim oFiles As System.IO.FileInfo() = My.Computer.FileSystem.GetDirectoryInfo(g_InstDir & "\Database\").GetFiles("*.mdb")
                Dim i As Short
                For i = 0 To oFiles.Length - 1
                    If oFiles(i).Name = "ADMAXC_DB.mdb" Then
                        If System.IO.File.Exists(txtOutDBPath.Text & "\" & oFiles(i).Name) = True Then
                            m_clsDBConv = New clsDBConv
                            ' With Option Strict Off, the ini string is compared numerically with
                            ' 0. MODE 0 merges the bundled file into the existing one, and any
                            ' other MODE rebuilds the data through clsDBConv, reading from the
                            ' install Database folder.
                            If GetINIValue("SYSTEM", "MODE", g_TargetDir & "\PMSC.ini") = 0 Then
                                m_clsDBConv.margeADMAXC_DB(oFiles(i).FullName, txtOutDBPath.Text & "\" & oFiles(i).Name)
                            Else
                                ' g_RUNType is set to 1 before each clsDBConv run in both
                                ' new-database and convert modes.
                                g_RUNType = 1
                                m_clsDBConv.InPath = g_InstDir & "\Database"
                                m_clsDBConv.OutPath = txtOutDBPath.Text
                                ' Create_DORLELIO_DB runs only when Create_CompanyREC returns True. A
                                ' False return still leaves blnRet True.
                                If m_clsDBConv.Create_CompanyREC() = True Then
                                    m_clsDBConv.Create_DORLELIO_DB()
                                End If
                            End If
                        Else
                            System.IO.File.Copy(oFiles(i).FullName, txtOutDBPath.Text & "\" & oFiles(i).Name, True)
                        End If
                    Else
                        System.IO.File.Copy(oFiles(i).FullName, txtOutDBPath.Text & "\" & oFiles(i).Name, True)
                    End If
                    ' Every .mdb that ends up in the output folder is made writable, including one
                    ' that was merged or left in place.
                    Dim attributes As System.IO.FileAttributes
                    attributes = System.IO.File.GetAttributes(txtOutDBPath.Text & "\" & oFiles(i).Name)
                    If (attributes And System.IO.FileAttributes.ReadOnly) = System.IO.FileAttributes.ReadOnly Then
                        ' Make the file RW
                        attributes = attributes And (Not System.IO.FileAttributes.ReadOnly)
                        System.IO.File.SetAttributes(txtOutDBPath.Text & "\" & oFiles(i).Name, attributes)
                    End If
                Next
                ' blnRet becomes True only after the whole loop finishes. An exception leaves the
                ' files copied so far and reports failure.
                blnRet = True
            Catch ex As Exception
                Console.WriteLine(ex.Message)
                blnRet = False
            End Try
        ElseIf rbtnREPLDB.Checked = True Then
            'ini書き替え
            SetINIValue("DB", "PATH", txtOutDBPath.Text & "\", g_TargetDir & "\PMSC.ini")

            '既存DBを変換する使用
            Try
                'ini符号化対応
                createINI()
                ' The bundled ADMAXC_DB.mdb is copied only when the output folder lacks it. The
                ' copy does not overwrite, so an existing file is kept.
                If System.IO.File.Exists(txtOutDBPath.Text & "\ADMAXC_DB.mdb") = False Then
                    System.IO.File.Copy(g_InstDir & "\Database\ADMAXC_DB.mdb", txtOutDBPath.Text & "\ADMAXC_DB.mdb")
                End If

                ' Unlike new-database mode, the conversion reads from the user's old folder and
                ' writes into the new output folder.
                m_clsDBConv = New clsDBConv
                m_clsDBConv.InPath = txtInDBPath.Text
                m_clsDBConv.OutPath = txtOutDBPath.Text
                g_RUNType = 1
                If m_clsDBConv.Create_CompanyREC() = True Then
                    m_clsDBConv.Create_DORLELIO_DB()
                End If
                blnRet = True
            Catch ex As Exception
                blnRet = False
            End Try
            ' The converter is released here. In new-database mode, the instance stays in the
            ' field until the form goes away.
            m_clsDBConv = Nothing
        Else
            'ini書き替え
            SetINIValue("DB", "PATH", txtOutDBPath.Text & "\", g_TargetDir & "\PMSC.ini")
            ' Path-only mode writes only the ini path and copies no .mdb or template files. The
            ' csv step below still runs.
            blnRet = True
        End If

        ' Runs in every mode when ConvertTable.csv is bundled. It copies every .csv from the
        ' install Database folder with overwrite and makes each writable. A failure here turns an
        ' earlier success into a failure message. The fixed folder tree on drive C is created only
        ' in this branch.
        If System.IO.File.Exists(g_InstDir & "\Database\ConvertTable.csv") = True Then
            Try
                Dim oFiles As System.IO.FileInfo() = My.Computer.FileSystem.GetDirectoryInfo(g_InstDir & "\Database\").GetFiles("*.csv")
                Dim i As Short
                For i = 0 To oFiles.Length - 1
                    System.IO.File.Copy(oFiles(i).FullName, txtOutDBPath.Text & "\" & oFiles(i).Name, True)
                    Dim attributes As System.IO.FileAttributes
                    attributes = System.IO.File.GetAttributes(txtOutDBPath.Text & "\" & oFiles(i).Name)
                    If (attributes And System.IO.FileAttributes.ReadOnly) = System.IO.FileAttributes.ReadOnly Then
                        ' Make the file RW
                        attributes = attributes And (Not System.IO.FileAttributes.ReadOnly)
                        System.IO.File.SetAttributes(txtOutDBPath.Text & "\" & oFiles(i).Name, attributes)
                    End If
                Next
            Catch ex As Exception
                blnRet = False
            End Try
            If System.IO.Directory.Exists("C:\PMSwithLCA") = False Then
                System.IO.Directory.CreateDirectory("C:\PMSwithLCA")
            End If
            If System.IO.Directory.Exists("C:\PMSwithLCA\checksheet_Return") = False Then
                System.IO.Directory.CreateDirectory("C:\PMSwithLCA\checksheet_Return")
            End If
            If System.IO.Directory.Exists("C:\PMSwithLCA\checksheet_Error") = False Then
                System.IO.Directory.CreateDirectory("C:\PMSwithLCA\checksheet_Error")
            End If
            If System.IO.Directory.Exists("C:\PMSwithLCA\document") = False Then
                System.IO.Directory.CreateDirectory("C:\PMSwithLCA\document")
            End If
            If System.IO.Directory.Exists("C:\PMSwithLCA\document_Return") = False Then
                System.IO.Directory.CreateDirectory("C:\PMSwithLCA\document_Return")
            End If
            If System.IO.Directory.Exists("C:\PMSwithLCA\runninghour") = False Then
                System.IO.Directory.CreateDirectory("C:\PMSwithLCA\runninghour")
            End If
            If System.IO.Directory.Exists("C:\PMSwithLCA\runninghour_Return") = False Then
                System.IO.Directory.CreateDirectory("C:\PMSwithLCA\runninghour_Return")
            End If
            If System.IO.Directory.Exists("C:\PMSwithLCA\tables") = False Then
                System.IO.Directory.CreateDirectory("C:\PMSwithLCA\tables")
            End If
            If System.IO.Directory.Exists("C:\PMSwithLCA\workdata") = False Then
                System.IO.Directory.CreateDirectory("C:\PMSwithLCA\workdata")
            End If
            If System.IO.Directory.Exists("C:\PMSwithLCA\workdata_Return") = False Then
                System.IO.Directory.CreateDirectory("C:\PMSwithLCA\workdata_Return")
            End If
        End If

        Dim strDir As String
        ' MODE 0 selects the SBS subfolder under the user's application data, and any other value
        ' selects HQS. Only the PMSC.ini in the selected folder is deleted.
        If GetINIValue("SYSTEM", "MODE", g_TargetDir & "\PMSC.ini") = 0 Then
            strDir = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DORLELIO\SBS"
        Else
            strDir = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DORLELIO\HQS"
        End If
        If System.IO.File.Exists(strDir & "\PMSC.ini") = True Then
            System.IO.File.Delete(strDir & "\PMSC.ini")
        End If

        SetFolderAccess(txtOutDBPath.Text)

        Me.TopMost = False
        ' blnRet and the chosen mode select the message. Failure uses the exclamation icon, and
        ' success uses none.
        If blnRet = True Then
            If g_Lang = "Japan" Then
                If rbtnPATHDB.Checked = True Then
                    g_strMsg = "データベースの位置情報を設定しました。"
                Else
                    g_strMsg = "データベースの設定が完了しました。"
                End If
            Else
                If rbtnPATHDB.Checked = True Then
                    g_strMsg = "Database Path is set successfully."
                Else
                    g_strMsg = "Database setup has been successfully completed."
                End If
            End If
            msgIcon = MessageBoxIcon.None
        Else
            If g_Lang = "Japan" Then
                If rbtnPATHDB.Checked = True Then
                    g_strMsg = "データベースの位置情報の設定は行われませんでした。"
                Else
                    g_strMsg = "データベースの設定は行われませんでした。"
                End If
            Else
                If rbtnPATHDB.Checked = True Then
                    g_strMsg = "The database path was not able to be set."
                Else
                    g_strMsg = "The database was not able to be set."
                End If
            End If
            msgIcon = MessageBoxIcon.Exclamation
        End If
        MessageBox.Show(g_strMsg, Me.Text, MessageBoxButtons.OK, msgIcon)
        ' Clears the progress text left by Response before the form is closed.
        lblNote.Text = ""

        Me.Cursor = System.Windows.Forms.Cursors.Default
        btnBrowse1.Enabled = True
        btnBrowse2.Enabled = True
        btnStart.Enabled = True
        btnExit.Enabled = True

        ' Every run that gets past validation and confirmation closes the form, whether it
        ' succeeded or failed.
        Me.Close()

' Target for the early exits. Because those paths skip the disable step, the form is left usable.
End_Sub:
        Exit Sub
    End Sub

    '** 概要： BROWSE1（システムDB）
    '	
    Private Sub btnBrowse1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse1.Click
        ' Shows a file dialog for the old system database but stores only the folder of the chosen
        ' file. The dialog starts in the current input path, or in My Documents when that is
        ' empty.
        Dim strpath As String

        strpath = txtInDBPath.Text
        If strpath = "" Then strpath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        With OpenFileDialog
            .Filter = "Database Files (*.mdb)|*.mdb"
            .InitialDirectory = strpath
            ' The suggested name only preselects a file. Any .mdb may be picked, and its folder is
            ' taken the same way.
            .FileName = "DORLELIO_SystemDB.mdb"
            If .ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
                Return
            End If

            txtInDBPath.Text = System.IO.Path.GetDirectoryName(.FileName)

        End With

    End Sub

    '** 概要： BROWSE2
    '	
    Private Sub btnBrowse2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse2.Click
        ' Shows a folder dialog for the output folder, starting in the current text or My
        ' Documents. Cancel leaves the text unchanged.
        Dim strpath As String

        strpath = txtOutDBPath.Text
        If strpath = "" Then strpath = My.Computer.FileSystem.SpecialDirectories.MyDocuments

        With FolderBrowserDialog
            .SelectedPath = strpath
            If .ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
                Return
            End If

            txtOutDBPath.Text = .SelectedPath

        End With
    End Sub

    Private Sub rbtn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnPATHDB.CheckedChanged, rbtnREPLDB.CheckedChanged, rbtnNEWDB.CheckedChanged
        ' New-database mode edits only the output path, and convert mode edits only the input
        ' path. Both buttons are also set in btnStart after each run.
        If rbtnNEWDB.Checked = True Then
            btnBrowse1.Enabled = False
            txtInDBPath.Enabled = False
            btnBrowse2.Enabled = True
            txtOutDBPath.Enabled = True
        ElseIf rbtnREPLDB.Checked = True Then
            btnBrowse1.Enabled = True
            txtInDBPath.Enabled = True
            btnBrowse2.Enabled = False
            txtOutDBPath.Enabled = False
        Else
            btnBrowse1.Enabled = False
            txtInDBPath.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Shows each progress message from clsDBConv in lblNote. Refresh repaints the label during the
    ''' long synchronous run on the UI thread. "End DBConv" is ignored, so the last progress text
    ''' stays until btnStart clears it.
    ''' </summary>
    Private Sub Response(ByRef msg As String) Handles m_clsDBConv.Response
        Dim strRet As String
        strRet = msg
        Select Case True
            Case strRet = "End DBConv"
            Case Else
                lblNote.Text = msg
                lblNote.Refresh()
        End Select
    End Sub

    ''' <summary>
    ''' Carries old DORLELIO7.ini settings and database control values into PMSC.ini. A value read as
    ''' "ERROR" is replaced by a fixed default for that key.
    ''' </summary>
    Private Sub createINI()
        ' Reached only from convert mode, after DB PATH has been written. It reads the old ini
        ' first, then the old system database, then the ship database found through it.
        Dim strLang As String

        'DORLELIO7.iniの設定を抽出してPMSC.iniに反映する。

        If System.IO.File.Exists(g_oldPGPath & "\DORLELIO7.ini") = True Then
            ' strLang holds every value copied in turn, not only the language. "ERROR" from
            ' GetINIValue is treated as the missing-value marker.
            strLang = GetINIValue("System_Lang", "Lang", g_oldPGPath & "\DORLELIO7.ini")
            If strLang = "ERROR" Then strLang = "0"
            SetINIValue("SYSTEM", "LANG", strLang, g_TargetDir & "\PMSC.ini")

            ' The old key INIT_DECK in section Init_Dept is written to the new INIT_DEPT key.
            strLang = GetINIValue("Init_Dept", "INIT_DECK", g_oldPGPath & "\DORLELIO7.ini")
            If strLang = "ERROR" Then strLang = "0"
            SetINIValue("SYSTEM", "INIT_DEPT", strLang, g_TargetDir & "\PMSC.ini")

            strLang = GetINIValue("Guide_View", "INIT_GUIDE", g_oldPGPath & "\DORLELIO7.ini")
            If strLang = "ERROR" Then strLang = "0"
            SetINIValue("SYSTEM", "INIT_GUIDE", strLang, g_TargetDir & "\PMSC.ini")

            strLang = GetINIValue("category", "Title", g_oldPGPath & "\DORLELIO7.ini")
            If strLang = "ERROR" Then strLang = "SMS"
            SetINIValue("CONTROL", "CATEGORY", strLang, g_TargetDir & "\PMSC.ini")

            strLang = GetINIValue("control", "report_interval", g_oldPGPath & "\DORLELIO7.ini")
            If strLang = "ERROR" Then strLang = "1" '日数
            SetINIValue("CONTROL", "REPORT_INTERVAL", strLang, g_TargetDir & "\PMSC.ini")

            strLang = GetINIValue("IMPEXP", "EXPPATH", g_oldPGPath & "\DORLELIO7.ini")
            ' Missing export and import paths are written as empty values rather than as the
            ' marker text.
            If strLang = "ERROR" Then strLang = ""
            SetINIValue("PATH", "EXP", strLang, g_TargetDir & "\PMSC.ini")

            strLang = GetINIValue("IMPEXP", "IMPPATH", g_oldPGPath & "\DORLELIO7.ini")
            If strLang = "ERROR" Then strLang = ""
            SetINIValue("PATH", "IMP", strLang, g_TargetDir & "\PMSC.ini")
        End If

        ' The database settings are copied only when the old folder holds the system database.
        ' Otherwise DATEFORMAT and the two ShortTerm keys keep whatever the copied PMSC.ini had.
        If System.IO.File.Exists(txtInDBPath.Text & "\DORLELIO_SystemDB.mdb") = True Then
            Dim strConn As String
            ' These are late-bound Objects, so Read and Item are resolved at run time under Option
            ' Strict Off.
            Dim conn, cmd, rs As Object     'ADODB
            Dim strShipCode As String
            Dim wSQL As String

            conn = Nothing
            cmd = Nothing

            strShipCode = ""
            strConn = setStrConn(txtInDBPath.Text & "\DORLELIO_SystemDB.mdb", 0)

            conn = openDatabaseOLEDB(strConn)

            ' ORDER BY makes the first row read the lowest SHIP_CODE.
            wSQL = "SELECT SHIP_CODE FROM M_SHIP ORDER BY SHIP_CODE;"
            Call setCommandObjOLEDB(cmd, conn, wSQL)
            rs = setDataReaderOLEDB(cmd)
            ' Only the first SHIP_CODE in sort order is used. With no rows, the code stays empty
            ' and the file name becomes DORLELIO_DB_.mdb.
            If rs.Read Then
                strShipCode = rs.Item("SHIP_CODE")
            End If
            Call closeDataReaderOLEDB(rs)

            Call closeDatabaseOLEDB(conn)
            Call subDispose(cmd)

            ' For example, SHIP_CODE "A01" opens DORLELIO_DB_A01.mdb in the old folder.
            strConn = setStrConn(txtInDBPath.Text & "\DORLELIO_DB_" & strShipCode & ".mdb", 0)

            conn = openDatabaseOLEDB(strConn)
            ' The command is bound once to the new connection with empty SQL. The three queries
            ' then pass Nothing for the connection and change only the SQL text.
            setCommandObjOLEDB(cmd, conn, "")
            ' Control row 4 goes to DATEFORMAT with default "1", row 2 to ShortTermTitle with
            ' default "2", and row 3 to ShortTermInitial with default "3". Only the first matching
            ' row is read, and the reader is closed before the next query.
            wSQL = "SELECT * FROM M_CONTROL WHERE CTRL_SEQ=4;"
            setCommandObjOLEDB(cmd, Nothing, wSQL)
            rs = setDataReaderOLEDB(cmd)
            If rs.Read Then
                strLang = rs.Item("CTRL_VALUE")
            Else
                strLang = "1"
            End If
            Call closeDataReaderOLEDB(rs)
            SetINIValue("CONTROL", "DATEFORMAT", strLang, g_TargetDir & "\PMSC.ini")

            wSQL = "SELECT * FROM M_CONTROL WHERE CTRL_SEQ=2;"
            setCommandObjOLEDB(cmd, Nothing, wSQL)
            rs = setDataReaderOLEDB(cmd)
            If rs.Read Then
                strLang = rs.Item("CTRL_VALUE")
            Else
                strLang = "2"
            End If
            Call closeDataReaderOLEDB(rs)
            SetINIValue("CONTROL", "ShortTermTitle", strLang, g_TargetDir & "\PMSC.ini")

            wSQL = "SELECT * FROM M_CONTROL WHERE CTRL_SEQ=3;"
            setCommandObjOLEDB(cmd, Nothing, wSQL)
            rs = setDataReaderOLEDB(cmd)
            If rs.Read Then
                strLang = rs.Item("CTRL_VALUE")
            Else
                strLang = "3"
            End If
            Call closeDataReaderOLEDB(rs)
            SetINIValue("CONTROL", "ShortTermInitial", strLang, g_TargetDir & "\PMSC.ini")

            ' The connection is closed and the command disposed only after all three control rows
            ' have been copied.
            Call closeDatabaseOLEDB(conn)
            Call subDispose(cmd)
        End If
    End Sub
End Class
