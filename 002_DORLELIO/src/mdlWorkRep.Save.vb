' Saves a work report from frmWorkRep into M_REPORT, then brings the plan and the main window's
' grids in line with it. saveWorkRep sends type-1 reports to saveWorkRep_Free and validates
' according to SYSMODE. It then finds or inserts the M_REPORT row keyed by equipment code, item
' code and report id, writes every form field in one UPDATE, and may write a second UPDATE for the
' trouble history. After reopening the connection it updates pending-cleared state and the plan,
' and refreshes the active tab of frmMain. escapeSqlText escapes every quoted text value built
' here, choosing the routine by database type.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports log4net
Imports System.Reflection
Imports System.IO
Imports FarPoint.Win.Spread

Partial Module mdlWorkRep

    ''' <summary>
    ''' pSerial is read as the report id to look up; when no row matches, a row is inserted and
    ''' pSerial is overwritten with the id read back, so the caller receives it. Returns False when
    ''' validation fails and True after all writes and the grid refresh. In SYSMODE 0 or 2 it
    ''' returns True with nothing written when glbHQSJob is set. Exceptions inside the Try are
    ''' rethrown after cleanup.
    ''' </summary>
    Public Function saveWorkRep(ByRef pSerial As Long) As Boolean
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        Dim w_return As Boolean = False
        Dim cnn As Object
        Dim ObjCmd1 As Object
        Dim ObjCmd2 As Object
        Dim dataReader As Object
        Dim sSql As String
        Dim strRepType As String
        Dim w_EQUIP_CODE As String = ""
        Dim w_ITEM_CODE As String = ""
        Dim tmpReportDate As Date
        Dim tmpWorkDate As Date
        Dim i As Integer
        Dim w_APPROVE_FLAG As Boolean
        ' Set to True only when this call inserts the row; it later chooses 'A' or 'M' for
        ' APPLICATION_FLAG.
        Dim cmnApplicationFlag As Boolean = False

        ' Type 1 reports are saved entirely by saveWorkRep_Free and none of the code below runs
        ' for them.
        If glbWorkReportType = 1 Then
            w_return = saveWorkRep_Free(pSerial)
            log.DebugFormat("[TRACE] Return {0} : {1}", 1, MethodBase.GetCurrentMethod().Name)
            Return w_return
        End If

        ' 2012/11/11 データ入力チェック ----- START
        Call GetOrgCode(frmWorkRep.txtlEquipCode_RM.Text, frmWorkRep.txtlItemCode_RM.Text, w_EQUIP_CODE, w_ITEM_CODE)

        ' 2012/05/07 メニューとタブの権限差分を確認する ----- START
        glbHQSJob = checkHQSJOB(w_ITEM_CODE)
        ' 2012/05/07 メニューとタブの権限差分を確認する ----- E N D

        If glbAppInfo.SYSMODE = 0 Or glbAppInfo.SYSMODE = 2 Then
            ' In SYSMODE 0 or 2 an item flagged by checkHQSJOB is reported as saved without
            ' touching the database.
            If glbHQSJob Then
                Return True
            Else
                If chkInputDataWR(pSerial) = False Then
                    log.DebugFormat("[TRACE] Return {0} : {1}", 2, MethodBase.GetCurrentMethod().Name)
                    Return w_return
                End If
            End If
        Else
            ' 2013/05/29 本船では追加できないデータになっています ----- START
            If glbHQSJob Then
                ' In the other modes chkInputDataWR runs only for glbHQSJob items; any other item
                ' goes on to be saved without this check.
                If chkInputDataWR(pSerial) = False Then
                    log.DebugFormat("[TRACE] Return {0} : {1}", 3, MethodBase.GetCurrentMethod().Name)
                    Return w_return
                End If
            End If
            ' 2013/05/29 本船では追加できないデータになっています ----- E N D
        End If
        ' 2012/11/11 データ入力チェック ----- E N D

        If getOptionValue("OPTION_FLAG17") = 1 Then
            ' The same OPTION_FLAG17 later chooses the _TR2 controls and enables the TR_HISTORY
            ' update below.
            Call storeTRHistory()
        End If

        ' ------------------------------------------------------------
        '|  記録の保存
        ' ------------------------------------------------------------

        ' connect to database
        cnn = openDatabase(glbCNN_SHPDB)
        ' The Try starts after openDatabase, so both the Catch and the normal path close cnn and
        ' dispose the reader and commands.
        Try

        ' create commands objects
        Call setCommandObj(ObjCmd1, cnn, "")
        ' ObjCmd1 is used for the SELECTs read through setDataReader and ObjCmd2 for INSERT and
        ' UPDATE. Later setCommandObj calls pass Nothing for the connection and only supply new
        ' SQL text.
        Call setCommandObj(ObjCmd2, cnn, "")

        ' ------------------------------------------------------------
        '|  登録作業の場合は新規レコードを追加する
        ' ------------------------------------------------------------

        ' get record set
        sSql = "SELECT * FROM M_REPORT "
        sSql = sSql & "WHERE EQUIP_CODE='" & escapeSqlText(w_EQUIP_CODE) & "'" & " AND "
        sSql = sSql & "ITEM_CODE='" & escapeSqlText(w_ITEM_CODE) & "'" & " AND "
        ' pSerial is appended unquoted as a number; equip code, item code and REPORT_ID together
        ' form the key used by every statement in this method.
        sSql = sSql & "REPORT_ID=" & pSerial & ";"

        Call setCommandObj(ObjCmd1, Nothing, sSql)
        dataReader = setDataReader(ObjCmd1)

        ' No matching row means a new report: the reader is closed before the INSERT runs on the
        ' same connection.
        If Not dataReader.HasRows Then
            closeDataReader(dataReader)
            cmnApplicationFlag = True

            ' insert new one for report
            sSql = "INSERT INTO M_REPORT "
            ' Values follow this column order. A postponement stores the _PS reported date as both
            ' REPORT_DATE and WORK_DATE; other types use the _RM reported and work dates.
            sSql = sSql & "(COMPANY_ID, SHIP_ID, EQUIP_CODE, ITEM_CODE, REPORT_USER, REPORT_TYPE, REPORT_DATE, WORK_DATE) VALUES ("
            sSql = sSql & glbCompanyID & ","
            sSql = sSql & glbAppInfo.SHIP_ID & ","
            sSql = sSql & "'" & escapeSqlText(w_EQUIP_CODE) & "',"
            sSql = sSql & "'" & escapeSqlText(w_ITEM_CODE) & "',"
            sSql = sSql & "'" & escapeSqlText(frmWorkRep.txtlReportedBy_RM.Text) & "',"
            If frmWorkRep.optPostpone.Checked Then
                sSql = sSql & "'" & "P" & "',"
                sSql = sSql & DECODE_Date(frmWorkRep.dtpReportedDate_PS.Value, 8) & ","
                sSql = sSql & DECODE_Date(frmWorkRep.dtpReportedDate_PS.Value, 8) & ""

            Else
                ' Type 'T' is written whenever neither Postpone nor Repair is checked.
                If frmWorkRep.optRepair.Checked Then
                    sSql = sSql & "'" & "R" & "'" & ","
                Else
                    sSql = sSql & "'" & "T" & "',"
                End If
                sSql = sSql & DECODE_Date(frmWorkRep.dtpReportedDate_RM.Value, 8) & ","
                sSql = sSql & DECODE_Date(frmWorkRep.dtpWorkDate_RM.Value, 8) & ""

            End If
            sSql = sSql & ")"
            Call setCommandObj(ObjCmd2, Nothing, sSql)
            Call log.InfoFormat("[DB] {0}", sSql)

            ' execute SQL statement
            Call ObjCmd2.ExecuteNonQuery()

            ' get record set
            sSql = "SELECT * FROM M_REPORT "
            ' The new id is found by re-querying on company, ship, codes, report date and a
            ' non-'D' APPLICATION_FLAG, newest REPORT_ID first. If two reports share that date the
            ' higher id is taken, e.g. ids 41 and 57 give 57.
            sSql = sSql & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
            sSql = sSql & "AND EQUIP_CODE='" & escapeSqlText(w_EQUIP_CODE) & "'" & " AND "
            sSql = sSql & "ITEM_CODE='" & escapeSqlText(w_ITEM_CODE) & "'" & " "
            sSql = sSql & "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
            If frmWorkRep.optPostpone.Checked Then
                sSql = sSql & "AND REPORT_DATE=" & DECODE_Date(frmWorkRep.dtpReportedDate_PS.Value, 8) & ""

            Else
                sSql = sSql & "AND REPORT_DATE=" & DECODE_Date(frmWorkRep.dtpReportedDate_RM.Value, 8) & ""

            End If
            sSql = sSql & " ORDER BY REPORT_ID DESC"
            Call setCommandObj(ObjCmd1, Nothing, sSql)
            dataReader = setDataReader(ObjCmd1)
            ' Read moves to the first row, which after the DESC ordering is the highest matching
            ' id.
            Call dataReader.Read()

            ' set serial number
            pSerial = dataReader.Item("REPORT_ID")
        Else
            ' An existing row is positioned so its current values can be read before they are
            ' overwritten.
            Call dataReader.Read()
        End If
        ' tmpReportDate holds the stored WORK_DATE before this save, and w_APPROVE_FLAG holds the
        ' stored allPendingCleared. Both are later compared with the form to decide whether
        ' checkPendingCleared runs.
        tmpReportDate = dataReader.Item("WORK_DATE")
        w_APPROVE_FLAG = dataReader.Item("allPendingCleared")

        ' The reader must be closed before ObjCmd2 executes the UPDATE on the same connection.
        closeDataReader(dataReader)

        ' get record set
        sSql = "UPDATE M_REPORT SET "
        ' Every fragment ends in a comma; the last one, APPLICATION_FLAG, ends in a space so the
        ' WHERE clause can follow.
        sSql = sSql & "REPORT_USER='" & escapeSqlText(frmWorkRep.txtlReportedBy_RM.Text) & "',"
        sSql = sSql & "APPROVE_FLAG=" & VB.IIf(frmWorkRep.chkApprovedBy_RM.Checked, "TRUE", "FALSE") & ","
        sSql = sSql & "APPROVE_USER='" & escapeSqlText(frmWorkRep.txtlApprovedBy_RM.Text) & "',"
        sSql = sSql & "CONFIRM_FLAG=" & VB.IIf(frmWorkRep.chkConfirmedBy_RM.Checked, "TRUE", "FALSE") & ","
        sSql = sSql & "CONFIRM_USER='" & escapeSqlText(frmWorkRep.txtlConfirmedBy_RM.Text) & "',"
        ' Without OPTION_FLAG17 the second confirmation columns are left as they are in the row.
        If getOptionValue("OPTION_FLAG17") = 1 Then
            sSql = sSql & "CONFIRM_FLAG2=" & VB.IIf(frmWorkRep.chkConfirmed2By_RM.Checked, "TRUE", "FALSE") & ","
            sSql = sSql & "CONFIRM_USER2='" & escapeSqlText(frmWorkRep.txtlConfirmed2By_RM.Text) & "',"
        End If
        ' tmpWorkDate is set in both branches and is reused for updateMPlan, checkPendingCleared
        ' and column 8 of the history grid.
        If frmWorkRep.optPostpone.Checked Then
            ' REPORT_DATEとWORK_DATEは「記録した日付」で同じ値を保持します
            tmpWorkDate = frmWorkRep.dtpReportedDate_PS.Value
            sSql = sSql & "REPORT_DATE=" & DECODE_Date(tmpWorkDate, 8) & ","
            sSql = sSql & "WORK_DATE=" & DECODE_Date(tmpWorkDate, 8) & ","
        Else
            ' REPORT_DATEは「記録した日付」、WORK_DATEは「作業実施日」
            tmpWorkDate = frmWorkRep.dtpWorkDate_RM.Value
            sSql = sSql & "REPORT_DATE=" & DECODE_Date(frmWorkRep.dtpReportedDate_RM.Value, 8) & ","
            sSql = sSql & "WORK_DATE=" & DECODE_Date(tmpWorkDate, 8) & ","
            ' WORK_RESULT_CODE is written only for non-postponed reports; a postponement leaves
            ' its stored value unchanged.
            sSql = sSql & "WORK_RESULT_CODE='" & frmWorkRep.cmbWR_RM.SelectedValue & "',"
        End If

        ' 2013/05/15 本船でのHQS工事の追加入力 ----- START
        If glbHQSJob = True Then
            ' EXT_JOB_TYPE is only ever set here, never cleared, so a row keeps 'HQS_JOB' once
            ' written.
            sSql = sSql & "EXT_JOB_TYPE='HQS_JOB',"
        End If
        ' 2013/05/15 本船でのHQS工事の追加入力 ----- E N D

        If frmWorkRep.optTrouble.Checked Then
            ' The NK code columns are written only for trouble reports; NK_WORKRESULT_CODE comes
            ' from the _TR2 combo when OPTION_FLAG17 is 1.
            sSql = sSql & "NK_TROUBLE_CODE='" & frmWorkRep.cmbNKTR_TR.SelectedValue & "',"
            sSql = sSql & "NK_CAUSE_CODE='" & frmWorkRep.cmbNKCS_TR.SelectedValue & "',"
            sSql = sSql & "NK_DISPOSAL_CODE='" & frmWorkRep.cmbNKDP_TR.SelectedValue & "',"
            If getOptionValue("OPTION_FLAG17") = 1 Then
                sSql = sSql & "NK_WORKRESULT_CODE='" & frmWorkRep.cmbNKWR_TR2.SelectedValue & "',"
            Else
                sSql = sSql & "NK_WORKRESULT_CODE='" & frmWorkRep.cmbNKWR_TR.SelectedValue & "',"
            End If
        End If
        ' DECODE_Str with mode 2 is appended without surrounding quotes, so its result stands as
        ' the whole SQL value. cmnFile_No and cmnVOY_No keep copies of the saved text.
        sSql = sSql & "FILE_NO=" & DECODE_Str(frmWorkRep.txtFileNo_RM.Text, 2) & ","
        ' 2020/11/16 FILE_NOのイベントがうまくいかない為に追加 ----- START
        cmnFile_No = frmWorkRep.txtFileNo_RM.Text
        ' 2020/11/16 FILE_NOのイベントがうまくいかない為に追加 ----- E N D

        sSql = sSql & "VOY_NO=" & DECODE_Str(frmWorkRep.txtVoyNo_RM.Text, 2) & ","
        ' 2020/11/16 VOY_NOのイベントがうまくいかない為に追加 ----- START
        cmnVOY_No = frmWorkRep.txtVoyNo_RM.Text
        ' 2020/11/16 VOY_NOのイベントがうまくいかない為に追加 ----- E N D

        sSql = sSql & "TOTAL_RUN_HOURS_REP=" & CDbl(frmWorkRep.txtTotalRunH_RM.Text) & ","
        ' Free-text fields all follow the same DECODE_Str mode 2 pattern regardless of report
        ' type.
        sSql = sSql & "PLACE=" & DECODE_Str(frmWorkRep.txtPlace_RM.Text, 2) & ","
        sSql = sSql & "MACHINARY=" & DECODE_Str(frmWorkRep.txtMachineryName_RM.Text, 2) & ","
        sSql = sSql & "REASON=" & DECODE_Str(frmWorkRep.txtReason_TR.Text, 2) & ","
        sSql = sSql & "OUTLINE_TROUBLE=" & DECODE_Str(frmWorkRep.txtOutLine_RM.Text, 2) & ","
        sSql = sSql & "SHIPS_COMMENT=" & DECODE_Str(frmWorkRep.txtShipsComment_RM.Text, 2) & ","
        sSql = sSql & "COMPANY_COMMENT=" & DECODE_Str(frmWorkRep.txtCompanyComment_RM.Text, 2) & ","
        sSql = sSql & "TROUBLE_PARTS=" & DECODE_Str(frmWorkRep.txtTroubleParts_RM.Text, 2) & ","
        sSql = sSql & "TROUBLE_POINT=" & DECODE_Str(frmWorkRep.txtTroublePoint_RM.Text, 2) & ","
        sSql = sSql & "PRESUMED_CAUSE=" & DECODE_Str(frmWorkRep.txtPresumedCause_TR.Text, 2) & ","
        sSql = sSql & "COUNTERMEASURES=" & DECODE_Str(frmWorkRep.txtCountermeasuresDisposal_TR.Text, 2) & ","
        If getOptionValue("OPTION_FLAG17") = 1 Then
            ' CDbl throws InvalidCastException on empty or non-numeric text; that exception
            ' reaches the Catch, which cleans up and rethrows.
            sSql = sSql & "WORKING_HOURS=" & CDbl(frmWorkRep.txtHandWorkingH_TR2.Text) & ","
            sSql = sSql & "WORKING_MEMBERS=" & CDbl(frmWorkRep.txtHandWorkingM_TR2.Text) & ","
            sSql = sSql & "REPAIR_SHORE=" & VB.IIf(frmWorkRep.chkRepairbyShore_TR2.Checked, "TRUE", "FALSE") & ","
            sSql = sSql & "REPAIR_SHIPSHAND=" & VB.IIf(frmWorkRep.chkRepairbyShipHand_TR2.Checked, "TRUE", "FALSE") & ","
            sSql = sSql & "allPendingCleared=" & VB.IIf(frmWorkRep.chkAllPC_TR2.Checked, "TRUE", "FALSE") & ","
            sSql = sSql & "TEMP_REPAIR=" & VB.IIf(frmWorkRep.chkDR_TR2.Checked, "TRUE", "FALSE") & ","
            sSql = sSql & "PENDING_REPAIR=" & VB.IIf(frmWorkRep.chkPR_TR2.Checked, "TRUE", "FALSE") & ","
        Else
            sSql = sSql & "WORKING_HOURS=" & CDbl(frmWorkRep.txtHandWorkingH_RM.Text) & ","
            sSql = sSql & "WORKING_MEMBERS=" & CDbl(frmWorkRep.txtHandWorkingM_RM.Text) & ","
            sSql = sSql & "REPAIR_SHORE=" & VB.IIf(frmWorkRep.chkRepairbyShore_TR.Checked, "TRUE", "FALSE") & ","
            sSql = sSql & "REPAIR_SHIPSHAND=" & VB.IIf(frmWorkRep.chkRepairbyShipHand_TR.Checked, "TRUE", "FALSE") & ","
            sSql = sSql & "allPendingCleared=" & VB.IIf(frmWorkRep.chkAllPC_RM.Checked, "TRUE", "FALSE") & ","
            sSql = sSql & "TEMP_REPAIR=" & VB.IIf(frmWorkRep.chkDR_RM.Checked, "TRUE", "FALSE") & ","
            sSql = sSql & "PENDING_REPAIR=" & VB.IIf(frmWorkRep.chkPR_RM.Checked, "TRUE", "FALSE") & ","
        End If
        ' The four hour fields always come from the _TR text boxes, for every report type.
        sSql = sSql & "ME_STOP_HOURS=" & CDbl(frmWorkRep.txtStopH_TR.Text) & ","
        sSql = sSql & "ME_REDUC_HOUR=" & CDbl(frmWorkRep.txtSpeedReductionH_TR.Text) & ","
        sSql = sSql & "DELAY_HOUR=" & CDbl(frmWorkRep.txtDeleyH_TR.Text) & ","
        sSql = sSql & "CARGO_DELAY_HOUR=" & CDbl(frmWorkRep.txtCargoWorkDelayH_TR.Text) & ","

        ' strRepType is decided here: T for trouble, P for postponement, R otherwise. It is
        ' written to REPORT_TYPE and passed to updateMPlan and the grid refresh.
        If frmWorkRep.optTrouble.Checked Then
            strRepType = "T"
            ' 最新の故障報告の場合は、次回メンテ日を記録する
            ' 2016/12/07 「次回最終実施日」が自動でクリア ADD START
            If checkReportNewest(w_EQUIP_CODE, w_ITEM_CODE, pSerial) = True Then
                ' next_due_date is written only when checkReportNewest is True for this id, so
                ' editing an older report leaves the stored next due date alone.
                sSql = sSql & " next_due_date=" & DECODE_Date(frmWorkRep.dtpNextDueDate_TR.Value, 8) & ","
            End If
            ' 2016/12/07 「次回最終実施日」が自動でクリア ADD END

            If frmWorkRep.cmnWorkRepEditMode = 1 Then
                ' リプレースモードの場合、当初実施不能日は設定しない ... 2016/8/12
                sSql = sSql & " due_date=" & DECODE_Date(glbNextDueDateSave_1st, 8) & ","
                ' In edit mode 1 the dates come from glbNextDueDateSave_1st and column 14 of the
                ' active row of frmMain.sprSTP, so that row must be the item being edited.
                sSql = sSql & " original_due_date=" & DECODE_Date(frmMain.sprSTP.Sheets(0).GetValue(frmMain.sprSTP.Sheets(0).ActiveRowIndex, 14), 8) & ","
            End If

        ElseIf frmWorkRep.optPostpone.Checked Then
            ' A postponement clears next_due_date and writes due_date from the postponed date.
            ' original_due_date comes from the label text after convStrDate.
            strRepType = "P"
            ' 2016/08/12 リプレースモードでは LAST_DATE を設定しない ----- START
            If frmWorkRep.cmnWorkRepEditMode = 1 Then
                ' Column 13 of the active sprSTP row supplies LAST_DATE only in edit mode 1.
                sSql = sSql & " LAST_DATE=" & DECODE_Date(frmMain.sprSTP.Sheets(0).GetValue(frmMain.sprSTP.Sheets(0).ActiveRowIndex, 13), 8) & ","
            End If
            ' 2016/08/12 リプレースモードでは LAST_DATE を設定しない ----- E N D
            ' 2012/07/12 延伸を作業毎にするため、次回最終実施日はクリアする ----- START
            ' 延伸を作業毎にするため、次回最終実施日はクリア ... 2016/12/06
            sSql = sSql & " next_due_date=NULL,"
            ' 2012/07/12 延伸を作業毎にするため、次回最終実施日はクリアする ----- E N D
            sSql = sSql & " due_date=" & DECODE_Date(frmWorkRep.dtpPostDate_PS.Value, 8) & ","
            ' 2016/09/07 当初実施不能日に対しても正規化 ----- START
            sSql = sSql & " original_due_date=" & DECODE_Date(convStrDate(frmWorkRep.dtplOrgDueDate_PS.Text), 8) & ","
            ' 2016/09/07 当初実施不能日に対しても正規化 ----- E N D
        Else
            ' A repair report writes next_due_date under the same newest-report rule, and always
            ' nulls both due dates.
            strRepType = "R"
            ' 最新の修理報告の場合は、次回メンテ日を記録する
            ' 2016/12/07 「次回最終実施日」が自動でクリア ADD START
            If checkReportNewest(w_EQUIP_CODE, w_ITEM_CODE, pSerial) = True Then
                sSql = sSql & "next_due_date=" & DECODE_Date(frmWorkRep.dtpNextDueDate_TR.Value, 8) & ","
            End If
            ' 2016/12/07 「次回最終実施日」が自動でクリア ADD END

            sSql = sSql & "due_date=NULL,"
            sSql = sSql & "original_due_date=NULL,"
        End If

        ' REPORT_TYPE is rewritten on every save, so changing the option button changes the type
        ' of an existing row.
        sSql = sSql & "REPORT_TYPE='" & strRepType & "',"

        ' ------------------------------------------------------------
        '|  ファイル関連を更新する
        ' ------------------------------------------------------------
        ' 2016/11/11 添付ファイルの上限を、アプリケーションで管理する ----- START
        Dim intMax As Int16
        ' Five attachment slots are used, or ten when OPTION_FLAG11 is "1"; cmnAttachment and
        ' cmnAttachment_HQS must hold at least that many entries.
        intMax = 5
        If getOptionValue("OPTION_FLAG11") = "1" Then
            intMax = 10
        End If
        sSql = sSql & "ATTACHMENT='"
        ' Non-empty names are joined, each followed by a comma; e.g. slots "a.pdf", "", "b.jpg"
        ' give 'a.pdf,b.jpg,'. With no attachments the column becomes an empty string.
        For idx As Int16 = 0 To intMax - 1
            If cmnAttachment(idx) <> "" Then
                sSql = sSql & escapeSqlText(cmnAttachment(idx)) & ","
            End If
        Next
        sSql = sSql & "',"

        ' The second attachment list is built the same way from its own array.
        sSql = sSql & "ATTACHMENT_HQS='"
        For idx As Int16 = 0 To intMax - 1
            If cmnAttachment_HQS(idx) <> "" Then
                sSql = sSql & escapeSqlText(cmnAttachment_HQS(idx)) & ","
            End If
        Next
        sSql = sSql & "',"

        ' When both system flag 10 and OPTION_FLAG7 apply, APPLICATION_FLAG is blanked. Otherwise
        ' it is 'A' for a row inserted in this call and 'M' for an existing one.
        If ((getSystemFlag("SYSTEM_FLAG10") And getOptionValue("OPTION_FLAG7") = "1")) Then
            sSql = sSql & "APPLICATION_FLAG='' "
        Else
            sSql = sSql & "APPLICATION_FLAG='" & VB.IIf(cmnApplicationFlag = True, "A", "M") & "' "
        End If
        ' ------------------------------------------------------------
        '|  レコードの更新
        ' ------------------------------------------------------------
        sSql = sSql & "WHERE EQUIP_CODE='" & escapeSqlText(w_EQUIP_CODE) & "'" & " "
        sSql = sSql & "AND ITEM_CODE='" & escapeSqlText(w_ITEM_CODE) & "'" & " "
        ' The same key as the lookup; pSerial may be the id obtained after the INSERT.
        sSql = sSql & "AND REPORT_ID=" & pSerial & ";"
        Call setCommandObj(ObjCmd2, Nothing, sSql)
        Call log.InfoFormat("[DB] {0}", sSql)

        ' execute SQL statement
        Call ObjCmd2.ExecuteNonQuery()


        ' Trouble History
        If getOptionValue("OPTION_FLAG17") = 1 And frmWorkRep.optTrouble.Checked Then
            ' A separate UPDATE stores the trouble history as JSON from trhManager, escaped by the
            ' routine matching DB_TYPE.
            Dim strJson As String
            sSql = "UPDATE M_REPORT SET "
            strJson = frmWorkRep.trhManager.ToJson()
            If glbAppInfo.DB_TYPE = 0 Then
                sSql = sSql & "TR_HISTORY='" & chkEscapeStringOLEDB(strJson) & "' "
            Else
                sSql = sSql & "TR_HISTORY='" & chkEscapeString(strJson) & "' "
            End If
            ' For a new history entry EXPORTED_FLAG and EXPORTED_HQS_FLAG are reset to FALSE in
            ' the same statement.
            If frmWorkRep.trhManager.IsNewEntry Then
                sSql = sSql & ",EXPORTED_FLAG=FALSE,EXPORTED_HQS_FLAG=FALSE "
            End If
            sSql = sSql & "WHERE EQUIP_CODE='" & escapeSqlText(w_EQUIP_CODE) & "'" & " "
            sSql = sSql & "AND ITEM_CODE='" & escapeSqlText(w_ITEM_CODE) & "'" & " "
            sSql = sSql & "AND REPORT_ID=" & pSerial & ";"
            Call setCommandObj(ObjCmd2, Nothing, sSql)
            Call log.InfoFormat("[DB] {0}", sSql)

            ' execute SQL statement
            Call ObjCmd2.ExecuteNonQuery()
        End If


        ' The connection is closed and reopened; the new cnn is the one passed to
        ' checkPendingCleared, updateMPlan and RedispTargetSTP.
        closeDatabase(cnn)
        cnn = openDatabase(glbCNN_SHPDB)
        ' 「未実施作業記録を残す」(resetPendingCleared)は含まない
        Select Case glbAppInfo.SYSMODE
            ' SYSMODE 0 or 2 always updates the plan; other modes do so only for glbHQSJob items.
            Case 0, 2
                '----- 2018/06/26 START -----
                deleteAttachmentFile()
                '----- 2018/06/26 E N D -----

                If (If(getOptionValue("OPTION_FLAG17") = 1, frmWorkRep.chkAllPC_TR2.Checked, frmWorkRep.chkAllPC_RM.Checked) <> w_APPROVE_FLAG) Or Date.Compare(convDate(tmpWorkDate, 1), convDate(tmpReportDate, 1)) <> 0 Then
                    ' Runs only if the all-pending-cleared box differs from the stored value or
                    ' the work date changed after convDate mode 1. E.g. stored False and box now
                    ' checked gives True <> False, so it runs with the old flag and both dates.
                    Call checkPendingCleared(cnn, Nothing, w_EQUIP_CODE, w_ITEM_CODE, w_APPROVE_FLAG, convDate(tmpWorkDate, 1), convDate(tmpReportDate, 1))
                End If
                ' updateMPlan receives the report type, the new work date, the next due and
                ' postpone dates and the run hours, which CDbl converts again.
                Call updateMPlan(cnn, w_EQUIP_CODE, w_ITEM_CODE, pSerial, strRepType, convDate(tmpWorkDate, 1), frmWorkRep.dtpNextDueDate_TR.Value, frmWorkRep.dtpPostDate_PS.Value, CDbl(frmWorkRep.txtTotalRunH_RM.Text))
            Case Else
                ' 2013/04/09 HQS記入後に本船にて修正を実施した場合に「未実施作業」が更新できるようにする ----- START
                If glbHQSJob Then
                    '----- 2018/06/26 START -----
                    deleteAttachmentFile()
                    '----- 2018/06/26 E N D -----

                    If (If(getOptionValue("OPTION_FLAG17") = 1, frmWorkRep.chkAllPC_TR2.Checked, frmWorkRep.chkAllPC_RM.Checked) <> w_APPROVE_FLAG) Or _
                            (Date.Compare(convDate(tmpWorkDate, 1), convDate(tmpReportDate, 1)) <> 0) Then
                        ' Same rule as in SYSMODE 0 or 2: pending-cleared state is rechecked only
                        ' on a changed flag or work date.
                        Call checkPendingCleared(cnn, Nothing, w_EQUIP_CODE, w_ITEM_CODE, w_APPROVE_FLAG, convDate(tmpWorkDate, 1), convDate(tmpReportDate, 1))
                    End If
                    ' Plan update for glbHQSJob items outside SYSMODE 0 and 2, with the same
                    ' arguments as the other branch.
                    Call updateMPlan(cnn, w_EQUIP_CODE, w_ITEM_CODE, pSerial, strRepType, convDate(tmpWorkDate, 1), frmWorkRep.dtpNextDueDate_TR.Value, frmWorkRep.dtpPostDate_PS.Value, CDbl(frmWorkRep.txtTotalRunH_RM.Text))
                End If
        End Select
        ' 2013/04/09 HQS記入後に本船にて修正を実施した場合に「未実施作業」が更新できるようにする ----- E N D

        ' ------------------------------------------------------------
        '|  データの再読込
        ' ------------------------------------------------------------

        w_return = True

        ' Tab 2 is redrawn by RedispTargetSTP. Tab 3 has its active sprWH row edited in place.
        ' Other tabs are not refreshed.
        Dim togVal As Integer = frmMain.tabMain.SelectedIndex
        Select Case togVal
            Case 2
                ' The postpone date goes through DECODE_Date mode 1 and CDate, so that result must
                ' parse as a date.
                RedispTargetSTP(cnn, w_EQUIP_CODE, w_ITEM_CODE, frmWorkRep.dtpWorkDate_RM.Value, CDate(DECODE_Date(frmWorkRep.dtpPostDate_PS.Value, 1)), strRepType, "")
            Case 3
                ' Layout is suspended while many cells are set and resumed at the end of the With
                ' block.
                frmMain.sprWH.SuspendLayout()
                With frmMain.sprWH.Sheets(0)
                    Dim w_row As Integer = .ActiveRowIndex
                    ' Column 0 shows the approval box in SYSMODE 0 or 2 and the confirmation box
                    ' otherwise; column 1 gets the second confirmation only with OPTION_FLAG17.
                    If (glbAppInfo.SYSMODE = 0 Or glbAppInfo.SYSMODE = 2) Then
                        .SetValue(w_row, 0, frmWorkRep.chkApprovedBy_RM.Checked)
                    Else
                        .SetValue(w_row, 0, frmWorkRep.chkConfirmedBy_RM.Checked)
                        If getOptionValue("OPTION_FLAG17") = 1 Then
                            .SetValue(w_row, 1, frmWorkRep.chkConfirmed2By_RM.Checked)
                        End If
                    End If

                    .SetValue(w_row, 8, tmpWorkDate)
                    ' Column 9 gets localized text for T and P; repair reports get an empty
                    ' string.
                    Select Case strRepType
                        Case "T"
                            .SetValue(w_row, 9, setIfLangText("Trouble", "故障修理"))
                        Case "P"
                            .SetValue(w_row, 9, setIfLangText("Postpone", "延伸作業"))

                        Case Else
                            .SetValue(w_row, 9, "")
                    End Select
                    .SetValue(w_row, 10, frmWorkRep.txtFileNo_RM.Text)
                    .SetValue(w_row, 11, frmWorkRep.txtVoyNo_RM.Text)
                    ' blnTR2 applies the same OPTION_FLAG17 choice of controls that the UPDATE
                    ' used, so the grid matches the stored values.
                    Dim blnTR2 As Boolean = (getOptionValue("OPTION_FLAG17") = 1)
                    .SetValue(w_row, 12, If(blnTR2, frmWorkRep.chkDR_TR2.Checked, frmWorkRep.chkDR_RM.Checked))
                    .SetValue(w_row, 13, If(blnTR2, frmWorkRep.chkPR_TR2.Checked, frmWorkRep.chkPR_RM.Checked))
                    .SetValue(w_row, 14, If(blnTR2, frmWorkRep.chkAllPC_TR2.Checked, frmWorkRep.chkAllPC_RM.Checked))
                    ' 2014/02/04 履歴の添付ファイルボタン表示不具合対応 ----- START
                    .SetValue(w_row, 15, IIf((DECODE_Str(frmWorkRep.txtShipsComment_RM.Text, 0) <> ""), True, False))
                    ' Columns 15 and 16 are True when the ship's or company comment is non-empty
                    ' after DECODE_Str mode 0.
                    .SetValue(w_row, 16, IIf((DECODE_Str(frmWorkRep.txtCompanyComment_RM.Text, 0) <> ""), True, False))
                    ' 2014/02/04 履歴の添付ファイルボタン表示不具合対応 ----- E N D
                    ' add attachment file at v1.2.5.6
                    .SetValue(w_row, 17, False)
                    Dim total_size As Double
                    total_size = 0
                    ' The outer loop only finds the first non-empty slot; the inner loop then sums
                    ' all existing files once and Exit For stops the outer loop. E.g. files of
                    ' 2048 and 512 bytes give 2 + 0.5 = 2.5 KB; names with no file on disk add
                    ' nothing.
                    For i = 0 To intMax - 1
                        If DECODE_Str(cmnAttachment(i), 0) <> "" Then
                            .SetValue(w_row, 17, True)
                            For x As Int16 = 0 To intMax - 1
                                If (cmnAttachment(x) <> "") AndAlso (File.Exists(glbAttachPATH & "\" & cmnAttachment(x)) = True) Then
                                    Dim fi As FileInfo
                                    fi = New FileInfo(glbAttachPATH & "\" & cmnAttachment(x))
                                    total_size = total_size + fi.Length / 1024
                                End If
                            Next
                            Exit For
                        End If
                    Next
                    ' Column 18 holds the summed size in KB, 0 when there are no attachments.
                    .SetValue(w_row, 18, total_size)

                    ' The total is reset so the second sum is independent of the first.
                    total_size = 0
                    .SetValue(w_row, 19, False)
                    ' Same search and sum as above, with files looked up under the HQS subfolder.
                    For i = 0 To intMax - 1
                        If DECODE_Str(cmnAttachment_HQS(i), 0) <> "" Then
                            .SetValue(w_row, 19, True)
                            For x As Int16 = 0 To intMax - 1
                                If (cmnAttachment_HQS(x) <> "") AndAlso (File.Exists(glbAttachPATH & "\HQS\" & cmnAttachment_HQS(x)) = True) Then
                                    Dim fi As FileInfo
                                    fi = New FileInfo(glbAttachPATH & "\HQS\" & cmnAttachment_HQS(x))
                                    total_size = total_size + fi.Length / 1024
                                End If
                            Next
                            Exit For
                        End If
                    Next
                    ' Column 20 holds the KB total of the second attachment list.
                    .SetValue(w_row, 20, total_size)

                End With
                frmMain.sprWH.ResumeLayout(True)

        End Select
        Catch
            ' The Catch releases the connection, reader and commands, then rethrows the original
            ' exception unchanged.
            closeDatabase(cnn)
            Call subDispose(dataReader)
            Call subDispose(ObjCmd1)
            Call subDispose(ObjCmd2)
            Throw
        End Try
        ' 2014/04/21 急遽Ver.2のみ修正 ----- START
        closeDatabase(cnn)
        ' Normal-path cleanup, reached only when the Try finished without an exception.
        Call subDispose(dataReader)
        Call subDispose(ObjCmd1)
        Call subDispose(ObjCmd2)
        ' 2014/04/21 急遽Ver.2のみ修正 ----- E N D

        'LCA対応
        If getOptionValue("OPTION_FLAG10") = "1" And _
                GetINIValue("LCA", "USE", "") = "1" Then
            ' getWorkData runs after the connection is closed, only when OPTION_FLAG10 is "1" and
            ' the INI entry LCA/USE is "1".
            getWorkData(w_EQUIP_CODE, w_ITEM_CODE)
        End If

        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
        Return w_return
    End Function

    ''' <summary>
    ''' Nothing becomes an empty string. Otherwise DB_TYPE 0 selects chkEscapeStringOLEDB and any
    ''' other value chkEscapeString, so callers need not check the database type themselves.
    ''' </summary>
    Private Function escapeSqlText(ByVal pValue As String) As String
        If pValue Is Nothing Then
            Return ""
        End If
        If glbAppInfo.DB_TYPE = 0 Then
            Return chkEscapeStringOLEDB(pValue)
        Else
            Return chkEscapeString(pValue)
        End If
    End Function

End Module
