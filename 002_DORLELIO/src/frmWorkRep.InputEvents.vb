' Handles edits on the work-report form, where most fields exist as mirrored copies on the RM, TR
' and PS variants of the report. Validating handlers copy the entered value into every copy.
' Numeric fields are capped and formatted, and date pickers are checked through chkDateInput. When
' OPTION_FLAG17 is 1, dates and hours are also written into row 0 of the sprCSP_TR2 sheet, and two
' confirmation levels are enforced. The shared glbSkipEvnt flag is raised around programmatic
' changes so these handlers do not re-enter themselves. The input button and Timer1 start and poll
' the external SPICS link.
Option Strict Off
Option Explicit On

Imports ActiveReports
Imports ActiveReports.Export.Pdf
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Chart
Imports FarPoint.Win.Spread.ChartSpace
Imports System.Data.SqlClient
Imports SYBDB = System.Data.SqlClient.SqlConnection
Imports COMT = System.Data.SqlClient.SqlCommand
Imports TRHMAN = DORLELIO.clsTRepTrHistoryManager
Imports TRHIST = DORLELIO.clsTRepTrHistory
Imports FORMSN = DORLELIO.frmWorkRep_SetName
Imports COMMON = DORLELIO.mdlCommon
Imports DB = DORLELIO.mdlDB
Imports System.Data.Odbc
Imports DORLELIO.clsImportXLS
Imports DORLELIO.clsImportJSON
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports DORLELIO.clsImportCSV
Imports DORLELIO.Common
Imports DORLELIO.mdlWorkRep
Imports DORLELIO.mdlCommonTable
Imports DORLELIO.clsC1XLBook

