' Resets frmWorkRep to a blank free-format report and fills the trouble-history grid on sheet 0 of
' sprCSP_TR2. setNewReportFree writes defaults into each _RM control and copies them to the _TR,
' _RM2, _TR3 and _PS copies. When OPTION_FLAG17 is 1, it also seeds the first grid row through
' SetFirstTRHistory. setTRHistoryEdit locks the header fields for follow-up entries and loads the
' histories from trhManager into the grid rows. The three SetTRHistory helpers set each cell's
' type, its read-only state and its colour: PaleGreen for editable cells and White for read-only
' ones.
Option Strict Off
Option Explicit On

Partial Public Class frmWorkRep
    Inherits System.Windows.Forms.Form

    ' *********************************************************************************
    '　機能：新規レポート作成（Free）
    '　引数：なし
    '　戻値：なし
    ' *********************************************************************************
    Private Sub setNewReportFree()

        ' The BEGIN and END trace lines bracket the method, so a BEGIN with no matching END in the
        ' log shows that the method did not finish.
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod.Name)

        ' cmnWKDate comes from the main form's work-date picker, converted by convDate with mode
        ' 1. The work-date pickers read it back further down.
        cmnWKDate = convDate(frmMain.dtpWorkDate_STP.Value, 1)

        ' Set to -1 so that no ID from a previously shown report carries into the new one.
        m_ReportID = -1

        ' glbSkipEvnt stays True until the end of the method, so every control assignment in
        ' between happens under the flag. Handlers that check the flag will not react to these
        ' programmatic changes.
        glbSkipEvnt = True

        ' Default equipment code: "ZD000000" when INIT_DEPT is Deck, and "ZE000000" for any other
        ' department.
        Dim aEquipCode As String = "ZD000000"
        If glbAppInfo.INIT_DEPT <> EnumCrewDepartment.Deck Then
            aEquipCode = "ZE000000"
        End If
        cmbEquipCode_RM.SelectedValue = aEquipCode
        cmbEquipCode_TR.SelectedValue = aEquipCode

        ' The _RM text box is the source and every copy reads from it. A default changed only on
        ' the _RM line therefore reaches all the copies; the same pattern repeats for the fields
        ' below.
        txtlEquipCode_RM.Text = aEquipCode
        txtlEquipCode_RM2.Text = txtlEquipCode_RM.Text
        txtlEquipCode_TR.Text = txtlEquipCode_RM.Text
        txtlEquipCode_TR3.Text = txtlEquipCode_RM.Text

        ' A new free report starts with item code "F00" and empty item, department, PIC and SMS
        ' text.
        txtlItemCode_RM.Text = "F00"
        txtlItemCode_TR.Text = txtlItemCode_RM.Text
        txtlItemCode_RM2.Text = txtlItemCode_RM.Text
        txtlItemCode_TR3.Text = txtlItemCode_RM.Text

        txtlItem_RM.Text = ""
        txtlItem_TR.Text = txtlItem_RM.Text
        txtlItem_RM2.Text = txtlItem_RM.Text
        txtlItem_TR3.Text = txtlItem_RM.Text

        txtlDept_RM.Text = ""
        txtlDept_TR.Text = txtlDept_RM.Text
        txtlDept_RM2.Text = txtlDept_RM.Text
        txtlDept_TR3.Text = txtlDept_RM.Text

        txtlPIC_RM.Text = ""
        txtlPIC_TR.Text = txtlPIC_RM.Text
        txtlPIC_RM2.Text = txtlPIC_RM.Text
        txtlPIC_TR3.Text = txtlPIC_RM.Text

        txtlSMS_RM.Text = ""
        txtlSMS_TR.Text = txtlSMS_RM.Text
        txtlSMS_RM2.Text = txtlSMS_RM.Text
        txtlSMS_TR3.Text = txtlSMS_RM.Text

        ' The reporter is DECODE_Str(glbAppInfo.USER, 0). Unlike most fields, it is also copied to
        ' the _PS box.
        txtlReportedBy_RM.Text = DECODE_Str(glbAppInfo.USER, 0)
        txtlReportedBy_TR.Text = txtlReportedBy_RM.Text
        txtlReportedBy_PS.Text = txtlReportedBy_RM.Text
        txtlReportedBy_RM2.Text = txtlReportedBy_RM.Text
        txtlReportedBy_TR3.Text = txtlReportedBy_RM.Text

        ' Approval and confirmation checkboxes and their name boxes start cleared on both tabs.
        chkApprovedBy_RM.Checked = False
        chkApprovedBy_TR.Checked = chkApprovedBy_RM.Checked

        txtlApprovedBy_RM.Text = ""
        txtlApprovedBy_TR.Text = txtlApprovedBy_RM.Text

        chkConfirmedBy_RM.Checked = False
        chkConfirmedBy_TR.Checked = chkConfirmedBy_RM.Checked
        txtlConfirmedBy_RM.Text = ""
        txtlConfirmedBy_TR.Text = txtlConfirmedBy_RM.Text

        ' The custom format and mask come from the application options. They are set before the
        ' values below are written as text with convDateStr.
        dtpReportedDate_RM.CustomFormat = glbAppOpt.strDATE_FMT
        dtpReportedDate_TR.CustomFormat = glbAppOpt.strDATE_FMT

        dtptReportedDate_RM.Mask = glbAppOpt.strDATE_MSK
        dtptReportedDate_TR.Mask = glbAppOpt.strDATE_MSK

        ' The reported date is the current time. Its text form is shared by both masked boxes and
        ' by the _RM and _TR3 labels.
        dtpReportedDate_RM.Value = Now()
        dtpReportedDate_TR.Value = dtpReportedDate_RM.Value

        dtptReportedDate_RM.Text = convDateStr(dtpReportedDate_RM.Value)
        dtptReportedDate_TR.Text = dtptReportedDate_RM.Text

        lbldReportedDate_RM.Text = dtptReportedDate_RM.Text
        lbldReportedDate_TR3.Text = dtptReportedDate_RM.Text

        dtpWorkDate_RM.CustomFormat = glbAppOpt.strDATE_FMT
        dtpWorkDate_TR.CustomFormat = glbAppOpt.strDATE_FMT
        dtptWorkDate_RM.Mask = glbAppOpt.strDATE_MSK
        dtptWorkDate_TR.Mask = glbAppOpt.strDATE_MSK

        ' The work date comes from cmnWKDate, taken from the main form above, rather than from
        ' Now.
        dtpWorkDate_RM.Value = cmnWKDate
        dtpWorkDate_TR.Value = dtpWorkDate_RM.Value
        dtptWorkDate_RM.Text = convDateStr(dtpWorkDate_RM.Value)
        dtptWorkDate_TR.Text = dtptWorkDate_RM.Text

        lbldWorkDate_RM.Text = dtptWorkDate_RM.Text
        lbldWorkDate_TR3.Text = dtptWorkDate_RM.Text

        ' File and voyage numbers come from the shared cmnFile_No and cmnVOY_No values.
        txtFileNo_RM.Text = cmnFile_No
        txtFileNo_TR.Text = txtFileNo_RM.Text

        txtVoyNo_RM.Text = cmnVOY_No
        txtVoyNo_TR.Text = txtVoyNo_RM.Text

        ' Numeric fields reset to the string "0" rather than to empty text.
        txtTotalRunH_RM.Text = "0"
        txtTotalRunH_TR.Text = txtTotalRunH_RM.Text

        lblTotalRunHEquip_RM.Text = ""
        lblTotalRunHEquip_TR.Text = lblTotalRunHEquip_RM.Text

        txtPlace_RM.Text = ""
        txtPlace_TR.Text = txtPlace_RM.Text

        txtMachineryName_RM.Text = ""
        txtMachineryName_TR.Text = txtMachineryName_RM.Text

        cmbWR_RM.SelectedValue = "" '取り合えず先頭・・・★
        cmbWR_TR.SelectedValue = "" '取り合えず先頭・・・★

        txtOutLine_RM.Text = ""
        txtOutLine_TR.Text = txtOutLine_RM.Text

        txtShipsComment_RM.Text = ""
        txtShipsComment_TR.Text = txtShipsComment_RM.Text

        txtCompanyComment_RM.Text = ""
        txtCompanyComment_TR.Text = txtCompanyComment_RM.Text

        txtHandWorkingH_RM.Text = "0"
        txtHandWorkingH_TR.Text = txtHandWorkingH_RM.Text

        txtHandWorkingM_RM.Text = "0"
        txtHandWorkingM_TR.Text = txtHandWorkingM_RM.Text

        chkAllPC_RM.Checked = False
        chkAllPC_TR.Checked = chkAllPC_RM.Checked

        chkDR_RM.Checked = False
        chkDR_TR.Checked = chkDR_RM.Checked

        chkPR_RM.Checked = False
        chkPR_TR.Checked = chkPR_RM.Checked

        ' Trouble parts and point exist only on the _RM side. Stop, speed-reduction, delay and
        ' cargo-delay hours exist only on the _TR side.
        txtTroubleParts_RM.Text = ""
        txtTroublePoint_RM.Text = ""

        txtStopH_TR.Text = "0"
        txtSpeedReductionH_TR.Text = "0"
        txtDeleyH_TR.Text = "0"
        txtCargoWorkDelayH_TR.Text = "0"

        txtCountermeasuresDisposal_TR.Text = ""
        txtReason_TR.Text = ""
        txtPresumedCause_TR.Text = ""
        chkRepairbyShore_TR.Checked = False
        chkRepairbyShipHand_TR.Checked = False

        ' The four NK combos on the _TR tab are cleared by setting an empty SelectedValue.
        cmbNKTR_TR.SelectedValue = ""
        cmbNKCS_TR.SelectedValue = ""
        cmbNKDP_TR.SelectedValue = ""
        cmbNKWR_TR.SelectedValue = ""

        ' The _TR2 copies and the first history row are prepared only when OPTION_FLAG17 is 1.
        ' With any other value, the grid is left as it was.
        If getOptionValue("OPTION_FLAG17") = 1 Then
            '「ＴＲ」メンテナンス履歴
            txtHandWorkingH_TR2.Text = txtHandWorkingH_RM.Text
            txtHandWorkingM_TR2.Text = txtHandWorkingM_RM.Text
            chkAllPC_TR2.Checked = chkAllPC_RM.Checked
            chkDR_TR2.Checked = chkDR_RM.Checked
            chkPR_TR2.Checked = chkPR_RM.Checked
            chkRepairbyShore_TR2.Checked = False
            chkRepairbyShipHand_TR2.Checked = False
            cmbNKWR_TR2.SelectedValue = ""

            ' Must run after the _TR reported and work date text boxes were filled above, because
            ' SetFirstTRHistory reads those texts.
            SetFirstTRHistory()
        End If

        ' AutoCheck is turned back on so the user can switch between repair and trouble.
        optRepair.AutoCheck = True
        optTrouble.AutoCheck = True

        ' The tab control is emptied and only RepairTabP1 is inserted, so a new free report opens
        ' on the repair page alone.
        tabWR.TabPages.Clear()
        tabWR.TabPages.Insert(EnumWorkRepTab.Repair, Me.RepairTabP1)
        optRepair.Checked = True

        ' Clears every slot of both attachment arrays up to UBound. An empty array has UBound -1,
        ' so the loop body does not run for it.
        For i As Short = 0 To CShort(UBound(cmnAttachment))
            cmnAttachment(i) = ""
        Next

        chkAttach_SBS_RM.Checked = False
        chkAttach_SBS_TR.Checked = False

        For i As Short = 0 To CShort(UBound(cmnAttachment_HQS))
            cmnAttachment_HQS(i) = ""
        Next

        chkAttach_HQS_RM.Checked = False
        chkAttach_HQS_TR.Checked = False

        ' The check controls stay hidden for a new free report.
        chkCheckS.Visible = False
        btnCheckS.Visible = False

        ' Turning the flag off here lets event handlers react to user input again.
        glbSkipEvnt = False

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub

    ''' <summary>
    ''' Does nothing unless optTrouble is checked. In NewMode it first creates a pending new history
    ''' and restyles the form for a follow-up entry. In every mode it then redraws the grid rows
    ''' from trhManager.GetHistories.
    ''' </summary>
    Private Sub setTRHistoryEdit(ByVal OpenMode As Integer)

        If optTrouble.Checked = True Then
            ' Holds one flag per history row, where True means the row's editable cells are shown
            ' read-only.
            Dim strFlagTobeNews As New List(Of Boolean)
            ' Layout is suspended while the rows are rebuilt. Both exits below resume it with
            ' ResumeLayout(True).
            sprCSP_TR2.SuspendLayout()
            Dim sht As FarPoint.Win.Spread.SheetView = sprCSP_TR2.Sheets(0)

            If (OpenMode = EnumOpenMode.NewMode) Then

                ' glbTRNewReport is consumed here: after one CreateNewTRHistory call it is
                ' cleared, so later calls do not add another history.
                If glbTRNewReport Then
                    CreateNewTRHistory()
                    glbTRNewReport = False
                End If

                ' In ship mode with more than one history, the next-due picker takes the latest
                ' due date from the histories. The string is parsed as yyyy/MM/dd, and an empty
                ' result leaves the picker unchanged.
                If trhManager.GetHistoryCount() > 1 And glbAppInfo.SYSMODE = EnumSysMode.ENG_SHIP Then
                    'Ship SysMode: update NextDueDate as latest value in past histories 
                    Dim latestNextDueDate As String = trhManager.GetLatestNextDueDate
                    If latestNextDueDate <> "" Then
                        dtpNextDueDate_TR.Value = convDateByFormat(latestNextDueDate, "yyyy/MM/dd")
                    End If
                End If

                ' Or, not And: any CMSS call gets the follow-up styling. Other modes get it only
                ' when more than one history exists. For example, a ship with a single history
                ' skips this block.
                If trhManager.GetHistoryCount() > 1 Or glbAppInfo.SYSMODE = EnumSysMode.CMSS Then
                    '2回目以降の入力画面の装飾
                    RepairTabP1.BackColor = Drawing.SystemColors.ButtonFace
                    RepairTabP2.BackColor = Drawing.SystemColors.ButtonFace
                    TroubleTabP1.BackColor = Drawing.SystemColors.ButtonFace
                    TroubleTabP2.BackColor = Drawing.SystemColors.ButtonFace

                    ' When glbWorkReportType is 1, the equipment combos and item boxes are
                    ' reopened for editing, with a window background restored.
                    If glbWorkReportType = 1 Then
                        '緊急以外
                        cmbEquipCode_RM.Enabled = True
                        cmbEquipCode_TR.Enabled = True

                        txtlItem_RM.Enabled = True
                        txtlItem_RM.BackColor = SystemColors.Window
                        txtlItem_RM.ReadOnly = False

                        txtlItem_TR.Enabled = True
                        txtlItem_TR.BackColor = SystemColors.Window
                        txtlItem_TR.ReadOnly = False
                    End If

                    ' The header fields that describe the original report become read-only or
                    ' disabled on every tab.
                    dtpReportedDate_RM.Enabled = False
                    dtpReportedDate_TR.Enabled = False
                    dtpReportedDate_PS.Enabled = False

                    dtptReportedDate_RM.ReadOnly = True
                    dtptReportedDate_TR.ReadOnly = True
                    dtptReportedDate_PS.ReadOnly = True

                    dtpWorkDate_RM.Enabled = False
                    dtpWorkDate_TR.Enabled = False

                    dtptWorkDate_RM.ReadOnly = True
                    dtptWorkDate_TR.ReadOnly = True

                    txtFileNo_RM.ReadOnly = True
                    txtFileNo_TR.ReadOnly = True
                    txtFileNo_PS.ReadOnly = True

                    txtVoyNo_RM.ReadOnly = True
                    txtVoyNo_TR.ReadOnly = True
                    txtVoyNo_PS.ReadOnly = True

                    txtTotalRunH_RM.ReadOnly = True
                    txtTotalRunH_TR.ReadOnly = True
                    txtTotalRunH_PS.ReadOnly = True

                    txtPlace_RM.ReadOnly = True
                    txtPlace_TR.ReadOnly = True

                    txtMachineryName_RM.ReadOnly = True
                    txtMachineryName_TR.ReadOnly = True

                    cmbWR_RM.Enabled = False
                    cmbWR_TR.Enabled = False

                    txtOutLine_RM.ReadOnly = True
                    txtOutLine_TR.ReadOnly = True

                    txtShipsComment_RM.ReadOnly = True
                    txtShipsComment_TR.ReadOnly = True
                    txtShipsComment_PS.ReadOnly = True

                    ' Hand-working hours and minutes stay editable. The checkboxes below keep
                    ' their state but ignore clicks, because AutoCheck is False.
                    txtHandWorkingH_RM.ReadOnly = False
                    txtHandWorkingH_TR.ReadOnly = False

                    txtHandWorkingM_RM.ReadOnly = False
                    txtHandWorkingM_TR.ReadOnly = False

                    chkAllPC_RM.AutoCheck = False
                    chkAllPC_TR.AutoCheck = False

                    chkDR_RM.AutoCheck = False
                    chkDR_TR.AutoCheck = False

                    chkPR_RM.AutoCheck = False
                    chkPR_TR.AutoCheck = False

                    txtTroubleParts_RM.ReadOnly = True
                    txtTroublePoint_RM.ReadOnly = True

                    txtStopH_TR.ReadOnly = True

                    txtSpeedReductionH_TR.ReadOnly = True

                    txtDeleyH_TR.ReadOnly = True

                    txtCargoWorkDelayH_TR.ReadOnly = True

                    txtCountermeasuresDisposal_TR.ReadOnly = True
                    txtReason_TR.ReadOnly = True
                    txtPresumedCause_TR.ReadOnly = True

                    ' The next-due date is reopened only when its text converts to a valid date.
                    ' Otherwise the picker keeps whatever state it already had.
                    If IsDate(convStrDate(dtptNextDueDate_TR.Text)) Then

                        dtpNextDueDate_TR.Enabled = True
                        dtptNextDueDate_TR.ReadOnly = False

                    End If

                    chkRepairbyShipHand_TR.AutoCheck = False
                    chkRepairbyShore_TR.AutoCheck = False

                    cmbNKCS_TR.Enabled = False
                    cmbNKDP_TR.Enabled = False
                    cmbNKTR_TR.Enabled = False
                    cmbNKWR_TR.Enabled = False

                    ' A post date that already holds a valid date is locked.
                    If IsDate(convStrDate(dtptPostDate_PS.Text)) Then
                        dtpPostDate_PS.Enabled = False
                        dtptPostDate_PS.ReadOnly = True
                    End If

                    '添付ファイルは変更を許容するため

                    If chkConfirmedBy_RM.Checked = False And glbAppInfo.AUTHOR <= 3 Then
                        ' Approval checkboxes are disabled on all three tabs when the report is
                        ' not yet confirmed and AUTHOR is 3 or lower.
                        chkApprovedBy_RM.Enabled = False
                        chkApprovedBy_TR.Enabled = False
                        chkApprovedBy_PS.Enabled = False
                    End If
                End If
            End If


            '履歴管理情報を取得 v2      
            Dim aItem As List(Of TRHistory)
            ' A Nothing result ends the method after resuming layout, leaving the grid rows as
            ' they were.
            aItem = trhManager.GetHistories()

            If IsNothing(aItem) Then
                sprCSP_TR2.ResumeLayout(True)
                Exit Sub
            End If

            ' Rows 1 up to glbMaxTRHistoryNum-1 are hidden and their tags cleared, while row 0 is
            ' left alone. The loop below then shows one row per history, so the sheet needs at
            ' least as many rows as there are histories.
            For i = 1 To glbMaxTRHistoryNum - 1
                sht.Rows(i).Tag = ""
                sht.Rows(i).Visible = False
            Next

            'STEP 履歴表示行
            For i = 0 To aItem.Count - 1
                ' Rows are editable (flag False) in EditMode and NewMode and read-only in any
                ' other mode. Only row 0 actually uses this flag.
                strFlagTobeNews.Add(True)
                If OpenMode = EnumOpenMode.EditMode Or OpenMode = EnumOpenMode.NewMode Then
                    strFlagTobeNews(i) = False
                    'Edit mode時には,v1仕様とする後から編集を許すシート
                Else
                    strFlagTobeNews(i) = True
                End If

                ''一行目のみ編集を許す
                If i = 0 Then
                    '一行目
                    Select Case glbAppInfo.SYSMODE
                        ' In ship mode, row 0's SBS columns 0–3 follow the flag and the HQS
                        ' columns 4–7 are always read-only. The SBS attachment button is locked
                        ' only when the row is read-only and has no attachments.
                        Case EnumSysMode.ENG_SHIP
                            ''Shipのときは編集を許すSBSのみ、HQSは変更不可
                            Dim objCell As FarPoint.Win.Spread.Cell
                            'SBS部
                            objCell = sht.Cells(i, 0)
                            SetTRHistoryDate(objCell, aItem(i).sbs_input_date, strFlagTobeNews(i))
                            objCell = sht.Cells(i, 1)
                            SetTRHistoryDate(objCell, aItem(i).sbs_work_date, strFlagTobeNews(i))
                            objCell = sht.Cells(i, 2)
                            SetTRHistoryText(objCell, aItem(i).sbs_comment, strFlagTobeNews(i))
                            objCell = sht.Cells(i, 3)
                            SetTRHistoryAttach(objCell, strFlagTobeNews(i), strFlagTobeNews(i) And aItem(i).sbs_attachments.Count = 0)

                            'HQS部
                            objCell = sht.Cells(i, 4)
                            SetTRHistoryDate(objCell, aItem(i).hqs_input_date, True)
                            objCell = sht.Cells(i, 5)
                            SetTRHistoryDate(objCell, aItem(i).hqs_next_due_date, True)
                            objCell = sht.Cells(i, 6)
                            SetTRHistoryText(objCell, aItem(i).hqs_comment, True)
                            objCell = sht.Cells(i, 7)
                            SetTRHistoryAttach(objCell, True, aItem(i).hqs_attachments.Count = 0)

                        ' CMSS is the mirror case: row 0's HQS columns follow the flag and the SBS
                        ' columns are always read-only.
                        Case EnumSysMode.CMSS
                            Dim objCell As FarPoint.Win.Spread.Cell

                            'HQS部
                            objCell = sht.Cells(i, 4)

                            SetTRHistoryDate(objCell, aItem(i).hqs_input_date, strFlagTobeNews(i))
                            objCell = sht.Cells(i, 5)

                            SetTRHistoryDate(objCell, aItem(i).hqs_next_due_date, strFlagTobeNews(i))

                            ' An editable row 0 with no HQS input date gets today's date, written
                            ' as yyyy/MM/dd. Cells(0, 4) is the same cell as Cells(i, 4) here,
                            ' because this branch runs only for i = 0.
                            If sht.Cells(i, 4).Text = "" And Not strFlagTobeNews(i) Then
                                '入力日を本日で埋める
                                objCell = sht.Cells(0, 4)
                                SetTRHistoryDate(objCell, convDateStrByFormat(Now, "yyyy/MM/dd"), strFlagTobeNews(i))
                            End If

                            objCell = sht.Cells(i, 6)
                            SetTRHistoryText(objCell, aItem(i).hqs_comment, strFlagTobeNews(i))
                            objCell = sht.Cells(i, 7)
                            SetTRHistoryAttach(objCell, strFlagTobeNews(i), strFlagTobeNews(i) And aItem(i).hqs_attachments.Count = 0)

                            'SBS部
                            objCell = sht.Cells(i, 0)
                            SetTRHistoryDate(objCell, aItem(i).sbs_input_date, True)
                            objCell = sht.Cells(i, 1)
                            SetTRHistoryDate(objCell, aItem(i).sbs_work_date, True)
                            objCell = sht.Cells(i, 2)
                            SetTRHistoryText(objCell, aItem(i).sbs_comment, True)
                            objCell = sht.Cells(i, 3)
                            SetTRHistoryAttach(objCell, True, aItem(i).sbs_attachments.Count = 0)

                    End Select

                Else
                    'STEP 2枚目以降の履歴行表示
                    ''2件目以降は表示更新のみを許容
                    Dim objCell As FarPoint.Win.Spread.Cell

                    ' Every row after the first is read-only on both sides. Only its attachment
                    ' buttons stay usable, and only while attachments exist.
                    objCell = sht.Cells(i, 0)
                    SetTRHistoryDate(objCell, aItem(i).sbs_input_date, True)
                    objCell = sht.Cells(i, 1)
                    SetTRHistoryDate(objCell, aItem(i).sbs_work_date, True)

                    objCell = sht.Cells(i, 4)
                    SetTRHistoryDate(objCell, aItem(i).hqs_input_date, True)
                    objCell = sht.Cells(i, 5)
                    SetTRHistoryDate(objCell, aItem(i).hqs_next_due_date, True)

                    objCell = sht.Cells(i, 2)
                    SetTRHistoryText(objCell, aItem(i).sbs_comment, True)
                    objCell = sht.Cells(i, 6)
                    SetTRHistoryText(objCell, aItem(i).hqs_comment, True)
                    objCell = sht.Cells(i, 3)
                    SetTRHistoryAttach(objCell, True, aItem(i).sbs_attachments.Count = 0)
                    objCell = sht.Cells(i, 7)
                    SetTRHistoryAttach(objCell, True, aItem(i).hqs_attachments.Count = 0)

                End If
                ' The row tag stores the history_id, so each visible row carries the identifier of
                ' the history it shows.
                sht.Rows(i).Tag = aItem(i).history_id
                sht.Rows(i).Visible = True

            Next
            ' This layout resume pairs with the SuspendLayout call at the start of the trouble
            ' branch.
            sprCSP_TR2.ResumeLayout(True)

        End If
    End Sub

    ''' <summary>
    ''' Builds a date cell whose display pattern matches strDATE_FMT for the three supported
    ''' formats; any other format leaves UserDefinedFormat unset. aDate is parsed with
    ''' DateTime.Parse and written back through convDateStr. An empty string gives an empty cell,
    ''' and unparsable non-empty text throws FormatException.
    ''' </summary>
    Private Sub SetTRHistoryDate(ByRef aCell As FarPoint.Win.Spread.Cell, ByVal aDate As String, ByVal aReadOnly As Boolean)
        Dim aCellType As New FarPoint.Win.Spread.CellType.DateTimeCellType(aCell.CellType)
        aCellType.ReadOnly = aReadOnly
        aCellType.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        Select Case glbAppOpt.strDATE_FMT
            Case "yyyy/MM/dd"
                aCellType.UserDefinedFormat = "yyyy/MM/dd"
            Case "MM/dd/yyyy"
                aCellType.UserDefinedFormat = "MM/dd/yyyy"
            Case "dd/MM/yyyy"
                aCellType.UserDefinedFormat = "dd/MM/yyyy"
        End Select
        If aReadOnly Then
            aCell.BackColor = Color.White
        Else
            aCell.BackColor = Color.PaleGreen
        End If
        aCell.CellType = aCellType

        If Not (aDate = "") Then
            aCell.Value = convDateStr(DateTime.Parse(aDate))
        Else
            aCell.Value = ""
        End If

    End Sub

    ''' <summary>
    ''' Makes a word-wrapping text cell. Locked is cleared, so only the cell type's ReadOnly decides
    ''' whether the text can be edited. The text is assigned after the new cell type is applied.
    ''' </summary>
    Private Sub SetTRHistoryText(ByRef aCell As FarPoint.Win.Spread.Cell, ByVal aText As String, ByVal aReadOnly As Boolean)
        Dim aCellType As New FarPoint.Win.Spread.CellType.TextCellType(aCell.CellType)
        aCellType.WordWrap = True

        aCell.Locked = False
        aCellType.ReadOnly = aReadOnly
        If aReadOnly Then
            aCell.BackColor = Color.White
        Else
            aCell.BackColor = Color.PaleGreen
        End If
        aCell.CellType = aCellType
        aCell.Text = aText
    End Sub

    ''' <summary>
    ''' Makes a button cell that stays usable unless it is read-only with no attachments; then it
    ''' turns gray and is locked. For example, a read-only cell with two attachments keeps a white,
    ''' unlocked button.
    ''' </summary>
    Private Sub SetTRHistoryAttach(ByRef aCell As FarPoint.Win.Spread.Cell, ByVal aReadOnly As Boolean, ByVal aNoAttach As Boolean)
        Dim aCellType As New FarPoint.Win.Spread.CellType.ButtonCellType(aCell.CellType)

        aCell.Locked = False

        aCellType.ButtonColor = Color.White
        If aReadOnly Then
            aCell.BackColor = Color.White
            If aNoAttach Then
                aCellType.ButtonColor = Color.Gray
                aCell.Locked = True
            End If
        Else
            aCell.BackColor = Color.PaleGreen
        End If
        aCell.CellType = aCellType

    End Sub
    ''' <summary>
    ''' Seeds row 0 for a new report: a fresh GUID tag, editable SBS cells filled from the _TR date
    ''' boxes, and blank read-only HQS cells. It then derives the next-due date and total run hours
    ''' from the work date.
    ''' </summary>
    Private Sub SetFirstTRHistory()

        Dim sht As FarPoint.Win.Spread.SheetView = sprCSP_TR2.Sheets(0)

        ' A new GUID tag marks the seeded row, whereas loaded rows carry their history_id instead.
        sht.Rows(0).Tag = System.Guid.NewGuid.ToString()

        Dim obj As FarPoint.Win.Spread.Cell
        ' Each display-format date text is parsed with strDATE_FMT and reformatted as yyyy/MM/dd
        ' before SetTRHistoryDate parses it again. For example, dd/MM/yyyy text is turned into
        ' yyyy/MM/dd first.
        obj = sht.Cells(0, EnumTRHistory.SBS_INPUTDATE)

        'INPUT_DATE
        SetTRHistoryDate(obj, convDateStrByFormat(convDateByFormat(dtptReportedDate_TR.Text, glbAppOpt.strDATE_FMT), "yyyy/MM/dd"), False)
        obj = sht.Cells(0, EnumTRHistory.SBS_WORKDATE)

        'WORK_DATE
        SetTRHistoryDate(obj, convDateStrByFormat(convDateByFormat(dtptWorkDate_TR.Text, glbAppOpt.strDATE_FMT), "yyyy/MM/dd"), False)

        SetTRHistoryText(sht.Cells(0, EnumTRHistory.SBS_COMMENT), "", False)
        SetTRHistoryAttach(sht.Cells(0, EnumTRHistory.SBS_ATTACHMENT), False, False)

        'HQS   
        SetTRHistoryDate(sht.Cells(0, EnumTRHistory.HQS_INPUTDATE), "", True)
        SetTRHistoryDate(sht.Cells(0, EnumTRHistory.HQS_NEXTDUEDATE), "", True)
        SetTRHistoryText(sht.Cells(0, EnumTRHistory.HQS_COMMENT), "", True)
        SetTRHistoryAttach(sht.Cells(0, EnumTRHistory.HQS_ATTACHMENT), True, True)

        ' 1900-01-01 serves as the "nothing" value, and the run hours start at 0.
        Dim nextDueDate As New DateTime(1900, 1, 1)     'Nothing
        Dim totalRunH As Int64 = 0
        ' The work-date cell text is in the display format that SetTRHistoryDate wrote.
        recalcNextDueDateandTotalRunH(convStrDate2(sht.Cells(0, EnumTRHistory.SBS_WORKDATE).Text), nextDueDate, totalRunH)

        ' If the date still equals 1900-01-01 after the recalculation, the due-date picker and the
        ' run-hour boxes keep their current contents.
        If nextDueDate.CompareTo(New DateTime(1900, 1, 1)) <> 0 Then   'Nothing

            dtpNextDueDate_TR.Value = nextDueDate
            dtptNextDueDate_TR.Text = convDateStr(dtpNextDueDate_TR.Value)

            ' Run hours are shown with group separators; for example, 12345 becomes "12,345" under
            ' a culture that uses commas. The text is copied to the _TR and _PS boxes.
            txtTotalRunH_RM.Text = String.Format("{0:#,##0}", totalRunH)
            txtTotalRunH_TR.Text = txtTotalRunH_RM.Text
            txtTotalRunH_PS.Text = txtTotalRunH_RM.Text
        End If

    End Sub

End Class
