' Event handlers for the work report form: the edit, delete, save and cancel buttons, the
' attachment and check sheet dialogs, printing and preview, the work-type radio buttons that
' rebuild the tab pages, owner-drawn combo boxes, and check boxes whose state is mirrored across
' the RM, TR, TR2 and PS tab copies. The shared field cmnWorkRepEditMode drives the button logic:
' 2 means an existing report is being modified, 1 leads save and cancel to close the form, and 0
' is the plain view state. The global glbSkipEvnt flag is raised while a handler writes to sibling
' controls, so their own change events return at once instead of cascading. The active row of
' frmMain.sprWH identifies the current report; after save, cancel or delete the grid is reloaded
' through setWorkHistory and that row is selected again.
#Region "Import"
Imports System.IO
Imports FarPoint.Win
Imports FarPoint.Win.Spread
#End Region

Partial Public Class frmWorkRep
    Inherits System.Windows.Forms.Form

#Region "Control Event"

    ''' <summary>
    ''' Decides whether modification may start, by SYSMODE. In NORMAL mode, checkUnableEditPLAN on
    ''' column 3 of the active history row can block it. When OPTION_FLAG17 is 1 and the trouble
    ''' option is selected, the CanNextTRHistory result decides: SelectOK continues with no approval
    ''' check, CanNotCreate falls back to checkApprovedWR, and any other result stops. Without that
    ''' flag and option, NORMAL mode uses checkApprovedWR. PS_MANAGE also uses checkApprovedWR, and
    ''' every other mode uses checkConfirmedWR.
    ''' </summary>
    Private Sub btnModify_Click(sender As System.Object, e As System.EventArgs) Handles btnModify.Click
        Select Case glbAppInfo.SYSMODE
            Case APPMODE.NORMAL
                If checkUnableEditPLAN(frmMain.sprWH.Sheets(0).Cells(frmMain.sprWH.Sheets(0).ActiveRowIndex, 3).Value.ToString, True) Then
                    Exit Sub
                Else
                    If getOptionValue("OPTION_FLAG17") = 1 And optTrouble.Checked Then
                        Dim rs = CanNextTRHistory()
                        If rs = CanNextTRHistoryResult.SelectOK Then
                            '' 履歴が追加できれば継続する
                        ElseIf rs = CanNextTRHistoryResult.CanNotCreate Then
                            '' 対象はないがボタンを活性化したままにする。
                            If Not checkApprovedWR(frmMain.sprWH.Sheets(0).ActiveRowIndex) Then Exit Sub
                        Else
                            Exit Sub
                        End If
                    Else
                        If Not checkApprovedWR(frmMain.sprWH.Sheets(0).ActiveRowIndex) Then Exit Sub
                    End If
                End If
            Case APPMODE.PS_MANAGE
                If Not checkApprovedWR(frmMain.sprWH.Sheets(0).ActiveRowIndex) Then Exit Sub
            Case Else
                If Not checkConfirmedWR(frmMain.sprWH.Sheets(0).ActiveRowIndex) Then Exit Sub
        End Select

        ' Mode 2 makes btnSave and btnCancel return to view mode 0 afterwards, instead of closing
        ' the form as they do in mode 1.
        cmnWorkRepEditMode = 2

        ' Layout is suspended so the many control changes made by setEditMode are applied in a
        ' single layout pass at ResumeLayout(True).
        Me.SuspendLayout()


        setEditMode()

        Me.ResumeLayout(True)
    End Sub

    ''' <summary>
    ''' Deletes the current report and reloads the history grid. It then reloads the form from
    ''' whichever row is active after the reload.
    ''' </summary>
    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        Dim aRow As Long = frmMain.sprWH.Sheets(0).ActiveRowIndex

        mdlWorkRep.deleteWorkReport()

        ' Repair reports have their repair data recomputed from orgEquipCode and orgItemCode, not
        ' from the combo boxes, before the grid is rebuilt.
        If glbWorkReportType = WorkReportType.RepairReport Then
            mdlWorkRep.setRepair(orgEquipCode, orgItemCode)
        End If

        setWorkHistory()

        With frmMain.sprWH.Sheets(0)
            ' The type code in column 9 of the now-active row chooses the loader. An empty value,
            ' "Trouble", "Postpone" or their Japanese equivalents give RepairReport with
            ' setWorkReport(False). For example, "延伸作業" loads as a repair report, while any other
            ' text loads through setWorkReportFree.
            Dim TypeCd = .Cells(.ActiveRowIndex, 9).Value
            If TypeCd = "" OrElse TypeCd = "Trouble" OrElse TypeCd = "Postpone" _
                    OrElse TypeCd = "故障修理" OrElse TypeCd = "延伸作業" Then
                glbWorkReportType = WorkReportType.RepairReport
                setWorkReport(False)
            Else
                glbWorkReportType = WorkReportType.FreeReport
                setWorkReportFree()
            End If
        End With
    End Sub

    ''' <summary>
    ''' When OPTION_FLAG17 is 1, the trouble history input is validated first, and an invalid entry
    ''' stops the save before anything is written. A failed saveWorkRep leaves the form and the edit
    ''' mode untouched.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click

        If getOptionValue("OPTION_FLAG17") = 1 Then
            If checkTRHistoryInput() = False Then
                Exit Sub
            End If

        End If

        If saveWorkRep(m_ReportID) = True Then
            Select Case cmnWorkRepEditMode
                ' For a new report, the check sheet is renamed to this report ID only for repair
                ' reports with m_LCA "1". The dialog then closes with OK.
                Case 1
                    If glbWorkReportType = WorkReportType.RepairReport AndAlso m_LCA = "1" Then
                        mdlWorkRep.renameCheckSheet(txtlEquipCode_RM.Text, txtlItemCode_RM.Text, m_ReportID)
                    End If

                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                ' For a modified report, the form stays open and returns to the read-only default
                ' view.
                Case 2
                    cmnWorkRepEditMode = 0
                    setDefaultView()
            End Select
            ' Runs only when main tab index 3 is showing. The active row is captured before
            ' setWorkHistory rebuilds the grid, so the same index is reselected at column 4 and
            ' scrolled into view. The status text is one-based: active row 4 in a 20-row grid
            ' shows "5 / 20".
            If frmMain.tabMain.SelectedIndex = 3 Then
                Dim aRow = frmMain.sprWH.Sheets(0).ActiveRowIndex
                Me.Cursor = Cursors.WaitCursor
                setWorkHistory()
                frmMain.sprWH.Sheets(0).ActiveColumnIndex = 4
                frmMain.sprWH.Sheets(0).ActiveRowIndex = aRow
                frmMain.sprWH.ShowActiveCell(VerticalPosition.Nearest, HorizontalPosition.Left)
                frmMain.sprWH.Sheets(0).AddSelection(aRow, 0, 1, 1)
                frmMain.sprWH.Select()
                frmMain.stsDBSIZE.Text = (frmMain.sprWH.Sheets(0).ActiveRowIndex + 1).ToString & " / " & frmMain.sprWH.Sheets(0).RowCount.ToString
                frmMain.StatusStrip1.Refresh()
                Me.Cursor = Cursors.Default
            End If
        Else
            '保存失敗の場合、フォーカスを変えない
        End If

    End Sub

    ''' <summary>
    ''' Discards the edit according to the mode. In mode 1 (new report), pending attachments are
    ''' dropped. For repair reports the check sheet is also dropped when m_LCA is "1"; other types
    ''' go through cancelWorkRep, and the form closes with Abort. In mode 2 the saved report is
    ''' reloaded into the controls, attachment changes are dropped and the mode returns to 0.
    ''' </summary>
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click

        Select Case cmnWorkRepEditMode
            Case 1
                mdlWorkRep.cancelCheckAttachement()
                If glbWorkReportType = WorkReportType.RepairReport Then
                    If m_LCA = "1" Then
                        mdlWorkRep.cancelCheckCheckSheet(txtlEquipCode_RM.Text, txtlItemCode_RM.Text, m_ReportID)
                    End If
                Else
                    mdlWorkRep.cancelWorkRep(m_ReportID)
                End If

                Me.DialogResult = Windows.Forms.DialogResult.Abort
                Me.Close()
            Case 2
                If glbWorkReportType = WorkReportType.FreeReport Then
                    Call setWorkReportFree()
                Else
                    setWorkReport(False)
                    ' The SPICS display is refreshed only for repair-type reloads when the SPICS
                    ' link is on, matching the SPICS tab pages that opt_CheckedChanged adds.
                    If glbAppInfo.SPICS_LINK = True Then
                        Call set_CsmdDisp()
                    End If
                End If

                mdlWorkRep.cancelCheckAttachement()
                cmnWorkRepEditMode = 0
                setDefaultView()

        End Select
        ' Same grid refresh and row reselection as after saving, minus the wait cursor. It runs
        ' for every edit mode, including 0.
        If frmMain.tabMain.SelectedIndex = 3 Then
            Dim aRow = frmMain.sprWH.Sheets(0).ActiveRowIndex
            setWorkHistory()
            frmMain.sprWH.Sheets(0).ActiveColumnIndex = 4
            frmMain.sprWH.Sheets(0).ActiveRowIndex = aRow
            frmMain.sprWH.ShowActiveCell(VerticalPosition.Nearest, HorizontalPosition.Left)
            frmMain.sprWH.Sheets(0).AddSelection(aRow, 0, 1, 1)
            frmMain.sprWH.Select()
            frmMain.stsDBSIZE.Text = (frmMain.sprWH.Sheets(0).ActiveRowIndex + 1).ToString & " / " & frmMain.sprWH.Sheets(0).RowCount.ToString
            frmMain.StatusStrip1.Refresh()
        End If

    End Sub

    ''' <summary>添付ボタン押下処理（ydcやdocなど他のシステムマスタにより登録したファイル）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnAttachment_Click(sender As Object, e As EventArgs) Handles btnAttachment_SBS_RM.Click, btnAttachment_SBS_TR.Click, btnAttachment_SBS_PS.Click
        ' After the dialog closes, the attachment boxes are recalculated only in edit modes 1 or 2
        ' when attachments are not view-only. All three tab copies are cleared, then set together
        ' as soon as any cmnAttachment entry has a non-empty DECODE_Str field 0. The loop exits at
        ' the first hit, and an empty array leaves them unchecked.
        Dim dlgAtt As New dlgAttachment
        dlgAtt.ShowDialog(Me)

        If ViewOnlyAttachmensts = False Then
            If cmnWorkRepEditMode = 1 Or cmnWorkRepEditMode = 2 Then
                chkAttach_SBS_RM.Checked = False
                chkAttach_SBS_TR.Checked = False
                chkAttach_SBS_PS.Checked = False
                For i As Short = 0 To cmnAttachment.Length - 1
                    If Not DECODE_Str(cmnAttachment(i), 0) = "" Then
                        chkAttach_SBS_RM.Checked = True
                        chkAttach_SBS_TR.Checked = True
                        chkAttach_SBS_PS.Checked = True
                        Exit Sub
                    End If
                Next

            End If
        End If
    End Sub

    ''' <summary> HQS-添付ボタン押下処理（HQSサーバ上のファイルを参照する場合）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnAttachment_HQS_Click(sender As Object, e As EventArgs) Handles btnAttachment_HQS_RM.Click, btnAttachment_HQS_TR.Click, btnAttachment_HQS_PS.Click
        ' Same recalculation as btnAttachment_Click, but for the HQS check boxes, based on
        ' cmnAttachment_HQS.
        Dim dlgAtt As New dlgAttachment_HQS
        dlgAtt.ShowDialog(Me)

        If ViewOnlyAttachmensts = False Then
            If cmnWorkRepEditMode = 1 Or cmnWorkRepEditMode = 2 Then
                chkAttach_HQS_RM.Checked = False
                chkAttach_HQS_TR.Checked = False
                chkAttach_HQS_PS.Checked = False

                For i As Short = 0 To cmnAttachment_HQS.Length - 1
                    If Not DECODE_Str(cmnAttachment_HQS(i), 0) = "" Then
                        chkAttach_HQS_RM.Checked = True
                        chkAttach_HQS_TR.Checked = True
                        chkAttach_HQS_PS.Checked = True
                        Exit Sub
                    End If
                Next

            End If
        End If
    End Sub

    ''' <summary>チェックシート添付の確認
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCheckS_Click(sender As System.Object, e As System.EventArgs) Handles btnCheckS.Click
        ' The dialog receives the original equipment and item codes, the work date, the report ID
        ' and both file names. Only CURFNAME is read back, so the current check sheet name follows
        ' the user's changes.
        Dim dlg As New dlgLCACheckSheet
        dlg.ECODE = orgEquipCode
        dlg.ICODE = orgItemCode
        dlg.WKDATE = dtpWorkDate_RM.Value
        dlg.REPID = m_ReportID
        dlg.ORGFNAME = m_checkS_ORG
        dlg.CURFNAME = m_checkS_CUR
        dlg.ShowDialog(Me)
        m_checkS_CUR = dlg.CURFNAME
        dlg = Nothing

        ' The box reflects whether any file in glbCheckSPATH matches the prefix. For example,
        ' equipment "E1", item "I2" and report 15 give the search pattern "E1_I2_15-*". The folder
        ' must exist, because Directory.GetFiles raises an exception for a missing path.
        Dim key As String = orgEquipCode & "_" & orgItemCode & "_" & m_ReportID & "-"
        Dim idx() As String = System.IO.Directory.GetFiles(glbCheckSPATH, key & "*")
        chkCheckS.Checked = If(idx.Length > 0, True, False)
    End Sub

#Region "Print / View"

    ''' <summary>印刷ボタン押下処理
    '''       作業レポート印刷処理の詳細は、mdlWorkRep参照
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' </remarks>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' Print mode 3 is stored globally before dlgPrintOption is shown. The viewer runs only on
        ' OK, with p_preview False, unlike btnPreview.
        glbPrintOptOpenMode = 3
        If dlgPrintOption.ShowDialog = DialogResult.OK Then
            Dim ofrmReportViewer As New dlgReportViewer
            ofrmReportViewer.p_targetReport = New arWorkRep
            ofrmReportViewer.p_preview = False
            ' ShowDialog does not dispose a modal form when it closes, so Dispose is called
            ' explicitly once the viewer returns.
            ofrmReportViewer.ShowDialog()
            ofrmReportViewer.Dispose()
        End If
    End Sub

    ''' <summary>プレビューボタン押下処理
    '''       作業レポートプレビュー処理の詳細は、mdlWorkRepを参照
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' 印刷対象となるレポートID・行数をフィールドに記録し、
    ''' dlgReportViewer画面にarWorkRepオブジェクトを渡し実行を依頼することにより行う。
    ''' </remarks>
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        ' The range start and end are both the active grid row, so exactly one row, identified by
        ' m_ReportID, is handed to the viewer.
        glbSerial = m_ReportID
        glbStartNo = frmMain.sprWH.Sheets(0).ActiveRowIndex
        glbEndNo = glbStartNo

        Dim ofrmReportViewer As New dlgReportViewer
        ofrmReportViewer.p_targetReport = New arWorkRep
        ofrmReportViewer.p_preview = True
        ofrmReportViewer.ShowDialog()
        ofrmReportViewer.Dispose()
    End Sub

#End Region

#End Region

#Region "RadioButton Event"
    ''' <summary>作業内容ラジオボタン選択処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' 選択した作業内容に対するタブページ表示の処理を行う。
    ''' </remarks>
    Private Sub opt_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optPostpone.CheckedChanged, optRepair.CheckedChanged, optTrouble.CheckedChanged
        ' CheckedChanged fires for both the button being unchecked and the one being checked, so
        ' only the newly checked button rebuilds the pages. The handler also returns while
        ' glbSkipEvnt is set, which lets the postpone branch restore the previous choice without
        ' re-entering.
        Dim rb As RadioButton = CType(sender, RadioButton)

        If glbSkipEvnt Then Exit Sub
        If Not rb.Checked Then Exit Sub

        Select Case rb.Name
            Case optRepair.Name
                ' The pages are cleared and reinserted by index, so their order depends on
                ' insertion: page 1 first, then the optional pages.
                tabWR.TabPages.Clear()
                tabWR.TabPages.Insert(0, RepairTabP1)

                If glbWorkReportType = WorkReportType.RepairReport AndAlso glbAppInfo.SPICS_LINK Then
                    tabWR.TabPages.Insert(1, RepairTabP2)
                End If
            Case optTrouble.Name
                tabWR.TabPages.Clear()
                tabWR.TabPages.Insert(0, TroubleTabP1)

                ' With OPTION_FLAG17, the history page TroubleTabP2_2 replaces TroubleTabP2. For
                ' "R" or "FR" report types with no trouble history yet, the TR2 controls are
                ' seeded from the RM tab, the shore and ship-hand repair boxes are cleared, and a
                ' first history entry is created.
                If getOptionValue("OPTION_FLAG17") = 1 Then    '' 機能向上対応
                    tabWR.TabPages.Insert(1, TroubleTabP2_2)
                    If (reportType = "R" Or reportType = "FR") AndAlso trhManager.GetHistoryCount = 0 Then
                        txtHandWorkingH_TR2.Text = txtHandWorkingH_RM.Text
                        txtHandWorkingM_TR2.Text = txtHandWorkingM_RM.Text
                        chkAllPC_TR2.Checked = chkAllPC_RM.Checked
                        chkDR_TR2.Checked = chkDR_RM.Checked
                        chkPR_TR2.Checked = chkPR_RM.Checked
                        chkRepairbyShore_TR2.Checked = False
                        chkRepairbyShipHand_TR2.Checked = False
                        cmbNKWR_TR2.SelectedValue = ""  '' 判断未記入
                        SetFirstTRHistory() '' 初回の履歴
                    End If
                Else
                    tabWR.TabPages.Insert(1, TroubleTabP2)
                End If

                ' The SPICS page goes at index 2 here, because the trouble layout already has two
                ' pages in front of it.
                If glbWorkReportType = WorkReportType.RepairReport AndAlso glbAppInfo.SPICS_LINK Then
                    tabWR.TabPages.Insert(2, TroubleTabP3)
                End If
            Case Else
                ' Choosing postpone can be refused by chkNoConfirmPostpone(0). The previous choice
                ' is then restored from whichever page is first, and the restoring check runs
                ' under glbSkipEvnt so this handler does not run again. The tab pages stay as they
                ' were.
                If chkNoConfirmPostpone(0) = False Then
                    glbSkipEvnt = True
                    If tabWR.TabPages(0).Equals(RepairTabP1) Then
                        optRepair.Checked = True
                    Else
                        optTrouble.Checked = True
                    End If
                    glbSkipEvnt = False
                    Exit Sub
                End If

                tabWR.TabPages.Clear()
                tabWR.TabPages.Insert(0, PostponeTabP1)
        End Select
        ' Every successful rebuild shows the first page.
        tabWR.SelectedIndex = 0

    End Sub
#End Region

#Region "ComboBox Event"

    ''' <summary>
    ''' All owner-drawn combos share cmb_DrawItemSub with the argument 2. They differ only in the
    ''' width value passed: haba1 here, haba2 for the NK combos, haba3 for the equipment combos.
    ''' </summary>
    Private Sub cmbWR_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cmbWR_RM.DrawItem, cmbWR_TR.DrawItem
        Dim tCmb As ComboBox = CType(sender, ComboBox)

        cmb_DrawItemSub(sender, e, 2, haba1)

    End Sub

    Private Sub cmbNK_DrawItem(ByVal sender As Object,
            ByVal e As System.Windows.Forms.DrawItemEventArgs) _
        Handles cmbNKWR_TR.DrawItem, cmbNKWR_TR2.DrawItem, cmbNKDP_TR.DrawItem, cmbNKTR_TR.DrawItem, cmbNKCS_TR.DrawItem

        Dim tCmb As ComboBox = CType(sender, ComboBox)
        cmb_DrawItemSub(sender, e, 2, haba2)

    End Sub

    Private Sub cmbEquipCode_RM_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cmbEquipCode_RM.DrawItem, cmbEquipCode_TR.DrawItem
        Dim c As ComboBox

        c = CType(sender, ComboBox)
        cmb_DrawItemSub(sender, e, 2, haba3)
    End Sub

    ''' <summary>
    ''' While btnSave is hidden the form is read-only, so focus is moved to tabWR to keep the
    ''' equipment combos from being changed by keyboard.
    ''' </summary>
    Private Sub cmbEquipCode_RM_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEquipCode_RM.Enter, cmbEquipCode_TR.Enter
        If btnSave.Visible = False Then
            tabWR.Focus()
            Exit Sub

        End If
    End Sub

    ''' <summary>機器コードコンボボックス選択変更処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' コンボボックスの値変更をテキストフィールドに反映する。（もう一方のコンボボックスへの反映を含む）
    ''' </remarks>
    Private Sub cmbEquip_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEquipCode_RM.SelectedIndexChanged, cmbEquipCode_TR.SelectedIndexChanged
        ' Keeps the RM and TR equipment combos in step. The guard is raised before setting the
        ' other combo's SelectedIndex, so its own SelectedIndexChanged returns at once instead of
        ' bouncing back. Whichever combo raised the event supplies the selected value for the four
        ' code text boxes and the display text for the label.
        If glbSkipEvnt Then Exit Sub

        glbSkipEvnt = True
        If sender.Equals(cmbEquipCode_RM) = True Then
            cmbEquipCode_TR.SelectedIndex = cmbEquipCode_RM.SelectedIndex

            txtlEquipCode_RM.Text = cmbEquipCode_RM.SelectedValue
            txtlEquipCode_RM2.Text = cmbEquipCode_RM.SelectedValue
            txtlEquipCode_TR.Text = cmbEquipCode_RM.SelectedValue
            txtlEquipCode_TR3.Text = cmbEquipCode_RM.SelectedValue

            lblTotalRunHEquip_RM.Text = cmbEquipCode_RM.Text
        Else
            cmbEquipCode_RM.SelectedIndex = cmbEquipCode_TR.SelectedIndex

            txtlEquipCode_RM.Text = cmbEquipCode_TR.SelectedValue
            txtlEquipCode_RM2.Text = cmbEquipCode_TR.SelectedValue
            txtlEquipCode_TR.Text = cmbEquipCode_TR.SelectedValue
            txtlEquipCode_TR3.Text = cmbEquipCode_TR.SelectedValue

            lblTotalRunHEquip_RM.Text = cmbEquipCode_TR.Text
        End If

        ' The last three copies are written after the guard is cleared. They read the label, which
        ' already holds the text from whichever combo raised the event.
        glbSkipEvnt = False
        lblTotalRunHEquip_TR.Text = lblTotalRunHEquip_RM.Text
        txtMachineryName_RM.Text = lblTotalRunHEquip_RM.Text
        txtMachineryName_TR.Text = lblTotalRunHEquip_RM.Text
    End Sub
#End Region

#Region "CheckBox Event"

    ''' <summary>すべての未解決事項にチェックボックス処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' チェック状態を、すべてのタブページに伝播する処理を追加。
    ''' </remarks>
    Private Sub chkAllPC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAllPC_RM.CheckedChanged, chkAllPC_TR.CheckedChanged, chkAllPC_TR2.CheckedChanged
        ' Mirrors "All Pending Cleared" to the RM and TR copies, and to TR2 only when
        ' OPTION_FLAG17 is 1. Checking it clears the DR and PR boxes on every tab. All of this
        ' runs under glbSkipEvnt, so the DR and PR handlers do not run their own cascade. Nothing
        ' happens while btnSave is hidden.
        Dim c As CheckBox
        Dim b As Boolean

        c = CType(sender, CheckBox)
        b = c.Checked

        If glbSkipEvnt Then Exit Sub

        If btnSave.Visible = False Then Exit Sub

        glbSkipEvnt = True

        chkAllPC_RM.Checked = b
        chkAllPC_TR.Checked = b
        If getOptionValue("OPTION_FLAG17") = 1 Then
            chkAllPC_TR2.Checked = b
        End If

        If b Then
            chkDR_RM.Checked = False
            chkDR_TR.Checked = False
            If getOptionValue("OPTION_FLAG17") = 1 Then
                chkDR_TR2.Checked = False
            End If

            chkPR_RM.Checked = False
            chkPR_TR.Checked = False
            If getOptionValue("OPTION_FLAG17") = 1 Then
                chkPR_TR2.Checked = False
            End If

        End If

        glbSkipEvnt = False

    End Sub

    ''' <summary> Details of Report
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkDR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDR_RM.CheckedChanged, chkDR_TR.CheckedChanged, chkDR_TR2.CheckedChanged
        ' Mirrors the DR box across the tabs, and checking it clears "All Pending Cleared"
        ' everywhere. Repair reports first check whether chkAllPC_RM is disabled. If so, the
        ' change is refused with a warning and undone on every copy. Free reports mirror without
        ' that check, and any other report type is left alone.
        Dim c As CheckBox
        Dim b As Boolean

        c = CType(sender, CheckBox)
        b = c.Checked

        If glbSkipEvnt Then Exit Sub

        If btnSave.Visible = False Then Exit Sub

        Select Case glbWorkReportType
            Case WorkReportType.RepairReport
                If Not chkAllPC_RM.Enabled Then     '' 未解決事項の解決する設定が入っていた場合
                    glbMSG = setIfLangText(
                        "'All Pending Cleared' has been checked in the future 'Work Report'." & vbCrLf &
                        "Please delete the 'Work Report' before modifying this 'Work Report'.",
                        "このレポートより未来のレポートにおいて、'未解決事項の解決'がチェックされています。" & vbCrLf &
                        "このレポートを編集する場合は、先にそのレポートを削除してください。")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK,
                        MessageBoxIcon.Warning, CType(-1, MessageBoxDefaultButton))
                    ' b holds the state after the click, so inverting it restores the state before
                    ' the click. For example, a user who checks the box gets b = True, which
                    ' becomes False, and all copies end unchecked.
                    If b = True Then
                        b = False
                    Else
                        b = True
                    End If

                    glbSkipEvnt = True
                    chkDR_RM.Checked = b
                    chkDR_TR.Checked = b
                    If getOptionValue("OPTION_FLAG17") = 1 Then
                        chkDR_TR2.Checked = b
                    End If
                    glbSkipEvnt = False
                    Exit Sub
                End If

                glbSkipEvnt = True
                chkDR_RM.Checked = b
                chkDR_TR.Checked = b
                If getOptionValue("OPTION_FLAG17") = 1 Then
                    chkDR_TR2.Checked = b
                End If

                If b Then
                    chkAllPC_RM.Checked = False
                    chkAllPC_TR.Checked = False
                    If getOptionValue("OPTION_FLAG17") = 1 Then
                        chkAllPC_TR2.Checked = False
                    End If
                End If

                glbSkipEvnt = False

            Case WorkReportType.FreeReport

            Case Else
        End Select

        If glbWorkReportType = WorkReportType.FreeReport Then

            glbSkipEvnt = True
            chkDR_RM.Checked = b
            chkDR_TR.Checked = b

            If getOptionValue("OPTION_FLAG17") = 1 Then
                chkDR_TR2.Checked = b
            End If

            If b Then
                chkAllPC_RM.Checked = False
                chkAllPC_TR.Checked = False
                If getOptionValue("OPTION_FLAG17") = 1 Then
                    chkAllPC_TR2.Checked = False
                End If

            End If

            glbSkipEvnt = False
        End If

    End Sub


    ''' <summary>
    ''' Same rules as chkDR_CheckedChanged, applied to the PR boxes. A disabled chkAllPC_RM refuses
    ''' the change for repair reports, and checking PR clears "All Pending Cleared" on every tab.
    ''' </summary>
    Private Sub chkPR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_RM.CheckedChanged, chkPR_TR.CheckedChanged, chkPR_TR2.CheckedChanged

        Dim c As CheckBox
        Dim b As Boolean

        c = CType(sender, CheckBox)
        b = c.Checked

        If glbSkipEvnt Then Exit Sub

        If btnSave.Visible = False Then Exit Sub

        Select Case glbWorkReportType
            Case WorkReportType.RepairReport

                If Not chkAllPC_RM.Enabled Then     '' 未解決事項の解決する設定が入っていた場合
                    glbMSG = setIfLangText(
                        "'All Pending Cleared' has been checked in the future 'Work Report'." & vbCrLf &
                        "Please delete the 'Work Report' before modifying this 'Work Report'.",
                        "このレポートより未来のレポートにおいて、'未解決事項の解決'がチェックされています。" & vbCrLf &
                        "このレポートを編集する場合は、先にそのレポートを削除してください。")


                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK,
                        MessageBoxIcon.Warning, CType(-1, MessageBoxDefaultButton))
                    ' Inverting b restores the pre-click state, which the guarded writes below
                    ' push back to the sender and its copies.
                    If b = True Then
                        b = False
                    Else
                        b = True
                    End If

                    glbSkipEvnt = True
                    chkPR_RM.Checked = b
                    chkPR_TR.Checked = b
                    If getOptionValue("OPTION_FLAG17") = 1 Then
                        chkPR_TR2.Checked = b
                    End If

                    glbSkipEvnt = False
                    Exit Sub
                End If


                glbSkipEvnt = True
                chkPR_RM.Checked = b
                chkPR_TR.Checked = b

                If getOptionValue("OPTION_FLAG17") = 1 Then
                    chkPR_TR2.Checked = b
                End If

                If b Then
                    chkAllPC_RM.Checked = False
                    chkAllPC_TR.Checked = False

                    If getOptionValue("OPTION_FLAG17") = 1 Then
                        chkAllPC_TR2.Checked = False
                    End If
                End If

                glbSkipEvnt = False

            Case WorkReportType.FreeReport

            Case Else
        End Select

        If glbWorkReportType = WorkReportType.FreeReport Then
            glbSkipEvnt = True
            chkPR_RM.Checked = b
            chkPR_TR.Checked = b

            If getOptionValue("OPTION_FLAG17") = 1 Then
                chkPR_TR2.Checked = b
            End If

            If b Then
                chkAllPC_RM.Checked = False
                chkAllPC_TR.Checked = False

                If getOptionValue("OPTION_FLAG17") = 1 Then
                    chkAllPC_TR2.Checked = False
                End If
            End If

            glbSkipEvnt = False
        End If
    End Sub


    ''' <summary>
    ''' Checking the box writes the current user into all three approver fields. Unchecking it is
    ''' refused for an exported report; otherwise it needs a Yes confirmation, which clears the
    ''' three names. Unlike the DR and PR handlers, this one does not depend on btnSave being
    ''' visible.
    ''' </summary>
    Private Sub chkApprovedBy_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkApprovedBy_RM.CheckedChanged, chkApprovedBy_TR.CheckedChanged, chkApprovedBy_PS.CheckedChanged
        Dim b As Boolean
        Dim c As CheckBox

        c = CType(sender, CheckBox)
        b = c.Checked

        If glbSkipEvnt Then Exit Sub

        If b Then
            txtlApprovedBy_RM.Text = glbAppInfo.USER
            txtlApprovedBy_TR.Text = glbAppInfo.USER
            txtlApprovedBy_PS.Text = glbAppInfo.USER

        Else
            ' For an exported report, b is forced back to True, so approval cannot be withdrawn.
            If exportedReport Then
                ' 定期データのアップロード済みレポートは承認を取り消せない
                glbMSG = setIfLangText(
                        "The exported report cannot be corrected.",
                        "データ送信済みのみの作業レポートは編集できません。")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)
                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK,
                                 MessageBoxIcon.Warning, CType(-1, MessageBoxDefaultButton))
                log.WarnFormat("[UI] Click No")
                b = True
            Else
                glbMSG = setIfLangText(
                        "This report has been already approved." & vbCrLf &
                        "Are you sure to cancel this approval?",
                        "この作業レポートは既に承認済みです。" & vbCrLf &
                        "承認を取り消しますか？")

                log.WarnFormat("[MESSAGE] {0}", glbMSG)
                If gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.YesNo,
                                      MessageBoxIcon.Question, CType(-1, MessageBoxDefaultButton)) = Windows.Forms.DialogResult.Yes Then
                    log.WarnFormat("[UI] Click Yes")
                    txtlApprovedBy_RM.Text = ""
                    txtlApprovedBy_TR.Text = ""
                    txtlApprovedBy_PS.Text = ""
                Else
                    log.WarnFormat("[UI] Click No")
                    b = True
                End If
            End If
        End If

        ' The guarded write-back keeps the three tab copies equal. When b was forced to True, it
        ' also re-checks the box the user had just cleared.
        glbSkipEvnt = True
        chkApprovedBy_RM.Checked = b
        chkApprovedBy_TR.Checked = b
        chkApprovedBy_PS.Checked = b
        glbSkipEvnt = False
    End Sub

#End Region

End Class
