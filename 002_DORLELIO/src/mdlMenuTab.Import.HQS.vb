' Imports one department's exported archive into the local ship database and system database.
' Import_HQS picks the archive (a file dialog, or the newest file in automatic mode), unpacks it
' into a temp folder, and checks the single .mdb inside for ship code, required tables, version
' and department before any transaction starts. It then copies M_PERIOD, M_PLAN, M_REPORT, M_PIC,
' M_SHIP, M_EQUIPMENT and history rows. Ship tables are written under one transaction and system
' tables under another, and both are committed only at the end. Each query is written for
' DEPT_CODE='E' and turned into <>'E' with Replace for the other side. Every failure jumps to a
' label that shows a message, rolls back once transactions exist, and ends in the shared cleanup
' at ImportExit; escapeSqlText picks the escaping routine that matches DB_TYPE.
Option Strict Off
Option Explicit On

Imports DORLELIO.clsMain
Imports System.Math
Imports log4net
Imports System.Reflection
Imports ExchangeDataAccessLib

Partial Module mdlMenuTab
    '********************************************************************************
    'HQSデータ取込
    'Argument   : 
    'Return     : 
    'Create     : 2014/09/19
    'Update     : 2019/02/26 【PMSC】予定データ同期エラーの改善 #560 
    '           : 2023/10/16 【PMSC】セキュリティアップデート #1251
    '********************************************************************************
    Public Sub Import_HQS()
        ' Entry trace; the numbered Return traces further down (2, 3 and 4) tell which exit was
        ' taken, with 4 used both by the version check and by ImportExit.
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)

        ' shpCNN and OraShpDB are two separate connections to the same ship database. Writes go
        ' through shpCNN/OraShpCmd inside OraShpTrn, while lookups and counts go through
        ' OraShpDB/OraShpCmd2, which never gets a transaction, so a reader can stay open on
        ' OraShpCmd2 while OraShpCmd executes.
        Dim shpCNN As Object
        ' OraSysDB with OraSysCmd carries the system database work (M_SHIP and M_EQUIPMENT) under
        ' OraSysTrn.
        Dim OraSysDB As Object
        Dim OraShpDB As Object
        Dim OraSysCmd As Object
        Dim OraShpCmd As Object
        Dim OraShpCmd2 As Object
        Dim OraShpTrn As Object
        Dim OraSysTrn As Object
        ' OraImpDB with OraImpCmd reads the unpacked .mdb over OLEDB; every statement this method
        ' itself runs on it is a SELECT.
        Dim OraImpCmd As Object
        Dim OraImpRd As Object
        Dim OraImpDB As Object
        Dim OraShpRd As Object
        ' Holds the statement built last, whichever database it targets; the catch blocks log it,
        ' so the log shows the statement that failed or was being built.
        Dim OraImpSql As String = ""
        Dim ExtractFile As String
        Dim intZIPInfo As Integer
        ' Only slot 0 is ever filled, and both selection paths set intZIPInfo to 1, so the loop
        ' below runs once.
        Dim SelectFileData(1) As String
        Dim strCNN As String
        Dim AllCount As Integer
        Dim CurrentCount As Integer
        Dim Cnt As Integer
        Dim j As Integer
        ' Column list handed to makeExecuteSQLREP; it is empty or holds four names, depending on
        ' OPTION_FLAG17.
        Dim strARReport() As String
        ' Stays "" unless getNewestInfo changes it. It is the value every RegistImportResult call
        ' reports, and those calls happen only in automatic mode.
        Dim SHIP_CODE As String = ""
        ' Taken from the file's newest T_WR_IMP_EXP_HISTORY row for this side. If the file has no
        ' such row, both keep Date's default value and are written that way into the ship history
        ' near the end.
        Dim FROM_DATE, TO_DATE As Date
        ' All eight names must exist as tables in the .mdb; a single missing table rejects the
        ' file.
        Dim PeriodCheck() As String = {"M_SHIP",
                                        "M_PLAN",
                                        "M_REPORT",
                                        "M_PIC",
                                        "M_PERIOD",
                                        "T_LTP_IMP_EXP_HISTORY",
                                        "T_WR_IMP_EXP_HISTORY",
                                        "T_OVERDUE_RATE"}
        Dim tableCount As Integer
        ' Creation time of the unpacked .mdb, stored later as LAST_IMPORT_DATE in T_IMPORTLOG
        ' instead of the time of the import.
        Dim fileExportDateTime As Date
        ' Set to True when the ship database already holds a later TO_DATE than the file. In that
        ' case the period/plan block and the T_OVERDUE_RATE copy are skipped, while reports,
        ' M_PIC, M_SHIP, equipment and history still run.
        Dim importStartFlg As Boolean = False

        ' The temp folder sits under glbINIPATH and is created on first use. Its contents are
        ' wiped here and again at ImportExit, so no .mdb left from an earlier run can be picked up
        ' as this archive's.
        ExtractFile = glbINIPATH + "\Temp"
        If System.IO.Directory.Exists(ExtractFile) = False Then System.IO.Directory.CreateDirectory(ExtractFile)

        '一時フォルダの削除
        subDeleteFile(ExtractFile, "*.*")
        ' Attachment\HQS is emptied and removed before Attachment itself, because Directory.Delete
        ' without the recursive flag throws on a directory that still holds anything.
        If System.IO.Directory.Exists(ExtractFile + "\Attachment\HQS") Then
            subDeleteFile(ExtractFile + "\Attachment\HQS", "*.*")
            Threading.Thread.Sleep(50)
            System.IO.Directory.Delete(ExtractFile + "\Attachment\HQS")
        End If
        If System.IO.Directory.Exists(ExtractFile + "\Attachment") Then
            subDeleteFile(ExtractFile + "\Attachment", "*.*")
            Threading.Thread.Sleep(50)
            System.IO.Directory.Delete(ExtractFile + "\Attachment")
        End If

        '本船DB取込ファイル選択
        If Not glbAutoImpFlg Then

            ' Folder an archive was last picked from, stored under PATH/IMP once a valid file is
            ' chosen; an empty value falls back to My Documents.
            Dim ini_path As String = GetINIValue("PATH", "IMP", "")
            If ini_path = "" Then ini_path = My.Computer.FileSystem.SpecialDirectories.MyDocuments

            With frmMain.OpenFileDialog1
                ' SYSTYPE 1 changes only the filter label; both filters accept .cmx and .zip.
                If glbAppInfo.SYSTYPE = 1 Then
                    .Filter = "ADMAX Archive Files (*.cmx, *.zip)|*.cmx;*.zip"
                Else
                    .Filter = "CMAXS Archive Files (*.cmx, *.zip)|*.cmx;*.zip"
                End If
                .AddExtension = True
                .InitialDirectory = ini_path
                ' INIT_DEPT 0 pre-fills the ship's _Deck archive name and any other value the
                ' _Engine one. The wildcard only seeds the dialog, and the user may still pick any
                ' file.
                If glbAppInfo.INIT_DEPT = 0 Then
                    .FileName = "PMSC_SBS_" + glbAppInfo.SHIP_CODE + "_Deck*.*"
                Else
                    .FileName = "PMSC_SBS_" + glbAppInfo.SHIP_CODE + "_Engine*.*"
                End If

                ' Cancel leaves before anything has been opened, so nothing needs closing. This
                ' exit bypasses ImportExit and its trace.
                If .ShowDialog(frmMain) = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                Else
                    intZIPInfo = 1
                    SelectFileData(0) = .FileName

                    'ファイル名のバリエーションで、取込先と取込元が逆転する事象は手入力によるミスと思われるため、特段の対応は取っていない

                    '選択しているファイルがZIPファイルかチェック
                    If System.IO.Path.GetExtension(SelectFileData(0)).ToLower <> ".zip" And System.IO.Path.GetExtension(SelectFileData(0)).ToLower <> ".cmx" Then
                        ' Reached when the lower-cased extension is neither .zip nor .cmx.
                        GoTo FileSelectError
                    Else
                        '正しいZIPフォルダが選択されていた場合、ZIPフォルダのパスを保存
                        ini_path = System.IO.Path.GetDirectoryName(SelectFileData(0))
                        ' The folder is remembered only after the extension check, so a rejected
                        ' pick does not change where the dialog opens next time.
                        SetINIValue("PATH", "IMP", ini_path, "")
                    End If
                End If
            End With
        Else
            '自動取込時は実行日時より前の最新のファイルを取得する
            intZIPInfo = 1
            ' In automatic mode no dialog appears. getNewestInfo supplies the archive path from
            ' the ship code and INIT_DEPT, and it is also handed the local SHIP_CODE.
            SelectFileData(0) = getNewestInfo(glbAppInfo.SHIP_CODE, glbAppInfo.INIT_DEPT, SHIP_CODE)
        End If

        Dim i As Integer
        ' The whole import runs inside this body, including both transactions, the commits and the
        ' deletion of the imported .mdb.
        For i = 0 To intZIPInfo - 1
            Dim strOPT_SERVER As String = ""
            '選択された本船DB取込ファイルをテンポラリフォルダに解凍
            If GetZip(SelectFileData(i), ExtractFile + "\") = False Then GoTo ImportError1

            'MDBファイル確認
            Dim Files() As System.IO.FileInfo = My.Computer.FileSystem.GetDirectoryInfo(ExtractFile).GetFiles("*.mdb")

            If Files.Length = 0 Then
                GoTo ImportError1
            End If
            ' In automatic mode chkExportInfo must also accept the unpacked folder; a rejection is
            ' reported as a wrong file.
            If glbAutoImpFlg = True AndAlso chkExportInfo(ExtractFile) = False Then
                GoTo FileSelectError
            End If
            ' The .mdb's full path becomes the data source of the OLEDB connection string built
            ' below; its creation time is captured next for T_IMPORTLOG.
            strOPT_SERVER = Files(0).FullName

            'MDBファイル作成日時
            fileExportDateTime = Files(0).CreationTime

            ' InStr tests the whole path of the .mdb, so the check passes if the ship code appears
            ' anywhere in it, including in the temp folder names. A miss returns at once with a
            ' warning, and the unpacked files stay until the next run wipes the temp folder.
            If InStr(strOPT_SERVER, glbAppInfo.SHIP_CODE) <= 0 Then
                glbMSG = setIfLangText("Ship Code is not corresponding. " & vbCrLf & _
                                        "Please select a correct ship with the system or select a correct file.", _
                                        "選択されている船舶コードと受信用ファイルの船舶コードが合っていません。" & vbCrLf & _
                                        "正しい船舶コードを選択してください。")
                log.WarnFormat("[MESSAGE] {0}", glbMSG) 'エラーが起きた場所をログに書き出し
                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, -1)
                log.DebugFormat("[TRACE] Return {0} : {1}", 2, MethodBase.GetCurrentMethod().Name)
                Return
            Else
                ' The string is stored in glbCNN_IMPDB because isExistsTableMDB, checkDBVER and
                ' openDatabaseOLEDB below all take the file connection from there.
                strCNN = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + strOPT_SERVER + ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
                glbCNN_IMPDB = strCNN
            End If

            ' Counts how many of the PeriodCheck tables the file contains; fewer than all eight
            ' rejects the file before this method opens its own connections.
            tableCount = 0
            For j = 0 To PeriodCheck.Length - 1
                If isExistsTableMDB(glbCNN_IMPDB, PeriodCheck(j)) Then
                    tableCount += 1
                End If
            Next

            If tableCount < PeriodCheck.Length Then
                glbMSG = setIfLangText("The file is not correct. Please select the file where correct data is included.", _
                                    "このファイルは正しい受信用ファイルではありません。正しいファイルを選択してください｡ ")
                log.WarnFormat("[MESSAGE] {0}", glbMSG) 'エラーが起きた場所をログに書き出し
                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, -1)
                log.DebugFormat("[TRACE] Return {0} : {1}", 3, MethodBase.GetCurrentMethod().Name)
                Return
            End If

            ' checkDBVER compares the file's database with the ship database; a False result
            ' rejects the file, still before any connection of this method is open.
            If checkDBVER(glbCNN_IMPDB, glbCNN_SHPDB) = False Then
                glbMSG = setIfLangText("This export file is made by old version. Please export after updating to the new version of Shipboard system.", _
                                "このファイルは古いバージョンで作成されています。本船システムをバージョンアップした後、エクスポートして下さい｡ ")
                log.WarnFormat("[MESSAGE] {0}", glbMSG) 'エラーが起きた場所をログに書き出し
                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, -1)
                log.DebugFormat("[TRACE] Return {0} : {1}", 4, MethodBase.GetCurrentMethod().Name)
                Return
            End If

            ' Four connections open here and none has a transaction yet, so the department check
            ' below can still leave through DeptCodeError without a rollback.
            OraSysDB = openDatabase(glbCNN_SYSDB)
            setCommandObj(OraSysCmd, OraSysDB)
            OraShpDB = openDatabase(glbCNN_SHPDB)
            setCommandObj(OraShpCmd2, OraShpDB)
            shpCNN = openDatabase(glbCNN_SHPDB)
            setCommandObj(OraShpCmd, shpCNN)
            OraImpDB = openDatabaseOLEDB(glbCNN_IMPDB)
            setCommandObjOLEDB(OraImpCmd, OraImpDB)

            ' Asks the file whether it has M_PLAN rows for the selected department: 'E' when
            ' INIT_DEPT is 1, 'D' when it is 0. ExecuteScalar returns the code, or nothing when no
            ' row matches.
            OraImpSql = "SELECT DISTINCT DEPT_CODE FROM M_PLAN WHERE DEPT_CODE='E';"
            If glbAppInfo.INIT_DEPT = 0 Then OraImpSql = Replace(OraImpSql, "='E'", "='D'")
            setCommandObjOLEDB(OraImpCmd, , OraImpSql)
            Dim DEPT_CODE As String = OraImpCmd.ExecuteScalar

            ' Example: with INIT_DEPT 1 and a file that has no 'E' plan rows, the scalar is empty,
            ' which compares unequal to "E", so control goes to DeptCodeError. With INIT_DEPT 1
            ' and 'E' rows present, DEPT_CODE is "E" and the import continues.
            If (DEPT_CODE = "E" And glbAppInfo.INIT_DEPT = 0) OrElse (DEPT_CODE <> "E" And glbAppInfo.INIT_DEPT = 1) Then
                GoTo DeptCodeError
            End If

            ' The file's newest history row for this side supplies FROM_DATE and TO_DATE. For
            ' INIT_DEPT 0 the filter becomes <>'E', because that side is every code other than
            ' 'E'.
            OraImpSql = "SELECT TOP 1 * FROM T_WR_IMP_EXP_HISTORY "
            OraImpSql += "WHERE DEPT_CODE='E' "
            OraImpSql += "ORDER BY EXECUTE_DATE DESC;"
            If glbAppInfo.INIT_DEPT = 0 Then OraImpSql = Replace(OraImpSql, "='E'", "<>'E'")
            setCommandObjOLEDB(OraImpCmd, , OraImpSql)
            OraImpRd = setDataReaderOLEDB(OraImpCmd)
            ' When the file has no history row, FROM_DATE and TO_DATE keep their default value.
            If OraImpRd.Read Then
                FROM_DATE = OraImpRd.Item("FROM_DATE")
                TO_DATE = OraImpRd.Item("TO_DATE")
            End If
            closeDataReaderOLEDB(OraImpRd)

            '最大期間を算出
            If glbAppInfo.DB_TYPE = 0 Then
                ' The same ship query is written in two dialects, TOP 1 for DB_TYPE 0 and LIMIT 1
                ' otherwise. It fetches the latest TO_DATE already recorded for this company, ship
                ' and side.
                OraImpSql = "SELECT TOP 1 To_Date FROM T_WR_IMP_EXP_HISTORY "
                OraImpSql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                OraImpSql += "ORDER BY TO_DATE DESC;"
            Else
                OraImpSql = "SELECT To_Date FROM T_WR_IMP_EXP_HISTORY "
                OraImpSql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                OraImpSql += "ORDER BY TO_DATE DESC LIMIT 1;"
            End If

            ' From here on the side comes from the DEPT_CODE read out of the file rather than from
            ' INIT_DEPT. Replace rewrites every "='E'" in the text, so statements flipped this way
            ' must hold no other ='E' literal; statements that embed data values use the longer
            ' "DEPT_CODE='E'" pattern instead.
            If DEPT_CODE <> "E" Then OraImpSql = Replace(OraImpSql, "='E'", "<>'E'")
            setCommandObj(OraShpCmd2, , OraImpSql)
            OraShpRd = setDataReader(OraShpCmd2)
            importStartFlg = False

            ' Example: the ship's latest TO_DATE lies ten days after the file's TO_DATE, so the
            ' file is older than what was already imported and importStartFlg becomes True. An
            ' equal date, as when the same file is imported twice, leaves it False, as does a NULL
            ' or missing ship row.
            If OraShpRd.Read = True AndAlso Not IsDBNull(OraShpRd.Item("To_Date")) AndAlso OraShpRd.Item("To_Date") > TO_DATE Then
                importStartFlg = True
            End If
            closeDataReader(OraShpRd)

            ' Both transactions start together and are committed together near the end. From here
            ' on every failure path runs through ImportError, which rolls both back.
            OraShpTrn = setTransaction(shpCNN, OraShpCmd)
            OraSysTrn = setTransaction(OraSysDB, OraSysCmd)

            Try
                ' The progress dialog may already be open, so it is shown only when hidden. The
                ' bar runs from 0 to 100 across the stages below, and DoEvents after each update
                ' lets the window repaint during this long synchronous run.
                If dlgProgress.Visible = False Then
                    dlgProgress.MsgNo = 2
                    dlgProgress.Show()
                End If
                dlgProgress.ProgressBar1.Value = 0
                dlgProgress.ProgressBar1.Maximum = 100
                Application.DoEvents()

                If importStartFlg = False Then
                    ' The ship's period rows for this side are deleted and replaced by exactly one
                    ' row, built from the first M_PERIOD row the file returns.
                    OraImpSql = "DELETE FROM M_PERIOD "
                    OraImpSql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"
                    If DEPT_CODE <> "E" Then OraImpSql = Replace(OraImpSql, "='E'", "<>'E'")
                    setCommandObj(OraShpCmd, , OraImpSql)
                    log.InfoFormat("[DB] {0}", OraImpSql)
                    OraShpCmd.ExecuteNonQuery()
                    dlgProgress.ProgressBar1.Value = 5
                    Application.DoEvents()

                    ' DF is each file period's span in days, computed by the file database's
                    ' DateDiff.
                    OraImpSql = "SELECT *, DateDiff('d', PERIOD_FROM, PERIOD_TO) AS DF FROM M_PERIOD "
                    OraImpSql += "WHERE DEPT_CODE='E';"
                    If DEPT_CODE <> "E" Then OraImpSql = Replace(OraImpSql, "='E'", "<>'E'")
                    setCommandObjOLEDB(OraImpCmd, , OraImpSql)
                    OraImpRd = setDataReaderOLEDB(OraImpCmd)
                    OraImpSql = "INSERT INTO M_PERIOD (COMPANY_ID, SHIP_ID, DEPT_CODE, PERIOD_FROM, PERIOD_TO) VALUES ("
                    OraImpSql += glbCompanyID & ","
                    OraImpSql += glbAppInfo.SHIP_ID & ","
                    OraImpSql += "'" & DEPT_CODE & "',"
                    ' If the file has no period row, the window is the 44 days before now up to
                    ' now. A span over 45 days is cut to the 44 days ending at the file's
                    ' PERIOD_TO; otherwise the file's dates are copied. Example: a 60-day file
                    ' period gives DF 60 > 45, so PERIOD_FROM becomes PERIOD_TO minus 44 days,
                    ' while a 45-day span is copied as it is.
                    If Not OraImpRd.Read Then
                        OraImpSql += DECODE_Date(DateAdd("d", -44, Now), 7) & ","
                        OraImpSql += DECODE_Date(Now, 7) & ")"
                    ElseIf OraImpRd.Item("DF") > 45 Then
                        OraImpSql += DECODE_Date(DateAdd("d", -44, OraImpRd.Item("PERIOD_TO")), 7) & ","
                        OraImpSql += DECODE_Date(OraImpRd.Item("PERIOD_TO"), 7) & ")"
                    Else
                        OraImpSql += DECODE_Date(OraImpRd.Item("PERIOD_FROM"), 7) & ","
                        OraImpSql += DECODE_Date(OraImpRd.Item("PERIOD_TO"), 7) & ")"
                    End If
                    closeDataReaderOLEDB(OraImpRd)
                    setCommandObj(OraShpCmd, , OraImpSql)
                    log.InfoFormat("[DB] {0}", OraImpSql)
                    OraShpCmd.ExecuteNonQuery()
                    dlgProgress.ProgressBar1.Value = 10
                    Application.DoEvents()

                    '''''' JOB MASTER IMPORT
                    Dim WorkProcedureFlg As String = getOptionValue("OPTION_FLAG13")

                    ' With OPTION_FLAG7 "1", the ship's existing M_PLAN rows drive the loop and
                    ' are only updated from matching file rows. Otherwise the file rows drive it
                    ' through makeExecuteSQLPLAN. WorkProcedureFlg, read from OPTION_FLAG13,
                    ' decides whether WORK_PROCEDURE is carried over; in this branch "2" means it
                    ' is copied.
                    If getOptionValue("OPTION_FLAG7") = "1" Then
                        OraImpSql = "SELECT Count(*) FROM M_PLAN "
                        OraImpSql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"
                        If DEPT_CODE <> "E" Then OraImpSql = Replace(OraImpSql, "='E'", "<>'E'")
                        setCommandObj(OraShpCmd2, , OraImpSql)
                        ' AllCount counts every ship plan row of this side, including F00 and
                        ' external jobs. The first loop's progress therefore stops short of 30,
                        ' and the F00 loop keeps adding to the same CurrentCount.
                        AllCount = OraShpCmd2.ExecuteScalar()
                        CurrentCount = 0

                        ' Only ordinary jobs are walked here: item code F00 is handled by the next
                        ' loop, and rows with a non-empty EXT_JOB_TYPE are left alone.
                        OraImpSql = "SELECT DEPT_CODE, EQUIP_CODE, ITEM_CODE FROM M_PLAN "
                        OraImpSql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' AND ITEM_CODE<>'F00' "
                        OraImpSql += "AND (EXT_JOB_TYPE IS NULL OR EXT_JOB_TYPE='');"
                        If DEPT_CODE <> "E" Then OraImpSql = Replace(OraImpSql, "='E'", "<>'E'")
                        setCommandObj(OraShpCmd2, , OraImpSql)
                        OraShpRd = setDataReader(OraShpCmd2)
                        ' The ship reader stays open on OraShpCmd2 for the whole loop while each
                        ' UPDATE runs on OraShpCmd, which relies on the two ship commands being on
                        ' separate connections.
                        Do While OraShpRd.Read = True
                            OraImpSql = "SELECT * FROM M_PLAN "
                            ' The file is searched by side, EQUIP_CODE and ITEM_CODE only, with no
                            ' company or ship filter.
                            If OraShpRd.Item("DEPT_CODE") <> "E" Then
                                OraImpSql += "WHERE DEPT_CODE<>'E' "
                            Else
                                OraImpSql += "WHERE DEPT_CODE='E' "
                            End If
                            ' Values that go into file queries are always escaped with
                            ' chkEscapeStringOLEDB, whatever DB_TYPE is, because the file is
                            ' always opened through OLEDB.
                            OraImpSql += "AND EQUIP_CODE='" & chkEscapeStringOLEDB(DECODE_Str(OraShpRd.Item("EQUIP_CODE"), 0)) & "' "
                            OraImpSql += "AND ITEM_CODE='" & chkEscapeStringOLEDB(DECODE_Str(OraShpRd.Item("ITEM_CODE"), 0)) & "';"
                            setCommandObjOLEDB(OraImpCmd, , OraImpSql)
                            OraImpRd = setDataReaderOLEDB(OraImpCmd)
                            ' Ship rows without a file counterpart keep their values; nothing is
                            ' inserted in this branch.
                            If OraImpRd.Read Then

                                OraImpSql = "UPDATE M_PLAN SET "
                                OraImpSql += "PIC_CODE='" & escapeSqlText(OraImpRd.Item("PIC_CODE")) & "',"
                                ' Format(Cnt, "0#") gives two digits, so Cnt 0 builds cnt_00 and
                                ' pln_00 and Cnt 12 builds cnt_12 and pln_12, thirteen pairs in
                                ' all. A NULL file value leaves that column out of SET, so the
                                ' ship keeps its own value.
                                For Cnt = 0 To 12
                                    If Not IsDBNull(OraImpRd.Item("cnt_" + Format(Cnt, "0#"))) Then OraImpSql += "cnt_" + Format(Cnt, "0#") + "=" & OraImpRd.Item("cnt_" + Format(Cnt, "0#")) & ","
                                    If Not IsDBNull(OraImpRd.Item("pln_" + Format(Cnt, "0#"))) Then OraImpSql += "pln_" + Format(Cnt, "0#") + "=" & OraImpRd.Item("pln_" + Format(Cnt, "0#")) & ","
                                Next
                                ' WORK_PROCEDURE is escaped according to DB_TYPE because the text
                                ' is written into the ship database, the same choice escapeSqlText
                                ' makes.
                                If WorkProcedureFlg = "2" Then
                                    If glbAppInfo.DB_TYPE = 0 Then
                                        OraImpSql += "WORK_PROCEDURE='" & chkEscapeStringOLEDB(DECODE_Str(OraImpRd.Item("WORK_PROCEDURE"), 0)) & "',"
                                    Else
                                        OraImpSql += "WORK_PROCEDURE='" & chkEscapeString(DECODE_Str(OraImpRd.Item("WORK_PROCEDURE"), 0)) & "',"
                                    End If
                                End If
                                OraImpSql += "LAST_DATE_L=" & DECODE_Date(OraImpRd.Item("LAST_DATE_L"), 7) & ","
                                OraImpSql += "LAST_DATE_S=" & DECODE_Date(OraImpRd.Item("LAST_DATE_S"), 7) & ","
                                OraImpSql += "DUE_DATE_L=" & DECODE_Date(OraImpRd.Item("DUE_DATE_L"), 7) & ","
                                OraImpSql += "DUE_DATE_S=" & DECODE_Date(OraImpRd.Item("DUE_DATE_S"), 7) & ","
                                OraImpSql += "EXPECTED_HOURS=" & NULLToNULLStr(OraImpRd.Item("EXPECTED_HOURS")) & ","
                                OraImpSql += "ACTUAL_RUN_HOURS=" & NULLToNULLStr(OraImpRd.Item("ACTUAL_RUN_HOURS")) & ","
                                OraImpSql += "TOTAL_RUN_HOURS=" & NULLToNULLStr(OraImpRd.Item("TOTAL_RUN_HOURS")) & ","
                                OraImpSql += "RUN_HOURS_UPDATE=" & NULLToNULLStr(OraImpRd.Item("RUN_HOURS_UPDATE")) & ","
                                OraImpSql += "TOTAL_RUN_HOURS_REPORT=" & NULLToNULLStr(OraImpRd.Item("TOTAL_RUN_HOURS_REPORT")) & ","
                                ' NOTICE_FLAG closes the SET list without a trailing comma, so
                                ' every optional column above has to come before it, each ending
                                ' with a comma.
                                OraImpSql += "NOTICE_FLAG='" & escapeSqlText(OraImpRd.Item("NOTICE_FLAG")) & "' "
                                OraImpSql += "WHERE COMPANY_ID=" & glbCompanyID & " "
                                OraImpSql += "AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                                ' The WHERE keys come from the ship reader's row, not the file's,
                                ' so the row updated is exactly the one being walked.
                                OraImpSql += "AND DEPT_CODE='" & escapeSqlText(OraShpRd.Item("DEPT_CODE")) & "' "
                                OraImpSql += "AND EQUIP_CODE='" & escapeSqlText(OraShpRd.Item("EQUIP_CODE")) & "' "
                                OraImpSql += "AND ITEM_CODE='" & escapeSqlText(OraShpRd.Item("ITEM_CODE")) & "';"
                                setCommandObj(OraShpCmd, , OraImpSql)
                                log.InfoFormat("[DB] {0}", OraImpSql)
                                OraShpCmd.ExecuteNonQuery()
                            End If
                            closeDataReaderOLEDB(OraImpRd)
                            CurrentCount += 1
                            ' Example: AllCount 200 and CurrentCount 50 give 10 + 20 × 0.25 = 15.
                            ' No zero check is needed, because the loop only runs when the ship
                            ' has rows, and AllCount counts them.
                            dlgProgress.ProgressBar1.Value = CInt(10 + (20 * (CurrentCount / AllCount)))
                            Application.DoEvents()
                        Loop
                        closeDataReader(OraShpRd)

                        ' Every F00 row in the file is applied. The matching ship row, if any, is
                        ' read through OraShpCmd2, and makeExecuteSQLPLAN turns the pair into the
                        ' statement run on OraShpCmd.
                        OraImpSql = "SELECT * FROM M_PLAN WHERE DEPT_CODE='E' AND ITEM_CODE='F00';"
                        If DEPT_CODE <> "E" Then OraImpSql = Replace(OraImpSql, "='E'", "<>'E'")
                        setCommandObjOLEDB(OraImpCmd, , OraImpSql)
                        OraImpRd = setDataReaderOLEDB(OraImpCmd)
                        Do While OraImpRd.Read = True
                            OraImpSql = "SELECT * FROM M_PLAN "
                            If OraImpRd.Item("DEPT_CODE") <> "E" Then
                                OraImpSql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE<>'E' "
                            Else
                                OraImpSql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                            End If
                            OraImpSql += "AND EQUIP_CODE='" & escapeSqlText(OraImpRd.Item("EQUIP_CODE")) & "' AND ITEM_CODE='" & escapeSqlText(OraImpRd.Item("ITEM_CODE")) & "';"
                            setCommandObj(OraShpCmd2, , OraImpSql)
                            OraShpRd = setDataReader(OraShpCmd2)
                            OraImpSql = makeExecuteSQLPLAN(OraImpRd, OraShpRd, "M_PLAN", True, WorkProcedureFlg)
                            ' The ship reader is closed only after makeExecuteSQLPLAN has read
                            ' from it and before the generated statement executes.
                            closeDataReader(OraShpRd)
                            setCommandObj(OraShpCmd, , OraImpSql)
                            log.InfoFormat("[DB] {0}", OraImpSql)
                            OraShpCmd.ExecuteNonQuery()
                            CurrentCount += 1
                            ' Here AllCount can be zero while F00 rows exist, because it counts
                            ' ship rows but the loop walks file rows. The check avoids dividing by
                            ' zero, and Min keeps the bar at 30 or below.
                            If AllCount > 0 Then dlgProgress.ProgressBar1.Value = Min(30, CInt(10 + (20 * (CurrentCount / AllCount))))
                            Application.DoEvents()
                        Loop
                        closeDataReaderOLEDB(OraImpRd)
                    Else
                        ' Without OPTION_FLAG7 "1" both the count and the rows come from the file.
                        ' Every file plan row of this side is passed to makeExecuteSQLPLAN
                        ' together with its ship counterpart.
                        OraImpSql = "SELECT Count(*) FROM M_PLAN WHERE DEPT_CODE='E';"
                        If DEPT_CODE <> "E" Then OraImpSql = Replace(OraImpSql, "='E'", "<>'E'")
                        setCommandObjOLEDB(OraImpCmd, , OraImpSql)
                        AllCount = OraImpCmd.ExecuteScalar()
                        CurrentCount = 0

                        OraImpSql = "SELECT * FROM M_PLAN WHERE DEPT_CODE='E';"
                        If DEPT_CODE <> "E" Then OraImpSql = Replace(OraImpSql, "='E'", "<>'E'")
                        setCommandObjOLEDB(OraImpCmd, , OraImpSql)
                        OraImpRd = setDataReaderOLEDB(OraImpCmd)
                        Do While OraImpRd.Read = True
                            OraImpSql = "SELECT * FROM M_PLAN "
                            If OraImpRd.Item("DEPT_CODE") <> "E" Then
                                OraImpSql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE<>'E' "
                            Else
                                OraImpSql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                            End If
                            OraImpSql += "AND EQUIP_CODE='" & escapeSqlText(OraImpRd.Item("EQUIP_CODE")) & "' AND ITEM_CODE='" & escapeSqlText(OraImpRd.Item("ITEM_CODE")) & "';"
                            setCommandObj(OraShpCmd2, , OraImpSql)
                            OraShpRd = setDataReader(OraShpCmd2)
                            OraImpSql = makeExecuteSQLPLAN(OraImpRd, OraShpRd, "M_PLAN", True, WorkProcedureFlg)
                            closeDataReader(OraShpRd)
                            setCommandObj(OraShpCmd, , OraImpSql)
                            log.InfoFormat("[DB] {0}", OraImpSql)
                            OraShpCmd.ExecuteNonQuery()
                            CurrentCount += 1
                            ' Example: with 80 file rows, after the 40th the bar reads 10 + 20 ×
                            ' 0.5 = 20.
                            dlgProgress.ProgressBar1.Value = CInt(10 + (20 * (CurrentCount / AllCount)))
                            Application.DoEvents()
                        Loop
                        closeDataReaderOLEDB(OraImpRd)
                        '点検予定のステータスを更新する
                        gcPlan(OraShpCmd)
                    End If
                End If
            Catch ex As Exception
                ' Any failure in the period and plan block is logged with the last statement,
                ' recorded as an import error in automatic mode, and ends in ImportError, which
                ' rolls back both transactions.
                log.ErrorFormat("[MESSAGE] An exception occurred and error handling was performed with TranError.")
                log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                log.ErrorFormat("[MESSAGE] SQL :{0}", OraImpSql)
                log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
                WriteTraceLog("mdlMenuTab : Import_HQS()-1", ex)
                If glbAutoImpFlg Then RegistImportResult(SHIP_CODE, DataStatus.ImportError)
                GoTo ImportError
            End Try

            '''''JOB MASTER END

            '''''REPORT
            Try
                ' The report, M_PIC, M_SHIP, equipment and history steps below still write inside
                ' the same two transactions.
                dlgProgress.ProgressBar1.Value = 40
                Application.DoEvents()

                ' For each file plan row flagged APPLICATION_FLAG 'D', every ship M_REPORT row
                ' with its equipment and item codes is deleted for this company and ship; the
                ' delete has no department filter.
                OraImpSql = "SELECT Count(*) FROM M_PLAN "
                OraImpSql += "WHERE DEPT_CODE='E' AND APPLICATION_FLAG='D';"
                If DEPT_CODE <> "E" Then OraImpSql = Replace(OraImpSql, "='E'", "<>'E'")
                setCommandObjOLEDB(OraImpCmd, , OraImpSql)
                AllCount = OraImpCmd.ExecuteScalar()
                CurrentCount = 0
                OraImpSql = "SELECT PLAN_ID,EQUIP_CODE,ITEM_CODE FROM M_PLAN "
                OraImpSql += "WHERE DEPT_CODE='E' AND APPLICATION_FLAG='D';"
                If DEPT_CODE <> "E" Then OraImpSql = Replace(OraImpSql, "='E'", "<>'E'")
                setCommandObjOLEDB(OraImpCmd, , OraImpSql)
                OraImpRd = setDataReaderOLEDB(OraImpCmd)
                Do While OraImpRd.Read = True
                    OraImpSql = "DELETE FROM M_REPORT "
                    OraImpSql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                    OraImpSql += "AND EQUIP_CODE='" & escapeSqlText(OraImpRd.Item("EQUIP_CODE")) & "' And ITEM_CODE='" & escapeSqlText(OraImpRd.Item("ITEM_CODE")) & "' "
                    setCommandObj(OraShpCmd, , OraImpSql)
                    log.InfoFormat("[DB] {0}", OraImpSql)
                    OraShpCmd.ExecuteNonQuery()
                    CurrentCount += 1
                    ' Example: with 4 flagged plans, after the second the bar reads 40 + 10 × 0.5
                    ' = 45.
                    dlgProgress.ProgressBar1.Value = CInt(40 + (10 * (CurrentCount / AllCount)))
                    Application.DoEvents()
                Loop
                closeDataReaderOLEDB(OraImpRd)

                dlgProgress.ProgressBar1.Value = 50
                Application.DoEvents()

                OraImpSql = "SELECT Count(*) FROM M_PLAN WHERE DEPT_CODE='E';"
                If DEPT_CODE <> "E" Then OraImpSql = Replace(OraImpSql, "='E'", "<>'E'")
                setCommandObjOLEDB(OraImpCmd, , OraImpSql)
                AllCount = OraImpCmd.ExecuteScalar()
                CurrentCount = 0
                ' Before reports are copied, HQS_IMPORTED is reset to False on every ship report
                ' whose plan belongs to this side. The join is on company, ship, equipment and
                ' item codes.
                OraImpSql = "UPDATE M_REPORT "
                OraImpSql += "INNER JOIN M_PLAN ON (M_PLAN.COMPANY_ID=M_REPORT.COMPANY_ID) AND (M_PLAN.SHIP_ID=M_REPORT.SHIP_ID) "
                OraImpSql += "AND (M_PLAN.ITEM_CODE=M_REPORT.ITEM_CODE) AND (M_PLAN.EQUIP_CODE=M_REPORT.EQUIP_CODE) "
                OraImpSql += "SET M_REPORT.HQS_IMPORTED=False "
                OraImpSql += "WHERE M_REPORT.COMPANY_ID=" & glbCompanyID & " AND M_REPORT.SHIP_ID=" & glbAppInfo.SHIP_ID & " AND M_PLAN.DEPT_CODE='E' ;"
                If DEPT_CODE <> "E" Then OraImpSql = Replace(OraImpSql, "='E'", "<>'E'")
                setCommandObj(OraShpCmd, , OraImpSql)
                log.InfoFormat("[DB] {0}", OraImpSql)
                OraShpCmd.ExecuteNonQuery()
                dlgProgress.ProgressBar1.Value = 70
                Application.DoEvents()
                ' Failures inside this nested block are logged as passed and swallowed. The import
                ' continues, statements already run stay in the transaction, and Finally closes
                ' the file reader either way.
                Try
                    ' Every report row in the file is processed, with no department filter.
                    OraImpSql = "SELECT * FROM M_REPORT;"
                    setCommandObjOLEDB(OraImpCmd, , OraImpSql)
                    OraImpRd = setDataReaderOLEDB(OraImpCmd)

                    Do While OraImpRd.Read = True
                        ' Each file report is matched in the ship database by equipment, item,
                        ' REPORT_DATE and WORK_DATE, ignoring ship rows whose APPLICATION_FLAG is
                        ' 'D'. The key column handed to makeExecuteSQLREP is REPORT_ID.
                        OraImpSql = "SELECT "
                        If getOptionValue("OPTION_FLAG17") = 1 Then
                            OraImpSql += "REPORT_ID, TR_HISTORY FROM M_REPORT "
                        Else
                            OraImpSql += "REPORT_ID FROM M_REPORT "
                        End If
                        OraImpSql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                        OraImpSql += "AND EQUIP_CODE='" & escapeSqlText(OraImpRd.Item("EQUIP_CODE")) & "' AND ITEM_CODE='" & escapeSqlText(OraImpRd.Item("ITEM_CODE")) & "' "
                        OraImpSql += "AND REPORT_DATE=" & DECODE_Date(OraImpRd.Item("REPORT_DATE"), 8) & " "
                        OraImpSql += "AND WORK_DATE=" & DECODE_Date(OraImpRd.Item("WORK_DATE"), 8) & " AND APPLICATION_FLAG<>'D'; "
                        setCommandObj(OraShpCmd2, , OraImpSql)
                        OraShpRd = setDataReader(OraShpCmd2)
                        If getOptionValue("OPTION_FLAG17") = 1 Then
                            ' When OPTION_FLAG17 is 1, TR_HISTORY is also read and an empty column
                            ' array is passed (ReDim to -1 gives length zero); otherwise the four
                            ' column names below are passed.
                            ReDim strARReport(-1)
                            OraImpSql = makeExecuteSQLREP(OraImpRd, OraShpRd, "M_REPORT", "REPORT_ID", strARReport, True, True)
                        Else
                            ReDim strARReport(3)
                            strARReport(0) = "COMPANY_COMMENT" : strARReport(1) = "CONFIRM_FLAG" : strARReport(2) = "CONFIRM_USER" : strARReport(3) = "ATTACHMENT_HQS"
                            OraImpSql = makeExecuteSQLREP(OraImpRd, OraShpRd, "M_REPORT", "REPORT_ID", strARReport, True, True)
                        End If
                        closeDataReader(OraShpRd)
                        setCommandObj(OraShpCmd, , OraImpSql)
                        log.InfoFormat("[DB] {0}", OraImpSql)
                        OraShpCmd.ExecuteNonQuery()
                    Loop

                Catch ex As Exception
                    log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
                    log.ErrorFormat("[MESSAGE] SQL :{0}", OraImpSql)
                    log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                    log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
                Finally
                    closeDataReaderOLEDB(OraImpRd)
                End Try

                ' Attachment files from the archive overwrite same-named files in glbAttachPATH.
                ' These copies happen outside the database transactions, so a later rollback
                ' leaves them in place.
                dlgProgress.ProgressBar1.Value = 75
                Application.DoEvents()
                If System.IO.Directory.Exists(glbAttachPATH) = False Then System.IO.Directory.CreateDirectory(glbAttachPATH)
                If System.IO.Directory.Exists(ExtractFile + "\Attachment") Then
                    Files = My.Computer.FileSystem.GetDirectoryInfo(ExtractFile + "\Attachment").GetFiles("*.*")
                    For Cnt = 0 To Files.Length - 1
                        System.IO.File.Copy(Files(Cnt).FullName, glbAttachPATH + "\" + Files(Cnt).Name, True)
                    Next
                    subDeleteFile(ExtractFile + "\Attachment", "*.*")
                    ' This delete is recursive, unlike the one at the start, so any subfolders go
                    ' too.
                    System.IO.Directory.Delete(ExtractFile + "\Attachment", True)
                End If

                ''CMAXS addition - 09.01.2019 S
                ' Get report attachments from zip file and copy to DBPATH
                If getOptionValue("OPTION_FLAG11") <> 0 Then
                    ' Report files are placed under DB_PATH, then the company code, the ship code
                    ' and Report; existing files with the same name are overwritten.
                    Dim path As String = glbAppInfo.DB_PATH & glbCompanyCODE & "\" & glbAppInfo.SHIP_CODE & "\Report"
                    If System.IO.Directory.Exists(path) = False Then System.IO.Directory.CreateDirectory(path)
                    If System.IO.Directory.Exists(ExtractFile & "\Report") Then
                        Files = My.Computer.FileSystem.GetDirectoryInfo(ExtractFile & "\Report").GetFiles("*.*")
                        For Cnt = 0 To Files.Length - 1
                            System.IO.File.Copy(Files(Cnt).FullName, path & "\" & Files(Cnt).Name, True)
                        Next
                        subDeleteFile(ExtractFile & "\Report", "*.*")
                        ' This delete is not recursive, so it throws if anything is left in the
                        ' Report folder, and the outer catch then sends the run to ImportError.
                        System.IO.Directory.Delete(ExtractFile & "\Report")
                    End If
                End If
                ''CMAXS addition - 09.01.2019 E

                OraImpSql = "SELECT * FROM M_PIC;"
                ' Every file M_PIC row is matched by company, ship, DEPT_CODE and PIC_CODE, and
                ' makeExecuteSQLforPIC builds the statement with PIC_ID as the key column.
                setCommandObjOLEDB(OraImpCmd, , OraImpSql)
                OraImpRd = setDataReaderOLEDB(OraImpCmd)
                Do While OraImpRd.Read = True
                    OraImpSql = "SELECT * FROM M_PIC "
                    OraImpSql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                    OraImpSql += "AND DEPT_CODE='" & escapeSqlText(OraImpRd.Item("DEPT_CODE")) & "' "
                    OraImpSql += "AND PIC_CODE='" & escapeSqlText(OraImpRd.Item("PIC_CODE")) & "';"
                    setCommandObj(OraShpCmd2, , OraImpSql)
                    OraShpRd = setDataReader(OraShpCmd2)
                    OraImpSql = makeExecuteSQLforPIC(OraImpRd, OraShpRd, "M_PIC", "PIC_ID")
                    closeDataReader(OraShpRd)
                    setCommandObj(OraShpCmd, , OraImpSql)
                    log.InfoFormat("[DB] {0}", OraImpSql)
                    OraShpCmd.ExecuteNonQuery()
                Loop
                closeDataReaderOLEDB(OraImpRd)

                dlgProgress.ProgressBar1.Value = 80
                Application.DoEvents()

                '''''本船DBマスターインポート終了
                OraImpSql = "SELECT * FROM M_SHIP;"
                ' Only the first M_SHIP row of the file is used. Its RUN_RATE_OR_HOUR is written
                ' into the system database as True or False under OraSysTrn.
                setCommandObjOLEDB(OraImpCmd, , OraImpSql)
                OraImpRd = setDataReaderOLEDB(OraImpCmd)
                If OraImpRd.Read = True Then
                    OraImpSql = "UPDATE M_SHIP SET RUN_RATE_OR_HOUR=" & IIf(OraImpRd.Item("RUN_RATE_OR_HOUR"), "True", "False") & " "
                    OraImpSql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & ";"
                    setCommandObj(OraSysCmd, , OraImpSql)
                    log.InfoFormat("[DB] {0}", OraImpSql)
                    OraSysCmd.ExecuteNonQuery()
                End If
                closeDataReaderOLEDB(OraImpRd)

                ' Equipment lives in the system database, so every equipment statement in both
                ' branches runs on OraSysCmd inside OraSysTrn.
                If getOptionValue("OPTION_FLAG7") = "1" Then
                    'M_EQUIPMENT
                    OraImpSql = "SELECT Count(*) FROM M_EQUIPMENT "
                    ' With OPTION_FLAG7 "1", only office equipment of this department with
                    ' DORLELIO_USE=TRUE is updated from the file. Equipment present only in the file is
                    ' not added. The count taken here is replaced by the row count of the data
                    ' table.
                    OraImpSql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' AND DORLELIO_USE=TRUE;"
                    If DEPT_CODE <> "E" Then OraImpSql = Replace(OraImpSql, "='E'", "<>'E'")
                    setCommandObj(OraSysCmd, , OraImpSql)
                    AllCount = OraSysCmd.ExecuteScalar()
                    CurrentCount = 0
                    Dim OraOptDT
                    OraImpSql = "SELECT * FROM M_EQUIPMENT "
                    OraImpSql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' AND DORLELIO_USE=TRUE;"
                    If DEPT_CODE <> "E" Then OraImpSql = Replace(OraImpSql, "='E'", "<>'E'")
                    setCommandObj(OraSysCmd, , OraImpSql)
                    ' The rows are loaded into a data table first because OraSysCmd is given a new
                    ' UPDATE on every pass; nothing is still being read from that command while it
                    ' runs.
                    setDataAdapter(OraSysCmd, OraOptDT)
                    AllCount = OraOptDT.Rows.Count
                    For Cnt = 0 To OraOptDT.Rows.Count - 1
                        OraImpSql = "SELECT * FROM M_EQUIPMENT "
                        ' The file is searched by DEPT_CODE and EQUIP_CODE only, with OLEDB
                        ' escaping as for every file query.
                        OraImpSql += "WHERE DEPT_CODE='" & chkEscapeStringOLEDB(DECODE_Str(OraOptDT.Rows(Cnt).Item("DEPT_CODE"), 0)) & "' "
                        OraImpSql += "AND EQUIP_CODE='" & chkEscapeStringOLEDB(DECODE_Str(OraOptDT.Rows(Cnt).Item("EQUIP_CODE"), 0)) & "';"
                        setCommandObjOLEDB(OraImpCmd, , OraImpSql)
                        OraImpRd = setDataReaderOLEDB(OraImpCmd)
                        If OraImpRd.Read Then
                            OraImpSql = "UPDATE M_EQUIPMENT SET "
                            ' NULL hours become 0 through NULLToZERO. RUN_RATE follows
                            ' ACTUAL_RUN_HOURS: a NULL or 0 value writes FALSE, any other value
                            ' TRUE.
                            OraImpSql += "ACTUAL_RUN_HOURS=" & NULLToZERO(OraImpRd.Item("ACTUAL_RUN_HOURS")) & ","
                            OraImpSql += "TOTAL_RUN_HOURS=" & NULLToZERO(OraImpRd.Item("TOTAL_RUN_HOURS")) & ","
                            OraImpSql += "EXPECTED_HOURS=" & NULLToZERO(OraImpRd.Item("EXPECTED_HOURS")) & ","
                            OraImpSql += "RUN_HOURS_UPDATE=" & DECODE_Date(OraImpRd.Item("RUN_HOURS_UPDATE"), 7) & ","
                            OraImpSql += "RUN_RATE=" & IIf(NULLToZERO(OraImpRd.Item("ACTUAL_RUN_HOURS")) <> 0, "TRUE", "FALSE") & " "
                            OraImpSql += "WHERE COMPANY_ID=" & glbCompanyID & " "
                            OraImpSql += "AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                            OraImpSql += "AND DEPT_CODE='" & escapeSqlText(OraImpRd.Item("DEPT_CODE")) & "' "
                            OraImpSql += "AND EQUIP_CODE='" & escapeSqlText(OraImpRd.Item("EQUIP_CODE")) & "';"
                            setCommandObj(OraSysCmd, , OraImpSql)
                            OraSysCmd.ExecuteNonQuery()
                        End If
                        closeDataReaderOLEDB(OraImpRd)
                        CurrentCount += 1
                        ' Progress uses the 0-based Cnt, so with 10 rows the bar reaches 80 + 10 ×
                        ' 9/10 = 89 at the last row; 90 is set after the branch.
                        dlgProgress.ProgressBar1.Value = CInt(80 + (10 * (Cnt / AllCount)))
                        Application.DoEvents()
                    Next
                    'カスタム機番のコピー(IMPORT)
                    importCustomEquipConvertTable(OraImpCmd, OraSysCmd)

                Else
                    'M_EQUIPMENT
                    OraImpSql = "SELECT Count(*) FROM M_EQUIPMENT WHERE DEPT_CODE='E';"
                    ' Without OPTION_FLAG7 "1", every file equipment row of this side is passed to
                    ' makeExecuteSQLEQUIP together with its counterpart from the system database.
                    If DEPT_CODE <> "E" Then OraImpSql = Replace(OraImpSql, "='E'", "<>'E'")
                    setCommandObjOLEDB(OraImpCmd, , OraImpSql)
                    AllCount = OraImpCmd.ExecuteScalar()
                    CurrentCount = 0
                    OraImpSql = "SELECT * FROM M_EQUIPMENT WHERE DEPT_CODE='E';"
                    If DEPT_CODE <> "E" Then OraImpSql = Replace(OraImpSql, "='E'", "<>'E'")
                    setCommandObjOLEDB(OraImpCmd, , OraImpSql)
                    OraImpRd = setDataReaderOLEDB(OraImpCmd)
                    Do While OraImpRd.Read = True
                        OraImpSql = "SELECT * FROM M_EQUIPMENT "
                        OraImpSql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='" & escapeSqlText(OraImpRd.Item("DEPT_CODE")) & "' "
                        OraImpSql += "AND EQUIP_CODE='" & escapeSqlText(OraImpRd.Item("EQUIP_CODE")) & "';"
                        ' The longer pattern flips only the department filter, so an EQUIP_CODE of
                        ' 'E' embedded in the same text stays unchanged.
                        If DEPT_CODE <> "E" Then OraImpSql = Replace(OraImpSql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                        setCommandObj(OraSysCmd, , OraImpSql)
                        ' This reader is opened on OraSysCmd itself, so it has to be closed before
                        ' the same command runs the generated statement.
                        OraShpRd = setDataReader(OraSysCmd)
                        OraImpSql = makeExecuteSQLEQUIP(OraImpRd, OraShpRd, "M_EQUIPMENT", "EQUIP_ID", False)
                        closeDataReader(OraShpRd)
                        setCommandObj(OraSysCmd, , OraImpSql)
                        log.InfoFormat("[DB] {0}", OraImpSql)
                        OraSysCmd.ExecuteNonQuery()
                        ' When makeExecuteSQLEQUIP returns an INSERT, a second statement copies
                        ' the new row's own EQUIP_ID into EQUIPMENTS_Master_ID, which can only
                        ' happen after the insert has run. The test reads the first six
                        ' characters, so the generated text must be at least six characters long.
                        If OraImpSql.Substring(0, 6) = "INSERT" Then
                            OraImpSql = "UPDATE M_EQUIPMENT SET EQUIPMENTS_Master_ID=EQUIP_ID "
                            OraImpSql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='" & escapeSqlText(OraImpRd.Item("DEPT_CODE")) & "' AND DORLELIO_USE=TRUE "
                            OraImpSql += "AND EQUIP_CODE='" & escapeSqlText(OraImpRd.Item("EQUIP_CODE")) & "';"
                            setCommandObj(OraSysCmd, , OraImpSql)
                            log.InfoFormat("[DB] {0}", OraImpSql)
                            OraSysCmd.ExecuteNonQuery()
                        End If
                        CurrentCount += 1
                        dlgProgress.ProgressBar1.Value = CInt(80 + (10 * (CurrentCount / AllCount)))
                        Application.DoEvents()
                    Loop
                    closeDataReaderOLEDB(OraImpRd)

                    'カスタム機番のコピー(IMPORT)
                    importCustomEquipConvertTable(OraImpCmd, OraSysCmd)
                    'カスタムコードのコピー(IMPORT)
                    importCustomCodeConvertTable(OraImpCmd, OraShpCmd)
                    '機番Revision更新タスク実行
                    gcEquipment(OraSysCmd, OraShpCmd)
                End If

                dlgProgress.ProgressBar1.Value = 90
                Application.DoEvents()

                ' Records the file's FROM_DATE and TO_DATE with IMPORT_FLAG TRUE. This TO_DATE is
                ' what the next import compares against when it sets importStartFlg.
                OraImpSql = "INSERT INTO T_WR_IMP_EXP_HISTORY (COMPANY_ID, SHIP_ID, DEPT_CODE, EXECUTE_DATE , FROM_DATE, TO_DATE, IMPORT_FLAG, IMPORT_DATE) "
                OraImpSql += "VALUES ("
                OraImpSql += glbCompanyID & ","
                OraImpSql += glbAppInfo.SHIP_ID & ","
                OraImpSql += "'" & DEPT_CODE & "',"
                OraImpSql += DECODE_Date(Now, 8) & ","
                OraImpSql += DECODE_Date(FROM_DATE, 7) & ","
                OraImpSql += DECODE_Date(TO_DATE, 7) & ","
                OraImpSql += "TRUE,"
                OraImpSql += DECODE_Date(Now, 8) & ");"
                setCommandObj(OraShpCmd, , OraImpSql)
                log.InfoFormat("[DB] {0}", OraImpSql)
                OraShpCmd.ExecuteNonQuery()

                dlgProgress.ProgressBar1.Value = 92
                Application.DoEvents()

                'OraほかAutoOptionの確認
                OraImpSql = "SELECT TOP 1 * FROM T_LTP_IMP_EXP_HISTORY "
                ' Only the file's newest T_LTP_IMP_EXP_HISTORY row that was exported but not
                ' imported is considered. It is copied at most once per UPDATE_USER and
                ' UPDATE_DATE day.
                OraImpSql += "WHERE IMPORT_FLAG=FALSE AND EXPORT_FLAG=TRUE AND DEPT_CODE='E' ORDER BY EXECUTE_DATE DESC;"
                If DEPT_CODE <> "E" Then OraImpSql = Replace(OraImpSql, "='E'", "<>'E'")
                setCommandObjOLEDB(OraImpCmd, , OraImpSql)
                OraImpRd = setDataReaderOLEDB(OraImpCmd)
                If OraImpRd.Read Then
                    OraImpSql = "SELECT Count(*) FROM T_LTP_IMP_EXP_HISTORY "
                    OraImpSql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                    If glbAppInfo.DB_TYPE = 0 Then
                        ' Both dialects compare the day as eight-digit text, so rows match only
                        ' when DECODE_Date code 12 yields the same yyyyMMdd text.
                        OraImpSql += "AND Format(UPDATE_DATE, 'yyyyMMdd')='" & DECODE_Date(OraImpRd.Item("UPDATE_DATE"), 12) & "' "
                    Else
                        OraImpSql += "AND DATE_FORMAT(UPDATE_DATE, '%Y%m%d')='" & DECODE_Date(OraImpRd.Item("UPDATE_DATE"), 12) & "' "
                    End If
                    OraImpSql += "AND UPDATE_USER='" & escapeSqlText(OraImpRd.Item("UPDATE_USER")) & "';"
                    If DEPT_CODE <> "E" Then OraImpSql = Replace(OraImpSql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                    setCommandObj(OraShpCmd2, , OraImpSql)
                    ' NULLToZERO covers a NULL scalar. Zero means the ship has no row for that day
                    ' and user yet, so one is inserted; importing the same file again finds that
                    ' row and adds nothing.
                    If NULLToZERO(OraShpCmd2.ExecuteScalar) = 0 Then
                        OraImpSql = "INSERT INTO T_LTP_IMP_EXP_HISTORY "
                        OraImpSql += "(COMPANY_ID, SHIP_ID, DEPT_CODE, EXECUTE_DATE, UPDATE_USER, UPDATE_DATE, IMPORT_FLAG, IMPORT_DATE) "
                        OraImpSql += "VALUES ("
                        OraImpSql += glbCompanyID & ","
                        OraImpSql += glbAppInfo.SHIP_ID & ","
                        OraImpSql += "'" & DEPT_CODE & "',"
                        OraImpSql += DECODE_Date(Now, 8) & ","
                        OraImpSql += "'" & escapeSqlText(OraImpRd.Item("UPDATE_USER")) & "',"
                        OraImpSql += DECODE_Date(OraImpRd.Item("UPDATE_DATE"), 7) & ","
                        OraImpSql += "TRUE,"
                        OraImpSql += DECODE_Date(Now, 8) & ");"
                        setCommandObj(OraShpCmd, , OraImpSql)
                        log.InfoFormat("[DB] {0}", OraImpSql)
                        OraShpCmd.ExecuteNonQuery()
                    End If
                End If
                closeDataReaderOLEDB(OraImpRd)


                dlgProgress.ProgressBar1.Value = 93
                Application.DoEvents()
                '''''他船、他システムのデータ取込
                If importStartFlg = False Then
                    ' Skipped entirely when importStartFlg is True. Each file row is copied once:
                    ' the file's EXPORT_DATE is stored as both IMPORT_DATE and EXPORT_DATE, which
                    ' is why the duplicate check compares the ship's IMPORT_DATE day with the
                    ' file's EXPORT_DATE day.
                    OraImpSql = "SELECT * FROM T_OVERDUE_RATE;"
                    setCommandObjOLEDB(OraImpCmd, , OraImpSql)
                    OraImpRd = setDataReaderOLEDB(OraImpCmd)
                    Do While OraImpRd.Read = True
                        OraImpSql = "SELECT Count(*) FROM T_OVERDUE_RATE "
                        OraImpSql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                        If glbAppInfo.DB_TYPE = 0 Then
                            OraImpSql += "AND Format(IMPORT_DATE, 'yyyyMMdd')='" & DECODE_Date(OraImpRd.Item("EXPORT_DATE"), 12) & "'"
                        Else
                            OraImpSql += "AND DATE_FORMAT(IMPORT_DATE, '%Y%m%d')='" & DECODE_Date(OraImpRd.Item("EXPORT_DATE"), 12) & "'"
                        End If
                        If DEPT_CODE <> "E" Then OraImpSql = Replace(OraImpSql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                        setCommandObj(OraShpCmd2, , OraImpSql)
                        If OraShpCmd2.ExecuteScalar = 0 Then
                            OraImpSql = "INSERT INTO T_OVERDUE_RATE "
                            OraImpSql += "(COMPANY_ID, SHIP_ID, DEPT_CODE, EXECUTE_DATE, IMPORT_DATE, EXPORT_DATE, "
                            OraImpSql += "OVERDUE_D, ALLITEM_D, OVERDUE_E, ALLITEM_E, C_OVERDUE_D, C_ALLITEM_D, C_OVERDUE_E, C_ALLITEM_E) "
                            OraImpSql += "VALUES ("
                            OraImpSql += glbCompanyID & ","
                            OraImpSql += glbAppInfo.SHIP_ID & ","
                            OraImpSql += "'" & DEPT_CODE & "',"
                            OraImpSql += DECODE_Date(Now, 8) & ","
                            OraImpSql += DECODE_Date(OraImpRd.Item("EXPORT_DATE"), 7) & ","
                            OraImpSql += DECODE_Date(OraImpRd.Item("EXPORT_DATE"), 7) & ","
                            ' NULL counters from the file are written as 0.
                            OraImpSql += NULLToZERO(OraImpRd.Item("OVERDUE_D")) & ","
                            OraImpSql += NULLToZERO(OraImpRd.Item("ALLITEM_D")) & ","
                            OraImpSql += NULLToZERO(OraImpRd.Item("OVERDUE_E")) & ","
                            OraImpSql += NULLToZERO(OraImpRd.Item("ALLITEM_E")) & ","
                            OraImpSql += NULLToZERO(OraImpRd.Item("C_OVERDUE_D")) & ","
                            OraImpSql += NULLToZERO(OraImpRd.Item("C_ALLITEM_D")) & ","
                            OraImpSql += NULLToZERO(OraImpRd.Item("C_OVERDUE_E")) & ","
                            OraImpSql += NULLToZERO(OraImpRd.Item("C_ALLITEM_E")) & ")"
                            setCommandObj(OraShpCmd, , OraImpSql)
                            log.InfoFormat("[DB] {0}", OraImpSql)
                            OraShpCmd.ExecuteNonQuery()
                        End If
                    Loop
                    closeDataReaderOLEDB(OraImpRd)
                End If
            Catch ex As Exception
                ' Failures from the report step through the overdue rates take the same route as
                ' the first block: logged, recorded in automatic mode, then rolled back at
                ' ImportError.
                log.ErrorFormat("[MESSAGE] An exception occurred and error handling was performed with TranError.")
                log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
                WriteTraceLog("mdlMenuTab : Import_HQS()-2", ex)
                If glbAutoImpFlg Then RegistImportResult(SHIP_CODE, DataStatus.ImportError)
                GoTo ImportError
            End Try

            Try
                dlgProgress.ProgressBar1.Value = 95
                Application.DoEvents()
                ' T_IMPORTLOG holds one row per company, ship code and side. The row is inserted
                ' the first time and updated on later imports.
                OraImpSql = "SELECT Count(*) FROM T_IMPORTLOG WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_CODE='" & glbAppInfo.SHIP_CODE & "' AND DEPT_CODE='E';"
                If DEPT_CODE <> "E" Then OraImpSql = Replace(OraImpSql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                setCommandObj(OraShpCmd2, , OraImpSql)
                If OraShpCmd2.ExecuteScalar = 0 Then
                    OraImpSql = "INSERT INTO T_IMPORTLOG (COMPANY_ID, SHIP_CODE, DEPT_CODE, LAST_IMPORT_DATE) VALUES ("
                    OraImpSql += glbCompanyID & ","
                    OraImpSql += "'" & glbAppInfo.SHIP_CODE & "',"
                    OraImpSql += "'" & DEPT_CODE & "',"
                    ' LAST_IMPORT_DATE receives the .mdb's creation time captured earlier, not the
                    ' current time.
                    OraImpSql += DECODE_Date(fileExportDateTime, 8) & ")"
                Else
                    OraImpSql = "UPDATE T_IMPORTLOG SET "
                    OraImpSql += "LAST_IMPORT_DATE=" & DECODE_Date(fileExportDateTime, 8) & " "
                    OraImpSql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_CODE='" & glbAppInfo.SHIP_CODE & "' AND DEPT_CODE='E'"
                    If DEPT_CODE <> "E" Then OraImpSql = Replace(OraImpSql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                End If
                setCommandObj(OraShpCmd, , OraImpSql)
                log.InfoFormat("[DB] {0}", OraImpSql)
                OraShpCmd.ExecuteNonQuery()

                ' In automatic mode a failed UpdateInfo registration goes to ImportError before
                ' the commits, so the whole import is rolled back.
                If glbAutoImpFlg Then If RegistImportResult(SHIP_CODE, DataStatus.UpdateInfo) = False Then GoTo ImportError

                ' The ship transaction commits before the system one, and nothing is committed
                ' before this point. Once this Try ends, the loop deletes the imported .mdb from
                ' the temp folder.
                OraShpTrn.Commit()
                OraSysTrn.Commit()
                dlgProgress.ProgressBar1.Value = 100
                Application.DoEvents()
                closeDatabase(shpCNN)
                closeDatabase(OraSysDB)
                closeDatabase(OraShpDB)
                closeDatabaseOLEDB(OraImpDB)
                ' LoadCustomData runs only after both commits, with the import connections already
                ' closed.
                LoadCustomData()
                dlgProgress.Close()
            Catch ex As Exception
                log.ErrorFormat("[MESSAGE] An exception occurred and error handling was performed with TranError.")
                log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                log.ErrorFormat("[MESSAGE] SQL :{0}", OraImpSql)
                log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
                WriteTraceLog("mdlMenuTab : Import_HQS()-3", ex)
                If glbAutoImpFlg Then RegistImportResult(SHIP_CODE, DataStatus.ImportError)
                GoTo ImportError
            End Try

            '取り込みを行ったMDBファイルの削除
            If strOPT_SERVER <> "" AndAlso System.IO.File.Exists(strOPT_SERVER) = True Then System.IO.File.Delete(strOPT_SERVER)
        Next

        ' After the loop the dialog is closed and the completion message is shown, then execution
        ' falls into ImportExit.
        If dlgProgress.Visible Then dlgProgress.Close()

        If intZIPInfo = 0 Then
            glbMSG = setIfLangText("Import data was not found.", "インポートデータが見付かりません。")
        Else
            glbMSG = setIfLangText("Data import has been completed.", "インポートは正常に終了しました。")
        End If

        log.WarnFormat("[MESSAGE] {0}", glbMSG)
        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, -1)

' Shared exit for the success path and every error label. It closes the dialog and all four
' connections and empties the temp folder; on success the connections have already been closed
' once.
ImportExit:
        If dlgProgress.Visible Then dlgProgress.Close()

        closeDatabase(shpCNN)
        closeDatabase(OraSysDB)
        closeDatabase(OraShpDB)
        closeDatabaseOLEDB(OraImpDB)

        subDeleteFile(ExtractFile, "*.*")
        log.DebugFormat("[TRACE] Return {0} : {1}", 4, MethodBase.GetCurrentMethod().Name)
        Return

' Reached from the three catch blocks or from a failed automatic registration, after the
' transactions have begun. Both are rolled back, and any exception from the rollback or the
' registration is only logged.
ImportError:
        If dlgProgress.Visible Then dlgProgress.Close()

        glbMSG = setIfLangText("Data import was abnormal or canceled.", "インポートは異常終了またはキャンセルしました。")
        log.WarnFormat("[MESSAGE] {0}", glbMSG) 'エラーが起きた場所をログに書き出し
        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, -1)
        Try
            OraShpTrn.Rollback()
            OraSysTrn.Rollback()
            If glbAutoImpFlg Then RegistImportResult(SHIP_CODE, DataStatus.ImportError)
        Catch ex As Exception
            log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
        End Try
        GoTo ImportExit
' Reached when unpacking fails or no .mdb is found, before any connection or transaction exists,
' so there is nothing to roll back.
ImportError1:
        If glbAutoImpFlg Then RegistImportResult(SHIP_CODE, DataStatus.ImportError)

        glbMSG = setIfLangText("Data import was abnormald.", "インポートは異常終了しました。")
        log.WarnFormat("[MESSAGE] {0}", glbMSG) 'エラーが起きた場所をログに書き出し
        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, -1)

        GoTo ImportExit


' Reached for a wrong extension or, in automatic mode, when chkExportInfo rejects the unpacked
' folder; no transaction exists yet.
FileSelectError:
        If glbAutoImpFlg Then RegistImportResult(SHIP_CODE, DataStatus.ImportError)

        glbMSG = setIfLangText("The file is not correct. Please select the file where correct data is included.", _
                                "このファイルは正しい受信用ファイルではありません。正しいファイルを選択してください｡ ")
        log.WarnFormat("[MESSAGE] {0}", glbMSG) 'エラーが起きた場所をログに書き出し
        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, -1)
        GoTo ImportExit

' Reached when the file's plan department disagrees with INIT_DEPT. Connections are open but no
' transaction has started, and ImportExit closes them.
DeptCodeError:
        If glbAutoImpFlg Then RegistImportResult(SHIP_CODE, DataStatus.ImportError)

        glbMSG = setIfLangText("DeptCode is not correct. Please select appropriate DeptCode in the system" + vbCrLf + _
                        "or select the file where correct DeptCode is included.",
                       "選択されている所掌区分と受信用ファイルの所掌区分が合っていません。" & vbCrLf & _
                        "正しい所掌区分を選択してください。")
        log.WarnFormat("[MESSAGE] {0}", glbMSG) 'エラーが起きた場所をログに書き出し
        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, -1)
        GoTo ImportExit

    End Sub

    ''' <summary>
    ''' Converts the value with DECODE_Str(value, 0), then escapes it with chkEscapeStringOLEDB when
    ''' DB_TYPE is 0 and with chkEscapeString otherwise, matching the local databases. Queries
    ''' against the file call chkEscapeStringOLEDB directly instead.
    ''' </summary>
    Private Function escapeSqlText(ByVal value As Object) As String
        If glbAppInfo.DB_TYPE = 0 Then Return chkEscapeStringOLEDB(DECODE_Str(value, 0))
        Return chkEscapeString(DECODE_Str(value, 0))
    End Function
End Module
