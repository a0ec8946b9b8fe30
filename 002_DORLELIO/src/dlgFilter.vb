' Lets the user set extraction conditions for whichever main-window tab is open, writing the
' outcome into the shared glbFilter. The constructor sets the captions, then Load picks the _PLN
' or _WH tab from frmMain.tabMain and calls that tab's init routine. The OK buttons build the
' where string for the selected tab, and glbFilter.Enable is then derived from it. Cancel clears
' the filter instead. glbSkipEvnt is raised in the constructor and at the start of Load, and only
' the end of Load lowers it again.
Partial Public Class dlgFilter
    Inherits System.Windows.Forms.Form

#Region "Shared Declarations"

    Public Sub New()
        Call log.DebugFormat("[TRACE] BEGIN : {0}", Reflection.MethodBase.GetCurrentMethod().Name)

        ' Raised before the controls are created and left True until the end of Load, so it covers
        ' the whole setup.
        glbSkipEvnt = True

        Call InitializeComponent()

        ' Both tabs' category check boxes take the same caption from the application options,
        ' whatever the language.
        chkSMS_PLN.Text = glbAppOpt.strCatTitle
        chkSMS_WH.Text = glbAppOpt.strCatTitle

        ' When LANG is 1, every caption is replaced with Japanese text. Otherwise only chkPD_WH is
        ' relabelled, and all other captions keep their designer text.
        If (glbAppInfo.LANG = 1) Then
            ' フォームの書き直し
            Call setJText(Me, "データ抽出", True, 0.0F)

            ' LBL_0
            Call setJText(Me.lblGide, "抽出条件を設定し、[OK]ボタンを選択してください。", True, 0.0F)

            ' CHK_PLN
            Call setJText(Me.chkCode_PLN, "コード", True, 0.0F)
            Call setJText(Me.chkItem_PLN, "作業項目", True, 0.0F)
            Call setJText(Me.chkIntv_PLN, "作業間隔", True, 0.0F)
            Call setJText(Me.chkUnit_PLN, "作業単位", True, 0.0F)
            Call setJText(Me.chkUnitH_PLN, "H(運転時間)", True, 0.0F)
            Call setJText(Me.chkUnitM_PLN, "M(月)", True, 0.0F)
            Call setJText(Me.chkUnitW_PLN, "W(週)", True, 0.0F)
            Call setJText(Me.chkUnitD_PLN, "D(日)", True, 0.0F)
            Call setJText(Me.chkLstDate_PLN, "前回作業期間", True, 0.0F)
            Call setJText(Me.chkDueDate_PLN, "作業期日", True, 0.0F)
            Call setJText(Me.chkPIC_PLN, "担当", True, 0.0F)
            Call setJText(Me.chkWorker_PLN, "作業区分", True, 0.0F)
            Call setJText(Me.chkWKDD_PLN, "入渠作業", True, 0.0F)
            Call setJText(Me.chkWKSC_PLN, "乗組員作業", True, 0.0F)
            Call setJText(Me.chkWKPH_PLN, "修理業者", True, 0.0F)

            Call setJText(Me.chkCnt00_PLN, "1      未実施項目", True, 0.0F)
            Call setJText(Me.chkPln00_PLN, "1      計画された項目", True, 0.0F)
            Call setJText(Me.chkPending_PLN, "保留項目", True, 0.0F)
            Call setJText(Me.chkDockR_PLN, "入渠修理", True, 0.0F)
            Call setJText(Me.chkPendR_PLN, "未解決項目", True, 0.0F)

            Call setJText(Me.btnCancel_PLN, "キャンセル", True, 0.0F)

            ' CHK_WH
            Call setJText(Me.chkCode_WH, "コード", True, 0.0F)
            Call setJText(Me.chkItem_WH, "作業項目", True, 0.0F)
            Call setJText(Me.chkPIC_WH, "担当", True, 0.0F)
            Call setJText(Me.chkWorker_WH, "作業区分", True, 0.0F)
            Call setJText(Me.chkWKDD_WH, "入渠作業", True, 0.0F)
            Call setJText(Me.chkWKSC_WH, "乗組員作業", True, 0.0F)
            Call setJText(Me.chkWKPH_WH, "修理業者", True, 0.0F)
            Call setJText(Me.chkWKDate_WH, "作業期間", True, 0.0F)

            Call setJText(Me.chkFile_WH, "ファイルNo", True, 0.0F)
            Call setJText(Me.chkVoy_WH, "航海No", True, 0.0F)
            Call setJText(Me.chkRep_WH, "報告書", True, 0.0F)

            Call setJText(Me.chkRepRM_WH, "定期整備", True, 0.0F)
            Call setJText(Me.chkRepT_WH, "故障修理", True, 0.0F)
            Call setJText(Me.chkRepP_WH, "延伸作業", True, 0.0F)
            Call setJText(Me.chkRepRMF_WH, "定期整備(F)", True, 0.0F)
            Call setJText(Me.chkRepTF_WH, "故障修理(F)", True, 0.0F)

            Call setJText(Me.chkPend_WH, "未解決/解決済", True, 0.0F)
            Call setJText(Me.optRem_WH, "未解決", True, 0.0F)
            Call setJText(Me.optClr_WH, "解決済", True, 0.0F)

            Call setJText(Me.chkPD_WH, "入渠修理", True, 0.0F)
            Call setJText(Me.optPDY_WH, "はい", True, 0.0F)
            Call setJText(Me.optPDN_WH, "いいえ", True, 0.0F)

            Call setJText(Me.chkPR_WH, "未解決項目", True, 0.0F)
            Call setJText(Me.optPRY_WH, "はい", True, 0.0F)
            Call setJText(Me.optPRN_WH, "いいえ", True, 0.0F)

            Call setJText(Me.chkSC_WH, "本船からのコメント", True, 0.0F)
            Call setJText(Me.optSCY_WH, "はい", True, 0.0F)
            Call setJText(Me.optSCN_WH, "いいえ", True, 0.0F)

            Call setJText(Me.chkCC_WH, "会社からのコメント", True, 0.0F)
            Call setJText(Me.optCCY_WH, "はい", True, 0.0F)
            Call setJText(Me.optCCN_WH, "いいえ", True, 0.0F)

            Call setJText(Me.chkAT_WH, "添付ファイル", True, 0.0F)
            Call setJText(Me.optATY_WH, "はい", True, 0.0F)
            Call setJText(Me.optATN_WH, "いいえ", True, 0.0F)

            Call setJText(Me.btnCancel_WH, "キャンセル", True, 0.0F)
        Else
            ' In the non-Japanese branch, this is the only caption the constructor sets by code.
            Me.chkPD_WH.Text = "Docking Repair"
        End If

        Call log.DebugFormat("[TRACE] END : {0}", Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    Private Sub frmFilter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call log.DebugFormat("[TRACE] BEGIN : {0}", Reflection.MethodBase.GetCurrentMethod().Name)

        ' Set again because Load runs after the constructor. Controls changed by the init routines
        ' below are still covered by the flag.
        glbSkipEvnt = True

        Cursor.Current = Cursors.WaitCursor

        Call Me.SuspendLayout()

        lblGide.Top = 0
        lblGide.Left = 0

        ' Maps the main tab to a filter page. Indexes 1, 2 and 5 use page 0 (_PLN) and index 3
        ' uses page 1 (_WH). Any other index closes the dialog at once.
        Select Case frmMain.tabMain.SelectedIndex
            Case 1, 2, 5
                tabFilter.SelectedIndex = 0
                Call InitPlanFlt()

                ' Main tab 1 shares the plan page but hides chkOuts_PLN, chkCnt00_PLN and
                ' chkPln00_PLN, together with their labels.
                If frmMain.tabMain.SelectedIndex = 1 Then
                    chkOuts_PLN.Visible = False
                    chkCnt00_PLN.Visible = False
                    Label10.Visible = False
                    chkPln00_PLN.Visible = False
                    Label11.Visible = False

                End If

            Case 3
                tabFilter.SelectedIndex = 1
                Call InitWorkHFlt()
            Case Else
                ' Closing inside Load does not stop this handler. Layout is still resumed and
                ' glbSkipEvnt is still reset below.
                Call Me.Close()
        End Select

        Call Me.ResumeLayout()

        Cursor.Current = Cursors.Default
        glbSkipEvnt = False
        Call log.DebugFormat("[TRACE] END : {0}", Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    Private Sub dlgFilter_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The form is disposed as soon as it closes, so callers need a new dlgFilter instance for
        ' each showing.
        Call MyBase.Dispose()
    End Sub

#End Region

#Region "Private Functions"

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK_PLN.Click, btnOK_WH.Click
        ' The page the user is on decides which where-string builder runs. With only two pages,
        ' exactly one builder runs each time.
        Select Case Me.tabFilter.SelectedIndex
            Case 0
                Call setPlanFilterStr()
            Case 1
                Call setWorkHFilterStr()
        End Select

        ' The filter is on only when the builder left a non-empty condition. For example, if
        ' StrWhere is "", Enable becomes False even though OK was pressed.
        If (glbFilter.StrWhere = "") Then
            glbFilter.Enable = False
        Else
            glbFilter.Enable = True
        End If

        ' DialogResult is set before Close so that a ShowDialog caller receives OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Call Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel_PLN.Click, btnCancel_WH.Click
        ' Cancel does not restore the earlier filter. It wipes both the condition and the flag, so
        ' the caller sees no filter at all afterwards.
        glbFilter.Enable = False
        glbFilter.StrWhere = ""
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Call Me.Close()
    End Sub

#End Region

End Class
