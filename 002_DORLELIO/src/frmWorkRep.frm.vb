' Loads one work report from the M_REPORT table and shows it on this form. The report is picked by
' the active row of a grid: the main form's grid, or the work-process form's grid in edit mode 5.
' The same values go into two parallel sets of controls, the repair (_RM) set and the trouble
' (_TR) set, with extra _RM2/_TR2/_TR3 copies. The _TR2 copies and the second-confirmation fields
' are filled only when OPTION_FLAG17 is 1. REPORT_TYPE then decides which tab pages appear, and
' attachment names are split into the shared cmnAttachment arrays. glbSkipEvnt is True while the
' record is copied into controls and is set back to False on both exits after the query.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Runtime.InteropServices
Imports System.Reflection

Partial Public Class frmWorkRep
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Fills every control from the record in one pass and then closes the connection. The form
    ''' closes itself instead when the grid is empty or the report row is no longer in the table.
    ''' </summary>
    Private Sub setWorkReportFree()
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod.Name)

        Dim SS As SheetView = Nothing
        Dim lngRowIndex As Long
        Dim strFileNo As String
        Dim strEquipCode As String
        Dim strItemCode As String

        Dim cnSHIPPMS As Object = Nothing
        Dim cmSHIPPMS As Object = Nothing
        Dim strSQL As String
        Dim rsSHIPPMS As Object = Nothing
        Dim i As Short

        ' Edit mode 5 reads from the work-process grid, which is addressed through eWP column
        ' names. Every other mode reads from the main grid by fixed column numbers.
        If cmnWorkRepEditMode <> 5 Then
            SS = frmMain.sprWH.Sheets(0)
        Else
            SS = frmWorkProc.sprWorkH.Sheets(0)
        End If

        'レポート行がゼロだったとき
        If SS.RowCount <= 0 Then
            ' The form is closed before any database work, so glbSkipEvnt and the attachment
            ' arrays are left unchanged on this path.
            Me.Close()
            log.DebugFormat("[TRACE] Return {0} : {1}", 1, MethodBase.GetCurrentMethod.Name)
            Exit Sub
        End If

        lngRowIndex = SS.ActiveRowIndex
        If cmnWorkRepEditMode <> 5 Then
            ' In modes other than 5, the work date comes from column 8 and the report ID from
            ' column 21. For example, an active row with 123 in column 21 makes the query below
            ' filter on REPORT_ID=123.
            cmnWKDate = CDate(SS.GetValue(lngRowIndex, 8))
            m_ReportID = CLng(SS.GetValue(lngRowIndex, 21))
            strFileNo = CStr(SS.GetValue(lngRowIndex, 2))
            strEquipCode = CStr(SS.GetValue(lngRowIndex, 3))
        Else
            cmnWKDate = CDate(SS.GetValue(lngRowIndex, eWP.WORK_DATE))
            m_ReportID = CLng(SS.GetValue(lngRowIndex, eWP.REPORT_ID))
            strEquipCode = CStr(frmWorkProc.cmbEquipCode.SelectedValue)
            strItemCode = frmWorkProc.txtItemCode.Text
        End If

        'DB CONNECTION OPEN
        cnSHIPPMS = openDatabase(glbCNN_SHPDB)

        'SELECT report_table
        Call setCommandObj(cmSHIPPMS, cnSHIPPMS, "")
        ' The lookup is limited to the current company and ship as well as the report ID, so a
        ' report ID from another ship finds no row.
        strSQL = "SELECT * FROM M_REPORT "
        strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
        strSQL = strSQL & "AND REPORT_ID=" & m_ReportID & ";"

        Call setCommandObj(cmSHIPPMS, Nothing, strSQL)
        rsSHIPPMS = setDataReader(cmSHIPPMS)
        ' An empty result is treated as a deleted report. The warning box appears only in edit
        ' mode 2, but every mode closes the form after releasing the reader, connection and
        ' command.
        If Not rsSHIPPMS.Read Then
            If cmnWorkRepEditMode = 2 Then
                glbMSG = setIfLangText("There is a possibility that the report was deleted by other users.",
                                       "レポートは他のユーザーによって削除された可能性があります。")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)
                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, CType(-1, MessageBoxDefaultButton))
            End If
            Call closeDataReader(rsSHIPPMS)
            Call closeDatabase(cnSHIPPMS)
            Call subDispose(rsSHIPPMS)
            Call subDispose(cmSHIPPMS)
            glbSkipEvnt = False

            Me.Close()
            log.DebugFormat("[TRACE] Return {0} : {1}", 2, MethodBase.GetCurrentMethod.Name)
            Exit Sub
        End If

        ' Raised before the first control assignment and cleared only after the connection is
        ' closed at the end.
        glbSkipEvnt = True
        ' EQUIP_CODE is written to the combo value and also to the plain text boxes of both tabs,
        ' so all of them show the raw code even if the combo has no matching item.
        cmbEquipCode_RM.SelectedValue = rsSHIPPMS("EQUIP_CODE")
        txtlEquipCode_RM.Text = rsSHIPPMS("EQUIP_CODE")
        txtlEquipCode_RM2.Text = rsSHIPPMS("EQUIP_CODE")

        cmbEquipCode_TR.SelectedValue = rsSHIPPMS("EQUIP_CODE")
        txtlEquipCode_TR.Text = rsSHIPPMS("EQUIP_CODE")
        txtlEquipCode_TR3.Text = rsSHIPPMS("EQUIP_CODE")

        'ITEM CODE
        txtlItemCode_RM.Text = rsSHIPPMS("ITEM_CODE")
        ' The other item-code boxes copy from the _RM box rather than the record, so all four
        ' always show the same text.
        txtlItemCode_RM2.Text = txtlItemCode_RM.Text
        txtlItemCode_TR.Text = txtlItemCode_RM.Text
        txtlItemCode_TR3.Text = txtlItemCode_RM.Text

        txtlItem_RM.Text = DECODE_Str(rsSHIPPMS("FREE_NAME"), 0)
        txtlItem_RM2.Text = txtlItem_RM.Text
        txtlItem_TR.Text = txtlItem_RM.Text
        txtlItem_TR3.Text = txtlItem_RM.Text

        'REPORTED BY
        txtlReportedBy_RM.Text = DECODE_Str(rsSHIPPMS("REPORT_USER"), 0)
        txtlReportedBy_TR.Text = txtlReportedBy_RM.Text
        txtlReportedBy_RM2.Text = txtlReportedBy_RM.Text
        txtlReportedBy_TR3.Text = txtlReportedBy_RM.Text

        'APPROVED BY
        chkApprovedBy_RM.Checked = rsSHIPPMS("APPROVE_FLAG")
        chkApprovedBy_TR.Checked = chkApprovedBy_RM.Checked

        txtlApprovedBy_RM.Text = DECODE_Str(rsSHIPPMS("APPROVE_USER"), 0)
        txtlApprovedBy_TR.Text = txtlApprovedBy_RM.Text

        'CONFIRMED BY
        chkConfirmedBy_RM.Checked = rsSHIPPMS("CONFIRM_FLAG")
        chkConfirmedBy_TR.Checked = chkConfirmedBy_RM.Checked

        'CONFIRMED BY 2
        If getOptionValue("OPTION_FLAG17") = 1 Then
            chkConfirmed2By_RM.Checked = rsSHIPPMS("CONFIRM_FLAG2")
            chkConfirmed2By_TR.Checked = chkConfirmed2By_RM.Checked
        End If

        txtlConfirmedBy_RM.Text = DECODE_Str(rsSHIPPMS("CONFIRM_USER"), 0)
        txtlConfirmedBy_TR.Text = txtlConfirmedBy_RM.Text

        'CONFIRMED BY 2
        If getOptionValue("OPTION_FLAG17") = 1 Then
            txtlConfirmed2By_RM.Text = DECODE_Str(rsSHIPPMS("CONFIRM_USER2"), 0)
            txtlConfirmed2By_TR.Text = txtlConfirmed2By_RM.Text
        End If

        'REPORT DATE
        dtpReportedDate_RM.CustomFormat = glbAppOpt.strDATE_FMT
        dtpReportedDate_TR.CustomFormat = glbAppOpt.strDATE_FMT
        dtptReportedDate_RM.Mask = glbAppOpt.strDATE_MSK
        dtptReportedDate_TR.Mask = glbAppOpt.strDATE_MSK

        ' The masked text box and label take their text from convDateStr of the picker value, so
        ' picker, text box and label all show one date in the configured format.
        dtpReportedDate_RM.Value = DECODE_Date(rsSHIPPMS("REPORT_DATE"), 4)
        dtptReportedDate_RM.Text = convDateStr(dtpReportedDate_RM.Value)
        lbldReportedDate_RM.Text = dtptReportedDate_RM.Text

        dtpReportedDate_TR.Value = dtpReportedDate_RM.Value
        dtptReportedDate_TR.Text = dtptReportedDate_RM.Text
        lbldReportedDate_TR3.Text = dtptReportedDate_RM.Text

        'WORK DATE
        dtpWorkDate_RM.CustomFormat = glbAppOpt.strDATE_FMT
        dtptWorkDate_RM.Mask = glbAppOpt.strDATE_MSK
        dtpWorkDate_TR.CustomFormat = glbAppOpt.strDATE_FMT
        dtptWorkDate_TR.Mask = glbAppOpt.strDATE_MSK

        ' WORK_DATE is assigned without DECODE_Date, unlike REPORT_DATE above.
        dtpWorkDate_RM.Value = rsSHIPPMS("WORK_DATE")
        dtptWorkDate_RM.Text = convDateStr(dtpWorkDate_RM.Value)
        lbldWorkDate_RM.Text = dtptWorkDate_RM.Text

        dtpWorkDate_TR.Value = dtpWorkDate_RM.Value
        dtptWorkDate_TR.Text = dtptWorkDate_RM.Text
        lbldWorkDate_TR3.Text = dtptWorkDate_RM.Text

        'FILENO
        txtFileNo_RM.Text = DECODE_Str(rsSHIPPMS("FILE_NO"), 0)
        txtFileNo_TR.Text = txtFileNo_RM.Text

        'VOY NO
        txtVoyNo_RM.Text = DECODE_Str(rsSHIPPMS("VOY_NO"), 0)
        txtVoyNo_TR.Text = txtVoyNo_RM.Text

        'TOTAL RUN HOURS
        txtTotalRunH_RM.Text = String.Format("{0:#,###0}", NULLToZERO(rsSHIPPMS("TOTAL_RUN_HOURS_REP")))
        txtTotalRunH_TR.Text = txtTotalRunH_RM.Text

        ' The label shows the name that getEquipName returns for the record's equipment code, not
        ' the code itself.
        lblTotalRunHEquip_RM.Text = getEquipName(CStr(rsSHIPPMS("EQUIP_CODE")), 0)
        lblTotalRunHEquip_TR.Text = lblTotalRunHEquip_RM.Text

        'PLACE
        txtPlace_RM.Text = DECODE_Str(rsSHIPPMS("PLACE"), 0)
        txtPlace_TR.Text = txtPlace_RM.Text

        'MACHINARY
        txtMachineryName_RM.Text = DECODE_Str(rsSHIPPMS("MACHINARY"), 0)
        txtMachineryName_TR.Text = txtMachineryName_RM.Text

        'WORK RESULT
        cmbWR_RM.SelectedValue = DECODE_Str(rsSHIPPMS("WORK_RESULT_CODE"), 0)
        cmbWR_TR.SelectedValue = DECODE_Str(rsSHIPPMS("WORK_RESULT_CODE"), 0)

        'OUTLINE
        txtOutLine_RM.Text = DECODE_Str(rsSHIPPMS("OUTLINE_TROUBLE"), 0)
        txtOutLine_TR.Text = txtOutLine_RM.Text

        'SHIPS COMMENT
        txtShipsComment_RM.Text = DECODE_Str(rsSHIPPMS("SHIPS_COMMENT"), 0)
        txtShipsComment_TR.Text = txtShipsComment_RM.Text

        'COMPANY COMMENT
        txtCompanyComment_RM.Text = DECODE_Str(rsSHIPPMS("COMPANY_COMMENT"), 0)
        txtCompanyComment_TR.Text = txtCompanyComment_RM.Text

        'H
        txtHandWorkingH_RM.Text = String.Format("{0:#,##0}", NULLToZERO(rsSHIPPMS("WORKING_HOURS")))
        txtHandWorkingH_TR.Text = txtHandWorkingH_RM.Text
        If getOptionValue("OPTION_FLAG17") = 1 Then
            txtHandWorkingH_TR2.Text = txtHandWorkingH_RM.Text
        End If

        'M
        txtHandWorkingM_RM.Text = String.Format("{0:0}", NULLToZERO(rsSHIPPMS("WORKING_MEMBERS")))
        txtHandWorkingM_TR.Text = txtHandWorkingM_RM.Text
        If getOptionValue("OPTION_FLAG17") = 1 Then
            txtHandWorkingM_TR2.Text = txtHandWorkingM_RM.Text
        End If

        'ALL PENDING CLEARED
        chkAllPC_RM.Checked = rsSHIPPMS("ALLPENDINGCLEARED")
        chkAllPC_TR.Checked = chkAllPC_RM.Checked
        If getOptionValue("OPTION_FLAG17") = 1 Then
            chkAllPC_TR2.Checked = chkAllPC_RM.Checked
        End If

        'DR
        chkDR_RM.Checked = rsSHIPPMS("TEMP_REPAIR")
        chkDR_TR.Checked = chkDR_RM.Checked
        If getOptionValue("OPTION_FLAG17") = 1 Then
            chkDR_TR2.Checked = chkDR_RM.Checked
        End If

        'PR
        chkPR_RM.Checked = rsSHIPPMS("PENDING_REPAIR")
        chkPR_TR.Checked = chkPR_RM.Checked
        If getOptionValue("OPTION_FLAG17") = 1 Then
            chkPR_TR2.Checked = chkPR_RM.Checked
        End If

        'TROUBLE PARTS
        txtTroubleParts_RM.Text = DECODE_Str(rsSHIPPMS("TROUBLE_PARTS"), 0)

        'TROUBLE POINT
        txtTroublePoint_RM.Text = DECODE_Str(rsSHIPPMS("TROUBLE_POINT"), 0)

        'ME STOP H
        txtStopH_TR.Text = String.Format("{0:#,##0}", NULLToZERO(rsSHIPPMS("ME_STOP_HOURS")))

        'ME SPEED REDUCTION H
        txtSpeedReductionH_TR.Text = String.Format("{0:#,##0}", NULLToZERO(rsSHIPPMS("ME_REDUC_HOUR")))

        'DELEY H 
        txtDeleyH_TR.Text = String.Format("{0:#,##0}", NULLToZERO(rsSHIPPMS("DELAY_HOUR")))

        'CARGO WORK DELAY H
        txtCargoWorkDelayH_TR.Text = String.Format("{0:#,##0}", NULLToZERO(rsSHIPPMS("CARGO_DELAY_HOUR")))

        'COUNTERMEASURES / DISPOSAL STATUS
        txtCountermeasuresDisposal_TR.Text = DECODE_Str(rsSHIPPMS("COUNTERMEASURES"), 0)

        'REASON
        txtReason_TR.Text = DECODE_Str(rsSHIPPMS("REASON"), 0)

        'PRESUMED CAUSE
        txtPresumedCause_TR.Text = DECODE_Str(rsSHIPPMS("PRESUMED_CAUSE"), 0)

        'REPAIR BY SHORE
        chkRepairbyShore_TR.Checked = rsSHIPPMS("REPAIR_SHORE")

        'REPAIR BY SHIP’S HAND
        chkRepairbyShipHand_TR.Checked = rsSHIPPMS("REPAIR_SHIPSHAND")
        If getOptionValue("OPTION_FLAG17") = 1 Then
            chkRepairbyShore_TR2.Checked = rsSHIPPMS("REPAIR_SHORE")
            chkRepairbyShipHand_TR2.Checked = rsSHIPPMS("REPAIR_SHIPSHAND")
        End If

        'NK TROUBLE CODE
        cmbNKTR_TR.SelectedValue = DECODE_Str(rsSHIPPMS("NK_TROUBLE_CODE"), 0)

        'NK CAUSE CODE
        cmbNKCS_TR.SelectedValue = DECODE_Str(rsSHIPPMS("NK_CAUSE_CODE"), 0)

        'NK DISPOSAL CODE
        cmbNKDP_TR.SelectedValue = DECODE_Str(rsSHIPPMS("NK_DISPOSAL_CODE"), 0)

        'NK WORK RESULT CODE
        cmbNKWR_TR.SelectedValue = DECODE_Str(rsSHIPPMS("NK_WORKRESULT_CODE"), 0)
        If getOptionValue("OPTION_FLAG17") = 1 Then
            cmbNKWR_TR2.SelectedValue = DECODE_Str(rsSHIPPMS("NK_WORKRESULT_CODE"), 0)
        End If

        ' Both option buttons are given AutoCheck before one of them is checked below.
        optRepair.AutoCheck = True
        optTrouble.AutoCheck = True

        'REPORT TYPE
        tabWR.TabPages.Clear()
        Select Case DECODE_Str(rsSHIPPMS("REPORT_TYPE"), 0)
            ' Only "FT" gets the trouble pages, and OPTION_FLAG17 picks which second page is used.
            ' Any other value, including "T" or an empty string, falls through to the single
            ' repair page.
            Case "FT"
                tabWR.TabPages.Insert(0, TroubleTabP1)
                If getOptionValue("OPTION_FLAG17") = 1 Then
                    tabWR.TabPages.Insert(1, TroubleTabP2_2)
                Else
                    tabWR.TabPages.Insert(1, TroubleTabP2)
                End If
                optTrouble.Checked = True
                optRepair.Enabled = True
                optTrouble.Enabled = True
            Case Else
                tabWR.TabPages.Insert(0, RepairTabP1)
                optRepair.Checked = True
                optRepair.Enabled = True
                optTrouble.Enabled = True
        End Select

        'ATTACHMENT
        For i = 0 To (UBound(cmnAttachment))
            cmnAttachment(i) = ""
        Next

        'FILE DELIMITER
        Dim tmpFileName As String = ""


        'COMMANT NAME
        Dim tmpComment() As String = Nothing
        tmpFileName = DECODE_Str(rsSHIPPMS("ATTACHMENT"), 0)
        If tmpFileName = "" Then

            chkAttach_SBS_RM.Checked = False
            chkAttach_SBS_TR.Checked = False

        Else
            ' Names are split on commas and stored at matching indexes. For example, "a.pdf,b.jpg"
            ' fills entries 0 and 1, and the rest stay empty.
            tmpComment = Split(tmpFileName, ",")
            For i = 0 To UBound(tmpComment)
                cmnAttachment(i) = tmpComment(i)
            Next
            chkAttach_SBS_RM.Checked = True
            chkAttach_SBS_TR.Checked = True

        End If

        'ATTACHMENT_HQS
        For i = 0 To (UBound(cmnAttachment_HQS))
            cmnAttachment_HQS(i) = ""
        Next

        'FILE DELIMITER
        tmpFileName = DECODE_Str(rsSHIPPMS("ATTACHMENT_HQS"), 0)
        'COUMMENT NAME
        If tmpFileName = "" Then

            chkAttach_HQS_RM.Checked = False
            chkAttach_HQS_TR.Checked = False

        Else
            ' Uses the same split-and-copy scheme as the ship-side list, but fills
            ' cmnAttachment_HQS and the HQS checkboxes.
            tmpComment = Split(tmpFileName, ",")
            For i = 0 To UBound(tmpComment)
                cmnAttachment_HQS(i) = tmpComment(i)
            Next
            chkAttach_HQS_RM.Checked = True
            chkAttach_HQS_TR.Checked = True

        End If

        ' System modes 0 and 2 read EXPORTED_FLAG, and every other mode reads EXPORTED_HQS_FLAG.
        ' Only one of the two fields is refreshed per load.
        Select Case glbAppInfo.SYSMODE
            Case 0, 2
                exportedReport = rsSHIPPMS("EXPORTED_FLAG")

            Case Else
                exportedHqsReport = rsSHIPPMS("EXPORTED_HQS_FLAG")

        End Select

        reportType = DECODE_Str(rsSHIPPMS("REPORT_TYPE"), 0)

        ' Trouble history JSON is loaded into trhManager only when OPTION_FLAG17 is 1 and the type
        ' is "T" or "FT". Otherwise trhManager is not touched here.
        If getOptionValue("OPTION_FLAG17") = 1 _
            AndAlso (reportType = "T" Or reportType = "FT") Then

            Dim tmpStr = DECODE_Str(rsSHIPPMS("TR_HISTORY"), 0)
            trhManager.FromJson(tmpStr)
        End If

        'CLOSE CONECTION
        Call closeDataReader(rsSHIPPMS)
        Call closeDatabase(cnSHIPPMS)
        Call subDispose(rsSHIPPMS)
        Call subDispose(cmSHIPPMS)

        ' These check controls are hidden every time a report is loaded, whatever the edit mode.
        chkCheckS.Visible = False
        btnCheckS.Visible = False

        glbSkipEvnt = False
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod.Name)
    End Sub

End Class
