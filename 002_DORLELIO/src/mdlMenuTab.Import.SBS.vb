Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.IO
Imports ExchangeDataAccessLib

Partial Module mdlMenuTab

    ''' <summary>
    ''' Imports one archive into the ship database. It first picks the archive: through a file
    ''' dialog, or in automatic mode the newest pending one. It extracts the archive into the temp
    ''' folder and checks the .mdb inside for ship code, required tables, database version and
    ''' department. It then rewrites plans, reports, ship data, equipment, SMS codes and history
    ''' rows from it. Most writes share one transaction that is committed before next-due updates
    ''' and plan recalculation run. Early failures jump to the labels at the end, which report the
    ''' problem and finish in PROC_EXIT2.
    ''' </summary>
    Public Sub Import_SBS()
        ' Each exit logs a "Return n" trace. 1 is a cancelled dialog, 2 a wrong extension and 3
        ' the normal end. 4 is used by the database version message and by the PROC_EXIT2 cleanup.
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        ' The handles are declared As Object and bound late under Option Strict Off, so Read,
        ' ExecuteNonQuery, ExecuteScalar and Transaction are resolved at run time. rsSys, rsSBSDB
        ' and rsCmp receive what openDatabase or openDatabaseOLEDB returns and are passed to
        ' closeDatabase. rsCom, rsCntSh, cmd and rsTmp are command objects. rs, rs2 and rsTmpSh
        ' are readers.
        Dim rsSys As Object = Nothing
        Dim rsCom As Object = Nothing
        Dim rsSBSDB As Object = Nothing
        Dim rs As Object = Nothing
        Dim rsCntSh As Object = Nothing
        Dim rsTmp As Object = Nothing
        Dim rsTmpSh As Object = Nothing
        Dim rsCmp As Object = Nothing
        Dim cmd As Object = Nothing
        Dim trn As Object = Nothing
        Dim sqlstr As String = ""
        ' FILE_EXT is never assigned after this line. Each test of it therefore takes its Else
        ' branch: the manual-period date logic, the department check, and the jumps to PROC_EXIT2,
        ' PROC_EXIT3 or PROC_EXIT4.
        Dim FILE_EXT As Boolean = False
        Dim LastPath As String
        Dim File_Cnt As Integer
        ' Both branches set File_Cnt to 1, so only ZIPFile(0) is ever filled and the loop runs
        ' once.
        Dim ZIPFile() As String = New String(1) {}
        Dim selFileName As String
        ' CODE_NO stays empty for a manual import. Every RegistImportResult call that passes it is
        ' guarded by glbAutoImpFlg.
        Dim CODE_NO As String = ""
        Dim loopCnt As Integer
        Dim i As Integer
        Dim tmpDate As Date

        ' Every table listed here must exist in the extracted database, or the file is rejected as
        ' incorrect.
        Dim targetImpTable() As String = {"M_REPORT", "M_SHIP", "M_SMS", "M_PERIOD", "T_LTP_IMP_EXP_HISTORY", "T_WR_IMP_EXP_HISTORY"} '取込み対象とするテーブルを設定している。
        ' impOldTableFlag(n) records whether targetImpTable(n) exists in the archive.
        Dim impOldTableFlag(targetImpTable.Length - 1) As Boolean '取込み対象のテーブルの取込むファイルの容量をチェックする。
        Dim FromDate As Date
        Dim ToDate As Date
        ' impDeptCode is assigned only once M_PERIOD has returned a row, and every statement that
        ' reads it comes after that point. A reader that returns no row jumps to PROC_EXIT5 before
        ' any use.
        Dim impDeptCode As String

        'Next Due Date更新用
        Dim nextDueUpdateDataList As New List(Of NextDueUpdateData)
        ' impCnt counts the archives that reached the end of the loop body, including the commit
        ' and plan recalculation.
        Dim impCnt As Integer

        '一時フォルダの選択
        LastPath = glbINIPATH & "\" & "Temp"
        ' The Temp folder sits under glbINIPATH and is created on first use. Every import reuses
        ' it as the extraction target.
        If Not System.IO.Directory.Exists(LastPath) Then
            System.IO.Directory.CreateDirectory(LastPath)
        End If
        ' Emptying the temp folder first ensures that the *.mdb search below sees only the
        ' database from this archive.
        Call subDeleteFile(LastPath, "*.*")
        ' Same rule as below: the HQS subfolder has to go before Attachment, because a
        ' non-recursive Directory.Delete fails on a folder that still holds anything.
        If System.IO.Directory.Exists(LastPath & "\" & "Attachment" & "\" & "HQS") Then
            Call subDeleteFile(LastPath & "\" & "Attachment" & "\" & "HQS", "*.*")
            Threading.Thread.Sleep(50)
            System.IO.Directory.Delete(LastPath & "\" & "Attachment" & "\" & "HQS")
        End If
        If System.IO.Directory.Exists(LastPath & "\" & "Attachment") Then
            Call subDeleteFile(LastPath & "\" & "Attachment", "*.*")
            Threading.Thread.Sleep(50)
            System.IO.Directory.Delete(LastPath & "\" & "Attachment")
        End If

        ' In automatic mode the newest pending archive is taken. CODE_NO is passed along and later
        ' identifies this import to RegistImportResult.
        If Not glbAutoImpFlg Then
            ' The last import folder is kept in the INI file under section PATH, key IMP. With no
            ' stored value the dialog opens in the user's Documents folder.
            Dim impPath As String = GetINIValue("PATH", "IMP", "")
            If impPath = "" Then
                impPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            End If
            ' Both filter titles accept *.cmx and *.zip; only the label depends on the system
            ' type. The suggested name adds the ship code and "_Deck" when INIT_DEPT equals
            ' DEPT_CLASS.DK, otherwise "_Engine". For example, ship code "ABC" gives
            ' "PMSC_HQS_ABC_Deck*.*" in that case.
            With frmMain.OpenFileDialog1
                If glbAppInfo.SYSTYPE = SYSTYPE.AOS Then
                    .Filter = "ADMAX Archive Files (*.cmx, *.zip)|*.cmx;*.zip"
                Else
                    .Filter = "CMAXS Archive Files (*.cmx, *.zip)|*.cmx;*.zip"
                End If
                .AddExtension = True
                .InitialDirectory = impPath
                If glbAppInfo.INIT_DEPT = DEPT_CLASS.DK Then
                    .FileName = "PMSC_HQS_" & glbAppInfo.SHIP_CODE & "_Deck*.*"
                Else
                    .FileName = "PMSC_HQS_" & glbAppInfo.SHIP_CODE & "_Engine*.*"
                End If
                ' Only Cancel leaves here. Any other dialog result goes on with the FileName the
                ' dialog returned.
                If .ShowDialog(frmMain) = DialogResult.Cancel Then
                    log.DebugFormat("[TRACE] Return {0} : {1}", 1, System.Reflection.MethodBase.GetCurrentMethod().Name)
                    Exit Sub
                End If
                File_Cnt = 1
                ZIPFile(0) = .FileName
                ' The extension is compared in lower case, so ".ZIP" and ".Cmx" pass as well.
                If Path.GetExtension(ZIPFile(0)).ToLower <> ".zip" And Path.GetExtension(ZIPFile(0)).ToLower <> ".cmx" Then
                    ' A wrong extension ends the method before anything is extracted and before
                    ' the INI folder is updated. No NG status is registered because this branch
                    ' runs only in manual mode.
                    glbMSG = setIfLangText("The file is not correct. Please select the file where correct data is included.", "このファイルは正しい受信用ファイルではありません。正しいファイルを選択してください｡ ")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, CType(-1, MessageBoxDefaultButton))
                    log.DebugFormat("[TRACE] Return {0} : {1}", 2, System.Reflection.MethodBase.GetCurrentMethod().Name)
                    Exit Sub
                End If
                impPath = Path.GetDirectoryName(ZIPFile(0))
                ' The folder is remembered for the next dialog only after a file with a valid
                ' extension was chosen.
                Call SetINIValue("PATH", "IMP", impPath, "")
            End With
        Else
            ' Automatic mode skips the dialog and the extension check. The path that getNewestInfo
            ' returns is handed straight to GetZip.
            File_Cnt = 1
            ZIPFile(0) = getNewestInfo(glbAppInfo.SHIP_CODE, glbAppInfo.INIT_DEPT, CODE_NO)
        End If
        'インポートデータのあるフォルダの選択
        impCnt = 0
        ' Everything from extraction to the final message runs inside this Try. Any exception that
        ' escapes lands in the Catch, which rolls back, registers NG in automatic mode and
        ' finishes through PROC_EXIT2.
        Try
            For i = 0 To File_Cnt - 1
                selFileName = ZIPFile(i)
                'ZIPファイルの展開
                If Not GetZip(selFileName, LastPath & "\") Then
                    ' A failed extraction goes to PROC_EXIT3, which reports an abnormal import
                    ' before the cleanup.
                    If FILE_EXT Then
                        GoTo PROC_EXIT
                    Else
                        GoTo PROC_EXIT3
                    End If
                End If
                ' The wait cursor covers validation. It is reset before the transaction is set up
                ' and set again for the write phase.
                Cursor.Current = Cursors.WaitCursor

                ' Only the first .mdb found is used. An archive without one is treated as a failed
                ' import.
                Dim lvwItem As System.IO.FileInfo() = My.Computer.FileSystem.GetDirectoryInfo(LastPath).GetFiles("*.mdb")
                If lvwItem.Length = 0 Then
                    If FILE_EXT Then
                        GoTo PROC_EXIT
                    Else
                        ' When no .mdb is found, PROC_EXIT2 only cleans up. No message is shown
                        ' and no NG status is registered, even in automatic mode.
                        GoTo PROC_EXIT2
                    End If
                End If

                If glbAutoImpFlg Then
                    ' chkExportInfo is called only in automatic mode and receives the extraction
                    ' folder. A False result is reported as an incorrect file through PROC_EXIT4.
                    If Not chkExportInfo(LastPath) Then
                        GoTo PROC_EXIT4
                    End If
                End If

                ' tmpDate is the creation time of the extracted database. It, not the current
                ' time, becomes LAST_IMPORT_DATE in T_IMPORTLOG.
                selFileName = lvwItem(0).Name
                tmpDate = lvwItem(0).CreationTime
                ' Characters 10 to 12 of the database name must match the ship code. Example: in
                ' "PMSC_HQS_ABC_Deck.mdb", Mid(name, 10, 3) gives "ABC", the three characters
                ' after the nine-character prefix.
                If Mid(selFileName, 10, 3) <> glbAppInfo.SHIP_CODE Then
                    glbMSG = setIfLangText("Ship Code is not corresponding. " & vbCrLf & "Please select a correct ship with the system or select a correct file.", "選択されている船舶コードと受信用ファイルの船舶コードが合っていません。" & vbCrLf & "正しい船舶コードを選択してください。")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, CType(-1, MessageBoxDefaultButton))
                    ' The ship-code mismatch also jumps straight to PROC_EXIT2 after its message,
                    ' so an automatic import registers no NG status on this path.
                    GoTo PROC_EXIT2
                End If

                ' The extracted database is opened through the Jet 4.0 provider with a database
                ' password.
                Dim connectStr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & LastPath & "\" & selFileName & ";" & "Jet OLEDB:Database Password=<DB_PASSWORD>;"
                ' All six tables are checked before any is rejected. One missing table is enough
                ' to report the file as incorrect.
                For loopCnt = 0 To targetImpTable.Length - 1
                    ' Each isExistsTableMDB call receives the connection string and one table
                    ' name, so the archive is not yet opened as a connection here.
                    impOldTableFlag(loopCnt) = isExistsTableMDB(connectStr, targetImpTable(loopCnt))
                Next
                ' Any missing table goes to PROC_EXIT4 on the first one found, which shows the
                ' incorrect-file message and registers NG in automatic mode.
                For loopCnt = 0 To targetImpTable.Length - 1
                    If Not impOldTableFlag(loopCnt) Then
                        If FILE_EXT Then
                            GoTo PROC_EXIT
                        Else
                            GoTo PROC_EXIT4
                        End If
                    End If
                Next

                'DBバージョンのチェック
                If Not checkDBVER(connectStr, glbCNN_SHPDB) Then
                    ' checkDBVER compares the archive with the ship database glbCNN_SHPDB. A
                    ' failure shows the old-version message and cleans up without registering an
                    ' NG status.
                    glbMSG = setIfLangText("This export file is made by old version. Please export after updating to the new version of Headquarters System.", "このファイルは古いバージョンで作成されています。本社システムをバージョンアップした後、エクスポートして下さい｡ ")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, CType(-1, MessageBoxDefaultButton))
                    log.DebugFormat("[TRACE] Return {0} : {1}", 4, System.Reflection.MethodBase.GetCurrentMethod().Name)
                    GoTo PROC_EXIT2
                End If
                'インポートデータオープン
                rsCmp = openDatabaseOLEDB(connectStr)
                ' Only the first DEPT_CODE returned is checked. An empty M_PERIOD is reported as a
                ' department mismatch.
                sqlstr = "SELECT DISTINCT DEPT_CODE FROM M_PERIOD;"
                ' rsTmp is bound here to the archive connection rsCmp. Later setCommandObjOLEDB
                ' calls reuse rsTmp and pass Nothing as the connection for every further read of
                ' the archive tables.
                Call setCommandObjOLEDB(rsTmp, rsCmp, sqlstr)
                rs = setDataReaderOLEDB(rsTmp)
                '本船IMPデータ所掌のチェック
                If rs.Read() Then
                    ' From here on, impDeptCode selects the "E" or "<>'E'" filter for equipment,
                    ' the import log and the plan recalculation. It is also the DEPT_CODE written
                    ' to the exchange history.
                    impDeptCode = rs("DEPT_CODE")
                    ' The reader is closed before the department test so that rsCmp can be closed
                    ' on the mismatch path.
                    Call closeDataReaderOLEDB(rs)

                    ' Example of the department check: an archive whose M_PERIOD gives "E" while
                    ' INIT_DEPT is 0 sets FLG and ends in PROC_EXIT5. The same archive with
                    ' INIT_DEPT 1 passes. Any other INIT_DEPT value skips both tests.
                    If Not FILE_EXT Then
                        Dim FLG As Boolean = False
                        ' INIT_DEPT 0 accepts only archives whose department is not "E"; INIT_DEPT
                        ' 1 accepts only "E".
                        If impDeptCode = "E" And glbAppInfo.INIT_DEPT = 0 Then
                            Call closeDatabase(rsCmp)
                            FLG = True
                        End If
                        If impDeptCode <> "E" And glbAppInfo.INIT_DEPT = 1 Then
                            Call closeDatabase(rsCmp)
                            FLG = True
                        End If
                        If FLG Then
                            Call closeDatabase(rsCmp)
                            Call WriteTraceLog("mdlMenuTab (Import_SBS) : ""DEPT CODE"" of ""M_PERIOD"" unmatch.", Nothing)
                            ' Both department failures share PROC_EXIT5 with the empty-M_PERIOD
                            ' case. All three show the same department message and, in automatic
                            ' mode, register NG.
                            GoTo PROC_EXIT5
                        End If
                    End If
                Else
                    Call closeDatabase(rsCmp)
                    Call WriteTraceLog("mdlMenuTab (Import_SBS) : Data isn't included in ""M_PERIOD"".", Nothing)
                    GoTo PROC_EXIT5
                End If

                ' Two target connections are opened. rsSys is on the system database and carries
                ' command rsCom. rsSBSDB is on the ship database and carries commands rsCntSh and
                ' cmd. Only the rsSBSDB commands are given the transaction below.
                rsSys = openDatabase(glbCNN_SYSDB)
                Call setCommandObj(rsCom, rsSys, "")
                rsSBSDB = openDatabase(glbCNN_SHPDB)
                Call setCommandObj(rsCntSh, rsSBSDB, "")
                Call setCommandObj(cmd, rsSBSDB, "")

                Cursor.Current = Cursors.Default
                If Not FILE_EXT Then
                    '通常インポート
                    glbCNN_IMPDB = connectStr
                    ' SetImportDate runs with glbCNN_IMPDB already pointing at the archive. If it
                    ' returns False, the method cleans up through PROC_EXIT2 before any
                    ' transaction exists and shows no message of its own.
                    If Not SetImportDate() Then GoTo PROC_EXIT2
                    ' FromDate and ToDate bound the HQS_JOB reports that are deleted and
                    ' re-imported. They are also stored in T_WR_IMP_EXP_HISTORY.
                    FromDate = glbImpPeriodF
                    ToDate = glbImpPeriodT
                Else
                    '自動インポート
                    sqlstr = "SELECT TOP 1 * FROM T_WR_IMP_EXP_HISTORY "
                    ' This branch takes the period from the archive's newest T_WR_IMP_EXP_HISTORY
                    ' row by EXECUTE_DATE. If the table is empty, today's date is formatted with
                    ' strDATE_FMT and converted back to Date, so both bounds become today.
                    sqlstr = sqlstr & "ORDER BY EXECUTE_DATE DESC;"
                    Call setCommandObjOLEDB(rsTmp, Nothing, sqlstr)
                    rs = setDataReaderOLEDB(rsTmp)
                    If Not rs.Read Then
                        FromDate = Format(Now, glbAppOpt.strDATE_FMT)
                        ToDate = FromDate
                    Else
                        FromDate = convDateStr(rs("FROM_DATE"))
                        ToDate = convDateStr(rs("TO_DATE"))
                    End If
                    Call closeDataReaderOLEDB(rs)
                End If

                ' An OLE DB command on a connection with an open local transaction must have that
                ' transaction assigned, or it fails on execution. rsCntSh and cmd both run on
                ' rsSBSDB.
                trn = setTransaction(rsSBSDB, cmd)
                ' trn is created before the first write. Every statement sent through cmd or
                ' rsCntSh after this point belongs to it until the commit or rollback.
                rsCntSh.Transaction = trn

                Cursor.Current = Cursors.WaitCursor


                ' The progress dialog is shown non-modally, and DoEvents lets it paint before the
                ' write phase. It is closed either at the normal end or in PROC_EXIT2.
                dlgProgress.MsgNo = 2
                dlgProgress.Show()
                Application.DoEvents()

                'For Work Repository
                If getOptionValue("OPTION_FLAG7") = "0" Then
                    '全てのレコードを取込
                    sqlstr = "DELETE FROM M_PLAN "
                    ' With OPTION_FLAG7 "0", this department's ship plan rows with
                    ' APPLICATION_FLAG 'D' are deleted. Import_SBS_M_PLAN then reloads plans with
                    ' True and an empty extra filter, and gcPlan runs on cmd. The department is
                    ' taken from INIT_DEPT here, not from impDeptCode.
                    sqlstr = sqlstr & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                    sqlstr = sqlstr & "AND APPLICATION_FLAG='D';"
                    If glbAppInfo.INIT_DEPT = DEPT_CLASS.DK Then
                        ' The department switch replaces the text "='E'" with "<>'E'". It relies
                        ' on that text appearing only in the DEPT_CODE condition of the string.
                        sqlstr = Replace(sqlstr, "='E'", "<>'E'")
                    End If
                    Call setCommandObj(cmd, Nothing, sqlstr)
                    log.InfoFormat("[DB] {0}", sqlstr)
                    cmd.ExecuteNonQuery()

                    Call Import_SBS_M_PLAN(rsTmp, rsCntSh, cmd, True, "")
                    Call gcPlan(cmd)
                Else
                    '再計算
                    sqlstr = "SELECT Count(*) FROM M_PLAN WHERE DEPT_CODE='E';"
                    ' With any other OPTION_FLAG7 value no plan row is deleted. Only NOTICE_FLAG
                    ' is copied from each archive plan row to the ship row with the same
                    ' department, equipment and item.
                    If glbAppInfo.INIT_DEPT = DEPT_CLASS.DK Then
                        sqlstr = Replace(sqlstr, "='E'", "<>'E'")
                    End If
                    Call setCommandObjOLEDB(rsTmp, Nothing, sqlstr)
                    dlgProgress.ProgressBar1.Value = 0
                    ' Count(*) sets the bar maximum before the row loop, and NULLToZERO turns a
                    ' null count into 0. Each row then adds 1, so the bar ends at the count.
                    dlgProgress.ProgressBar1.Maximum = NULLToZERO(rsTmp.Executescalar())

                    sqlstr = "SELECT * FROM M_PLAN WHERE DEPT_CODE='E';"
                    If glbAppInfo.INIT_DEPT = DEPT_CLASS.DK Then
                        sqlstr = Replace(sqlstr, "='E'", "<>'E'")
                    End If
                    Call setCommandObjOLEDB(rsTmp, Nothing, sqlstr)
                    rs = setDataReaderOLEDB(rsTmp)
                    Do While rs.Read()
                        sqlstr = "UPDATE M_PLAN SET "
                        sqlstr = sqlstr & "NOTICE_FLAG='" & chkEscapeStringOLEDB(rs("NOTICE_FLAG")) & "' "
                        sqlstr = sqlstr & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='" & chkEscapeStringOLEDB(rs("DEPT_CODE")) & "' "
                        sqlstr = sqlstr & "AND EQUIP_CODE='" & chkEscapeStringOLEDB(rs("EQUIP_CODE")) & "' "
                        sqlstr = sqlstr & "AND ITEM_CODE='" & chkEscapeStringOLEDB(rs("ITEM_CODE")) & "';"
                        If glbAppInfo.INIT_DEPT = DEPT_CLASS.DK Then
                            ' This Replace matches only when the archive row's own code is 'E'. A
                            ' row with any other code, for example 'X', keeps DEPT_CODE='X', so
                            ' the update targets that exact department.
                            sqlstr = Replace(sqlstr, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                        End If
                        Call setCommandObj(cmd, Nothing, sqlstr)
                        log.InfoFormat("[DB] {0}", sqlstr)
                        cmd.ExecuteNonQuery()
                        dlgProgress.ProgressBar1.Value += 1
                    Loop
                    Call closeDataReaderOLEDB(rs)
                End If

                'EXT_JOB_TYPE="HQS_JOB"のレコードを取込
                sqlstr = "DELETE FROM M_PLAN "
                ' The HQS_JOB plan rows are replaced in both option modes. They are deleted for
                ' this department and reloaded through Import_SBS_M_PLAN with False and the extra
                ' condition AND EXT_JOB_TYPE='HQS_JOB'.
                sqlstr = sqlstr & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                sqlstr = sqlstr & "AND EXT_JOB_TYPE='HQS_JOB';"
                If glbAppInfo.INIT_DEPT = DEPT_CLASS.DK Then
                    sqlstr = Replace(sqlstr, "='E'", "<>'E'")
                End If
                Call setCommandObj(cmd, Nothing, sqlstr)
                log.InfoFormat("[DB] {0}", sqlstr)
                cmd.ExecuteNonQuery()
                Call Import_SBS_M_PLAN(rsTmp, rsCntSh, cmd, False, "AND EXT_JOB_TYPE='HQS_JOB'")

                Call closeDataReaderOLEDB(rs)

                'レコードの件数を表示する
                sqlstr = "SELECT Count(*) FROM M_REPORT;"
                ' In the first M_REPORT pass, each archive report is looked up in the ship by
                ' equipment, item, report date and work date. Only reports that already exist in
                ' the ship are updated. Rows with no match are left to the HQS_JOB pass below.
                Call setCommandObjOLEDB(rsTmp, Nothing, sqlstr)
                dlgProgress.ProgressBar1.Value = 0
                dlgProgress.ProgressBar1.Maximum = NULLToZERO(rsTmp.Executescalar())

                sqlstr = "SELECT * FROM M_REPORT;"
                Call setCommandObjOLEDB(rsTmp, Nothing, sqlstr)
                rs = setDataReaderOLEDB(rsTmp)
                Do While rs.Read()
                    sqlstr = "SELECT Count(*) FROM M_REPORT "
                    sqlstr = sqlstr & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                    sqlstr = sqlstr & "AND EQUIP_CODE='" & chkEscapeStringOLEDB(rs("EQUIP_CODE")) & "' "
                    sqlstr = sqlstr & "AND ITEM_CODE='" & chkEscapeStringOLEDB(rs("ITEM_CODE")) & "' "
                    sqlstr = sqlstr & "AND REPORT_DATE=" & DECODE_Date(rs("REPORT_DATE"), 8) & " "
                    sqlstr = sqlstr & "AND WORK_DATE=" & DECODE_Date(rs("WORK_DATE"), 8) & ";"
                    Call setCommandObj(rsCntSh, Nothing, sqlstr)
                    ' A count above 0 means the ship already holds this report. The SET list is
                    ' then built from the archive's deletion, confirmation and export flags, then
                    ' the optional history items, then the company comment.
                    If NULLToZERO(rsCntSh.executeScalar()) > 0 Then

                        sqlstr = "UPDATE M_REPORT SET "
                        ' IIf turns each archive Boolean into the literal TRUE or FALSE inside the
                        ' statement text.
                        sqlstr = sqlstr & "DELETED=" & IIf(rs("DELETED"), "TRUE", "FALSE") & ", "
                        sqlstr = sqlstr & "CONFIRM_USER='" & chkEscapeStringOLEDB(rs("CONFIRM_USER")) & "',"
                        sqlstr = sqlstr & "CONFIRM_FLAG=" & IIf(rs("CONFIRM_FLAG"), "TRUE", "FALSE") & ","
                        sqlstr = sqlstr & "EXPORTED_HQS_FLAG=" & IIf(rs("EXPORTED_HQS_FLAG"), "TRUE", "FALSE") & ","
                        ' With OPTION_FLAG17 = 1, the second confirmation is copied too.
                        ' TR_HISTORY is merged only when the ship's own report already has history
                        ' text; an empty ship history leaves the column untouched.
                        If getOptionValue("OPTION_FLAG17") = 1 Then
                            sqlstr = sqlstr & "CONFIRM_USER2='" & chkEscapeStringOLEDB(rs("CONFIRM_USER2")) & "',"
                            sqlstr = sqlstr & "CONFIRM_FLAG2=" & IIf(rs("CONFIRM_FLAG2"), "TRUE", "FALSE") & ","

                            ' The ship's own report is read again for TR_HISTORY, REPORT_ID,
                            ' REPORT_TYPE and TOTAL_RUN_HOURS_REP. rsCntSh, which served the count
                            ' above, is reused for this reader.
                            Dim hrepsql As String = "SELECT TR_HISTORY, REPORT_ID, REPORT_TYPE, TOTAL_RUN_HOURS_REP FROM M_REPORT "
                            hrepsql = hrepsql & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                            hrepsql = hrepsql & "AND EQUIP_CODE='" & chkEscapeStringOLEDB(rs("EQUIP_CODE")) & "' "
                            hrepsql = hrepsql & "AND ITEM_CODE='" & chkEscapeStringOLEDB(rs("ITEM_CODE")) & "' "
                            hrepsql = hrepsql & "AND REPORT_DATE=" & DECODE_Date(rs("REPORT_DATE"), 8) & " "
                            hrepsql = hrepsql & "AND WORK_DATE=" & DECODE_Date(rs("WORK_DATE"), 8) & ";"
                            Call setCommandObj(rsCntSh, Nothing, hrepsql)
                            Dim rs2 As Object = setDataReaderOLEDB(rsCntSh)
                            If rs2.Read() Then
                                Dim trhistory_text As String = DECODE_Str(rs2("TR_HISTORY"), 0)
                                If trhistory_text <> "" Then
                                    'Historyレコード存在チェック
                                    Dim hisManager As New TRHManager
                                    ' FromJson loads the ship's history, MergeFromHQS adds the
                                    ' archive's history text, and ToJson gives the text written to
                                    ' TR_HISTORY. That item ends with a comma so the company
                                    ' comment can follow.
                                    hisManager.FromJson(trhistory_text)

                                    'マージ処理
                                    Dim tr_history_hqs As String = DECODE_Str(rs("TR_HISTORY"), 0)
                                    hisManager.MergeFromHQS(tr_history_hqs)

                                    'SQLに追加
                                    Dim mergedJson As String = hisManager.ToJson()
                                    sqlstr = sqlstr & "TR_HISTORY='" & chkEscapeStringOLEDB(mergedJson) & "', "

                                    ' The merged JSON is loaded back so that GetHistories and
                                    ' GetLatestNextDueDate read exactly what is being saved.
                                    hisManager.FromJson(mergedJson)
                                    Dim histories = hisManager.GetHistories()
                                    If histories.Count > 0 Then
                                        ' The next-due update is queued here and applied after the
                                        ' commit. It takes the latest next due date, the work date
                                        ' of the first history entry, and the run hours of the
                                        ' ship's own report.
                                        Dim nextDueUpdate As New NextDueUpdateData
                                        nextDueUpdate.EquipCode = DECODE_Str(rs("EQUIP_CODE"), 0)
                                        nextDueUpdate.ItemCode = DECODE_Str(rs("ITEM_CODE"), 0)
                                        nextDueUpdate.ReportId = rs2("REPORT_ID")
                                        nextDueUpdate.ReportType = DECODE_Str(rs2("REPORT_TYPE"), 0)
                                        nextDueUpdate.NextDueDate = convDateByFormat(hisManager.GetLatestNextDueDate(), "yyyy/MM/dd")
                                        nextDueUpdate.WorkDate = convDateByFormat(histories.First.sbs_work_date, "yyyy/MM/dd")
                                        nextDueUpdate.RunHours = rs2("TOTAL_RUN_HOURS_REP")
                                        nextDueUpdateDataList.Add(nextDueUpdate)
                                    End If
                                End If
                            End If
                            ' rs2 is closed whether or not a row or a history entry was found.
                            Call closeDataReaderOLEDB(rs2)
                        End If

                        sqlstr = sqlstr & "COMPANY_COMMENT='" & chkEscapeStringOLEDB(rs("COMPANY_COMMENT")) & "' "
                        ' If the archive's M_REPORT has no ATTACHMENT_HQS column, reading it
                        ' throws. The UPDATE is then built without that column.
                        Try
                            sqlstr = sqlstr & ", ATTACHMENT_HQS='" & chkEscapeStringOLEDB(DECODE_Str(rs("ATTACHMENT_HQS"), 0)) & "' "
                        Catch ex As Exception
                            System.Console.WriteLine("ERROR SKIP")
                        End Try
                        ' COMPANY_COMMENT must stay the last fixed SET item. Every item before it
                        ' ends with a comma and the optional attachment item starts with one, so
                        ' the WHERE clause follows with no separator.
                        sqlstr = sqlstr & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                        sqlstr = sqlstr & "AND EQUIP_CODE='" & chkEscapeStringOLEDB(rs("EQUIP_CODE")) & "' "
                        sqlstr = sqlstr & "AND ITEM_CODE='" & chkEscapeStringOLEDB(rs("ITEM_CODE")) & "' "
                        sqlstr = sqlstr & "AND REPORT_DATE=" & DECODE_Date(rs("REPORT_DATE"), 8) & " "
                        sqlstr = sqlstr & "AND WORK_DATE=" & DECODE_Date(rs("WORK_DATE"), 8) & " "

                        Call setCommandObj(cmd, Nothing, sqlstr)
                        log.InfoFormat("[DB] {0}", sqlstr)
                        ' cmd carries trn, so each report update is undone if any later step
                        ' throws before the commit.
                        cmd.ExecuteNonQuery()
                    End If
                    ' The bar advances for every archive row, updated or not.
                    dlgProgress.ProgressBar1.Value += 1
                Loop
                Call closeDataReaderOLEDB(rs)


                '件数分のファイルを取込
                sqlstr = "DELETE FROM M_REPORT "
                ' Before the archive's HQS_JOB reports are written, the ship's HQS_JOB reports
                ' with a WORK_DATE between FromDate and ToDate are deleted. For example, when both
                ' bounds are today (automatic mode with no history row), only HQS_JOB reports
                ' worked today are removed.
                sqlstr = sqlstr & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                sqlstr = sqlstr & "AND WORK_DATE BETWEEN " & DECODE_Date(FromDate, 7) & " AND " & DECODE_Date(ToDate, 9) & " "
                sqlstr = sqlstr & "AND EXT_JOB_TYPE='HQS_JOB';"
                Call setCommandObj(cmd, Nothing, sqlstr)
                log.InfoFormat("[DB] {0}", sqlstr)
                cmd.ExecuteNonQuery()
                Dim attachment_file_info As System.IO.FileInfo()
                ' An error anywhere in this pass is passed on, so the whole import is rolled back.
                Try
                    'Reportテーブルのレコードを取込む。(条件：IMP_DECK_SIGN='E'に関する抽出はない。)
                    sqlstr = "SELECT * FROM M_REPORT WHERE EXT_JOB_TYPE='HQS_JOB';"
                    ' This pass writes every HQS_JOB report in the archive, whatever its
                    ' department or work date. Reports outside the deleted period are matched and
                    ' updated rather than duplicated.
                    Call setCommandObjOLEDB(rsTmp, Nothing, sqlstr)
                    rs = setDataReaderOLEDB(rsTmp)
                    Do While rs.Read()
                        sqlstr = "SELECT "
                        ' With OPTION_FLAG17 = 1 the lookup also fetches TR_HISTORY, so rsTmpSh
                        ' offers that column to makeExecuteSQLREP.
                        If getOptionValue("OPTION_FLAG17") = 1 Then
                            sqlstr = sqlstr & "REPORT_ID, TR_HISTORY FROM M_REPORT "
                        Else
                            sqlstr = sqlstr & "REPORT_ID FROM M_REPORT "
                        End If
                        sqlstr = sqlstr & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                        sqlstr = sqlstr & "AND EQUIP_CODE='" & chkEscapeStringOLEDB(rs("EQUIP_CODE")) & "' AND ITEM_CODE='" & chkEscapeStringOLEDB(rs("ITEM_CODE")) & "' "
                        sqlstr = sqlstr & "AND REPORT_DATE=" & DECODE_Date(rs("REPORT_DATE"), 8) & " "
                        sqlstr = sqlstr & "AND WORK_DATE=" & DECODE_Date(rs("WORK_DATE"), 8) & "; "
                        Call setCommandObj(rsCntSh, Nothing, sqlstr)
                        rsTmpSh = setDataReader(rsCntSh)
                        ' attachment_file_name starts as an empty array and is passed to
                        ' makeExecuteSQLREP. This method does not read it afterwards.
                        Dim attachment_file_name(-1) As String
                        ' makeExecuteSQLREP builds an UPDATE or an INSERT depending on whether the
                        ' ship lookup in rsTmpSh found a row.
                        sqlstr = makeExecuteSQLREP(rs, rsTmpSh, "M_REPORT", "REPORT_ID", attachment_file_name, True, False)
                        ' rsTmpSh is closed before the built statement is executed on cmd, which
                        ' shares rsSBSDB with rsCntSh.
                        Call closeDataReader(rsTmpSh)

                        'UPDATE または INSERT処理
                        Call setCommandObj(cmd, Nothing, sqlstr)
                        log.InfoFormat("[DB] {0}", sqlstr)
                        cmd.ExecuteNonQuery()
                    Loop
                Catch exEx As Exception
                    log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
                    log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", exEx.Message)
                    log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", exEx.StackTrace)
                    Throw
                Finally
                    ' The Finally closes rs both after a complete pass and before the rethrow
                    ' reaches the outer Catch.
                    Call closeDataReaderOLEDB(rs)
                End Try

                ' Copies overwrite files of the same name in the HQS attachment folder. A later
                ' rollback does not undo them.
                If Not Directory.Exists(glbAttachPATH & "\" & "HQS") Then
                    ' Attachments are copied only after every HQS_JOB report statement has run
                    ' without an exception.
                    Directory.CreateDirectory(glbAttachPATH & "\" & "HQS")
                End If
                If System.IO.Directory.Exists(LastPath & "\" & "Attachment" & "\" & "HQS") Then
                    ' Each file in the extracted Attachment\HQS folder is copied by name into
                    ' glbAttachPATH\HQS. The temp files and both folders are then removed.
                    attachment_file_info = My.Computer.FileSystem.GetDirectoryInfo(LastPath & "\" & "Attachment" & "\" & "HQS").GetFiles("*.*")
                    For loopCnt = 0 To attachment_file_info.Length - 1
                        System.IO.File.Copy(attachment_file_info(loopCnt).FullName, glbAttachPATH & "\" & "HQS" & "\" & attachment_file_info(loopCnt).Name, True)
                    Next
                    Call subDeleteFile(LastPath & "\" & "Attachment" & "\" & "HQS", "*.*")
                    Call subDeleteFile(LastPath & "\" & "Attachment", "*.*")
                    Threading.Thread.Sleep(50)
                    ' Directory.Delete without the recursive flag throws if the folder is not
                    ' empty, so HQS is removed before its parent.
                    System.IO.Directory.Delete(LastPath & "\" & "Attachment" & "\" & "HQS")
                    System.IO.Directory.Delete(LastPath & "\" & "Attachment")
                End If

                '船名、引渡し日を取込む
                sqlstr = "SELECT * FROM M_SHIP;"
                ' Only the first M_SHIP row of the archive is read. Its ship name and delivery
                ' date overwrite this ship's record through rsCom, which was created on rsSys and
                ' is never given trn.
                Call setCommandObjOLEDB(rsTmp, Nothing, sqlstr)
                rs = setDataReaderOLEDB(rsTmp)
                If rs.Read() Then
                    sqlstr = "UPDATE M_SHIP SET "
                    sqlstr = sqlstr & "SHIP_NAME='" & chkEscapeStringOLEDB(rs("SHIP_NAME")) & "', "
                    sqlstr = sqlstr & "SHIP_DELIV=" & DECODE_Date(rs("SHIP_DELIV"), 7) & " "
                    sqlstr = sqlstr & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & ";"
                    Call setCommandObj(rsCom, Nothing, sqlstr)
                    rsCom.ExecuteNonQuery()
                End If
                Call closeDataReaderOLEDB(rs)

                'レコードの件数を表示する
                If getOptionValue("OPTION_FLAG7") = "0" Then
                    ' With OPTION_FLAG7 "0" equipment is imported as well. The department filter
                    ' comes from the archive's impDeptCode here, not from INIT_DEPT as in the plan
                    ' passes.
                    sqlstr = "SELECT Count(*) FROM M_EQUIPMENT WHERE DEPT_CODE='E';"
                    If impDeptCode <> "E" Then
                        sqlstr = Replace(sqlstr, "='E'", "<>'E'")
                    End If
                    Call setCommandObjOLEDB(rsTmp, Nothing, sqlstr)
                    dlgProgress.ProgressBar1.Value = 0
                    dlgProgress.ProgressBar1.Maximum = NULLToZERO(rsTmp.Executescalar())

                    sqlstr = "SELECT * FROM M_EQUIPMENT WHERE DEPT_CODE='E';"
                    If impDeptCode <> "E" Then
                        sqlstr = Replace(sqlstr, "='E'", "<>'E'")
                    End If
                    Call setCommandObjOLEDB(rsTmp, Nothing, sqlstr)
                    rs = setDataReaderOLEDB(rsTmp)
                    Do While rs.Read()
                        sqlstr = "SELECT * FROM M_EQUIPMENT "
                        sqlstr = sqlstr & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='" & chkEscapeStringOLEDB(rs("DEPT_CODE")) & "' "
                        sqlstr = sqlstr & "AND EQUIP_CODE='" & chkEscapeStringOLEDB(rs("EQUIP_CODE")) & "';"
                        If impDeptCode <> "E" Then
                            sqlstr = Replace(sqlstr, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                        End If
                        ' Each archive equipment row is looked up in the target through rsCom.
                        ' makeExecuteSQLEQUIP receives the archive row and the lookup reader, and
                        ' its result is executed on rsCom.
                        Call setCommandObj(rsCom, Nothing, sqlstr)
                        rsTmpSh = setDataReader(rsCom)


                        sqlstr = makeExecuteSQLEQUIP(rs, rsTmpSh, "M_EQUIPMENT", "EQUIP_ID", False)
                        Call closeDataReader(rsTmpSh)

                        Call setCommandObj(rsCom, Nothing, sqlstr)
                        log.InfoFormat("[DB] {0}", sqlstr)
                        rsCom.ExecuteNonQuery()

                        ' Newly inserted equipment gets EQUIPMENTS_Master_ID set to its own
                        ' EQUIP_ID. This check expects makeExecuteSQLEQUIP to return at least six
                        ' characters.
                        If sqlstr.Substring(0, 6) = "INSERT" Then
                            sqlstr = "UPDATE M_EQUIPMENT SET EQUIPMENTS_Master_ID=EQUIP_ID "
                            ' The follow-up update is limited to rows of the same equipment code
                            ' flagged DORLELIO_USE=TRUE in the archive's department.
                            sqlstr = sqlstr & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' AND DORLELIO_USE=TRUE "
                            sqlstr = sqlstr & "AND EQUIP_CODE='" & chkEscapeStringOLEDB(rs("EQUIP_CODE")) & "';"
                            If impDeptCode <> "E" Then
                                sqlstr = Replace(sqlstr, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                            End If
                            Call setCommandObj(rsCom, Nothing, sqlstr)
                            log.InfoFormat("[DB] {0}", sqlstr)
                            rsCom.ExecuteNonQuery()
                        End If

                        dlgProgress.ProgressBar1.Value += 1
                    Loop
                    Call closeDataReaderOLEDB(rs)

                    'customEquipConvertTable
                    Call importCustomEquipConvertTable(rsTmp, rsCom)

                    'customConvertTable
                    Call importCustomCodeConvertTable(rsTmp, cmd)

                    Call gcEquipment(rsCom, cmd)
                End If

                'レコードの件数を表示する
                sqlstr = "SELECT Count(*) FROM M_SMS;"
                ' M_SMS is matched by company and SMS_CODE only, with no ship or department.
                ' Archive rows are read in SMS_CODE order.
                Call setCommandObjOLEDB(rsTmp, Nothing, sqlstr)
                dlgProgress.ProgressBar1.Value = 0
                dlgProgress.ProgressBar1.Maximum = NULLToZERO(rsTmp.Executescalar())

                sqlstr = "SELECT * FROM M_SMS ORDER BY SMS_CODE;"
                Call setCommandObjOLEDB(rsTmp, Nothing, sqlstr)
                rs = setDataReaderOLEDB(rsTmp)
                Do While rs.Read()
                    sqlstr = "SELECT * FROM M_SMS "
                    sqlstr = sqlstr & "WHERE COMPANY_ID=" & glbCompanyID & " "
                    sqlstr = sqlstr & "AND SMS_CODE='" & chkEscapeStringOLEDB(rs("SMS_CODE")) & "'"
                    Call setCommandObj(rsCom, Nothing, sqlstr)
                    ' The branch depends only on ExecuteScalar of the lookup. A result above 0
                    ' takes the UPDATE, and a null or zero result takes the INSERT.
                    If NULLToZERO(rsCom.executeScalar()) > 0 Then
                        'UPDATE 処理
                        sqlstr = "UPDATE M_SMS SET "
                        sqlstr = sqlstr & "SMS_CATEGORY='" & chkEscapeStringOLEDB(rs("SMS_CATEGORY")) & "', "
                        ' The names 1st_Notice and 2nd_Notice start with a digit, so Jet needs
                        ' them in brackets. A null notice value is written as 0.
                        sqlstr = sqlstr & IIf(glbAppInfo.DB_TYPE = 0, "[1st_Notice]=", "`1st_Notice`=") & NULLToZERO(rs("1st_Notice")) & ", "
                        sqlstr = sqlstr & IIf(glbAppInfo.DB_TYPE = 0, "[2nd_Notice]=", "`2nd_Notice`=") & NULLToZERO(rs("2nd_Notice")) & " "
                        sqlstr = sqlstr & "WHERE COMPANY_ID=" & glbCompanyID & " "
                        sqlstr = sqlstr & "AND SMS_CODE='" & chkEscapeStringOLEDB(rs("SMS_CODE")) & "';"
                        Call setCommandObj(rsCom, Nothing, sqlstr)
                        log.InfoFormat("[DB] {0}", sqlstr)
                        rsCom.ExecuteNonQuery()
                    Else
                        'INSERT 処理
                        sqlstr = "INSERT INTO M_SMS (COMPANY_ID, SMS_CODE, SMS_CATEGORY, " & IIf(glbAppInfo.DB_TYPE = 0, "[1st_Notice], [2nd_Notice]) ", "`1st_Notice`, `2nd_Notice`) ")
                        sqlstr = sqlstr & "VALUES ("
                        sqlstr = sqlstr & glbCompanyID & ","
                        sqlstr = sqlstr & "'" & chkEscapeStringOLEDB(rs("SMS_CODE")) & "',"
                        sqlstr = sqlstr & "'" & chkEscapeStringOLEDB(rs("SMS_CATEGORY")) & "',"
                        sqlstr = sqlstr & NULLToZERO(rs("1st_Notice")) & ","
                        sqlstr = sqlstr & NULLToZERO(rs("2nd_Notice")) & ");"
                        Call setCommandObj(rsCom, Nothing, sqlstr)
                        log.InfoFormat("[DB] {0}", sqlstr)
                        rsCom.ExecuteNonQuery()
                    End If
                    dlgProgress.ProgressBar1.Value += 1
                Loop
                Call closeDataReaderOLEDB(rs)

                ' EXECUTE_DATE and IMPORT_DATE both get the current time.
                sqlstr = "INSERT INTO T_WR_IMP_EXP_HISTORY "
                ' One history row is added per import, with IMPORT_FLAG TRUE, the archive's
                ' department and the FromDate–ToDate period. Because it runs on cmd, it is rolled
                ' back with everything else on failure.
                sqlstr = sqlstr & "(COMPANY_ID, SHIP_ID, DEPT_CODE, EXECUTE_DATE, FROM_DATE, TO_DATE, IMPORT_FLAG, IMPORT_DATE) "
                sqlstr = sqlstr & "VALUES ("
                sqlstr = sqlstr & glbCompanyID & ","
                sqlstr = sqlstr & glbAppInfo.SHIP_ID & ","
                sqlstr = sqlstr & "'" & chkEscapeStringOLEDB(impDeptCode) & "',"
                sqlstr = sqlstr & DECODE_Date(Now, 8) & ","
                sqlstr = sqlstr & DECODE_Date(FromDate, 7) & ","
                sqlstr = sqlstr & DECODE_Date(ToDate, 7) & ","
                sqlstr = sqlstr & "TRUE,"
                sqlstr = sqlstr & DECODE_Date(Now, 8) & ")"
                Call setCommandObj(cmd, Nothing, sqlstr)
                log.InfoFormat("[DB] {0}", sqlstr)
                cmd.ExecuteNonQuery()

                'レコードの件数を表示する
                sqlstr = "SELECT Count(*) FROM T_LTP_IMP_EXP_HISTORY;"
                ' Archive history rows without an APPROVE_DATE only advance the progress bar.
                Call setCommandObjOLEDB(rsTmp, Nothing, sqlstr)
                dlgProgress.ProgressBar1.Value = 0
                dlgProgress.ProgressBar1.Maximum = NULLToZERO(rsTmp.Executescalar())

                sqlstr = "SELECT * FROM T_LTP_IMP_EXP_HISTORY;"
                Call setCommandObjOLEDB(rsTmp, Nothing, sqlstr)
                rs = setDataReaderOLEDB(rsTmp)
                Do While rs.Read()
                    ' Only approved history rows are applied. Matching is on department, update
                    ' day (yyyyMMdd) and update user.
                    If Not IsDBNull(rs("APPROVE_DATE")) Then
                        sqlstr = "SELECT * FROM T_LTP_IMP_EXP_HISTORY "
                        sqlstr = sqlstr & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                        sqlstr = sqlstr & "AND DEPT_CODE='" & chkEscapeStringOLEDB(rs("DEPT_CODE")) & "' "
                        sqlstr = sqlstr & "AND Format(UPDATE_DATE,'yyyyMMdd')='" & DECODE_Date(rs("UPDATE_DATE"), 12) & "'"
                        sqlstr = sqlstr & "AND UPDATE_USER='" & chkEscapeStringOLEDB(rs("UPDATE_USER")) & "';"
                        Call setCommandObj(rsCntSh, Nothing, sqlstr)
                        rsTmpSh = setDataReader(rsCntSh)
                        ' Only the first matching ship history row is examined, and it is updated
                        ' by its Serial value.
                        If rsTmpSh.Read Then
                            sqlstr = ""
                            ' Only empty fields are filled, so an existing approval is never
                            ' overwritten and the import is stamped only once.
                            If IsDBNull(rsTmpSh("APPROVE_DATE")) Then
                                sqlstr = sqlstr & "APPROVE_DATE=" & DECODE_Date(rs("APPROVE_DATE"), 8) & ","
                                sqlstr = sqlstr & "APPROVE_USER='" & chkEscapeStringOLEDB(rs("APPROVE_USER")) & "',"
                            End If
                            If IsDBNull(rsTmpSh("IMPORT_DATE")) Then
                                sqlstr = sqlstr & "IMPORT_FLAG=True,"
                                sqlstr = sqlstr & "IMPORT_DATE=" & DECODE_Date(Now, 8) & ","
                            End If

                            If sqlstr <> "" Then
                                ' The trailing comma of the last SET item is dropped. For example,
                                ' "IMPORT_FLAG=True,IMPORT_DATE=...," loses its final character.
                                sqlstr = "UPDATE T_LTP_IMP_EXP_HISTORY SET " & sqlstr.Substring(0, sqlstr.Length - 1)
                                sqlstr = sqlstr & "WHERE SERIAL=" & rsTmpSh("Serial")
                                Call setCommandObj(cmd, Nothing, sqlstr)
                                log.InfoFormat("[DB] {0}", sqlstr)
                                cmd.ExecuteNonQuery()
                            End If
                        End If

                        Call closeDataReader(rsTmpSh)
                    End If
                    dlgProgress.ProgressBar1.Value += 1
                Loop
                Call closeDataReaderOLEDB(rs)

                'T_IMPORTLOGの更新
                sqlstr = "SELECT Count(*) FROM T_IMPORTLOG "
                ' T_IMPORTLOG holds one row per company, ship code and department side, chosen by
                ' impDeptCode. The first import for a side inserts a row; later imports only move
                ' LAST_IMPORT_DATE to the archive database's creation time.
                sqlstr = sqlstr & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_CODE='" & glbAppInfo.SHIP_CODE & "' AND DEPT_CODE='E'"
                If impDeptCode <> "E" Then
                    sqlstr = Replace(sqlstr, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                End If
                Call setCommandObj(rsCntSh, Nothing, sqlstr)
                If NULLToZERO(rsCntSh.ExecuteScalar()) = 0 Then
                    'インポート履歴テーブルにレコードが一件もない場合
                    sqlstr = "INSERT INTO T_IMPORTLOG (COMPANY_ID, SHIP_CODE, DEPT_CODE, LAST_IMPORT_DATE) VALUES ("
                    sqlstr = sqlstr & glbCompanyID & ","
                    sqlstr = sqlstr & "'" & glbAppInfo.SHIP_CODE & "',"
                    sqlstr = sqlstr & "'" & chkEscapeStringOLEDB(impDeptCode) & "',"
                    sqlstr = sqlstr & DECODE_Date(tmpDate, 8) & ")"
                Else
                    'インポート履歴テーブルにレコードがある場合
                    sqlstr = "UPDATE T_IMPORTLOG SET "
                    sqlstr = sqlstr & "LAST_IMPORT_DATE=" & DECODE_Date(tmpDate, 8) & " "
                    sqlstr = sqlstr & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_CODE='" & glbAppInfo.SHIP_CODE & "' AND DEPT_CODE='E'"
                    If impDeptCode <> "E" Then
                        sqlstr = Replace(sqlstr, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                    End If
                End If
                Call setCommandObj(cmd, Nothing, sqlstr)
                log.InfoFormat("[DB] {0}", sqlstr)
                cmd.ExecuteNonQuery()

                If glbAutoImpFlg Then
                    ' In automatic mode the OK status is registered before the commit. If
                    ' registration fails, the throw rolls the whole import back and the handler
                    ' registers the NG status instead.
                    If Not RegistImportResult(CODE_NO, ExchangeDataAccessLib.DataStatus.STS_OK_IMPORT_SBS) Then
                        ' The exception carries no message. The outer Catch logs it, rolls back
                        ' and registers the NG status.
                        Throw New Exception()
                    End If
                End If

                'Commit（ここはミスしてはいけない）
                Call trn.Commit()

                ' After the commit, the archive and system connections are closed and the command
                ' objects disposed. rsSBSDB stays open for the queued next-due updates.
                Call closeDatabase(rsCmp)
                Call closeDatabase(rsSys)

                Call subDispose(rsTmp)
                Call subDispose(rsCntSh)
                Call subDispose(cmd)
                Call subDispose(rsCom)
                Call subDispose(rsCmp)
                Call subDispose(rsSys)

                'Next Due Dateの更新
                If getOptionValue("OPTION_FLAG17") = 1 Then
                    ' Queued updates run on rsSBSDB after the commit, so they are not covered by
                    ' trn. Each one passes the fixed date #1/1/1900# as the eighth argument of
                    ' updateMPlan.
                    For Each nextDueUpdate As NextDueUpdateData In nextDueUpdateDataList
                        updateMPlan(rsSBSDB, nextDueUpdate.EquipCode, nextDueUpdate.ItemCode, nextDueUpdate.ReportId, nextDueUpdate.ReportType, nextDueUpdate.WorkDate, nextDueUpdate.NextDueDate, #1/1/1900#, nextDueUpdate.RunHours)
                    Next
                End If

                'VesselのMaintenance Planの会社と作業指示データの会社を切り離す。
                rsSBSDB = openDatabase(glbCNN_SHPDB)
                ' The ship database is reopened into rsSBSDB. Each plan row of the archive's
                ' department with APPLICATION_FLAG 'A' or 'M' is recalculated by RecalcPlanCnt
                ' from its equipment and item code.
                sqlstr = "SELECT * FROM M_PLAN "
                sqlstr = sqlstr & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                sqlstr = sqlstr & "AND (APPLICATION_FLAG='A' OR APPLICATION_FLAG='M');"
                If impDeptCode <> "E" Then
                    sqlstr = Replace(sqlstr, "='E'", "<>'E'")
                End If
                Call setCommandObj(rsCntSh, rsSBSDB, sqlstr)
                rsTmpSh = setDataReader(rsCntSh)
                Do While rsTmpSh.Read
                    Dim tmpEQCode As String = rsTmpSh("EQUIP_CODE")
                    Dim tmpITCode As String = rsTmpSh("ITEM_CODE")
                    ' errDate starts as Nothing for every row and is not read after RecalcPlanCnt
                    ' returns.
                    Dim errDate As Object = Nothing
                    Call RecalcPlanCnt(rsSBSDB, tmpEQCode, tmpITCode, errDate, "")
                Loop
                Call closeDataReader(rsTmpSh)
                Call closeDatabase(rsSBSDB)

                Call subDispose(rsCntSh)
                Call subDispose(rsSBSDB)


                ' impCnt is 0 only if no archive reached this point, which selects the "not found"
                ' message below.
                impCnt = impCnt + 1
' PROC_EXIT sits inside the loop, so the extracted .mdb is deleted after a successful import too.
' Only the FILE_EXT branches jump here directly.
PROC_EXIT:
                If System.IO.File.Exists(LastPath & "\" & selFileName) Then System.IO.File.Delete(LastPath & "\" & selFileName)
            Next i

            ' After the loop, the remaining connections are closed and LoadCustomData runs. The
            ' progress dialog is then closed, and the message depends on impCnt: 0 reports that no
            ' data was found, and any other count reports success.
            Call closeDatabase(rsSBSDB)
            Call closeDatabase(rsCmp)
            Call LoadCustomData()
            dlgProgress.Close()
            Cursor.Current = Cursors.Default
            If impCnt = 0 Then
                glbMSG = setIfLangText("Import data was not found.", "インポートデータが見付かりません。")
            Else
                glbMSG = setIfLangText("Data import has been completed.", "インポートは正常に終了しました。")
            End If
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, CType(-1, MessageBoxDefaultButton))
            ' The temp folder is emptied again. The extracted attachment folders were already
            ' removed after copying.
            Call subDeleteFile(LastPath, "*.*")
            log.DebugFormat("[TRACE] Return {0} : {1}", 3, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Catch ex As Exception
            ' sqlstr is logged with the exception. Console and WriteTraceLog receive the full
            ' exception text.
            log.ErrorFormat("[MESSAGE] An exception occurred and the transaction was rolled back.")
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            ' sqlstr still holds the last statement built, which points to the step that failed.
            log.ErrorFormat("[MESSAGE] SQL :{0}", sqlstr)
            log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
            Console.WriteLine("mdlMenuTab (Import_SBS) : " & ex.ToString())
            Call WriteTraceLog("mdlMenuTab (Import_SBS) : ", ex)

            'Rollback
            Try
                ' trn is Nothing when the failure came before the transaction began, and it is
                ' already completed when the failure came after the commit. Either way Rollback
                ' throws, and that exception is logged and swallowed here.
                trn.Rollback()
            Catch exEx As Exception
                log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
                log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", exEx.Message)
                log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", exEx.StackTrace)
            End Try

            ' Here the NG status is registered after the rollback attempt. This also covers the
            ' automatic case where registering the OK status failed.
            If glbAutoImpFlg Then
                Call RegistImportResult(CODE_NO, DataStatus.STS_NG_IMPORT_SBS)
            End If
            Cursor.Current = Cursors.Default
            glbMSG = setIfLangText("Data import was abnormal.", "インポートは異常終了しました。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, CType(-1, MessageBoxDefaultButton))
            GoTo PROC_EXIT2
        End Try
        ' Exit Sub keeps the successful path from falling into the labels below.
        Exit Sub

' Every failure path ends here: the connections are closed, the progress dialog is closed and the
' temp folder is emptied.
PROC_EXIT2:
        ' rsSBSDB and rsCmp may still be Nothing here, for example after a failed extraction,
        ' because no connection was opened before the jump.
        Call closeDatabase(rsSBSDB)
        Call closeDatabase(rsCmp)

        dlgProgress.Close()

        Call subDeleteFile(LastPath, "*.*")
        log.DebugFormat("[TRACE] Return {0} : {1}", 4, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Exit Sub

' Extraction failed.
PROC_EXIT3:
        ' PROC_EXIT3, PROC_EXIT4 and PROC_EXIT5 follow the same pattern: register NG in automatic
        ' mode, reset the cursor, show their own message, then jump to PROC_EXIT2 for cleanup.
        If glbAutoImpFlg Then
            Call RegistImportResult(CODE_NO, DataStatus.STS_NG_IMPORT_SBS)
        End If
        Cursor.Current = Cursors.Default
        glbMSG = setIfLangText("Data import was abnormal.", "インポートは異常終了しました。")
        log.WarnFormat("[MESSAGE] {0}", glbMSG)
        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, CType(-1, MessageBoxDefaultButton))
        GoTo PROC_EXIT2

' Wrong file content: missing .mdb, failed export check, or a missing table.
PROC_EXIT4:
        ' The incorrect-file message here covers a failed chkExportInfo and a missing required
        ' table.
        If glbAutoImpFlg Then
            Call RegistImportResult(CODE_NO, DataStatus.STS_NG_IMPORT_SBS)
        End If
        Cursor.Current = Cursors.Default
        glbMSG = setIfLangText("The file is not correct. Please select the file where correct data is included.", "このファイルは正しい受信用ファイルではありません。正しいファイルを選択してください｡ ")
        log.WarnFormat("[MESSAGE] {0}", glbMSG)
        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, CType(-1, MessageBoxDefaultButton))
        GoTo PROC_EXIT2

' Department mismatch, or no rows in M_PERIOD.
PROC_EXIT5:
        ' This path is reached only from the M_PERIOD department check, with rsCmp already closed.
        If glbAutoImpFlg Then
            Call RegistImportResult(CODE_NO, DataStatus.STS_NG_IMPORT_SBS)
        End If
        Cursor.Current = Cursors.Default
        glbMSG = setIfLangText("DeptCode is not correct. Please select appropriate DeptCode in the system" & vbCrLf & "or select the file where correct DeptCode is included.", "選択されている所掌区分と受信用ファイルの所掌区分が合っていません。" & vbCrLf & "正しい所掌区分を選択してください。")
        log.WarnFormat("[MESSAGE] {0}", glbMSG)
        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, CType(-1, MessageBoxDefaultButton))
        GoTo PROC_EXIT2
    End Sub

End Module
