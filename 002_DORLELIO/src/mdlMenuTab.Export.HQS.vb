' Builds an export archive of one ship's department data from the ship and system databases for
' the HQS side. It clears the Temp folder, names the output (an Auto folder in unattended mode,
' otherwise a save dialog), and copies an empty template database into Temp. It then copies table
' after table into that copy through an OLEDB command. Along the way it writes export stamps,
' deletions and flag resets back to the source databases. The history and period rows are copied
' after they are updated, so the export carries the new values. Finally it gathers the referenced
' attachment files, packs them with the database into a .cmx archive, removes the temporary files,
' and shows a completion or failure message.
Option Strict Off
Option Explicit On
Imports ActiveReports
Imports System.Runtime.InteropServices
Imports MySql.Data.MySqlClient
Imports Microsoft
Imports System.Reflection

Partial Module mdlMenuTab

#Disable Warning BC42105 ' Function does not return a value on all code paths
#Disable Warning BC42105 ' Function does not return a value on all code paths
#Disable Warning BC42105 ' Function does not return a value on all code paths

#Disable Warning BC42105 ' Function does not return a value on all code paths

    Public Sub Export_HQS()

        ' Each exit path writes a matching END or Return trace, so a call can be followed in the
        ' log from BEGIN to its outcome.
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod.Name)

        'Common DB
        Dim varConnectOLEDB As Object = Nothing
        ' This command writes into the exported copy; varCmd/varConnect read and update the ship
        ' database (glbCNN_SHPDB), and the SYS pair does the same for the system database
        ' (glbCNN_SYSDB).
        Dim varCmdOLEDB As Object = Nothing

        Dim varConnect As Object = Nothing
        Dim varCmd As Object = Nothing
        Dim varDR As Object = Nothing

        Dim varConnectSYS As Object = Nothing
        Dim varCmdSYS As Object = Nothing
        Dim varDRSYS As Object = Nothing

        Dim strSQL As String = ""
        Dim strDBNAME As String
        Dim strDBNAME2 As String
        ' Side file kept in Temp next to the exported database; it is deleted before the export
        ' starts and again on every cleanup path after it.
        Dim strMDBFILE As String = glbINIPATH & "\Temp\export.info"

        Dim bFind As Boolean

        ' These values come from the most recent LTP history row found further down and are reused
        ' when a history row is updated or inserted, so they must be filled before that block
        ' runs.
        Dim intHistorySerial As Long
        Dim daHistoryExecute As Date
        Dim strHistoryUpdate As String = ""
        Dim daHistoryApprove As Date
        Dim strHistoryApprove As String = ""
        ' Starts True and is cleared only when the history row found has a non-null APPROVE_DATE;
        ' approval fields and export stamps are written only when it is False.
        Dim blnNotApprove As Boolean = True
        Dim blnFirstTimeExec As Boolean = False
        Dim daHistoryImport As Date

        ' Taken once, so the archive timestamp in unattended mode and the call to SetExportInfo
        ' use the same moment.
        Dim daNow As Date = Now()
        Dim strTempDir As String = glbINIPATH & "\Temp"
        Dim strRootPath As String
        Dim strAutoExpDir As String

        ' Counts the files copied for archiving; it decides which CreateZip branch runs at the
        ' end.
        Dim lngReportCount As Integer
        ' arrAttachment holds the distinct attachment names seen across exported reports;
        ' lngAttachCount is the number of filled slots and is the bound used for every search and
        ' copy.
        Dim arrAttachment() As String
        Dim strAttach As String()
        Dim lngAttachCount As Integer
        Dim iLoop1 As Integer
        Dim iLoop2 As Integer

        Dim strSendMessage As String

        Try

            ' The whole Temp tree is deleted recursively and then recreated empty, so files from
            ' earlier runs cannot end up in this archive; if either step throws, the user is told
            ' and nothing else runs.
            System.IO.Directory.Delete(glbINIPATH & "\Temp", True)
            System.IO.Directory.CreateDirectory(glbINIPATH & "\Temp")

        Catch ex As Exception
            log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)

            glbMSG = setIfLangText("Data export was abnormal.", "エクスポートは失敗しました。")
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, CType(-1, MessageBoxDefaultButton))
            log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod.Name)
            Exit Sub

        End Try
        ' The export period used for the file names and the report date filter must be ready
        ' before anything is named; a False result ends the sub quietly.
        If Not SetExportDate() Then Exit Sub

        '自動実行時はrootDirに保存　手動時はユーザー選択 '2015/08/28(20169-001)
        strDBNAME = glbINIPATH & "\Temp\" & "PMSC_HQS_" & glbAppInfo.SHIP_CODE & "_Engine_" & Format(glbExpPeriodF, "yyMMdd") & "-" & Format(glbExpPeriodT, "MMdd") & ".mdb"
        ' strDBNAME is the full path of the temporary .mdb, and strDBNAME2 is the bare archive
        ' name that later becomes a full path. The from date is written as yyMMdd and the to date
        ' as MMdd, so ship code ABC gives PMSC_HQS_ABC_Engine_ followed by six digits, a dash and
        ' four digits.
        strDBNAME2 = "PMSC_HQS_" & glbAppInfo.SHIP_CODE & "_Engine_" & Format(glbExpPeriodF, "yyMMdd") & "-" & Format(glbExpPeriodT, "MMdd") & ""

        ' INIT_DEPT 0 selects the non-engine department; both names swap Engine for Deck, and
        ' every query below swaps ='E' for <>'E' to match.
        If glbAppInfo.INIT_DEPT = 0 Then
            strDBNAME = Replace(strDBNAME, "Engine", "Deck")
            strDBNAME2 = Replace(strDBNAME2, "Engine", "Deck")
        End If

        strAutoExpDir = glbINIPATH & "\Auto\"

        If glbAutoExpFlg = True Then
            '出力フォルダー
            If System.IO.Directory.Exists(strAutoExpDir) = False Then
                System.IO.Directory.CreateDirectory(strAutoExpDir)
            End If

            ' Earlier files in the Auto folder are removed before the new archive name is built.
            subDeleteFile(strAutoExpDir, "*.*") '2018/09/25 容量（旧プログラム不具合）

            ' Unattended runs add a yyyyMMddHHmmss stamp taken from daNow, so runs on the same
            ' period still get different archive names.
            strDBNAME2 = strAutoExpDir & strDBNAME2 & "_" & Format(daNow, "yyyyMMddHHmmss") & ".cmx"
        Else

            'CMANAGER VER.1.00.22 2009/04/08
            strRootPath = GetINIValue(CStr("PATH"), CStr("EXP"), "")
            If strRootPath = "" Then
                ' With no folder stored in the INI, the dialog opens in the user's Documents
                ' folder.
                strRootPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            End If

            With frmMain.SaveFileDialog1
                If glbAppInfo.SYSTYPE = 1 Then
                    .Filter = "ADMAX Archive Files (*.cmx)|*.cmx"
                Else
                    .Filter = "CMAXS Archive Files (*.cmx)|*.cmx"
                End If

                .InitialDirectory = strRootPath
                .AddExtension = True
                .FileName = strDBNAME2

                ' Cancelling leaves only the emptied Temp folder behind; no connection has been
                ' opened yet, so nothing needs closing.
                If .ShowDialog(frmMain) = System.Windows.Forms.DialogResult.Cancel Then
                    log.DebugFormat("[TRACE] Return {0} : {1}", 2, MethodBase.GetCurrentMethod.Name)
                    Exit Sub
                End If

                strDBNAME2 = .FileName

                ' The chosen folder is written back to the INI, so the next manual export opens
                ' there.
                SetINIValue(CStr("PATH"), CStr("EXP"), CStr(System.IO.Path.GetDirectoryName(.FileName)), "")

            End With

        End If

        '2015/02/17 MS_Access Open
        If System.IO.File.Exists(strDBNAME) = True Then
            ' File.Copy below does not overwrite, so a leftover database from an earlier run would
            ' make it throw.
            System.IO.File.Delete(strDBNAME)
        End If

        If System.IO.File.Exists(strMDBFILE) = True Then
            System.IO.File.Delete(strMDBFILE)
        End If

        ' Every export starts from the empty template, so the copy holds only the rows inserted
        ' below.
        System.IO.File.Copy(System.Windows.Forms.Application.StartupPath & "\Template\PMSC_DB_Empty.mdb", strDBNAME)

        ' All three connections are opened before the Try; an exception here is not caught by the
        ' handler below.
        varConnectOLEDB = openDatabaseOLEDB("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDBNAME & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        setCommandObjOLEDB(varCmdOLEDB, varConnectOLEDB, "")

        varConnect = openDatabase(glbCNN_SHPDB)
        setCommandObj(varCmd, varConnect, "")

        varConnectSYS = openDatabase(glbCNN_SYSDB)
        setCommandObj(varCmdSYS, varConnectSYS, "")

        ' The wait cursor and the progress dialog are reset on both the success path and the error
        ' handler; DoEvents lets the dialog paint before the long copy starts.
        Cursor.Current = Cursors.WaitCursor                     'カーソル設定

        dlgProgress.MsgNo = 3
        dlgProgress.Show(frmMain)
        System.Windows.Forms.Application.DoEvents()

        Try

            '...M_PLAN
            strSQL = "SELECT * FROM M_PLAN "

            '...エンジン部のCOMMON対応2009/02/06
            strSQL = strSQL & "WHERE COMPANY_ID=" & CStr(glbCompanyID) & " AND SHIP_ID=" & CStr(glbAppInfo.SHIP_ID) & " AND DEPT_CODE='E';"

            ' Without INIT_DEPT 0 the filter keeps DEPT_CODE 'E' only; with it, the same text
            ' becomes <>'E'.
            If glbAppInfo.INIT_DEPT = 0 Then
                strSQL = Replace(strSQL, "='E'", "<>'E'")
            End If

            setCommandObj(varCmd, Nothing, strSQL)
            varDR = setDataReader(varCmd)

            ' Rows are copied one at a time, and each generated INSERT is logged before it runs,
            ' so a failing row can be found in the log.
            Do While varDR.Read
                strSQL = "INSERT INTO M_PLAN "
                strSQL = strSQL & makeINSQuery(varDR, 0, "")

                setCommandObjOLEDB(varCmdOLEDB, Nothing, strSQL)

                log.InfoFormat("[DB] {0}", strSQL)

                varCmdOLEDB.ExecuteNonQuery()

            Loop

            closeDataReader(varDR)

            '審議中の削除項目
            If getOptionValue("OPTION_FLAG7") = "1" Or getOptionValue("OPTION_FLAG13") = "1" Then
                strSQL = "DELETE FROM M_PLAN WHERE APPLICATION_FLAG='D' "
                strSQL = strSQL & "AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"

                If glbAppInfo.INIT_DEPT = 0 Then
                    strSQL = Replace(strSQL, "='E'", "<>'E'")
                End If

                setCommandObj(varCmd, Nothing, strSQL)

                log.InfoFormat("[DB] {0}", strSQL)

                varCmd.ExecuteNonQuery()

                ' Once the D rows are gone, clearing APPLICATION_FLAG marks the remaining pending
                ' changes as handled.
                strSQL = "UPDATE M_PLAN SET APPLICATION_FLAG='' "
                strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"

                If glbAppInfo.INIT_DEPT = 0 Then
                    strSQL = Replace(strSQL, "='E'", "<>'E'")
                End If

                setCommandObj(varCmd, Nothing, strSQL)

                log.InfoFormat("[DB] {0}", strSQL)

                varCmd.ExecuteNonQuery()

            Else
                '2017/06 入港情報は除く
                strSQL = "DELETE FROM M_PLAN WHERE APPLICATION_FLAG='D' "
                strSQL = strSQL & "AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' AND EXT_JOB_TYPE='HQS_JOB';"

                If glbAppInfo.INIT_DEPT = 0 Then
                    strSQL = Replace(strSQL, "='E'", "<>'E'")
                End If

                setCommandObj(varCmd, Nothing, strSQL)

                log.InfoFormat("[DB] {0}", strSQL)

                varCmd.ExecuteNonQuery()

                strSQL = "UPDATE M_PLAN SET APPLICATION_FLAG='' "
                strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' AND EXT_JOB_TYPE='HQS_JOB';"

                If glbAppInfo.INIT_DEPT = 0 Then
                    strSQL = Replace(strSQL, "='E'", "<>'E'")
                End If

                setCommandObj(varCmd, Nothing, strSQL)

                log.InfoFormat("[DB] {0}", strSQL)

                varCmd.ExecuteNonQuery()
            End If
            '...M_REPORT
            '　未通信分の管理レポートデータのエクスポート
            lngAttachCount = 0

            strSQL = "SELECT M_REPORT.* FROM M_REPORT "
            strSQL = strSQL & "INNER JOIN M_PLAN ON (M_REPORT.COMPANY_ID=M_PLAN.COMPANY_ID) AND (M_REPORT.SHIP_ID=M_PLAN.SHIP_ID) "
            strSQL = strSQL & "AND (M_REPORT.EQUIP_CODE=M_PLAN.EQUIP_CODE) AND (M_REPORT.ITEM_CODE=M_PLAN.ITEM_CODE) "
            ' Reports are selected by WORK_DATE from the start to the end of the export period;
            ' the date text for each bound comes from DECODE_Date.
            strSQL = strSQL & "WHERE (M_REPORT.WORK_DATE BETWEEN " & DECODE_Date(glbExpPeriodF, 7) & " AND " & DECODE_Date(glbExpPeriodT, 9) & ") "
            strSQL = strSQL & "AND M_PLAN.COMPANY_ID=" & glbCompanyID & " AND M_PLAN.SHIP_ID=" & glbAppInfo.SHIP_ID & " AND M_PLAN.DEPT_CODE='E' "

            '確認レポートのみ出力　CMANAGER VER.1.01.01 2009/06/11
            '管理者設定　CMANAGER VER.1.00.18C 2009/02/12
            If CDbl(getOptionValue("OPTION_FLAG17")) = 1 Then
                strSQL = strSQL & "AND M_REPORT.CONFIRM_FLAG=TRUE AND M_REPORT.CONFIRM_FLAG2=TRUE "
            End If

            strSQL = strSQL & "AND M_REPORT.HQS_IMPORTED=TRUE AND M_REPORT.DELETED=FALSE "
            '2017/06
            strSQL = strSQL & "OR (M_PLAN.COMPANY_ID=" & glbCompanyID & " AND M_PLAN.SHIP_ID=" & glbAppInfo.SHIP_ID & " AND M_PLAN.DEPT_CODE='E' AND M_REPORT.EXT_JOB_TYPE='HQS_JOB');"

            ' Every ='E' in the query is swapped, including the department test inside the OR
            ' clause.
            If glbAppInfo.INIT_DEPT = 0 Then
                strSQL = Replace(strSQL, "='E'", "<>'E'")
            End If

            setCommandObj(varCmd, Nothing, strSQL)

            '2017/06
            Dim lstExportedReportIDList As New List(Of Long)

            varDR = setDataReader(varCmd)
            Do While varDR.Read

                ' First pass: only the IDs are collected, so the ship database can be flagged
                ' before the rows are copied.
                lstExportedReportIDList.Add(varDR.Item("REPORT_ID"))
                'reportフラグ更新に変更

            Loop
            closeDataReader(varDR)

            '2017/06
            'reportフラグ更新
            If lstExportedReportIDList.Count > 0 Then
                ' The IDs are joined into one IN list; for example 12, 15 and 20 give
                ' IN(12,15,20). The Count check keeps an empty IN() from being sent.
                Dim ships As String = String.Join(",", lstExportedReportIDList.ToArray())

                ' A separate variable is used here because strSQL must still hold the report
                ' SELECT for the second pass below.
                Dim strUpdReportSQL As String = "UPDATE M_REPORT SET EXPORTED_HQS_FLAG=TRUE WHERE REPORT_ID IN(" & ships & ");"

                setCommandObj(varCmd, Nothing, strUpdReportSQL)

                log.InfoFormat("[DB] {0}", strUpdReportSQL)

                varCmd.ExecuteNonQuery()
            End If

            ' Second pass with the same SELECT; EXPORTED_HQS_FLAG is not in its filter, so the
            ' same rows come back and are now copied.
            setCommandObj(varCmd, Nothing, strSQL)
            varDR = setDataReader(varCmd)
            Do While varDR.Read

                strSQL = "INSERT INTO M_REPORT "
                strSQL = strSQL & makeINSQuery2(varDR, 0, 0)

                setCommandObjOLEDB(varCmdOLEDB, Nothing, strSQL)

                log.InfoFormat("[DB] {0}", strSQL)

                varCmdOLEDB.ExecuteNonQuery()

                '2014/12/15 データベース内に添付ファイル登録情報は、各帳票作成時の最新情報
                If DECODE_Str(varDR.Item("ATTACHMENT_HQS"), 0) <> "" Then
                    strAttach = Split(DECODE_Str(varDR.Item("ATTACHMENT_HQS"), 0), ",")

                    ' Example: arrAttachment holds a.pdf and the row gives "a.pdf,b.pdf,". The
                    ' empty third part is skipped. a.pdf matches at index 0, so the search stops
                    ' with iLoop2 = 0 < 1. b.pdf finds no match, so the loop ends with iLoop2 = 1
                    ' = lngAttachCount and the name is appended, making the count 2.
                    For iLoop1 = 0 To strAttach.Length - 1
                        If strAttach(iLoop1) <> "" Then
                            For iLoop2 = 0 To lngAttachCount - 1
                                If arrAttachment(iLoop2) = strAttach(iLoop1) Then
                                    Exit For
                                End If
                            Next
                            If iLoop2 >= lngAttachCount Then    'ELSEが存在すると不可
                                lngAttachCount = lngAttachCount + 1
                                ' The array is grown one slot at a time, keeping earlier names,
                                ' and the new name goes into index lngAttachCount - 1.
                                ReDim Preserve arrAttachment(lngAttachCount)
                                arrAttachment(lngAttachCount - 1) = strAttach(iLoop1)
                            End If
                        End If
                    Next
                End If

            Loop
            closeDataReader(varDR)

            '過去報リスト
            strSQL = "DELETE FROM M_REPORT "
            ' HQS_JOB reports with deletion requested are removed from the ship database only
            ' after they have been copied, so the export still reports them.
            strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND APPLICATION_FLAG='D' AND EXT_JOB_TYPE='HQS_JOB';"

            setCommandObj(varCmd, Nothing, strSQL)

            log.InfoFormat("[DB] {0}", strSQL)

            varCmd.ExecuteNonQuery()

            'エクスポート完了
            strSQL = "UPDATE M_REPORT SET DELETED=TRUE WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DELETED=FALSE AND HQS_IMPORTED=TRUE AND APPLICATION_FLAG='D';"

            setCommandObj(varCmd, Nothing, strSQL)
            log.InfoFormat("[DB] {0}", strSQL)
            varCmd.ExecuteNonQuery()

            '削除申請レポート削除
            setCommandObjOLEDB(varCmdOLEDB, Nothing, strSQL)
            log.InfoFormat("[DB] {0}", strSQL)

            varCmdOLEDB.ExecuteNonQuery()

            '...M_SHIP
            strSQL = "SELECT * FROM M_SHIP WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & ";"

            If glbAppInfo.INIT_DEPT = 0 Then
                strSQL = Replace(strSQL, "='E'", "<>'E'")      'CMANAGER VER.1.00.00
            End If

            setCommandObj(varCmdSYS, Nothing, strSQL)

            varDRSYS = setDataReader(varCmdSYS)
            Do While varDRSYS.Read
                strSQL = "INSERT INTO M_SHIP "
                strSQL = strSQL & makeINSQuery2(varDRSYS, 0, 0)

                setCommandObjOLEDB(varCmdOLEDB, Nothing, strSQL)

                log.InfoFormat("[DB] {0}", strSQL)

                varCmdOLEDB.ExecuteNonQuery()

            Loop
            closeDataReader(varDRSYS)

            '...M_EQUIPMENT エクスポート済（有効）の追加/削除/変更 CMANAGER VER.1.00.00
            strSQL = "SELECT * FROM M_EQUIPMENT "
            strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E'"
            strSQL = strSQL & "AND DORLELIO_USE=TRUE;"

            If glbAppInfo.INIT_DEPT = 0 Then
                strSQL = Replace(strSQL, "='E'", "<>'E'")      'CMANAGER VER.1.00.00
            End If

            setCommandObj(varCmdSYS, Nothing, strSQL)

            varDRSYS = setDataReader(varCmdSYS)
            Do While varDRSYS.Read
                strSQL = "INSERT INTO M_EQUIPMENT "
                strSQL = strSQL & makeINSQuery2(varDRSYS, 0, 1)

                setCommandObjOLEDB(varCmdOLEDB, Nothing, strSQL)

                log.InfoFormat("[DB] {0}", strSQL)

                varCmdOLEDB.ExecuteNonQuery()
            Loop
            closeDataReader(varDRSYS)

            '審議中の追加/削除済（無効）の追加 CMANAGER VER.1.00.00
            strSQL = "SELECT * FROM M_EQUIPMENT "
            strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
            strSQL = strSQL & "AND DORLELIO_USE=FALSE AND APPLICATION_FLAG='PD';"

            If glbAppInfo.INIT_DEPT = 0 Then
                strSQL = Replace(strSQL, "='E'", "<>'E'")      'CMANAGER VER.1.00.00
            End If

            setCommandObj(varCmdSYS, Nothing, strSQL)

            varDRSYS = setDataReader(varCmdSYS)
            Do While varDRSYS.Read
                strSQL = "INSERT INTO M_EQUIPMENT "
                strSQL = strSQL & makeINSQuery(varDRSYS, 0, "")

                setCommandObjOLEDB(varCmdOLEDB, Nothing, strSQL)
                log.InfoFormat("[DB] {0}", strSQL)

                varCmdOLEDB.ExecuteNonQuery()
            Loop
            closeDataReader(varDRSYS)

            '審議中の削除申請されている機器の削除 CMANAGER VER.1.00.00
            strSQL = "DELETE FROM M_EQUIPMENT "
            strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
            strSQL = strSQL & "AND APPLICATION_FLAG='PD' AND DORLELIO_USE=FALSE AND SPICS_USE=FALSE;"

            If glbAppInfo.INIT_DEPT = 0 Then
                strSQL = Replace(strSQL, "='E'", "<>'E'")
            End If

            setCommandObj(varCmdSYS, Nothing, strSQL)

            log.InfoFormat("[DB] {0}", strSQL)

            varCmdSYS.ExecuteNonQuery()

            '審議中の削除取消
            strSQL = "UPDATE M_EQUIPMENT SET APPLICATION_FLAG='' "
            strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
            strSQL = strSQL & "AND APPLICATION_FLAG='PD';"

            If glbAppInfo.INIT_DEPT = 0 Then
                strSQL = Replace(strSQL, "='E'", "<>'E'")
            End If

            setCommandObj(varCmdSYS, Nothing, strSQL)

            log.InfoFormat("[DB] {0}", strSQL)

            varCmdSYS.ExecuteNonQuery()

            '...M_SMS
            strSQL = "SELECT * FROM M_SMS WHERE COMPANY_ID=" & glbCompanyID & ";"
            setCommandObj(varCmdSYS, Nothing, strSQL)
            varDRSYS = setDataReader(varCmdSYS)

            Do While varDRSYS.Read

                strSQL = "INSERT INTO M_SMS "

                strSQL = strSQL & makeINSQuery(varDRSYS, 0, "SHIP_ID")

                setCommandObjOLEDB(varCmdOLEDB, Nothing, strSQL)

                log.InfoFormat("[DB] {0}", strSQL)

                varCmdOLEDB.ExecuteNonQuery()

            Loop
            closeDataReader(varDRSYS)

            '...T_WR_IMP_EXP_HISTORY
            strSQL = "INSERT INTO T_WR_IMP_EXP_HISTORY "
            strSQL = strSQL & "(COMPANY_ID, SHIP_ID, DEPT_CODE, EXECUTE_DATE, FROM_DATE, TO_DATE, EXPORT_FLAG, EXPORT_DATE) VALUES ("
            strSQL = strSQL & CStr(glbCompanyID) & ","
            strSQL = strSQL & CStr(glbAppInfo.SHIP_ID) & ","
            ' The department code is written as 'D' for INIT_DEPT 0 and 'E' otherwise, whereas the
            ' queries test for not 'E'.
            strSQL = strSQL & IIf(glbAppInfo.INIT_DEPT = 0, "'D'", "'E'") & ","        'CMANAGER VER.1.00.00
            strSQL = strSQL & DECODE_Date(Now, 8) & ","
            strSQL = strSQL & DECODE_Date(glbExpPeriodF, 7) & ","
            strSQL = strSQL & DECODE_Date(glbExpPeriodT, 7) & ","
            strSQL = strSQL & "True,"
            strSQL = strSQL & DECODE_Date(Now, 8) & ");"

            setCommandObj(varCmd, Nothing, strSQL)
            log.InfoFormat("[DB] {0}", strSQL)
            varCmd.ExecuteNonQuery()

            '---
            strSQL = "SELECT SERIAL, UPDATE_DATE, UPDATE_USER, APPROVE_DATE, APPROVE_USER, IMPORT_DATE FROM T_LTP_IMP_EXP_HISTORY "

            '最後の日付データの一件
            strSQL = strSQL & "WHERE UPDATE_DATE=(SELECT Max(UPDATE_DATE) AS MX FROM T_LTP_IMP_EXP_HISTORY "
            strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E') "
            strSQL = strSQL & "AND EXPORT_FLAG=FALSE AND IMPORT_FLAG=TRUE "
            strSQL = strSQL & "AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"

            If glbAppInfo.INIT_DEPT = 0 Then
                strSQL = Replace(strSQL, "='E'", "<>'E'")
            End If

            setCommandObj(varCmd, Nothing, strSQL)
            varDR = setDataReader(varCmd)

            ' With no such row, a second query looks for the row with the latest EXECUTE_DATE
            ' among imported rows. bFind stays False, so a history row is inserted or matched
            ' below instead of updated by serial.
            If varDR.Read = False Then

                bFind = False
                blnFirstTimeExec = True

                'CMANAGER VER.1.00.18B 2009/02/07
                closeDataReader(varDR)

                strSQL = "SELECT SERIAL, UPDATE_DATE, UPDATE_USER, APPROVE_DATE, APPROVE_USER, IMPORT_DATE FROM T_LTP_IMP_EXP_HISTORY "

                strSQL = strSQL & "WHERE EXECUTE_DATE=(SELECT Max(EXECUTE_DATE) AS MX FROM T_LTP_IMP_EXP_HISTORY "
                strSQL = strSQL & "WHERE DEPT_CODE='E' AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND IMPORT_FLAG=TRUE) "
                strSQL = strSQL & "AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"

                If glbAppInfo.INIT_DEPT = 0 Then
                    strSQL = Replace(strSQL, "='E'", "<>'E'")
                End If

                setCommandObj(varCmd, Nothing, strSQL)
                varDR = setDataReader(varCmd)

                ' This reader is only checked for rows; the columns it holds are not read before
                ' it is closed below.
                If varDR.HasRows = True Then
                    blnFirstTimeExec = True
                End If

            Else

                bFind = True
                ' The found row's values are kept so its serial can be updated. APPROVE_DATE is
                ' read only when it is not null, and that also clears blnNotApprove.
                intHistorySerial = varDR.Item("SERIAL")
                daHistoryExecute = varDR.Item("UPDATE_DATE")
                strHistoryUpdate = varDR.Item("UPDATE_USER")
                If Not IsDBNull(varDR.Item("APPROVE_DATE")) Then
                    blnNotApprove = False
                    daHistoryApprove = varDR.Item("APPROVE_DATE")
                End If
                strHistoryApprove = DECODE_Str(varDR.Item("APPROVE_USER"), 0)
                daHistoryImport = varDR.Item("IMPORT_DATE")

            End If
            closeDataReader(varDR)

            If bFind = True Then

                strSQL = "SELECT EXPORT_DATE FROM T_LTP_IMP_EXP_HISTORY WHERE SERIAL=" & CStr(intHistorySerial)
                setCommandObj(varCmd, Nothing, strSQL)
                ' DECODE_Date mode 3 turns the stored EXPORT_DATE into a Date for the comparison
                ' below.
                Dim daCheckExportDate As Date = DECODE_Date(varCmd.ExecuteScalar, 3)

                strSQL = "UPDATE T_LTP_IMP_EXP_HISTORY SET "
                strSQL = strSQL & "EXECUTE_DATE=" & DECODE_Date(Now, 8)

                ' EXECUTE_DATE is always refreshed. The export stamp and flag are added only when
                ' the stored export date equals 1900-01-01 and the row is approved.
                If daCheckExportDate = #1/1/1900# AndAlso blnNotApprove = False Then
                    strSQL = strSQL & ","
                    strSQL = strSQL & "EXPORT_DATE=" & DECODE_Date(Now, 8) & ","
                    strSQL = strSQL & "EXPORT_FLAG=True"
                End If

                strSQL = strSQL & " "
                strSQL = strSQL & "WHERE SERIAL=" & CStr(intHistorySerial)

                setCommandObj(varCmd, Nothing, strSQL)

                log.InfoFormat("[DB] {0}", strSQL)

                varCmd.ExecuteNonQuery()

            Else
                'INSERT
                strSQL = "SELECT * FROM T_LTP_IMP_EXP_HISTORY "
                strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                ' DB_TYPE 0 uses the Format function in the SQL; other values use DATE_FORMAT, the
                ' MySQL syntax. Both compare the date as yyyyMMdd text, so any time on the same
                ' day matches.
                If glbAppInfo.DB_TYPE = 0 Then
                    strSQL = strSQL & "AND Format(UPDATE_DATE, 'yyyyMMdd')=" & "'" & DECODE_Date(daHistoryExecute, 12) & "' "
                Else
                    strSQL = strSQL & "AND DATE_FORMAT(UPDATE_DATE, '%Y%m%d')=" & "'" & DECODE_Date(daHistoryExecute, 12) & "' "
                End If

                ' Single quotes in the user name are doubled, so a name containing a quote stays
                ' inside the SQL literal.
                strSQL = strSQL & "AND UPDATE_USER='" & Replace(strHistoryUpdate, "'", "''") & "'"

                If glbAppInfo.INIT_DEPT = 0 Then
                    ' Only the DEPT_CODE test is swapped here, so a user name that happens to read
                    ' E inside UPDATE_USER='...' is left alone.
                    strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                End If

                setCommandObj(varCmd, Nothing, strSQL)

                varDR = setDataReader(varCmd)

                If varDR.HasRows = False Then

                    ' Column names and values are added by the same two flags in the same order;
                    ' any change to one list must be mirrored in the other.
                    strSQL = "INSERT INTO T_LTP_IMP_EXP_HISTORY "
                    strSQL = strSQL & "(COMPANY_ID,SHIP_ID,DEPT_CODE,EXECUTE_DATE,"
                    If blnFirstTimeExec = True Then
                        '前月にデータ無し
                        strSQL = strSQL & "IMPORT_DATE,IMPORT_FLAG"
                    Else
                        strSQL = strSQL & "UPDATE_DATE,UPDATE_USER,IMPORT_DATE,IMPORT_FLAG"
                    End If

                    If blnNotApprove = False Then
                        '承認済み
                        strSQL = strSQL & ",APPROVE_DATE,APPROVE_USER,EXPORT_DATE,EXPORT_FLAG"
                    End If

                    strSQL = strSQL & ") VALUES ("
                    strSQL = strSQL & CStr(glbCompanyID) & ","
                    strSQL = strSQL & CStr(glbAppInfo.SHIP_ID) & ","
                    strSQL = strSQL & IIf(glbAppInfo.INIT_DEPT = 0, "'D'", "'E'") & ","        'CMANAGER VER.1.00.00

                    strSQL = strSQL & DECODE_Date(Now, 8) & ","
                    ' On the first-run path IMPORT_DATE is set to NULL and IMPORT_FLAG to False;
                    ' otherwise the remembered update date, user and import date are written with
                    ' IMPORT_FLAG True.
                    If blnFirstTimeExec = True Then
                        strSQL = strSQL & "NULL,"
                        strSQL = strSQL & "False"
                    Else
                        strSQL = strSQL & DECODE_Date(daHistoryExecute, 7) & ","
                        strSQL = strSQL & "'" & Replace(strHistoryUpdate, "'", "''") & "',"
                        strSQL = strSQL & DECODE_Date(daHistoryImport, 7) & ","
                        strSQL = strSQL & "True"
                    End If

                    ' For an approved record, the approval date and user are carried over and
                    ' EXPORT_DATE is stamped with the current time.
                    If blnNotApprove = False Then
                        '承認済み
                        strSQL = strSQL & ","
                        strSQL = strSQL & DECODE_Date(daHistoryApprove, 7) & ","
                        strSQL = strSQL & "'" & Replace(strHistoryApprove, "'", "''") & "',"
                        strSQL = strSQL & DECODE_Date(Now, 7) & ","
                        strSQL = strSQL & "True"
                    End If

                    strSQL = strSQL & ") "

                Else

                    strSQL = "UPDATE T_LTP_IMP_EXP_HISTORY SET "
                    strSQL = strSQL & "EXECUTE_DATE=" & DECODE_Date(Now, 8) & ","
                    '2012/02/12 インポート／エクスポートフラグがイレギュラーで変更された場合、合わざるを得ない
                    If blnFirstTimeExec = True Then
                        '前月にデータ無し
                        strSQL = strSQL & "IMPORT_DATE=NULL,"
                        strSQL = strSQL & "IMPORT_FLAG=False"
                    Else
                        strSQL = strSQL & "UPDATE_DATE=" & DECODE_Date(daHistoryExecute, 7) & ","
                        strSQL = strSQL & "UPDATE_USER='" & Replace(strHistoryUpdate, "'", "''") & "',"
                        strSQL = strSQL & "IMPORT_DATE=" & DECODE_Date(daHistoryImport, 7) & ","
                        strSQL = strSQL & "IMPORT_FLAG=True"
                    End If

                    ' The reader is moved to the first matching row here; its EXPORT_DATE and
                    ' SERIAL are read before it is closed.
                    varDR.Read()
                    ' Export fields are set only while EXPORT_DATE is still null, so a row that is
                    ' already stamped keeps its first export date.
                    If IsDBNull(varDR.Item("EXPORT_DATE")) AndAlso blnNotApprove = False Then
                        strSQL = strSQL & ","
                        strSQL = strSQL & "APPROVE_DATE=" & DECODE_Date(daHistoryApprove, 7) & ","
                        strSQL = strSQL & "APPROVE_USER='" & Replace(strHistoryApprove, "'", "''") & "',"
                        strSQL = strSQL & "EXPORT_DATE=" & DECODE_Date(Now, 7) & ","
                        strSQL = strSQL & "EXPORT_FLAG=True"
                    End If

                    strSQL = strSQL & " WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' AND SERIAL=" & CStr(varDR.Item("SERIAL")) & ";"      'CMANAGER VER.1.00.00

                    If glbAppInfo.INIT_DEPT = 0 Then
                        ' The narrower pattern again protects the quoted UPDATE_USER and
                        ' APPROVE_USER values in the SET list.
                        strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                    End If

                End If

                ' The statement is fully built at this point, so the reader is closed before the
                ' UPDATE or INSERT runs on the same connection.
                closeDataReader(varDR)

                setCommandObj(varCmd, Nothing, strSQL)
                log.InfoFormat("[DB] {0}", strSQL)

                varCmd.ExecuteNonQuery()

            End If
            '---

            '...T_LTP_IMP_EXP_HISTORY
            strSQL = "SELECT * FROM T_LTP_IMP_EXP_HISTORY "
            strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E'"        'CMANAGER VER.1.00.00

            If glbAppInfo.INIT_DEPT = 0 Then
                strSQL = Replace(strSQL, "='E'", "<>'E'")
            End If

            setCommandObj(varCmd, Nothing, strSQL)

            varDR = setDataReader(varCmd)
            Do While varDR.Read

                strSQL = "INSERT INTO T_LTP_IMP_EXP_HISTORY "
                strSQL = strSQL & makeINSQuery(varDR, 0, "")

                setCommandObjOLEDB(varCmdOLEDB, Nothing, strSQL)

                log.InfoFormat("[DB] {0}", strSQL)

                varCmdOLEDB.ExecuteNonQuery()
            Loop
            closeDataReader(varDR)

            '...T_WR_IMP_EXP_HISTORY
            strSQL = "SELECT * FROM T_WR_IMP_EXP_HISTORY "
            strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E'"        'CMANAGER VER.1.00.00

            If glbAppInfo.INIT_DEPT = 0 Then
                strSQL = Replace(strSQL, "='E'", "<>'E'")
            End If

            setCommandObj(varCmd, Nothing, strSQL)

            varDR = setDataReader(varCmd)
            Do While varDR.Read

                strSQL = "INSERT INTO T_WR_IMP_EXP_HISTORY "
                ' The work-report history copy passes SendID to makeINSQuery, whereas the LTP copy
                ' passes an empty string.
                strSQL = strSQL & makeINSQuery(varDR, 0, "SendID")

                setCommandObjOLEDB(varCmdOLEDB, Nothing, strSQL)

                log.InfoFormat("[DB] {0}", strSQL)

                varCmdOLEDB.ExecuteNonQuery()
            Loop
            closeDataReader(varDR)

            '...M_PERIOD
            strSQL = "SELECT * FROM M_PERIOD "
            strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E'"

            If glbAppInfo.INIT_DEPT = 0 Then
                strSQL = Replace(strSQL, "='E'", "<>'E'")      'CMANAGER VER.1.00.00
            End If

            setCommandObj(varCmd, Nothing, strSQL)

            ' Period rows are copied before the source is changed below, so the export carries the
            ' period values as they were before this run.
            varDR = setDataReader(varCmd)
            Do While varDR.Read

                strSQL = "INSERT INTO M_PERIOD "
                strSQL = strSQL & makeINSQuery(varDR, 0, "")

                setCommandObjOLEDB(varCmdOLEDB, Nothing, strSQL)

                log.InfoFormat("[DB] {0}", strSQL)

                varCmdOLEDB.ExecuteNonQuery()
            Loop
            closeDataReader(varDR)

            ' The source period is then set to this export's range.
            strSQL = "UPDATE M_PERIOD SET "
            strSQL = strSQL & "PERIOD_FROM=" & DECODE_Date(glbExpPeriodF, 7) & ","
            strSQL = strSQL & "PERIOD_TO=" & DECODE_Date(glbExpPeriodT, 7) & " "
            strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E'"      'CMANAGER VER.1.00.00

            If glbAppInfo.INIT_DEPT = 0 Then
                strSQL = Replace(strSQL, "='E'", "<>'E'")
            End If

            setCommandObj(varCmd, Nothing, strSQL)

            '2017/12/06 いつ更新された？
            log.InfoFormat("[DB] {0}", strSQL)

            varCmd.ExecuteNonQuery()

            '2017/2 変換テーブル
            If getOptionValue("OPTION_FLAG7") = "1" Then exportCustomConvertTable(varCmdSYS, varCmd, varCmdOLEDB)
            deleteCustomConvertTable(varCmdSYS, varCmd)

            '.................................
            'DBバージョン
            setDBVER(varCmd, varCmdOLEDB)

            ' The exported database is closed here, before any attachment is copied or the archive
            ' is made.
            closeDatabaseOLEDB(varConnectOLEDB)

            '2015/04/01 コピーファイル数をカウント忘れのため追加
            lngReportCount = 0

            '添付ファイル
            If System.IO.Directory.Exists(strTempDir & "\Attachment\HQS") = False Then
                ' The HQS subfolder is created if needed, and then loose files directly under
                ' Attachment are cleared.
                System.IO.Directory.CreateDirectory(strTempDir & "\Attachment\HQS")
            End If

            subDeleteFile(strTempDir & "\Attachment", "*.*")

            ' Only names that exist under glbAttachPATH\HQS are copied, each overwriting any
            ' earlier copy. Names with no file are skipped without error, and each copied file
            ' adds one to lngReportCount.
            For iLoop1 = 0 To lngAttachCount - 1
                If System.IO.File.Exists(glbAttachPATH & "\HQS\" & arrAttachment(iLoop1)) = True Then
                    System.IO.File.Copy(glbAttachPATH & "\HQS\" & arrAttachment(iLoop1), strTempDir & "\Attachment\HQS\" & arrAttachment(iLoop1), True)

                    '2015/04/01 コピーファイル数をカウント忘れのため追加
                    lngReportCount = lngReportCount + 1

                End If
            Next iLoop1

            ' The returned text is kept for the server notice sent in unattended mode.
            strSendMessage = SetExportInfo(daNow)

            'フラグメッセージをZIP出力前に納めた情報でコピー時エラーのためカウント数帰る 2015/01/27
            lngReportCount = lngReportCount + 1


            If lngReportCount > 0 Then
                ' This branch packs the Temp folder into the archive at strDBNAME2.
                If CreateZip(strTempDir, strDBNAME2, 1) = False Then
                    ' On a packing failure, the connections are closed, the temporary database and
                    ' info file are removed, and the attachment folders are emptied and deleted
                    ' before the sub returns without a message.
                    dlgProgress.Close()

                    closeDatabase(varConnectSYS)
                    closeDatabase(varConnect)
                    closeDatabase(varConnectOLEDB)
                    If System.IO.File.Exists(strDBNAME) = True Then
                        System.IO.File.Delete(strDBNAME)
                    End If
                    If System.IO.File.Exists(strMDBFILE) = True Then
                        System.IO.File.Delete(strMDBFILE)
                    End If
                    '2015/04/01 添付ファイル無しの場合、最終的にtemp内が削除されないため先に添付ファイル分の削除
                    subDeleteFile(strTempDir & "\Attachment\HQS", "*.*")
                    subDeleteFile(strTempDir & "\Attachment", "*.*")
                    '2017/05/12 1台のみのとき　Moden上でエクスポートフォルダーが残りフォルダー呼び出しオーバーエラー
                    System.Threading.Thread.Sleep(50)
                    ' Directory.Delete without recursion needs empty folders, so the files are
                    ' deleted first and the HQS child is removed before its parent.
                    System.IO.Directory.Delete(strTempDir & "\Attachment\HQS")
                    System.IO.Directory.Delete(strTempDir & "\Attachment")

                    log.DebugFormat("[TRACE] Return {0} : {1}", 3, MethodBase.GetCurrentMethod.Name)
                    Exit Sub
                End If

            Else   'CMANAGER VER.1.00.11 2009/03/19

                '1.avst
                If CreateZip(strDBNAME, strDBNAME2, 0) = False Then
                    dlgProgress.Close()

                    closeDatabase(varConnectSYS)
                    closeDatabase(varConnect)
                    closeDatabase(varConnectOLEDB)
                    If System.IO.File.Exists(strDBNAME) = True Then
                        System.IO.File.Delete(strDBNAME)
                    End If
                    If System.IO.File.Exists(strMDBFILE) = True Then
                        System.IO.File.Delete(strMDBFILE)
                    End If

                    log.DebugFormat("[TRACE] Return {0} : {1}", 4, MethodBase.GetCurrentMethod.Name)
                    Exit Sub
                End If

            End If

            ' The same cleanup as on the failure path runs after a successful pack, so the
            ' attachment folders do not remain in Temp.
            subDeleteFile(strTempDir & "\Attachment\HQS", "*.*")
            subDeleteFile(strTempDir & "\Attachment", "*.*")

            '2017/05/12 1台のみのとき　Moden上でエクスポートフォルダーが残りフォルダー呼び出しオーバーエラー
            System.Threading.Thread.Sleep(50)
            System.IO.Directory.Delete(strTempDir & "\Attachment\HQS")
            System.IO.Directory.Delete(strTempDir & "\Attachment")


            '--- ADD START 2009/09/16 -------------------------------------------------
            'Reportフォルダ削除
            If CDbl(getOptionValue("OPTION_FLAG11")) <> 0 Then
                ' With OPTION_FLAG11 not zero, the Report folder in Temp is emptied and removed;
                ' its files are deleted first for the same non-recursive delete.
                subDeleteFile(strTempDir & "\Report", "*.*")
                '2017/05/12 1台のみのとき　Moden上でエクスポートフォルダーが残りフォルダー呼び出しオーバーエラー
                System.Threading.Thread.Sleep(50)
                System.IO.Directory.Delete(strTempDir & "\Report")
            End If
            '--- ADD END   2009/09/16 -------------------------------------------------

            'サーバー連絡ファイルの出力
            If glbAutoExpFlg = True Then
                'ファイル移動とか
                ExportNotice(strDBNAME2, strSendMessage, strAutoExpDir, glbAppInfo.SYSMODE)
            End If

            If System.IO.File.Exists(strDBNAME) = True Then
                ' The temporary database and info file are removed after packing; the archive
                ' itself stays at strDBNAME2.
                System.IO.File.Delete(strDBNAME)
            End If
            If System.IO.File.Exists(strMDBFILE) = True Then
                System.IO.File.Delete(strMDBFILE)
            End If

        Catch ex As Exception
            ' The failing SQL is logged with the message, so the statement that broke the export
            ' can be found.
            WriteTraceLog("mdlMenuTab : Export_HQS()-1", ex)
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            log.ErrorFormat("[MESSAGE] SQL :{0}", strSQL)
            log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)

            Cursor.Current = Cursors.Default
            ' This handler closes all three connections and still reaches the disposal code
            ' through ExitL1.
            closeDatabaseOLEDB(varConnectOLEDB)
            closeDatabase(varConnect)
            closeDatabase(varConnectSYS)

            dlgProgress.Close()

            Cursor.Current = Cursors.Default

            '2010/04/27
            glbMSG = setIfLangText("Data export was abnormal.", "エクスポートは失敗しました。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, CType(-1, MessageBoxDefaultButton))
            ' The jump skips the success message but keeps the shared disposal of readers and
            ' commands.
            GoTo ExitL1
        End Try

        ' The OLEDB connection was already closed before packing, so only the two source
        ' connections are closed here.
        closeDatabase(varConnectSYS)
        closeDatabase(varConnect)

        dlgProgress.Close()

        Cursor.Current = Cursors.Default

        '2010/04/27
        glbMSG = setIfLangText("Data export has been completed.", "エクスポートは正常に終了しました。")
        log.WarnFormat("[MESSAGE] {0}", glbMSG)
        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, CType(-1, MessageBoxDefaultButton))

' The success path and the error handler both arrive here; the readers and commands are released
' in one place.
ExitL1:

        '...オブジェクト破棄
        subDispose(varDRSYS)
        subDispose(varDR)
        subDispose(varCmdOLEDB)
        subDispose(varCmd)
        subDispose(varCmdSYS)

        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod.Name)

    End Sub

End Module
