Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Reflection
Imports System.Threading

'****************************************************************************************************
'	メインモジュール: 設定(PMSC.ini)、データベース、会社、ログインユーザー、現在の船、log4netを
'	準備してから frmGuide を表示する。frmMain の FormClosing が Application.Exit で終了する。
'****************************************************************************************************
Module mdlSubMain

    ''' <summary>
    ''' Each module gets its own log4net logger, named after the module type.
    ''' </summary>
    Private ReadOnly log As log4net.ILog = log4net.LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)
    ''' <summary>
    ''' The mutex is kept in a module field so it stays referenced for as long as the application
    ''' runs. The first instance creates it already owned.
    ''' </summary>
    Private m_Mutex As Mutex

    Sub Main()
        ' 多重起動を抑止
        Dim blnNew As Boolean
        ' blnNew is True only when this call created the named mutex. A second launch gets False
        ' and stops at once through End.
        m_Mutex = New Mutex(True, "DORLELIO_PMSC", blnNew)
        If Not blnNew Then End

        ' Both settings must be applied before any form is created.
        ' SetCompatibleTextRenderingDefault throws once a window exists.
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)

        ' log4net reads log4net.config from the program folder before anything is logged.
        log4net.Config.XmlConfigurator.Configure(New FileInfo(Path.Combine(Application.StartupPath, "log4net.config")))

        ' The message box helper must exist before initApp, because its failure paths show errors
        ' through it.
        gclsMessageBox = New clsMessageBox
        ' PMSC.ini のフォルダ: 第1引数、無ければプログラムのフォルダ
        Dim args() As String = Environment.GetCommandLineArgs()
        ' Element 0 of GetCommandLineArgs is the program itself, so args(1) is the first user
        ' argument. For example, "app.exe D:\cfg" reads settings from D:\cfg, while a missing or
        ' empty argument uses the startup folder. A False result from initApp ends the process.
        If Not initApp(If(args.Length > 1 AndAlso args(1) <> "", args(1), Application.StartupPath)) Then End

        ' Choose is 1-based, so SYSMODE 0, 1 and 2 give SBS, HQS and PICS.
        WriteTraceLog("Start " & Choose(glbAppInfo.SYSMODE + 1, "SBS", "HQS", "PICS") & " : USER=" & Environment.UserName, Nothing)
        log.InfoFormat("[TRACE] Start : MODE={0} USER={1} SHIP={2}", glbAppInfo.SYSMODE, glbAppInfo.USER, glbAppInfo.SHIP_CODE)

        frmGuide.Show()
        ' Run is called without a main form, so closing frmGuide alone does not end the message
        ' loop.
        Application.Run()
    End Sub

    '設定(PMSC.ini)、接続文字列、会社・ユーザー・現在の船。失敗は False
    Function initApp(ByVal p_iniPath As String) As Boolean
        ' Trailing separators are removed, so "C:\cfg\" is stored as "C:\cfg".
        glbINIPATH = p_iniPath.TrimEnd("\"c, "/"c)

        ' Val reads only a leading number, so a missing or non-numeric value becomes 0.
        glbAppInfo.LANG = Val(GetINIValue("SYSTEM", "LANG", "0"))
        glbAppInfo.SYSMODE = Val(GetINIValue("SYSTEM", "MODE", "0"))
        glbAppInfo.SYSTYPE = Val(GetINIValue("SYSTEM", "TYPE", "0"))
        ' The default of 1 selects the MySQL branch below. Only 0 selects the Jet .mdb files.
        glbAppInfo.DB_TYPE = Val(GetINIValue("DB", "TYPE", "1"))
        glbAppInfo.DB_PATH = GetINIValue("DB", "PATH", "")
        ' A trailing backslash is added so file names can be appended directly, for example
        ' "D:\data" becomes "D:\data\". An empty path stays empty.
        If glbAppInfo.DB_PATH <> "" AndAlso Not glbAppInfo.DB_PATH.EndsWith("\") AndAlso Not glbAppInfo.DB_PATH.EndsWith("/") Then
            glbAppInfo.DB_PATH = glbAppInfo.DB_PATH & "\"
        End If
        glbAppInfo.MYSQL_DS = GetINIValue("DB", "MYSQL_DS", "localhost")
        glbAppInfo.MYSQL_UID = GetINIValue("DB", "MYSQL_UID", "")
        glbAppInfo.MYSQL_PWD = GetINIValue("DB", "MYSQL_PWD", "")
        ' In Jet mode only the system connection is built here. The ship connection needs the ship
        ' code and is built at the end of loadCompanyUserShip. In MySQL mode both connections are
        ' set now.
        If glbAppInfo.DB_TYPE = 0 Then
            glbCNN_SYSDB = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & glbAppInfo.DB_PATH & "ADMAXC_DB.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Else
            glbCNN_SYSDB = mysqlConn(GetINIValue("DB", "SYSDB", "admax_db"))
            glbCNN_SHPDB = mysqlConn(GetINIValue("DB", "SHPDB", "dorlelio_db"))
        End If

        glbAppInfo.TITLE = My.Application.Info.AssemblyName
        glbAppInfo.TITLE_L2 = glbAppInfo.TITLE
        ' For example, with SYSMODE 1 this gives the assembly name followed by " [HQS]".
        glbAppInfo.TITLE_L = glbAppInfo.TITLE & " [" & Choose(glbAppInfo.SYSMODE + 1, "SBS", "HQS", "PICS") & "]"
        ' These flags are True only when the value is exactly "1". Any other text, or a missing
        ' key, gives False.
        glbAutoImpFlg = (GetINIValue("CONTROL", "IMPORT_TYPE", "") = "1")
        glbAutoExpFlg = (GetINIValue("CONTROL", "EXPORT_TYPE", "") = "1")
        glbFooterTxtOriginalPlan = GetINIValue("CONTROL", "PRINT_FOOTER_ORIGINAL_PLAN", "")
        glbFooterTxtTroubleReport = GetINIValue("CONTROL", "PRINT_FOOTER_TROUBLE_REPORT", "")
        glbSN2Enable = (GetINIValue("SN2", "ENABLE", "") = "1")
        glbAppInfo.IMO_NO = GetINIValue("SN2", "IMO_NO", "")
        ' initApp succeeds only if company, user and ship loading succeeds.
        Return loadCompanyUserShip()
    End Function

    Private Function mysqlConn(ByVal p_db As String) As String
        Return "Database=" & p_db & ";Data Source=" & glbAppInfo.MYSQL_DS & ";User Id=" & glbAppInfo.MYSQL_UID & ";Password=" & glbAppInfo.MYSQL_PWD
    End Function

    '会社・ユーザー(M_PERSON)・現在の船(M_SHIP)の取得
    Private Function loadCompanyUserShip() As Boolean
        Dim cn As Object = openDatabase(glbCNN_SYSDB)
        Dim cmd As Object = Nothing, rd As Object
        If cn Is Nothing Then
            gclsMessageBox.Show(setIfLangText("Cannot connect to the database.", "データベースに接続できません。"), glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        Try
            ' Only the first company by COMPANY_ID is used. If the table is empty, glbCompanyID
            ' and glbCompanyCODE keep their previous values.
            setCommandObj(cmd, cn, "SELECT COMPANY_ID, COMPANY_CODE FROM M_COMPANY ORDER BY COMPANY_ID")
            rd = cmd.ExecuteReader()
            If rd.Read() Then
                glbCompanyID = rd("COMPANY_ID")
                glbCompanyCODE = DECODE_Str(rd("COMPANY_CODE"), 0)
            End If
            closeDataReader(rd)

            ' ユーザー: PMSC.ini [SYSTEM] USER/PASS、無ければ入力
            glbAppInfo.USER = GetINIValue("SYSTEM", "USER", "")
            glbAppInfo.PASS = GetINIValue("SYSTEM", "PASS", "")
            ' The user is prompted only when PMSC.ini has no USER. An empty answer aborts startup,
            ' but an empty password is still sent to the check.
            If glbAppInfo.USER = "" Then
                glbAppInfo.USER = InputBox(setIfLangText("User name", "ユーザー名"), glbAppInfo.TITLE)
                If glbAppInfo.USER = "" Then Return False
                glbAppInfo.PASS = InputBox(setIfLangText("Password", "パスワード"), glbAppInfo.TITLE)
            End If
            cmd = Nothing
            setCommandObj(cmd, cn, "")
            ' The sqlParam calls receive cmd while the text is built, so the values travel with
            ' the command rather than being pasted into the SQL.
            cmd.CommandText = "SELECT USER_RIGHT FROM M_PERSON WHERE COMPANY_ID=" & sqlParam(cmd, "cid", glbCompanyID) &
                " AND USER_NAME=" & sqlParam(cmd, "usr", glbAppInfo.USER) & " AND USER_PASSWORD=" & sqlParam(cmd, "pwd", glbAppInfo.PASS)
            rd = cmd.ExecuteReader()
            ' No row means the company, user and password combination did not match. Startup is
            ' then refused.
            If Not rd.Read() Then
                closeDataReader(rd)
                gclsMessageBox.Show(setIfLangText("The user name or password is incorrect.", "ユーザー名またはパスワードが正しくありません。"), glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            ' AUTHOR later drives button visibility in mdlWHTab: 2 or 3 may approve, and 5 may
            ' neither modify nor delete.
            glbAppInfo.AUTHOR = NULLToZERO(rd("USER_RIGHT"))
            closeDataReader(rd)

            ' 現在の船: [SYSTEM] SHIPNO、無ければ先頭の船 (SBSは先頭の船のみ表示)
            Dim lngShipNo As Long = Val(GetINIValue("SYSTEM", "SHIPNO", "0"))
            cmd = Nothing
            setCommandObj(cmd, cn, "")
            ' In PICS mode (SYSMODE 2) SYSTEM_FLAG10 must also be set. Ships are ordered by name.
            cmd.CommandText = "SELECT SHIP_ID, SHIP_CODE FROM M_SHIP WHERE COMPANY_ID=" & sqlParam(cmd, "cid", glbCompanyID) &
                " AND SYSTEM_FLAG1=TRUE" & IIf(glbAppInfo.SYSMODE = 2, " AND SYSTEM_FLAG10=TRUE", "") & " ORDER BY SHIP_NAME"
            rd = cmd.ExecuteReader()
            Dim idx As Integer = 0
            glbselSHIP = 0
            Do While rd.Read()
                ' The first row is always taken, and a later row replaces it only outside SBS mode
                ' when its SHIP_ID equals SHIPNO. For example, with ships A (id 7) and B (id 3)
                ' and SHIPNO 3, HQS picks B with glbselSHIP 1, while SBS picks A with 0. With no
                ' rows, SHIP_ID and SHIP_CODE are left unchanged.
                If idx = 0 OrElse (glbAppInfo.SYSMODE <> 0 AndAlso rd("SHIP_ID") = lngShipNo) Then
                    glbAppInfo.SHIP_ID = rd("SHIP_ID")
                    glbAppInfo.SHIP_CODE = DECODE_Str(rd("SHIP_CODE"), 0)
                    glbselSHIP = idx
                End If
                idx += 1
            Loop
            closeDataReader(rd)
        Finally
            ' Finally closes the connection on the early Return False paths as well. Exceptions
            ' are not caught here, so they propagate to Main.
            closeDatabase(cn)
        End Try

        If glbAppInfo.DB_TYPE = 0 Then
            ' The ship file name is built from the ship code: SHIP_CODE "ABC" gives DB_PATH &
            ' "PMSC_DB_ABC.mdb".
            glbAppInfo.SHIP_DB = glbAppInfo.DB_PATH & "PMSC_DB_" & glbAppInfo.SHIP_CODE & ".mdb"
            glbCNN_SHPDB = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & glbAppInfo.SHIP_DB & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Else
            ' In MySQL mode SHIP_DB holds only the database name, and glbCNN_SHPDB was already
            ' built in initApp.
            glbAppInfo.SHIP_DB = GetINIValue("DB", "SHPDB", "dorlelio_db")
        End If
        ' True is returned even when no ship row matched.
        Return True
    End Function

End Module
