' Keeps the filter dialog's group checkboxes in step with the inputs they enable, and fills each
' tab's lists and default date ranges. When an input is typed in or picked, its handler ticks that
' group's checkbox; for text and combo groups it then unticks it again if every input of the group
' is blank. Handlers use tabFilter.SelectedIndex to choose the controls, with tab 0 driving the
' _PLN controls and tab 1 the _WH controls. Most checkbox, option and date handlers exit at once
' while glbSkipEvnt is True, so code that sets controls itself can raise that flag to stop the
' auto-ticking. InitPlanFlt and InitWorkHFlt fill the combos through the shared set*List helpers
' and set up the date pickers for the two tabs.
Option Strict Off
Option Explicit On

Imports log4net

Partial Public Class dlgFilter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Logger keyed to the declaring type; in this file it only writes the BEGIN/END trace lines of
    ''' the two Initialize methods.
    ''' </summary>
    Private Shared ReadOnly log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

#Region "Object Event"

    ''' <summary>
    ''' Runs for both tabs' equipment combos, on selection and on typed text, and refills the item
    ''' list for the chosen equipment before applying the group-checkbox rule.
    ''' </summary>
    Private Sub cmbEquip_Changed(sender As Object, e As EventArgs) Handles cmbEquip_WH.SelectedIndexChanged, cmbEquip_WH.TextUpdate, cmbEquip_PLN.SelectedIndexChanged, _
                                                                           cmbEquip_PLN.TextUpdate
        Dim sEquip As String

        With CType(sender, ComboBox)
            ' The text goes through DECODE_Str with 0 and is trimmed; sEquip is what setITEMList
            ' receives below.
            sEquip = Trim(DECODE_Str(.Text, 0))
            ' The length test is on the raw trimmed combo text. When it is longer than
            ' glbEquipLen, the first glbEquipLen characters of sEquip go to GetOrgEquipCode
            ' together with sEquip itself, and setITEMList uses whatever sEquip holds after that
            ' call.
            If Trim(.Text).Length > glbEquipLen Then
                Call GetOrgEquipCode(sEquip.Substring(0, glbEquipLen), sEquip)
            End If
            ' The active tab, not the sender, decides which item combo and checkbox are updated.
            Select Case tabFilter.SelectedIndex
                Case 0
                    Call setITEMList(cmbItem_PLN, sEquip)
                    ' Tick first, then untick if both equipment and item are blank, so chkCode_PLN
                    ' ends ticked only when either combo has non-blank text. For example, clearing
                    ' the equipment while the item is empty ends False, and typing "A" ends True.
                    If chkCode_PLN.Checked = False Then chkCode_PLN.Checked = True
                    If (chkCode_PLN.Checked = True And
                        Trim(cmbEquip_PLN.Text) = "" And
                        Trim(cmbItem_PLN.Text) = "") Then

                        chkCode_PLN.Checked = False
                    End If
                Case 1
                    Call setITEMList(cmbItem_WH, sEquip)
                    If chkCode_WH.Checked = False Then chkCode_WH.Checked = True
                    If (chkCode_WH.Checked = True And
                        Trim(cmbEquip_WH.Text) = "" And
                        Trim(cmbItem_WH.Text) = "") Then

                        chkCode_WH.Checked = False
                    End If
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Item combo changes follow the same tick/untick rule as equipment, but do not refill any
    ''' list.
    ''' </summary>
    Private Sub cmbItem_Changed(sender As Object, e As EventArgs) Handles cmbItem_WH.SelectedIndexChanged, cmbItem_WH.TextUpdate, cmbItem_PLN.SelectedIndexChanged, _
                                                                          cmbItem_PLN.TextUpdate

        Select Case tabFilter.SelectedIndex
            Case 0
                If chkCode_PLN.Checked = False Then chkCode_PLN.Checked = True
                If (chkCode_PLN.Checked = True And
                    Trim(cmbEquip_PLN.Text) = "" And
                    Trim(cmbItem_PLN.Text) = "") Then

                    chkCode_PLN.Checked = False
                End If
            Case 1
                If chkCode_WH.Checked = False Then chkCode_WH.Checked = True
                If (chkCode_WH.Checked = True And
                    Trim(cmbEquip_WH.Text) = "" And
                    Trim(cmbItem_WH.Text) = "") Then

                    chkCode_WH.Checked = False
                End If
        End Select

    End Sub

    ''' <summary>
    ''' The branch runs by the active tab, so chkItem_PLN or chkItem_WH follows whether its text
    ''' box has text.
    ''' </summary>
    Private Sub txtItem_TextChanged(sender As Object, e As EventArgs) Handles txtItem_PLN.TextChanged, txtItem_WH.TextChanged
        Select Case tabFilter.SelectedIndex
            Case 0
                If chkItem_PLN.Checked = False Then chkItem_PLN.Checked = True
                If (chkItem_PLN.Checked = True And
                    Trim(txtItem_PLN.Text) = "") Then
                    chkItem_PLN.Checked = False
                End If
            Case 1
                If chkItem_WH.Checked = False Then chkItem_WH.Checked = True
                If (chkItem_WH.Checked = True And
                    Trim(txtItem_WH.Text) = "") Then
                    chkItem_WH.Checked = False
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Handles KeyDown on both interval boxes of the plan tab. Digits, Delete, Backspace and Space
    ''' reach the checkbox rule. Enter moves focus on and also reaches it. Any other key returns
    ''' early without touching chkIntv_PLN.
    ''' </summary>
    Private Sub txtIntv_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIntvT_PLN.KeyDown, _
                                                                             txtIntvF_PLN.KeyDown

        Dim nHotKey As Integer

        With e
            ' Keys.D0 to Keys.D9 are the top-row digit keys. Numeric keypad digits have other key
            ' codes, so they take the "other key" path.
            nHotKey = .KeyCode
            '-- Number 0 - 9 --
            If Not (nHotKey >= Keys.D0 And nHotKey <= Keys.D9) Then
                '-- BackSpace --
                '--- Delete ---
                '-- Space Bar --
                If Not (nHotKey = Keys.Delete Or
                        nHotKey = Keys.Back Or
                        nHotKey = Keys.Space) Then
                    '----- Enter ----
                    If nHotKey = Keys.Enter Then
                        ' Sending TAB moves focus to the next control in tab order, which raises
                        ' Leave on this box and runs the From/To fix-up in txtIntv_Leave.
                        My.Computer.Keyboard.SendKeys("{TAB}")
                    Else
                        ' SuppressKeyPress stays False, so the key is not blocked here; the return
                        ' only skips the checkbox update.
                        .SuppressKeyPress = False
                        Return
                    End If
                End If
            End If
            ' KeyDown fires before the key edits the text, so the blank check below reads the
            ' boxes as they were before this keystroke.
            If chkIntv_PLN.Checked = False Then chkIntv_PLN.Checked = True
            If (chkIntv_PLN.Checked = True And
                Trim(txtIntvF_PLN.Text) = "" And
                Trim(txtIntvT_PLN.Text) = "") Then

                chkIntv_PLN.Checked = False
            End If
        End With

    End Sub

    ''' <summary>
    ''' Selecting all on entry means the first typed key replaces the whole value.
    ''' </summary>
    Private Sub txtIntv_Enter(sender As Object, e As EventArgs) Handles txtIntvT_PLN.Enter, _
                                                                        txtIntvF_PLN.Enter

        With CType(sender, TextBox)
            .SelectAll()
        End With

    End Sub

    Private Sub txtIntv_Leave(sender As Object, e As EventArgs) Handles txtIntvT_PLN.Leave, _
                                                                        txtIntvF_PLN.Leave

        ' Val reads the leading number and gives 0 for text that does not start with one. With
        ' From "10" and To "5", To becomes "10". With From "abc", From counts as 0 and To is left
        ' as it is unless it reads below 0.
        If Val(txtIntvF_PLN.Text) > Val(txtIntvT_PLN.Text) Then txtIntvT_PLN.Text = txtIntvF_PLN.Text

    End Sub

    Private Sub chkUnit_CheckedChanged(sender As Object, e As EventArgs) Handles chkUnitD_PLN.CheckedChanged,
                                                                                 chkUnitW_PLN.CheckedChanged,
                                                                                 chkUnitM_PLN.CheckedChanged,
                                                                                 chkUnitH_PLN.CheckedChanged

        ' While glbSkipEvnt is set, code can change the unit boxes without ticking the group.
        If glbSkipEvnt = True Then Exit Sub
        ' Any unit checkbox change ticks chkUnit_PLN. Unlike the text groups, nothing here unticks
        ' it.
        If chkUnit_PLN.Checked = False Then chkUnit_PLN.Checked = True

    End Sub

    ''' <summary>
    ''' Either end of the last-done range ticks chkLstDate_PLN. Setting Value in InitPlanFlt can
    ''' also raise this event, so the group is then ticked unless glbSkipEvnt is True at that time.
    ''' </summary>
    Private Sub dtpLSTD_ValueChanged(sender As Object, e As EventArgs) Handles dtpLSTDT_PLN.ValueChanged,
                                                                               dtpLSTDF_PLN.ValueChanged

        If glbSkipEvnt = True Then Exit Sub
        If chkLstDate_PLN.Checked = False Then chkLstDate_PLN.Checked = True

    End Sub

    ''' <summary>
    ''' Same pattern for the due-date range and chkDueDate_PLN.
    ''' </summary>
    Private Sub dtpDieD_ValueChanged(sender As Object, e As EventArgs) Handles dtpDueDT_PLN.ValueChanged,
                                                                               dtpDueDF_PLN.ValueChanged

        If glbSkipEvnt = True Then Exit Sub
        If chkDueDate_PLN.Checked = False Then chkDueDate_PLN.Checked = True

    End Sub

    ''' <summary>
    ''' A new department refills that tab's PIC combo for it, then applies the tick/untick rule
    ''' across department and PIC.
    ''' </summary>
    Private Sub cmbDEPT_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDEPT_PLN.SelectedIndexChanged, _
                                                                                       cmbDEPT_WH.SelectedIndexChanged

        Dim sDept As String

        Select Case tabFilter.SelectedIndex
            Case 0
                ' The department text is passed untrimmed, unlike the equipment text above.
                sDept = cmbDEPT_PLN.Text
                Call setPICList(cmbPIC_PLN, sDept)
                If chkPIC_PLN.Checked = False Then chkPIC_PLN.Checked = True
                If (chkPIC_PLN.Checked = True And
                    Trim(cmbDEPT_PLN.Text) = "" And
                    Trim(cmbPIC_PLN.Text) = "") Then

                    chkPIC_PLN.Checked = False
                End If
            Case 1
                sDept = cmbDEPT_WH.Text
                Call setPICList(cmbPIC_WH, sDept)
                If chkPIC_WH.Checked = False Then chkPIC_WH.Checked = True
                If (chkPIC_WH.Checked = True And
                Trim(cmbDEPT_WH.Text) = "" And
                Trim(cmbPIC_WH.Text) = "") Then

                    chkPIC_WH.Checked = False
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Picking a PIC only re-applies the group rule. It does not refill the department list.
    ''' </summary>
    Private Sub cmbPIC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPIC_PLN.SelectedIndexChanged, _
                                                                                     cmbPIC_WH.SelectedIndexChanged

        Select Case tabFilter.SelectedIndex
            Case 0
                If chkPIC_PLN.Checked = False Then chkPIC_PLN.Checked = True
                If (chkPIC_PLN.Checked = True And
                    Trim(cmbDEPT_PLN.Text) = "" And
                    Trim(cmbPIC_PLN.Text) = "") Then

                    chkPIC_PLN.Checked = False
                End If
            Case 1
                If chkPIC_WH.Checked = False Then chkPIC_WH.Checked = True
                If (chkPIC_WH.Checked = True And
                Trim(cmbDEPT_WH.Text) = "" And
                Trim(cmbPIC_WH.Text) = "") Then

                    chkPIC_WH.Checked = False
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Each tab has two SMS combos, filled by InitPlanFlt and InitWorkHFlt from the critical list
    ''' and the full SMS list. The group unticks only when both are blank.
    ''' </summary>
    Private Sub cmbSMS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSMS_PLN1.SelectedIndexChanged, _
                                                                                      cmbSMS_PLN2.SelectedIndexChanged, _
                                                                                      cmbSMS_WH1.SelectedIndexChanged, _
                                                                                      cmbSMS_WH2.SelectedIndexChanged

        Select Case tabFilter.SelectedIndex
            Case 0
                If chkSMS_PLN.Checked = False Then chkSMS_PLN.Checked = True
                If (chkSMS_PLN.Checked = True And
                    Trim(cmbSMS_PLN1.Text) = "" And
                    Trim(cmbSMS_PLN2.Text) = "") Then

                    chkSMS_PLN.Checked = False
                End If
            Case 1
                If chkSMS_WH.Checked = False Then chkSMS_WH.Checked = True
                If (chkSMS_WH.Checked = True And
                    Trim(cmbSMS_WH1.Text) = "" And
                    Trim(cmbSMS_WH2.Text) = "") Then

                    chkSMS_WH.Checked = False
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Any of the three worker checkboxes on either tab ticks that tab's chkWorker group box,
    ''' chosen by the active tab. It is never unticked here.
    ''' </summary>
    Private Sub chkWoker_CheckedChanged(sender As Object, e As EventArgs) Handles chkWKPH_PLN.CheckedChanged,
                                                                                  chkWKSC_PLN.CheckedChanged,
                                                                                  chkWKDD_PLN.CheckedChanged,
                                                                                  chkWKPH_WH.CheckedChanged,
                                                                                  chkWKSC_WH.CheckedChanged,
                                                                                  chkWKDD_WH.CheckedChanged

        If glbSkipEvnt = True Then Exit Sub
        Select Case tabFilter.SelectedIndex
            Case 0
                If chkWorker_PLN.Checked = False Then chkWorker_PLN.Checked = True
            Case 1
                If chkWorker_WH.Checked = False Then chkWorker_WH.Checked = True
        End Select

    End Sub

    ''' <summary>
    ''' Either outstanding option ticks chkOuts_PLN.
    ''' </summary>
    Private Sub chkOuts_PLN_CheckedChanged(sender As Object, e As EventArgs) Handles chkPln00_PLN.CheckedChanged, _
                                                                                     chkCnt00_PLN.CheckedChanged

        If glbSkipEvnt = True Then Exit Sub
        If chkOuts_PLN.Checked = False Then chkOuts_PLN.Checked = True

    End Sub

    ''' <summary>
    ''' Either pending option ticks chkPending_PLN.
    ''' </summary>
    Private Sub chkPend_PLN_CheckedChanged(sender As Object, e As EventArgs) Handles chkPendR_PLN.CheckedChanged, _
                                                                                     chkDockR_PLN.CheckedChanged

        If glbSkipEvnt = True Then Exit Sub
        If chkPending_PLN.Checked = False Then chkPending_PLN.Checked = True

    End Sub

    ''' <summary>
    ''' Either end of the work-date range ticks chkWKDate_WH.
    ''' </summary>
    Private Sub dtpWKD_ValueChanged(sender As Object, e As EventArgs) Handles dtpWKDT_WH.ValueChanged,
                                                                              dtpWKDF_WH.ValueChanged

        If glbSkipEvnt = True Then Exit Sub
        If chkWKDate_WH.Checked = False Then chkWKDate_WH.Checked = True

    End Sub

    ''' <summary>
    ''' chkFile_WH ends ticked exactly when the file text is non-blank.
    ''' </summary>
    Private Sub txtFile_TextChanged(sender As Object, e As EventArgs) Handles txtFile_WH.TextChanged

        If chkFile_WH.Checked = False Then chkFile_WH.Checked = True
        If (chkFile_WH.Checked = True And
            Trim(txtFile_WH.Text) = "") Then
            chkFile_WH.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' chkVoy_WH ends ticked exactly when the voyage text is non-blank.
    ''' </summary>
    Private Sub txtVoy_TextChanged(sender As Object, e As EventArgs) Handles txtVoy_WH.TextChanged

        If chkVoy_WH.Checked = False Then chkVoy_WH.Checked = True
        If (chkVoy_WH.Checked = True And
            Trim(txtVoy_WH.Text) = "") Then
            chkVoy_WH.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Any of the five report checkboxes ticks chkRep_WH.
    ''' </summary>
    Private Sub chkRepRM_CheckedChanged(sender As Object, e As EventArgs) Handles chkRepP_WH.CheckedChanged,
                                                                                  chkRepT_WH.CheckedChanged,
                                                                                  chkRepRM_WH.CheckedChanged,
                                                                                  chkRepTF_WH.CheckedChanged,
                                                                                  chkRepRMF_WH.CheckedChanged

        If glbSkipEvnt = True Then Exit Sub
        If chkRep_WH.Checked = False Then chkRep_WH.Checked = True

    End Sub

    ''' <summary>
    ''' chkPend_WH cannot stay ticked alongside chkPD_WH or chkPR_WH. Ticking it clears both, and
    ''' ticking either of them clears it in their handlers below. Clearing a box raises its own
    ''' CheckedChanged with Checked False, which does nothing, so the chain stops there.
    ''' </summary>
    Private Sub chkPend_WH_CheckedChanged(sender As Object, e As EventArgs) Handles chkPend_WH.CheckedChanged
        If glbSkipEvnt = True Then Exit Sub
        If chkPend_WH.Checked = True Then
            chkPD_WH.Checked = False
            chkPR_WH.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' A radio pair raises CheckedChanged on both buttons when one is picked, so this handler can
    ''' run twice per click. That does no harm because it only ticks. Ticking chkPend_WH here then
    ''' clears chkPD_WH and chkPR_WH through its handler.
    ''' </summary>
    Private Sub optPend_CheckedChanged(sender As Object, e As EventArgs) Handles optRem_WH.CheckedChanged,
                                                                                 optClr_WH.CheckedChanged

        If glbSkipEvnt = True Then Exit Sub
        If chkPend_WH.Checked = False Then chkPend_WH.Checked = True

    End Sub

    Private Sub chkPD_WH_CheckedChanged(sender As Object, e As EventArgs) Handles chkPD_WH.CheckedChanged

        If glbSkipEvnt = True Then Exit Sub
        ' Ticking chkPD_WH clears chkPend_WH; unticking it leaves chkPend_WH as it is.
        If chkPD_WH.Checked = True Then chkPend_WH.Checked = False

    End Sub

    ''' <summary>
    ''' Choosing a PD option ticks chkPD_WH, and that in turn clears chkPend_WH.
    ''' </summary>
    Private Sub optPD_CheckedChanged(sender As Object, e As EventArgs) Handles optPDY_WH.CheckedChanged,
                                                                              optPDN_WH.CheckedChanged

        If glbSkipEvnt = True Then Exit Sub
        If chkPD_WH.Checked = False Then chkPD_WH.Checked = True

    End Sub

    Private Sub chkPR_WH_CheckedChanged(sender As Object, e As EventArgs) Handles chkPR_WH.CheckedChanged

        If glbSkipEvnt = True Then Exit Sub
        ' Ticking chkPR_WH clears chkPend_WH, mirroring chkPD_WH.
        If chkPR_WH.Checked = True Then chkPend_WH.Checked = False

    End Sub

    ''' <summary>
    ''' Choosing a PR option ticks chkPR_WH, and that in turn clears chkPend_WH.
    ''' </summary>
    Private Sub optPR_CheckedChanged(sender As Object, e As EventArgs) Handles optPRY_WH.CheckedChanged,
                                                                               optPRN_WH.CheckedChanged

        If glbSkipEvnt = True Then Exit Sub
        If chkPR_WH.Checked = False Then chkPR_WH.Checked = True

    End Sub

    ''' <summary>
    ''' Choosing either SC option ticks chkSC_WH.
    ''' </summary>
    Private Sub optSC_CheckedChanged(sender As Object, e As EventArgs) Handles optSCY_WH.CheckedChanged,
                                                                              optSCN_WH.CheckedChanged

        If glbSkipEvnt = True Then Exit Sub
        If chkSC_WH.Checked = False Then chkSC_WH.Checked = True

    End Sub

    ''' <summary>
    ''' Choosing either CC option ticks chkCC_WH.
    ''' </summary>
    Private Sub optCC_CheckedChanged(sender As Object, e As EventArgs) Handles optCCY_WH.CheckedChanged,
                                                                              optCCN_WH.CheckedChanged

        If glbSkipEvnt = True Then Exit Sub
        If chkCC_WH.Checked = False Then chkCC_WH.Checked = True

    End Sub

    ''' <summary>
    ''' Choosing either AT option ticks chkAT_WH.
    ''' </summary>
    Private Sub optATN_WH_CheckedChanged(sender As Object, e As EventArgs) Handles optATY_WH.CheckedChanged,
                                                                                  optATN_WH.CheckedChanged

        If glbSkipEvnt = True Then Exit Sub
        If chkAT_WH.Checked = False Then chkAT_WH.Checked = True

    End Sub

#End Region

#Region "Initialize"

    ''' <summary>
    ''' Fills the plan tab's combos and sets both of its date ranges. The item and PIC lists are
    ''' loaded with "" because no equipment or department has been chosen yet.
    ''' </summary>
    Private Sub InitPlanFlt()

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' Equipment
        Call setEQUIPList(cmbEquip_PLN)

        ' Item
        Call setITEMList(cmbItem_PLN, "")

        ' Department
        Call setDEPTList(cmbDEPT_PLN)

        ' PIC
        Call setPICList(cmbPIC_PLN, "")


        ' SMS-Critical Item
        Call setCriticalList(cmbSMS_PLN1)

        ' SMS-All Items
        Call setSMSList(cmbSMS_PLN2)

        ' Last Done Date
        dtpLSTDF_PLN.Value = getShipDelivery()
        ' The pickers take the application's date format for display.
        dtpLSTDF_PLN.CustomFormat = glbAppOpt.strDATE_FMT
        ' MinDate is set after Value. If Value is earlier than the new minimum, the picker moves
        ' Value up to MinDate.
        dtpLSTDF_PLN.MinDate = GetMinDate()

        ' Each range starts at getShipDelivery() and ends at convDate applied to Now with 1.
        dtpLSTDT_PLN.Value = convDate(Now, 1)
        dtpLSTDT_PLN.CustomFormat = glbAppOpt.strDATE_FMT
        dtpLSTDT_PLN.MinDate = GetMinDate()

        ' Due Date
        dtpDueDF_PLN.Value = dtpLSTDF_PLN.Value
        dtpDueDF_PLN.CustomFormat = glbAppOpt.strDATE_FMT
        dtpDueDF_PLN.MinDate = GetMinDate()

        dtpDueDT_PLN.Value = dtpLSTDT_PLN.Value
        dtpDueDT_PLN.CustomFormat = glbAppOpt.strDATE_FMT
        dtpDueDT_PLN.MinDate = GetMinDate()

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    ''' <summary>
    ''' Fills the work-history tab's combos the same way as InitPlanFlt, but sets up only one date
    ''' range, the work date.
    ''' </summary>
    Private Sub InitWorkHFlt()

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' Equipment
        Call setEQUIPList(cmbEquip_WH)

        ' Item
        Call setITEMList(cmbItem_WH, "")

        ' Department
        Call setDEPTList(cmbDEPT_WH)

        ' PIC
        Call setPICList(cmbPIC_WH, "")

        ' SMS-Critical Item
        Call setCriticalList(cmbSMS_WH1)

        ' SMS-All Items
        Call setSMSList(cmbSMS_WH2)

        ' WorkD Date
        dtpWKDF_WH.Value = getShipDelivery()
        ' The From picker starts at getShipDelivery() and takes the application's date format.
        dtpWKDF_WH.CustomFormat = glbAppOpt.strDATE_FMT
        ' As on the plan tab, MinDate is set after Value, so a value below it is moved up to it.
        dtpWKDF_WH.MinDate = GetMinDate()

        ' The To picker starts at convDate applied to Now with 1.
        dtpWKDT_WH.Value = convDate(Now, 1)
        dtpWKDT_WH.CustomFormat = glbAppOpt.strDATE_FMT
        dtpWKDT_WH.MinDate = GetMinDate()

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

#End Region

End Class
