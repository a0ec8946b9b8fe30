' Records maintenance work reports in M_REPORT and deletes them again. appendWorkRep reads the
' matching M_PLAN row to work out the next due date and run hours. It inserts an 'R' report, reads
' back the new REPORT_ID, and then updates the plan and STP display on a fresh connection.
' appendWorkRepFree inserts a free 'FR' report and returns its ID. deleteWorkRep_STP finds the
' report for an STP grid row and date and deletes it inside a transaction. Every insert writes
' cmnVOY_No and cmnFile_No, so callers must set them first, and SQL parameters must be added in
' placeholder order.
Imports log4net

Partial Module mdlWorkRep

    Public cmnAttachment() As String = {"", "", "", "", "", "", "", "", "", ""}
    Public cmnAttachment_HQS() As String = {"", "", "", "", "", "", "", "", "", ""}
    ''' <summary>
    ''' Both values go into the FILE_No and VOY_No columns of each inserted report through
    ''' DECODE_Str(...,2), and keep whatever a caller last assigned.
    ''' </summary>
    Public cmnFile_No As String = ""
    Public cmnVOY_No As String = ""

    '/*------------------------------------------------------------------------------------------------------*/
    '/* ログ機能実装                                                                                         */
    '/*------------------------------------------------------------------------------------------------------*/
    Private ReadOnly log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    '
    '   機能：SQLパラメータのプレースホルダ名を返す
    '
    Friend Function sqlParamName(ByVal pName As String) As String
        ' With DB_TYPE 0 the placeholders are positional "?", so only the order in which
        ' parameters are added matters; otherwise sqlParamName("ITEM_CODE") gives the named
        ' placeholder "@ITEM_CODE".
        If glbAppInfo.DB_TYPE = 0 Then Return "?"
        Return "@" & pName
    End Function

    '
    '   機能：コマンドにSQLパラメータを追加する（プレースホルダの出現順に追加すること）
    '
    Friend Sub addSqlParam(ByVal pCommand As Object, ByVal pName As String, ByVal pValue As Object)
        ' The command is late-bound as Object so any provider's command works; the name is always
        ' "@" plus pName, even when the SQL uses "?" and the order decides the match.
        Dim mParam As Object = pCommand.CreateParameter()
        mParam.ParameterName = "@" & pName
        mParam.Value = pValue
        pCommand.Parameters.Add(mParam)
    End Sub

    '
    '   機能：作業レポート追加処理
    '   引数：p_ECode   ：[I/ ]設備コード
    '       ：p_ICode   ：[I/ ]項目コード
    '       ：pWkDate   ：[I/ ]
    '       ：pRow      ：[I/ ]追加された行
    '   備考：
    '
    Public Sub appendWorkRep(ByVal pEcode As String, ByVal pIcode As String, ByVal pWkDate As Date, ByRef pRow As Long)
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        Dim DbCn As Object = Nothing
        Dim mDbCommand As Object = Nothing
        Dim mDbCommand_W As Object = Nothing
        Dim mDbReader As Object = Nothing
        Dim mSQL As String
        Dim mCreateDate As Date = Now
        Dim mRDueDate As Date
        Dim mRunH As Double
        Dim mRepID As Long
        Dim mBuff As String = ""
        Dim mEquipName As String = ""

        ' The last two arguments receive the codes used by every later query, and here they
        ' overwrite the incoming pEcode and pIcode.
        Call GetOrgCode(pEcode, pIcode, pEcode, pIcode)

        DbCn = openDatabase(glbCNN_SHPDB)
        ' Both commands share this connection; later setCommandObj calls pass Nothing as the
        ' connection and supply only the SQL text.
        Call setCommandObj(mDbCommand, DbCn, "")
        Call setCommandObj(mDbCommand_W, DbCn, "")

        '---------------------------------------------------------------------------------------
        '   Chk postpone
        '---------------------------------------------------------------------------------------
        '暫定予定日を取得
        Dim TemporaryDate As Date
        ' The report is refused when a postponement exists and the work date is before its
        ' temporary date; pRow is set to -1 only on this path, and the connection is closed before
        ' the early exit.
        If getPostponReport(pEcode, pIcode, TemporaryDate) AndAlso convDate(pWkDate, 1) < convDate(TemporaryDate, 1) Then
            glbMSG = setIfLangText("'Postpone' has been already registered. Please enter Work Report after deleting 'Postpone'.", "延伸日が既に登録されています。延伸報告を削除した後に作業レポートを入力してください。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, CType(-1, MessageBoxDefaultButton))
            pRow = -1
            Call closeDatabase(DbCn)
            log.DebugFormat("[TRACE] Return {0} : {1}", 1, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Exit Sub
        End If

        mSQL = "SELECT * FROM M_PLAN "
        mSQL &= "WHERE DEPT_CODE='E' AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
        mSQL &= "AND EQUIP_CODE=" & sqlParamName("EQUIP_CODE") & " AND ITEM_CODE=" & sqlParamName("ITEM_CODE") & ";"
        ' When INIT_DEPT is 0 the department filter flips from equal to not equal 'E' by text
        ' replacement, which works because "='E'" occurs once in the string.
        If glbAppInfo.INIT_DEPT = 0 Then mSQL = Replace(mSQL, "='E'", "<>'E'")

        Call setCommandObj(mDbCommand, Nothing, mSQL)
        Call addSqlParam(mDbCommand, "EQUIP_CODE", pEcode)
        Call addSqlParam(mDbCommand, "ITEM_CODE", pIcode)
        mDbReader = setDataReader(mDbCommand)

        ' If no plan row matches, the due date, run hours, job type and equipment name keep their
        ' initial values, and the insert below still runs.
        If mDbReader.Read Then
            mRDueDate = getNextDueDate(0, mDbReader, convDate(pWkDate, 1))

            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' SN2連携が有効な場合、RUN HOURを取得
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            If glbSN2Enable Then
                ' SN2 run hours are used only when loading link data for the work date at
                ' glbUtcOffset returns 0 and the value for this equipment is not negative; every
                ' other case falls back to the calcTotalRunHRep estimate.
                If LoadLinkDataFromSN2(New DateTimeOffset(pWkDate.Date, glbUtcOffset)) = 0 Then
                    Dim linkRunHours As Long = GetRunHoursFromSN2(pEcode)
                    If linkRunHours >= 0 Then
                        mRunH = linkRunHours
                    Else
                        mRunH = calcTotalRunHRep(mDbReader, convDate(pWkDate, 1))
                    End If
                Else
                    mRunH = calcTotalRunHRep(mDbReader, convDate(pWkDate, 1))
                End If
            Else
                mRunH = calcTotalRunHRep(mDbReader, convDate(pWkDate, 1))
            End If
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

            mBuff = DECODE_Str(mDbReader.Item("EXT_JOB_TYPE"), 0)
            ' The equipment name is cut to the MaxLength of the form's machinery text box before
            ' it is stored in MACHINARY.
            mEquipName = Left(getEquipName(mDbReader.Item("EQUIP_CODE"), 0), frmWorkRep.txtMachineryName_RM.MaxLength)
        End If

        Call closeDataReader(mDbReader)
        ' Parameters are cleared because mDbCommand is reused below for the identity query.
        mDbCommand.Parameters.Clear()

        mSQL = "INSERT INTO M_REPORT (COMPANY_ID, SHIP_ID, EQUIP_CODE, ITEM_CODE, REPORT_DATE, WORK_DATE, REPORT_TYPE, REPORT_USER,"
        mSQL &= "NEXT_DUE_DATE, ORIGINAL_DUE_DATE, DUE_DATE, APPROVE_FLAG, CONFIRM_FLAG, ALLPENDINGCLEARED, TEMP_REPAIR,"
        mSQL &= "PENDING_REPAIR, REPAIR_SHORE, REPAIR_SHIPSHAND, "
        ' OPTION_FLAG17 adds CONFIRM_FLAG2 here and a matching FALSE value further down; both
        ' checks must stay in step, or the column and value counts differ.
        If getOptionValue("OPTION_FLAG17") = 1 Then mSQL &= "CONFIRM_FLAG2, "
        mSQL &= "TOTAL_RUN_HOURS_REP, VOY_No, FILE_No, "
        mSQL &= "ATTACHMENT, MACHINARY, EXT_JOB_TYPE"
        mSQL &= ") VALUES ("
        mSQL &= glbCompanyID & ","
        mSQL &= glbAppInfo.SHIP_ID & ","
        mSQL &= sqlParamName("EQUIP_CODE") & ","
        mSQL &= sqlParamName("ITEM_CODE") & ","
        mSQL &= DECODE_Date(mCreateDate, 8) & ","
        mSQL &= DECODE_Date(pWkDate, 8) & ","
        mSQL &= "'R',"
        mSQL &= sqlParamName("REPORT_USER") & ","
        ' A due date of 1900-01-01 returned by getNextDueDate is stored as NULL instead of a date.
        If mRDueDate = #1/1/1900# Then
            mSQL &= "NULL,"
        Else
            mSQL &= DECODE_Date(mRDueDate, 8) & ","
        End If
        ' glbNextDueDateSave_1st keeps the computed due date in DECODE_Date format 3, even when
        ' NULL was written to the table.
        glbNextDueDateSave_1st = DECODE_Date(mRDueDate, 3)
        mSQL &= "NULL,NULL,"
        ' Seven FALSE values fill APPROVE_FLAG through REPAIR_SHIPSHAND, in column order.
        mSQL &= "FALSE, FALSE, FALSE, FALSE, FALSE, FALSE, FALSE,"
        If getOptionValue("OPTION_FLAG17") = 1 Then mSQL &= "FALSE,"
        mSQL &= mRunH & ","
        mSQL &= DECODE_Str(cmnVOY_No, 2) & ","
        mSQL &= DECODE_Str(cmnFile_No, 2) & ","
        mSQL &= "'',"
        mSQL &= DECODE_Str(mEquipName, 2) & ","
        mSQL &= sqlParamName("EXT_JOB_TYPE")
        mSQL &= ");"

        Call setCommandObj(mDbCommand_W, Nothing, mSQL)
        ' Parameters are added in the order their placeholders appear (EQUIP_CODE, ITEM_CODE,
        ' REPORT_USER, EXT_JOB_TYPE), which is required when they are "?".
        Call addSqlParam(mDbCommand_W, "EQUIP_CODE", pEcode)
        Call addSqlParam(mDbCommand_W, "ITEM_CODE", pIcode)
        Call addSqlParam(mDbCommand_W, "REPORT_USER", glbAppInfo.USER)
        Call addSqlParam(mDbCommand_W, "EXT_JOB_TYPE", mBuff)
        log.InfoFormat("[DB] {0}", mSQL)
        mDbCommand_W.ExecuteNonQuery()

        ' The new REPORT_ID is read on the same connection right after the insert; @@IDENTITY and
        ' LAST_INSERT_ID() are scoped to the connection, so this must happen before closeDatabase.
        If glbAppInfo.DB_TYPE = 0 Then
            mSQL = "SELECT @@IDENTITY;"
        Else
            mSQL = "SELECT LAST_INSERT_ID() FROM M_REPORT;"
        End If

        Call setCommandObj(mDbCommand, Nothing, mSQL)
        mRepID = mDbCommand.ExecuteScalar

        Call closeDatabase(DbCn)

        Call subDispose(mDbCommand)
        Call subDispose(mDbCommand_W)

        '   *** START 2013/07/26 排他処理 ***
        DbCn = openDatabase(glbCNN_SHPDB)
        ' glbHQSJob is True only when the plan's EXT_JOB_TYPE decoded to "HQS_JOB"; it is set
        ' before updateMPlan runs.
        glbHQSJob = IIf(mBuff = "HQS_JOB", True, False)

        '予定表更新
        Call updateMPlan(DbCn, pEcode, pIcode, mRepID, "R", pWkDate, pWkDate, pWkDate, mRunH)

        'STP
        Call RedispTargetSTP(DbCn, pEcode, pIcode, pWkDate, pWkDate, "R", "")

        Call closeDatabase(DbCn)

        Call subDispose(mDbReader)
        Call subDispose(mDbCommand)
        Call subDispose(mDbCommand_W)

        ' The LCA work data is reloaded only when option flag 10 is "1" and the INI entry LCA/USE
        ' is "1".
        If getOptionValue("OPTION_FLAG10") = "1" And GetINIValue("LCA", "USE", "") = "1" Then
            Call getWorkData(pEcode, pIcode)
        End If

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    '
    '   機能：Free作業レポートを作成する
    '   戻値：REPORT_ID
    '   引数：なし
    '   備考：
    '
    Public Function appendWorkRepFree() As Long
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        Dim DbCn As Object = Nothing
        Dim mDbCommand As Object = Nothing
        Dim mDbCommand_W As Object = Nothing
        Dim mDbReader As Object = Nothing
        Dim mSQL As String
        Dim mCreateDate As Date = Now
        Dim mRepID As Long

        DbCn = openDatabase(glbCNN_SHPDB)
        Call setCommandObj(mDbCommand, DbCn, "")
        Call setCommandObj(mDbCommand_W, DbCn, "")

        ' Unlike appendWorkRep, the column list has no MACHINARY or EXT_JOB_TYPE, and no plan
        ' lookup or due-date calculation is done.
        mSQL = "INSERT INTO M_REPORT (COMPANY_ID, SHIP_ID, EQUIP_CODE, ITEM_CODE,  REPORT_DATE, WORK_DATE, REPORT_TYPE, REPORT_USER,"
        mSQL &= "NEXT_DUE_DATE, ORIGINAL_DUE_DATE, DUE_DATE, APPROVE_FLAG, CONFIRM_FLAG, ALLPENDINGCLEARED, TEMP_REPAIR,"
        mSQL &= "PENDING_REPAIR, REPAIR_SHORE, REPAIR_SHIPSHAND, "
        If getOptionValue("OPTION_FLAG17") = 1 Then mSQL &= " CONFIRM_FLAG2, "
        mSQL &= "TOTAL_RUN_HOURS_REP, VOY_No, FILE_No, "
        mSQL &= "ATTACHMENT"
        mSQL &= ") VALUES ("
        mSQL &= glbCompanyID & ","
        mSQL &= glbAppInfo.SHIP_ID & ","
        ' A free report has an empty EQUIP_CODE and ITEM_CODE 'F00'. Both REPORT_DATE and
        ' WORK_DATE are the creation time, and its run hours are 0.
        mSQL &= "''," '会社/Ship  Change SPEC
        mSQL &= "'F00',"
        mSQL &= DECODE_Date(mCreateDate, 8) & ","
        mSQL &= DECODE_Date(mCreateDate, 8) & ","
        mSQL &= "'FR',"
        mSQL &= sqlParamName("REPORT_USER") & ","
        mSQL &= "NULL,"
        mSQL &= "NULL,NULL,"
        mSQL &= "FALSE, FALSE, FALSE, FALSE, FALSE, FALSE, FALSE,"
        If getOptionValue("OPTION_FLAG17") = 1 Then mSQL &= "FALSE,"
        mSQL &= "0,"
        mSQL &= DECODE_Str(cmnVOY_No, 2) & ","
        mSQL &= DECODE_Str(cmnFile_No, 2) & ","
        mSQL &= "''"
        mSQL &= ");"

        Call setCommandObj(mDbCommand_W, Nothing, mSQL)
        ' REPORT_USER is the only placeholder, so it is the only parameter.
        Call addSqlParam(mDbCommand_W, "REPORT_USER", glbAppInfo.USER)
        log.InfoFormat("[DB] {0}", mSQL)
        mDbCommand_W.ExecuteNonQuery()

        ' The ID is read on the same connection before it closes, using the same per-database
        ' choice as appendWorkRep.
        If glbAppInfo.DB_TYPE = 0 Then
            mSQL = "SELECT @@IDENTITY;"
        Else
            mSQL = "SELECT LAST_INSERT_ID() FROM M_REPORT;"
        End If
        Call setCommandObj(mDbCommand, Nothing, mSQL)
        mRepID = mDbCommand.ExecuteScalar

        Call closeDatabase(DbCn)

        Call subDispose(mDbReader)
        Call subDispose(mDbCommand)
        Call subDispose(mDbCommand_W)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        Return mRepID
    End Function

    '
    '   機能：Total Run Hours取得処理
    '   戻値：Total Run Hours
    '   引数：p_PlnR        ：[I/ ]予定データ
    '       ：p_Date        ：[I/ ]日付
    '   備考：
    '
    Public Function calcTotalRunHRep(ByRef p_PlnR As Object, _
                                     ByVal pWkDate As Date) As Double
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' This projects linearly: run hours at the last update plus expected hours per month times
        ' the days since the update divided by the length of the following month. Example: 1000
        ' hours, 300 per month, a 31-day month and 15 days elapsed give 1000 + 300 × 15/31 ≈
        ' 1145.16. A NULL update date gives 0.
        If Not IsDBNull(p_PlnR.Item("RUN_HOURS_UPDATE")) Then
            Dim mRunDate As Date = convDate(p_PlnR.Item("RUN_HOURS_UPDATE"), 1)
            Dim mRunHours As Long = p_PlnR.Item("TOTAL_RUN_HOURS")
            Dim mRunRate As Long = NULLToZERO(p_PlnR.Item("EXPECTED_HOURS"))

            Dim mPastDate As Date
            Dim mDaysPerMonth As Long
            Dim mDaysFromLastUpdate As Long
            ' The month length is measured from the update date, so an update on the 31st before a
            ' 28-day month gives 28 days.
            mPastDate = DateAdd(DateInterval.Month, 1, mRunDate)
            mDaysPerMonth = DateDiff(DateInterval.Day, mRunDate, mPastDate)
            mDaysFromLastUpdate = DateDiff(DateInterval.Day, mRunDate, pWkDate)

            calcTotalRunHRep = mRunHours + mRunRate * (mDaysFromLastUpdate / mDaysPerMonth)
            ' A work date before the last update gives negative elapsed days; if the total falls
            ' below zero it is clamped to 0.
            If calcTotalRunHRep < 0 Then
                calcTotalRunHRep = 0
            End If
        Else
            calcTotalRunHRep = 0
        End If
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Function

    '
    '   機能：作業レポート削除
    '   引数：pWkdate   [I/ ]対象更新日付
    '       ：pRow      [I/ ]対象レポート行No.
    '   備考：
    '   Revision history : 2013/05/28 HQS機能追加対応
    Public Sub deleteWorkRep_STP(ByVal pWkdate As Date, ByVal pRow As Long)
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        Dim DbCn As Object = Nothing
        Dim cn As Object = Nothing
        Dim mDbCommand As Object = Nothing
        Dim mDbTran As Object = Nothing
        Dim mDbReader As Object = Nothing
        Dim mSQL As String
        Dim mRepID As Long
        Dim mAllPendingCleared As Boolean
        Dim mTempRepair As Boolean
        Dim mPendingRepair As Boolean
        '
        Dim pEcode As String = ""
        Dim pIcode As String = ""

        ' The codes come from columns 1 and 2 of row pRow on sheet 0 of the STP grid and are
        ' converted by GetOrgCode.
        Call GetOrgCode(frmMain.sprSTP.Sheets(0).Cells(pRow, 1).Value, frmMain.sprSTP.Sheets(0).Cells(pRow, 2).Value, pEcode, pIcode)

        DbCn = openDatabase(glbCNN_SHPDB)
        ' Two connections are used: DbCn holds the open reader and later serves the STP refresh,
        ' while cn carries the delete transaction.
        cn = openDatabase(glbCNN_SHPDB)

        'レポートID取得SQL
        If glbAppInfo.DB_TYPE = 0 Then
            mSQL = "SELECT TOP 1 * FROM M_REPORT "
            mSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
            mSQL &= "AND EQUIP_CODE=" & sqlParamName("EQUIP_CODE") & " AND ITEM_CODE=" & sqlParamName("ITEM_CODE") & " "
            mSQL &= "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
            mSQL &= "AND Format(WORK_DATE,'yyyyMMdd')='" & DECODE_Date(pWkdate, 12) & "';"
        Else
            mSQL = "SELECT * FROM M_REPORT "
            mSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
            mSQL &= "AND EQUIP_CODE=" & sqlParamName("EQUIP_CODE") & " AND ITEM_CODE=" & sqlParamName("ITEM_CODE") & " "
            mSQL &= "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
            mSQL &= "AND DATE_FORMAT(WORK_DATE,'%Y%m%d')='" & DECODE_Date(pWkdate, 12) & "' "
            mSQL &= "LIMIT 1;"
        End If
        Call setCommandObj(mDbCommand, DbCn, mSQL)
        Call addSqlParam(mDbCommand, "EQUIP_CODE", pEcode)
        Call addSqlParam(mDbCommand, "ITEM_CODE", pIcode)

        mDbReader = setDataReader(mDbCommand)
        If mDbReader.Read Then
            mRepID = mDbReader.Item("REPORT_ID")
            ' These flags from the found report are handed to deleteWorkReportSub along with its
            ' ID.
            mAllPendingCleared = mDbReader.Item("allPendingCleared")
            mTempRepair = mDbReader.Item("TEMP_REPAIR")
            mPendingRepair = mDbReader.Item("PENDING_REPAIR")

            'トランザクション
            If glbAppInfo.DB_TYPE = 0 Then
                ' DB_TYPE 0 uses ReadUncommitted isolation, and the other database uses its
                ' default.
                mDbTran = cn.BeginTransaction(IsolationLevel.ReadUncommitted)
            Else
                mDbTran = cn.BeginTransaction
            End If
            '作業レポート削除
            If deleteWorkReportSub(cn, mDbTran, mRepID, pEcode, pIcode, pWkdate, mAllPendingCleared, mTempRepair, mPendingRepair) Then

                mDbTran.Commit()

                'レポートデータの添付ファイル削除
                Select Case glbAppInfo.SYSMODE
                    Case 0
                        ' Attachment files are removed only after the commit, in SYSMODE 0 with
                        ' OPTION_FLAG10 above 0, matching the pattern ECode-ICode_ReportID-*.*.
                        If getOptionValue("OPTION_FLAG10") > 0 Then Call subDeleteFile(glbCheckSPATH, pEcode & "-" & pIcode & "_" & mRepID & "-*.*")
                End Select

                'STP
                Call RedispTargetSTP(DbCn, pEcode, pIcode, pWkdate, pWkdate, "", "DEL")

            Else
                mDbTran.Rollback()
            End If
        End If

        Call closeDataReader(mDbReader)
        Call closeDatabase(DbCn)
        Call closeDatabase(cn)

        Call subDispose(mDbReader)
        Call subDispose(mDbCommand)

        If getOptionValue("OPTION_FLAG10") = "1" And GetINIValue("LCA", "USE", "") = "1" Then
            Call getWorkData(pEcode, pIcode)
        End If

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

End Module