Partial Public Class frmWorkRep
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the 1st-level confirmation on all three report variants at once, or refuses it. The
    ''' sender's new Checked value is the requested state, and each branch below may override it.
    ''' Example: OPTION_FLAG17 is 1, the report type is "T", the 2nd level is already checked, and
    ''' the user unticks the 1st level. The message is shown, the state is forced back to True, and
    ''' all three boxes end up ticked again.
    ''' </summary>
    Private Sub chkConfirmedBy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConfirmedBy_RM.CheckedChanged, chkConfirmedBy_TR.CheckedChanged, chkConfirmedBy_PS.CheckedChanged
        Dim ao_chk_checkconfirmedby As Boolean = CType(sender, Windows.Forms.CheckBox).Checked
        Dim chk_checkconfirmed2by As Boolean = False
        ' The early exit comes after the sender cast, so the cast runs even when the handler is
        ' suppressed.
        If glbSkipEvnt = True Then Exit Sub
        ' With OPTION_FLAG17 at 1, the 2nd-level state is read from the checkbox that matches
        ' reportType. Any other report type leaves it False.
        If getOptionValue("OPTION_FLAG17") = 1 Then
            Select Case reportType
                Case "R", "FR"
                    chk_checkconfirmed2by = chkConfirmed2By_RM.Checked
                Case "T", "FT"
                    chk_checkconfirmed2by = chkConfirmed2By_TR.Checked
                Case "P"
                    chk_checkconfirmed2by = chkConfirmed2By_PS.Checked
            End Select
        End If
        ' A 1st-level confirmation cannot be withdrawn while the 2nd level stands. This also
        ' blocks re-ticking, because the state is forced to True in either case.
        If getOptionValue("OPTION_FLAG17") = 1 And chk_checkconfirmed2by Then
            glbMSG = setIfLangText("This report has been already confirmed(2nd) ." & vbCrLf & "Please cancel confirmation from confirmation (2nd)", "この作業レポートは既に確認(2nd)が済みです。" & vbCrLf & "確認取り消しは確認(2nd)から実施ください。")
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, -1)
            log.WarnFormat("[UI] Click OK")
            ao_chk_checkconfirmedby = True
        Else
            ' Once exportedHqsReport is set, the confirmation stays on regardless of what the user
            ' clicked.
            If exportedHqsReport Then
                glbMSG = setIfLangText("The exported report cannot be corrected.", "データ送信済みのみの作業レポートは編集できません。")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)
                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, -1)
                log.WarnFormat("[UI] Click No")
                ao_chk_checkconfirmedby = True
            Else
                If ao_chk_checkconfirmedby Then
                    If getOptionValue("OPTION_FLAG17") = 1 Then
                        ' For "T" and "FT" reports, confirming requires text in column 6 of row 0
                        ' of sprCSP_TR2. That cell is treated as the company comment.
                        If (reportType = "T" Or reportType = "FT") And sprCSP_TR2.Sheets(0).Cells(0, 6).Text = "" Then
                            glbMSG = setIfLangText("Cannot be confirmed without company comment.", "会社コメントなしでは確認できません。")
                            log.WarnFormat("[MESSAGE] {0}", glbMSG)
                            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, -1)
                            ao_chk_checkconfirmedby = False
                        Else
                            ' The current user is recorded as confirmer on every variant, so
                            ' switching variants shows the same name.
                            txtlConfirmedBy_RM.Text = glbAppInfo.USER
                            txtlConfirmedBy_TR.Text = glbAppInfo.USER
                            txtlConfirmedBy_PS.Text = glbAppInfo.USER
                        End If
                    Else
                        txtlConfirmedBy_RM.Text = glbAppInfo.USER
                        txtlConfirmedBy_TR.Text = glbAppInfo.USER
                        txtlConfirmedBy_PS.Text = glbAppInfo.USER
                    End If
                Else
                    ' Unticking asks first. Only an explicit Yes clears the confirmer names, and
                    ' any other answer restores the tick.
                    glbMSG = setIfLangText("This report has been already confirmed." & vbCrLf & "Are you sure to cancel this confirmation?", "この作業レポートは既に確認済みです。" & vbCrLf & "確認を取り消しますか？")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    Select Case gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Question, -1)
                        Case Windows.Forms.DialogResult.Yes
                            log.WarnFormat("[UI] Click Yes")
                            txtlConfirmedBy_RM.Text = ""
                            txtlConfirmedBy_TR.Text = ""
                            txtlConfirmedBy_PS.Text = ""
                        Case Else
                            log.WarnFormat("[UI] Click No")
                            ao_chk_checkconfirmedby = True
                    End Select
                End If
            End If
        End If
        ' Setting Checked on the other two boxes raises CheckedChanged again. The flag makes those
        ' nested calls exit at once, and it is lowered only after all three boxes agree.
        glbSkipEvnt = True
        chkConfirmedBy_RM.Checked = ao_chk_checkconfirmedby
        chkConfirmedBy_TR.Checked = ao_chk_checkconfirmedby
        chkConfirmedBy_PS.Checked = ao_chk_checkconfirmedby
        glbSkipEvnt = False
    End Sub

    ''' <summary>
    ''' Mirror of the 1st-level handler for the 2nd-level confirmation, with the dependency
    ''' reversed: the 2nd level needs the 1st. With OPTION_FLAG17 at 1 and a report type outside R,
    ''' FR, T, FT and P, the 1st-level value stays False, so every attempt is refused.
    ''' </summary>
    Private Sub chkConfirmed2By_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConfirmed2By_RM.CheckedChanged, chkConfirmed2By_TR.CheckedChanged, chkConfirmed2By_PS.CheckedChanged
        Dim ao_chk_checkconfirmed2by As Boolean = CType(sender, Windows.Forms.CheckBox).Checked
        Dim chk_checkconfirmedby As Boolean = False
        If glbSkipEvnt = True Then Exit Sub
        If getOptionValue("OPTION_FLAG17") = 1 Then
            Select Case reportType
                Case "R", "FR"
                    chk_checkconfirmedby = chkConfirmedBy_RM.Checked
                Case "T", "FT"
                    chk_checkconfirmedby = chkConfirmedBy_TR.Checked
                Case "P"
                    chk_checkconfirmedby = chkConfirmedBy_PS.Checked
            End Select
        End If
        ' A refused request is forced to False here, the opposite of the 1st-level handler, which
        ' forces True.
        If getOptionValue("OPTION_FLAG17") = 1 And Not chk_checkconfirmedby Then
            glbMSG = setIfLangText("Nothing is confirmed(1st) in this report." & vbCrLf & "Please perform confirmation (1st) first.", "この作業レポートは確認(1st)されていません" & vbCrLf & "先に確認(1st)を実施ください")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, -1)
            log.WarnFormat("[UI] Click OK")
            ao_chk_checkconfirmed2by = False
        Else
            If exportedHqsReport Then
                glbMSG = setIfLangText("The exported report cannot be corrected.", "データ送信済みのみの作業レポートは編集できません。")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)
                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, -1)
                log.WarnFormat("[UI] Click No")
                ao_chk_checkconfirmed2by = True
            Else
                If ao_chk_checkconfirmed2by Then
                    ' The company-comment requirement for "T" and "FT" reports applies here
                    ' whatever OPTION_FLAG17 is.
                    If (reportType = "T" Or reportType = "FT") And sprCSP_TR2.Sheets(0).Cells(0, 6).Text = "" Then
                        glbMSG = setIfLangText("Cannot be confirmed(2nd) without company comment.", "会社コメントなしでは確認(2nd)できません。")
                        log.WarnFormat("[MESSAGE] {0}", glbMSG)
                        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, -1)
                        ao_chk_checkconfirmed2by = False
                    Else
                        txtlConfirmed2By_RM.Text = glbAppInfo.USER
                        txtlConfirmed2By_TR.Text = glbAppInfo.USER
                        txtlConfirmed2By_PS.Text = glbAppInfo.USER
                    End If
                Else
                    ' Cancelling the 2nd level clears only the 2nd-level confirmer names. The
                    ' 1st-level boxes and names are untouched.
                    glbMSG = setIfLangText("This report has been already confirmed." & vbCrLf & "Are you sure to cancel this confirmation?", "この作業レポートは既に確認済みです。" & vbCrLf & "確認を取り消しますか？")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    Select Case gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Question, -1)
                        Case Windows.Forms.DialogResult.Yes
                            log.WarnFormat("[UI] Click Yes")
                            txtlConfirmed2By_RM.Text = ""
                            txtlConfirmed2By_TR.Text = ""
                            txtlConfirmed2By_PS.Text = ""
                        Case Else
                            log.WarnFormat("[UI] Click No")
                            ao_chk_checkconfirmed2by = True
                    End Select
                End If
            End If
        End If
        ' Same re-entry guard as the 1st-level handler, covering the three 2nd-level boxes.
        glbSkipEvnt = True
        chkConfirmed2By_RM.Checked = ao_chk_checkconfirmed2by
        chkConfirmed2By_TR.Checked = ao_chk_checkconfirmed2by
        chkConfirmed2By_PS.Checked = ao_chk_checkconfirmed2by
        glbSkipEvnt = False
    End Sub

    ''' <summary>
    ''' Kind 1 of chkDateInput covers the reported date. On CloseUp its result is ignored, while the
    ''' Validating handlers below use it to keep focus on a bad date.
    ''' </summary>
    Private Sub dtpReportedDate_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpReportedDate_RM.CloseUp, dtpReportedDate_TR.CloseUp, dtpReportedDate_PS.CloseUp
        If glbSkipEvnt = True Then Exit Sub

        Call chkDateInput(1, sender)
        ' The date is copied into column 0 of row 0 of sprCSP_TR2 only when OPTION_FLAG17 is 1 and
        ' trhManager already holds a history list.
        If getOptionValue("OPTION_FLAG17") = 1 Then
            If Not IsNothing(trhManager.GetHistories()) Then
                sprCSP_TR2.Sheets(0).Cells(0, 0).Text = dtptReportedDate_TR.Text
            End If
        End If
    End Sub

    Private Sub dtpReportedDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpReportedDate_RM.Validating, dtpReportedDate_TR.Validating, dtpReportedDate_PS.Validating
        If glbSkipEvnt = True Then Exit Sub

        ' Setting e.Cancel keeps focus on the control until chkDateInput accepts the date. The
        ' copy into the sheet still runs afterwards.
        If chkDateInput(1, sender) = False Then e.Cancel = True
        If getOptionValue("OPTION_FLAG17") = 1 Then
            If Not IsNothing(trhManager.GetHistories()) Then
                sprCSP_TR2.Sheets(0).Cells(0, 0).Text = dtptReportedDate_TR.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validation for the typed masked-text version of the reported date. It uses the same date
    ''' kind and target cell as the picker handlers, but the sheet is fed from the RM masked box.
    ''' </summary>
    Private Sub dtptReportedDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtptReportedDate_RM.Validating, dtptReportedDate_TR.Validating, dtptReportedDate_PS.Validating
        Dim l_obj_maskedtextbox As Windows.Forms.MaskedTextBox = CType(sender, Windows.Forms.MaskedTextBox)
        If glbSkipEvnt = True Then Exit Sub

        If chkDateInput(1, sender) = False Then e.Cancel = True
        If getOptionValue("OPTION_FLAG17") = 1 Then
            If Not IsNothing(trhManager.GetHistories()) Then
                sprCSP_TR2.Sheets(0).Cells(0, 0).Text = dtptReportedDate_RM.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting the whole text on click means the next keystrokes replace the entire date instead
    ''' of being inserted into the mask.
    ''' </summary>
    Private Sub dtpt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtptReportedDate_RM.Click, dtptWorkDate_RM.Click, dtptWorkDate_TR.Click, dtptReportedDate_TR.Click, dtptNextDueDate_TR.Click, dtptPostDate_PS.Click, dtptReportedDate_PS.Click
        Dim lo_obj_maskedtextbox As Windows.Forms.MaskedTextBox = CType(sender, Windows.Forms.MaskedTextBox)
        lo_obj_maskedtextbox.SelectionStart = 0
        lo_obj_maskedtextbox.SelectionLength = lo_obj_maskedtextbox.Text.Length
    End Sub

    ''' <summary>
    ''' Kind 2 of chkDateInput covers the work date. Changing it can refresh the total running hours
    ''' from the SN2 link.
    ''' </summary>
    Private Sub dtpWorkDate_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpWorkDate_RM.CloseUp, dtpWorkDate_TR.CloseUp
        If glbSkipEvnt = True Then Exit Sub

        Call chkDateInput(2, sender)
        ' LoadLinkDataFromSN2 is always given the RM picker's value with glbUtcOffset, whichever
        ' variant raised the event. GetRunHoursFromSN2 is called only when the load returns 0.
        If glbSN2Enable Then
            Dim retcode As Long
            Me.Cursor = Cursors.WaitCursor
            retcode = LoadLinkDataFromSN2(New DateTimeOffset(dtpWorkDate_RM.Value, glbUtcOffset))
            If retcode = 0 Then
                Dim totalH As Long = GetRunHoursFromSN2(orgEquipCode)
                ' A negative run-hours result leaves the field unchanged. Otherwise it is grouped
                ' with no decimals, e.g. 12345 becomes "12,345" with a comma group separator.
                If 0 <= totalH Then
                    txtTotalRunH_RM.Text = String.Format("{0:#,##0}", totalH)
                End If
            End If
            Me.Cursor = Cursors.Default
        End If

        ' The work date goes to column 1 of row 0 of sprCSP_TR2 under the same flag and history
        ' conditions as the reported date.
        If getOptionValue("OPTION_FLAG17") = 1 Then
            If Not IsNothing(trhManager.GetHistories()) Then
                sprCSP_TR2.Sheets(0).Cells(0, 1).Text = dtptWorkDate_RM.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the CloseUp handler, picker validation does not refresh the SN2 run hours. Only
    ''' CloseUp and the masked-text validation do.
    ''' </summary>
    Private Sub dtpWorkDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpWorkDate_RM.Validating, dtpWorkDate_TR.Validating
        If glbSkipEvnt = True Then Exit Sub

        If chkDateInput(2, sender) = False Then e.Cancel = True

        If getOptionValue("OPTION_FLAG17") = 1 Then
            If Not IsNothing(trhManager.GetHistories()) Then
                sprCSP_TR2.Sheets(0).Cells(0, 1).Text = dtptWorkDate_RM.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Typed work-date validation does three things. It cancels the focus change on a bad date,
    ''' reloads SN2 run hours for the RM picker's date, and copies the date into the sheet.
    ''' </summary>
    Private Sub dtptWorkDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtptWorkDate_RM.Validating, dtptWorkDate_TR.Validating
        Dim l_obj_maskedtextbox As Windows.Forms.MaskedTextBox = CType(sender, Windows.Forms.MaskedTextBox)
        If glbSkipEvnt = True Then Exit Sub

        If chkDateInput(2, sender) = False Then e.Cancel = True

        If glbSN2Enable Then
            Dim retcode As Long
            Me.Cursor = Cursors.WaitCursor
            retcode = LoadLinkDataFromSN2(New DateTimeOffset(dtpWorkDate_RM.Value, glbUtcOffset))
            If retcode = 0 Then
                Dim totalH As Long = GetRunHoursFromSN2(orgEquipCode)
                If 0 <= totalH Then
                    txtTotalRunH_RM.Text = String.Format("{0:#,##0}", totalH)
                End If
            End If
            Me.Cursor = Cursors.Default
        End If

        If getOptionValue("OPTION_FLAG17") = 1 Then
            If Not IsNothing(trhManager.GetHistories()) Then
                sprCSP_TR2.Sheets(0).Cells(0, 1).Text = dtptWorkDate_RM.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Kind 3 of chkDateInput covers the next due date. Its sheet column 5 is updated whenever
    ''' OPTION_FLAG17 is 1, with no check for a history list.
    ''' </summary>
    Private Sub dtpNextDueDate_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpNextDueDate_TR.CloseUp
        If glbSkipEvnt = True Then Exit Sub

        Call chkDateInput(3, sender)
        If getOptionValue("OPTION_FLAG17") = 1 Then
            sprCSP_TR2.Sheets(0).Cells(0, 5).Text = dtptNextDueDate_TR.Text
        End If
    End Sub

    ''' <summary>
    ''' Validation is skipped while the picker is disabled. The chkDateInput result is discarded
    ''' here, so a bad date never blocks focus from this picker.
    ''' </summary>
    Private Sub dtpNextDueDate_Validating(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpNextDueDate_TR.Validating
        If glbSkipEvnt = True Then Exit Sub
        If dtpNextDueDate_TR.Enabled = False Then
            Exit Sub
        Else
            Call chkDateInput(3, sender)
            If getOptionValue("OPTION_FLAG17") = 1 Then
                sprCSP_TR2.Sheets(0).Cells(0, 5).Text = dtptNextDueDate_TR.Text
            End If
        End If
    End Sub

    Private Sub dtptNextDueDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtptNextDueDate_TR.Validating
        If glbSkipEvnt = True Then Exit Sub
        ' A read-only masked box is not validated, so its text cannot block leaving the field.
        If dtptNextDueDate_TR.ReadOnly = True Then
            Exit Sub
        Else
            If chkDateInput(3, sender) = False Then e.Cancel = True
            If getOptionValue("OPTION_FLAG17") = 1 Then sprCSP_TR2.Sheets(0).Cells(0, 5).Text = dtptNextDueDate_TR.Text
        End If
    End Sub

    ''' <summary>
    ''' Kind 4 of chkDateInput covers the post date, which exists only on the PS variant and is not
    ''' copied to any sheet.
    ''' </summary>
    Private Sub dtpPostDate_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpPostDate_PS.CloseUp
        If glbSkipEvnt = True Then Exit Sub
        Call chkDateInput(4, sender)
    End Sub

    Private Sub dtpPostDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpPostDate_PS.Validating
        If glbSkipEvnt = True Then Exit Sub
        If chkDateInput(4, sender) = False Then e.Cancel = True
    End Sub

    Private Sub dtptPostDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtptPostDate_PS.Validating
        If glbSkipEvnt = True Then Exit Sub
        If chkDateInput(4, sender) = False Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Digits (codes 48 to 57) and Enter always pass, as do the listed extra codes. Any other
    ''' character is replaced by the null character so the box ignores it.
    ''' </summary>
    Private Sub dtpt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtptReportedDate_RM.KeyPress, dtptWorkDate_RM.KeyPress, dtptWorkDate_TR.KeyPress, dtptReportedDate_TR.KeyPress, dtptNextDueDate_TR.KeyPress, dtptPostDate_PS.KeyPress, dtptReportedDate_PS.KeyPress
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 13
            Case 44, 27, 32, 37, 39, 8, 46
            Case Else
                e.KeyChar = ChrW(0)
        End Select
        ' Enter is consumed and turned into a Tab, so it moves to the next control instead of
        ' reaching the box.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' The item text is mirrored into four boxes, including the RM2 and TR3 copies, whichever of
    ''' the two handled boxes was edited.
    ''' </summary>
    Private Sub txtlItem_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtlItem_RM.Validating, txtlItem_TR.Validating
        Dim lstr As String = CType(sender, Windows.Forms.TextBox).Text
        txtlItem_RM.Text = lstr
        txtlItem_RM2.Text = lstr
        txtlItem_TR.Text = lstr
        txtlItem_TR3.Text = lstr
    End Sub

    Private Sub txtFileNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFileNo_RM.Validating, txtFileNo_TR.Validating, txtFileNo_PS.Validating
        Dim lstr As String = CType(sender, Windows.Forms.TextBox).Text
        txtFileNo_RM.Text = lstr
        txtFileNo_TR.Text = lstr
        txtFileNo_PS.Text = lstr
    End Sub

    Private Sub txtVoyNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVoyNo_RM.Validating, txtVoyNo_TR.Validating, txtVoyNo_PS.Validating
        Dim lstr As String = CType(sender, Windows.Forms.TextBox).Text
        txtVoyNo_RM.Text = lstr
        txtVoyNo_TR.Text = lstr
        txtVoyNo_PS.Text = lstr
    End Sub

    Private Sub txtTotalRunH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTotalRunH_RM.KeyPress, txtTotalRunH_TR.KeyPress, txtTotalRunH_PS.KeyPress
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 13
            Case 44, 27, 32, 37, 39, 8
            Case Else
                e.KeyChar = ChrW(0)
        End Select
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtTotalRunH_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtTotalRunH_RM.Validating, txtTotalRunH_TR.Validating, txtTotalRunH_PS.Validating
        ' NULLToZERO turns the entered text into a number. The value is capped at 999999 and
        ' formatted once, then copied, e.g. 1234567 is shown as "999,999" in all three boxes.
        Dim lstr As Double = NULLToZERO(CType(sender, Windows.Forms.TextBox).Text)
        If lstr > 999999 Then lstr = 999999
        txtTotalRunH_RM.Text = String.Format("{0:#,##0}", lstr)
        txtTotalRunH_TR.Text = txtTotalRunH_RM.Text
        txtTotalRunH_PS.Text = txtTotalRunH_RM.Text
    End Sub

    Private Sub txtPlace_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPlace_RM.Validating, txtPlace_TR.Validating
        Dim lstr As String = CType(sender, Windows.Forms.TextBox).Text
        txtPlace_RM.Text = lstr
        txtPlace_TR.Text = lstr
    End Sub

    Private Sub txtMachineryName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMachineryName_RM.Validating, txtMachineryName_TR.Validating
        Dim lstr As String = CType(sender, Windows.Forms.TextBox).Text
        txtMachineryName_RM.Text = lstr
        txtMachineryName_TR.Text = lstr
    End Sub

    Private Sub txtOutLine_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtOutLine_RM.Validating, txtOutLine_TR.Validating
        Dim lstr As String = CType(sender, Windows.Forms.TextBox).Text
        txtOutLine_RM.Text = lstr
        txtOutLine_TR.Text = lstr
    End Sub

    Private Sub txtShipsComment_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtShipsComment_RM.Validating, txtShipsComment_TR.Validating, txtShipsComment_PS.Validating
        Dim lstr As String = CType(sender, Windows.Forms.TextBox).Text
        txtShipsComment_RM.Text = lstr
        txtShipsComment_TR.Text = lstr
        txtShipsComment_PS.Text = lstr
    End Sub

    Private Sub txtCompanyComment_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCompanyComment_RM.Validating, txtCompanyComment_TR.Validating, txtCompanyComment_PS.Validating
        Dim lstr As String = CType(sender, Windows.Forms.TextBox).Text
        txtCompanyComment_RM.Text = lstr
        txtCompanyComment_TR.Text = lstr
        txtCompanyComment_PS.Text = lstr
    End Sub

    ''' <summary>
    ''' Hour fields accept the same digit and Enter set as the date boxes, plus their own extra
    ''' codes. Several of these boxes are also listed in txt_KeyPress, so both handlers run for
    ''' them.
    ''' </summary>
    Private Sub txtHandWorkingH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHandWorkingH_RM.KeyPress, txtStopH_TR.KeyPress, txtCargoWorkDelayH_TR.KeyPress, txtDeleyH_TR.KeyPress, txtSpeedReductionH_TR.KeyPress, txtHandWorkingH_TR.KeyPress, txtHandWorkingH_TR2.KeyPress
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 13
            Case 44, 110
            Case 27, 32, 37, 39, 8
            Case Else
                e.KeyChar = ChrW(0)
        End Select
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Values above 9999 are capped and any fraction is rounded away by the format, e.g. 12.6
    ''' becomes "13". Hand-working hours are mirrored across variants, while the other hour fields
    ''' are only reformatted in place.
    ''' </summary>
    Private Sub txtH_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHandWorkingH_RM.Validating, txtStopH_TR.Validating, txtCargoWorkDelayH_TR.Validating, txtDeleyH_TR.Validating, txtSpeedReductionH_TR.Validating, txtHandWorkingH_TR.Validating, txtHandWorkingH_TR2.Validating
        Dim l_obj_textbox As Windows.Forms.TextBox = CType(sender, Windows.Forms.TextBox)
        Dim lstr As Double = NULLToZERO(l_obj_textbox.Text)
        If lstr > 9999 Then lstr = 9999
        If l_obj_textbox.Equals(txtHandWorkingH_RM) Or l_obj_textbox.Equals(txtHandWorkingH_TR) Or l_obj_textbox.Equals(txtHandWorkingH_TR2) Then
            txtHandWorkingH_RM.Text = String.Format("{0:#,##0}", lstr)
            txtHandWorkingH_TR.Text = txtHandWorkingH_RM.Text
            ' The TR2 copy of hand-working hours is kept in step only when OPTION_FLAG17 is 1.
            If getOptionValue("OPTION_FLAG17") = 1 Then
                txtHandWorkingH_TR2.Text = txtHandWorkingH_RM.Text
            End If
        Else
            l_obj_textbox.Text = String.Format("{0:#,##0}", lstr)
        End If
    End Sub

    Private Sub txtHandWorkingM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHandWorkingM_RM.KeyPress, txtHandWorkingM_TR.KeyPress, txtHandWorkingM_TR2.KeyPress
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 13
            Case 27, 32, 37, 39, 8
            Case Else
                e.KeyChar = ChrW(0)
        End Select
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' The minutes value is written with format "0", so it is shown as a whole number. The RM and
    ''' TR copies always match, and the TR2 copy is updated only when OPTION_FLAG17 is 1.
    ''' </summary>
    Private Sub txtHandWorkingM_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHandWorkingM_RM.Validating, txtHandWorkingM_TR.Validating, txtHandWorkingM_TR2.Validating
        Dim lstr As Double = NULLToZERO(CType(sender, Windows.Forms.TextBox).Text)
        If CInt(lstr) > 9999.9 Then lstr = 99

        txtHandWorkingM_RM.Text = String.Format("{0:0}", lstr)
        txtHandWorkingM_TR.Text = txtHandWorkingM_RM.Text

        If getOptionValue("OPTION_FLAG17") = 1 Then
            txtHandWorkingM_TR2.Text = txtHandWorkingM_RM.Text
        End If
    End Sub

    ''' <summary>
    ''' Gives free-text and numeric boxes the same Enter-moves-to-next-field behaviour without
    ''' filtering any other characters.
    ''' </summary>
    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPlace_RM.KeyPress, txtVoyNo_RM.KeyPress, txtFileNo_RM.KeyPress, txtTroublePoint_RM.KeyPress, txtTroubleParts_RM.KeyPress, txtMachineryName_RM.KeyPress, txtShipsComment_RM.KeyPress, txtOutLine_RM.KeyPress, txtHandWorkingH_RM.KeyPress, txtHandWorkingM_RM.KeyPress, txtOutLine_TR.KeyPress, txtMachineryName_TR.KeyPress, txtPlace_TR.KeyPress, txtVoyNo_TR.KeyPress, txtFileNo_TR.KeyPress, txtReason_TR.KeyPress, txtCountermeasuresDisposal_TR.KeyPress, txtPresumedCause_TR.KeyPress, txtCompanyComment_TR.KeyPress, txtHandWorkingM_TR.KeyPress, txtHandWorkingH_TR.KeyPress, txtShipsComment_TR.KeyPress, txtShipsComment_PS.KeyPress, txtVoyNo_PS.KeyPress, txtFileNo_PS.KeyPress, txtlItem_RM.KeyPress, txtlItem_TR.KeyPress, txtHandWorkingM_TR2.KeyPress, txtHandWorkingH_TR2.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Prepares settings for the external SPICS input program and starts it. If it is already
    ''' running for the same Windows user, a second copy is not started.
    ''' </summary>
    Private Sub btnInpCsmP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInpCsmP_RM.Click, btnInpCsmP_TR.Click
        Dim m_general_exe As String = ""
        Dim m_general_config As String = ""
        ' Both paths are passed in empty and read afterwards, so this check supplies them. A False
        ' result ends the click before anything is written or launched.
        If Not chkSPICSFile(m_general_exe, m_general_config, True) Then Exit Sub

        ' The values handed over include a flag for INIT_DEPT 0 ("D", otherwise "E"), the work
        ' date via DECODE_Date format 6, and whether sprCSP_RM has no rows. They also include the
        ' id found by getCSMDId and whether that id is empty.
        Dim m_general_appli As String = IIf(glbAppInfo.INIT_DEPT = 0, "D", "E")
        Dim m_general_workdate As String = DECODE_Date(dtpWorkDate_RM.Value, 6)
        Dim m_general_empty_currentrh As Boolean = IIf(sprCSP_RM.Sheets(0).RowCount = 0, True, False)
        Dim m_general_codename As String = getCSMDId(m_general_config, orgEquipCode, orgItemCode)
        Dim m_general_empty_codename As Boolean = IIf(m_general_codename = "", True, False)

        ' These settings are written before the launch below, so they are in place when the
        ' program starts.
        Call setIniForSPICS(1, _
                            glbAppInfo.PASS, _
                            m_general_appli, _
                            m_general_workdate, _
                            glbAppOpt.strDATE_FMT, _
                            orgEquipCode, _
                            orgItemCode, _
                            txtlItem_RM.Text, _
                            m_general_empty_currentrh, _
                            m_general_empty_codename, _
                            m_general_codename)

        ' The duplicate-process check runs only when the program path contains SPICSC.exe. It
        ' queries WMI on the local machine ("." host) for processes with that name.
        If m_general_exe.IndexOf("SPICSC.exe") > 0 Then
            Dim strHostName As String = "."
            Dim oScope As New System.Management.ManagementScope("\\" + _
                              strHostName + "\root\cimv2")

            oScope.Connect()
            Dim oQuery As New System.Management.ObjectQuery( _
             "SELECT * FROM Win32_Process WHERE name='SPICSC.exe'")

            Dim oSearcher As New System.Management.ManagementObjectSearcher(oScope, oQuery)
            Dim oCollection As System.Management.ManagementObjectCollection = oSearcher.Get()
            Dim varArgoment(0) As Object
            Try
                For Each obj As System.Management.ManagementObject In oCollection
                    Try
                        ' GetOwner fills the argument array with the process owner's name. A match
                        ' with the current user ends the click without starting a second copy.
                        obj.InvokeMethod("GetOwner", varArgoment)

                        If CStr(varArgoment(0)) = Environment.UserName Then
                            Exit Sub
                        End If
                    Finally
                        ' Each process object and the collection and searcher are disposed in
                        ' Finally blocks. The early Exit Sub therefore still releases them.
                        obj.Dispose()
                    End Try
                Next
            Finally
                oCollection.Dispose()
                oSearcher.Dispose()
            End Try
        End If

        ' The program starts minimized with focus, and the call returns without waiting for it to
        ' finish.
        Call Shell(m_general_exe, AppWinStyle.MinimizedFocus, False, -1)
    End Sub

    ''' <summary>
    ''' The timer polls only while the SPICS link is on. It stops itself the first time set_CsmdDisp
    ''' returns False, and nothing in this handler turns it back on.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If glbAppInfo.SPICS_LINK AndAlso Not set_CsmdDisp() Then
            Timer1.Enabled = False
        End If

    End Sub

End Class
