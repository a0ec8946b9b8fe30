Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Excel
Imports DORLELIO.mdlCommonFarPoint
Imports System.IO
Imports System.Data.OleDb
Imports System.net

Partial Public Class frmWorkRep
	Inherits System.Windows.Forms.Form

#Region "'Localization'"

	''' <summary>
	''' Fills this form from the active row of a header grid. The row's report ID and codes are used
	''' to read one plan row from M_PLAN and one report row from M_REPORT. Those values are copied
	''' into each set of tab controls, and the tab pages are chosen by report type. Attachment
	''' lists, export flags and the check-sheet buttons are then set. When the grid is empty, or
	''' either row is missing, the form closes early. aSN2Load can switch off the SN2 run-hours
	''' lookup, which only runs in Edit mode.
	''' </summary>
	Private Sub setWorkReport(Optional ByVal aSN2Load As Boolean = True)

		log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)
		' Outside Repair mode the grid is frmMain.sprWH; in Repair mode it is
		' frmWorkProc.sprWorkH, and the columns are read with WK_COL indexes instead of WH_COL.
		Dim mySheet As SheetView = Nothing
		'-- 2018.1.24 start
		Dim cnPle As Object = Nothing
		'-- 2018.1.24 end
		Dim cnNavi As Object = Nothing
		' The commands and readers are declared as Object and used late-bound under Option Strict
		' Off. Every exit path after the connections open closes the readers and connections and
		' disposes all four objects.
		Dim cmdJob As Object = Nothing
		Dim cmdNavi As Object = Nothing
		Dim rsJob As Object = Nothing
		Dim rsNavi As Object = Nothing

		If cmnWorkRepEditMode <> EditMode.Repair Then
			mySheet = frmMain.sprWH.Sheets(0)
		Else
			mySheet = frmWorkProc.sprWorkH.Sheets(0)
		End If

		With mySheet
			' With no rows there is no active row to read, so the form closes before any
			' connection is opened and nothing needs releasing.
			If .RowCount <= 0 Then
				Me.Close()
				log.DebugFormat("[TRACE] Return {0} : {1}", 1, System.Reflection.MethodInfo.GetCurrentMethod.Name)
				Exit Sub
			End If

			Dim strSQL As String
			' Only the active row is read; its columns supply the work date and the report ID used
			' later in the M_REPORT query.
			Dim lngACTROW As Long = .ActiveRowIndex
			'20220802
			Dim EquipCode As String
			Dim ItemCode As String
			' The work date and report ID always come from the chosen grid. Outside Repair mode
			' the equipment and item codes also come from that grid row; in Repair mode they come
			' from frmWorkProc's combo box and text box.
			If cmnWorkRepEditMode <> EditMode.Repair Then
				cmnWKDate = .GetValue(lngACTROW, WH_COL.WORK_DATE)
				m_ReportID = .GetValue(lngACTROW, WH_COL.REPORT_ID)
				EquipCode = .GetValue(lngACTROW, WH_COL.EQUIP_CODE)
				ItemCode = .GetValue(lngACTROW, WH_COL.ITEM_CODE)
			Else
				cmnWKDate = .GetValue(lngACTROW, WK_COL.WORK_DATE)
				m_ReportID = .GetValue(lngACTROW, WK_COL.REPORT_ID)
				EquipCode = frmWorkProc.cmbEquipCode.SelectedValue
				ItemCode = frmWorkProc.txtItemCode.Text
			End If

			'-- 2018.1.24 start
			cnNavi = openDatabase(glbCNN_SHPDB)
			' Two connections are opened to the same database, and each command gets its own. This
			' lets rsJob stay open while rsNavi is read. The names are crossed: cmdJob uses cnNavi
			' and cmdNavi uses cnPle.
			Call setCommandObj(cmdJob, cnNavi, "")

			cnPle = openDatabase(glbCNN_SHPDB)
			Call setCommandObj(cmdNavi, cnPle, "")
			'-- 2018.1.24 end

			cEquipCode = EquipCode
			cItemCode = ItemCode
			' GetOrgCode fills orgEquipCode and orgItemCode from the codes shown on screen. The
			' org codes drive the M_PLAN lookup, the SN2 run-hours lookup and the check-sheet file
			' prefix. cEquipCode and cItemCode are only displayed.
			Call GetOrgCode(cEquipCode, cItemCode, orgEquipCode, orgItemCode)

			strSQL = "SELECT * FROM M_PLAN "   '--2017.09.12
			strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
			' Single quotes are doubled so a code holding an apostrophe stays inside its SQL
			' literal, e.g. O'RING becomes 'O''RING'.
			strSQL = strSQL & "AND EQUIP_CODE='" & Replace(orgEquipCode, "'", "''") & "' AND ITEM_CODE='" & Replace(orgItemCode, "'", "''") & "';"

			' For the non-user department setting, the filter is flipped to every department
			' except E by plain text replacement. This depends on the exact text DEPT_CODE='E'
			' built just above.
			If glbAppInfo.INIT_DEPT = DEPT_DEF.DEPT_NON_USER Then strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
			Call setCommandObj(cmdJob, Nothing, strSQL)
			rsJob = setDataReader(cmdJob)

			' With no matching plan row, everything opened so far is released and the form closes
			' without a message; the trace logs return 2.
			If Not rsJob.Read Then
				closeDataReader(rsJob)  '-- 2018.1.24
				closeDatabase(cnPle)
				closeDatabase(cnNavi)
				subDispose(rsJob)  '-- 2018.1.24
				subDispose(rsNavi)
				subDispose(cmdJob)
				subDispose(cmdNavi)
				Me.Close()

				log.DebugFormat("[TRACE] Return {0} : {1}", 2, System.Reflection.MethodInfo.GetCurrentMethod.Name)
				Exit Sub
			End If
			' glbHQSJob is True only when EXT_JOB_TYPE decodes to exactly "HQS_JOB"; a null or any
			' other value gives False.
			glbHQSJob = IIf(DECODE_Str(rsJob.Item("EXT_JOB_TYPE"), 5) = "HQS_JOB", True, False)

			'画面項目にＤＢより読込んだ値を設定

			glbSkipEvnt = True
			'system common
			txtlEquipCode_RM.Text = cEquipCode
			' Each header value is read once into the _RM control and copied to the _TR, _PS, _RM2
			' and _TR3 controls, so every tab shows the same header. glbSkipEvnt stays raised
			' until all controls are filled.
			txtlEquipCode_TR.Text = txtlEquipCode_RM.Text
			txtlEquipCode_PS.Text = txtlEquipCode_RM.Text
			'-- 2018.1.31
			txtlEquipCode_RM2.Text = txtlEquipCode_RM.Text
			txtlEquipCode_TR3.Text = txtlEquipCode_RM.Text

			txtlItemCode_RM.Text = cItemCode
			txtlItemCode_TR.Text = txtlItemCode_RM.Text
			txtlItemCode_PS.Text = txtlItemCode_RM.Text
			'-- 2018.1.31
			txtlItemCode_RM2.Text = txtlItemCode_RM.Text
			txtlItemCode_TR3.Text = txtlItemCode_RM.Text

			txtlItem_RM.Text = rsJob.Item("ITEM_NAME")
			txtlItem_TR.Text = txtlItem_RM.Text
			txtlItem_PS.Text = txtlItem_RM.Text
			'-- 2018.1.31
			txtlItem_RM2.Text = txtlItem_RM.Text
			txtlItem_TR3.Text = txtlItem_RM.Text

			txtlDept_RM.Text = DECODE_Str(rsJob.Item("DEPT_CODE"), 0)
			txtlDept_TR.Text = txtlDept_RM.Text
			txtlDept_PS.Text = txtlDept_RM.Text
			'-- 2018.1.31
			txtlDept_RM2.Text = txtlDept_RM.Text
			txtlDept_TR3.Text = txtlDept_RM.Text

			txtlPIC_RM.Text = DECODE_Str(rsJob.Item("PIC_CODE"), 0)
			txtlPIC_TR.Text = txtlPIC_RM.Text
			txtlPIC_PS.Text = txtlPIC_RM.Text
			'-- 2018.1.31
			txtlPIC_RM2.Text = txtlPIC_RM.Text
			txtlPIC_TR3.Text = txtlPIC_RM.Text

			' The three SMS code columns are joined with no separator, e.g. "A", "01" and an empty
			' value give "A01".
			txtlSMS_RM.Text = DECODE_Str(rsJob.Item("SMS_CODE"), 0) & DECODE_Str(rsJob.Item("SMS_CODE2"), 0) & DECODE_Str(rsJob.Item("SMS_CODE3"), 0)
			txtlSMS_TR.Text = txtlSMS_RM.Text
			txtlSMS_PS.Text = txtlSMS_RM.Text
			'-- 2018.1.31
			txtlSMS_RM2.Text = txtlSMS_RM.Text
			txtlSMS_TR3.Text = txtlSMS_RM.Text

			strSQL = "SELECT * FROM M_REPORT "   '--2017.09.12
			strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
			strSQL = strSQL & "AND REPORT_ID=" & m_ReportID & ";"

			Call setCommandObj(cmdNavi, Nothing, strSQL)
			rsNavi = setDataReader(cmdNavi)

			' A missing report row shows a message only in Edit mode; other modes close silently.
			' glbSkipEvnt is lowered here because it was raised before this check.
			If Not rsNavi.Read Then
				If cmnWorkRepEditMode = EditMode.Edit Then
					glbMSG = setIfLangText("There is a possibility that the report was deleted by other users.", "レポートは他のユーザーによって削除された可能性があります。")
					log.WarnFormat("[MESSAGE] {0}", glbMSG)
					gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, CType(-1, MessageBoxDefaultButton))
				End If

				closeDataReader(rsJob)  '-- 2018.1.24
				closeDataReader(rsNavi)  '-- 2018.1.24
				closeDatabase(cnPle)
				closeDatabase(cnNavi)
				subDispose(rsJob)  '-- 2018.1.24
				subDispose(rsNavi)
				subDispose(cmdJob)
				subDispose(cmdNavi)
				glbSkipEvnt = False
				Me.Close()

				log.DebugFormat("[TRACE] Return {0} : {1}", 3, System.Reflection.MethodInfo.GetCurrentMethod.Name)
				Exit Sub
			End If


			txtlReportedBy_RM.Text = DECODE_Str(rsNavi.Item("REPORT_USER"), 0)
			txtlReportedBy_TR.Text = txtlReportedBy_RM.Text
			txtlReportedBy_PS.Text = txtlReportedBy_RM.Text
			'-- 2018.1.31
			txtlReportedBy_RM2.Text = txtlReportedBy_RM.Text
			txtlReportedBy_TR3.Text = txtlReportedBy_RM.Text

			' The flag columns are assigned to Checked without DBNull decoding, so they must hold
			' values that convert to Boolean.
			chkApprovedBy_RM.Checked = rsNavi.Item("APPROVE_FLAG")
			chkApprovedBy_TR.Checked = chkApprovedBy_RM.Checked
			chkApprovedBy_PS.Checked = chkApprovedBy_RM.Checked
			txtlApprovedBy_RM.Text = DECODE_Str(rsNavi.Item("APPROVE_USER"), 0)
			txtlApprovedBy_TR.Text = txtlApprovedBy_RM.Text
			txtlApprovedBy_PS.Text = txtlApprovedBy_RM.Text

			chkConfirmedBy_RM.Checked = rsNavi.Item("CONFIRM_FLAG")
			chkConfirmedBy_TR.Checked = chkConfirmedBy_RM.Checked
			chkConfirmedBy_PS.Checked = chkConfirmedBy_RM.Checked
			txtlConfirmedBy_RM.Text = DECODE_Str(rsNavi.Item("CONFIRM_USER"), 0)
			txtlConfirmedBy_TR.Text = txtlConfirmedBy_RM.Text
			txtlConfirmedBy_PS.Text = txtlConfirmedBy_RM.Text

			'report common
			dtpReportedDate_RM.CustomFormat = glbAppOpt.strDATE_FMT
			dtpReportedDate_TR.CustomFormat = glbAppOpt.strDATE_FMT
			dtpReportedDate_PS.CustomFormat = glbAppOpt.strDATE_FMT

			dtptReportedDate_RM.Mask = glbAppOpt.strDATE_MSK
			dtptReportedDate_TR.Mask = glbAppOpt.strDATE_MSK
			dtptReportedDate_PS.Mask = glbAppOpt.strDATE_MSK

			' The date picker holds the value and the masked text box beside it shows convDateStr
			' of that value. Both are kept in step for each copy.
			dtpReportedDate_RM.Value = DECODE_Date(rsNavi.Item("REPORT_DATE"), 4)
			dtpReportedDate_TR.Value = dtpReportedDate_RM.Value
			dtpReportedDate_PS.Value = dtpReportedDate_RM.Value

			dtptReportedDate_RM.Text = convDateStr(dtpReportedDate_RM.Value)
			dtptReportedDate_TR.Text = dtptReportedDate_RM.Text
			dtptReportedDate_PS.Text = dtptReportedDate_RM.Text
			'-- 2018.1.31
			lbldReportedDate_RM.Text = dtptReportedDate_RM.Text
			lbldReportedDate_TR3.Text = dtptReportedDate_RM.Text

			dtpWorkDate_RM.CustomFormat = glbAppOpt.strDATE_FMT
			dtpWorkDate_TR.CustomFormat = glbAppOpt.strDATE_FMT

			dtptWorkDate_RM.Mask = glbAppOpt.strDATE_MSK
			dtptWorkDate_TR.Mask = glbAppOpt.strDATE_MSK

			' WORK_DATE is assigned to the picker as it comes from the reader, unlike REPORT_DATE,
			' which goes through DECODE_Date.
			dtpWorkDate_RM.Value = rsNavi.Item("WORK_DATE")
			dtpWorkDate_TR.Value = dtpWorkDate_RM.Value

			dtptWorkDate_RM.Text = convDateStr(dtpWorkDate_RM.Value)
			dtptWorkDate_TR.Text = dtptWorkDate_RM.Text
			'-- 2018.1.31
			lbldWorkDate_RM.Text = dtptWorkDate_RM.Text
			lbldWorkDate_TR3.Text = dtptWorkDate_RM.Text

			'repair working report
			dtpNextDueDate_TR.CustomFormat = glbAppOpt.strDATE_FMT
			dtptNextDueDate_TR.Mask = glbAppOpt.strDATE_MSK
			dtpNextDueDate_TR.Value = DECODE_Date(rsNavi.Item("NEXT_DUE_DATE"), 2)

			' When the decoded next-due date equals this literal, it is treated as no date: the
			' picker is disabled and the text is blank and read-only. Any other date is shown and
			' left editable.
			If dtpNextDueDate_TR.Value = #1/1/1900# Then
				dtpNextDueDate_TR.Enabled = False
				dtptNextDueDate_TR.ReadOnly = True
				dtptNextDueDate_TR.Text = ""
			Else
				dtpNextDueDate_TR.Enabled = True
				dtptNextDueDate_TR.ReadOnly = False
				dtptNextDueDate_TR.Text = convDateStr(dtpNextDueDate_TR.Value)
			End If

			'''20230118
			cmnNextDueDate = convStrDate2(dtptWorkDate_RM.Text)

			txtFileNo_RM.Text = DECODE_Str(rsNavi.Item("FILE_NO"), 0)
			txtFileNo_TR.Text = txtFileNo_RM.Text
			txtFileNo_PS.Text = txtFileNo_RM.Text
			'-- 2018.1.31
			txtVoyNo_RM.Text = DECODE_Str(rsNavi.Item("VOY_NO"), 0)
			txtVoyNo_TR.Text = txtVoyNo_RM.Text
			txtVoyNo_PS.Text = txtVoyNo_RM.Text

			'-- 20080124 start
			Dim lngEquipTotalHour As Long
			' lngHour is an Object so it can hold either the stored column value or the Long
			' returned by SN2. It is formatted with grouping, e.g. 12345 shows as "12,345".
			Dim lngHour As Object
			lngHour = rsNavi.Item("TOTAL_RUN_HOURS_REP")

			' The SN2 lookup runs only when SN2 is enabled, the form is in Edit mode and aSN2Load
			' is True. LoadLinkDataFromSN2 is called with the work date at glbUtcOffset, and a
			' return of 0 lets GetRunHoursFromSN2 run. A negative hour count keeps the stored
			' value.
			If glbSN2Enable And (cmnWorkRepEditMode = EditMode.Edit) And aSN2Load = True Then
				Me.Cursor = Cursors.WaitCursor
				If LoadLinkDataFromSN2(New DateTimeOffset(dtpWorkDate_RM.Value, glbUtcOffset)) = 0 Then
					lngEquipTotalHour = GetRunHoursFromSN2(orgEquipCode)
					If lngEquipTotalHour >= 0 Then
						lngHour = lngEquipTotalHour
					End If
				End If
				Me.Cursor = Cursors.Default
			End If
			'-- 20080124 end

			txtTotalRunH_RM.Text = String.Format("{0:#,###0}", lngHour)
			txtTotalRunH_TR.Text = txtTotalRunH_RM.Text
			txtTotalRunH_PS.Text = txtTotalRunH_RM.Text

			'--20220818
			lblTotalRunHEquip_RM.Text = getEquipName(rsJob.Item("EQUIP_CODE"), 0)
			lblTotalRunHEquip_TR.Text = lblTotalRunHEquip_RM.Text
			lblTotalRunHEquip_PS.Text = lblTotalRunHEquip_RM.Text

			txtPlace_RM.Text = DECODE_Str(rsNavi.Item("PLACE"), 0)
			txtPlace_TR.Text = txtPlace_RM.Text
			txtMachineryName_RM.Text = DECODE_Str(rsNavi.Item("MACHINARY"), 0)
			txtMachineryName_TR.Text = txtMachineryName_RM.Text


			' Both work-result combos are set directly from the same decoded code rather than one
			' copying the other.
			cmbWR_RM.SelectedValue = DECODE_Str(rsNavi.Item("WORK_RESULT_CODE"), 0)
			cmbWR_TR.SelectedValue = DECODE_Str(rsNavi.Item("WORK_RESULT_CODE"), 0)
			txtOutLine_RM.Text = DECODE_Str(rsNavi.Item("OUTLINE_TROUBLE"), 0)
			txtOutLine_TR.Text = txtOutLine_RM.Text
			txtShipsComment_RM.Text = DECODE_Str(rsNavi.Item("SHIPS_COMMENT"), 0)
			txtShipsComment_TR.Text = txtShipsComment_RM.Text
			txtShipsComment_PS.Text = txtShipsComment_RM.Text
			txtCompanyComment_RM.Text = DECODE_Str(rsNavi.Item("COMPANY_COMMENT"), 0)
			txtCompanyComment_TR.Text = txtCompanyComment_RM.Text
			txtCompanyComment_PS.Text = txtCompanyComment_RM.Text
			' NULLToZERO makes a null count show as "0". "#,##0" groups thousands and rounds
			' fractions, e.g. 1234.6 shows as "1,235".
			txtHandWorkingH_RM.Text = String.Format("{0:#,##0}", NULLToZERO(rsNavi.Item("WORKING_HOURS")))
			txtHandWorkingH_TR.Text = txtHandWorkingH_RM.Text
			txtShipsComment_RM.Text = DECODE_Str(rsNavi.Item("SHIPS_COMMENT"), 0)
			' "{0:0}" shows the member count with no decimals or grouping.
			txtHandWorkingM_RM.Text = String.Format("{0:0}", NULLToZERO(rsNavi.Item("WORKING_MEMBERS")))
			txtHandWorkingM_TR.Text = txtHandWorkingM_RM.Text
			chkAllPC_RM.Checked = rsNavi.Item("ALLPENDINGCLEARED")
			chkAllPC_TR.Checked = chkAllPC_RM.Checked
			chkDR_RM.Checked = rsNavi.Item("TEMP_REPAIR")
			chkDR_TR.Checked = chkDR_RM.Checked
			chkPR_RM.Checked = rsNavi.Item("PENDING_REPAIR")
			chkPR_TR.Checked = chkPR_RM.Checked
			txtTroubleParts_RM.Text = DECODE_Str(rsNavi.Item("TROUBLE_PARTS"), 0)
			txtTroublePoint_RM.Text = DECODE_Str(rsNavi.Item("TROUBLE_POINT"), 0)

			'trouble report
			txtStopH_TR.Text = String.Format("{0:#,##0}", NULLToZERO(rsNavi.Item("ME_STOP_HOURS")))
			txtSpeedReductionH_TR.Text = String.Format("{0:#,##0}", NULLToZERO(rsNavi.Item("ME_REDUC_HOUR")))
			txtDeleyH_TR.Text = String.Format("{0:#,##0}", NULLToZERO(rsNavi.Item("DELAY_HOUR")))
			txtCargoWorkDelayH_TR.Text = String.Format("{0:#,##0}", NULLToZERO(rsNavi.Item("CARGO_DELAY_HOUR")))
			txtCountermeasuresDisposal_TR.Text = DECODE_Str(rsNavi.Item("COUNTERMEASURES"), 0)
			txtReason_TR.Text = DECODE_Str(rsNavi.Item("REASON"), 0)
			txtPresumedCause_TR.Text = DECODE_Str(rsNavi.Item("PRESUMED_CAUSE"), 0)
			chkRepairbyShore_TR.Checked = rsNavi.Item("REPAIR_SHORE")
			chkRepairbyShipHand_TR.Checked = rsNavi.Item("REPAIR_SHIPSHAND")

			'-- 2010.06.11
			' Modify - 2016.01.18
			cmbNKTR_TR.SelectedValue = DECODE_Str(rsNavi.Item("NK_TROUBLE_CODE"), 0)
			cmbNKCS_TR.SelectedValue = DECODE_Str(rsNavi.Item("NK_CAUSE_CODE"), 0)
			cmbNKDP_TR.SelectedValue = DECODE_Str(rsNavi.Item("NK_DISPOSAL_CODE"), 0)
			cmbNKWR_TR.SelectedValue = DECODE_Str(rsNavi.Item("NK_WORKRESULT_CODE"), 0)

			'-- HQS
			If getOptionValue("OPTION_FLAG17") = 1 Then
				chkConfirmed2By_RM.Checked = rsNavi.Item("CONFIRM_FLAG2")
				chkConfirmed2By_TR.Checked = chkConfirmed2By_RM.Checked
				chkConfirmed2By_PS.Checked = chkConfirmed2By_RM.Checked
				txtlConfirmed2By_RM.Text = DECODE_Str(rsNavi.Item("CONFIRM_USER2"), 0)
				txtlConfirmed2By_TR.Text = txtlConfirmed2By_RM.Text
				txtlConfirmed2By_PS.Text = txtlConfirmed2By_RM.Text

				txtHandWorkingH_TR2.Text = txtHandWorkingH_RM.Text
				txtHandWorkingM_TR2.Text = txtHandWorkingM_RM.Text
				chkAllPC_TR2.Checked = chkAllPC_RM.Checked
				chkDR_TR2.Checked = chkDR_RM.Checked
				chkPR_TR2.Checked = chkPR_RM.Checked
				chkRepairbyShore_TR2.Checked = rsNavi.Item("REPAIR_SHORE")
				chkRepairbyShipHand_TR2.Checked = rsNavi.Item("REPAIR_SHIPSHAND")
				cmbNKWR_TR2.SelectedValue = DECODE_Str(rsNavi.Item("NK_WORKRESULT_CODE"), 0)

			End If
			'post pone report
			dtpPostDate_PS.CustomFormat = glbAppOpt.strDATE_FMT
			dtptPostDate_PS.Mask = glbAppOpt.strDATE_MSK
			'***20100114
			If Not IsDBNull(rsNavi.Item("ORIGINAL_DUE_DATE")) And DECODE_Str(rsNavi.Item("REPORT_TYPE"), 0) = "P" Then
				dtplOrgDueDate_PS.Text = Format(rsNavi.Item("ORIGINAL_DUE_DATE"), glbAppOpt.strDATE_FMT)
				If rsNavi.Item("ORIGINAL_DUE_DATE") = #1/1/1900# Then
					dtplOrgDueDate_PS.Text = ""
				End If
				dtpPostDate_PS.Value = rsNavi.Item("DUE_DATE")
				dtptPostDate_PS.Text = convDateStr(dtpPostDate_PS.Value)
			End If

			' The post-date controls are enabled by default and then disabled when the plan row
			' has no DUE_DATE_S. Because this runs after the "P" block, it overrides any date that
			' block filled in.
			dtpPostDate_PS.Enabled = True
			dtptPostDate_PS.ReadOnly = False
			'/////////2010/4/2
			If IsDBNull(rsJob.Item("DUE_DATE_S")) Then
				dtpPostDate_PS.Enabled = False
				dtptPostDate_PS.ReadOnly = True
				dtptPostDate_PS.Text = ""
			End If
			'/////////2010/4/2
			'20110714
			cmnPostDate = DECODE_Date(dtpPostDate_PS.Value, 3)

			'attachment
			optRepair.AutoCheck = True
			' AutoCheck is switched on before the option buttons are checked from code below.
			optTrouble.AutoCheck = True
			optPostpone.AutoCheck = True
			' All tab pages are removed and then inserted by report type. For example, "T" with
			' OPTION_FLAG17 = 1 and SPICS_LINK on gives TroubleTabP1, TroubleTabP2_2 and
			' TroubleTabP3. Any type other than "P" or "T", including empty, gets the repair tabs.
			tabWR.TabPages.Clear()

			Select Case DECODE_Str(rsNavi.Item("REPORT_TYPE"), 0)
				Case "P"
					tabWR.TabPages.Insert(0, Me.PostponeTabP1)
					optPostpone.Checked = True
					optRepair.Enabled = False
					optTrouble.Enabled = False
					optPostpone.Enabled = True
				Case "T"
					tabWR.TabPages.Insert(0, Me.TroubleTabP1)
					If getOptionValue("OPTION_FLAG17") = 1 Then
						tabWR.TabPages.Insert(1, Me.TroubleTabP2_2)
					Else
						tabWR.TabPages.Insert(1, Me.TroubleTabP2)
					End If
					If glbAppInfo.SPICS_LINK = True Then
						tabWR.TabPages.Insert(2, Me.TroubleTabP3)
					End If
					optTrouble.Checked = True
					optRepair.Enabled = True
					optTrouble.Enabled = True
					optPostpone.Enabled = False
				Case Else
					tabWR.TabPages.Insert(0, Me.RepairTabP1)
					If glbAppInfo.SPICS_LINK = True Then
						tabWR.TabPages.Insert(1, Me.RepairTabP2)
					End If
					optRepair.Checked = True
					optRepair.Enabled = True
					optTrouble.Enabled = True
					optPostpone.Enabled = False
			End Select

			Dim lngCNT As Short
			' Every attachment slot is blanked first, so names from a previously loaded report do
			' not remain when this report has fewer.
			For lngCNT = 0 To cmnAttachment.Length - 1
				cmnAttachment(lngCNT) = ""
			Next

			Dim strAttachment As String = ""
			Dim strAttachments() As String = Nothing
			Dim shtLen As Short

			strAttachment = DECODE_Str(rsNavi.Item("ATTACHMENT"), 0)

			If strAttachment = "" Then
				chkAttach_SBS_RM.Checked = False
				chkAttach_SBS_TR.Checked = False
				chkAttach_SBS_PS.Checked = False
			Else
				' The comma list is placed in order from slot 0, e.g. "a.pdf,b.jpg" fills slots 0
				' and 1. The list must not have more entries than cmnAttachment has slots, or the
				' index goes out of range.
				strAttachments = Split(strAttachment, ",")

				For shtLen = 0 To strAttachments.Length - 1
					cmnAttachment(shtLen) = strAttachments(shtLen)
				Next
				chkAttach_SBS_RM.Checked = True
				chkAttach_SBS_TR.Checked = True
				chkAttach_SBS_PS.Checked = True
			End If

			'---HQS
			For lngCNT = 0 To cmnAttachment_HQS.Length - 1
				cmnAttachment_HQS(lngCNT) = ""
			Next


			strAttachment = DECODE_Str(rsNavi.Item("ATTACHMENT_HQS"), 0)

			If strAttachment = "" Then
				chkAttach_HQS_RM.Checked = False
				chkAttach_HQS_TR.Checked = False
				chkAttach_HQS_PS.Checked = False
			Else
				strAttachments = Split(strAttachment, ",")

				For shtLen = 0 To strAttachments.Length - 1
					' The HQS attachment list follows the same rule against the length of
					' cmnAttachment_HQS.
					cmnAttachment_HQS(shtLen) = strAttachments(shtLen)
				Next
				chkAttach_HQS_RM.Checked = True
				chkAttach_HQS_TR.Checked = True
				chkAttach_HQS_PS.Checked = True
			End If

			' SYSMODE 0 or 2 reads EXPORTED_FLAG into exportedReport; every other mode reads
			' EXPORTED_HQS_FLAG into exportedHqsReport.
			Select Case glbAppInfo.SYSMODE
				Case 0, 2
					exportedReport = rsNavi.Item("EXPORTED_FLAG")
				Case Else
					exportedHqsReport = rsNavi.Item("EXPORTED_HQS_FLAG")
			End Select

			reportType = DECODE_Str(rsNavi.Item("REPORT_TYPE"), 0)

			' The TR history JSON is handed to trhManager only when OPTION_FLAG17 = 1 and the
			' report type is "T" or "FT".
			If getOptionValue("OPTION_FLAG17") = 1 AndAlso (reportType = "T" Or reportType = "FT") Then
				Dim sTrHistory As String
				sTrHistory = DECODE_Str(rsNavi.Item("TR_HISTORY"), 0)
				Me.trhManager.FromJson(sTrHistory)
			End If


			' 2011/11/26,レポート出力履歴用テーブル追加による改修 add start
			closeDataReader(rsNavi)   '-- 2018.1.24
			' 2011/11/26,レポート出力履歴用テーブル追加による改修 add end

			closeDataReader(rsJob)  '-- 2018.1.24
			' The readers are closed before their connections, and every database object is
			' released before the check-sheet block, which reads only the file system.
			closeDatabase(cnPle)
			closeDatabase(cnNavi)

			subDispose(rsJob)
			subDispose(rsNavi)
			subDispose(cmdJob)
			subDispose(cmdNavi)

			' The check-sheet controls start hidden and are shown only in SYSMODE 0 when m_LCA is
			' not "0".
			chkCheckS.Visible = False
			btnCheckS.Visible = False
			Select Case glbAppInfo.SYSMODE
				Case 0
					If m_LCA <> "0" Then
						chkCheckS.Visible = True
						btnCheckS.Visible = True
						Dim arStr() As String = {}
						' With m_LCAUSE "1", m_LCA "1" enables the button when chkUseDoc succeeds.
						' m_LCA "2" enables it when chkandgetCheckS_ORG returns a non-empty value,
						' which is kept in m_checkS_ORG. Any other m_LCA leaves Enabled unchanged.
						If m_LCAUSE = "1" Then
							Dim tmpString As String
							Select Case m_LCA
								Case "1"
									If chkUseDoc(txtlEquipCode_RM.Text, txtlItemCode_RM.Text) Then
										btnCheckS.Enabled = True
									Else
										btnCheckS.Enabled = False
									End If
								Case "2"
									m_checkS_ORG = chkandgetCheckS_ORG(txtlEquipCode_RM.Text, txtlItemCode_RM.Text)
									If m_checkS_ORG = "" Then
										btnCheckS.Enabled = False
									Else
										btnCheckS.Enabled = True
									End If
							End Select
							' The file prefix joins the org codes and the report ID. For example,
							' equipment E1, item I2 and report 35 give the pattern "E1_I2_35-*";
							' chkCheckS is ticked when any file in glbCheckSPATH matches it.
							tmpString = orgEquipCode & "_" & orgItemCode & "_" & m_ReportID & "-"
							arStr = Directory.GetFiles(glbCheckSPATH, tmpString & "*")
							chkCheckS.Checked = If(arStr.Length > 0, True, False)
						Else
							' When m_LCAUSE is not "1", the controls stay visible but the button
							' is disabled.
							btnCheckS.Enabled = False
							btnCheckS.Enabled = False
						End If
					End If
			End Select

			' glbSkipEvnt is lowered only after every control has been filled.
			glbSkipEvnt = False

		End With    'End With mySheet

		' END is logged only on the full path; the early exits log "Return" with 1, 2 or 3
		' instead.
		log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)


	End Sub

#End Region

End Class
