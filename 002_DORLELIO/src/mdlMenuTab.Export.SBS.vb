Option Strict Off
Option Explicit On

Imports ActiveReports
Imports System.Data.OleDb
Imports log4net

Partial Module mdlMenuTab

    '   機能      : 船上業務,エンジン部のデータを他システム向けにエクスポートする
    '
    '   返り値    : なし
    Public Sub Export_SBS()
        ' Exports the chosen department's data for the chosen period into a compressed archive.
        ' Rows are copied into an empty template database, export flags and history rows are
        ' written, and the Temp folder is compressed. When the size limit is exceeded or an
        ' exception occurs, M_PLAN is rebuilt from the snapshot and the flag and history changes
        ' are undone.
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod.Name)

        ' Connections, commands and readers are held As Object, so with Option Strict Off calls
        ' such as Read, ExecuteScalar and ExecuteNonQuery are bound at run time, and a misspelled
        ' member fails only when its line runs. Each CNN_ variable is a connection, each EXP_
        ' variable a command first paired with a connection through setCommandObj or
        ' setCommandObjOLEDB, and each RS_ variable a reader taken from such a command.
        Dim CNN_SYSDB_L As Object
        Dim CNN_SHPDB_L As Object
        Dim EXP_SHPDB_L As Object
        Dim EXP_SYSDB_L As Object
        ' EXP_DB_L runs the INSERTs into the archive database. EXP_SHPDB_L and EXP_SYSDB_L read
        ' and change the live ship and system databases.
        Dim EXP_DB_L As Object
        Dim CNN_EXPDB_L As Object
        Dim RS_SHPDB_L As Object
        Dim RS_SYSDB_L As Object
        Dim CNN_PLANDB_L As Object
        ' The department's plan snapshot has its own connection, command and reader. Its file is
        ' closed, moved out of Temp, moved back and reopened later, while the other connections
        ' stay open.
        Dim EXP_PLANDB_L As Object
        Dim RS_PLANDB_L As Object
        ' The snapshot's connection string is kept because the snapshot is reopened in two
        ' separate places: the size-limit branch and the Catch block.
        Dim PlanDBCnnStr_L As String = ""
        Dim WK_SQL As String = ""
        ' f_exp_plan turns True only after every plan row is in the snapshot. A failure while the
        ' snapshot is being filled therefore never replaces the live plans with a partial copy.
        Dim f_exp_plan As Boolean = False
        Dim ExportPlanDBFile As String = ""
        Dim BackupPathFile As String
        Dim ExportDBFile As String
        Dim ImportDBName As String
        Dim ExportFileName As String
        ' ImportDBFile lies in Temp beside the export database. It is deleted before the export
        ' database is built, and again on the success path, on both compression-failure paths and
        ' in the Catch block.
        Dim ImportDBFile As String = glbINIPATH & "\Temp\export.info"
        Dim f_delhistory As Boolean
        ' serial identifies the T_LTP_IMP_EXP_HISTORY row this run changed: either the pending row
        ' it marked as exported, or the row it inserted. Both undo paths use it as their only
        ' WHERE condition.
        Dim serial As Long
        ' w_date and w_user hold the update date and user that a newly inserted history row
        ' copies. They come from the newest history row, or from w_now and the current user when
        ' there is no history row.
        Dim w_date As Date
        Dim w_user As String = ""
        ' Each of these two flags turns True right after the change it guards has been made. The
        ' Catch block tests them, so it reverses only changes that actually happened.
        Dim f_delexp_history As Boolean = False
        Dim f_delltp_history As Boolean = False
        ' f_ltp_export records whether a pending history row was found. It decides whether an undo
        ' writes that row's old values back or deletes a row by serial.
        Dim f_ltp_export As Boolean = False
        ' These hold the pending row's original EXECUTE_DATE and EXPORT_DATE, so that an undo can
        ' write them back after the row was stamped with w_now.
        Dim w_exechistory_wk As Date, w_exporthistory_wk As Date
        ' The time is taken once so the export history row and the deletes that undo it use the
        ' same timestamp. Calling Now again would not match the stored row.
        Dim w_now As Date = Now
        ' f_auto_cancel is set only when the archive exceeds the size limit. It then skips the
        ' equipment cleanup and the notice, and makes the final message report a cancel instead of
        ' a completion.
        Dim f_auto_cancel As Boolean = False
        ' The attachment list starts with two slots and grows with ReDim Preserve. Attachment_Cnt,
        ' not the array length, tells how many names are valid.
        Dim Attachment_Files(1) As String
        Dim Attachment_Cnt As Integer
        ' File_Cnt counts the files placed in Temp besides the database: the attachments actually
        ' copied, the report XML files and the export info.
        Dim File_Cnt As Integer
        Dim i As Integer, j As Integer
        Dim WORK() As String
        Dim ExportNoticeStr As String
        ' Both values are in KB. limitsize comes from OPTION_DATA1, and filesize from the
        ' archive's length in bytes.
        Dim limitsize As Long, filesize As Long
        Dim REPORT_DIR As String
        Dim Reports() As IO.FileInfo
        Dim f_ExportPlanSV As Boolean = False

        '作業計画更新確認
        If (getOptionValue("OPTION_FLAG5") = "1") Then
            ' With OPTION_FLAG5 "1", an enabled plan update button means the plan still needs
            ' updating. The export is refused before anything is touched.
            If (frmMain.btnUpdLTP_SBS.Enabled = True) Then
                '作業計画更新(未)
                glbMSG = setIfLangText("The Export file was not made. Please update the 'Original Plan' before making a Export file.", "エクスポートファイルを作成する前に、作業計画を更新してください。")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)
                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
                ' The number in each Return trace, from 1 to 7, marks which exit ended the run, so
                ' a log can be matched to the path taken.
                log.DebugFormat("[TRACE] Return {0} : {1}", 1, System.Reflection.MethodBase.GetCurrentMethod.Name)
                Exit Sub
            End If
        End If

        'メール送付オプションを使用している場合にWordファイルをエクスポートする
        Dim MailOptionValName = "EMAIL"
        Dim MailOptionKeyName = "USE"
        Dim MailOptionDefault = ""
        ' f_ExportPlanSV becomes True only when both the option flag and the EMAIL/USE INI value
        ' are "1". Otherwise it keeps its False default.
        If getOptionValue("OPTION_FLAG9") = "1" Then
            If GetINIValue(MailOptionValName, MailOptionKeyName, MailOptionDefault) = "1" Then
                f_ExportPlanSV = True
            End If
        End If

        ' The export database, the plan snapshot, and the attachment, report and export-info files
        ' are all built under this folder.
        Dim SV_TempPath = glbINIPATH & "\Temp"

        '一時フォルダの初期化
        Try
            ' Temp is emptied because the whole folder goes into the archive; files from an
            ' earlier run would otherwise be packed too. A failure here stops before any dialog or
            ' database access.
            IO.Directory.Delete(SV_TempPath, True)
            IO.Directory.CreateDirectory(SV_TempPath)
        Catch ex As Exception
            log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
            glbMSG = setIfLangText("Data export was abnormal.", "エクスポートは失敗しました。")
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, CType(-1, MessageBoxDefaultButton))
            log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod.Name)
            Exit Sub
        End Try

        'フォルダの中を空にする.
        Call subDeleteFile(glbINIPATH, "PMSC_*.mdb")

        '対象期間の入力画面
        If (dlgExportPeriod.ShowDialog = System.Windows.Forms.DialogResult.Cancel) Then
            ' A cancel here leaves nothing to undo. Temp has been emptied, and the PMSC_*.mdb
            ' files in the INI folder have been removed. That pattern also removes any
            ' PMSC_PLANSV_DB.mdb left parked there by an interrupted run, which would otherwise
            ' make File.Move onto that name throw.
            log.DebugFormat("[TRACE] Return {0} : {1}", 2, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Exit Sub
        End If
        ' The start date is written as yyMMdd and the end as MMdd, so the end year is not part of
        ' the name.
        ExportDBFile = SV_TempPath & "\PMSC_SBS_" & glbAppInfo.SHIP_CODE & "_Engine_" & Format(glbExpPeriodF, "yyMMdd") & "-" & Format(glbExpPeriodT, "MMdd") & ".mdb"
        ImportDBName = "PMSC_SBS_" & glbAppInfo.SHIP_CODE & "_Engine_" & Format(glbExpPeriodF, "yyMMdd") & "-" & Format(glbExpPeriodT, "MMdd") & ".mdb"
        ' The same base name serves as the database file in Temp and as the archive name without
        ' an extension. That archive name later becomes either the dialog's default name or the
        ' stem of the automatic name.
        ExportFileName = "PMSC_SBS_" & glbAppInfo.SHIP_CODE & "_Engine_" & Format(glbExpPeriodF, "yyMMdd") & "-" & Format(glbExpPeriodT, "MMdd") & ""

        '部門
        If glbAppInfo.INIT_DEPT = 0 Then
            ' Department 0 files carry "Deck" instead of "Engine".
            ExportDBFile = Replace(ExportDBFile, "Engine", "Deck")
            ImportDBName = Replace(ImportDBName, "Engine", "Deck")
            ExportFileName = Replace(ExportFileName, "Engine", "Deck")
        End If

        BackupPathFile = glbINIPATH & "\Auto\"
        ' Automatic exports skip the save dialog and write into the Auto folder under the INI
        ' path.
        If glbAutoExpFlg = True Then
            If (IO.Directory.Exists(BackupPathFile) = False) Then
                IO.Directory.CreateDirectory(BackupPathFile) 'ダイレクトリを作成する
            End If
            ' The Auto folder is emptied every run so it holds only the latest archive. The
            ' timestamp keeps names unique.
            Call subDeleteFile(BackupPathFile, "*.*")
            ' The suffix is w_now formatted as yyyyMMddHHmmss, the same instant stored in the
            ' history rows, followed by the .cmx extension.
            ExportFileName = BackupPathFile & ExportFileName & "_" & Format(w_now, "yyyyMMddHHmmss") & ".cmx"
        Else
            Dim PathValName = "PATH"
            Dim PathKeyName = "EXP"
            Dim PathDefault = ""
            Dim lpdir = GetINIValue(PathValName, PathKeyName, PathDefault)
            If lpdir = "" Then
                lpdir = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            End If
            With frmMain.SaveFileDialog1
                ' SYSTYPE 1 selects one archive label for the filter and every other value selects
                ' the second label. Both filter on *.cmx.
                If (glbAppInfo.SYSTYPE = 1) Then
                    .Filter = "ADMAX Archive Files (*.cmx)|*.cmx"
                Else
                    .Filter = "CMAXS Archive Files (*.cmx)|*.cmx"
                End If
                .InitialDirectory = lpdir
                ' AddExtension adds .cmx when the user types a name without an extension.
                .AddExtension = True
                .FileName = ExportFileName
                ' Cancelling here exits before any database is opened, so nothing needs closing.
                If (.ShowDialog(frmMain) = System.Windows.Forms.DialogResult.Cancel) Then
                    log.DebugFormat("[TRACE] Return {0} : {1}", 3, System.Reflection.MethodBase.GetCurrentMethod.Name)
                    Exit Sub
                End If
                ' From here on, ExportFileName is the full path the user chose. The compression
                ' step, the size check and the cleanup paths all use it.
                ExportFileName = .FileName
                lpdir = IO.Path.GetDirectoryName(.FileName)

                PathValName = "PATH"
                PathKeyName = "EXP"
                PathDefault = ""
                ' The chosen folder is saved to PATH/EXP and offered next time. When no folder is
                ' saved, My Documents is used.
                Call SetINIValue(PathValName, PathKeyName, lpdir, PathDefault)
            End With
        End If

        If IO.File.Exists(ExportDBFile) Then IO.File.Delete(ExportDBFile)
        If IO.File.Exists(ImportDBFile) Then IO.File.Delete(ImportDBFile)

        ' The system database supplies M_SHIP and M_EQUIPMENT; the ship database supplies all
        ' other tables.
        CNN_SYSDB_L = openDatabase(glbCNN_SYSDB)
        ' Later calls on this command pass Nothing for the connection, together with new SQL text.
        ' This call with an empty statement is therefore the one that pairs the command with its
        ' connection.
        Call setCommandObj(EXP_SYSDB_L, CNN_SYSDB_L, "")

        CNN_SHPDB_L = openDatabase(glbCNN_SHPDB)
        Call setCommandObj(EXP_SHPDB_L, CNN_SHPDB_L, "")

        'プログレスバー表示
        dlgProgress.MsgNo = 3
        ' The dialog is shown modeless with frmMain as owner, so this method keeps running while
        ' it is visible. Each exit path after this point closes it.
        dlgProgress.Show(frmMain)

        ' This lets the progress dialog paint before the long work starts.
        System.Windows.Forms.Application.DoEvents()

        Try

            Call DateAdd(DateInterval.Day, 1, glbExpPeriodT)

            '報告済無し
            If (getOptionValue("OPTION_FLAG17") = 1) Then
                ' OPTION_FLAG17 is compared with the number 1 here but with "1" elsewhere. Under
                ' Option Strict Off the option text is converted to a number, and text that cannot
                ' be converted throws into the Catch block. The same flag picks the view text for
                ' every report query below.
                WK_SQL = "SELECT Count(*) FROM (" & IIf(glbAppInfo.DB_TYPE = 0, g_W_WORKREPORT_MINETRA, g_W_WORKREPORT_MINETRA_MySQL) & ") AS Q1 "
            Else
                ' DB_TYPE 0 takes the plain view text and any other value takes the _MySQL
                ' variant. The TOP and LIMIT pairs further down follow the same split.
                WK_SQL = "SELECT Count(*) FROM (" & IIf(glbAppInfo.DB_TYPE = 0, g_W_WORKREPORT, g_W_WORKREPORT_MySQL) & ") AS Q1 "
            End If
            WK_SQL = WK_SQL & "WHERE WORK_DATE BETWEEN " & DECODE_Date(glbExpPeriodF, 7) & " "
            WK_SQL = WK_SQL & "AND " & DECODE_Date(glbExpPeriodT, 9) & " "
            ' Only approved reports of the department are counted. For example, a period whose
            ' only reports are unapproved gives 0 and raises the question below.
            WK_SQL = WK_SQL & "AND DEPT_CODE='E' AND APPROVE_FLAG=TRUE;"
            If (glbAppInfo.INIT_DEPT = 0) Then
                ' Department 0 means every department other than 'E'. The swap matches the exact
                ' text "='E'", so any new department condition must be written that way or it
                ' stays on 'E'. The same pattern is used below.
                WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
            End If
            Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)

            ' When the period has no approved report, the user may stop here. Nothing has been
            ' written yet, so closing the connections is all the cleanup needed.
            If (NULLToZERO(EXP_SHPDB_L.ExecuteScalar) = 0) Then
                glbMSG = setIfLangText("There is no approved WORK REPORT in this period. " & vbCrLf & "Will you continue data export?", "この期間に承認された作業レポートはありません。" & vbCrLf & "エクスポートを続けますか？")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)
                ' Answering No ends the run. Answering Yes goes on and builds the archive anyway.
                If gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Question, CType(-1, MessageBoxDefaultButton)) = Windows.Forms.DialogResult.No Then
                    log.WarnFormat("[UI] Click No")
                    dlgProgress.Close()

                    Call closeDatabase(CNN_SYSDB_L)
                    Call closeDatabase(CNN_SHPDB_L)
                    Call subDispose(EXP_SYSDB_L)
                    Call subDispose(EXP_SHPDB_L)
                    ' The template has not been copied yet at this point. File.Delete does not
                    ' throw for a missing file, so this line removes only a file already present
                    ' under that name.
                    IO.File.Delete(ExportDBFile)
                    log.DebugFormat("[TRACE] Return {0} : {1}", 4, System.Reflection.MethodBase.GetCurrentMethod.Name)
                    Exit Sub
                Else
                    log.WarnFormat("[UI] Click Yes")
                End If
            End If

            ' The empty template supplies the table layout the rows are inserted into.
            IO.File.Copy(Application.StartupPath & "\Template\PMSC_DB_Empty.mdb", ExportDBFile)

            ' The archive is a Jet database opened through OLE DB. It therefore uses its own set
            ' of helpers, openDatabaseOLEDB, setCommandObjOLEDB and closeDatabaseOLEDB, apart from
            ' the ones used for the ship and system databases.
            CNN_EXPDB_L = openDatabaseOLEDB("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & ExportDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
            Call setCommandObjOLEDB(EXP_DB_L, CNN_EXPDB_L, "")

            ' The wait cursor stays until Cursor.Current is set back to Default on the success
            ' path or in the Catch block.
            Cursor.Current = Cursors.WaitCursor
            '■■計画ＳＶエクスポート
            ExportPlanDBFile = SV_TempPath & "\PMSC_PLANSV_DB.mdb"
            ' A second copy of the same empty template holds the snapshot, so it has an M_PLAN
            ' table with the archive's layout.
            IO.File.Copy(Application.StartupPath & "\Template\PMSC_DB_Empty.mdb", ExportPlanDBFile)
            PlanDBCnnStr_L = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & ExportPlanDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
            CNN_PLANDB_L = openDatabaseOLEDB(PlanDBCnnStr_L)
            Call setCommandObjOLEDB(EXP_PLANDB_L, CNN_PLANDB_L, "")
            WK_SQL = "SELECT * FROM M_PLAN "
            ' The snapshot takes every plan of the department, with no EXT_JOB_TYPE or flag
            ' filter, because the restore deletes all of those plans and reinserts them from this
            ' copy.
            WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E'"
            If (glbAppInfo.INIT_DEPT = 0) Then
                WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
            End If
            Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
            RS_SHPDB_L = setDataReader(EXP_SHPDB_L)
            ' makeINSQuery builds the column and value part of an INSERT from the current reader
            ' row. Its second argument is 0 for every insert into a Jet file here, and DB_TYPE
            ' when rows go back into the ship database.
            While RS_SHPDB_L.Read
                WK_SQL = "INSERT INTO M_PLAN "
                WK_SQL = WK_SQL & makeINSQuery(RS_SHPDB_L, 0, "")
                Call setCommandObjOLEDB(EXP_PLANDB_L, Nothing, WK_SQL)
                log.InfoFormat("[DB] {0}", WK_SQL)
                EXP_PLANDB_L.ExecuteNonQuery()
            End While
            RS_SHPDB_L.Close()
            '計画SVファイルの作成完了
            f_exp_plan = True
            ' Closing the snapshot connection releases the file, so that it can be moved out of
            ' Temp before compression and reopened by path later.
            Call closeDatabaseOLEDB(CNN_PLANDB_L)

            ' クルーズ単独計画の取扱い
            If (getOptionValue("OPTION_FLAG7") = "0") Then
                '発注先単独計画
                WK_SQL = "DELETE FROM M_PLAN "
                ' In this branch the live table is changed before anything is copied, so the
                ' archive holds neither the 'D' plans nor any flag values.
                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                ' The department swap below alters only the "='E'" text. APPLICATION_FLAG='D'
                ' contains no such text and stays as written.
                WK_SQL = WK_SQL & "AND APPLICATION_FLAG='D'"
                If (glbAppInfo.INIT_DEPT = 0) Then
                    WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
                End If
                Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
                log.InfoFormat("[DB] {0}", WK_SQL)
                EXP_SHPDB_L.ExecuteNonQuery()

                ' After the delete, every remaining plan of the department loses its flag,
                ' whatever value it had.
                WK_SQL = "UPDATE M_PLAN SET APPLICATION_FLAG='' "
                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E'"
                If (glbAppInfo.INIT_DEPT = 0) Then
                    WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
                End If
                Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
                log.InfoFormat("[DB] {0}", WK_SQL)
                EXP_SHPDB_L.ExecuteNonQuery()

                WK_SQL = "SELECT * FROM M_PLAN "
                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E'"
                ' Only plans with no EXT_JOB_TYPE go into the archive, while the snapshot above
                ' holds all of the department's plans.
                WK_SQL = WK_SQL & " AND (EXT_JOB_TYPE IS NULL OR EXT_JOB_TYPE='');"
                If (glbAppInfo.INIT_DEPT = 0) Then
                    WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
                End If
                Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
                RS_SHPDB_L = setDataReader(EXP_SHPDB_L)

                While RS_SHPDB_L.Read
                    WK_SQL = "INSERT INTO M_PLAN "
                    WK_SQL = WK_SQL & makeINSQuery(RS_SHPDB_L, 0, "")
                    ' These rows go into the archive through EXP_DB_L, not into the snapshot.
                    Call setCommandObjOLEDB(EXP_DB_L, Nothing, WK_SQL)
                    log.InfoFormat("[DB] {0}", WK_SQL)
                    EXP_DB_L.ExecuteNonQuery()
                End While

                Call closeDataReader(RS_SHPDB_L)
            Else
                ' In this branch the archive copy is taken first, so it keeps the 'D' plans and
                ' their flag values. The same delete and clear then run on the live table.
                WK_SQL = "SELECT * FROM M_PLAN "
                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E'"
                WK_SQL = WK_SQL & " AND (EXT_JOB_TYPE IS NULL OR EXT_JOB_TYPE='');"
                If (glbAppInfo.INIT_DEPT = 0) Then
                    WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
                End If
                Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
                RS_SHPDB_L = setDataReader(EXP_SHPDB_L)

                While RS_SHPDB_L.Read
                    WK_SQL = "INSERT INTO M_PLAN "
                    WK_SQL = WK_SQL & makeINSQuery(RS_SHPDB_L, 0, "")
                    Call setCommandObjOLEDB(EXP_DB_L, Nothing, WK_SQL)
                    log.InfoFormat("[DB] {0}", WK_SQL)
                    EXP_DB_L.ExecuteNonQuery()
                End While

                Call closeDataReader(RS_SHPDB_L)

                '発注先単独計画
                WK_SQL = "DELETE FROM M_PLAN "
                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                WK_SQL = WK_SQL & "AND APPLICATION_FLAG='D'"
                If (glbAppInfo.INIT_DEPT = 0) Then
                    WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
                End If
                Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
                log.InfoFormat("[DB] {0}", WK_SQL)
                EXP_SHPDB_L.ExecuteNonQuery()

                WK_SQL = "UPDATE M_PLAN SET APPLICATION_FLAG='' "
                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E'"
                If (glbAppInfo.INIT_DEPT = 0) Then
                    WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
                End If
                Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
                log.InfoFormat("[DB] {0}", WK_SQL)
                EXP_SHPDB_L.ExecuteNonQuery()

            End If


            ' count on exporting

            If glbAppOpt.valCOUNT_METHOD = 0 Then ' count method is "Export"
                ' Only plans whose DUE_DATE_S is earlier than the current date are set. Rows with
                ' a null date are excluded by the NOT ... IS NULL test. This change is reversed
                ' only by the snapshot restore, which reinserts the earlier rows.
                WK_SQL = "UPDATE M_PLAN SET cnt_00=1 "
                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                WK_SQL = WK_SQL & "AND Not DUE_DATE_S Is NULL AND DUE_DATE_S<" & DECODE_Date(Now, 7)
                If (glbAppInfo.INIT_DEPT = 0) Then
                    WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
                End If
                Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
                log.InfoFormat("[DB] {0}", WK_SQL)
                EXP_SHPDB_L.ExecuteNonQuery()
            End If

            ' This runs before the reports are read. The selection below does not test
            ' EXPORTED_FLAG, so the order does not change which rows are copied.
            WK_SQL = "UPDATE M_REPORT SET EXPORTED_FLAG=TRUE "
            If (getOptionValue("OPTION_FLAG17") = 1) Then
                WK_SQL = WK_SQL & "WHERE REPORT_ID IN (SELECT REPORT_ID FROM (" & IIf(glbAppInfo.DB_TYPE = 0, g_W_WORKREPORT_MINETRA, g_W_WORKREPORT_MINETRA_MySQL) & ") AS Q1 "
                ' The subquery returns the REPORT_IDs of approved, unconfirmed reports of this
                ' ship, department and period. With OPTION_FLAG17 set to 1, a report also counts
                ' as unconfirmed when only its second confirm flag is False.
                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                WK_SQL = WK_SQL & "AND WORK_DATE BETWEEN " & DECODE_Date(glbExpPeriodF, 7) & " AND " & DECODE_Date(glbExpPeriodT, 9) & " "
                WK_SQL = WK_SQL & "AND DEPT_CODE='E' AND APPROVE_FLAG=TRUE AND (CONFIRM_FLAG=FALSE OR CONFIRM_FLAG2=FALSE)) "
            Else
                WK_SQL = WK_SQL & "WHERE REPORT_ID IN (SELECT REPORT_ID FROM (" & IIf(glbAppInfo.DB_TYPE = 0, g_W_WORKREPORT, g_W_WORKREPORT_MySQL) & ") AS Q1 "
                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                WK_SQL = WK_SQL & "AND WORK_DATE BETWEEN " & DECODE_Date(glbExpPeriodF, 7) & " AND " & DECODE_Date(glbExpPeriodT, 9) & " "
                WK_SQL = WK_SQL & "AND DEPT_CODE='E' AND APPROVE_FLAG=TRUE AND CONFIRM_FLAG=FALSE) "
            End If
            ' The period is tested both inside the subquery and on M_REPORT itself, so a report
            ' must fall within the period in both places.
            WK_SQL = WK_SQL & "AND WORK_DATE BETWEEN " & DECODE_Date(glbExpPeriodF, 7) & "AND " & DECODE_Date(glbExpPeriodT, 9)
            If (glbAppInfo.INIT_DEPT = 0) Then
                WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
            End If
            Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
            log.InfoFormat("[DB] {0}", WK_SQL)
            ' The flag set here is cleared again in the size-limit branch, and in the Catch block
            ' when f_delexp_history is True.
            EXP_SHPDB_L.ExecuteNonQuery()

            WK_SQL = "SELECT * FROM M_REPORT "
            If (getOptionValue("OPTION_FLAG17") = 1) Then
                WK_SQL = WK_SQL & "WHERE REPORT_ID IN (SELECT REPORT_ID FROM (" & IIf(glbAppInfo.DB_TYPE = 0, g_W_WORKREPORT_MINETRA, g_W_WORKREPORT_MINETRA_MySQL) & ") AS Q1 "
                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                WK_SQL = WK_SQL & "AND WORK_DATE BETWEEN " & DECODE_Date(glbExpPeriodF, 7) & " AND " & DECODE_Date(glbExpPeriodT, 9) & " "
                ' AND binds tighter than OR, so the subquery also returns every report flagged 'D'
                ' in the view, whatever its company, ship, department, approval or period. For
                ' those rows the outer WHERE applies only the period and the EXT_JOB_TYPE filter.
                WK_SQL = WK_SQL & "AND DEPT_CODE='E' AND APPROVE_FLAG=TRUE AND (CONFIRM_FLAG=FALSE OR CONFIRM_FLAG2=FALSE) OR APPLICATION_FLAG='D') "

            Else
                WK_SQL = WK_SQL & "WHERE REPORT_ID IN (SELECT REPORT_ID FROM (" & IIf(glbAppInfo.DB_TYPE = 0, g_W_WORKREPORT, g_W_WORKREPORT_MySQL) & ") AS Q1 "
                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                WK_SQL = WK_SQL & "AND WORK_DATE BETWEEN " & DECODE_Date(glbExpPeriodF, 7) & " AND " & DECODE_Date(glbExpPeriodT, 9) & " "
                WK_SQL = WK_SQL & "AND DEPT_CODE='E' AND APPROVE_FLAG=TRUE AND CONFIRM_FLAG=FALSE OR APPLICATION_FLAG='D') "
            End If
            WK_SQL = WK_SQL & "AND WORK_DATE BETWEEN " & DECODE_Date(glbExpPeriodF, 7) & " AND " & DECODE_Date(glbExpPeriodT, 9)
            ' Reports with an EXT_JOB_TYPE stay out of the archive, in the same way as plans.
            WK_SQL = WK_SQL & " AND (EXT_JOB_TYPE IS NULL OR EXT_JOB_TYPE='');"
            If (glbAppInfo.INIT_DEPT = 0) Then     '部門
                WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
            End If
            Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
            RS_SHPDB_L = setDataReader(EXP_SHPDB_L)
            ' The text DECODE_Str returns for DELETED is turned into a Boolean by late conversion.
            ' A Boolean word or a number works; any other text throws and sends control to the
            ' Catch block.
            While RS_SHPDB_L.Read
                ' Reports whose DELETED field is set are not copied. The label jumps past the
                ' insert to the next row.
                If (DECODE_Str(RS_SHPDB_L("DELETED"), 0)) Then GoTo NEXT_REP_LOOP

                WK_SQL = "INSERT INTO M_REPORT "
                WK_SQL = WK_SQL & makeINSQuery(RS_SHPDB_L, 0, "")
                Call setCommandObjOLEDB(EXP_DB_L, Nothing, WK_SQL)
                log.InfoFormat("[DB] {0}", WK_SQL)
                EXP_DB_L.ExecuteNonQuery()

' The label sits just before End While, so the jump continues with the next Read.
NEXT_REP_LOOP:
            End While
            Call closeDataReader(RS_SHPDB_L)


            ' This pass only collects attachment names. It has no 'D' clause and no EXT_JOB_TYPE
            ' filter; rows flagged 'D' are skipped inside the loop.
            WK_SQL = "SELECT * FROM M_REPORT "
            If (getOptionValue("OPTION_FLAG17") = 1) Then
                WK_SQL = WK_SQL & "WHERE REPORT_ID IN (SELECT REPORT_ID FROM (" & IIf(glbAppInfo.DB_TYPE = 0, g_W_WORKREPORT_MINETRA, g_W_WORKREPORT_MINETRA_MySQL) & ") AS Q1 "
                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                WK_SQL = WK_SQL & "AND DEPT_CODE='E' AND APPROVE_FLAG=TRUE AND (CONFIRM_FLAG=FALSE OR CONFIRM_FLAG2=FALSE)) "

            Else
                WK_SQL = WK_SQL & "WHERE REPORT_ID IN (SELECT REPORT_ID FROM (" & IIf(glbAppInfo.DB_TYPE = 0, g_W_WORKREPORT, g_W_WORKREPORT_MySQL) & ") AS Q1 "
                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                WK_SQL = WK_SQL & "AND DEPT_CODE='E' AND APPROVE_FLAG=TRUE AND CONFIRM_FLAG=FALSE) "
            End If
            ' In this pass the period is tested only on M_REPORT, outside the subquery.
            WK_SQL = WK_SQL & "AND WORK_DATE BETWEEN " & DECODE_Date(glbExpPeriodF, 7) & " AND " & DECODE_Date(glbExpPeriodT, 9)
            If (glbAppInfo.INIT_DEPT = 0) Then     '部門
                WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
            End If
            Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
            RS_SHPDB_L = setDataReader(EXP_SHPDB_L)

            Attachment_Cnt = 0

            While RS_SHPDB_L.Read
                If (DECODE_Str(RS_SHPDB_L("APPLICATION_FLAG"), 0) <> "D" AndAlso DECODE_Str(RS_SHPDB_L("ATTACHMENT"), 0) <> "") Then
                    ' ATTACHMENT holds comma-separated file names. Each name is later looked up
                    ' under glbAttachPATH and copied into Temp\Attachment under the same name.
                    WORK = Split(DECODE_Str(RS_SHPDB_L("ATTACHMENT"), 0), ",")
                    For i = 0 To WORK.Length - 1
                        If (WORK(i) <> "") Then
                            ' When no entry matches, the For loop ends with j equal to
                            ' Attachment_Cnt, which is what the test below checks. With an empty
                            ' list the body never runs and j is 0. Example: "a.pdf,,b.pdf" with
                            ' "a.pdf" already held adds only "b.pdf".
                            For j = 0 To Attachment_Cnt - 1
                                If (Attachment_Files(j) = WORK(i)) Then Exit For
                            Next

                            If (j >= Attachment_Cnt) Then
                                Attachment_Cnt = Attachment_Cnt + 1
                                ' The array stays one slot longer than Attachment_Cnt. Only
                                ' indexes below Attachment_Cnt are read later.
                                ReDim Preserve Attachment_Files(Attachment_Cnt)
                                Attachment_Files(Attachment_Cnt - 1) = WORK(i)
                            End If
                        End If
                    Next i
                End If
            End While

            Call closeDataReader(RS_SHPDB_L)

            ' This clears the flag for every report of the ship, with no department or period
            ' filter. 'D' rows keep their flag.
            WK_SQL = "UPDATE M_REPORT SET APPLICATION_FLAG='' "
            WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
            WK_SQL = WK_SQL & "AND (APPLICATION_FLAG<>'' OR APPLICATION_FLAG IS NULL) AND APPLICATION_FLAG<>'D'"
            Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
            log.InfoFormat("[DB] {0}", WK_SQL)
            EXP_SHPDB_L.ExecuteNonQuery()


            ' M_PERIOD and M_PIC are copied whole for the department, with no period filter.
            WK_SQL = "SELECT * FROM M_PERIOD "
            WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"
            If (glbAppInfo.INIT_DEPT = 0) Then     '部門
                WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
            End If
            Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
            RS_SHPDB_L = setDataReader(EXP_SHPDB_L)
            While RS_SHPDB_L.Read
                WK_SQL = "INSERT INTO M_PERIOD "
                WK_SQL = WK_SQL & makeINSQuery(RS_SHPDB_L, 0, "")
                Call setCommandObjOLEDB(EXP_DB_L, Nothing, WK_SQL)
                log.InfoFormat("[DB] {0}", WK_SQL)
                EXP_DB_L.ExecuteNonQuery()
            End While
            Call closeDataReader(RS_SHPDB_L)

            WK_SQL = "SELECT * FROM M_PIC "
            WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"
            If (glbAppInfo.INIT_DEPT = 0) Then     '部門
                WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
            End If
            Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
            RS_SHPDB_L = setDataReader(EXP_SHPDB_L)
            While RS_SHPDB_L.Read
                WK_SQL = "INSERT INTO M_PIC "
                WK_SQL = WK_SQL & makeINSQuery(RS_SHPDB_L, 0, "")
                Call setCommandObjOLEDB(EXP_DB_L, Nothing, WK_SQL)
                log.InfoFormat("[DB] {0}", WK_SQL)
                EXP_DB_L.ExecuteNonQuery()
            End While
            Call closeDataReader(RS_SHPDB_L)

            ' M_SHIP is read without a department condition, so the swap below changes nothing.
            WK_SQL = "SELECT * FROM M_SHIP WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & ";"
            If (glbAppInfo.INIT_DEPT = 0) Then
                WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
            End If
            ' M_SHIP comes from the system database through EXP_SYSDB_L. It is inserted with
            ' makeINSQuery2, the only table copied with that helper.
            Call setCommandObj(EXP_SYSDB_L, Nothing, WK_SQL)
            RS_SYSDB_L = setDataReader(EXP_SYSDB_L)
            While RS_SYSDB_L.Read
                WK_SQL = "INSERT INTO M_SHIP "
                WK_SQL = WK_SQL & makeINSQuery2(RS_SYSDB_L, 0, 0)
                Call setCommandObjOLEDB(EXP_DB_L, Nothing, WK_SQL)
                log.InfoFormat("[DB] {0}", WK_SQL)
                EXP_DB_L.ExecuteNonQuery()
            End While
            Call closeDataReader(RS_SYSDB_L)

            WK_SQL = "SELECT * FROM M_EQUIPMENT "
            WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E'"
            ' Only equipment marked for use goes in here. The next query adds the 'PD' rows, and
            ' the two sets cannot overlap because they differ in the use flag.
            WK_SQL = WK_SQL & "AND DORLELIO_USE=TRUE;"
            If (glbAppInfo.INIT_DEPT = 0) Then     '部門
                WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
            End If
            Call setCommandObj(EXP_SYSDB_L, Nothing, WK_SQL)
            RS_SYSDB_L = setDataReader(EXP_SYSDB_L)
            While RS_SYSDB_L.Read
                WK_SQL = "INSERT INTO M_EQUIPMENT "
                WK_SQL = WK_SQL & makeINSQuery(RS_SYSDB_L, 0, "")
                Call setCommandObjOLEDB(EXP_DB_L, Nothing, WK_SQL)
                log.InfoFormat("[DB] {0}", WK_SQL)
                EXP_DB_L.ExecuteNonQuery()
            End While
            Call closeDataReader(RS_SYSDB_L)

            ' Equipment taken out of DORLELIO use but flagged 'PD' is still exported so the office can
            ' see the removal. The delete and flag reset run only once the archive is kept, after the
            ' size check.
            WK_SQL = "SELECT * FROM M_EQUIPMENT "
            WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
            WK_SQL = WK_SQL & "AND DORLELIO_USE=FALSE AND APPLICATION_FLAG='PD';"
            If (glbAppInfo.INIT_DEPT = 0) Then     '部門
                WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
            End If
            Call setCommandObj(EXP_SYSDB_L, Nothing, WK_SQL)
            RS_SYSDB_L = setDataReader(EXP_SYSDB_L)
            While RS_SYSDB_L.Read
                WK_SQL = "INSERT INTO M_EQUIPMENT "
                WK_SQL = WK_SQL & makeINSQuery(RS_SYSDB_L, 0, "")
                Call setCommandObjOLEDB(EXP_DB_L, Nothing, WK_SQL)
                log.InfoFormat("[DB] {0}", WK_SQL)
                EXP_DB_L.ExecuteNonQuery()
            End While
            Call closeDataReader(RS_SYSDB_L)

            'エクスポート履歴テーブル
            WK_SQL = "INSERT INTO T_WR_IMP_EXP_HISTORY "
            ' One history row records this run: the department, the chosen period, and w_now as
            ' both the execute time and the export time. The undo deletes match on all of these
            ' values to find it.
            WK_SQL = WK_SQL & "(COMPANY_ID, SHIP_ID, DEPT_CODE, EXECUTE_DATE, FROM_DATE, TO_DATE, EXPORT_FLAG, EXPORT_DATE) "
            WK_SQL = WK_SQL & "VALUES("
            WK_SQL = WK_SQL & glbCompanyID & ","
            WK_SQL = WK_SQL & glbAppInfo.SHIP_ID & ","
            ' History rows store 'D' for department 0, while the data queries use <>'E'. The
            ' deletes that undo this insert therefore replace "'E'" with "'D'" instead.
            WK_SQL = WK_SQL & IIf(glbAppInfo.INIT_DEPT = 0, "'D'", "'E'") & ","     '部門
            WK_SQL = WK_SQL & DECODE_Date(w_now, 8) & ","
            WK_SQL = WK_SQL & DECODE_Date(glbExpPeriodF, 7) & ","
            WK_SQL = WK_SQL & DECODE_Date(glbExpPeriodT, 7) & ","
            WK_SQL = WK_SQL & "True,"
            WK_SQL = WK_SQL & DECODE_Date(w_now, 8) & ");"
            Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
            log.InfoFormat("[DB] {0}", WK_SQL)
            EXP_SHPDB_L.ExecuteNonQuery()
            f_delexp_history = True

            '作業計画更新履歴テーブル
            WK_SQL = "SELECT * FROM T_LTP_IMP_EXP_HISTORY "
            ' The pending row is the department's newest history row by EXECUTE_DATE, provided
            ' neither its export flag nor its import flag is set. With department 0, the newest
            ' row is taken across every other department.
            WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
            WK_SQL = WK_SQL & "AND EXECUTE_DATE=(SELECT Max(EXECUTE_DATE) AS MX FROM T_LTP_IMP_EXP_HISTORY "
            WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E') "
            WK_SQL = WK_SQL & "AND EXPORT_FLAG=FALSE AND IMPORT_FLAG=FALSE;"
            If (glbAppInfo.INIT_DEPT = 0) Then     '部門
                WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
            End If
            Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
            RS_SHPDB_L = setDataReader(EXP_SHPDB_L)
            ' When there is no pending row, the newest row's update date and user are read
            ' instead, for the comparison further down.
            If (RS_SHPDB_L.Read = False) Then
                f_ltp_export = False
                Call closeDataReader(RS_SHPDB_L)
                WK_SQL = "SELECT SERIAL, UPDATE_DATE, UPDATE_USER FROM T_LTP_IMP_EXP_HISTORY "
                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                WK_SQL = WK_SQL & "AND EXECUTE_DATE=(SELECT Max(EXECUTE_DATE) AS MX FROM T_LTP_IMP_EXP_HISTORY "
                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E');"
                If (glbAppInfo.INIT_DEPT = 0) Then     '部門
                    WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
                End If
                Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
                RS_SHPDB_L = setDataReader(EXP_SHPDB_L)
                If (RS_SHPDB_L.Read) Then
                    ' If several rows share the newest EXECUTE_DATE, the first row the reader
                    ' returns supplies these values.
                    w_date = RS_SHPDB_L("UPDATE_DATE")
                    w_user = RS_SHPDB_L("UPDATE_USER")
                Else
                    ' When there are no history rows at all, the current time and user are used.
                    w_date = w_now
                    w_user = glbAppInfo.USER
                End If
            Else
                f_ltp_export = True
                ' The pending row's serial and dates are saved before the row is changed, so that
                ' an undo can put them back.
                serial = RS_SHPDB_L("SERIAL")
                w_exechistory_wk = DECODE_Date(RS_SHPDB_L("EXECUTE_DATE"), 3)
                w_exporthistory_wk = DECODE_Date(RS_SHPDB_L("EXPORT_DATE"), 3)
                f_delhistory = CBool(RS_SHPDB_L("EXPORT_FLAG"))
            End If
            Call closeDataReader(RS_SHPDB_L)

            If (f_ltp_export) Then
                WK_SQL = "UPDATE T_LTP_IMP_EXP_HISTORY SET "
                ' The pending row takes w_now as its execute time and export time, and is marked
                ' as exported.
                WK_SQL = WK_SQL & "EXECUTE_DATE=" & DECODE_Date(w_now, 8) & ","
                WK_SQL = WK_SQL & "EXPORT_DATE=" & DECODE_Date(w_now, 7) & ","
                WK_SQL = WK_SQL & "EXPORT_FLAG=True "
                WK_SQL = WK_SQL & "WHERE SERIAL=" & serial & ";"
                Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
                log.InfoFormat("[DB] {0}", WK_SQL)
                EXP_SHPDB_L.ExecuteNonQuery()
            Else
                If (glbAppInfo.DB_TYPE = 0) Then
                    ' DB_TYPE 0 uses TOP 1 and any other value uses LIMIT 1. Both return the
                    ' single newest row.
                    WK_SQL = "SELECT TOP 1 * FROM T_LTP_IMP_EXP_HISTORY "
                    WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                    WK_SQL = WK_SQL & "ORDER BY EXECUTE_DATE DESC;"
                Else
                    WK_SQL = "SELECT * FROM T_LTP_IMP_EXP_HISTORY "
                    WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                    WK_SQL = WK_SQL & "ORDER BY EXECUTE_DATE DESC LIMIT 1;"
                End If
                If (glbAppInfo.INIT_DEPT = 0) Then     '部門
                    WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
                End If
                Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
                RS_SHPDB_L = setDataReader(EXP_SHPDB_L)
                If (RS_SHPDB_L.Read) Then
                    ' Dates are compared by day only. Two updates on the same day by the same user
                    ' count as equal, and no row is added.
                    If (Format(RS_SHPDB_L("UPDATE_DATE"), "MM/dd/yyyy") <> Format(w_date, "MM/dd/yyyy")) Or (RS_SHPDB_L("UPDATE_USER") <> w_user) Then
                        ' The new row carries the saved update date and user, w_now as its execute
                        ' time and export time, and an export flag that is already set.
                        WK_SQL = "INSERT INTO T_LTP_IMP_EXP_HISTORY "
                        WK_SQL = WK_SQL & "(COMPANY_ID, SHIP_ID, DEPT_CODE, EXECUTE_DATE, UPDATE_DATE, UPDATE_USER, EXPORT_DATE, EXPORT_FLAG) "
                        WK_SQL = WK_SQL & "VALUES ("
                        WK_SQL = WK_SQL & glbCompanyID & ","
                        WK_SQL = WK_SQL & glbAppInfo.SHIP_ID & ","
                        WK_SQL = WK_SQL & IIf(glbAppInfo.INIT_DEPT = 0, "'D'", "'E'") & ","     '部門
                        WK_SQL = WK_SQL & DECODE_Date(w_now, 8) & ","
                        WK_SQL = WK_SQL & DECODE_Date(w_date, 7) & ","
                        ' Single quotes in the user name are doubled, so the string literal stays
                        ' intact.
                        WK_SQL = WK_SQL & "'" & Replace(w_user, "'", "''") & "',"
                        WK_SQL = WK_SQL & DECODE_Date(w_now, 7) & ","
                        WK_SQL = WK_SQL & "True);"
                        Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
                        log.InfoFormat("[DB] {0}", WK_SQL)
                        EXP_SHPDB_L.ExecuteNonQuery()
                        ' The new row's serial is kept, so that a cancel deletes this row.
                        Call setCommandObj(EXP_SHPDB_L, Nothing, "SELECT @@IDENTITY;")
                        ' @@IDENTITY gives the last identity value produced on this connection,
                        ' here the row just inserted. It is stored into the Long serial by late
                        ' conversion.
                        serial = EXP_SHPDB_L.ExecuteScalar
                    End If
                End If
                Call closeDataReader(RS_SHPDB_L)
            End If

            ' This is set before the copy so that a failure from here on undoes the history change
            ' made above.
            f_delltp_history = True
            WK_SQL = "SELECT * FROM T_LTP_IMP_EXP_HISTORY "
            ' The archive receives the department's whole history, including the row changed or
            ' added above.
            WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"
            If (glbAppInfo.INIT_DEPT = 0) Then     '部門
                WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
            End If
            Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
            RS_SHPDB_L = setDataReader(EXP_SHPDB_L)
            While RS_SHPDB_L.Read
                WK_SQL = "INSERT INTO T_LTP_IMP_EXP_HISTORY "
                WK_SQL = WK_SQL & makeINSQuery(RS_SHPDB_L, 0, "")
                Call setCommandObjOLEDB(EXP_DB_L, Nothing, WK_SQL)
                log.InfoFormat("[DB] {0}", WK_SQL)
                EXP_DB_L.ExecuteNonQuery()
            End While
            Call closeDataReader(RS_SHPDB_L)

            WK_SQL = "SELECT * FROM T_WR_IMP_EXP_HISTORY "
            WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"
            If (glbAppInfo.INIT_DEPT = 0) Then     '部門
                WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
            End If
            Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
            RS_SHPDB_L = setDataReader(EXP_SHPDB_L)
            While RS_SHPDB_L.Read
                WK_SQL = "INSERT INTO T_WR_IMP_EXP_HISTORY "
                ' This copy passes "SendID" as makeINSQuery's third argument, the same slot that
                ' the size-limit restore fills with its field list. The other copies pass an empty
                ' string there.
                WK_SQL = WK_SQL & makeINSQuery(RS_SHPDB_L, 0, "SendID")
                Call setCommandObjOLEDB(EXP_DB_L, Nothing, WK_SQL)
                log.InfoFormat("[DB] {0}", WK_SQL)
                EXP_DB_L.ExecuteNonQuery()
            End While
            Call closeDataReader(RS_SHPDB_L)

            '遅延率テーブル
            If (glbAppInfo.DB_TYPE = 0) Then
                ' Only the twelve newest overdue-rate rows of the department go into the archive,
                ' chosen by EXECUTE_DATE.
                WK_SQL = "SELECT TOP 12 * FROM T_OVERDUE_RATE "
                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                WK_SQL = WK_SQL & "ORDER BY EXECUTE_DATE DESC;"
            Else
                WK_SQL = "SELECT * FROM T_OVERDUE_RATE "
                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                WK_SQL = WK_SQL & "ORDER BY EXECUTE_DATE DESC LIMIT 12;"
            End If
            If (glbAppInfo.INIT_DEPT = 0) Then     '部門
                WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
            End If
            Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
            RS_SHPDB_L = setDataReader(EXP_SHPDB_L)
            While RS_SHPDB_L.Read
                WK_SQL = "INSERT INTO T_OVERDUE_RATE "
                WK_SQL = WK_SQL & makeINSQuery(RS_SHPDB_L, 0, "")

                Call setCommandObjOLEDB(EXP_DB_L, Nothing, WK_SQL)
                log.InfoFormat("[DB] {0}", WK_SQL)
                EXP_DB_L.ExecuteNonQuery()
            End While
            Call closeDataReader(RS_SHPDB_L)


            ' クルーズ単独計画の取扱い
            If (getOptionValue("OPTION_FLAG7") = "1") Then
                ' The convert-table export runs only when OPTION_FLAG7 is "1".
                ' deleteCustomConvertTable below runs in both cases, always after the export.
                Call exportCustomConvertTable(EXP_SYSDB_L, EXP_SHPDB_L, EXP_DB_L)
            End If

            Call deleteCustomConvertTable(EXP_SYSDB_L, EXP_SHPDB_L)

            ' setDBVER receives the ship command and the archive command. It runs while the
            ' archive connection is still open, just before that connection is closed.
            Call setDBVER(EXP_SHPDB_L, EXP_DB_L)

            ' The export database is closed before its folder is compressed.
            Call closeDatabaseOLEDB(CNN_EXPDB_L)

            '報告書添付ファイルのコピー
            File_Cnt = 0
            ' Attachments missing from glbAttachPATH are skipped without an error and are not
            ' counted. Copies already in Temp are overwritten.
            If Not IO.Directory.Exists(SV_TempPath & "\Attachment") Then IO.Directory.CreateDirectory(SV_TempPath & "\Attachment")
            For i = 0 To Attachment_Cnt - 1
                If IO.File.Exists(glbAttachPATH & "\" & Attachment_Files(i)) Then
                    IO.File.Copy(glbAttachPATH & "\" & Attachment_Files(i), SV_TempPath & "\Attachment\" & Attachment_Files(i), True)
                    File_Cnt = File_Cnt + 1
                End If
            Next i

            '報告書PDFファイルのコピー
            If (getOptionValue("OPTION_FLAG11") <> 0) Then
                If Not IO.Directory.Exists(SV_TempPath & "\Report") Then IO.Directory.CreateDirectory(SV_TempPath & "\Report")
                ' The folder path joins DB_PATH, the company code and the ship code. If the folder
                ' does not exist, GetFiles throws and the Catch block undoes the export.
                REPORT_DIR = glbAppInfo.DB_PATH & glbCompanyCODE & "\" & glbAppInfo.SHIP_CODE & "\Report"
                ' Every XML file in the ship's Report folder is taken, not only those of the
                ' chosen period.
                Reports = My.Computer.FileSystem.GetDirectoryInfo(REPORT_DIR).GetFiles("*.xml")
                For i = 0 To Reports.Length - 1
                    IO.File.Copy(Reports(i).FullName, SV_TempPath & "\Report\" & Reports(i).Name, True)
                    File_Cnt = File_Cnt + 1
                Next i
            End If

            ' The plan snapshot lives in Temp, and the whole Temp folder is compressed below. It
            ' is moved out to the INI folder first to keep it out of the archive, and moved back
            ' right after compression.
            If (f_exp_plan = True) Then
                ' 計画SVエクスポート成功の場合
                Call IO.File.Move(ExportPlanDBFile, glbINIPATH & "\PMSC_PLANSV_DB.mdb")
            End If
            ' The export info counts as one file, so the whole Temp folder is compressed.
            ExportNoticeStr = SetExportInfo(w_now)
            File_Cnt = File_Cnt + 1
            '圧縮ファイル作成
            If File_Cnt > 0 Then
                ' The Temp folder is passed here with 1 as the last argument, while the Else
                ' branch passes only the export database with 0. A False return is handled below.
                If (CreateZip(SV_TempPath, ExportFileName, 1) = False) Then
                    ' The snapshot goes back to Temp, and the Catch block below undoes the export on
                    ' the ship connection, which stays open for it.
                    If (f_exp_plan = True) Then Call IO.File.Move(glbINIPATH & "\PMSC_PLANSV_DB.mdb", ExportPlanDBFile)
                    dlgProgress.Close()
                    Call closeDatabase(CNN_SYSDB_L)
                    Call closeDatabaseOLEDB(CNN_EXPDB_L)
                    If (IO.File.Exists(ExportDBFile)) Then IO.File.Delete(ExportDBFile)
                    If (IO.File.Exists(ImportDBFile)) Then IO.File.Delete(ImportDBFile)
                    Call subDeleteFile(SV_TempPath & "\Attachment", "*.*")
                    IO.Directory.Delete(SV_TempPath & "\Attachment")
                    If (getOptionValue("OPTION_FLAG11") <> 0) Then
                        Call subDeleteFile(SV_TempPath & "\Report", "*.*")
                        ' Directory.Delete without the recursive flag throws when the folder is
                        ' not empty. The short pause gives the file deletions above time to finish
                        ' first.
                        System.Threading.Thread.Sleep(50)
                        IO.Directory.Delete(SV_TempPath & "\Report")
                    End If
                    log.DebugFormat("[TRACE] Return {0} : {1}", 5, System.Reflection.MethodBase.GetCurrentMethod.Name)
                    ' The throw hands control to the Catch block, which runs the database undo.
                    ' The exception's text reaches only the log there.
                    Throw New IO.IOException(glbMSG)
                End If
            Else
                If (CreateZip(ExportDBFile, ExportFileName, 0) = False) Then
                    dlgProgress.Close()
                    Call closeDatabase(CNN_SYSDB_L)
                    Call closeDatabase(CNN_SHPDB_L)
                    Call closeDatabaseOLEDB(CNN_EXPDB_L)
                    If (IO.File.Exists(ExportDBFile)) Then IO.File.Delete(ExportDBFile)
                    If (IO.File.Exists(ImportDBFile)) Then IO.File.Delete(ImportDBFile)
                    log.DebugFormat("[TRACE] Return {0} : {1}", 6, System.Reflection.MethodBase.GetCurrentMethod.Name)
                    Exit Sub
                End If
            End If

            ' Once the archive exists, the attachment and report copies are deleted. The export
            ' database and the export info stay until the final cleanup.
            Call subDeleteFile(SV_TempPath & "\Attachment", "*.*")
            System.Threading.Thread.Sleep(50)
            IO.Directory.Delete(SV_TempPath & "\Attachment")

            If (getOptionValue("OPTION_FLAG11") <> 0) Then
                Call subDeleteFile(SV_TempPath & "\Report", "*.*")
                System.Threading.Thread.Sleep(50)
                IO.Directory.Delete(SV_TempPath & "\Report")
            End If

            ' The snapshot is moved back so the size-limit branch and the Catch block find it at
            ' ExportPlanDBFile.
            If (f_exp_plan = True) Then
                ' 計画SVエクスポート成功の場合
                Call IO.File.Move(glbINIPATH & "\PMSC_PLANSV_DB.mdb", ExportPlanDBFile)
            End If

            ' ファイルサイズリミット利用の場合、　サイズ制限のチェック
            If (getOptionValue("OPTION_FLAG6") = "1") Then
                ' A limit of 0 or less turns the check off. A value CInt cannot convert throws,
                ' and control goes to the Catch block, which undoes the export.
                If (CInt(getOptionValue("OPTION_DATA1")) > 0) Then
                    ' Size in KB is bytes / 1000, rounded when stored in a Long. For example,
                    ' 1,234,567 bytes gives 1235 KB, which is over a limit of 1200.
                    filesize = (My.Computer.FileSystem.GetFileInfo(ExportFileName).Length / 1000)
                    limitsize = getOptionValue("OPTION_DATA1")
                    If (filesize > limitsize) Then
                        ' The message reports both sizes in KB. After it, the plan, report-flag
                        ' and history changes are reversed below, and the archive is removed.
                        glbMSG = setIfLangText("Export file size(" & filesize & "KB) is over the limit(" & limitsize & "KB)." & vbCrLf & _
                                               "So, export file can't be made" & vbCrLf & _
                                               "Please reduce Attachment of work report or change limit.", _
                            "エクスポートファイル(" & filesize & "KB)は制限(" & limitsize & "KB)を超えています。" & vbCrLf & _
                            "エクスポートファイルは作成されません。" & vbCrLf & _
                            "レポート範囲を縮小するか制限値を変更してください。")
                        log.WarnFormat("[MESSAGE] {0}", glbMSG)
                        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))

                        If (IO.File.Exists(ExportPlanDBFile)) Then
                            ' The snapshot is reopened with the saved connection string; its file
                            ' was moved back into Temp after compression.
                            CNN_PLANDB_L = openDatabaseOLEDB(PlanDBCnnStr_L)

                            Call setCommandObjOLEDB(EXP_PLANDB_L, CNN_PLANDB_L, "")
                            WK_SQL = "SELECT * FROM M_PLAN;"
                            Call setCommandObjOLEDB(EXP_PLANDB_L, Nothing, WK_SQL)
                            RS_PLANDB_L = setDataReaderOLEDB(EXP_PLANDB_L)
                            ' With an empty snapshot, the live plan rows are left as they are.
                            If (RS_PLANDB_L.HasRows = True) Then
                                Dim COUNT_RS As Object = Nothing
                                WK_SQL = "SELECT * FROM M_PLAN "
                                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"
                                If (glbAppInfo.INIT_DEPT = 0) Then
                                    WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
                                End If
                                Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
                                ' setDataAdapter loads the department's live plan rows into
                                ' COUNT_RS, so that chkskipField can use them before those rows
                                ' are deleted.
                                Call setDataAdapter(EXP_SHPDB_L, COUNT_RS)
                                ' This path passes makeINSQuery a field list built by comparing
                                ' the snapshot with the live table. The Catch block passes an
                                ' empty one.
                                Dim Fields As String = chkskipField(RS_PLANDB_L, COUNT_RS)

                                ' All of the department's live plans are deleted and replaced by
                                ' the snapshot rows. This also reverses the 'D' deletion, the flag
                                ' clearing and the cnt_00 update.
                                WK_SQL = "DELETE FROM M_PLAN "
                                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"
                                If (glbAppInfo.INIT_DEPT = 0) Then
                                    WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
                                End If
                                Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
                                log.InfoFormat("[DB] {0}", WK_SQL)
                                EXP_SHPDB_L.ExecuteNonQuery()

                                While RS_PLANDB_L.Read
                                    WK_SQL = "INSERT INTO M_PLAN "
                                    ' The insert is built for the ship database's kind through
                                    ' DB_TYPE, and Fields fills makeINSQuery's third argument.
                                    WK_SQL = WK_SQL & makeINSQuery(RS_PLANDB_L, glbAppInfo.DB_TYPE, Fields)
                                    Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
                                    log.InfoFormat("[DB] {0}", WK_SQL)
                                    EXP_SHPDB_L.ExecuteNonQuery()
                                End While
                            End If
                            Call closeDataReaderOLEDB(RS_PLANDB_L)
                            Call closeDatabaseOLEDB(CNN_PLANDB_L)
                            ' Deleting the snapshot here keeps the cleanup further down and the
                            ' Catch block from using it again.
                            IO.File.Delete(ExportPlanDBFile)
                        End If

                        '履歴テーブルの削除
                        WK_SQL = "UPDATE M_REPORT SET EXPORTED_FLAG=FALSE "
                        ' This clears EXPORTED_FLAG again for the approved, unconfirmed reports of
                        ' the ship in the chosen period.
                        WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                        If (getOptionValue("OPTION_FLAG17") = 1) Then
                            WK_SQL = WK_SQL & "AND REPORT_ID IN (SELECT REPORT_ID FROM (" & IIf(glbAppInfo.DB_TYPE = 0, g_W_WORKREPORT_MINETRA, g_W_WORKREPORT_MINETRA_MySQL) & ") AS Q1 "
                            WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                            WK_SQL = WK_SQL & "AND WORK_DATE BETWEEN " & DECODE_Date(glbExpPeriodF, 7) & " AND " & DECODE_Date(glbExpPeriodT, 9) & " "
                            WK_SQL = WK_SQL & "AND APPROVE_FLAG=TRUE AND (CONFIRM_FLAG=FALSE OR CONFIRM_FLAG2=FALSE)) "
                        Else
                            WK_SQL = WK_SQL & "AND REPORT_ID IN (SELECT REPORT_ID FROM (" & IIf(glbAppInfo.DB_TYPE = 0, g_W_WORKREPORT, g_W_WORKREPORT_MySQL) & ") AS Q1 "
                            WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                            WK_SQL = WK_SQL & "AND WORK_DATE BETWEEN " & DECODE_Date(glbExpPeriodF, 7) & " AND " & DECODE_Date(glbExpPeriodT, 9) & " "
                            WK_SQL = WK_SQL & "AND APPROVE_FLAG=TRUE AND CONFIRM_FLAG=FALSE) "
                        End If
                        WK_SQL = WK_SQL & "AND WORK_DATE BETWEEN " & DECODE_Date(glbExpPeriodF, 7) & " AND " & DECODE_Date(glbExpPeriodT, 9)
                        If (glbAppInfo.INIT_DEPT = 0) Then     '部門対応
                            WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
                        End If
                        Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
                        log.InfoFormat("[DB] {0}", WK_SQL)
                        EXP_SHPDB_L.ExecuteNonQuery()
                        WK_SQL = "DELETE FROM T_WR_IMP_EXP_HISTORY "
                        WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                        WK_SQL = WK_SQL & "AND EXECUTE_DATE= " & DECODE_Date(w_now, 8) & " "
                        WK_SQL = WK_SQL & "AND FROM_DATE=" & DECODE_Date(glbExpPeriodF, 7) & " "
                        WK_SQL = WK_SQL & "AND TO_DATE=" & DECODE_Date(glbExpPeriodT, 7) & " "
                        WK_SQL = WK_SQL & "AND EXPORT_FLAG=TRUE "
                        WK_SQL = WK_SQL & "AND EXPORT_DATE=" & DECODE_Date(w_now, 8) & ";"
                        If (glbAppInfo.INIT_DEPT = 0) Then     '部門対応
                            ' Replacing "'E'" changes every quoted E in the statement; here only
                            ' the department value has one.
                            WK_SQL = Replace(WK_SQL, "'E'", "'D'")
                        End If
                        Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
                        log.InfoFormat("[DB] {0}", WK_SQL)
                        EXP_SHPDB_L.ExecuteNonQuery()

                        ' A pending row gets back its saved dates and EXPORT_FLAG False. Otherwise
                        ' the row matching serial is deleted.
                        If (f_ltp_export = True) Then
                            WK_SQL = "UPDATE T_LTP_IMP_EXP_HISTORY SET "
                            WK_SQL = WK_SQL & "EXECUTE_DATE=" & DECODE_Date(w_exechistory_wk, 8) & ","
                            WK_SQL = WK_SQL & "EXPORT_DATE=" & DECODE_Date(w_exporthistory_wk, 8) & ","
                            WK_SQL = WK_SQL & "EXPORT_FLAG=FALSE "
                            WK_SQL = WK_SQL & "WHERE SERIAL=" & serial
                        Else
                            WK_SQL = "DELETE FROM T_LTP_IMP_EXP_HISTORY "
                            WK_SQL = WK_SQL & "WHERE SERIAL=" & serial & ";"
                        End If
                        Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
                        log.InfoFormat("[DB] {0}", WK_SQL)
                        EXP_SHPDB_L.ExecuteNonQuery()

                        ' The archive is deleted, so a run cancelled by the size limit leaves no
                        ' file behind.
                        If (IO.File.Exists(ExportFileName)) Then IO.File.Delete(ExportFileName)
                        ' This makes the final message say "canceled" and stops the notice for
                        ' automatic exports.
                        f_auto_cancel = True
                    End If
                End If
            End If

            If (f_auto_cancel = False) Then
                ' Only rows unused by both DORLELIO and SPICS are deleted. The rest keep the row and only
                ' lose the 'PD' flag.
                WK_SQL = "DELETE FROM M_EQUIPMENT "
                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                WK_SQL = WK_SQL & "AND APPLICATION_FLAG='PD' AND DORLELIO_USE=FALSE AND SPICS_USE=FALSE;"
                If (glbAppInfo.INIT_DEPT = 0) Then     '部門
                    WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
                End If
                Call setCommandObj(EXP_SYSDB_L, Nothing, WK_SQL)
                log.InfoFormat("[DB] {0}", WK_SQL)
                ' These equipment changes run on the system database through EXP_SYSDB_L, the same
                ' command that read the equipment rows.
                EXP_SYSDB_L.ExecuteNonQuery()

                WK_SQL = "UPDATE M_EQUIPMENT SET APPLICATION_FLAG='' "
                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                WK_SQL = WK_SQL & "AND APPLICATION_FLAG='PD';"
                If (glbAppInfo.INIT_DEPT = 0) Then     '部門
                    WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
                End If
                Call setCommandObj(EXP_SYSDB_L, Nothing, WK_SQL)
                log.InfoFormat("[DB] {0}", WK_SQL)
                EXP_SYSDB_L.ExecuteNonQuery()
            End If

            Call closeDatabase(CNN_SYSDB_L)
            Call closeDatabase(CNN_SHPDB_L)
            dlgProgress.Close()

            ' The notice goes out only for automatic exports that passed the size check.
            If (glbAutoExpFlg And f_auto_cancel = False) Then
                ' ExportNotice receives the archive path, the text returned by SetExportInfo and
                ' the Auto folder.
                Call ExportNotice(ExportFileName, ExportNoticeStr, BackupPathFile, glbAppInfo.SYSMODE)
            End If

            If (IO.File.Exists(ExportDBFile)) Then IO.File.Delete(ExportDBFile)
            ' On success the snapshot is no longer needed and is deleted. The archive itself is
            ' kept.
            If (IO.File.Exists(ExportPlanDBFile)) Then IO.File.Delete(ExportPlanDBFile)
            If (IO.File.Exists(ImportDBFile)) Then IO.File.Delete(ImportDBFile)

        Catch excep As Exception
            log.ErrorFormat("[MESSAGE] An exception occurred and about 100 lines were processed.")
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", excep.Message)
            log.ErrorFormat("[MESSAGE] SQL :{0}", WK_SQL)
            log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", excep.StackTrace)

            ' WriteTraceLog records the exception as well, alongside the log4net lines above.
            WriteTraceLog("mdlMenuTab : Export_SBS()", excep)

            ' Undo starts here. Each history step is undone only when its flag says it ran, so an
            ' early failure leaves those tables alone.
            If Not RS_SHPDB_L Is Nothing Then
                Call closeDataReader(RS_SHPDB_L)
            End If


            ' The ship connection is reopened only when it was never opened; an open one is
            ' reused.
            If (CNN_SHPDB_L Is Nothing) Then
                CNN_SHPDB_L = openDatabase(glbCNN_SHPDB)
                Call setCommandObj(EXP_SHPDB_L, CNN_SHPDB_L, "")
            End If


            ' This rebuilds the department's live plan rows from the snapshot taken before the
            ' plan changes, once the snapshot is complete.
            If (f_exp_plan = True AndAlso IO.File.Exists(ExportPlanDBFile)) Then
                '計画SVファイルのインポート
                CNN_PLANDB_L = openDatabaseOLEDB(PlanDBCnnStr_L)

                Call setCommandObjOLEDB(EXP_PLANDB_L, CNN_PLANDB_L, "")
                WK_SQL = "SELECT * FROM M_PLAN;"
                Call setCommandObjOLEDB(EXP_PLANDB_L, Nothing, WK_SQL)
                RS_PLANDB_L = setDataReaderOLEDB(EXP_PLANDB_L)
                If (RS_PLANDB_L.HasRows = True) Then
                    WK_SQL = "DELETE FROM M_PLAN "
                    WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"
                    If (glbAppInfo.INIT_DEPT = 0) Then     '部門
                        WK_SQL = Replace(WK_SQL, "='E'", "<>'E'")
                    End If
                    Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
                    log.InfoFormat("[DB] {0}", WK_SQL)
                    EXP_SHPDB_L.ExecuteNonQuery()

                    While RS_PLANDB_L.Read
                        WK_SQL = "INSERT INTO M_PLAN "
                        WK_SQL = WK_SQL & makeINSQuery(RS_PLANDB_L, glbAppInfo.DB_TYPE, "")

                        Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
                        log.InfoFormat("[DB] {0}", WK_SQL)
                        EXP_SHPDB_L.ExecuteNonQuery()
                    End While

                End If

                Call closeDataReaderOLEDB(RS_PLANDB_L)
                Call closeDatabaseOLEDB(CNN_PLANDB_L)

                ' The snapshot is deleted after the restore, so it cannot be applied a second
                ' time.
                IO.File.Delete(ExportPlanDBFile)
            End If

            '履歴テーブルの削除
            If (f_delexp_history = True) Then
                ' This mirrors the report-flag reset and history delete of the size-limit branch,
                ' and runs only when the history row was written.
                WK_SQL = "UPDATE M_REPORT SET EXPORTED_FLAG=FALSE "
                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                If (getOptionValue("OPTION_FLAG17") = 1) Then
                    WK_SQL = WK_SQL & "AND REPORT_ID IN (SELECT REPORT_ID FROM (" & IIf(glbAppInfo.DB_TYPE = 0, g_W_WORKREPORT_MINETRA, g_W_WORKREPORT_MINETRA_MySQL) & ") AS Q1 "
                    WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                    WK_SQL = WK_SQL & "AND WORK_DATE BETWEEN " & DECODE_Date(glbExpPeriodF, 7) & " AND " & DECODE_Date(glbExpPeriodT, 9) & " "
                    WK_SQL = WK_SQL & "AND APPROVE_FLAG=TRUE AND (CONFIRM_FLAG=FALSE OR CONFIRM_FLAG2=FALSE)) "
                Else
                    WK_SQL = WK_SQL & "AND REPORT_ID IN (SELECT REPORT_ID FROM (" & IIf(glbAppInfo.DB_TYPE = 0, g_W_WORKREPORT, g_W_WORKREPORT_MySQL) & ") AS Q1 "
                    WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                    WK_SQL = WK_SQL & "AND WORK_DATE BETWEEN " & DECODE_Date(glbExpPeriodF, 7) & " AND " & DECODE_Date(glbExpPeriodT, 9) & " "
                    WK_SQL = WK_SQL & "AND APPROVE_FLAG=TRUE AND CONFIRM_FLAG=FALSE) "
                End If
                WK_SQL = WK_SQL & "AND WORK_DATE BETWEEN " & DECODE_Date(glbExpPeriodF, 7) & " AND " & DECODE_Date(glbExpPeriodT, 9) & ";"
                Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
                log.InfoFormat("[DB] {0}", WK_SQL)
                EXP_SHPDB_L.ExecuteNonQuery()
                WK_SQL = "DELETE FROM T_WR_IMP_EXP_HISTORY "
                WK_SQL = WK_SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                WK_SQL = WK_SQL & "AND EXECUTE_DATE= " & DECODE_Date(w_now, 8) & " "
                WK_SQL = WK_SQL & "AND FROM_DATE=" & DECODE_Date(glbExpPeriodF, 7) & " "
                WK_SQL = WK_SQL & "AND TO_DATE=" & DECODE_Date(glbExpPeriodT, 7) & " "
                WK_SQL = WK_SQL & "AND EXPORT_FLAG=TRUE "
                WK_SQL = WK_SQL & "AND EXPORT_DATE=" & DECODE_Date(w_now, 8) & ";"
                If (glbAppInfo.INIT_DEPT = 0) Then     '部門対応
                    WK_SQL = Replace(WK_SQL, "'E'", "'D'")
                End If
                Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
                log.InfoFormat("[DB] {0}", WK_SQL)
                EXP_SHPDB_L.ExecuteNonQuery()
            End If

            'エクスポート履歴テーブルの削除
            If (f_delltp_history = True) Then
                If (f_ltp_export = True) Then
                    WK_SQL = "UPDATE T_LTP_IMP_EXP_HISTORY SET "
                    WK_SQL = WK_SQL & "EXECUTE_DATE=" & DECODE_Date(w_exechistory_wk, 8) & ","
                    WK_SQL = WK_SQL & "EXPORT_DATE=" & DECODE_Date(w_exporthistory_wk, 8) & ","
                    WK_SQL = WK_SQL & "EXPORT_FLAG=FALSE "
                    WK_SQL = WK_SQL & "WHERE SERIAL=" & serial & ";"
                Else
                    WK_SQL = "DELETE FROM T_LTP_IMP_EXP_HISTORY "
                    WK_SQL = WK_SQL & "WHERE SERIAL=" & serial & ";"
                End If
                Call setCommandObj(EXP_SHPDB_L, Nothing, WK_SQL)
                log.InfoFormat("[DB] {0}", WK_SQL)
                EXP_SHPDB_L.ExecuteNonQuery()
            End If

            ' The progress dialog, the connections and the temporary files are released only after
            ' the undo, because the undo needs the ship connection.
            dlgProgress.Close()

            Call closeDatabase(CNN_SHPDB_L)
            Call closeDatabaseOLEDB(CNN_EXPDB_L)
            ' A half-written archive is removed so the user is not left with it.
            If (IO.File.Exists(ExportFileName)) Then IO.File.Delete(ExportFileName)
            If (IO.File.Exists(ExportDBFile)) Then IO.File.Delete(ExportDBFile)
            If (IO.File.Exists(ImportDBFile)) Then IO.File.Delete(ImportDBFile)

            Cursor.Current = Cursors.Default
            glbMSG = setIfLangText("Data export was abnormal.", "エクスポートは異常終了しました。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, CType(-1, MessageBoxDefaultButton))
            log.DebugFormat("[TRACE] Return {0} : {1}", 7, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Exit Sub
        End Try

        ' Control reaches this point after a kept archive or after a size-limit cancel. The Catch
        ' block and the earlier exits return before it.
        Call closeDatabase(CNN_SYSDB_L)
        Call closeDatabaseOLEDB(CNN_EXPDB_L)
        Call closeDatabase(CNN_SHPDB_L)

        Cursor.Current = Cursors.Default
        ' f_auto_cancel picks between the cancel message and the completion message.
        If (f_auto_cancel = True) Then
            glbMSG = setIfLangText("Data export has been canceled.", "エクスポートはキャンセルしました。")
        Else
            glbMSG = setIfLangText("Data export has been completed.", "エクスポートは正常に終了しました。")
        End If

        log.WarnFormat("[MESSAGE] {0}", glbMSG)
        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, CType(-1, MessageBoxDefaultButton))
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub

End Module
