' Soft-deletes one work report and rewinds the maintenance plan row for its equipment and item so
' it reflects the history that remains. Reads go through a second connection opened on the ship
' database (myCmd), while every write goes through the caller's connection and transaction
' (myCmdSub). Attachment files of the report are removed from disk first, then the report's
' position in its history decides the path. If another live report is newer, the report is only
' flagged 'D'. If it is the newest or the only live one, M_PLAN dates, run hours and repair flags
' are recomputed, the caller's transaction is committed and replaced, and the plan cache is
' recalculated in the new transaction.
Imports System.Data.OleDb
Imports System.Data.SqlTypes
Imports System.IO
Imports System.Reflection
Imports Newtonsoft.Json


Partial Module mdlWorkRep

    '**********************************************************************************
    'Description   作業実績履歴を削除する
    'Parameters    p_conn      : (I/O)  接続オブジェクト
    '              p_tran      : (I/O)  トランザクションオブジェクト
    '              pSerial     : (I)    シリアル番号
    '              pEquipCode  : (I)    装置コード
    '              pItemCode   : (I)    項目コード
    '              pWorkDate   : (I)    工事日
    '              pCleared    : (I)    クリアの履歴状況（True:含む)
    '              pTempRepair : (I)    暫定修理の有無
    '              pPendRepair : (I)    修理手配の有無
    'Returns       正常終了:True / 異常終了:False
    '**********************************************************************************
    Public Function deleteWorkReportSub(ByRef p_conn As Object, ByRef p_tran As Object, _
                                   ByVal pSerial As Long, _
                                   ByVal pEquipCode As String, _
                                   ByVal pItemCode As String, _
                                   ByVal pWorkDate As Date, _
                                   ByVal pCleared As Boolean, _
                                   ByVal pTempRepair As Boolean, _
                                   ByVal pPendRepair As Boolean) As Boolean
        ' Every local starts empty so the disposal calls after the Try block can run even when an
        ' early step fails.
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod.Name)
        Dim myShipDB As Object = Nothing
        Dim myCmd As Object = Nothing
        Dim myCmdSub As Object = Nothing
        Dim mySql As String
        Dim myDr As Object = Nothing
        Dim mySingleFlag As Boolean = False
        Dim existLastReport As Boolean = False
        Dim myDueDate As Date
        Dim myCommitFlag As Boolean
        Dim myReportDate As Date
        Dim myTRHour As Double = 0
        Dim myFirstFlag As Boolean = False
        Dim myLastFlag As Boolean = False
        Dim cutOffDate As DateTime
        Dim isHqsJob As Object = Nothing
        Dim myConfirmFlag As Boolean

        'データベースのオープン
        myShipDB = openDatabase(glbCNN_SHPDB)

        'コマンドオブジェクトのセット
        setCommandObj(myCmd, myShipDB, "")
        ' myCmdSub is bound to the caller's connection and transaction, so its UPDATEs share the
        ' caller's unit of work. myCmd reads through the separately opened ship database.
        setCommandObj(myCmdSub, p_conn, "")
        myCmdSub.Transaction = p_tran

        ' Any exception is logged and turned into a False return. p_tran is not rolled back in
        ' this method.
        Try

            'SQL文に埋め込む値のエスケープ
            Dim sqlEquipCode As String = Replace(pEquipCode, "'", "''")
            Dim sqlItemCode As String = Replace(pItemCode, "'", "''")
            ' Quotes are doubled for every database type. Backslashes are doubled as well when
            ' DB_TYPE is not 0, the same value that later selects LIMIT 1 instead of TOP 1.
            If glbAppInfo.DB_TYPE <> 0 Then
                sqlEquipCode = Replace(sqlEquipCode, "\", "\\")
                sqlItemCode = Replace(sqlItemCode, "\", "\\")
            End If

            '作業実績参照SQL文作成
            mySql = "SELECT * FROM M_REPORT WHERE REPORT_ID=" & pSerial & ";"

            'SQL文のセット
            setCommandObj(myCmd, Nothing, mySql)
            '該当データの読み込み
            myDr = setDataReader(myCmd)
            ' When no row has this REPORT_ID, nothing is deleted from disk and myConfirmFlag keeps
            ' its default. The method still goes on to the later queries.
            If myDr.Read() Then
                Dim reportType As String = DECODE_Str(myDr("REPORT_TYPE"), 0)
                ' A file is deleted only when no other report still lists it.
                If (getOptionValue("OPTION_FLAG17") = 1 And (reportType = "T" Or reportType = "FT")) Then ' [System Managerモード]作業実績の暫定・追加報告の添付は削除するを使用しない
                    ' TR_HISTORY holds JSON that TRHManager parses into TRHistory entries. Each
                    ' entry carries separate lists of ship-side and HQS-side attachment names.
                    Dim strTrHistory As String = DECODE_Str(myDr("TR_HISTORY"), 0)
                    If strTrHistory <> "" Then
                        Dim myTrHistoryManager = New TRHManager()
                        myTrHistoryManager.FromJson(strTrHistory)
                        Dim listRow As List(Of TRHistory) = myTrHistoryManager.GetHistories()

                        If Not IsNothing(listRow) Then
                            For Each trHistory As TRHistory In listRow
                                '船内添付ファイルの削除
                                For Each sbs_attach As String In trHistory.sbs_attachments
                                    ' The second argument to checkAttachmentTRHistory marks
                                    ' whether the name is checked as a ship-side (False) or
                                    ' HQS-side (True) attachment. pSerial is passed as well.
                                    If Not checkAttachmentTRHistory(sbs_attach, False, pSerial) Then
                                        File.Delete(glbAttachPATH & "\" & sbs_attach)
                                    End If
                                Next

                                '本社添付ファイルの削除
                                For Each hqs_attach As String In trHistory.hqs_attachments
                                    If Not checkAttachmentTRHistory(hqs_attach, True, pSerial) Then
                                        File.Delete(glbAttachPATH & "\HQS\" & hqs_attach)
                                    End If
                                Next

                            Next
                        End If
                    End If
                Else
                    '船内添付ファイルの削除
                    Dim myAttachment() As String
                    ' Attachment is a comma-separated list. Splitting "a.pdf,,b.pdf" gives three
                    ' items, and the empty middle one is skipped by the <> "" test.
                    myAttachment = Split(DECODE_Str(myDr("Attachment"), 0), ",")
                    For afterCount As Short = 0 To myAttachment.Length - 1
                        If myAttachment(afterCount) <> "" Then
                            If Not checkAttachment(myAttachment(afterCount), pSerial) Then
                                File.Delete(glbAttachPATH & "\" & myAttachment(afterCount))
                            End If
                        End If
                    Next afterCount
                    '本社添付ファイルの削除
                    myAttachment = Split(DECODE_Str(myDr("Attachment_HQS"), 0), ",")
                    ' The same split and skip rule is applied to Attachment_HQS, and each name is
                    ' checked with checkAttachment against pSerial.
                    For afterCount As Short = 0 To myAttachment.Length - 1
                        If myAttachment(afterCount) <> "" Then
                            If Not checkAttachment(myAttachment(afterCount), pSerial) Then
                                File.Delete(glbAttachPATH & "\" & myAttachment(afterCount))
                            End If
                        End If
                    Next afterCount
                End If

                myConfirmFlag = myDr("CONFIRM_FLAG")
            End If

            ' The reader must be closed before myCmd is reused for the scalar queries that follow.
            closeDataReader(myDr)

            '作業実績参照SQL文作成
            mySql = "SELECT REPORT_DATE FROM M_REPORT WHERE REPORT_ID=" & pSerial & ";"

            'SQL文のセット
            setCommandObj(myCmd, Nothing, mySql)

            ' Keeps the deleted report's own REPORT_DATE. It is compared later with lastUpdateDate
            ' to decide whether the long-term dates (DUE_DATE_L, LAST_DATE_L) are reset.
            myReportDate = myCmd.ExecuteScalar

            '作業実績参照SQL文作成
            mySql = "SELECT EXT_JOB_TYPE FROM M_REPORT WHERE REPORT_ID=" & pSerial & ";"

            'SQL文のセット
            setCommandObj(myCmd, Nothing, mySql)

            ' EXT_JOB_TYPE returns DBNull when the column is null. The DBNull test must come first
            ' so that IsNullOrEmpty only sees a real value.
            isHqsJob = myCmd.ExecuteScalar

            ' glbHQSJob is a global that this method only ever sets to True. It switches both
            ' M_PLAN updates and the due-date choice to the long-term columns.
            If (Not IsDBNull(isHqsJob)) Then
                If Not String.IsNullOrEmpty(isHqsJob) Then
                    glbHQSJob = True
                End If
            End If

            ' Finds the newest live report (flag not 'D') for the same company, ship, equipment
            ' and item. When no row matches, NULLToZERO turns the missing value into 0, which is
            ' then compared with pSerial to set myLastFlag.
            If glbAppInfo.DB_TYPE = 0 Then
                mySql = "SELECT TOP 1 REPORT_ID FROM M_REPORT "
                mySql &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                mySql &= "AND EQUIP_CODE='" & sqlEquipCode & "' AND ITEM_CODE='" & sqlItemCode & "' "
                mySql &= "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
                mySql &= "ORDER BY WORK_DATE DESC;"
            Else
                mySql = "SELECT REPORT_ID FROM M_REPORT "
                mySql &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                mySql &= "AND EQUIP_CODE='" & sqlEquipCode & "' AND ITEM_CODE='" & sqlItemCode & "' "
                mySql &= "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
                mySql &= "ORDER BY WORK_DATE DESC LIMIT 1;"
            End If

            'SQL文のセット
            setCommandObj(myCmd, Nothing, mySql)

            '削除する作業実績が最新の場合
            If CLng(NULLToZERO(myCmd.ExecuteScalar)) = pSerial Then
                myLastFlag = True
            End If

            '作業実績参照SQL文作成
            mySql = "SELECT Count(*) FROM M_REPORT "
            ' Counts live reports for the same key, including the one being deleted. A count of 0
            ' or 1 sets mySingleFlag.
            mySql &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
            mySql &= "AND EQUIP_CODE='" & sqlEquipCode & "' AND ITEM_CODE='" & sqlItemCode & "' "
            mySql &= "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "

            'SQL文のセット
            setCommandObj(myCmd, Nothing, mySql)

            '１件しかない場合
            If CLng(myCmd.ExecuteScalar) <= 1 Then
                mySingleFlag = True
            End If

            ' Only an older report in a longer history takes this branch. It is flagged 'D'
            ' without touching M_PLAN dates and without committing, so the caller's transaction
            ' stays open.
            If Not mySingleFlag And Not myLastFlag Then
                '履歴の中で削除する作業実績が最新でない場合と、１件しかない場合は本テーブルの更新をしない
                mySql = "UPDATE M_REPORT SET APPLICATION_FLAG='D' WHERE REPORT_ID=" & pSerial & ";"

                'SQL文の設定
                setCommandObj(myCmdSub, Nothing, mySql)
                log.InfoFormat("[DB] {0}", mySql)

                'SQL文の実行
                myCmdSub.ExecuteNonQuery()

                'M_PLANのキャッシュデータを再計算する
                RecalcPlanCnt(p_conn, pEquipCode, pItemCode, p_tran, "")

                ' checkPendingCleared runs only for a plain cleared report. A report that also had
                ' a temporary or pending repair skips it.
                If pCleared = True And pTempRepair = False And pPendRepair = False Then
                    checkPendingCleared(p_conn, p_tran, pEquipCode, pItemCode, pCleared, pWorkDate, pWorkDate)
                End If
            Else
                ' lastUpdateDate is the cut-over point for long-term dates. myCommitFlag is still
                ' False when it is passed here.
                Dim lastUpdateDate As DateTime
                '2016.5.16 ClearedをPendingと判断しないように変更 START
                lastUpdateDate = getLTPUpdateDate(myCommitFlag, -1)
                '2016.5.16 ClearedをPendingと判断しないように変更 E N D
                If mySingleFlag Then
                    ' With no other live report, the plan falls back to the ship delivery date as
                    ' the last-done date.
                    cutOffDate = getShipDelivery()

                    '書き方変えた場合あわせる必要あり。
                    mySql = "UPDATE M_PLAN SET "

                    mySql &= "LAST_DATE_S=" & DECODE_Date(cutOffDate, 7) & ","
                    If glbHQSJob Then
                        mySql &= "LAST_DATE_L=" & DECODE_Date(cutOffDate, 7) & ","
                    Else
                        ' Long-term dates are reset only when the report was entered on or after
                        ' lastUpdateDate but describes work done before it. DUE_DATE_L is then
                        ' restored from PLAN_DATE_L.
                        If myReportDate >= lastUpdateDate And pWorkDate < lastUpdateDate Then
                            mySql &= "DUE_DATE_L=PLAN_DATE_L,"
                            mySql &= "LAST_DATE_L=" & DECODE_Date(cutOffDate, 7) & ","
                        End If
                    End If

                    ' An empty history leaves no run hours and no open repairs, so all three are
                    ' zeroed.
                    mySql &= "TOTAL_RUN_HOURS_REPORT=0,"
                    mySql &= "TEMP_REPAIR=False,"
                    mySql &= "PENDING_REPAIR=False "
                    mySql &= "WHERE DEPT_CODE='E' AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                    mySql &= "AND EQUIP_CODE='" & sqlEquipCode & "' AND ITEM_CODE='" & sqlItemCode & "';"

                    ' When INIT_DEPT is 0, the filter is flipped to every department except 'E'.
                    ' The same swap is repeated on each M_PLAN statement below.
                    If glbAppInfo.INIT_DEPT = 0 Then
                        mySql = Replace(mySql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                    End If

                    'SQL文のセット
                    setCommandObj(myCmdSub, Nothing, mySql)
                    log.InfoFormat("[DB] {0}", mySql)

                    'SQL文の実行
                    myCmdSub.ExecuteNonQuery()
                    ' Clearing these ByVal copies makes the checkPendingCleared test after the
                    ' commit false for a single-report delete.
                    pCleared = False
                    pTempRepair = False
                    pPendRepair = False
                Else
                    '１件以上の履歴が存在する場合
                    '今回の作業実績を除外し、最新の作業実績を使用する

                    mySql = "SELECT * FROM M_REPORT "
                    ' Lists the other live reports newest first, excluding pSerial, to pick the
                    ' one that now defines the plan state.
                    mySql &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                    mySql &= "AND EQUIP_CODE='" & sqlEquipCode & "' AND ITEM_CODE='" & sqlItemCode & "' AND REPORT_ID<>" & pSerial & " "
                    mySql &= "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
                    mySql &= "ORDER BY WORK_DATE DESC;"

                    setCommandObj(myCmd, Nothing, mySql)

                    myDr = setDataReader(myCmd)

                    If myDr.HasRows Then
                        While myDr.Read
                            '前提として、工事報告はReportに存在する。
                            Select Case DECODE_Str(myDr("REPORT_TYPE"), 0)
                                ' An 'R' report always wins. Its work date and run hours are taken
                                ' and the scan stops, even if a 'P' row above it already set
                                ' myDueDate.
                                Case "R"
                                    existLastReport = True
                                    cutOffDate = CDate(myDr("WORK_DATE"))
                                    myTRHour = NULLToZERO(myDr("TOTAL_RUN_HOURS_REP"))
                                    Exit While
                                ' A 'T' row ends the scan in every case, but it only supplies
                                ' dates and hours when no 'P' or 'T' was seen before. For rows
                                ' ordered P, T, the T contributes nothing, existLastReport stays
                                ' False and the run hours stay 0.
                                Case "T"
                                    '初回の暫定修理の実施日で計算を行う
                                    If myFirstFlag = False Then
                                        myFirstFlag = True
                                        myDueDate = DECODE_Date(myDr("next_due_date"), 3)
                                        existLastReport = True
                                        cutOffDate = CDate(myDr("WORK_DATE"))
                                        myTRHour = NULLToZERO(myDr("TOTAL_RUN_HOURS_REP"))
                                    End If
                                    Exit While
                                ' A 'P' row fixes the due date from its DUE_DATE and keeps
                                ' scanning. A later 'R' can still override cutOffDate and hours,
                                ' but never myDueDate.
                                Case "P"
                                    '初回の修理手配の実施日で計算を行う
                                    If myFirstFlag = False Then
                                        myFirstFlag = True
                                        myDueDate = CDate(myDr("DUE_DATE"))
                                        cutOffDate = CDate(myDr("WORK_DATE"))
                                    End If
                            End Select
                        End While
                    End If

                    closeDataReader(myDr)

                    ' If no 'R' or 'T' was found, cutOffDate falls back to ship delivery. This
                    ' replaces any work date a 'P' row set.
                    If Not existLastReport Then
                        cutOffDate = getShipDelivery()
                    End If

                    '書き方変えた場合あわせる必要あり。
                    mySql = "UPDATE M_PLAN SET "

                    ' LAST_DATE_S always gets the chosen cutOffDate, written through DECODE_Date
                    ' with format 7 like the other date literals here.
                    mySql &= "LAST_DATE_S=" & DECODE_Date(cutOffDate, 7) & ","
                    If (glbHQSJob) Then
                        mySql &= "LAST_DATE_L=" & DECODE_Date(cutOffDate, 7) & ","
                    Else

                        If myReportDate >= lastUpdateDate And pWorkDate < lastUpdateDate Then
                            mySql &= "DUE_DATE_L=PLAN_DATE_L,"
                            mySql &= "LAST_DATE_L=" & DECODE_Date(cutOffDate, 7) & ","
                        End If
                    End If
                    ' myTRHour is 0 unless an 'R' or qualifying 'T' row supplied
                    ' TOTAL_RUN_HOURS_REP.
                    mySql &= "TOTAL_RUN_HOURS_REPORT=" & myTRHour & " "

                    '250992  2008/8/14
                    'CLEA-PEND-TEMPの順で履歴が登録されている場合
                    'CLEA前の日時がM_PLANに取り込まれる不具合修正
                    '最新の履歴を元にDUE_DATE_Sは再計算すること
                    mySql &= "WHERE DEPT_CODE='E' AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                    mySql &= "AND EQUIP_CODE='" & sqlEquipCode & "' AND ITEM_CODE='" & sqlItemCode & "';"

                    If glbAppInfo.INIT_DEPT = 0 Then
                        mySql = Replace(mySql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                    End If

                    'SQL文のセット
                    setCommandObj(myCmdSub, Nothing, mySql)
                    log.InfoFormat("[DB] {0}", mySql)

                    'SQL文の実行
                    myCmdSub.ExecuteNonQuery()
                End If

                ' Reads the plan row back through the ship database connection to derive the
                ' short-term due date.
                mySql = "SELECT * FROM M_PLAN "
                mySql &= "WHERE DEPT_CODE='E' AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                mySql &= "AND EQUIP_CODE='" & sqlEquipCode & "' And ITEM_CODE='" & sqlItemCode & "';"
                If glbAppInfo.INIT_DEPT = 0 Then
                    mySql = Replace(mySql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                End If

                'SQL文のセット
                setCommandObj(myCmd, Nothing, mySql)

                '該当データの読み込み
                myDr = setDataReader(myCmd)

                ' When no plan row matches, DUE_DATE_S and PLAN_DATE_S are left unchanged.
                If myDr.Read Then
                    ' calcDueDateS is used only when no 'P' or 'T' row already fixed myDueDate. It
                    ' computes the date from the plan row and cutOffDate.
                    If Not myFirstFlag Then
                        myDueDate = calcDueDateS(myDr, cutOffDate)
                    End If
                    ' For an HQS job, the stored long-term due date overrides any value computed
                    ' above.
                    If (glbHQSJob) Then
                        myDueDate = DECODE_Date(myDr("DUE_DATE_L"), 3)
                    End If
                    ' An unset Date (year 1) or any date up to 1900-01-01 counts as no due date,
                    ' so both short-term columns are nulled.
                    If myDueDate <= #1/1/1900# Then
                        mySql = "UPDATE M_PLAN SET "
                        mySql &= "DUE_DATE_S=NULL,"
                        mySql &= "PLAN_DATE_S=NULL "
                    Else
                        mySql = "UPDATE M_PLAN SET "
                        mySql &= "DUE_DATE_S=" & DECODE_Date(myDueDate, 7) & ","
                        '2011/08/30 -------------------------------------Start
                        mySql &= "PLAN_DATE_S=" & DECODE_Date(myDueDate, 7) & " "
                        '2011/08/30 --------------------------------------End
                    End If
                    mySql &= "WHERE DEPT_CODE='E' AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                    mySql &= "AND EQUIP_CODE='" & sqlEquipCode & "' AND ITEM_CODE='" & sqlItemCode & "';"

                    If glbAppInfo.INIT_DEPT = 0 Then
                        mySql = Replace(mySql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                    End If

                    'SQL文のセット
                    setCommandObj(myCmdSub, Nothing, mySql)
                    log.InfoFormat("[DB] {0}", mySql)

                    'SQL文の実行
                    myCmdSub.ExecuteNonQuery()
                End If

                ' The plan reader is closed before the final write and commit.
                closeDataReader(myDr)

                '作業実績テーブル
                mySql = "UPDATE M_REPORT SET APPLICATION_FLAG='D' WHERE REPORT_ID=" & pSerial

                'SQL文のセット
                setCommandObj(myCmdSub, Nothing, mySql)
                log.InfoFormat("[DB] {0}", mySql)

                'SQL文の実行
                myCmdSub.ExecuteNonQuery()
                '＊トランザクションをコミット
                p_tran.Commit()

                ' The committed transaction is replaced. Because p_tran is ByRef, the caller ends
                ' up holding the new one. DB_TYPE 0 opens it with ReadUncommitted isolation.
                If glbAppInfo.DB_TYPE = 0 Then
                    p_tran = p_conn.BeginTransaction(IsolationLevel.ReadUncommitted)
                Else
                    p_tran = p_conn.BeginTransaction()
                End If

                'M_PLANを更新
                RecalcPlanCnt(p_conn, pEquipCode, pItemCode, p_tran, "")

                If pCleared = True And pTempRepair = False And pPendRepair = False Then
                    checkPendingCleared(p_conn, p_tran, pEquipCode, pItemCode, pCleared, pWorkDate, pWorkDate)
                End If
            End If

            ' Reached on both paths only when no exception was raised. This is the only place True
            ' is set.
            myCommitFlag = True

            '20150716 M_REPORTのEventに関してはCLEARED報告単位での更新とするため、削除しない
        Catch ue As Exception
            ' The failure is reported only through these logs, the trace log and the False return.
            ' No exception reaches the caller.
            log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ue.Message)
            log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ue.StackTrace)
            WriteTraceLog("mdlWorkrep : deleteWorkReportSub()", ue)
            myCommitFlag = False
        End Try


        'データベースのクローズ
        closeDatabase(myShipDB)

        ' Cleanup runs on both success and failure because it sits outside the Try block.
        subDispose(myDr)

        subDispose(myCmd)
        subDispose(myCmdSub)

        '終了メッセージ
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod.Name)

        ' Returns True only when every step above finished without an exception.
        deleteWorkReportSub = myCommitFlag
    End Function
End Module
