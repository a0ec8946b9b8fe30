' Refreshes the long-term plan in one transaction and asks the user whether to keep the result. It
' may first write an overdue-rate snapshot for a judge date. It then copies each M_PLAN row's
' S-suffixed last, due and plan dates into the L-suffixed columns, stamps or adds a run-history
' row, and recounts for a month-end judge date. OK commits and runs the follow-on steps; Cancel
' rolls every transactional write back. Two connections to the same database are opened: writes go
' through appCmd2 on the second, which carries the transaction, so a reader on the first can stay
' open while rows are updated.
Option Strict Off
Option Explicit On

Partial Module mdlLTPTab
    ''' <summary>
    ''' Returns True only when the user confirms and the transaction is committed; on Cancel it
    ''' returns False after rollback.
    ''' </summary>
    Public Function LTP_Update() As Boolean
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        '***********************************************************************
        '   機能：LTP計画の更新
        '         １．LTPの計画を元データで洗い替え
        '         ２．黄色・赤色票一括印刷
        '   入力：
        '   出力：True:Success, False:Fail
        '   備考：
        '***********************************************************************
        Dim intRtc As Long
        Dim appCNN_SHPDB, appCNN_SHPDB2 As Object
        Dim appTrn As Object
        Dim appCmd, appCmd2 As Object
        Dim appDR As Object
        Dim strSQL As String
        Dim lngZAN As Long
        ' judgCond carries the judge date, count method, critical code and running totals, and is
        ' passed to updatePlnCnt, calcCount0 and calcCount1.
        Dim judgCond As S_CNTCALCPARM

        ' The wait cursor stays on through all the database work and is reset just before the
        ' confirmation dialog appears.
        frmMain.Cursor = Cursors.WaitCursor

        '   計算：past param setting
        judgCond.CountMethod = "0"
        judgCond.DerivaryDate = getShipDelivery()
        judgCond.NowDate = Now

        ' The first connection serves the scalar lookups and the open data readers. The second
        ' connection, opened next, receives the transaction.
        appCNN_SHPDB = openDatabase(glbCNN_SHPDB)
        Call setCommandObj(appCmd, appCNN_SHPDB, "")

        appCNN_SHPDB2 = openDatabase(glbCNN_SHPDB)
        Call setCommandObj(appCmd2, appCNN_SHPDB2, "")

        '   計算：past param setting
        judgCond.C_SMS_CODE = getCriticalCode()
        ' The critical code splits every count below into non-critical totals and critical (C_)
        ' totals.
        judgCond.C_SMS_CODE_Exists = True
        judgCond.CountMethod = CStr(glbAppOpt.valCOUNT_METHOD)

        '   計画・超過率履歴との照合用判定日
        Dim dteCount As Date
        ' The judge date is one day before the D_TYPE2 form of the current date, and it keys the
        ' overdue-rate lookup and snapshot.
        dteCount = convDate(judgCond.NowDate, enmDate.D_TYPE2)
        dteCount = DateAdd(DateInterval.Day, -1, dteCount)
        Dim intYear As Short : Dim strYear As Date
        Dim dteJudgeDate As Date

        strYear = convDate(dteCount, enmDate.D_TYPE2)
        dteJudgeDate = dteCount

        judgCond.Judge_Date = dteJudgeDate

        ' 計画・超過率の履歴が取られているかチェック
        strSQL = "SELECT COUNT(*) FROM T_LTP_IMP_EXP_HISTORY "
        ' A non-zero count means LTP run history already exists for this company, ship and
        ' department.
        strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"

        ' Every query is written for department 'E'. When INIT_DEPT is 0, it is rewritten to match
        ' every other department instead.
        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")

        Call setCommandObj(appCmd, Nothing, strSQL)
        intYear = CShort(appCmd.ExecuteScalar())

        ' 超過率履歴のカウントを行うかどうかチェック
        strSQL = "SELECT COUNT(*) FROM T_OVERDUE_RATE "
        ' Counts overdue-rate rows whose EXPORT_DATE, formatted as yyyyMMdd, equals the judge
        ' date. Access needs FORMAT and the other database type needs DATE_FORMAT for the same
        ' comparison.
        strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        '### 2018.07.31 MySQL対応 S ########################################################################
        If glbAppInfo.DB_TYPE = 0 Then
            'Access用
            strSQL = strSQL & "AND FORMAT(EXPORT_DATE, 'yyyyMMdd')= '" & DECODE_Date(judgCond.Judge_Date, enmDate.D_TYPE12) & "';"
        Else
            '掲載日カラムを使用してカウント
            strSQL = strSQL & "AND DATE_FORMAT(EXPORT_DATE, '%Y%m%d')= '" & DECODE_Date(judgCond.Judge_Date, enmDate.D_TYPE12) & "';"
        End If
        ' Only the DEPT_CODE test is rewritten here; a broad "='E'" replacement could also hit
        ' other literals in the string.
        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        '### 2018.07.31 MySQL対応 E ########################################################################
        Call setCommandObj(appCmd, Nothing, strSQL)

        ' Zero means no snapshot has been stored for the judge date yet.
        judgCond.JudgeFlags = appCmd.ExecuteScalar

        If glbAppInfo.DB_TYPE = 0 Then
            ' Every write from here on goes through appCmd2 under appTrn. Nothing is permanent
            ' until the Commit after the user clicks OK.
            appTrn = appCNN_SHPDB2.BeginTransaction(System.Data.IsolationLevel.ReadUncommitted)
            appCmd2.Transaction = appTrn
        Else
            appTrn = setTransaction(appCNN_SHPDB2, appCmd2)
        End If
        ' True for this first counting pass; it is set to False before the month-end recount.
        judgCond.UpdateHistory = True

        ' ｶｳﾝﾄ総数初期化
        judgCond.AllItemCnt = 0
        judgCond.OverDueCnt = 0
        judgCond.C_AllItemCnt = 0
        judgCond.C_OverDueCnt = 0

        ' 2011/04/08 超過率履歴が作成されていないがＬＴＰはあるという状態の場合、contパラメータに０を設定する
        If intYear > 0 And judgCond.JudgeFlags = 0 Then

            ' 2011/02/03 追加
            If CInt(judgCond.CountMethod) = 0 Then '標準
                ' This block runs only when LTP history exists but no snapshot exists for the
                ' judge date. With the standard count method (0), pln_00 is first set to 1 on
                ' every non-F00, non-deleted item whose DUE_DATE_S is on or before the judge date
                ' and that has no EXT_JOB_TYPE.
                strSQL = "UPDATE M_PLAN SET pln_00=1 "

                strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "

                ' The explicit IS NULL test is needed because in SQL a NULL APPLICATION_FLAG fails
                ' a <> comparison and would otherwise be dropped.
                strSQL = strSQL & "AND ITEM_CODE<>'F00' AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "

                '   ＬＴＰ
                strSQL = strSQL & "AND DUE_DATE_S<=" & DECODE_Date(judgCond.Judge_Date, enmDate.D_TYPE7)

                'NULLに対する比較はエラーになるため、OracleEXTJOB用定期検査（2018年2月導入)と抵触する項目（2018年3月）を除外
                '### 2018.03.27 船挌より追加 S ####################################################################
                strSQL = strSQL & "AND (EXT_JOB_TYPE IS NULL OR EXT_JOB_TYPE='') ;"
                '### 2018.03.27 船挌より追加 E ####################################################################

                If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")

                Call setCommandObj(appCmd2, Nothing, strSQL)
                log.InfoFormat("[DB] {0}", strSQL)
                ' This runs inside the transaction, so the sum below must use the same command and
                ' connection to see these uncommitted values.
                appCmd2.executeNonQuery()
            End If

            ' 総数ｶﾚﾝﾄ
            strSQL = "SELECT SUM(pln_00) FROM M_PLAN "
            strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "

            ' Non-critical total: the critical code is excluded, and rows with a NULL SMS_CODE are
            ' kept explicitly.
            strSQL = strSQL & "AND (SMS_CODE<>'" & judgCond.C_SMS_CODE & "' OR SMS_CODE IS NULL) "
            strSQL = strSQL & "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL);"

            If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")

            Call setCommandObj(appCmd2, Nothing, strSQL)
            ' NULLToZERO covers SUM returning NULL when no rows match.
            judgCond.AllItemCnt = NULLToZERO(appCmd2.ExecuteScalar)

            ' 超過数ｶﾚﾝﾄ
            strSQL = Replace(strSQL, "pln_00", "cnt_00")
            Call setCommandObj(appCmd, Nothing, strSQL)
            judgCond.OverDueCnt = NULLToZERO(appCmd.ExecuteScalar)
            If CInt(judgCond.CountMethod) = 1 Then   '   1:逆（期限内ｶｳﾝﾄ）
                ' With count method 1, cnt_00 holds items still within their deadline, so overdue
                ' is the difference. For example, 200 planned and 190 in time gives 10 overdue.
                judgCond.OverDueCnt = judgCond.AllItemCnt - judgCond.OverDueCnt
            End If

            ' 重要部品の超過率用
            ' 総数ｶﾚﾝﾄ
            strSQL = "SELECT SUM(pln_00) FROM M_PLAN "
            strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
            ' Critical total: only rows whose SMS_CODE equals the critical code.
            strSQL = strSQL & "AND SMS_CODE='" & judgCond.C_SMS_CODE & "' AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL);"

            ' The narrower replacement keeps the SMS_CODE literal intact, even if the critical
            ' code itself were E.
            If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")

            Call setCommandObj(appCmd2, Nothing, strSQL)
            judgCond.C_AllItemCnt = NULLToZERO(appCmd2.ExecuteScalar)
            ' 超過数ｶﾚﾝﾄ
            strSQL = Replace(strSQL, "pln_00", "cnt_00")
            Call setCommandObj(appCmd, Nothing, strSQL)
            judgCond.C_OverDueCnt = NULLToZERO(appCmd.ExecuteScalar)
            If CInt(judgCond.CountMethod) = 1 Then   '   1:逆（期限内ｶｳﾝﾄ）
                ' The same in-time-to-overdue conversion as above, applied to the critical counts.
                judgCond.C_OverDueCnt = judgCond.C_AllItemCnt - judgCond.C_OverDueCnt
            End If

            ' 日付の入力チェック（入力済みの場合処理を中止）
            strSQL = "SELECT COUNT(*) FROM T_OVERDUE_RATE "
            strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
            '### 2018.07.31 MySQL対応 S ########################################################################
            If glbAppInfo.DB_TYPE = 0 Then
                'Access用
                strSQL = strSQL & "AND FORMAT(EXPORT_DATE,'yyyyMMdd')='" & DECODE_Date(judgCond.Judge_Date, enmDate.D_TYPE12) & "';"
            Else
                '掲載日カラムを使用してカウント
                strSQL = strSQL & "AND DATE_FORMAT(EXPORT_DATE,'%Y%m%d')='" & DECODE_Date(judgCond.Judge_Date, enmDate.D_TYPE12) & "';"
            End If

            If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
            '### 2018.07.31 MySQL対応 E ########################################################################

            Call setCommandObj(appCmd, Nothing, strSQL)
            ' The snapshot row is inserted only if none exists yet for this export date, so one
            ' judge date never gets two rows.
            If NULLToZERO(appCmd.ExecuteScalar) = 0 Then

                strSQL = "INSERT INTO T_OVERDUE_RATE (COMPANY_ID, SHIP_ID, DEPT_CODE, EXECUTE_DATE, EXPORT_DATE, OVERDUE_E, ALLITEM_E, C_OVERDUE_E, C_ALLITEM_E) "
                strSQL = strSQL & "VALUES("

                strSQL = strSQL & glbCompanyID & ","
                strSQL = strSQL & glbAppInfo.SHIP_ID & ","
                ' The stored department code follows INIT_DEPT in the same way as the filters: 'D'
                ' when it is 0, 'E' otherwise.
                strSQL = strSQL & IIf(glbAppInfo.INIT_DEPT = 0, "'D'", "'E'") & ","
                strSQL = strSQL & DECODE_Date(judgCond.NowDate, enmDate.D_TYPE7) & ","
                ' EXECUTE_DATE records when the run happened. EXPORT_DATE records the judge date,
                ' which is the value the existence checks compare.
                strSQL = strSQL & DECODE_Date(judgCond.Judge_Date, enmDate.D_TYPE7) & ","

                strSQL = strSQL & judgCond.OverDueCnt & ","
                strSQL = strSQL & judgCond.AllItemCnt & ","
                strSQL = strSQL & judgCond.C_OverDueCnt & ","
                strSQL = strSQL & judgCond.C_AllItemCnt & ");"

                ' Renames the four count columns for the other department, for example C_OVERDUE_E
                ' becomes C_OVERDUE_D. No other part of the statement contains "_E".
                If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "_E", "_D")

                Call setCommandObj(appCmd2, Nothing, strSQL)
                log.InfoFormat("[DB] {0}", strSQL)
                appCmd2.ExecuteNonQuery()
                ' NoCount True means a snapshot was written in this run, which selects the
                ' detailed confirmation dialog later.
                judgCond.NoCount = True

            Else
                ' When a snapshot already exists, none is written. updatePlnCnt still runs next in
                ' both branches, through the transaction.
                judgCond.NoCount = False
            End If
            '判定日によるカウントの実行
            '（船舶はExecute_Flag関係なくindateからカウント）
            Call updatePlnCnt(appCNN_SHPDB2, 3, "", "", 0, 0, appTrn)
        End If

        '##########################################################################
        '　2015/08/04  追加　S

        '　EXE判定をする前にデータを一旦保存する
        Dim intDate As Date
        Dim intTypeAll As Long
        Dim intTypeOver As Long
        Dim intC_TypeAll As Long
        Dim intC_TypeOver As Long

        ' These values are copied now because judgCond gets a new judge date and is handed to
        ' calcCount0 or calcCount1 below. The dialog shows the judge-date figures, not the
        ' month-end ones.
        intTypeAll = judgCond.AllItemCnt
        intTypeOver = judgCond.OverDueCnt

        intC_TypeAll = judgCond.C_AllItemCnt
        intC_TypeOver = judgCond.C_OverDueCnt
        intDate = judgCond.Judge_Date

        '　2015/08/04  追加　E
        '##########################################################################

        '   Original-Plan Data's total down.
        strSQL = "SELECT COUNT(*) FROM M_PLAN "
        ' This count uses the same filter as the row loop below, so the progress bar maximum
        ' equals the number of rows visited.
        strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        strSQL = strSQL & "AND ITEM_CODE<>'F00' "

        'NULLに対する比較はエラーになるため、OracleEXTJOB用定期検査（2018年2月導入)と抵触する項目（2018年3月）を除外
        '### 2018.03.27 船挌より追加 S ####################################################################
        strSQL = strSQL & "AND (EXT_JOB_TYPE IS NULL OR EXT_JOB_TYPE='');"
        '### 2018.03.27 船挌より追加 E ####################################################################

        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")

        Call setCommandObj(appCmd, Nothing, strSQL)
        lngZAN = NULLToZERO(appCmd.ExecuteScalar)

        ' Update records use M_PLAN.
        Dim f As New dlgProgress
        f.MsgNo = 1
        f.Show()
        ' lngZAN sets the bar range; each loop pass adds one.
        f.ProgressBar1.Maximum = lngZAN
        System.Windows.Forms.Application.DoEvents()

        ' M_PLANの残が無くならないかもしれない対策として、ループの中で
        ' ALL-ITEM-NOWがNULLのM_PLANがあればそれは処理しない、にする
        strSQL = "SELECT * FROM M_PLAN "
        strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        strSQL = strSQL & "AND M_PLAN.ITEM_CODE<>'F00' "

        'NULLに対する比較はエラーになるため、OracleEXTJOB用定期検査（2018年2月導入)と抵触する項目（2018年3月）を除外
        '### 2018.03.27 船挌より追加 S ####################################################################
        strSQL = strSQL & "AND (EXT_JOB_TYPE IS NULL OR EXT_JOB_TYPE='');"
        '### 2018.03.27 船挌より追加 E ####################################################################

        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")

        Call setCommandObj(appCmd, Nothing, strSQL)
        ' The reader stays open on the first connection while each UPDATE goes through appCmd2 on
        ' the second connection.
        appDR = setDataReader(appCmd)
        Do While appDR.Read()

            strSQL = "UPDATE M_PLAN SET "
            '#### 2015.01.26 デグレ対応 s ############################################
            ' LAST, DUEだけを設定して基準実施日のPLAN_DATE_Lは設定していなかったのを追加
            '#### 2015.01.27 注意：予備、SG時でL設定項目が飛んだのを修正 S    ##########
            ' LAST,DUE,PLANすべてを設定するように変更
            strSQL = strSQL & "LAST_DATE_L=" & DECODE_Date(appDR.Item("LAST_DATE_S"), enmDate.D_TYPE7) & ","
            strSQL = strSQL & "DUE_DATE_L=" & DECODE_Date(appDR.Item("DUE_DATE_S"), enmDate.D_TYPE7) & ","
            strSQL = strSQL & "PLAN_DATE_L=" & DECODE_Date(appDR.Item("PLAN_DATE_S"), enmDate.D_TYPE7) & " "
            '#### 2015.01.27 注意：予備、SG時でL設定項目が飛んだのを修正 E    ##########
            '#### 2015.01.26 デグレ対応 e ############################################
            strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
            ' The update is keyed by EQUIP_CODE and ITEM_CODE within the company, ship and
            ' department, so rows sharing that pair all receive the dates of each row read.
            strSQL = strSQL & "AND EQUIP_CODE='" & appDR.Item("EQUIP_CODE") & "' AND ITEM_CODE='" & appDR.Item("ITEM_CODE") & "';"

            ' Only the department test is rewritten, because an EQUIP_CODE or ITEM_CODE value of E
            ' must stay unchanged.
            If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")

            Call setCommandObj(appCmd2, Nothing, strSQL)
            log.InfoFormat("[DB] {0}", strSQL)
            appCmd2.ExecuteNonQuery()

            f.ProgressBar1.Value += 1   '   progress up.
            ' DoEvents lets the progress dialog repaint during the long loop.
            System.Windows.Forms.Application.DoEvents()
        Loop
        ' The reader must be closed before appCmd is reused for the history query.
        Call closeDataReader(appDR)

        f.Close()
        System.Windows.Forms.Application.DoEvents()

        ' LTP実行履歴更新
        strSQL = "SELECT SERIAL FROM T_LTP_IMP_EXP_HISTORY "
        strSQL = strSQL & "WHERE EXECUTE_DATE=(SELECT Max(EXECUTE_DATE) As MX FROM T_LTP_IMP_EXP_HISTORY "
        strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E') "
        strSQL = strSQL & "AND EXPORT_FLAG=FALSE AND IMPORT_FLAG=FALSE "
        ' Looks for the newest history row, by EXECUTE_DATE, that has neither its export nor its
        ' import flag set.
        strSQL = strSQL & "AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"

        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")

        Call setCommandObj(appCmd, Nothing, strSQL)
        appDR = setDataReader(appCmd)
        ' If such a row exists, it is reused: its execute date, update date and user are stamped
        ' instead of adding a new row.
        If (appDR.Read()) Then
            strSQL = "UPDATE T_LTP_IMP_EXP_HISTORY SET "
            strSQL = strSQL & "EXECUTE_DATE=" & DECODE_Date(judgCond.NowDate, enmDate.D_TYPE8) & ","
            strSQL = strSQL & "UPDATE_DATE=" & DECODE_Date(judgCond.NowDate, enmDate.D_TYPE7) & ","
            ' Single quotes in the user name are doubled so the SQL literal stays well formed.
            strSQL = strSQL & "UPDATE_USER='" & Replace(glbAppInfo.USER, "'", "''") & "'"
            strSQL = strSQL & " WHERE SERIAL=" & appDR.Item("SERIAL")

            Call setCommandObj(appCmd2, Nothing, strSQL)
            log.InfoFormat("[DB] {0}", strSQL)
            appCmd2.ExecuteNonQuery()

        Else
            ' The first reader is closed before appCmd runs the second lookup.
            Call closeDataReader(appDR)


            strSQL = "SELECT UPDATE_DATE, UPDATE_USER FROM T_LTP_IMP_EXP_HISTORY "
            strSQL = strSQL & "WHERE EXECUTE_DATE=(SELECT Max(EXECUTE_DATE) As MX FROM T_LTP_IMP_EXP_HISTORY "
            strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E') "
            strSQL = strSQL & "AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"

            If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")

            Call setCommandObj(appCmd, Nothing, strSQL)

            appDR = setDataReader(appCmd)
            Dim lngFlg As Boolean = False
            If (appDR.Read()) Then

                '### 2016.12.15 Mod
                If convDate(appDR.Item("UPDATE_DATE"), enmDate.D_TYPE1) = convDate(judgCond.NowDate, enmDate.D_TYPE1) And
                   DECODE_Str(appDR.Item("UPDATE_USER"), 0) = glbAppInfo.USER Then
                    ' A matching update date (compared in D_TYPE1 form) and the same user on the
                    ' newest row mean this user already has a row for today, so no new row is
                    ' inserted.
                    lngFlg = True
                End If
            End If

            If Not lngFlg Then
                '#### 2015.01.16 シールケース #1688 s ####################################
                '　挿入文にIMPORT_FLAG,EXPORT_FLAGを増やす
                '#### 2015.01.08 シールケース #1747 s ####################################

                strSQL = "INSERT INTO T_LTP_IMP_EXP_HISTORY (COMPANY_ID, SHIP_ID, DEPT_CODE, EXECUTE_DATE, UPDATE_DATE, UPDATE_USER"

                ' In SYSMODE 2 the new row is written with both the import and export flags set to
                ' TRUE.
                If glbAppInfo.SYSMODE = 2 Then
                    strSQL = strSQL & ",IMPORT_FLAG, EXPORT_FLAG"
                End If

                strSQL = strSQL & ") VALUES ("
                strSQL = strSQL & glbCompanyID & ","
                strSQL = strSQL & glbAppInfo.SHIP_ID & ","
                strSQL = strSQL & IIf(glbAppInfo.INIT_DEPT = 0, "'D'", "'E'") & ","
                strSQL = strSQL & DECODE_Date(judgCond.NowDate, enmDate.D_TYPE8) & ","
                strSQL = strSQL & DECODE_Date(judgCond.NowDate, enmDate.D_TYPE7) & ","
                strSQL = strSQL & "'" & Replace(glbAppInfo.USER, "'", "''") & "'"
                If glbAppInfo.SYSMODE = 2 Then
                    strSQL = strSQL & ",TRUE,TRUE"
                End If
                strSQL = strSQL & ");"

                If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "'E'", "'D'")

                Call setCommandObj(appCmd2, Nothing, strSQL)
                log.InfoFormat("[DB] {0}", strSQL)
                appCmd2.ExecuteNonQuery()

            End If

        End If
        ' Closes whichever reader is current: the first one in the update branch, the second
        ' otherwise.
        Call closeDataReader(appDR)

        ' 翌月（＝－１）末の超過数と計画数をカウントする
        dteCount = convDate(judgCond.NowDate, enmDate.D_TYPE2)
        ' Adding one month and then subtracting one day gives the last day of the month that
        ' starts at the D_TYPE2 date. For example, 1 June becomes 1 July, then 30 June.
        dteCount = DateAdd(DateInterval.Month, 1, dteCount)
        dteCount = DateAdd(DateInterval.Day, -1, dteCount)
        strYear = convDate(dteCount, enmDate.D_TYPE2)
        dteJudgeDate = dteCount
        judgCond.Judge_Date = dteJudgeDate
        ' This second pass reuses judgCond with the month-end date and writes through the same
        ' transaction, so Cancel undoes it as well.
        judgCond.UpdateHistory = False
        If CInt(judgCond.CountMethod) = 1 Then
            Call calcCount1(appCNN_SHPDB2, dteJudgeDate, strYear, judgCond, appTrn, "", "", 5)
        Else
            Call calcCount0(appCNN_SHPDB2, dteJudgeDate, strYear, judgCond, appTrn, "", "", 5)
        End If

        frmMain.Cursor = Cursors.Default

        ' If a snapshot was written in this run, the detailed dialog with the saved counts is
        ' shown. Otherwise a plain OK/Cancel message is shown.
        If judgCond.NoCount Then
            '　計画数と超過数を表示して、ＬＴＰ計画の更新の最終確認モードにする。
            Dim f0 As New dlgPlanUpdate1
            f0.lblMPN.Text = intTypeAll.ToString   ' 計画数
            f0.lblOSN.Text = intTypeOver.ToString      ' 超過数
            With f0.lblRateN
                If intTypeAll <> 0 Then
                    ' The rate is overdue divided by planned, times 100, shown to two decimals.
                    ' For example, 7 of 250 gives 2.80. A zero total is shown as 0.00 to avoid
                    ' dividing by zero.
                    .Text = String.Format("{0:0.00}", intTypeOver / intTypeAll * 100)
                Else
                    .Text = "0.00"
                End If
                ' The colour bands are: below 1 green, 1 up to 3 blue, 3 up to 6 brown, and 6 or
                ' more red. A rate of 2.80 falls in the blue band.
                Select Case CDbl(.Text)    ' 2008/07/22 - Start    ' 色付け
                    Case Is < 1
                        .ForeColor = Color.Green        ' 緑.
                    Case Is < 3
                        .ForeColor = Color.Blue         ' 青.
                    Case Is < 6
                        .ForeColor = Color.Brown        ' 茶.(黄色いのは表示できないため)
                    Case Else
                        .ForeColor = Color.Red          ' 赤.
                End Select            ' 2008/07/22 - End
            End With
            '  ‘00’計画以外
            f0.lblMPC.Text = intC_TypeAll.ToString   ' 計画数
            f0.lblOSC.Text = intC_TypeOver.ToString      ' 超過数
            With f0.lblRateC
                If intC_TypeAll <> 0 Then
                    ' The same rate calculation and colour bands are applied to the critical-item
                    ' counts.
                    .Text = String.Format("{0:0.00}", intC_TypeOver / intC_TypeAll * 100)
                Else
                    .Text = "0.00"
                End If
                Select Case CDbl(.Text)    ' 2008/07/22 - Start    ' 色付け
                    Case Is < 1
                        .ForeColor = Color.Green        ' 緑.
                    Case Is < 3
                        .ForeColor = Color.Blue         ' 青.
                    Case Is < 6
                        .ForeColor = Color.Brown        ' 茶.(黄色いのは表示できないため)
                    Case Else
                        .ForeColor = Color.Red          ' 赤.
                End Select            ' 2008/07/22 - End
            End With
            ' 2015/01/23 パラメータ掲載日として現在の日時では無くExceもしくはシップからのインポート日時とする
            f0.lblStatusOn.Text += Format(intDate, glbAppOpt.strDATE_FMT)   ' 評価日
            intRtc = f0.ShowDialog(frmMain)
        Else

            glbMSG = setIfLangText("If [OK] button was selected, 'Original Plan' would be updated.",
                               "[OK]ボタンを選択すると、作業計画が更新されます。")
            Dim msgTitle = setIfLangText("Original Plan Update",
                               "作業計画の更新")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            intRtc = gclsMessageBox.Show(glbMSG, msgTitle, MessageBoxButtons.OKCancel, MessageBoxIcon.Information, CType(-1, MessageBoxDefaultButton))
        End If

        ' Both return paths are compared with MsgBoxResult.Ok, which has the same value as
        ' DialogResult.OK.
        If intRtc = MsgBoxResult.Ok Then
            '  ＯＫの場合、それまでの計画データを一旦更新する。
            '  What, Update Original-Plan Data.
            log.WarnFormat("[UI] Click OK")
            ' Commit makes all of this run's writes permanent, including those made by
            ' updatePlnCnt and the calcCount routine.
            appTrn.Commit()
            LTP_Update = True

            frmMain.Cursor = Cursors.WaitCursor
            ' PreparationAlert runs on the first connection, which is outside the transaction. It
            ' runs only after the commit, so it sees the committed data.
            Call PreparationAlert(judgCond.NowDate, appCNN_SHPDB, Nothing)
            frmMain.Cursor = Cursors.Default

        Else
            log.WarnFormat("[UI] Click Cancel")
            ' Rollback discards every write made through appTrn, including the pln_00 update, the
            ' snapshot, the copied L dates and the history row.
            appTrn.Rollback()
            LTP_Update = False
        End If

        ' Both connections are closed before the command, reader and transaction objects are
        ' disposed.
        Call closeDatabase(appCNN_SHPDB)
        Call closeDatabase(appCNN_SHPDB2)

        Call subDispose(appDR)
        Call subDispose(appCmd)
        Call subDispose(appCmd2)
        Call subDispose(appTrn)

        '   LCA Work's regist
        If intRtc = MsgBoxResult.Ok Then

            ' Work data is registered only after a confirmed update, and only when option flag 10
            ' and the LCA USE setting are both "1".
            If (getOptionValue("OPTION_FLAG10") = "1") And (GetINIValue("LCA", "USE", "") = "1") Then
                Console.WriteLine("LTP UP {0}", Now.ToString("HH:mm:ss"))

                ' The console lines before and after this call print timestamps around it.
                getWorkDataALL()

                Console.WriteLine("LTP UP {0}", Now.ToString("HH:mm:ss"))
            End If
        End If

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Function

End Module
