Imports MySql.Data.MySqlClient
Imports Tool = DBConvDORLELIO.mdlSubMain

' The database tool (001): frmInstDB's jobs on temporary folders, frmTool's MySQL path, setStrConn.
' Its forms use MessageBox.Show itself; Mono shows that as a modal form, answered here through OnDialogs.
Public Class DbConvTests
    ''' <summary>
    ''' Answers for TestEnv.OnDialogs: each sets the DialogResult of the modal form a message box
    ''' opens, which closes it. The tests pass them in the order the boxes appear, so (Yes, OK)
    ''' confirms the job and then dismisses its result message.
    ''' </summary>
    Private Shared ReadOnly Yes As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.Yes
    Private Shared ReadOnly No As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.No
    Private Shared ReadOnly OK As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.OK

    ' Install folder (PMSC.ini, Database\*.mdb, Template\) and an empty target folder, as the installer passes them.
    Private Shared Function NewDirs(ByVal dbPath As String) As String
        ' Each call gets its own root from the first 8 hex digits of a new GUID, so a test never
        ' sees another test's files. g_InstDir and g_TargetDir are shared fields of the tool's
        ' module, so NewDirs has to run before a form that reads them is created.
        Dim root As String = Path.Combine(Path.GetTempPath(), "dbconv-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Tool.g_InstDir = Path.Combine(root, "inst")
        Tool.g_TargetDir = Path.Combine(root, "target")
        Directory.CreateDirectory(Path.Combine(Tool.g_InstDir, "Database"))
        Directory.CreateDirectory(Path.Combine(Tool.g_InstDir, "Template"))
        Directory.CreateDirectory(Tool.g_TargetDir)
        ' PATH is written with a trailing backslash: NewDirs("/nowhere") gives PATH=/nowhere\,
        ' which the form shows as /nowhere and TargetIni returns as /nowhere\.
        File.WriteAllText(Path.Combine(Tool.g_InstDir, "PMSC.ini"), "[SYSTEM]" & vbCrLf & "MODE=0" & vbCrLf & "[DB]" & vbCrLf & "PATH=" & dbPath & "\" & vbCrLf)
        ' The .mdb files hold only marker text, so a copy can be checked by its content but no
        ' conversion can open them.
        File.WriteAllText(Path.Combine(Tool.g_InstDir, "Database", "PMSC_DB_xxx.mdb"), "ship db")
        File.WriteAllText(Path.Combine(Tool.g_InstDir, "Database", "ADMAXC_DB.mdb"), "system db")
        File.WriteAllText(Path.Combine(Tool.g_InstDir, "Template", "Report.xls"), "template")
        ' The English language lets g_strMsg be compared with the English message texts.
        Tool.g_Lang = "en-US"
        Return root
    End Function

    ''' <summary>
    ''' Reads a key of the [DB] section from the PMSC.ini in the target folder, the copy the form
    ''' writes to, not the install one.
    ''' </summary>
    Private Shared Function TargetIni(ByVal key As String) As String
        Return GetINIValue("DB", key, Path.Combine(Tool.g_TargetDir, "PMSC.ini"))
    End Function

    <Test> Public Sub InstallPathOnlyWritesThePathOfAnExistingFolder()
        TestEnv.Start()
        Dim root As String = NewDirs("/nowhere")
        Dim db As String = Path.Combine(root, "db")
        Directory.CreateDirectory(db)
        Using f As New DBConvDORLELIO.frmInstDB
            f.Show()
            Check.AreEqual("/nowhere", f.txtOutDBPath.Text, "path of the install PMSC.ini, copied to the target, shown without its \")
            f.rbtnPATHDB.Checked = True
            f.txtOutDBPath.Text = Path.Combine(root, "missing")
            ' Only one OK is queued: a missing folder is refused with a single error box, before
            ' any confirmation.
            TestEnv.OnDialogs(OK)
            f.btnStart.PerformClick()
            Check.AreEqual("Database path is not found.", Tool.g_strMsg, "missing folder refused")
            Check.AreEqual("/nowhere\", TargetIni("PATH"), "ini untouched")
            f.txtOutDBPath.Text = db
            ' Yes answers the confirmation, OK the result message.
            TestEnv.OnDialogs(Yes, OK)
            f.btnStart.PerformClick()
            Check.AreEqual("Database Path is set successfully.", Tool.g_strMsg, "result")
            Check.AreEqual(db & "\", TargetIni("PATH"), "DB PATH")
            ' Path-only mode writes the ini only, so the install's Template folder is not copied.
            Check.IsTrue(Not Directory.Exists(Path.Combine(Tool.g_TargetDir, "Template")), "no templates in path-only mode")
            ' After a successful job the form closes itself, so Using only disposes an already
            ' disposed form.
            Check.IsTrue(f.IsDisposed, "form closed")
        End Using
    End Sub

    <Test> Public Sub InstallNewDatabaseCopiesDatabasesAndTemplates()
        TestEnv.Start()
        Dim root As String = NewDirs("/nowhere")
        Dim db As String = Path.Combine(root, "db", "new")
        ' A per-user PMSC.ini under the application data folder, created so the test can see that
        ' installing a new database deletes it.
        Dim userIni As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "DORLELIO", "SBS", "PMSC.ini")
        Directory.CreateDirectory(Path.GetDirectoryName(userIni))
        File.WriteAllText(userIni, "[DB]")
        Using f As New DBConvDORLELIO.frmInstDB
            f.Show()
            Check.IsTrue(f.rbtnNEWDB.Checked, "new database is the default")
            f.txtOutDBPath.Text = db
            ' No on the confirmation stops the job before the new folder is made or the ini is
            ' written.
            TestEnv.OnDialogs(No)
            f.btnStart.PerformClick()
            Check.IsTrue(Not Directory.Exists(db) AndAlso TargetIni("PATH") = "/nowhere\", "No leaves everything untouched")
            TestEnv.OnDialogs(Yes, OK)
            f.btnStart.PerformClick()
            Check.AreEqual("Database setup has been successfully completed.", Tool.g_strMsg, "result")
        End Using
        ' Checked after the Using block, once the form has closed.
        Check.AreEqual(db & "\", TargetIni("PATH"), "DB PATH")
        Check.AreEqual("system db", File.ReadAllText(Path.Combine(db, "ADMAXC_DB.mdb")), "system database copied to the new folder")
        Check.AreEqual("ship db", File.ReadAllText(Path.Combine(db, "PMSC_DB_xxx.mdb")), "ship template database copied")
        Check.AreEqual("template", File.ReadAllText(Path.Combine(Tool.g_TargetDir, "Template", "Report.xls")), "templates copied to the program folder")
        Check.IsTrue(Not File.Exists(userIni), "the user's PMSC.ini of the SBS mode removed")
    End Sub

    ' A folder that can't be made leaves the form usable; a failed conversion is reported as such, CSV copy or not.
    <Test> Public Sub InstallFailuresAreReportedAndLeaveTheFormUsable()
        TestEnv.Start()
        Dim root As String = NewDirs("/nowhere")
        File.WriteAllText(Path.Combine(Tool.g_InstDir, "Database", "ConvertTable.csv"), "a,b")
        Dim old As String = Path.Combine(root, "old")
        Directory.CreateDirectory(old)
        File.WriteAllText(Path.Combine(old, "ADMAXC_DB.mdb"), "old system db")
        Dim cwd As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = root      ' the C:\PMSwithLCA folders are made here
        Using f As New DBConvDORLELIO.frmInstDB
            f.Show()
            ' The new folder would lie under PMSC.ini, which is a file, so it cannot be created.
            f.txtOutDBPath.Text = Path.Combine(Tool.g_InstDir, "PMSC.ini", "db")
            TestEnv.OnDialogs(Yes, OK)
            f.btnStart.PerformClick()
            Check.AreEqual("Can not make new DB folder.", Tool.g_strMsg, "folder under a file refused")
            ' The refusal must leave Start, Exit and the second Browse enabled for another try.
            Check.IsTrue(f.btnStart.Enabled AndAlso f.btnExit.Enabled AndAlso f.btnBrowse2.Enabled, "buttons usable again")
            ' Replace mode from an old folder whose ADMAXC_DB.mdb is only text, so the conversion
            ' from it fails.
            f.rbtnREPLDB.Checked = True
            f.txtInDBPath.Text = old
            f.txtOutDBPath.Text = Path.Combine(root, "db")
            TestEnv.OnDialogs(Yes, OK)
            f.btnStart.PerformClick()
            Check.AreEqual("The database was not able to be set.", Tool.g_strMsg, "failed conversion reported")
        End Using
        Environment.CurrentDirectory = cwd
    End Sub

    ' frmTool with the database type of the tool's PMSC.ini (TYPE=1): refusals, then the conversion as far as it runs
    ' here (no source .mdb: Create_CompanyREC returns False); Create_DORLELIO_DB's MySQL patch runs on MariaDB first.
    <Test> Public Sub ToolMySqlConversion()
        TestEnv.Start()
        Dim src As String = NewDirs("/nowhere")
        Using f As New DBConvDORLELIO.frmTool
            f.Show()
            Check.IsTrue(f.rbtnMySQL.Checked AndAlso Not f.txtOutPath.Enabled, "MySQL from PMSC.ini, no target folder")
            Check.AreEqual("127.0.0.1", DBConvDORLELIO.mdlCommonTable.glbAppInfo.MYSQL_DS, "server from PMSC.ini")
            f.txtInPath.Text = Path.Combine(src, "missing")
            ' A missing source folder is refused with one box, without a confirmation.
            TestEnv.OnDialogs(OK)
            f.btnConvert.PerformClick()
            Check.AreEqual("Source Database folder is not found.", Tool.g_strMsg, "missing source refused")
            f.txtInPath.Text = src
            TestEnv.OnDialogs(Yes, OK)
            f.btnConvert.PerformClick()
            Check.AreEqual("The database was not able to be converted.", Tool.g_strMsg, "no source database")
            ' g_DBType is 1 after the attempt even though the conversion failed.
            Check.AreEqual(1, Tool.g_DBType, "MySQL type set for the common layer")
            f.Close()
        End Using
        ' Dropping FREE_NAME gives the MySQL patch in Create_DORLELIO_DB a column to add back.
        TestEnv.Exec("ALTER TABLE M_REPORT DROP COLUMN FREE_NAME")
        ' src holds only the inst and target folders, so InPath has no source system database.
        Dim conv As New DBConvDORLELIO.clsDBConv With {.InPath = src, .OutPath = src}
        ' It returns False for the missing source, yet the next check expects the column to be
        ' back, so the patch has run before the source is read.
        Check.IsTrue(Not conv.Create_DORLELIO_DB(), "no source system database")
        ' A count of 1 in information_schema shows the column exists again in
        ' dorlelio_db.M_REPORT.
        Check.AreEqual(1L, CLng(TestEnv.Scalar("SELECT COUNT(*) FROM information_schema.COLUMNS WHERE TABLE_SCHEMA='dorlelio_db' AND TABLE_NAME='M_REPORT' AND COLUMN_NAME='FREE_NAME'")), "missing column added back")
    End Sub

    <Test> Public Sub SetStrConnNamesTheDatabasesOfTheSettings()
        TestEnv.Start()
        With DBConvDORLELIO.mdlCommonTable.glbAppInfo
            .MYSQL_DS = "127.0.0.1" : .MYSQL_UID = "dorlelio" : .MYSQL_PWD = "dorlelio"
        End With
        ' Each pair is the name passed to setStrConn and the database the server must report;
        ' ADMAX_DB is expected to open admax_db.
        For Each p As String() In {New String() {"ADMAX_DB", "admax_db"}, New String() {"dorlelio_db", "dorlelio_db"}, New String() {"information_schema", "information_schema"}}
            ' Type 1 builds a MySQL connection string from the server, user and password set in
            ' glbAppInfo above.
            Using cn As New MySqlConnection(DBConvDORLELIO.mdlDBCtl.setStrConn(p(0), 1))
                cn.Open()
                ' SELECT DATABASE() returns the schema the connection string selected.
                Check.AreEqual(p(1), CStr(New MySqlCommand("SELECT DATABASE()", cn).ExecuteScalar()), "database for " & p(0))
            End Using
        Next
        ' Type 0 gives a Jet OLE DB string with the file path as Data Source unchanged, backslash
        ' included; only the start of the string is checked.
        Dim jet As String = DBConvDORLELIO.mdlDBCtl.setStrConn("/db\ADMAXC_DB.mdb", 0)
        Check.IsTrue(jet.StartsWith("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=/db\ADMAXC_DB.mdb;"), "Jet string for a file: " & jet)
    End Sub
End Class
