' Fills the work-report form's code combos from master tables and validates the dates entered on
' its report tabs. setCombo opens one connection and reuses one command object for six queries. It
' binds each result table to one or more combos, puts a leading blank or Free Report row in each
' table, and sizes the drop-downs from measured text. chkDateInput checks a reported, work,
' next-due or postpone date against today, the paired date, existing reports or the original due
' date, and swaps a rejected date for a fallback. It then writes the outcome into the mirrored
' pickers, text boxes and labels while glbSkipEvnt is raised, and its return value tells the
' caller whether the input was accepted as entered.
Imports System.Reflection
Imports log4net

Partial Public Class frmWorkRep
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One logger shared by every instance of the form, named after the declaring type, and used
    ''' for the BEGIN/END trace lines and the warning messages.
    ''' </summary>
    Private Shared ReadOnly log As ILog = LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' Loads the six lookup tables cmbDT1 to cmbDT6 and binds them to the combos; the column
    ''' aliases in each SQL must match the DisplayMember and ValueMember strings set afterwards.
    ''' </summary>
    Private Sub setCombo()
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)

        Dim objDBCn As Object = Nothing
        Dim objDBCm As Object = Nothing
        Dim dr As DataRow = Nothing
        Dim sSQL As String
        Dim objGr As System.Drawing.Graphics = Nothing

        '作業実施結果
        objDBCn = mdlDBCtl.openDatabase(glbCNN_SYSDB)
        ' The command is created once on the open connection, and each later setCommandObj call
        ' passes Nothing for the connection so only the SQL text changes.
        mdlDBCtl.setCommandObj(objDBCm, objDBCn, "")
        ' The Finally block releases the Graphics, the connection and the command even when a
        ' query or binding throws.
        Try
        objGr = Me.CreateGraphics

        ' Both branches build the same CLST display text, e.g. code 01 and name Done give "01 |
        ' Done"; the DB_TYPE 0 query joins with & while the other uses CONCAT.
        If glbAppInfo.DB_TYPE = 0 Then
            sSQL = "SELECT WORK_RESULT_CODE, (WORK_RESULT_CODE & ' | ' & WORK_RESULT_NAME_E) AS CLST FROM M_WRCODE ORDER BY WORK_RESULT_CODE;"
        Else
            sSQL = "SELECT WORK_RESULT_CODE, CONCAT(WORK_RESULT_CODE, ' | ', WORK_RESULT_NAME_E) AS CLST FROM M_WRCODE ORDER BY WORK_RESULT_CODE;"
        End If
        ' Replace swaps every "_E" in the SQL, so WORK_RESULT_NAME_E becomes WORK_RESULT_NAME_J;
        ' it works only because no other identifier in these queries contains "_E".
        If glbAppInfo.LANG = 1 Then sSQL = Replace(sSQL, "_E", "_J")

        mdlDBCtl.setCommandObj(objDBCm, Nothing, sSQL)

        mdlDBCtl.setDataAdapter(objDBCm, cmbDT1)
        ' The same table is the data source of both the Repair and Trouble result combos, so any
        ' row added to cmbDT1 appears in both.
        cmbWR_RM.DisplayMember = "CLST"     '表示部
        cmbWR_RM.ValueMember = "WORK_RESULT_CODE"  '値部分
        cmbWR_RM.DataSource = cmbDT1

        cmbWR_TR.DisplayMember = "CLST"     '表示部
        cmbWR_TR.ValueMember = "WORK_RESULT_CODE"  '値部分
        cmbWR_TR.DataSource = cmbDT1

        cmbWR_RM.DrawMode = DrawMode.OwnerDrawFixed
        cmbWR_TR.DrawMode = DrawMode.OwnerDrawFixed
        '幅設定
        haba1(0) = objGr.MeasureString(StrDup(2, "#"), cmbWR_RM.Font)
        ' MeasureString gives a height and width; the first entry keeps the text height but its
        ' width is zeroed, and the second gets 4 extra units of width before both go to
        ' upGetHabaTotal.
        haba1(0).Width = 0
        haba1(1) = objGr.MeasureString(StrDup(8, "#"), cmbWR_RM.Font)
        haba1(1).Width += 4
        cmbWR_RM.DropDownWidth = upGetHabaTotal(2, haba1)

        cmbWR_TR.DropDownWidth = upGetHabaTotal(2, haba1)

        ' The blank row is inserted after binding at index 0, so the list starts with an empty
        ' choice whose value is an empty string.
        dr = cmbDT1.NewRow
        dr.Item("WORK_RESULT_CODE") = ""
        dr.Item("CLST") = ""
        cmbDT1.Rows.InsertAt(dr, 0)

        '不具合原因
        If glbAppInfo.DB_TYPE = 0 Then
            sSQL = "SELECT NK_CAUSE_CODE, (NK_CAUSE_CODE & ' | ' & NK_CAUSE_NAME_E) AS CLST FROM M_NKCSCODE ORDER BY NK_CAUSE_CODE;"
        Else
            sSQL = "SELECT NK_CAUSE_CODE, CONCAT(NK_CAUSE_CODE, ' | ', NK_CAUSE_NAME_E) AS CLST FROM M_NKCSCODE ORDER BY NK_CAUSE_CODE;"
        End If
        If glbAppInfo.LANG = 1 Then sSQL = Replace(sSQL, "_E", "_J")

        mdlDBCtl.setCommandObj(objDBCm, Nothing, sSQL)

        mdlDBCtl.setDataAdapter(objDBCm, cmbDT2)
        cmbNKCS_TR.DisplayMember = "CLST"     '表示部
        cmbNKCS_TR.ValueMember = "NK_CAUSE_CODE"  '値部分
        cmbNKCS_TR.DataSource = cmbDT2
        ' haba2 is measured once here with 30 characters and reused for the trouble, disposal and
        ' work-result combos below.
        cmbNKCS_TR.DrawMode = DrawMode.OwnerDrawFixed
        '幅設定
        haba2(0) = objGr.MeasureString(StrDup(2, "#"), cmbNKCS_TR.Font)
        haba2(0).Width = 0
        haba2(1) = objGr.MeasureString(StrDup(30, "#"), cmbNKCS_TR.Font)
        haba2(1).Width += 4
        cmbNKCS_TR.DropDownWidth = upGetHabaTotal(2, haba2)

        dr = cmbDT2.NewRow
        dr.Item("NK_CAUSE_CODE") = ""
        dr.Item("CLST") = ""
        cmbDT2.Rows.InsertAt(dr, 0)

        '不具合処置
        If glbAppInfo.DB_TYPE = 0 Then
            sSQL = "SELECT NK_TROUBLE_CODE, (NK_TROUBLE_CODE & ' | ' & NK_TROUBLE_NAME_E) AS CLST FROM M_NKTRCODE ORDER BY NK_TROUBLE_CODE;"
        Else
            sSQL = "SELECT NK_TROUBLE_CODE, CONCAT(NK_TROUBLE_CODE, ' | ', NK_TROUBLE_NAME_E) AS CLST FROM M_NKTRCODE ORDER BY NK_TROUBLE_CODE;"
        End If
        If glbAppInfo.LANG = 1 Then sSQL = Replace(sSQL, "_E", "_J")

        mdlDBCtl.setCommandObj(objDBCm, Nothing, sSQL)

        mdlDBCtl.setDataAdapter(objDBCm, cmbDT3)
        cmbNKTR_TR.DisplayMember = "CLST"     '表示部
        cmbNKTR_TR.ValueMember = "NK_TROUBLE_CODE"  '値部分
        cmbNKTR_TR.DataSource = cmbDT3
        cmbNKTR_TR.DrawMode = DrawMode.OwnerDrawFixed
        cmbNKTR_TR.DropDownWidth = upGetHabaTotal(2, haba2)

        dr = cmbDT3.NewRow
        dr.Item("NK_TROUBLE_CODE") = ""
        dr.Item("CLST") = ""
        cmbDT3.Rows.InsertAt(dr, 0)

        '一時対応
        If glbAppInfo.DB_TYPE = 0 Then
            sSQL = "SELECT NK_DISPOSAL_CODE, (NK_DISPOSAL_CODE & ' | ' & NK_DISPOSAL_NAME_E) AS CLST FROM M_NKDPCODE ORDER BY NK_DISPOSAL_CODE;"
        Else
            sSQL = "SELECT NK_DISPOSAL_CODE, CONCAT(NK_DISPOSAL_CODE, ' | ', NK_DISPOSAL_NAME_E) AS CLST FROM M_NKDPCODE ORDER BY NK_DISPOSAL_CODE;"
        End If
        If glbAppInfo.LANG = 1 Then sSQL = Replace(sSQL, "_E", "_J")

        mdlDBCtl.setCommandObj(objDBCm, Nothing, sSQL)

        mdlDBCtl.setDataAdapter(objDBCm, cmbDT4)
        cmbNKDP_TR.DisplayMember = "CLST"     '表示部
        cmbNKDP_TR.ValueMember = "NK_DISPOSAL_CODE"  '値部分
        cmbNKDP_TR.DataSource = cmbDT4
        cmbNKDP_TR.DrawMode = DrawMode.OwnerDrawFixed
        cmbNKDP_TR.DropDownWidth = upGetHabaTotal(2, haba2)

        dr = cmbDT4.NewRow
        dr.Item("NK_DISPOSAL_CODE") = ""
        dr.Item("CLST") = ""
        cmbDT4.Rows.InsertAt(dr, 0)

        '応急修理・作業結果
        If glbAppInfo.DB_TYPE = 0 Then
            sSQL = "SELECT NK_WORKRESULT_CODE, (NK_WORKRESULT_CODE & ' | ' & NK_WORKRESULT_NAME_E) AS CLST FROM M_NKWRCODE ORDER BY NK_WORKRESULT_CODE;"
        Else
            sSQL = "SELECT NK_WORKRESULT_CODE, CONCAT(NK_WORKRESULT_CODE, ' | ', NK_WORKRESULT_NAME_E) AS CLST FROM M_NKWRCODE ORDER BY NK_WORKRESULT_CODE;"
        End If
        If glbAppInfo.LANG = 1 Then sSQL = Replace(sSQL, "_E", "_J")

        mdlDBCtl.setCommandObj(objDBCm, Nothing, sSQL)

        mdlDBCtl.setDataAdapter(objDBCm, cmbDT5)
        cmbNKWR_TR.DisplayMember = "CLST"     '表示部
        cmbNKWR_TR.ValueMember = "NK_WORKRESULT_CODE"  '値部分
        cmbNKWR_TR.DataSource = cmbDT5
        cmbNKWR_TR.DrawMode = DrawMode.OwnerDrawFixed
        cmbNKWR_TR.DropDownWidth = upGetHabaTotal(2, haba2)

        ' The second work-result combo is bound only when option 17 equals 1; it then shares
        ' cmbDT5 and its blank row with cmbNKWR_TR.
        If getOptionValue("OPTION_FLAG17") = 1 Then
            cmbNKWR_TR2.DisplayMember = "CLST"     '表示部
            cmbNKWR_TR2.ValueMember = "NK_WORKRESULT_CODE"  '値部分
            cmbNKWR_TR2.DataSource = cmbDT5
            cmbNKWR_TR2.DrawMode = DrawMode.OwnerDrawFixed
            cmbNKWR_TR2.DropDownWidth = upGetHabaTotal(2, haba2)
        End If

        dr = cmbDT5.NewRow
        dr.Item("NK_WORKRESULT_CODE") = ""
        dr.Item("CLST") = ""
        cmbDT5.Rows.InsertAt(dr, 0)

        '機器コード（フリーレポート用）
        sSQL = "SELECT EQUIP_CODE, EQUIP_NAME FROM M_EQUIPMENT "
        ' The equipment list is limited to the current company, the current ship, department E and
        ' rows flagged for DORLELIO use.
        sSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' AND DORLELIO_USE=TRUE "
        sSQL &= "ORDER BY EQUIP_CODE;"
        ' With INIT_DEPT 0 the department test becomes <>'E', so the list shows every other
        ' department instead.
        If glbAppInfo.INIT_DEPT = 0 Then sSQL = Replace(sSQL, "='E'", "<>'E'")

        mdlDBCtl.setCommandObj(objDBCm, Nothing, sSQL)

        mdlDBCtl.setDataAdapter(objDBCm, cmbDT6)
        cmbEquipCode_RM.DisplayMember = "EQUIP_NAME"     '表示部
        cmbEquipCode_RM.ValueMember = "EQUIP_CODE"  '値部分
        cmbEquipCode_RM.DataSource = cmbDT6
        cmbEquipCode_TR.DisplayMember = "EQUIP_NAME"     '表示部
        cmbEquipCode_TR.ValueMember = "EQUIP_CODE"  '値部分
        cmbEquipCode_TR.DataSource = cmbDT6

        cmbEquipCode_RM.DrawMode = DrawMode.OwnerDrawFixed
        cmbEquipCode_TR.DrawMode = DrawMode.OwnerDrawFixed
        '幅設定
        haba3(0) = objGr.MeasureString(StrDup(8, "#"), cmbEquipCode_RM.Font)
        haba3(0).Width += 4
        haba3(1) = objGr.MeasureString(StrDup(30, "#"), cmbEquipCode_RM.Font)
        haba3(1).Width += 4
        cmbEquipCode_RM.DropDownWidth = upGetHabaTotal(2, haba3)
        cmbEquipCode_TR.DropDownWidth = upGetHabaTotal(2, haba3)

        ' The pseudo equipment row follows the same department split: INIT_DEPT 0 gives ZD000000,
        ' any other value gives ZE000000, and it is placed first with the name Free Report.
        Dim sCode As String = "ZD000000"
        If glbAppInfo.INIT_DEPT <> 0 Then sCode = "ZE000000"
        dr = cmbDT6.NewRow
        dr.Item("EQUIP_CODE") = sCode
        dr.Item("EQUIP_NAME") = "Free Report"
        cmbDT6.Rows.InsertAt(dr, 0)

        Finally
        ' Disposal order is the Graphics first, then the connection, then the command object
        ' through subDispose.
        If objGr IsNot Nothing Then objGr.Dispose()
        Call mdlDBCtl.closeDatabase(objDBCn)

        subDispose(objDBCm)
        End Try

        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)

    End Sub

    ''' <summary>
    ''' pFlag picks the date being checked: 1 reported date, 2 work date, 3 next due date, 4
    ''' postpone date; pObj is the edited control, read late-bound through Name, Text and Value, and
    ''' the result is False whenever the date was rejected or replaced.
    ''' </summary>
    Private Function chkDateInput(ByVal pFlag As Integer, ByRef pObj As Object) As Boolean
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)

        Dim dDate As DateTime
        Dim dCmpDate As DateTime
        Dim bRet As Boolean = True

        ' Free-type reports (glbWorkReportType 1) are handled wholly by chkDateInput_Free and skip
        ' everything below.
        If glbWorkReportType = 1 Then
            bRet = chkDateInput_Free(pFlag, pObj)
            log.DebugFormat("[TRACE] Return {0} : {1}", 1, MethodBase.GetCurrentMethod().Name)
            Return bRet
        End If

        ' Controls whose name contains "dtpt" are typed text boxes whose text must parse as a
        ' date; any other control is read through its Value.
        If InStr(pObj.Name, "dtpt") > 0 Then
            If Not IsDate(convStrDate(pObj.Text)) Then
                glbMSG = setIfLangText("Please input the date correctly.", "日付を正しく入力してください。")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)
                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
                ' On bad text the box is reset from its picker; all three reported-date boxes
                ' reset from dtpReportedDate_RM, since the write-back below keeps the three
                ' reported pickers equal.
                If pObj.Equals(dtptReportedDate_RM) OrElse pObj.Equals(dtptReportedDate_TR) OrElse pObj.Equals(dtptReportedDate_PS) Then
                    pObj.Text = DECODE_Date(dtpReportedDate_RM.Value, 6)
                ElseIf pObj.Equals(dtptWorkDate_RM) OrElse pObj.Equals(dtptWorkDate_TR) Then
                    pObj.Text = DECODE_Date(dtpWorkDate_RM.Value, 6)
                ElseIf pObj.Equals(dtptNextDueDate_TR) Then
                    pObj.Text = DECODE_Date(dtpNextDueDate_TR.Value, 6)
                ElseIf pObj.Equals(dtptPostDate_PS) Then
                    pObj.Text = DECODE_Date(dtpPostDate_PS.Value, 6)
                End If
                pObj.Focus()
                log.DebugFormat("[TRACE] Return {0} : {1}", 2, MethodBase.GetCurrentMethod().Name)
                ' An unparsable date returns at once, before the write-back, so no mirrored
                ' control is touched.
                Return False
            End If
            dDate = convStrDate2(pObj.Text)
        Else
            dDate = pObj.Value
        End If

        Select Case pFlag
            Case 1, 2
                ' Reported and work dates may not lie after today; a future date is replaced by
                ' today's date and the check ends with False.
                If convDate(dDate, 1) > convDate(Now, 1) Then
                    DispWarningDateFuture()
                    dDate = convDate(Now, 1)
                    bRet = False
                Else
                    Select Case pFlag
                        Case 1
                            ' dCmpDate is the paired date on the active tab: for a reported date
                            ' it is the work date, for a work date it is the reported date, and
                            ' Postpone uses its own reported box.
                            If optRepair.Checked Then
                                dCmpDate = convStrDate2(dtptWorkDate_RM.Text)
                            Else
                                dCmpDate = convStrDate2(dtptWorkDate_TR.Text)
                            End If
                        Case 2
                            If optRepair.Checked Then
                                dCmpDate = convStrDate2(dtptReportedDate_RM.Text)
                            ElseIf optTrouble.Checked Then
                                dCmpDate = convStrDate2(dtptReportedDate_TR.Text)
                            Else
                                dCmpDate = convStrDate2(dtptReportedDate_PS.Text)
                            End If
                    End Select

                    Select Case pFlag
                        Case 1
                            ' A reported date earlier than the work date is rejected on the Repair
                            ' and Trouble tabs only; e.g. work 10th and reported 8th fails.
                            If (optRepair.Checked Or optTrouble.Checked) AndAlso convDate(dDate, 1) < convDate(dCmpDate, 1) Then
                                DispWarningDatePastReportWork()
                                If optRepair.Checked Then
                                    ' The fallback is read from the other tab's reported box,
                                    ' which the write-back last set to the previously accepted
                                    ' date.
                                    dDate = convStrDate2(dtptReportedDate_TR.Text)
                                ElseIf optTrouble.Checked Then
                                    dDate = convStrDate2(dtptReportedDate_RM.Text)
                                End If
                                bRet = False
                            End If
                        Case 2
                            ' The mirror rule for the work date: it may not be later than the
                            ' reported date.
                            If convDate(dDate, 1) > convDate(dCmpDate, 1) Then
                                DispWarningDatePastReportWork()
                                If optRepair.Checked Then
                                    dDate = convStrDate2(dtptWorkDate_TR.Text)
                                ElseIf optTrouble.Checked Then
                                    dDate = convStrDate2(dtptWorkDate_RM.Text)
                                End If
                                bRet = False
                            End If
                    End Select

                    ' And binds tighter than Or here, so the duplicate check runs for any work
                    ' date, or for a reported date on the Postpone tab, and only if no earlier
                    ' test already failed.
                    If bRet AndAlso (pFlag = 2 Or pFlag = 1 And optPostpone.Checked) AndAlso Not chkAlreadyWorkDate(dDate) Then
                        glbMSG = setIfLangText("Work report of this date has been already registered." & vbCrLf & "Please enter correct date again.", "この日付のレポートは既に登録されています。" & vbCrLf & "正しい日付を再度入力してください。")
                        log.WarnFormat("[MESSAGE] {0}", glbMSG)
                        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
                        If optRepair.Checked Then
                            dDate = convStrDate2(dtptWorkDate_TR.Text)
                        ElseIf optTrouble.Checked Then
                            dDate = convStrDate2(dtptWorkDate_RM.Text)
                        Else
                            dDate = convStrDate2(dtptReportedDate_PS.Text)
                        End If
                        bRet = False
                    End If
                End If
            Case 3
                ' A next due date before today is rejected; it reverts to cmnNextDueDate unless
                ' that holds 1/1/1900, in which case the entered date is kept but False is still
                ' returned.
                If convDate(dDate, 1) < convDate(Now, 1) Then
                    DispWarningPastNextDue()
                    If cmnNextDueDate <> #1/1/1900# Then
                        dDate = cmnNextDueDate
                    End If
                    bRet = False
                End If
            Case 4
                ' The postpone date is compared with the original due date shown on the Postpone
                ' tab and may not be earlier than it.
                dCmpDate = convStrDate(dtplOrgDueDate_PS.Text)
                If convDate(dDate, 1) < convDate(dCmpDate, 1) Then
                    glbMSG = setIfLangText("The 'Postpone' earlier than 'Original Due Date' can't be entered." & vbCrLf & "Please enter again.", "'延伸前の作業期日'よりも過去の日付で'延伸後の作業期日'を入力することはできません。" & vbCrLf & "正しい日付を再度入力してください。")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
                    ' The earlier postpone date in cmnPostDate is restored only when it is a real
                    ' date rather than 1/1/1900.
                    If DECODE_Date(cmnPostDate, 3) <> #1/1/1900# Then
                        dDate = cmnPostDate
                    End If
                    bRet = False
                End If
        End Select

        ' glbSkipEvnt stays True while the controls below are written, so handlers that test it
        ' can ignore these program-made changes.
        glbSkipEvnt = True
        Select Case pFlag
            Case 1
                ' The accepted or replacement date is copied into every reported-date picker, box
                ' and label on all tabs, which keeps the tabs in step even when the check failed.
                dtpReportedDate_RM.Value = dDate
                dtpReportedDate_TR.Value = dDate
                dtpReportedDate_PS.Value = dDate
                dtptReportedDate_RM.Text = convDateStr(dDate)
                dtptReportedDate_TR.Text = convDateStr(dDate)
                dtptReportedDate_PS.Text = convDateStr(dDate)
                lbldReportedDate_RM.Text = convDateStr(dDate)
                lbldReportedDate_TR3.Text = convDateStr(dDate)
                ' Only an accepted reported date on the Postpone tab in edit mode 1 recalculates
                ' the total running hours; the next due result is not used here.
                If optPostpone.Checked And cmnWorkRepEditMode = 1 Then
                    If bRet Then
                        Dim dNextDue As DateTime
                        Dim lTotalRunH As Long
                        recalcNextDueDateandTotalRunH(convStrDate(dtptReportedDate_PS.Text), dNextDue, lTotalRunH)
                        ' The total is shown with thousands separators, e.g. 12345 becomes
                        ' "12,345".
                        txtTotalRunH_PS.Text = String.Format("{0:#,##0}", lTotalRunH)
                    End If
                End If
            Case 2
                dtpWorkDate_RM.Value = dDate
                dtpWorkDate_TR.Value = dDate
                dtptWorkDate_RM.Text = convDateStr(dDate)
                dtptWorkDate_TR.Text = convDateStr(dDate)
                lbldWorkDate_RM.Text = convDateStr(dDate)
                lbldWorkDate_TR3.Text = convDateStr(dDate)
                ' An accepted work date recalculates the next due date and running hours; a
                ' 1/1/1900 result leaves the next due date and the hour boxes unchanged.
                If bRet Then
                    Dim dNextDue As DateTime
                    Dim lTotalRunH As Long
                    recalcNextDueDateandTotalRunH(convStrDate(dtptWorkDate_TR.Text), dNextDue, lTotalRunH)
                    If dNextDue.CompareTo(#1/1/1900#) <> 0 Then
                        dtpNextDueDate_TR.Value = dNextDue
                        dtptNextDueDate_TR.Text = convDateStr(dtpNextDueDate_TR.Value)
                        txtTotalRunH_RM.Text = String.Format("{0:#,##0}", lTotalRunH)
                        txtTotalRunH_TR.Text = txtTotalRunH_RM.Text
                        txtTotalRunH_PS.Text = txtTotalRunH_RM.Text
                    End If
                End If
            Case 3
                dtpNextDueDate_TR.Value = dDate
                ' 1/1/1900 counts as no date here: the picker still gets it but the text box is
                ' cleared.
                If dDate = #1/1/1900# Then
                    dtptNextDueDate_TR.Text = ""
                Else
                    dtptNextDueDate_TR.Text = convDateStr(dDate)
                End If
            Case 4
                dtpPostDate_PS.Value = dDate
                If dDate = #1/1/1900# Then
                    dtptPostDate_PS.Text = ""
                Else
                    dtptPostDate_PS.Text = convDateStr(dDate)
                End If
        End Select
        glbSkipEvnt = False

        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
        ' The result is True only when no check failed and the date written back is the one the
        ' user entered.
        Return bRet
    End Function

End Class
