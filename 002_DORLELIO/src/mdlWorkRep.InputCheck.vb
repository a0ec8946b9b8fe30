' Validates the work-report form before a report is saved, reading frmWorkRep's controls directly
' and querying M_REPORT over one connection that is opened at the start and closed at the single
' exit label. For a postpone entry it checks the date order, refuses when a later report exists
' for the same equipment and item, and then defers to chkNoConfirmPostpone. For any other entry it
' refuses a work date earlier than a postpone date found by getPostponReport. It then checks that
' the hour and minute fields are numeric, resetting fields the active report type does not use to
' zero. Finally it compares the total running hours with the most recent earlier report and asks
' the user to confirm a lower value. Each query is built in two SQL dialects, chosen by
' glbAppInfo.DB_TYPE.
Option Strict Off
Option Explicit On

Imports log4net

Partial Module mdlWorkRep

    '-------------------------------------------------------------------------------
    '   [名称] chkInputDataWR
    '   [機能] 入力データチェック処理
    '   [引数] pSerial：報告ID
    '   [戻値] True/False
    '   [備考] 
    '-------------------------------------------------------------------------------
    Private Function chkInputDataWR(ByVal pSerial As Long) As Boolean
        ' Returns True only when every check passes. Each failure shows a message and leaves ret
        ' False, and every one exits through Exit_Function so the reader and connection get
        ' closed.
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' These are late-bound Objects holding the connection, command and reader; with Option
        ' Strict Off, members such as HasRows, Read and IsClosed are resolved at run time.
        Dim cnWR As Object = Nothing
        Dim cmWR As Object = Nothing
        Dim rsWR As Object = Nothing
        Dim SQL As String
        ' Stays False unless execution reaches the single assignment near the end, so every GoTo
        ' and the fall-through after the first numeric failure return False.
        Dim ret As Boolean = False

        'パラメータ
        Dim pEquipCode As String = ""
        ' Filled by reference from GetOrgCode using the displayed codes, then used as the
        ' equipment and item keys in every M_REPORT query.
        Dim pItemCode As String = ""
        ' Assigned only in the non-postpone branch, and read only when getPostponReport returns
        ' True.
        Dim pPostponeDate As Date

        'DBオープン
        cnWR = openDatabase(glbCNN_SHPDB)

        ' Binds the command to the open connection with empty SQL; later calls pass Nothing as the
        ' connection and supply only the new SQL text.
        Call mdlDBCtl.setCommandObj(cmWR, cnWR, "")

        ' Select Case True runs the first Case whose expression is True, so the postpone option
        ' gets its own checks and every other report type goes to Case Else.
        Select Case True
            Case frmWorkRep.optPostpone.Checked
                ' The date-order check runs only when an original due date is shown; empty text
                ' skips straight to the database check.
                If frmWorkRep.dtplOrgDueDate_PS.Text <> "" Then
                    ' Because the test is >=, a postpone date on the same day as the original due
                    ' date is refused as well as an earlier one.
                    If convStrDate(frmWorkRep.dtplOrgDueDate_PS.Text) >= convStrDate(frmWorkRep.dtptPostDate_PS.Text) Then
                        glbMSG = setIfLangText("The 'Postpone' earlier than 'Original Due Date' can't be entered.", "'延伸前の作業期日'よりも過去の日付で'延伸後の作業期日'を入力することはできません。")
                        log.WarnFormat("[MESSAGE] {0}", glbMSG)
                        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
                        GoTo Exit_Function
                    End If
                End If

                ' Takes the codes from the postpone tab's controls, unlike the later run-hours
                ' query, which uses the _RM controls.
                GetOrgCode(frmWorkRep.txtlEquipCode_PS.Text, frmWorkRep.txtlItemCode_PS.Text, pEquipCode, pItemCode)
                'SQL
                If glbAppInfo.DB_TYPE = 0 Then
                    ' When DB_TYPE is 0, the dialect uses TOP 1 and Format; all other values use
                    ' the LIMIT 1 and DATE_FORMAT form below.
                    SQL = "SELECT TOP 1 * FROM M_REPORT "
                    SQL = SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                    ' Doubling single quotes keeps a code that contains an apostrophe inside the
                    ' SQL string literal.
                    SQL = SQL & "AND EQUIP_CODE='" & Replace(pEquipCode, "'", "''") & "' "
                    SQL = SQL & "AND ITEM_CODE='" & Replace(pItemCode, "'", "''") & "' "
                    ' Both sides are compared as 8-digit yyyyMMdd text, which sorts in the same
                    ' order as the dates, so only reports dated strictly after the reported date
                    ' match.
                    SQL = SQL & "AND Format(WORK_DATE, 'yyyyMMdd')>'" & DECODE_Date(convStrDate(frmWorkRep.dtptReportedDate_PS.Text), 12) & "' "
                    ' A NULL flag needs its own test because NULL<>'D' is not true in SQL; without
                    ' it, unflagged rows would be dropped.
                    SQL = SQL & "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
                    ' Excludes the report being edited so that its own row cannot block the save.
                    SQL = SQL & "AND REPORT_ID<>" & pSerial & ";"
                Else
                    SQL = "SELECT * FROM M_REPORT "
                    SQL = SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                    SQL = SQL & "AND EQUIP_CODE='" & Replace(pEquipCode, "'", "''") & "' "
                    SQL = SQL & "AND ITEM_CODE='" & Replace(pItemCode, "'", "''") & "' "
                    SQL = SQL & "AND DATE_FORMAT(WORK_DATE, '%Y%m%d')>'" & DECODE_Date(convStrDate(frmWorkRep.dtptReportedDate_PS.Text), 12) & "' "
                    SQL = SQL & "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
                    SQL = SQL & "AND REPORT_ID<>" & pSerial & " LIMIT 1;"
                End If

                Call mdlDBCtl.setCommandObj(cmWR, Nothing, SQL)

                ' Only whether a row exists matters here, so the reader is tested with HasRows and
                ' never read.
                rsWR = setDataReader(cmWR)

                'ﾃﾞｰﾀあり？
                If rsWR.HasRows Then
                    '未来のﾚﾎﾟｰﾄを入力したい
                    glbMSG = setIfLangText("The future 'Work Report' later than 'Postpone' has been already registered.", "延伸日より未来の作業レポートが既に登録されています。")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
                    ' The reader is still open at this jump; the cleanup under Exit_Function
                    ' closes it.
                    GoTo Exit_Function
                End If

                ' Closed here because this path continues, and rsWR is reassigned to a new reader
                ' by the run-hours query further down.
                closeDataReader(rsWR)

                '運転時間Noﾁｪｯｸ
                Dim ChkPostpone As Boolean = chkNoConfirmPostpone(pSerial)
                ' chkNoConfirmPostpone makes its own decision; a False result ends validation with
                ' ret still False.
                If ChkPostpone = False Then GoTo Exit_Function

            Case Else
                '作業報告日をﾁｪｯｸ
                GetOrgCode(frmWorkRep.txtlEquipCode_RM.Text, frmWorkRep.txtlItemCode_RM.Text, pEquipCode, pItemCode)
                ' A True result means a postpone report exists and pPostponeDate holds its date.
                If getPostponReport(pEquipCode, pItemCode, pPostponeDate) Then
                    '作業報告日が延伸日以降
                    If convDate(frmWorkRep.dtpWorkDate_RM.Value, 1) < convDate(pPostponeDate, 1) Then
                        ' Reached when the work date, normalised by convDate with mode 1, falls
                        ' before the postpone date; the same day or a later date passes.
                        glbMSG = setIfLangText("'Postpone' has been already registered. Please enter Work Report after deleting 'Postpone'.", "延伸日が既に登録されています。延伸報告を削除した後に作業レポートを入力してください。")
                        log.WarnFormat("[MESSAGE] {0}", glbMSG)
                        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
                        GoTo Exit_Function
                    End If
                End If

        End Select

        '数字変換チェック
        If IsNumeric(frmWorkRep.txtTotalRunH_RM.Text) = False Then
            '数値に変換できない
            glbMSG = setIfLangText("Only the numerical data can be input.", "数字以外は入力できません。")
            ' This failure has no GoTo, yet ret stays False because the whole Else block,
            ' including the final assignment, is skipped.
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
            ' Only txtTotalRunH_RM is tested, but the selection goes to the total-hours box of
            ' whichever report type is active.
            If frmWorkRep.optRepair.Checked Then
                frmWorkRep.txtTotalRunH_RM.SelectAll()
            ElseIf frmWorkRep.optTrouble.Checked Then
                frmWorkRep.txtTotalRunH_TR.SelectAll()
            Else
                frmWorkRep.txtTotalRunH_PS.SelectAll()
            End If
        Else
            '手動運転時間 時間 数値ﾁｪｯｸ
            If IsNumeric(frmWorkRep.txtHandWorkingH_RM.Text) = False Then
                ' Hand-working hours must be numeric only for repair and trouble reports; for any
                ' other type the boxes are reset to "0.0" and checking goes on.
                If frmWorkRep.optRepair.Checked = True Or frmWorkRep.optTrouble.Checked = True Then
                    '数値に変換できない
                    glbMSG = setIfLangText("Only the numerical data can be input.", "数字以外は入力できません。")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
                    If frmWorkRep.optRepair.Checked = True Then
                        frmWorkRep.txtHandWorkingH_RM.SelectAll()
                    Else
                        frmWorkRep.txtHandWorkingH_TR.SelectAll()
                        ' The second trouble box, TR2, takes part only when OPTION_FLAG17 converts
                        ' to 1.
                        If CDbl(getOptionValue("OPTION_FLAG17")) = 1 Then
                            frmWorkRep.txtHandWorkingH_TR2.SelectAll()
                        End If
                    End If
                    GoTo Exit_Function
                Else
                    ' After this, the hand-working hour boxes hold numeric text even for report
                    ' types that leave them blank.
                    frmWorkRep.txtHandWorkingH_RM.Text = "0.0"
                    frmWorkRep.txtHandWorkingH_TR.Text = "0.0"
                    If CDbl(getOptionValue("OPTION_FLAG17")) = 1 Then
                        frmWorkRep.txtHandWorkingH_TR2.Text = "0.0"
                    End If
                End If
            End If
            '手動運転時間 分 数値ﾁｪｯｸ
            If IsNumeric(frmWorkRep.txtHandWorkingM_RM.Text) = False Then
                ' Minutes follow the same rule as hours, but the default is "0" rather than "0.0".
                If frmWorkRep.optRepair.Checked = True Or frmWorkRep.optTrouble.Checked = True Then
                    '数値に変換できない
                    glbMSG = setIfLangText("Only the numerical data can be input.", "数字以外は入力できません。")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
                    If frmWorkRep.optRepair.Checked = True Then
                        frmWorkRep.txtHandWorkingM_RM.SelectAll()
                    Else
                        frmWorkRep.txtHandWorkingM_TR.SelectAll()
                        If CDbl(getOptionValue("OPTION_FLAG17")) = 1 Then
                            frmWorkRep.txtHandWorkingM_TR2.SelectAll()
                        End If
                    End If
                    log.DebugFormat("[TRACE] Return {0} : {1}", 1, System.Reflection.MethodBase.GetCurrentMethod().Name)
                    GoTo Exit_Function
                Else
                    frmWorkRep.txtHandWorkingM_RM.Text = "0"
                    frmWorkRep.txtHandWorkingM_TR.Text = "0"
                    If CDbl(getOptionValue("OPTION_FLAG17")) = 1 Then
                        frmWorkRep.txtHandWorkingM_TR2.Text = "0"
                    End If
                End If
            End If

            '停止 時間 数値ﾁｪｯｸ
            If IsNumeric(frmWorkRep.txtStopH_TR.Text) = False Then
                ' Stop hours are required only for trouble reports; for any other type the box is
                ' reset to "0.0".
                If frmWorkRep.optTrouble.Checked = True Then
                    '数値に変換できない
                    glbMSG = setIfLangText("Only the numerical data can be input.", "数字以外は入力できません。")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
                    frmWorkRep.txtStopH_TR.SelectAll()
                    GoTo Exit_Function
                Else
                    frmWorkRep.txtStopH_TR.Text = "0.0"
                End If
            End If

            '減速 時間 数値ﾁｪｯｸ
            If IsNumeric(frmWorkRep.txtSpeedReductionH_TR.Text) = False Then
                ' Speed-reduction hours follow the same trouble-only rule.
                If frmWorkRep.optTrouble.Checked = True Then
                    '数値に変換できない
                    glbMSG = setIfLangText("Only the numerical data can be input.", "数字以外は入力できません。")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
                    frmWorkRep.txtSpeedReductionH_TR.SelectAll()
                    GoTo Exit_Function
                Else
                    frmWorkRep.txtSpeedReductionH_TR.Text = "0.0"
                End If
            End If
            '定時遅れ　時間 数値ﾁｪｯｸ
            If IsNumeric(frmWorkRep.txtDeleyH_TR.Text) = False Then
                ' Delay hours follow the same trouble-only rule.
                If frmWorkRep.optTrouble.Checked = True Then
                    '数値に変換できない
                    glbMSG = setIfLangText("Only the numerical data can be input.", "数字以外は入力できません。")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
                    frmWorkRep.txtDeleyH_TR.SelectAll()
                    GoTo Exit_Function
                Else
                    frmWorkRep.txtDeleyH_TR.Text = "0.0"
                End If
            End If
            ' Cargo-work delay hours follow the same trouble-only rule, which completes the
            ' numeric checks.
            If IsNumeric(frmWorkRep.txtCargoWorkDelayH_TR.Text) = False Then
                If frmWorkRep.optTrouble.Checked = True Then
                    '数値に変換できない
                    glbMSG = setIfLangText("Only the numerical data can be input.", "数字以外は入力できません。")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
                    frmWorkRep.txtCargoWorkDelayH_TR.SelectAll()
                    GoTo Exit_Function
                Else
                    frmWorkRep.txtCargoWorkDelayH_TR.Text = "0.0"
                End If
            End If
            '＊＊＊運転時間Noﾁｪｯｸ＊＊＊

            GetOrgCode(frmWorkRep.txtlEquipCode_RM.Text, frmWorkRep.txtlItemCode_RM.Text, pEquipCode, pItemCode)
            'SQL
            If glbAppInfo.DB_TYPE = 0 Then
                ' The subquery finds the latest work date strictly before the entered work date
                ' for this equipment and item; the outer query then takes the run hours of a
                ' report on that day.
                SQL = "SELECT TOP 1 TOTAL_RUN_HOURS_REP FROM M_REPORT "
                SQL = SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                ' Matching on the formatted day picks up any report from that date regardless of
                ' time; ORDER BY with TOP 1 then keeps a single row.
                SQL = SQL & "AND Format(WORK_DATE, 'yyyyMMdd')=(SELECT Format(Max(WORK_DATE), 'yyyyMMdd') FROM M_REPORT "
                SQL = SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                SQL = SQL & "AND EQUIP_CODE='" & Replace(pEquipCode, "'", "''") & "' "
                SQL = SQL & "AND ITEM_CODE='" & Replace(pItemCode, "'", "''") & "' "
                ' Because the comparison is strictly less-than, reports dated the same day as the
                ' entered work date are never compared.
                SQL = SQL & "AND Format(WORK_DATE, 'yyyyMMdd')<'" & DECODE_Date(frmWorkRep.dtpWorkDate_RM.Value, 12) & "') "
                SQL = SQL & "AND EQUIP_CODE='" & Replace(pEquipCode, "'", "''") & "' "
                SQL = SQL & "AND ITEM_CODE='" & Replace(pItemCode, "'", "''") & "' "
                SQL = SQL & "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
                SQL = SQL & "ORDER BY WORK_DATE DESC;"

            Else
                ' The same query written with DATE_FORMAT and LIMIT 1 for any DB_TYPE other than
                ' 0.
                SQL = "SELECT TOTAL_RUN_HOURS_REP FROM M_REPORT "
                SQL = SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                SQL = SQL & "AND DATE_FORMAT(WORK_DATE, '%Y%m%d')=(SELECT DATE_FORMAT(Max(WORK_DATE), '%Y%m%d') FROM M_REPORT "
                SQL = SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                SQL = SQL & "AND EQUIP_CODE='" & Replace(pEquipCode, "'", "''") & "' "
                SQL = SQL & "AND ITEM_CODE='" & Replace(pItemCode, "'", "''") & "' "
                SQL = SQL & "AND DATE_FORMAT(WORK_DATE, '%Y%m%d')<'" & DECODE_Date(frmWorkRep.dtpWorkDate_RM.Value, 12) & "') "
                SQL = SQL & "AND EQUIP_CODE='" & Replace(pEquipCode, "'", "''") & "' "
                SQL = SQL & "AND ITEM_CODE='" & Replace(pItemCode, "'", "''") & "' "
                SQL = SQL & "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
                SQL = SQL & "ORDER BY WORK_DATE DESC LIMIT 1;"
            End If

            Call mdlDBCtl.setCommandObj(cmWR, Nothing, SQL)

            rsWR = setDataReader(cmWR)

            ' With no earlier report there is nothing to compare, so this check passes.
            If rsWR.HasRows Then
                rsWR.Read()
                ' NULLToZERO turns a NULL stored value into 0, so it never triggers the prompt.
                ' For example, stored 1200 and entered 1150 asks for confirmation, while an entry
                ' of 1200 or more passes silently.
                If NULLToZERO(rsWR.Item("TOTAL_RUN_HOURS_REP")) > CDbl(frmWorkRep.txtTotalRunH_RM.Text) Then
                    glbMSG = setIfLangText("The smaller running hours than latest input value was input. %S Are you sure to register this value?", "入力されたﾄｰﾀﾙ運転時間は、下記作業項目の作業ﾚﾎﾟｰﾄに報告された運転時間より小さな値です。 %S 入力した値を登録しますか？")
                    ' The %S placeholder becomes the equipment code, item code and item name, with
                    ' blank lines before and after.
                    glbMSG = Replace(glbMSG, "%S", vbCrLf & vbCrLf & frmWorkRep.txtlEquipCode_RM.Text & " " & frmWorkRep.txtlItemCode_RM.Text & " " & frmWorkRep.txtlItem_RM.Text & vbCrLf & vbCrLf)
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)

                    ' Only an explicit No stops the save; Yes accepts the lower value and
                    ' continues on to ret = True.
                    If gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Question, CType(-1, MessageBoxDefaultButton)) = System.Windows.Forms.DialogResult.No Then
                        log.WarnFormat("[UI] Click No")
                        If frmWorkRep.optRepair.Checked Then
                            frmWorkRep.txtTotalRunH_RM.SelectAll()
                        ElseIf frmWorkRep.optTrouble.Checked Then
                            frmWorkRep.txtTotalRunH_TR.SelectAll()
                        Else
                            frmWorkRep.txtTotalRunH_PS.SelectAll()
                        End If
                        GoTo Exit_Function
                    Else
                        log.WarnFormat("[UI] Click Yes")
                    End If
                Else
                    'OK
                End If
            Else
                'OK
            End If
            ' Reached only after all the numeric checks passed and the run-hours comparison passed
            ' or was confirmed.
            ret = True
        End If

' Every early GoTo and the normal path end here, so the cleanup below runs exactly once per call.
Exit_Function:

        '----- CLOSE -----
        If IsNothing(rsWR) = False Then
            ' rsWR is Nothing if validation stopped before any query, and it is already closed
            ' when the postpone path closed it earlier.
            If rsWR.IsClosed = False Then closeDataReader(rsWR)
        End If
        ' The connection is closed before the reader and command objects are disposed.
        Call closeDatabase(cnWR)
        Call subDispose(rsWR)
        Call subDispose(cmWR)
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        Return ret
    End Function
End Module
