' Fills the work-report form for a new report from the row that is active in sheet 0 of
' frmMain.sprSTP, whose columns 1 and 2 hold the equipment and item codes. The method reads the
' matching M_PLAN row for those codes. It copies plan values, the current user and the dates into
' each tab's set of controls, and it resets the entry fields, check boxes and attachment lists.
' glbSkipEvnt stays True while the controls are filled, and the reader and connection are closed
' before the tabs are rebuilt. If no plan row matches, the form closes without loading anything.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports log4net


Partial Public Class frmWorkRep
    Inherits System.Windows.Forms.Form

    Private Sub setNewReport()

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod.Name)

        Dim I As Long

        Dim Sh As SheetView = Nothing

        Dim cnn As Object = Nothing
        Dim cmd As Object = Nothing
        Dim rs As Object = Nothing

        Dim strSQL As String

        Sh = frmMain.sprSTP.Sheets(0)
        I = Sh.ActiveRowIndex

        ' cmnWKDate is taken from the main form's work date picker and drives the work date, the
        ' next due date and the run-hours calculation below.
        cmnWKDate = convDate(frmMain.dtpWorkDate_STP.Value, 1)

        ' m_ReportID is reset to -1 before anything is loaded, so an ID left from an earlier load
        ' does not carry over.
        m_ReportID = -1


        cnn = openDatabase(glbCNN_SHPDB)
        Call setCommandObj(cmd, cnn, "")


        ' GetOrgCode fills orgEquipCode and orgItemCode from the displayed codes; those two values
        ' are the keys for the M_PLAN query and for the run-hours lookup.
        Call GetOrgCode(CStr(Sh.GetValue(I, 1)), CStr(Sh.GetValue(I, 2)), orgEquipCode, orgItemCode)

        strSQL = "SELECT * FROM M_PLAN "
        strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        ' Single quotes in the codes are doubled so they stay inside the SQL string literals, e.g.
        ' O'RING becomes O''RING.
        strSQL = strSQL & "AND EQUIP_CODE='" & Replace(orgEquipCode, "'", "''") & "' AND ITEM_CODE='" & Replace(orgItemCode, "'", "''") & "';"

        ' When INIT_DEPT is 0 the filter is inverted to match every plan row whose DEPT_CODE is
        ' not 'E'. The replacement depends on the exact text DEPT_CODE='E' built above.
        If glbAppInfo.INIT_DEPT = 0 Then   'Implement :NO_TK15-137- 2015/06/10
            strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")    'ship -> code:!='E'
        End If

        Call setCommandObj(cmd, Nothing, strSQL)
        rs = setDataReader(cmd)

        ' With no matching plan row, the reader, connection and command are released and the form
        ' closes before any control is filled. glbSkipEvnt has not been set yet on this path.
        If Not rs.Read Then
            Call closeDataReader(rs)
            Call closeDatabase(cnn)
            Call subDispose(cmd)
            Close()
            log.DebugFormat("[TRACE] Return {0} : {1}", 1, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Exit Sub
        End If

        ' glbHQSJob is True only when EXT_JOB_TYPE, read through DECODE_Str, equals "HQS_JOB".
        glbHQSJob = IIf(DECODE_Str(rs.Item("EXT_JOB_TYPE"), 0) = "HQS_JOB", True, False)

        ' performance tuning 2013/06/24
        glbSkipEvnt = True

        ' Each field is written once to its _RM control and then copied to the _TR, _PS, _RM2 and
        ' _TR3 counterparts, so every tab starts with the same value. glbSkipEvnt stays True from
        ' just above until the end of the method.
        txtlEquipCode_RM.Text = CStr(Sh.GetValue(I, 1))
        txtlEquipCode_TR.Text = txtlEquipCode_RM.Text
        txtlEquipCode_PS.Text = txtlEquipCode_RM.Text
        txtlEquipCode_RM2.Text = txtlEquipCode_RM.Text
        txtlEquipCode_TR3.Text = txtlEquipCode_RM.Text
        cmbEquipCode_RM.SelectedValue = txtlEquipCode_RM.Text

        cmbEquipCode_TR.SelectedValue = txtlEquipCode_RM.Text

        txtlItemCode_RM.Text = CStr(Sh.GetValue(I, 2))  ' 2009.05.07 generalize
        txtlItemCode_TR.Text = txtlItemCode_RM.Text
        txtlItemCode_PS.Text = txtlItemCode_RM.Text
        txtlItemCode_RM2.Text = txtlItemCode_RM.Text
        txtlItemCode_TR3.Text = txtlItemCode_RM.Text

        txtlItem_RM.Text = rs.Item("ITEM_NAME")
        txtlItem_TR.Text = txtlItem_RM.Text
        txtlItem_PS.Text = txtlItem_RM.Text
        txtlItem_RM2.Text = txtlItem_RM.Text
        txtlItem_TR3.Text = txtlItem_RM.Text


        txtlDept_RM.Text = DECODE_Str(rs.Item("DEPT_CODE"), 0)
        txtlDept_TR.Text = txtlDept_RM.Text
        txtlDept_PS.Text = txtlDept_RM.Text
        txtlDept_RM2.Text = txtlDept_RM.Text
        txtlDept_TR3.Text = txtlDept_RM.Text


        txtlPIC_RM.Text = DECODE_Str(rs.Item("PIC_CODE"), 0)
        txtlPIC_TR.Text = txtlPIC_RM.Text
        txtlPIC_PS.Text = txtlPIC_RM.Text
        txtlPIC_RM2.Text = txtlPIC_RM.Text
        txtlPIC_TR3.Text = txtlPIC_RM.Text

        ' The three SMS code columns are joined with no separator; for example "A", "12" and an
        ' empty third code give "A12".
        txtlSMS_RM.Text = DECODE_Str(rs.Item("SMS_CODE"), 0) & DECODE_Str(rs.Item("SMS_CODE2"), 0) & DECODE_Str(rs.Item("SMS_CODE3"), 0)
        txtlSMS_TR.Text = txtlSMS_RM.Text
        txtlSMS_PS.Text = txtlSMS_RM.Text
        txtlSMS_RM2.Text = txtlSMS_RM.Text
        txtlSMS_TR3.Text = txtlSMS_RM.Text


        txtlReportedBy_RM.Text = DECODE_Str(glbAppInfo.USER, 0)
        txtlReportedBy_TR.Text = txtlReportedBy_RM.Text
        txtlReportedBy_PS.Text = txtlReportedBy_RM.Text
        txtlReportedBy_RM2.Text = txtlReportedBy_RM.Text
        txtlReportedBy_TR3.Text = txtlReportedBy_RM.Text

        chkApprovedBy_RM.Checked = False
        chkApprovedBy_TR.Checked = chkApprovedBy_RM.Checked
        chkApprovedBy_PS.Checked = chkApprovedBy_RM.Checked

        txtlApprovedBy_RM.Text = ""
        txtlApprovedBy_TR.Text = txtlApprovedBy_RM.Text
        txtlApprovedBy_PS.Text = txtlApprovedBy_RM.Text

        chkConfirmedBy_RM.Checked = False
        chkConfirmedBy_TR.Checked = chkConfirmedBy_RM.Checked
        chkConfirmedBy_PS.Checked = chkConfirmedBy_RM.Checked


        ' The Confirmed2 controls are reset only when OPTION_FLAG17 converts to 1; any other value
        ' leaves them as they were.
        If CDbl(getOptionValue("OPTION_FLAG17")) = 1 Then
            chkConfirmed2By_RM.Checked = False
            chkConfirmed2By_TR.Checked = chkConfirmed2By_RM.Checked
            chkConfirmed2By_PS.Checked = chkConfirmed2By_RM.Checked
        End If

        txtlConfirmedBy_RM.Text = ""
        txtlConfirmedBy_TR.Text = txtlConfirmedBy_RM.Text
        txtlConfirmedBy_PS.Text = txtlConfirmedBy_RM.Text

        If CDbl(getOptionValue("OPTION_FLAG17")) = 1 Then
            txtlConfirmed2By_RM.Text = ""
            txtlConfirmed2By_TR.Text = txtlConfirmed2By_RM.Text
            txtlConfirmed2By_PS.Text = txtlConfirmed2By_RM.Text
        End If


        ' Pickers take their display format, and the masked boxes their mask, from glbAppOpt
        ' before any values are assigned.
        dtpReportedDate_RM.CustomFormat = glbAppOpt.strDATE_FMT
        dtpReportedDate_TR.CustomFormat = glbAppOpt.strDATE_FMT
        dtpReportedDate_PS.CustomFormat = glbAppOpt.strDATE_FMT

        dtptReportedDate_RM.Mask = glbAppOpt.strDATE_MSK
        dtptReportedDate_TR.Mask = glbAppOpt.strDATE_MSK
        dtptReportedDate_PS.Mask = glbAppOpt.strDATE_MSK

        ' --------- Changed 2013/06/24 	
        dtpReportedDate_RM.Value = Now

        ' The _RM and _TR reported dates use the current time, while the _PS reported date is set
        ' to the work date further down.
        dtpReportedDate_TR.Value = dtpReportedDate_RM.Value
        dtptReportedDate_RM.Text = convDateStr(dtpReportedDate_RM.Value)
        dtptReportedDate_TR.Text = dtptReportedDate_RM.Text
        lbldReportedDate_RM.Text = dtptReportedDate_RM.Text '2009/4/20
        lbldReportedDate_TR3.Text = dtptReportedDate_RM.Text

        dtpWorkDate_RM.CustomFormat = glbAppOpt.strDATE_FMT
        dtpWorkDate_TR.CustomFormat = glbAppOpt.strDATE_FMT

        dtptWorkDate_RM.Mask = glbAppOpt.strDATE_MSK
        dtptWorkDate_TR.Mask = glbAppOpt.strDATE_MSK

        ' --------- Changed 2013/06/24 
        dtpWorkDate_RM.Value = cmnWKDate

        dtpWorkDate_TR.Value = dtpWorkDate_RM.Value
        dtptWorkDate_RM.Text = convDateStr(dtpWorkDate_RM.Value)
        dtptWorkDate_TR.Text = dtptWorkDate_RM.Text
        lbldWorkDate_RM.Text = dtptWorkDate_RM.Text '20090420
        lbldWorkDate_TR3.Text = dtptWorkDate_RM.Text

        dtpReportedDate_PS.Value = dtpWorkDate_RM.Value
        dtptReportedDate_PS.Text = dtptWorkDate_RM.Text


        dtpNextDueDate_TR.CustomFormat = glbAppOpt.strDATE_FMT
        dtptNextDueDate_TR.Mask = glbAppOpt.strDATE_MSK


        ' getNextDueDate works from the plan row and cmnWKDate. The result is kept in
        ' cmnNextDueDate and, through DECODE_Date, in glbNextDueDateSave_1st.
        dtpNextDueDate_TR.Value = getNextDueDate(0, rs, cmnWKDate)
        dtptNextDueDate_TR.Text = convDateStr(dtpNextDueDate_TR.Value)

        cmnNextDueDate = dtpNextDueDate_TR.Value

        ' -------------- 2013/09/13 for MQS2879 ------------------- S
        glbNextDueDateSave_1st = CDate(DECODE_Date(dtpNextDueDate_TR.Value, 3))
        ' -------------- 2013/09/13 for MQS2879 ------------------- E

        dtpNextDueDate_TR.Enabled = True
        dtptNextDueDate_TR.ReadOnly = False

        ' 2008/12/02 
        If cmnNextDueDate = #1/1/1900# Then
            ' A next due date equal to the literal compared above leaves the date locked and
            ' blank. The same test later disables optPostpone.
            dtpNextDueDate_TR.Enabled = False
            dtptNextDueDate_TR.ReadOnly = True
            dtptNextDueDate_TR.Text = ""
        End If

        txtFileNo_RM.Text = cmnFile_No
        txtFileNo_TR.Text = txtFileNo_RM.Text
        txtFileNo_PS.Text = txtFileNo_RM.Text


        txtVoyNo_RM.Text = cmnVOY_No
        txtVoyNo_TR.Text = txtVoyNo_RM.Text
        txtVoyNo_PS.Text = txtVoyNo_RM.Text


        ' --------- Changed 2013/06/24 
        Dim totalRunH As Double
        ' totalRunH starts from calcTotalRunHRep. With glbSN2Enable it is replaced only when
        ' LoadLinkDataFromSN2 returns 0 and GetRunHoursFromSN2 gives a value that is not negative.
        ' A failed load or a negative result keeps the calculated value.
        totalRunH = calcTotalRunHRep(rs, cmnWKDate)

        ' User Interface 20150303 ------------------------------------------- S
        If glbSN2Enable Then

            ' ========V2.0.2.2 2019 Change hour machine w/ useful run hour pause
            Dim retLoadDataFromSN2 As Long
            Dim tmpTotalRunH As Long
            Me.Cursor = Cursors.WaitCursor
            ' The work date is wrapped in a DateTimeOffset using glbUtcOffset, and the wait cursor
            ' is shown while the link data loads.
            retLoadDataFromSN2 = LoadLinkDataFromSN2(New DateTimeOffset(dtpWorkDate_RM.Value, glbUtcOffset))
            If retLoadDataFromSN2 = 0 Then
                tmpTotalRunH = GetRunHoursFromSN2(orgEquipCode)
                If tmpTotalRunH >= 0 Then
                    totalRunH = tmpTotalRunH
                End If
            End If
            Me.Cursor = Cursors.Default
            ' ========V2.0.2.2 2019 Change hour machine w/ useful run hour pause

        End If

        ' "#,##0" shows whole hours with group separators; for example 12345.6 displays as 12,346
        ' in a culture that groups with commas.
        txtTotalRunH_RM.Text = String.Format("{0:#,##0}", totalRunH)
        ' User Interface 20150303 ------------------------------------------- E

        txtTotalRunH_TR.Text = txtTotalRunH_RM.Text
        txtTotalRunH_PS.Text = txtTotalRunH_RM.Text


        lblTotalRunHEquip_RM.Text = getEquipName(rs.Item("EQUIP_CODE"), 0)
        lblTotalRunHEquip_TR.Text = lblTotalRunHEquip_RM.Text
        lblTotalRunHEquip_PS.Text = lblTotalRunHEquip_RM.Text


        txtPlace_RM.Text = ""
        txtPlace_TR.Text = txtPlace_RM.Text


        ' The machinery name is the equipment name cut to the text box's MaxLength, so it never
        ' exceeds what the box accepts.
        txtMachineryName_RM.Text = Microsoft.VisualBasic.Left(getEquipName(rs.Item("EQUIP_CODE"), 0), txtMachineryName_RM.MaxLength)
        txtMachineryName_TR.Text = txtMachineryName_RM.Text

        cmbWR_RM.SelectedValue = ""
        cmbWR_TR.SelectedValue = ""

        txtOutLine_RM.Text = ""
        txtOutLine_TR.Text = txtOutLine_RM.Text

        txtShipsComment_RM.Text = ""
        txtShipsComment_TR.Text = txtShipsComment_RM.Text
        txtShipsComment_PS.Text = txtShipsComment_RM.Text

        txtCompanyComment_RM.Text = ""
        txtCompanyComment_TR.Text = txtCompanyComment_RM.Text
        txtCompanyComment_PS.Text = txtCompanyComment_RM.Text

        ' HMS-18-025 ------------------- S
        txtHandWorkingH_RM.Text = "0"
        ' Hand working hours and minutes start at "0", as text.
        txtHandWorkingH_TR.Text = txtHandWorkingH_RM.Text
        txtHandWorkingM_RM.Text = "0"
        txtHandWorkingM_TR.Text = txtHandWorkingM_RM.Text
        ' HMS-18-025 ------------------- E

        chkAllPC_RM.Checked = False
        chkAllPC_TR.Checked = chkAllPC_RM.Checked
        chkDR_RM.Checked = False
        chkDR_TR.Checked = chkDR_RM.Checked
        chkPR_RM.Checked = False
        chkPR_TR.Checked = chkPR_RM.Checked

        txtTroubleParts_RM.Text = ""
        txtTroublePoint_RM.Text = ""


        ' The stop, speed reduction and delay hour fields start at "0", and the free-text trouble
        ' fields start empty.
        txtStopH_TR.Text = "0"   'Module grayed : NO_PJ18-124 2018/01/16
        txtSpeedReductionH_TR.Text = "0"    'Module grayed : NO_PJ18-124 2018/01/16
        txtDeleyH_TR.Text = "0"
        txtCargoWorkDelayH_TR.Text = "0"
        txtCountermeasuresDisposal_TR.Text = ""
        txtReason_TR.Text = ""
        txtPresumedCause_TR.Text = ""

        chkRepairbyShore_TR.Checked = False
        chkRepairbyShipHand_TR.Checked = False

        ' Code Table ---------------------------------------------- 2009/04/30
        cmbNKTR_TR.SelectedValue = ""
        cmbNKCS_TR.SelectedValue = ""
        cmbNKDP_TR.SelectedValue = ""
        cmbNKWR_TR.SelectedValue = ""

        dtpPostDate_PS.CustomFormat = glbAppOpt.strDATE_FMT
        dtptPostDate_PS.Mask = glbAppOpt.strDATE_MSK

        ' ------------- Component changed 2013/06/24 	
        dtpPostDate_PS.Value = getPostponeOriginalDate(rs)

        ' The postpone date comes from getPostponeOriginalDate on the plan row and is also shown
        ' as the original due date. The check below locks the date and blanks both texts when it
        ' equals the same literal used for the next due date.
        dtptPostDate_PS.Text = convDateStr(dtpPostDate_PS.Value)
        dtplOrgDueDate_PS.Text = dtptPostDate_PS.Text

        dtpPostDate_PS.Enabled = True
        dtptPostDate_PS.ReadOnly = False

        ' 2008/12/02 
        If dtpPostDate_PS.Value = #1/1/1900# Then
            dtpPostDate_PS.Enabled = False
            dtptPostDate_PS.ReadOnly = True
            dtptPostDate_PS.Text = ""
            dtplOrgDueDate_PS.Text = ""
        End If

        ' 2010.10.26 -------------------------------------- s
        cmnPostDate = CDate(DECODE_Date(dtpPostDate_PS.Value, 3))
        ' 2010.10.26 -------------------------------------- e

        Call closeDataReader(rs)
        ' Every read from rs happens above this point. Nothing after here uses the plan row; later
        ' steps work only on form state and members.
        Call closeDatabase(cnn)
        Call subDispose(rs)
        Call subDispose(cmd)

        optRepair.AutoCheck = True
        optTrouble.AutoCheck = True
        optPostpone.AutoCheck = True

        ' The tab pages are rebuilt from scratch. RepairTabP1 is always added, and RepairTabP2 is
        ' added only when glbAppInfo.SPICS_LINK is set. optRepair is then checked.
        tabWR.TabPages.Clear()
        tabWR.TabPages.Insert(0, RepairTabP1)
        If glbAppInfo.SPICS_LINK Then
            tabWR.TabPages.Insert(1, RepairTabP2)
        End If
        optRepair.Checked = True


        ' 2010.09.16
        If cmnNextDueDate = #1/1/1900# Then
            optPostpone.Enabled = False
        Else
            optPostpone.Enabled = True
        End If


        ' Both attachment arrays are emptied element by element, so their lengths are kept.
        For iAtt As Short = 0 To cmnAttachment.Length - 1
            cmnAttachment(iAtt) = ""
        Next iAtt

        chkAttach_SBS_RM.Checked = False
        chkAttach_SBS_TR.Checked = False
        chkAttach_SBS_PS.Checked = False


        For iHqs As Short = 0 To cmnAttachment_HQS.Length - 1
            cmnAttachment_HQS(iHqs) = ""
        Next iHqs

        chkAttach_HQS_RM.Checked = False
        chkAttach_HQS_TR.Checked = False
        chkAttach_HQS_PS.Checked = False


        ' The check-sheet controls are hidden by default. Only SYSMODE 0 with m_LCA other than "0"
        ' shows them.
        chkCheckS.Visible = False
        btnCheckS.Visible = False

        ' Under OPTION_FLAG17 = 1 the _TR2 controls copy the _RM values that were just reset, and
        ' then SetFirstTRHistory is called.
        If CDbl(getOptionValue("OPTION_FLAG17")) = 1 Then
            txtHandWorkingH_TR2.Text = txtHandWorkingH_RM.Text
            txtHandWorkingM_TR2.Text = txtHandWorkingM_RM.Text
            chkAllPC_TR2.Checked = chkAllPC_RM.Checked
            chkDR_TR2.Checked = chkDR_RM.Checked
            chkPR_TR2.Checked = chkPR_RM.Checked

            chkRepairbyShore_TR2.Checked = False
            chkRepairbyShipHand_TR2.Checked = False
            cmbNKWR_TR2.SelectedValue = ""
            SetFirstTRHistory()
        End If

        Select Case glbAppInfo.SYSMODE

            Case 0 '--HHM--
                ' When m_LCAUSE is "1", m_LCA "1" enables btnCheckS if chkUseDoc returns nonzero.
                ' m_LCA "2" loads m_checkS_ORG and enables the button only when that value is not
                ' empty. Other m_LCA values leave the button's enabled state unchanged. When
                ' m_LCAUSE is not "1", the button is disabled.
                If m_LCA <> "0" Then
                    chkCheckS.Visible = True
                    btnCheckS.Visible = True
                    If m_LCAUSE = "1" Then
                        chkCheckS.Checked = False
                        Select Case m_LCA
                            Case "1"   'procedure
                                m_checkS_ORG = ""
                                m_checkS_CUR = ""
                                If chkUseDoc(txtlEquipCode_RM.Text, txtlItemCode_RM.Text) = 0 Then
                                    btnCheckS.Enabled = False
                                Else
                                    btnCheckS.Enabled = True
                                End If
                            Case "2" 'check sheet
                                m_checkS_CUR = ""
                                m_checkS_ORG = chkandgetCheckS_ORG(txtlEquipCode_RM.Text, txtlItemCode_RM.Text)
                                If m_checkS_ORG = "" Then
                                    btnCheckS.Enabled = False
                                Else
                                    btnCheckS.Enabled = True
                                End If
                            Case Else
                        End Select
                    Else
                        chkCheckS.Checked = False
                        btnCheckS.Enabled = False
                    End If
                End If

        End Select


        ' glbSkipEvnt returns to False only here, at the end of a full load.
        glbSkipEvnt = False
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub

End Class
