' Event handlers on the main form for four grids: work history, equipment running hours,
' preparation notices and the short-term plan grid's double-click. Most handlers check the active
' grid row, set shared globals such as glbWorkRepOpenMode and glbWorkReportType, and then open a
' modal form that reads those globals. Approve and confirm modes are switched on and off through
' helper calls, and the grids are reloaded afterwards. Running-hour editing goes through
' setEditMode_ERH, key filtering and cellRunHcal recalculation. glbSkipEvnt suppresses nested
' event handling while values are changed from code.
Option Strict Off
Option Explicit On

Imports System.Data.Common
Imports log4net

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' A double-click on the short-term plan grid opens frmWorkProc in ADD mode with event 0.
    ''' Double-clicks on a header or on column 0 are cancelled instead.
    ''' </summary>
    Private Sub sprSTP_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSTP.CellDoubleClick

        If e.ColumnHeader Then
            e.Cancel = True
        Else
            If e.Column = 0 Then
                e.Cancel = True
            Else
                ' frmWorkProc is shown modally, so these globals must be set before ShowDialog for
                ' it to see them.
                glbWorkProcOpenMode = E_OPENMODE.ADD
                glbWorkProcOpenEvent = 0
                frmWorkProc.ShowDialog(Me)
                Me.BringToFront()
                Me.Activate()
            End If
        End If

    End Sub

    Private Sub btnDetailWR_WH_Click(sender As Object, _
                                ByVal e As EventArgs) _
            Handles btnDetailWR_WH.Click

        If sprWH.Sheets(0).RowCount = 0 Then Exit Sub

        glbWorkRepOpenMode = E_OPENMODE.NORMAL
        ' The open mode stays NORMAL unless the approve-all button is visible. In that case it
        ' becomes APPROVE in PLAN or DEMO mode and CONFIRM in any other mode.
        If btnApproveAll_WH.Visible = True Then
            Select Case glbAppInfo.SYSMODE
                Case E_SYSMODE.PLAN, E_SYSMODE.DEMO
                    glbWorkRepOpenMode = E_OPENMODE.APPROVE
                Case Else
                    glbWorkRepOpenMode = E_OPENMODE.CONFIRM
            End Select
        End If

        ' Column 9 of the active row holds the work type, which selects report type 0 or 1 for
        ' frmWorkRep.
        Dim ObjType As Object = sprWH.Sheets(0).Cells(sprWH.Sheets(0).ActiveRowIndex, 9).Value

        ' An empty type, Trouble, Postpone or either of the two Japanese labels gives type 0. Any
        ' other value gives type 1. The same mapping is repeated in the modify and double-click
        ' handlers, so change all three together.
        If ObjType = "" OrElse
            ObjType = "Trouble" OrElse
            ObjType = "Postpone" OrElse
            ObjType = "故障修理" OrElse
            ObjType = "延伸作業" Then
            '2015/02/26 Add
            glbWorkReportType = 0
        Else
            glbWorkReportType = 1
        End If

        frmWorkRep.ShowDialog(Me)
        Me.BringToFront()
        Me.Activate()

    End Sub

    Private Sub btnModify_WH_Click(sender As Object, _
                                ByVal e As EventArgs) _
            Handles btnModify_WH.Click

        If sprWH.Sheets(0).RowCount = 0 Then Exit Sub

        ' Each mode needs its own check to pass before the report can be modified. Any failed
        ' check exits with the open mode left unchanged.
        Dim sysMode = glbAppInfo.SYSMODE
        Select Case sysMode
            Case E_SYSMODE.PLAN
                ' In PLAN mode the column 3 value is first checked by checkUnableEditPLAN. If it
                ' returns True, editing is blocked.
                If checkUnableEditPLAN(sprWH.Sheets(0).Cells(sprWH.Sheets(0).ActiveRowIndex, 3).Value.ToString(), True) Then Exit Sub

                Dim wType = CStr(sprWH.Sheets(0).Cells(sprWH.Sheets(0).ActiveRowIndex, 9).Value)
                ' With OPTION_FLAG17 set to 1 and a type containing "Trouble", frmWorkRep decides
                ' whether a new trouble history can be created. CanCreate sets glbTRNewReport and
                ' skips the approval check. CanNotCreate falls back to the approval check. Any
                ' other result aborts. Because this uses And rather than AndAlso, both sides are
                ' always evaluated.
                If getOptionValue("OPTION_FLAG17") = 1 And wType.Contains("Trouble") Then
                    Select Case frmWorkRep.CanNextTRHistory()
                        Case frmWorkRep.CanNextTRHistoryResult.CanCreate
                            glbTRNewReport = True
                        Case frmWorkRep.CanNextTRHistoryResult.CanNotCreate
                            If Not checkApprovedWR(sprWH.Sheets(0).ActiveRowIndex) Then
                                Exit Sub
                            End If
                        Case Else
                            Exit Sub
                    End Select
                Else
                    If Not checkApprovedWR(sprWH.Sheets(0).ActiveRowIndex) Then
                        Exit Sub
                    End If
                End If
            Case E_SYSMODE.DEMO
                If Not checkApprovedWR(sprWH.Sheets(0).ActiveRowIndex) Then
                    Exit Sub
                End If
            Case Else
                ' Modes other than PLAN and DEMO require the row to pass checkConfirmedWR instead
                ' of checkApprovedWR.
                If Not checkConfirmedWR(sprWH.Sheets(0).ActiveRowIndex) Then
                    Exit Sub
                End If
        End Select

        ' MODIFY is set only after every mode check has passed, so frmWorkRep opens for editing
        ' only on rows that were allowed.
        glbWorkRepOpenMode = E_OPENMODE.MODIFY

        Dim ObjType As Object = sprWH.Sheets(0).Cells(sprWH.Sheets(0).ActiveRowIndex, 9).Value

        If ObjType = "" OrElse
            ObjType = "Trouble" OrElse
            ObjType = "Postpone" OrElse
            ObjType = "故障修理" OrElse
            ObjType = "延伸作業" Then
            '2015/02/26 Add
            glbWorkReportType = 0
        Else
            glbWorkReportType = 1
        End If

        frmWorkRep.ShowDialog(Me)
        Me.BringToFront()
        Me.Activate()

    End Sub

    Private Sub btnDelete_WH_Click(sender As Object, _
                                ByVal e As EventArgs) _
            Handles btnDelete_WH.Click

        ' The active row is saved before the delete because setWorkHistory rebuilds the grid.
        Dim intSelectRow As Integer

        If sprWH.Sheets(0).RowCount = 0 Then Exit Sub

        If checkUnableEditPLAN(DECODE_Str(sprWH.Sheets(0).GetValue(sprWH.Sheets(0).ActiveRowIndex, 3), 0), True) Then Exit Sub

        intSelectRow = sprWH.Sheets(0).ActiveRowIndex

        ' deleteWorkReport runs first and the history is reloaded afterwards, so the grid shows
        ' the state after the delete.
        deleteWorkReport()

        setWorkHistory()

        ' If the saved index is now past the end, it is clamped to the last row. For example, with
        ' ten rows and row 9 active, the delete leaves nine rows, so 9 becomes 8. When no rows
        ' remain, no clamping happens.
        If sprWH.Sheets(0).RowCount > 0 AndAlso intSelectRow >= sprWH.Sheets(0).RowCount Then
            intSelectRow = sprWH.Sheets(0).RowCount - 1
        End If

        sprWH.Sheets(0).ClearSelection()
        sprWH.Sheets(0).ActiveRowIndex = intSelectRow
        ' The whole row from column 0 across every column is reselected, so the highlight matches
        ' the new active row.
        sprWH.Sheets(0).AddSelection(intSelectRow, 0, 1, sprWH.Sheets(0).ColumnCount)

    End Sub

    Private Sub btnApprove_WH_Click(sender As Object, _
                                ByVal e As EventArgs) _
            Handles btnApprove_WH.Click

        If sprWH.Sheets(0).RowCount = 0 Then Exit Sub

        ' Entering approve or confirm mode is refused when checkUnableEditPLAN rejects the active
        ' row's column 3 value.
        If checkUnableEditPLAN(DECODE_Str(sprWH.Sheets(0).GetValue(sprWH.Sheets(0).ActiveRowIndex, 3), 0), True) Then Exit Sub

        ' The wait cursor is shown only while setApproveConfirmModeWH(True) runs.
        Cursor = Cursors.WaitCursor

        setApproveConfirmModeWH(True)

        Cursor = Cursors.Default

    End Sub

    Private Sub btnApproveAll_WH_Click(sender As Object, _
                                ByVal e As EventArgs) _
            Handles btnApproveAll_WH.Click

        Cursor = Cursors.WaitCursor

        ' PLAN and DEMO modes approve all reports, while the other modes confirm all of them.
        Select Case glbAppInfo.SYSMODE
            Case E_SYSMODE.PLAN, E_SYSMODE.DEMO
                reportApproveAll2()
            Case Else
                reportConfirmAll2()
        End Select

        Cursor = Cursors.Default

    End Sub

    Private Sub btnConfirm2All_WH_Click(sender As Object, _
                                ByVal e As EventArgs) _
            Handles btnConfirm2All_WH.Click

        Cursor = Cursors.WaitCursor

        ' In PLAN and DEMO modes this button does nothing. The second-level confirm-all runs only
        ' in the other modes.
        Select Case glbAppInfo.SYSMODE
            Case E_SYSMODE.PLAN, E_SYSMODE.DEMO
            Case Else
                reportConfirmAll2_2()
        End Select

        Cursor = Cursors.Default

    End Sub

    Private Sub btnQuit_WH_Click(sender As Object, _
                                ByVal e As EventArgs) _
            Handles btnQuit_WH.Click

        ' Quitting resets the report open mode and leaves approve/confirm mode. The active row is
        ' recorded in glbCurrRow before the history is reloaded.
        glbWorkRepOpenMode = E_OPENMODE.NORMAL
        setApproveConfirmModeWH(False)

        glbCurrRow = sprWH.Sheets(0).ActiveRowIndex
        setWorkHistory()

    End Sub

    Private Sub sprWH_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprWH.CellClick

        ' Clicking the header of column 5 opens dlgPIC, and clicking the header of column 7 opens
        ' dlgSMS. Other header clicks do nothing.
        If e.ColumnHeader Then
            Select Case e.Column
                Case 5
                    dlgPIC.ShowDialog(Me)

                Case 7
                    dlgSMS.ShowDialog(Me)
            End Select
        Else
            ' The quit button is visible only while approve/confirm mode is on. In that mode a
            ' left click on column 0 toggles the approval for that row, and a left click on column
            ' 1 toggles the second confirmation.
            If btnQuit_WH.Visible = True Then
                If e.Column = 0 AndAlso e.Button = System.Windows.Forms.MouseButtons.Left Then
                    ' A row rejected by checkUnableEditPLAN returns here, which also skips the
                    ' button-visibility update below.
                    If checkUnableEditPLAN(DECODE_Str(sprWH.Sheets(0).GetValue(e.Row, 3), 0), True) Then Exit Sub
                    ' When the setter returns False, the click is cancelled so the cell does not
                    ' change.
                    If Not setApproveConfirm(e.Row) Then
                        e.Cancel = True
                    End If
                End If

                If e.Column = 1 AndAlso e.Button = System.Windows.Forms.MouseButtons.Left Then
                    If Not setConfirm2(e.Row) Then
                        e.Cancel = True
                    End If
                End If
            End If

            ' In CONFIRM mode the modify and delete buttons depend on the row clicked. If column 2
            ' starts with "H", AUTHOR values 2, 3 and 4 get both buttons. For other rows those
            ' authors get modify only. All other AUTHOR values get neither. An empty column 2
            ' leaves the buttons as they were.
            If glbAppInfo.SYSMODE = E_SYSMODE.CONFIRM Then
                Dim str As String
                str = DECODE_Str(sprWH.Sheets(0).GetValue(e.Row, 2), 0)
                If Not String.IsNullOrEmpty(str) Then
                    If str(0) = "H" Then
                        Select Case glbAppInfo.AUTHOR
                            Case 2, 3
                                btnModify_WH.Visible = True
                                btnDelete_WH.Visible = True
                            Case 4
                                btnModify_WH.Visible = True
                                btnDelete_WH.Visible = True
                            Case Else
                                btnModify_WH.Visible = False
                                btnDelete_WH.Visible = False
                        End Select
                    Else
                        Select Case glbAppInfo.AUTHOR
                            Case 2, 3
                                btnModify_WH.Visible = True
                                btnDelete_WH.Visible = False
                            Case 4
                                btnModify_WH.Visible = True
                                btnDelete_WH.Visible = False
                            Case Else
                                btnDelete_WH.Visible = False
                                btnModify_WH.Visible = False
                        End Select
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' This behaves like the detail button, but it uses the double-clicked row instead of the
    ''' active row. It also does not bring the form back to the front afterwards.
    ''' </summary>
    Private Sub sprWH_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprWH.CellDoubleClick

        If e.ColumnHeader Then
            e.Cancel = True
        Else
            If e.Column = 0 Then
                e.Cancel = True
            Else
                glbWorkRepOpenMode = E_OPENMODE.NORMAL
                If btnApproveAll_WH.Visible = True Then
                    Select Case glbAppInfo.SYSMODE
                        Case E_SYSMODE.PLAN, E_SYSMODE.DEMO
                            glbWorkRepOpenMode = E_OPENMODE.APPROVE
                        Case Else
                            glbWorkRepOpenMode = E_OPENMODE.CONFIRM
                    End Select
                End If

                Dim ObjType As Object = sprWH.Sheets(0).Cells(e.Row, 9).Value

                If ObjType = "" OrElse
                    ObjType = "Trouble" OrElse
                    ObjType = "Postpone" OrElse
                    ObjType = "故障修理" OrElse
                    ObjType = "延伸作業" Then
                    '2015/02/26 Add
                    glbWorkReportType = 0
                Else
                    glbWorkReportType = 1
                End If

                frmWorkRep.ShowDialog(Me)

            End If
        End If

    End Sub

    Private Sub btnSort_WH_Click(sender As Object, e As EventArgs) Handles btnSort_WH.Click

        Dim Info() As FarPoint.Win.Spread.SortInfo
        Dim intI, intC As Integer

        ' dlgSort fills glbSort. Sorting happens only if the dialog leaves glbSort.Enable set.
        dlgSort.ShowDialog()

        If glbSort.Enable = True Then
            intC = 0
            ' Up to three conditions are read. Any condition whose Key is -1 is skipped, and the
            ' used ones are packed to the front in order. For example, keys (2, -1, 4) produce two
            ' SortInfo entries: column 2 first, then column 4.
            ReDim Info(2)

            For intI = 0 To 2
                If glbSort.Condition(intI).Key <> -1 Then
                    Info(intC) = New FarPoint.Win.Spread.SortInfo(glbSort.Condition(intI).Key, glbSort.Condition(intI).Asc)
                    intC += 1
                End If
            Next
            ' The array is shrunk to the number of conditions used before all rows are sorted.
            ReDim Preserve Info(intC - 1)

            sprWH.Sheets(0).SortRows(0, sprWH.Sheets(0).RowCount, Info)

        End If

    End Sub

    Private Sub btnPrint_WH_Click(sender As Object, _
                                ByVal e As EventArgs) _
            Handles btnPreview_WH.Click,
                    btnPrint_WH.Click

        ' One handler serves both buttons. Preview is chosen only when the sender is
        ' btnPreview_WH, and any other sender prints.
        Dim wBtn = CType(sender, Button)
        Dim dlg As New dlgReportViewer With {
            .p_targetReport = New arWorkHistory,
            .p_preview = wBtn.Equals(btnPreview_WH)
        }

        ' The viewer is modal, so it can be disposed as soon as ShowDialog returns.
        dlg.ShowDialog(Me)
        dlg.Dispose()

    End Sub

    Private Sub btnUpdate_ERH_Click(sender As Object, _
                                    ByVal e As EventArgs) _
            Handles btnUpdate_ERH.Click

        If sprERH.Sheets(0).RowCount = 0 Then Exit Sub

        ' Updating is refused while the picker's earliest allowed date is still later than now.
        ' The message asks the user to run it after the delivery date.
        If dtpUpdateon_ERH.MinDate > Now() Then
            glbMSG = setIfLangText(
                "Please carry out after delivery date.",
                "就航日以降に実行してください。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(
                    glbMSG, glbAppInfo.TITLE,
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation, -1)
            Exit Sub
        End If

        ' The SN2 link button appears during editing only when glbSN2Enable is set. Save and
        ' cancel both hide it again.
        If glbSN2Enable = True Then
            btnSN2Link.Visible = True
        End If

        ' Edit mode is switched on before cell editing starts, so the running-hour grid accepts
        ' input.
        setEditMode_ERH(True)
        sprERH.StartCellEditing(e, False)

    End Sub

    Private Sub btnDetail_ERH_Click(sender As Object, _
                                    ByVal e As EventArgs) _
            Handles btnDetail_ERH.Click

        If sprERH.Sheets(0).RowCount = 0 Then Exit Sub

        Dim frmDetail As New frmEquipDetail
        frmDetail.ShowDialog(Me)
        ' The detail form is released through subDispose after its modal session ends.
        subDispose(frmDetail)

    End Sub

    Private Sub btnSave_ERH_Click(sender As Object, _
                                    ByVal e As EventArgs) _
            Handles btnSave_ERH.Click

        ' The edits are saved before edit mode is left. The grid is then reloaded for the
        ' running-hour view selected by rbtnRunH2.
        saveEquipRunHour()

        setEditMode_ERH(False)
        sprERH.StopCellEditing()
        btnSN2Link.Visible = False

        setEquipRunHour(rbtnRunH2.Checked, False)

    End Sub

    Private Sub btnCancel_ERH_Click(sender As Object, _
                                    ByVal e As EventArgs) _
            Handles btnCancel_ERH.Click

        ' Cancel leaves edit mode without saving. Reloading the grid discards any unsaved cell
        ' values.
        setEditMode_ERH(False)
        sprERH.StopCellEditing()
        btnSN2Link.Visible = False

        setEquipRunHour(rbtnRunH2.Checked, False)

    End Sub

    ''' <summary>
    ''' Both radio buttons fire on a switch, one unchecking and one checking. Only the newly checked
    ''' one reloads, so each switch reloads once. Nothing happens while glbSkipEvnt is set.
    ''' </summary>
    Private Sub rbtnRunH_CheckedChanged(sender As Object, _
                                ByVal e As EventArgs) _
            Handles rbtnRunH1.CheckedChanged,
                    rbtnRunH2.CheckedChanged

        Dim rbtn As RadioButton

        rbtn = CType(sender, RadioButton)

        If glbSkipEvnt = False Then
            If rbtn.Checked = True Then
                setEquipRunHour(rbtnRunH2.Checked, False)
                setEditMode_ERH(False)
            End If
        End If

    End Sub

    Private Sub sprERH_EditModeOn(sender As Object, e As EventArgs) _
                        Handles sprERH.EditModeOn
        ' In permanent edit mode, the KeyPress filter is attached to the grid's editing control.
        ' prv_KeyEventMapping makes sure it is attached only once.
        If (Me.sprERH.EditModePermanent = True) AndAlso prv_KeyEventMapping = False Then
            Dim scoinitvalue As New KeyPressEventHandler(AddressOf Me.sprERH_KeyPress)
            AddHandler Me.sprERH.EditingControl.KeyPress, scoinitvalue
            prv_KeyEventMapping = True
        End If
    End Sub

    Private Sub sprERH_EditModeOff(sender As Object, e As EventArgs) Handles sprERH.EditModeOff
        ' A new delegate is enough for RemoveHandler here, because VB matches handlers by target
        ' and method. The flag is cleared so the next EditModeOn attaches the filter again.
        If Me.sprERH.EditModePermanent = True AndAlso prv_KeyEventMapping = True Then
            Dim scoinitvalue As New KeyPressEventHandler(AddressOf Me.sprERH_KeyPress)
            RemoveHandler Me.sprERH.EditingControl.KeyPress, scoinitvalue
            prv_KeyEventMapping = False
        End If
    End Sub

    ''' <summary>
    ''' This handles both the grid's own KeyPress and the editing control's KeyPress, which is wired
    ''' in EditModeOn. It acts only in permanent edit mode.
    ''' </summary>
    Private Sub sprERH_KeyPress(sender As Object, e As KeyPressEventArgs) Handles sprERH.KeyPress
        Dim ss As FarPoint.Win.Spread.SheetView = Me.sprERH.Sheets(0)
        If (Me.sprERH.EditModePermanent) Then
            Dim num As Integer = Asc(e.KeyChar)
            ' Digits 0 to 9, comma, Escape, space, Backspace and two other character codes pass
            ' through. Enter is swallowed and triggers cellRunHcal on the active column with mode
            ' 1. Every other key is replaced by character 0, so it is not typed.
            If (num < 48 OrElse num > 57) AndAlso num <> 44 AndAlso num <> 27 AndAlso num <> 32 AndAlso num <> 37 AndAlso num <> 39 AndAlso num <> 8 Then
                If num = 13 Then
                    e.Handled = True
                    Call Me.cellRunHcal(ss, ss.ActiveColumnIndex, 1)
                Else
                    e.KeyChar = ChrW(0)
                End If
            End If
        End If
    End Sub

    Private Sub sprERH_LeaveCell(sender As Object, e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles sprERH.LeaveCell
        Dim sp As FarPoint.Win.Spread.FpSpread = CType(sender, FarPoint.Win.Spread.FpSpread)
        ' When OPTION_FLAG4 is not "0" and the column 3 header cell can take focus, leaving for
        ' any other column makes column 3 unfocusable again.
        If (getOptionValue("OPTION_FLAG4") <> "0") AndAlso sp.Sheets(0).ColumnHeader.Cells(0, 3).CanFocus = True Then
            If e.NewColumn <> 3 Then
                sp.Sheets(0).Columns(3).CanFocus = False
            End If
        End If
        ' In permanent edit mode, the cell being left is recalculated with mode 0.
        If (Me.sprERH.EditModePermanent) Then Call Me.cellRunHcal(sp.Sheets(0), e.Column, 0)

        ' The status bar shows a 1-based row position, such as "5 / 20" for new row 4 of 20.
        ' Out-of-range targets leave it unchanged.
        If (e.NewRow >= 0) And (e.NewRow < sp.Sheets(0).RowCount) Then
            Me.stsDBSIZE.Text = (e.NewRow + 1).ToString & " / " & sp.Sheets(0).RowCount.ToString
            Me.StatusStrip1.Refresh()
        End If

    End Sub

    Private Sub sprERH_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprERH.CellClick

        ' This logic runs only while the update button is visible but disabled. A click on the
        ' column 3 header then toggles whether that column can be focused.
        If Me.btnUpdate_ERH.Visible = True Then
            If Me.btnUpdate_ERH.Enabled = False Then
                Dim ss As FarPoint.Win.Spread.SheetView = Me.sprERH.Sheets(0)

                If e.ColumnHeader = True AndAlso e.Column = 3 Then
                    If ss.Columns(3).CanFocus = False Then
                        ' When column 3 is unlocked, it becomes the active column. With
                        ' OPTION_FLAG10 set to "1", mdlLCA.getRunH also runs, using the rate
                        ' checkbox state.
                        ss.Columns(3).CanFocus = True
                        ss.ActiveColumnIndex = 3
                        If getOptionValue("OPTION_FLAG10") = "1" Then
                            Call mdlLCA.getRunH(Me.sprERH, chkRate.Checked)
                        End If
                    Else
                        ' When column 3 is locked again while it is active, focus moves to column
                        ' 6 if OPTION_FLAG4 is "2" and to column 5 otherwise.
                        ss.Columns(3).CanFocus = False
                        If ss.ActiveColumnIndex = 3 Then
                            If getOptionValue("OPTION_FLAG4") = "2" Then
                                ss.ActiveColumnIndex = 6
                            Else
                                ss.ActiveColumnIndex = 5
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub sprERH_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprERH.CellDoubleClick

        If e.ColumnHeader = True Then Exit Sub

        ' Double-clicking one of the first three columns opens the equipment detail, but only
        ' while the save button is hidden.
        If e.Column < 3 Then
            If Me.btnSave_ERH.Visible = False Then
                Dim frmDetail As New frmEquipDetail
                frmDetail.ShowDialog(Me)
                subDispose(frmDetail)
            End If
        End If

    End Sub

    Private Sub sprERH_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprERH.Change
        ' Every cell change is recalculated with mode 0, except while glbSkipEvnt suppresses
        ' events during loads.
        If Not glbSkipEvnt Then
            Call Me.cellRunHcal(Me.sprERH.Sheets(0), e.Column, 0)
        End If
    End Sub

    Private Sub dtpUpdateon_ERH_CloseUp(sender As Object, e As EventArgs) Handles dtpUpdateon_ERH.CloseUp
        If glbSkipEvnt = False Then

            ' The picked date is copied into the text box and then validated directly. Because
            ' Nothing is passed as the event argument, the validator must never use e.
            dtptUpdateon_ERH.Text = convDateStr(dtpUpdateon_ERH.Value)

            dtptUpdateon_ERH_Validating(sender, Nothing)
        End If
    End Sub

    Private Sub dtptUpdateon_ERH_Validating(sender As Object,
                                    e As System.ComponentModel.CancelEventArgs) _
                Handles dtptUpdateon_ERH.Validating

        If glbSkipEvnt = False Then

            ' The flag is raised for the whole validation, so setting the picker value and focus
            ' from code does not set off the handlers again. It is cleared at the end.
            glbSkipEvnt = True

            ' There are three checks on the typed date. An unrecognised date resets to now, a
            ' future date resets to now, and a date before the ship delivery date resets to that
            ' delivery date. Each failure shows a warning and returns focus to the text box.
            If IsDate(convStrDate(dtptUpdateon_ERH.Text)) = False Then

                glbMSG = setIfLangText(
                    "It is not possible to recognize it as a date." + vbCrLf +
                    "Please enter again.",
                    "日付として認識できません。" + vbCrLf +
                    "正しい日付を再度入力してください。")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)
                gclsMessageBox.Show(
                        glbMSG, _
                        glbAppInfo.TITLE, _
                        MessageBoxButtons.OK, _
                        MessageBoxIcon.Exclamation, _
                        -1)

                dtpUpdateon_ERH.Value = Now()
                dtptUpdateon_ERH.Text = convDateStr(dtpUpdateon_ERH.Value)
                dtptUpdateon_ERH.Focus()
            Else
                'Future Date Get Check - Start
                If convStrDate2(dtptUpdateon_ERH.Text) > Now() Then
                    glbMSG = setIfLangText(
                        "The date of the future can't be entered." + vbCrLf +
                        "Please enter again.",
                        "未来の日付は入力できません。" + vbCrLf +
                        "正しい日付を再度入力してください。")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    gclsMessageBox.Show(
                        glbMSG,
                        glbAppInfo.TITLE,
                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation, -1)

                    dtpUpdateon_ERH.Value = Now()
                    dtptUpdateon_ERH.Text = convDateStr(dtpUpdateon_ERH.Value)
                    dtptUpdateon_ERH.Focus()
                Else
                    If convStrDate2(dtptUpdateon_ERH.Text) < getShipDelivery() Then
                        glbMSG = setIfLangText("Please input a newer date than " + convDateStr(getShipDelivery()), convDateStr(getShipDelivery()) + "以後の日付を入力してください。")
                        log.WarnFormat("[MESSAGE] {0}", glbMSG)
                        gclsMessageBox.Show(
                            glbMSG,
                            glbAppInfo.TITLE,
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation, -1)

                        dtpUpdateon_ERH.Value = getShipDelivery()
                        dtptUpdateon_ERH.Text = convDateStr(dtpUpdateon_ERH.Value)
                        dtptUpdateon_ERH.Focus()
                    Else
                        ' A valid date is written back to the picker through convDate with mode 1.
                        dtpUpdateon_ERH.Value = convDate(CDate(dtptUpdateon_ERH.Text), 1)
                    End If
                End If

                'Future Date Get Check - End


            End If

            glbSkipEvnt = False

        End If

    End Sub

    Private Sub dtptUpdateon_ERH_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dtptUpdateon_ERH.KeyPress
        Dim num As Integer = Asc(e.KeyChar)
        ' Enter is the only key acted on here. It moves the cell cursor to row 0, column 3 of the
        ' running-hour grid and gives the grid focus. The key filter lets every other key through
        ' unchanged.
        If ((num <> 27) AndAlso (num <> 32) AndAlso (num <> 37) AndAlso (num <> 39) AndAlso (num <> 8) AndAlso (num <> 111)) AndAlso ((num < 48) OrElse (num > 57)) Then
            If num = 13 Then
                e.Handled = True
                Me.sprERH.Sheets(0).SetActiveCell(0, 3)
                Call Me.sprERH.[Select]()
            End If
        End If
    End Sub

    Private Sub btnPrint_ERH_Click(sender As Object, _
                                ByVal e As EventArgs) _
            Handles btnPrint_ERH.Click,
                btnPreview_ERH.Click
        Dim wBtn = CType(sender, Button)
        Dim dlg As New dlgReportViewer
        ' OPTION_FLAG4 set to "2" selects the arEquipRunH2 layout, and any other value selects
        ' arEquipRunH. The sender chooses between preview and print.
        If getOptionValue("OPTION_FLAG4") = CStr(2) Then
            dlg.p_targetReport = New arEquipRunH2
        Else
            dlg.p_targetReport = New arEquipRunH
        End If
        dlg.p_preview = wBtn.Equals(btnPreview_ERH)
        dlg.ShowDialog(Me)
        dlg.Dispose()
    End Sub

    Private Sub chkRate_CheckedChanged(sender As Object, e As EventArgs) Handles chkRate.CheckedChanged
        Dim ss As FarPoint.Win.Spread.SheetView = Me.sprERH.Sheets(0)
        ' Checking the rate box makes column 7 editable and focusable while column 6 becomes
        ' read-only. Unchecking does the reverse, so only one of the two columns takes input at a
        ' time.
        If chkRate.Checked Then
            CType(CType(ss.Columns(6).CellType, FarPoint.Win.Spread.CellType.GeneralCellType), FarPoint.Win.Spread.CellType.EditBaseCellType).ReadOnly = True
            ss.Columns(6).CanFocus = False
            CType(CType(ss.Columns(7).CellType, FarPoint.Win.Spread.CellType.GeneralCellType), FarPoint.Win.Spread.CellType.EditBaseCellType).ReadOnly = False
            ss.Columns(7).CanFocus = True
        Else
            CType(CType(ss.Columns(6).CellType, FarPoint.Win.Spread.CellType.GeneralCellType), FarPoint.Win.Spread.CellType.EditBaseCellType).ReadOnly = False
            ss.Columns(6).CanFocus = True
            CType(CType(ss.Columns(7).CellType, FarPoint.Win.Spread.CellType.GeneralCellType), FarPoint.Win.Spread.CellType.EditBaseCellType).ReadOnly = True
            ss.Columns(7).CanFocus = False
        End If

    End Sub

    Private Sub btnAcknowledged_Click(sender As Object,
                                e As System.EventArgs) _
            Handles btnAcknowledged.Click

        ' Acknowledged mode is entered only when the notice grid has rows. Quitting it reloads the
        ' notices.
        If sprNotice.Sheets(0).RowCount = 0 Then Exit Sub

        setAcknowlegedMode(True)

    End Sub

    Private Sub btnAcknowledgedQuit_Click(sender As Object,
                                e As System.EventArgs) _
            Handles btnAcknowledgedQuit.Click

        setAcknowlegedMode(False)
        setPreparationNotice()

    End Sub

    Private Sub btnPrint_Notice_Click(sender As Object, _
                                ByVal e As EventArgs) _
            Handles btnPrint_Notice.Click,
                    btnPreview_Notice.Click

        Dim wBtn = CType(sender, Button)
        Dim dlg As New dlgReportViewer With {
            .p_targetReport = New arPreparationNotice,
            .p_preview = wBtn.Equals(btnPreview_Notice)
        }

        dlg.ShowDialog(Me)
        dlg.Dispose()

    End Sub
    Private Sub sprNotice_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotice.CellClick

        ' Clicking the header of column 5 opens dlgPIC and clicking the header of column 7 opens
        ' dlgSMS, the same as in the history grid.
        If e.ColumnHeader Then
            Select Case e.Column
                Case 5
                    dlgPIC.ShowDialog(Me)
                Case 7
                    dlgSMS.ShowDialog(Me)
            End Select
        Else
            ' In acknowledged mode, a left click on column 0 toggles that row through
            ' setAcknowleged. The click is cancelled when the call returns False.
            If btnAcknowledgedQuit.Visible = True Then
                If e.Column = 0 AndAlso e.Button = System.Windows.Forms.MouseButtons.Left Then
                    If Not setAcknowleged(e.Row) Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub btnFilter_LTP_Click(sender As Object, _
                                ByVal e As EventArgs) _
            Handles btnFilter_WH.Click,
                    btnFilter_Notice.Click,
                    btnFilter_LTP.Click,
                    btnFilter_STP.Click

        ' One handler serves the filter buttons of four tabs. Unless the dialog is cancelled,
        ' glbPICFilter is cleared and the current tab is reloaded by index: 1 reloads long-term, 2
        ' short-term, 3 history and 5 notices. Other indices reload nothing.
        If dlgFilter.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then

            glbPICFilter.Enable = False
            glbPICFilter.StrWhere = ""

            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' Events stay suppressed during the reload so that grid changes made by code do not
            ' start recalculation.
            glbSkipEvnt = True

            Select Case tabMain.SelectedIndex
                Case 1
                    setLongTermPlan()
                Case 2
                    setShortTermPlan()
                    ' When the short-term plan is in its report mode, which is marked by the
                    ' visible quit button, the report is refreshed as well, with -1.
                    If btnQuit_STP.Visible = True Then
                        setShortTermReport(-1)
                    End If
                Case 3
                    setWorkHistory()
                Case 5
                    setPreparationNotice()
            End Select

            glbSkipEvnt = False
            Windows.Forms.Cursor.Current = Cursors.Default

        End If

    End Sub



    Private Sub btnCodeSerch_Click(sender As Object, e As EventArgs) Handles btnCodeSerch_Notice.Click, btnCodeSerch_WH.Click, btnCodeSerch_STP.Click, btnCodeSerch_LTP.Click
        ' The same code-search dialog is opened from the search buttons on all four tabs.
        dlgCodeSearch.ShowDialog(Me)
    End Sub

End Class
