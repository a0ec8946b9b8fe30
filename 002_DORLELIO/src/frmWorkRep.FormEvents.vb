' Drives the work report form's lifecycle: construction, loading, navigation between list rows,
' and closing. The constructor sets captions by language and system mode, and shows or hides the
' second confirmation controls based on OPTION_FLAG17. It also pads the TR history sheet up to
' glbMaxTRHistoryNum rows. Load copies the global open mode and report type into the form, builds
' either a new or an existing report in standard or free layout, then applies setDefaultView and
' setEditMode. Prev and Next first save in the modify, comment and approve modes, move the active
' row of the main or job-processing list, and reload the report.
Imports Common = DORLELIO.mdlCommon
Partial Public Class frmWorkRep
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copied from glbWorkRepOpenMode in Load. It decides whether Close, Prev and Next save first,
    ''' and which list spread Prev and Next walk.
    ''' </summary>
    Friend cmnWorkRepEditMode As Integer = 0
    Private cmnNextDueDate As Date = #1/1/1900#
    Private cmnPostDate As Date = #1/1/1900#

    ''' <summary>
    ''' Starts at -1 and is the report ID handed to saveWorkRep by Close, Prev and Next.
    ''' </summary>
    Friend m_ReportID As Long = -1
    Private m_checkS_ORG As String = ""
    Private m_checkS_CUR As String = ""
    ''' <summary>
    ''' Both start as "0"; the constructor overwrites them from OPTION_FLAG10 and from the LCA/USE
    ''' INI entry.
    ''' </summary>
    Private m_LCA As String = "0"
    Private m_LCAUSE As String = "0"

    Private cEquipCode As String = ""
    Private cItemCode As String = ""
    Private orgEquipCode As String = ""
    Private orgItemCode As String = ""
    Private exportedReport As Boolean = False
    Private exportedHqsReport As Boolean = False
    Private reportType As String = ""
    Private approveFlag As Boolean = False
    Private confirmFlag1 As Boolean = False
    Private confirmFlag2 As Boolean = False
    Private exportedFlag As Boolean = False
    Private exportedFlagHQS As Boolean = False

    Public Property ViewOnlyAttachmensts As Boolean = False

    Private activeTRHistoryCell As String = ""
    Friend trhManager As New TRHManager

    ''' <summary>
    ''' Each array holds three SizeF entries, indices 0 to 2, because a VB array bound is the upper
    ''' index.
    ''' </summary>
    Private haba1(2) As SizeF
    Private haba2(2) As SizeF
    Private haba3(2) As SizeF

    ''' <summary>
    ''' Builds the controls, then adjusts captions and confirmation controls, then pads the TR
    ''' history sheet. Everything here depends only on global settings, not on which report is
    ''' opened.
    ''' </summary>
    Public Sub New()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.lblSMS_RM.Text = glbAppOpt.strCatTitle
        Me.lblSMS_RM2.Text = glbAppOpt.strCatTitle
        Me.lblSMS_TR.Text = glbAppOpt.strCatTitle
        Me.lblSMS_TR3.Text = glbAppOpt.strCatTitle
        Me.lblSMS_PS.Text = glbAppOpt.strCatTitle

        ' Japanese gets its captions from setJPText. Otherwise only btnModify changes: "Modify" in
        ' ship and all modes, "Comment" in shore mode, and any other mode keeps the designer text.
        If glbAppInfo.LANG = JAPAN_LANG Then
            Call setJPText()
        Else
            Select Case glbAppInfo.SYSMODE
                Case SHIP_MODE, ALL_MODE
                    btnModify.Text = "Modify"
                Case SHORE_MODE
                    btnModify.Text = "Comment"
            End Select
        End If

        m_LCA = getOptionValue("OPTION_FLAG10")
        ' An empty string is passed as the default for the LCA section's USE key.
        m_LCAUSE = GetINIValue("LCA", "USE", "")
        btnAttachment_SBS_RM.Visible = True
        btnAttachment_SBS_TR.Visible = True
        btnAttachment_SBS_PS.Visible = True

        ' The ship/all and shore branches do the same thing. The first confirmation controls are
        ' always shown, and the second set only when OPTION_FLAG17 is 1. In English, the first
        ' label then reads "Confirmed(1st) By" to tell it apart from the second, and otherwise
        ' reads "Confirmed By". Any other SYSMODE leaves designer visibility untouched.
        Select Case glbAppInfo.SYSMODE
            Case SHIP_MODE, ALL_MODE
                'confirmedBy 表示
                lblConfirmedBy_RM.Visible = True
                lblConfirmedBy_PS.Visible = True
                lblConfirmedBy_TR.Visible = True
                txtlConfirmedBy_RM.Visible = True
                txtlConfirmedBy_PS.Visible = True
                txtlConfirmedBy_TR.Visible = True
                chkConfirmedBy_RM.Visible = True
                chkConfirmedBy_PS.Visible = True
                chkConfirmedBy_TR.Visible = True

                If getOptionValue("OPTION_FLAG17") = 1 Then
                    lblConfirmed2By_RM.Visible = True
                    lblConfirmed2By_PS.Visible = True
                    lblConfirmed2By_TR.Visible = True
                    txtlConfirmed2By_RM.Visible = True
                    txtlConfirmed2By_PS.Visible = True
                    txtlConfirmed2By_TR.Visible = True
                    chkConfirmed2By_RM.Visible = True
                    chkConfirmed2By_PS.Visible = True
                    chkConfirmed2By_TR.Visible = True

                    If glbAppInfo.LANG = Common.ENGLISH_LANG Then
                        lblConfirmedBy_RM.Text = "Confirmed(1st) By"
                        lblConfirmedBy_PS.Text = "Confirmed(1st) By"
                        lblConfirmedBy_TR.Text = "Confirmed(1st) By"
                    End If
                Else
                    lblConfirmed2By_RM.Visible = False
                    lblConfirmed2By_PS.Visible = False
                    lblConfirmed2By_TR.Visible = False
                    txtlConfirmed2By_RM.Visible = False
                    txtlConfirmed2By_PS.Visible = False
                    txtlConfirmed2By_TR.Visible = False
                    chkConfirmed2By_RM.Visible = False
                    chkConfirmed2By_PS.Visible = False
                    chkConfirmed2By_TR.Visible = False

                    If glbAppInfo.LANG = Common.ENGLISH_LANG Then
                        lblConfirmedBy_RM.Text = "Confirmed By"
                        lblConfirmedBy_PS.Text = "Confirmed By"
                        lblConfirmedBy_TR.Text = "Confirmed By"
                    End If
                End If
            Case SHORE_MODE
                'confirmedBy 表示
                lblConfirmedBy_RM.Visible = True
                lblConfirmedBy_PS.Visible = True
                lblConfirmedBy_TR.Visible = True
                txtlConfirmedBy_RM.Visible = True
                txtlConfirmedBy_PS.Visible = True
                txtlConfirmedBy_TR.Visible = True
                chkConfirmedBy_RM.Visible = True
                chkConfirmedBy_PS.Visible = True
                chkConfirmedBy_TR.Visible = True

                If getOptionValue("OPTION_FLAG17") = 1 Then
                    lblConfirmed2By_RM.Visible = True
                    lblConfirmed2By_PS.Visible = True
                    lblConfirmed2By_TR.Visible = True
                    txtlConfirmed2By_RM.Visible = True
                    txtlConfirmed2By_PS.Visible = True
                    txtlConfirmed2By_TR.Visible = True
                    chkConfirmed2By_RM.Visible = True
                    chkConfirmed2By_PS.Visible = True
                    chkConfirmed2By_TR.Visible = True

                    If glbAppInfo.LANG = Common.ENGLISH_LANG Then
                        lblConfirmedBy_RM.Text = "Confirmed(1st) By"
                        lblConfirmedBy_PS.Text = "Confirmed(1st) By"
                        lblConfirmedBy_TR.Text = "Confirmed(1st) By"
                    End If
                Else
                    lblConfirmed2By_RM.Visible = False
                    lblConfirmed2By_PS.Visible = False
                    lblConfirmed2By_TR.Visible = False
                    txtlConfirmed2By_RM.Visible = False
                    txtlConfirmed2By_PS.Visible = False
                    txtlConfirmed2By_TR.Visible = False

                    chkConfirmed2By_RM.Visible = False
                    chkConfirmed2By_PS.Visible = False
                    chkConfirmed2By_TR.Visible = False

                    ' As in the ship branch, this plain label is set in English only.
                    If glbAppInfo.LANG = Common.ENGLISH_LANG Then
                        lblConfirmedBy_RM.Text = "Confirmed By"
                        lblConfirmedBy_PS.Text = "Confirmed By"
                        lblConfirmedBy_TR.Text = "Confirmed By"
                    End If
                End If
        End Select

        'フォームの入力項目をコントロール
        Dim sheet As FarPoint.Win.Spread.SheetView
        ' Only sheet 0 of sprCSP_TR2 is padded; it holds the TR history rows.
        sheet = Me.sprCSP_TR2.Sheets(0)

        '''''''''''''''' 表示行数を増やす処理 '''''''''''''''''
        Dim addRowCount As Integer
        ' Example: glbMaxTRHistoryNum 10 and RowCount 1 gives 9 rows to add. If the sheet already
        ' has enough rows, the result is zero or less and nothing changes.
        addRowCount = glbMaxTRHistoryNum - sheet.RowCount
        If addRowCount >= 1 Then
            'Modelを定義(RowAxisとStyle)
            Dim rowaxismodelObj As New FarPoint.Win.Spread.Model.DefaultSheetAxisModel
            ' Each New object is replaced at once by the sheet's own model, so the Copy calls
            ' below write into the live sheet rather than a detached model.
            rowaxismodelObj = sheet.Models.RowAxis
            Dim stylemodelObj As New FarPoint.Win.Spread.Model.DefaultSheetStyleModel
            stylemodelObj = sheet.Models.Style
            Dim datamodelObj As New FarPoint.Win.Spread.Model.DefaultSheetDataModel(5, 5)
            datamodelObj = sheet.Models.Data

            '行を追加する
            sheet.AddRows(1, addRowCount)

            'ModelのCopyメソッドを使ってModelの内容をコピーする
            Dim r As Integer
            For r = 1 To glbMaxTRHistoryNum - 1 Step 1
                rowaxismodelObj.Copy(0, r, 1)
                ' Copies one row by eight columns from row 0, column 0 to row r, column 0. The
                ' style copy below uses the same shape, so each row gets the first row's values
                ' and formatting.
                datamodelObj.Copy(0, 0, r, 0, 1, 8)
                stylemodelObj.Copy(0, 0, r, 0, 1, 8)
                ' Every row from index 1 up to glbMaxTRHistoryNum - 1 is left as a hidden copy of
                ' row 0.
                sheet.Rows(r).Visible = False
            Next
        End If

        '''''''''''''''' 表示行数を増やす処理 '''''''''''''''''
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    ''' <summary>
    ''' The order matters: combos are filled before the report data is set, and the view and edit
    ''' mode are applied last. glbSkipEvnt stays True throughout and is cleared only at the end.
    ''' </summary>
    Private Sub frmWorkRep_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)
        glbSkipEvnt = True
        cmnWorkRepEditMode = glbWorkRepOpenMode

        Call setCombo()

        ' Four cases: new or existing report, crossed with the standard or free layout chosen by
        ' glbWorkReportType.
        If cmnWorkRepEditMode = EDIT_NEW_MODE Then
            If glbWorkReportType = STD_WORKREPORT _
            Then
                Call setNewReport()
            Else
                Call setNewReportFree()
            End If
        Else
            If glbWorkReportType = STD_WORKREPORT _
            Then
                Call setWorkReport(False)
            Else
                Call setWorkReportFree()
            End If
        End If

        ' Set to True again before the remaining setup, so it is certainly True whatever the
        ' report setters did to it.
        glbSkipEvnt = True

        If glbWorkReportType = STD_WORKREPORT Then
            ' Timer1 starts only for a standard report with SPICS_LINK on and when set_CsmdDisp
            ' returns True.
            If glbAppInfo.SPICS_LINK Then
                If (set_CsmdDisp() = True) Then
                    Timer1.Enabled = True
                End If
            End If
        End If

        ' Layout is suspended so that all control changes from setDefaultView and setEditMode are
        ' laid out once, by ResumeLayout(True).
        Me.SuspendLayout()
        Call setDefaultView()
        Call setEditMode()
        Me.ResumeLayout(True)

        glbSkipEvnt = False
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    Private Sub frmWorkRep_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The form disposes itself once closed, so a closed instance cannot be shown again.
        Me.Dispose()
    End Sub
    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        ' Modify, comment and approve modes save on close, as with Prev/Next. A failed save
        ' keeps the form open.
        Select Case cmnWorkRepEditMode
            Case EDIT_MODIFY_MODE,
                EDIT_COMMENT_MODE,
                EDIT_APPROVE_MODE
                If saveWorkRep(m_ReportID) = False Then Exit Sub
        End Select
        ' Every path that reaches here returns OK, including view-only modes that skip the save.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Steps to the previous row of the list the report was opened from, then reloads this form for
    ''' that row. The view, job-processing and other modes skip validation and saving.
    ''' </summary>
    Private Sub btnPrev_Click(sender As System.Object, e As System.EventArgs) Handles btnPrev.Click
        Dim sprWorkH As FarPoint.Win.Spread.FpSpread = Nothing
        Dim iHeader As Short

        Select Case cmnWorkRepEditMode
            Case EDIT_MODIFY_MODE,
                EDIT_COMMENT_MODE,
                EDIT_APPROVE_MODE

                ' With OPTION_FLAG17 at 1, the TR history input must pass checkTRHistoryInput
                ' before saving. A failure leaves both the form and the list row unchanged.
                If getOptionValue("OPTION_FLAG17") = 1 Then
                    If checkTRHistoryInput() = False Then
                        Exit Sub
                    End If
                End If

                If saveWorkRep(m_ReportID) = False Then
                    Exit Sub
                End If
                ' iHeader is the column holding the report type: WORKH_C_ELEMENT_ID in the main
                ' list, WPCHANGE_C_ID in the job-processing list.
                sprWorkH = frmMain.sprWH
                iHeader = WORKH_C_ELEMENT_ID      '2012.02.25
            Case EDIT_JOBPROC_MODE
                sprWorkH = frmWorkProc.sprWorkH
                iHeader = WPCHANGE_C_ID           '2012.02.25
            Case Else
                sprWorkH = frmMain.sprWH
                iHeader = WORKH_C_ELEMENT_ID      '2012.02.25
        End Select

        ' On the first row (index 0) the report has still been saved, but no move or reload
        ' happens.
        If sprWorkH.Sheets(0).ActiveRowIndex > 0 Then
            sprWorkH.Sheets(0).ActiveRowIndex -= 1
            sprWorkH.Sheets(0).AddSelection(sprWorkH.Sheets(0).ActiveRowIndex, 0, 1, 1)
            sprWorkH.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Left)
            If cmnWorkRepEditMode <> EDIT_JOBPROC_MODE Then
                ' Shows the 1-based position, e.g. active index 4 of 20 rows shows "5 / 20". Only
                ' the main form's status strip is updated, so job-processing mode skips this.
                frmMain.stsDBSIZE.Text = (sprWorkH.Sheets(0).ActiveRowIndex + 1).ToString + _
                                         " / " + _
                                         sprWorkH.Sheets(0).RowCount.ToString
                frmMain.StatusStrip1.Refresh()
            End If

            ' An empty type, "Trouble", "Postpone" or either of the two Japanese labels selects
            ' the standard layout. Any other value selects the free layout, and glbWorkReportType
            ' is updated to match.
            Dim wRepType = sprWorkH.Sheets(0).Cells(sprWorkH.Sheets(0).ActiveRowIndex, iHeader).Value
            If wRepType = "" _
            OrElse wRepType = "Trouble" _
            OrElse wRepType = "Postpone" _
            OrElse wRepType = "故障修理" _
            OrElse wRepType = "延伸作業" _
            Then
                glbWorkReportType = STD_WORKREPORT
                Call setWorkReport(False)
            Else
                glbWorkReportType = FREE_WORKREPORT
                Call setWorkReportFree()
            End If

            Me.SuspendLayout()
            Call setDefaultView()
            Select Case glbAppInfo.SYSMODE
                ' In ship mode with approve mode, the new row is rejected if checkUnableEditPLAN
                ' returns True for its due date, or if checkApprovedWR returns False. The method
                ' then returns without calling setEditMode, but still resumes layout first.
                Case SHIP_MODE
                    If cmnWorkRepEditMode = EDIT_APPROVE_MODE Then
                        ' Here the due date cell text is passed as is; btnNext passes it through
                        ' DECODE_Str first.
                        If checkUnableEditPLAN(sprWorkH.Sheets(0).Cells(sprWorkH.Sheets(0).ActiveRowIndex, WORKH_C_DUE_DATE).Value.ToString, True) = True Then
                            Me.ResumeLayout(True)
                            Exit Sub
                        End If
                        If checkApprovedWR(sprWorkH.Sheets(0).ActiveRowIndex) = False Then
                            Me.ResumeLayout(True)
                            Exit Sub
                        End If
                    End If
                ' All mode checks only the approval state, with no due date check.
                Case ALL_MODE
                    If cmnWorkRepEditMode = EDIT_APPROVE_MODE Then
                        If checkApprovedWR(sprWorkH.Sheets(0).ActiveRowIndex) = False Then
                            Me.ResumeLayout(True)
                            Exit Sub
                        End If
                    End If
            End Select
            ' Reached only when no approve-mode check stopped navigation, so the edit mode is
            ' reapplied for the newly loaded row.
            Call setEditMode()

            Me.ResumeLayout(True)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors btnPrev_Click but moves one row down. It uses the same save-first rule and layout
    ''' choice by type, and the same approve-mode checks.
    ''' </summary>
    Private Sub btnNext_Click(sender As System.Object, e As System.EventArgs) Handles btnNext.Click
        Dim sprWorkH As FarPoint.Win.Spread.FpSpread = Nothing
        Dim iHeader As Short

        Select Case cmnWorkRepEditMode
            Case EDIT_MODIFY_MODE,
                EDIT_COMMENT_MODE,
                EDIT_APPROVE_MODE

                If getOptionValue("OPTION_FLAG17") = 1 Then
                    If checkTRHistoryInput() = False Then
                        Exit Sub
                    End If
                End If

                If saveWorkRep(m_ReportID) = False Then Exit Sub
                sprWorkH = frmMain.sprWH
                iHeader = WORKH_C_ELEMENT_ID      '2012.02.25
            Case EDIT_JOBPROC_MODE
                sprWorkH = frmWorkProc.sprWorkH
                iHeader = WPCHANGE_C_ID           '2012.02.25
            Case Else
                sprWorkH = frmMain.sprWH
                iHeader = WORKH_C_ELEMENT_ID      '2012.02.25
        End Select

        ' The last row is index RowCount - 1, so with 20 rows an active index of 19 leaves the
        ' selection where it is after saving.
        If sprWorkH.Sheets(0).ActiveRowIndex < sprWorkH.Sheets(0).RowCount - 1 Then
            sprWorkH.Sheets(0).ActiveRowIndex += 1
            sprWorkH.Sheets(0).AddSelection(sprWorkH.Sheets(0).ActiveRowIndex, 0, 1, 1)
            sprWorkH.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Left)
            If cmnWorkRepEditMode <> EDIT_JOBPROC_MODE Then
                frmMain.stsDBSIZE.Text = (sprWorkH.Sheets(0).ActiveRowIndex + 1).ToString + _
                                         " / " + _
                                         sprWorkH.Sheets(0).RowCount.ToString
                frmMain.StatusStrip1.Refresh()
            End If

            ' Same type rule as btnPrev_Click: empty, "Trouble", "Postpone" or either of the two
            ' Japanese labels give the standard layout; anything else gives the free layout.
            Dim wRepType = sprWorkH.Sheets(0).Cells(sprWorkH.Sheets(0).ActiveRowIndex, iHeader).Value
            If wRepType = "" _
            OrElse wRepType = "Trouble" _
            OrElse wRepType = "Postpone" _
            OrElse wRepType = "故障修理" _
            OrElse wRepType = "延伸作業" _
            Then
                glbWorkReportType = STD_WORKREPORT
                Call setWorkReport(False)
            Else
                glbWorkReportType = FREE_WORKREPORT
                Call setWorkReportFree()
            End If

            Me.SuspendLayout()
            Call setDefaultView()
            Select Case glbAppInfo.SYSMODE
                Case SHIP_MODE
                    If cmnWorkRepEditMode = EDIT_APPROVE_MODE Then
                        ' The due date text is passed through DECODE_Str with 0 before
                        ' checkUnableEditPLAN. If it returns True, the method stops without
                        ' calling setEditMode.
                        If checkUnableEditPLAN(DECODE_Str(sprWorkH.Sheets(0).Cells(sprWorkH.Sheets(0).ActiveRowIndex, WORKH_C_DUE_DATE).Value.ToString, 0), True) = True Then
                            Me.ResumeLayout(True)
                            Exit Sub
                        End If
                        If checkApprovedWR(sprWorkH.Sheets(0).ActiveRowIndex) = False Then
                            Me.ResumeLayout(True)
                            Exit Sub
                        End If
                    End If
                ' As in btnPrev_Click, all mode checks only checkApprovedWR and skips the due date
                ' check.
                Case ALL_MODE
                    If cmnWorkRepEditMode = EDIT_APPROVE_MODE Then
                        If checkApprovedWR(sprWorkH.Sheets(0).ActiveRowIndex) = False Then
                            Me.ResumeLayout(True)
                            Exit Sub
                        End If
                    End If
            End Select
            ' Runs only after every mode-specific check above has passed for the new row.
            Call setEditMode()

            Me.ResumeLayout(True)
        End If
    End Sub
End Class
