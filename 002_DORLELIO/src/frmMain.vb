' The main window sets itself up for the active system mode (SBS, HQS or PICS). The constructor
' removes tab pages, shows or hides buttons according to option flags, and sets English captions.
' Load then picks the department and ship-display radio buttons and clears the filters. Closing
' asks for confirmation and optimizes the ship database. A tab change stops any blinking control,
' resets filters and sorts, calls the setup routine for that tab, and then runs the action queued
' in glbTabChangeAction. glbSkipEvnt is set True by the constructor and only set back to False
' near the end of frmMain_Load, so the two must run in that order.
Option Strict Off
Option Explicit On

Imports System.Data

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read and then reset by tabMain_Selected: when True, the next tab change keeps glbFilter, and
    ''' on tab index 2 it shows the "Critical" label instead of hiding it.
    ''' </summary>
    Private prv_clearFilterSkip As Boolean = False ' フィルター解除をスキップするか否か
    Private prv_KeyEventMapping As Boolean = False ' キーイベントを機能マッピングしている
    Public Sub New()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        ' Set before InitializeComponent and left True through the whole constructor; frmMain_Load
        ' clears it once the controls hold their initial state.
        glbSkipEvnt = True

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' Both option values are compared with 1 below and decide which extra buttons are shown in
        ' each mode.
        Dim lngAppVal = getOptionValue("OPTION_FLAG11")
        Dim lngAppWest = getOptionValue("OPTION_FLAG15")
        Me.Text = glbAppInfo.TITLE_L

        Select Case (glbAppInfo.SYSMODE)
            Case enuSYSMODE.SBS
                ' 必要な機能に併せて、LTP,STPタブの追加（削除）
                Me.tabMain.TabPages.RemoveAt(2)
                Me.tabMain.TabPages.RemoveAt(1)
                If lngAppVal = 1 Then
                    Me.btnPDF_STP.Visible = True
                    Me.btnReportRegist_STP.Visible = True
                    Me.btnRunHRep_SBS.Visible = True
                End If
                If lngAppWest = 1 Then
                    Me.btnIndicatedItem_SBS.Visible = True
                End If
                ' Column 1 of the work-history sheet stays hidden in SBS and PICS; HQS shows it
                ' only when OPTION_FLAG17 is 1.
                Me.sprWH.Sheets(0).Columns(1).Visible = False
            Case enuSYSMODE.HQS
                Me.tabMain.TabPages.RemoveAt(1)
                Me.tabMain.TabPages.RemoveAt(0)
                ' The backup/restore button appears only on a master-type database or in admin
                ' mode; the same rule is applied for PICS below.
                If glbAppInfo.DB_TYPE = enuDBTYPE.MASTER OrElse glbAdminMode Then
                    Me.btnBkupRest_HQS.Visible = True
                Else
                    Me.btnBkupRest_HQS.Visible = False
                End If
                If lngAppVal = 1 Then
                    Me.btnRunHRep_HQS.Visible = True
                End If
                If lngAppWest = 1 Then
                    Me.btnIndicatedItem_HQS.Visible = True
                End If
                If getOptionValue("OPTION_FLAG17") = 1 Then
                    Me.sprWH.Sheets(0).Columns(1).Visible = True
                Else
                    Me.sprWH.Sheets(0).Columns(1).Visible = False
                End If
            Case enuSYSMODE.PICS
                Me.tabMain.TabPages.RemoveAt(2)
                Me.tabMain.TabPages.RemoveAt(0)
                ' PICS also drops the first page of its own inner tab control.
                Me.tabIEH_PICS.TabPages.RemoveAt(0)
                If lngAppVal = 1 Then
                    Me.btnPDF_STP.Visible = True
                    Me.btnReportRegist_STP.Visible = True
                    btnRunHRep_PICS.Visible = True
                End If
                If glbAppInfo.DB_TYPE = enuDBTYPE.MASTER OrElse glbAdminMode Then
                    Me.btnBkupRest_PICS.Visible = True
                Else
                    Me.btnBkupRest_PICS.Visible = False
                End If
                Me.sprWH.Sheets(0).Columns(1).Visible = False
        End Select

        Dim strFlgINI As String
        ' The flag is handled as text here, so it matches only "1" or "2". In that case column 2
        ' of the ERH header gets a three-line previous-month caption.
        strFlgINI = getOptionValue("OPTION_FLAG4")
        Dim objCellType As FarPoint.Win.Spread.CellType.ButtonCellType
        If strFlgINI = CStr(1) OrElse strFlgINI = CStr(2) Then
            Dim objHeader As FarPoint.Win.Spread.ColumnHeader
            objHeader = Me.sprERH.Sheets(0).ColumnHeader
            objHeader.Cells(0, 2).Text = "Actual" & vbCrLf & "Run Hours" & vbCrLf & "Prev. Month"
            Select Case glbAppInfo.SYSMODE
                ' Only SBS and PICS turn the column 3 header into a clickable button cell; HQS
                ' keeps the plain header.
                Case enuSYSMODE.SBS, enuSYSMODE.PICS
                    objCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
                    objCellType.Text = "Total" & vbCrLf & "Run Hours"
                    objHeader.Cells(0, 3).CellType = objCellType
                    objHeader.Cells(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
                    objHeader.Cells(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
                    objHeader.Cells(0, 3).VisualStyles = FarPoint.Win.VisualStyles.On
                Case Else
            End Select
            objHeader = Nothing
        End If


        '表示用項目につきあtとで修正
        If glbAppInfo.LANG = enuLANG.JP Then
            ' Japanese captions come from setJPText; every other language gets the English
            ' captions set in the Else branch.
            Call setJPText()
        Else
            Dim strExpRootWorkCaption As String
            Select Case (glbAppInfo.SYSMODE)
                Case enuSYSMODE.SBS
                    ' When OPTION_FLAG11 is 1 the work-input button is labelled as direct
                    ' registration; this matches the direct-registration path in tabMain_Selected.
                    If lngAppVal = 1 Then
                        btnInpWR_SBS.Text = "Registration Work Data [C]"
                    Else
                        btnInpWR_SBS.Text = "Input Work Report  [C]"
                    End If
                Case enuSYSMODE.PICS
                    If lngAppVal = 1 Then
                        btnInpWR_PICS.Text = "Registration Work Data [C]"
                    Else
                        btnInpWR_PICS.Text = "Input Work Report  [C]"
                    End If
            End Select
            ' SBS and PICS use "approve" wording. HQS falls to Case Else and uses "confirm"
            ' wording, and its modify button becomes "Comment".
            Select Case (glbAppInfo.SYSMODE)
                Case enuSYSMODE.SBS, enuSYSMODE.PICS
                    btnUpdatePlan_LTP.Text = "Update Plan"
                    btnApprove_WH.Text = "Report Approval"
                    btnApproveAll_WH.Text = "Approve All"
                    lblApprovedBy_WH.Text = "Select the work report(s) to be approved by =>"
                    chklbl_WH.Text = "Approved Report"
                    btnModify_WH.Text = "Modify"
                Case Else
                    btnUpdatePlan_LTP.Text = "Approve Plan"
                    btnApprove_WH.Text = "Report Confirm"
                    ' INI登録[OPTION]OPTION_FLAG17 =1 SHIPが一回目の承認者の場合、SHIPで一度にSHIP作業も承認権限を持たせたい場合
                    If getOptionValue("OPTION_FLAG17") = 1 Then
                        ' With OPTION_FLAG17 set to 1, the bulk-confirm caption marks this as the
                        ' first confirmation step.
                        btnApproveAll_WH.Text = "Confirm All(1st)"
                    Else
                        btnApproveAll_WH.Text = "Confirm All"
                    End If
                    lblApprovedBy_WH.Text = "Select the work report(s) to be confirmed by =>"
                    chklbl_WH.Text = "Confirmed Report"
                    btnModify_WH.Text = "Comment"
            End Select
            ' Legend for the two-letter codes shown in the work-history sheet, separated by two
            ' spaces each.
            strExpRootWorkCaption = "DR:Docking Repair" & Space(2) & "PR:Pending for Repair" &
                                 Space(2) & "CL:All Pending Cleared" & Space(2) &
                                 "SC:Ship's Comment" & Space(2) & "CC:Company's Comment" & Space(2) & "AT:Attachment"
            lblGuide_WH.Text = strExpRootWorkCaption
        End If
        With sprWH.Sheets(0).ColumnHeader
            ' Column 12 is labelled "DR" in every language, matching the first code in the legend.
            .Cells(0, 12).Text = "DR"
        End With
        ' The monthly-plan option caption comes from the application options rather than from the
        ' language switch.
        optManthlyPlan_STP.Text = glbAppOpt.strSTP_TITLE
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub


    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        glbSkipEvnt = True

        ' INIT_DEPT 0 selects Deck and any other value selects Engine; both buttons are set
        ' explicitly so exactly one is checked.
        Select Case (glbAppInfo.SYSMODE)
            Case enuSYSMODE.SBS
                If glbAppInfo.INIT_DEPT = 0 Then
                    Me.optDeptDECK_SBS.Checked = True
                    Me.optDeptENG_SBS.Checked = False
                Else
                    Me.optDeptDECK_SBS.Checked = False
                    Me.optDeptENG_SBS.Checked = True
                End If
            Case enuSYSMODE.HQS
                If glbAppInfo.INIT_DEPT = 0 Then
                    Me.optDeptDECK_HQS.Checked = True
                    Me.optDeptENG_HQS.Checked = False
                Else
                    Me.optDeptDECK_HQS.Checked = False
                    Me.optDeptENG_HQS.Checked = True
                End If
                ' SHIPDISP/MODE equal to "1" selects the second ship-display option. Any other
                ' value, including a missing key (default ""), selects the first.
                If GetINIValue("SHIPDISP", "MODE", "") = "1" Then
                    Me.rbtnSHIPdisp1_HQS.Checked = False
                    Me.rbtnSHIPdisp2_HQS.Checked = True
                Else
                    Me.rbtnSHIPdisp1_HQS.Checked = True
                    Me.rbtnSHIPdisp2_HQS.Checked = False
                End If
            Case enuSYSMODE.PICS
                If glbAppInfo.INIT_DEPT = 0 Then
                    Me.optDeptDECK_PICS.Checked = True
                    Me.optDeptENG_PICS.Checked = False
                Else
                    Me.optDeptDECK_PICS.Checked = False
                    Me.optDeptENG_PICS.Checked = True
                End If
                If GetINIValue("SHIPDISP", "MODE", "") = "1" Then
                    Me.rbtnSHIPdisp1_PICS.Checked = False
                    Me.rbtnSHIPdisp2_PICS.Checked = True
                Else
                    Me.rbtnSHIPdisp1_PICS.Checked = True
                    Me.rbtnSHIPdisp2_PICS.Checked = False
                End If
        End Select

        ' The main-menu tab is filled while glbSkipEvnt is still True, and the workflow titles are
        ' set before events are re-enabled below.
        setMainMenuTab()

        Call setWorkFlowTitle()

        '各種フィルター、ソートの解除
        glbFilter.Enable = False
        glbFilter.StrWhere = ""

        ' From here on, control changes are no longer suppressed by glbSkipEvnt, so the
        ' radio-button changes below are made with events live.
        glbSkipEvnt = False

        ' Counts ship rows whose column 9 value converts to True. SBS has no ship sheet and skips
        ' this count.
        Dim shipCreateCount As Short

        shipCreateCount = 0

        Select Case glbAppInfo.SYSMODE

            Case enuSYSMODE.SBS


            Case enuSYSMODE.HQS
                Dim intRow As Short
                For intRow = 0 To Me.sprSHIP_HQS.Sheets(0).RowCount - 1
                    If CBool(Me.sprSHIP_HQS.Sheets(0).Cells(intRow, 9).Value) Then
                        shipCreateCount = shipCreateCount + 1
                    End If
                Next

                ' With no such ship, the first display option is forced, overriding what the INI
                ' setting chose above.
                If shipCreateCount = 0 Then
                    Me.rbtnSHIPdisp1_HQS.Checked = True
                    Me.rbtnSHIPdisp2_HQS.Checked = False
                End If

            Case enuSYSMODE.PICS
                Dim intRow As Short
                For intRow = 0 To Me.sprSHIP_PICS.Sheets(0).RowCount - 1
                    If CBool(Me.sprSHIP_PICS.Sheets(0).Cells(intRow, 9).Value) Then
                        shipCreateCount = shipCreateCount + 1
                    End If
                Next
                If shipCreateCount = 0 Then
                    Me.rbtnSHIPdisp1_PICS.Checked = True
                    Me.rbtnSHIPdisp2_PICS.Checked = False
                End If

        End Select

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' The visible Quit/Save buttons are the signal that STP, WH or ERH is in edit mode; closing is
    ''' cancelled until that mode is left.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim strModeCaption As String

        '編集中はタブ移動を禁止する
        If Me.btnQuit_STP.Visible = True Or Me.btnQuit_WH.Visible = True _
                    Or Me.btnSave_ERH.Visible = True Then
            ' 番号：PMSC_向上 Q107
            glbMSG = setIfLangText("Please quit the edit mode.", "編集モードを終了してください。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, CType(-1, MessageBoxDefaultButton))
            e.Cancel = True
            Exit Sub
        End If

        ' ユーザーによるシステム終了
        If e.CloseReason = CloseReason.UserClosing Then
            Beep()
            ' 番号：PMSC_向上 Q108
            glbMSG = setIfLangText("Are you sure to end the system?", "システムを終了してもよろしいですか？")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            If gclsMessageBox.Show(glbMSG,
                      glbAppInfo.TITLE,
                      MessageBoxButtons.OKCancel,
                      MessageBoxIcon.Question,
                      CType(-1, MessageBoxDefaultButton)) = System.Windows.Forms.DialogResult.OK Then
                log.WarnFormat("[UI] Click OK")
                Me.Cursor = Cursors.WaitCursor
                ' The ship database is optimized before exit, with a wait cursor shown meanwhile.
                Call MDBOptimize(glbAppInfo.SHIP_DB, True)
                Me.Cursor = Cursors.Default
                ' Nested IIf maps the mode to its name, with PICS as the fallback for anything
                ' other than SBS or HQS.
                strModeCaption = IIf(glbAppInfo.SYSMODE = enuSYSMODE.SBS, "SBS", IIf(glbAppInfo.SYSMODE = enuSYSMODE.HQS, "HQS", "PICS"))
                WriteTraceLog("End " & strModeCaption & " : USER=" & Environment.UserName, Nothing)
                gclsMessageBox = Nothing
                System.Windows.Forms.Application.Exit()
            Else
                log.WarnFormat("[UI] Click Cancel")
                ' Cancel keeps the form open.
                e.Cancel = True
            End If
        End If

    End Sub

    '******************************************************************************
    'Purpose:   終了ボタンクリック
    'Inputs:    sender -> ボタン
    '           e -> イベント
    'Outputs:   なし
    'Remarks:   binds to 1.ボタン.Click()
    '******************************************************************************
    Private Sub btnEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEND_HQS.Click,
                                                      btnEnd_SBS.Click, btnEnd_PICS.Click
        ' Close goes through frmMain_FormClosing, so the edit-mode check and the exit confirmation
        ' also apply to these buttons.
        Me.Close()
    End Sub

    '******************************************************************************
    'Purpose: 1.tabMain.Selected イベントハンドラ
    'Inputs:    sender -> tabMain
    '           e -> イベント
    'Outputs: 
    'Remarks:   binds to tabMain.Selected
    '******************************************************************************
    Private Sub tabMain_Selected(sender As Object, e As TabControlEventArgs) Handles tabMain.Selected
        Dim lclsbtn As Object

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        '２．タブ選択変更
        glbSkipEvnt = True
        '３．点滅OFF
        If Me.Timer1.Enabled = True Then
            Me.Timer1.Enabled = False
            lclsbtn = Nothing
            Select Case glbBrinkMode
                Case 1
                    lclsbtn = Me.btnUpdatePlan_LTP
                Case 2
                    lclsbtn = Me.lblReportInput_STP
                Case 3
                    lclsbtn = Me.lblApprovedBy_WH
                Case 4
                    lclsbtn = Me.btnUpdatePlan_LTP
                Case 5
                    lclsbtn = Me.btnPeriod_STP        '作業日エラー
                Case 6
                    lclsbtn = Me.btnModify_WH
                Case Else
                    ' Any other blink mode returns straight away, skipping the rest of the tab
                    ' change.
                    Exit Sub
            End Select
            If Not lclsbtn Is Nothing Then
                lclsbtn.ForeColor = Drawing.Color.Black
            End If
            glbTimerCnt = 0
            glbBrinkMode = 0
        End If
        '４．各種フィルター、ソートの解除
        If prv_clearFilterSkip = False Then
            '６．LTP、STPシート抽出用のフラグをOFF（「作業依頼一覧表」から遷移時用）
            glbFilter.Enable = False
            glbFilter.StrWhere = ""
            ' On tab index 2 the filter label is hidden once the filters are cleared; when the
            ' filter was kept it shows "Critical" instead.
            If e.TabPageIndex = 2 Then
                Me.lblFilterSMS.Visible = False
            End If
        Else
            If e.TabPageIndex = 2 Then
                Me.lblFilterSMS.Visible = True
                Me.lblFilterSMS.Text = setIfLangText("- Critical -", "- 重要 -")
            End If
        End If
        ' The skip flag applies to one tab change only.
        prv_clearFilterSkip = False

        ' The person-in-charge filter is cleared on every tab change and rebuilt only for tab 2
        ' when INIT_PIC is set. Quotes are doubled for SQL, so AB'C becomes
        ' M_PLAN.PIC_CODE='AB''C'.
        glbPICFilter.Enable = False
        glbPICFilter.StrWhere = ""
        If e.TabPageIndex = 2 AndAlso glbAppInfo.INIT_PIC <> "" Then
            glbPICFilter.Enable = True
            glbPICFilter.StrWhere = "M_PLAN.PIC_CODE='" & Replace(glbAppInfo.INIT_PIC, "'", "''") & "'"
        End If

        '５．各種ソートの解除
        glbSort.Enable = False
        ' Sort order and the remembered top and current rows are reset, so the tab setup below
        ' starts from row 0.
        glbSort.Key = ""
        glbCurrTopRow = 0
        glbCurrRow = 0
        ' Indexes follow the page order left by the constructor: 0 menu, 1 LTP, 2 STP, 3 WH, 4
        ' ERH, 5 notices.
        Select Case e.TabPageIndex
            Case 0
                '１．初期化
                setMainMenuTab()
            Case 1
                setLTPTab()
            Case 2
                setSTPTab()
            Case 3
                setWHtab()
            Case 4
                setERHTab()
            Case 5
                setNoticeTab()
        End Select

        glbSkipEvnt = False
        System.Windows.Forms.Cursor.Current = Cursors.Default
        ' glbTabChangeAction is queued by whatever triggered the tab change and runs after the tab
        ' is built and events are enabled; it is reset to 0 afterwards.
        Select Case glbTabChangeAction
            Case 0 '１．SHIPシートの１行目へ
                Select Case glbAppInfo.SYSMODE
                    Case enuSYSMODE.HQS
                        ' HQS and PICS put focus and a one-cell selection on column 0 of the
                        ' active ship row; SBS does nothing here.
                        sprSHIP_HQS.Sheets(0).AddSelection(sprSHIP_HQS.Sheets(0).ActiveRowIndex, 0, 1, 1)
                        sprSHIP_HQS.Select()
                    Case enuSYSMODE.PICS
                        sprSHIP_PICS.Sheets(0).AddSelection(sprSHIP_PICS.Sheets(0).ActiveRowIndex, 0, 1, 1)
                        sprSHIP_PICS.Select()
                End Select
            Case 1 '１．作業を登録する
                '以下のINI設定がされている時は直接作業報告する。
                If getOptionValue("OPTION_FLAG11") = "1" Then
                    Call btnReportRegist_STP_Click(btnReportRegist_STP, Nothing)
                Else
                    setWorkReportInputModeSTP(True)
                End If
            Case 2 '２．作業報告を承認する
                setApproveConfirmModeWH(True)
            Case 3 '１．実績作業報告の編集を開始
                setEditMode_ERH(True)
            ' This case only sets the plan-update flag and blink mode 4, which makes the block
            ' below start blinking the plan-update button.
            Case 4 '計画面起動
                glbLTP_UP = 1
                glbBrinkMode = 4
        End Select
        '機能はクリア
        glbTabChangeAction = 0
        ' Any blink mode left non-zero, including one set by case 4, restarts Timer1 with a count
        ' of 20.
        If glbBrinkMode <> 0 Then
            Me.Timer1.Enabled = True
            glbTimerCnt = 20 'BLINKTIME
        End If
    End Sub

End Class
