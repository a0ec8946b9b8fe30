' Builds and drives the work-procedure form. The constructor localises captions and shows or hides
' controls from global settings. Load fills the combo lists and the procedure, history and
' consumed-parts views. Shown then turns a pending open request into modify or append mode. Prev
' and Next move the active row of a list grid on frmMain, skipping rows marked "D", and rebuild
' the same views for the new row. Modify and Append put the buttons into edit state and set
' EditMode to 1 (modify) or 2 (append), with 0 meaning idle; while Save is visible, tab changes
' away from the first page are refused.
Imports DORLELIO.PMSDBDataSet.WORKPROCDataTable
Imports DORLELIO.PMSDBDataSet.WORKPROCRow
Imports DORLELIO.PMSDBDataSet.WKREQITMDataTable
Imports DORLELIO.PMSDBDataSet.WKREQITMRow
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports DORLELIO.PMSDBDataSetTableAdapters
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class frmWorkProc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set when an append is opened with EditMode 3, and then kept by later appends. It makes new
    ''' items start with code "H00" and a due date instead of an interval, and it widens what Modify
    ''' lets the user edit outside SYSMODE 0 and 2.
    ''' </summary>
    Private m_HQSJobEditable As Boolean = False

    Private haba1(2) As SizeF
    Private haba2(2) As SizeF
    Private haba3(2) As SizeF
    ''' <summary>
    ''' Fallback equipment code for Append when cmbEquipCode cannot select the active row's
    ''' equipment; Append clears it afterwards, together with orgItemCode.
    ''' </summary>
    Private orgEquipCode As String = ""
    Private orgItemCode As String = ""
    Private ctmEquipCode As String = ""
    Private ctmItemCode As String = ""

    Public Sub New()

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        lblSMS.Text = glbAppOpt.strCatTitle
        ' LANG 1 replaces the designer captions with Japanese ones; any other value keeps the
        ' designer text and only changes the history legend or the second tab caption.
        If (glbAppInfo.LANG = 1) Then
            Me.Text = "作業手順"
            setJText(Me.tabWorkProc.TabPages(0), "作業手順", True, 0)       '作業手順
            If (glbAppInfo.SPICS_LINK = True) Then
                setJText(Me.tabWorkProc.TabPages(1), "作業履歴", True, 0)   '作業履歴
            Else
                setJText(Me.tabWorkProc.TabPages(1), "作業履歴及び使用部品", True, 0)   '作業履歴及び使用部品
            End If

            setJText(Me.lblCode, "コード", True, 0)                      'コード
            setJText(Me.lblItemName, "作業項目", True, -1)          '作業項目
            setJText(Me.lblInterval, "作業間隔", True, 0)                '作業間隔
            setJText(Me.lblPIC, "担当", True, 0)                        '担当
            setJText(Me.lblWorker, "作業区分", True, 0)                  '作業区分
            setJText(Me.chkDD, "入渠修理", True, 0)                      '入渠修理
            setJText(Me.chkSC, "乗組員作業", True, 0)                     '乗組員作業
            setJText(Me.chkPH, "修理業者", True, 0)                      '修理業者
            setJText(Me.chkPointedI, "検査官からの指摘項目", True, 0)
            setJText(Me.lblWorkProc, "作業手順", True, 0)               '作業手順
            setJText(Me.lblDueDate, "作業期日", True, 0)

            setJText(Me.grpInstruct, "説明書", True, 0)
            setJText(Me.btnMan, "作業手順", True, 0)
            setJText(Me.btnOpe, "取扱説明", True, 0)
            setJText(Me.btnSrvice, "サービス情報", True, 0)
            setJText(Me.grpParts, "部品", True, 0)
            setJText(Me.btnCodeBK, "コード表", True, 0)
            setJText(Me.chkAttach, "添付ファイル", True, 0)

            setJText(Me.lblWorkH, "作業履歴", True, 0)                    '作業履歴
            ' With SPICS_LINK, the history grid and the consumed-parts grid get Japanese column
            ' headers, plus a legend for the report codes.
            If (glbAppInfo.SPICS_LINK = True) Then
                Dim suppText As String
                suppText = "DR:入渠修理  PR:未解決項目  CL:未解決事項の解決  SC:本船からのコメント  CC:会社からのコメント  AT:添付ファイル"
                setJText(Me.lblGuide_WH, suppText, True, 0.5)         '作業履歴
                With Me.sprWorkH.Sheets(0).ColumnHeader
                    .Cells(0, 0).Text = "作業日"
                    .Cells(0, 1).Text = "報告書種別"
                    .Cells(0, 2).Text = "ファイルNo"
                    .Cells(0, 3).Text = "航海No"
                    .Cells(0, 4).Text = "DR"
                End With

                setJText(Me.lblCsmSpareParts, "使用部品", True, 0)
                setJText(Me.btnMakeParts, "部品申請書作成", True, 0)

                With Me.sprCSP.Sheets(0).ColumnHeader
                    .Cells(0, 0).Text = "コード"
                    .Cells(0, 2).Text = "名称"
                    .Cells(0, 3).Text = "部品コード"
                    .Cells(0, 4).Text = "単位"
                    .Cells(0, 5).Text = "使用中"
                    .Cells(0, 6).Text = "標準在庫"
                    .Cells(0, 7).Text = "使用数"
                End With

            End If
            setJText(Me.btnPrev, "<< 戻る", True, 0)
            setJText(Me.btnNext, "次へ >>", True, 0)

            setJText(Me.btnModify, "修正", True, 0)
            setJText(Me.btnAppend, "追加", True, 0)
            setJText(Me.btnDelete, "削除", True, 0)
            setJText(Me.btnSave, "保存", True, 0)
            setJText(Me.btnCancel, "キャンセル", True, 0)
            setJText(Me.btnAttach, "添付ファイル", True, 0)
            setJText(Me.btnPrint, "印刷", True, 0)
            setJText(Me.btnPreview, "印刷プレビュー", True, -2.5)
            setJText(Me.btnClose, "閉じる", True, 0)
        Else
            If (glbAppInfo.SPICS_LINK = True) Then
                lblGuide_WH.Text = "DR:Docking Repair  PR:Pending for Repair  CL:All Pending Cleared  SC:Ship's Comment  CC:Company's Comment  ATx:Attachment(S:Ship's C:Company's)"
            Else
                Me.tabWorkProc.TabPages(1).Text = "Work History"
            End If
        End If

        ' The make-parts button stays visible only in SYSMODE 0 for an AUTHOR other than 5; every
        ' other SYSMODE hides it.
        If (glbAppInfo.SPICS_LINK = True) Then
            Me.sprWorkH.Sheets(0).ColumnHeader.Cells(0, 4).Text = "DR"
            Select Case glbAppInfo.SYSMODE
                Case 0
                    If glbAppInfo.AUTHOR = 5 Then
                        Me.btnMakeParts.Visible = False
                    End If
                Case Else
                    Me.btnMakeParts.Visible = False
            End Select

        End If
        ' The instruction and parts groups start hidden and appear only in SYSMODE 0 when
        ' OPTION_FLAG10 is not "0". The LCA/USE INI entry then decides whether they are usable or
        ' shown disabled.
        Me.grpInstruct.Visible = False
        Me.grpParts.Visible = False

        Select Case glbAppInfo.SYSMODE
            Case 0
                If (getOptionValue("OPTION_FLAG10") <> "0") Then
                    Me.grpInstruct.Visible = True
                    Me.grpParts.Visible = True
                    If (GetINIValue("LCA", "USE", "") = "1") Then
                        Me.grpInstruct.Enabled = True
                        Me.grpParts.Enabled = True
                    Else
                        Me.grpInstruct.Enabled = False
                        Me.grpParts.Enabled = False
                    End If
                End If
        End Select


        '1.2.2.1
        EditType = 0
        ' EditType becomes 1 only when SYSTEM_FLAG10 is set and OPTION_FLAG7 is "1"; otherwise it
        ' stays 0.
        If (getSystemFlag("SYSTEM_FLAG10") = True And getOptionValue("OPTION_FLAG7") = "1") Then
            EditType = 1
        End If

        ' The form starts in the non-editing state; Shown may switch it into edit mode after it
        ' appears.
        Call setNoEditMode()
        EditMode = 0

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    Private Sub frmWorkProc_ChangeUICues(ByVal sender As Object, ByVal e As System.Windows.Forms.UICuesEventArgs) Handles Me.ChangeUICues
    End Sub

    Private Sub frmWorkProc_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' A non-zero open request is used once: it is copied into EditMode and reset, so the next
        ' opening starts idle. EditMode must be set before btnAppend_Click runs, because that
        ' method reads it. For example, request 3 makes Append treat the item as an H00 job with a
        ' due date, and Append then sets EditMode to 2.
        If (glbWorkProcOpenEvent <> 0) Then
            EditMode = CShort(glbWorkProcOpenEvent)
            glbWorkProcOpenEvent = 0
            Select Case EditMode
                Case 1
                    Call btnModify_Click(Me.btnModify, New System.EventArgs)
                Case 2, 3
                    Call btnAppend_Click(btnAppend, New System.EventArgs)
                Case Else
            End Select
        End If
    End Sub

    Private Sub frmWorkProc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' glbSkipEvnt stays True while the lists and views are filled, and is lowered at the end.
        glbSkipEvnt = True


        Call setComboList()
        Call Set_WorkProc_View()
        ' Load runs before Shown, so glbWorkProcOpenEvent still holds the request here; an append
        ' request (2) skips filling the history view.
        If (glbWorkProcOpenEvent <> 2) Then
            Call Set_WorkRep_View()
        End If
        If (glbAppInfo.SPICS_LINK = True) Then
            ' The timer starts only when set_Csmd_View(-1) returns True. Without SPICS_LINK, the
            ' consumed-parts controls are hidden and the history grid is lengthened to 430 to fill
            ' their space.
            If Me.set_Csmd_View(-1) = True Then
                Me.Timer1.Enabled = True
            End If
        Else
            Me.lblCsmSpareParts.Visible = False
            Me.btnMakeParts.Visible = False
            Me.sprCSP.Visible = False
            Me.sprWorkH.Height = 430
        End If

        glbSkipEvnt = False
    End Sub


    Private Sub frmWorkProc_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The three date combos are passed to subDispose before the form itself is disposed.
        Call subDispose(cmbDT1)
        Call subDispose(cmbDT2)
        Call subDispose(cmbDT3)

        Me.Dispose()

    End Sub

    Private Sub tabWorkProc_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tabWorkProc.Selecting
        ' Save is visible only in edit state, so this keeps the user on the procedure page until
        ' the edit is saved or cancelled.
        If (Me.btnSave.Visible = True And e.TabPageIndex <> 0) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        Dim sprTarget As FarPoint.Win.Spread.FpSpread
        Dim i As Integer

        ' Open mode 0 walks frmMain.sprLTP, and a pending edit must first pass
        ' CheckAndSaveWorkProc; any other mode walks sprSTP with no save step.
        Select Case (glbWorkProcOpenMode)
            Case 0
                If Me.btnSave.Visible = True Then
                    If CheckAndSaveWorkProc() = False Then
                        Exit Sub
                    End If
                End If
                sprTarget = frmMain.sprLTP
            Case Else
                sprTarget = frmMain.sprSTP
        End Select
        If (sprTarget.Sheets(0).ActiveRowIndex > 0) Then
            ' Rows whose first column decodes to "D" are skipped. Example: with the active row at
            ' 5 and rows 4 and 3 marked "D", the move lands on row 2. If every row above is "D",
            ' the loop leaves i at -1 and nothing moves.
            If (DECODE_Str(sprTarget.Sheets(0).GetValue(sprTarget.Sheets(0).ActiveRowIndex - 1, 0), 0) = "D") Then
                For i = sprTarget.Sheets(0).ActiveRowIndex - 1 To 0 Step -1
                    If (DECODE_Str(sprTarget.Sheets(0).GetValue(i, 0), 0) <> "D") Then
                        Exit For
                    End If
                Next
                If (i < 0) Then
                    Exit Sub
                End If
                sprTarget.Sheets(0).ActiveRowIndex = i
            Else
                sprTarget.Sheets(0).ActiveRowIndex -= 1
            End If
            sprTarget.ShowActiveCell(VerticalPosition.Nearest, HorizontalPosition.Left)
            sprTarget.Sheets(0).AddSelection(sprTarget.Sheets(0).ActiveRowIndex, 0, 1, 1)
            ' The status shows a 1-based position over the row count; for example, row index 2 of
            ' 40 rows gives "3 / 40".
            frmMain.stsDBSIZE.Text = (sprTarget.Sheets(0).ActiveRowIndex + 1).ToString + " / " + sprTarget.Sheets(0).RowCount.ToString
            frmMain.StatusStrip1.Refresh()
            Me.SuspendLayout()
            ' The views are rebuilt for the new active row inside SuspendLayout/ResumeLayout; if
            ' EditMode is still 1, modify mode is entered again so the new row opens editable.
            Call Set_WorkProc_View()
            Call Set_WorkRep_View()
            If (glbAppInfo.SPICS_LINK = True) Then
                Call set_Csmd_View(-1)
            End If
            If EditMode = 1 Then
                Me.btnModify.PerformClick()
            End If
            Me.ResumeLayout()
        End If
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Dim sprTarget As FarPoint.Win.Spread.FpSpread
        Dim i As Integer

        Select Case (glbWorkProcOpenMode)
            Case 0
                If Me.btnSave.Visible = True Then
                    If CheckAndSaveWorkProc() = False Then
                        Exit Sub
                    End If
                End If
                sprTarget = frmMain.sprLTP
            Case Else
                sprTarget = frmMain.sprSTP
        End Select
        ' Mirror of Prev, moving down. Example: with 10 rows, the active row at 7 and rows 8 and 9
        ' marked "D", the loop runs past the end and leaves i at 10. That equals RowCount, so the
        ' move is abandoned.
        If (sprTarget.Sheets(0).ActiveRowIndex < sprTarget.Sheets(0).RowCount - 1) Then
            If (DECODE_Str(sprTarget.Sheets(0).GetValue(sprTarget.Sheets(0).ActiveRowIndex + 1, 0), 0) = "D") Then
                For i = sprTarget.Sheets(0).ActiveRowIndex + 1 To sprTarget.Sheets(0).RowCount - 1 Step 1
                    If (DECODE_Str(sprTarget.Sheets(0).GetValue(i, 0), 0) <> "D") Then
                        Exit For
                    End If
                Next
                If (i >= sprTarget.Sheets(0).RowCount) Then
                    Exit Sub
                End If
                sprTarget.Sheets(0).ActiveRowIndex = i
            Else
                sprTarget.Sheets(0).ActiveRowIndex += 1
            End If
            sprTarget.ShowActiveCell(VerticalPosition.Nearest, HorizontalPosition.Left)
            sprTarget.Sheets(0).AddSelection(sprTarget.Sheets(0).ActiveRowIndex, 0, 1, 1)
            frmMain.stsDBSIZE.Text = (sprTarget.Sheets(0).ActiveRowIndex + 1).ToString + " / " + sprTarget.Sheets(0).RowCount.ToString
            frmMain.StatusStrip1.Refresh()
            Me.SuspendLayout()
            Call Set_WorkProc_View()
            Call Set_WorkRep_View()
            If (glbAppInfo.SPICS_LINK = True) Then
                Call set_Csmd_View(-1)
            End If
            If EditMode = 1 Then
                Me.btnModify.PerformClick()
            End If
            Me.ResumeLayout()
        End If
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click

        ' The green page background and the visible Save/Cancel pair mark edit state; Close stays
        ' disabled until the edit ends.
        Me.TabPageWP.BackColor = Color.PaleGreen

        btnModify.Visible = False
        btnAppend.Visible = False
        btnDelete.Visible = False
        btnPrint.Enabled = False
        btnPreview.Enabled = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Enabled = False

        ' OPTION_FLAG13 first decides whether the procedure text is editable; later branches can
        ' still open it for HQS jobs.
        If getOptionValue("OPTION_FLAG13") = "1" Then
            txtWorkProc.ReadOnly = False
        Else
            txtWorkProc.ReadOnly = True
        End If

        ' With OPTION_FLAG7 set to "1", code, name, interval, unit, department, PIC, SMS fields
        ' and flags all open. Otherwise, SYSMODE 0 and 2 open only the PIC, and other modes open
        ' name, procedure, department and PIC only for an HQS job.
        If getOptionValue("OPTION_FLAG7") = "1" Then
            txtItemCode.ReadOnly = False    '項目コード
            txtItemName.ReadOnly = False
            txtInterval.ReadOnly = False
            cmbUnit.Enabled = True
            Select Case (glbAppInfo.SYSMODE)
                Case 0, 2
                    Me.cmbDEPT.Enabled = True         'Dept
                    Me.cmbPIC.Enabled = True           'PIC
                Case Else
                    Me.cmbDEPT.Enabled = True         'Dept
                    Me.cmbPIC.Enabled = True           'PIC
            End Select
            cmbSMS1.Enabled = True
            cmbSMS2.Enabled = True
            cmbSMS3.Enabled = True
            chkDD.AutoCheck = True
            chkSC.AutoCheck = True
            chkPH.AutoCheck = True
            chkPointedI.AutoCheck = True
        Else
            Select Case (glbAppInfo.SYSMODE)
                Case 0, 2
                    cmbPIC.Enabled = True           'PIC
                Case Else
                    If (m_HQSJobEditable = True) Then
                        txtItemName.ReadOnly = False
                        txtWorkProc.ReadOnly = False
                        Me.cmbDEPT.Enabled = True         'Dept
                        Me.cmbPIC.Enabled = True           'PIC
                    End If
            End Select
        End If

        EditMode = 1

        ' Under OPTION_FLAG7, an active row of frmMain.sprLTP marked "D" cannot be modified: the
        ' message is shown and the form returns to the idle state with EditMode 0.
        If getOptionValue("OPTION_FLAG7") = "1" Then
            If (DECODE_Str(frmMain.sprLTP.Sheets(0).GetValue(frmMain.sprLTP.Sheets(0).ActiveRowIndex, 0), 0) = "D") Then
                glbMSG = setIfLangText("Select one item which should be deleted.", "削除済みの作業項目が選択されています。")
                gclsMessageBox.Show(glbMSG, _
                                    glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
                Call setNoEditMode()
                EditMode = 0
                Exit Sub
            Else
                txtInterval.SelectAll()
                txtInterval.Focus()
            End If
        Else
            Select Case (glbAppInfo.SYSMODE)
                Case 0, 2
                    cmbPIC.SelectAll()
                    cmbPIC.Focus()
                Case Else
                    If getOptionValue("OPTION_FLAG13") = "1" Then
                        txtWorkProc.Focus()
                    End If
            End Select
        End If

        ' An HQS job also gets an editable due date, and in SYSMODE 1 an editable procedure text
        ' whatever OPTION_FLAG13 says.
        If (m_HQSJobEditable = True) Then
            Me.dtpDueDate.Enabled = True
            If (glbAppInfo.SYSMODE = 1) Then
                txtWorkProc.ReadOnly = False
            End If
        End If

        ' Editing happens on the first page; the item code shown before any change is kept in
        ' OldItemCode.
        Me.tabWorkProc.SelectedIndex = 0
        OldItemCode = txtItemCode.Text
    End Sub

    Private Sub btnAppend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAppend.Click

        Dim EquipCode As String

        ' EditMode 3 turns the HQS flag on, and once on it stays on for later appends from this
        ' form. The due-date controls are shown or hidden to match the flag.
        If (EditMode = 3) Or (m_HQSJobEditable = True) Then
            m_HQSJobEditable = True
            Me.dtpDueDate.Visible = True
            Me.lblDueDate.Visible = True
            Me.dtpDueDate.Enabled = True
        Else
            m_HQSJobEditable = False
            Me.dtpDueDate.Visible = False
            Me.lblDueDate.Visible = False
            Me.dtpDueDate.Enabled = False
        End If

        ' The default equipment is column 1 of the active sprLTP row, or the first cmbEquipCode
        ' entry's EQUIP_CODE when no row is active. If the combo holds no matching value,
        ' orgEquipCode is tried instead.
        If frmMain.sprLTP.Sheets(0).ActiveRowIndex < 0 Then
            Dim ddr1 As DataRow = CType(cmbEquipCode.Items(0), DataRowView).Row
            EquipCode = CStr(ddr1("EQUIP_CODE"))
        Else
            EquipCode = CStr(frmMain.sprLTP.Sheets(0).GetValue(frmMain.sprLTP.Sheets(0).ActiveRowIndex, 1))
        End If

        Me.TabPageWP.BackColor = Color.PaleGreen

        Me.cmbEquipCode.SelectedValue = EquipCode
        If Me.cmbEquipCode.SelectedValue Is Nothing Then
            Me.cmbEquipCode.SelectedValue = orgEquipCode
        End If
        Me.txtItemName.Text = ""
        ' HQS items start with code "H00" and no interval; ordinary items start with interval 1
        ' and unit "M".
        If (m_HQSJobEditable = True) Then
            Me.txtItemCode.Text = "H00"
            Me.txtItemName.Text = ""
            Me.lblInterval.Visible = False
            Me.txtInterval.Visible = False
            Me.cmbUnit.Visible = False
            Me.txtInterval.Text = ""
            Me.cmbUnit.Text = ""
        Else
            Me.txtItemCode.Text = ""
            Me.lblInterval.Visible = True
            Me.txtInterval.Visible = True
            Me.cmbUnit.Visible = True
            Me.txtInterval.Text = "1"
            Me.cmbUnit.Text = "M"
        End If
        orgEquipCode = ""
        orgItemCode = ""
        ' Department defaults to "D" when INIT_DEPT is 0 and to "E" otherwise; chkSC is the only
        ' flag pre-checked.
        Me.cmbDEPT.Text = CStr(IIf(glbAppInfo.INIT_DEPT = 0, "D", "E"))
        Me.cmbPIC.Text = ""
        Me.cmbSMS1.SelectedValue = ""
        Me.cmbSMS2.SelectedValue = ""
        Me.cmbSMS3.SelectedValue = ""
        Me.chkDD.Checked = False
        Me.chkSC.Checked = True
        Me.chkPH.Checked = False
        Me.chkPointedI.Checked = False
        Me.txtWorkProc.Text = ""

        Me.btnModify.Visible = False
        Me.btnAppend.Visible = False
        Me.btnDelete.Visible = False
        Me.btnPrint.Enabled = False
        Me.btnPreview.Enabled = False
        Me.btnSave.Visible = True
        Me.btnCancel.Visible = True
        Me.btnClose.Enabled = False

        ' Unlike Modify, Append opens every field, including the equipment combo, whatever the
        ' option flags say.
        Me.cmbEquipCode.Enabled = True
        Me.txtItemCode.ReadOnly = False
        Me.txtItemName.ReadOnly = False
        Me.txtInterval.ReadOnly = False
        Me.cmbUnit.Enabled = True
        Me.cmbDEPT.Enabled = True         'Dept
        Me.cmbPIC.Enabled = True           'PIC
        Me.cmbSMS1.Enabled = True
        Me.cmbSMS2.Enabled = True
        Me.cmbSMS3.Enabled = True
        Me.txtWorkProc.ReadOnly = False
        chkDD.AutoCheck = True
        chkSC.AutoCheck = True
        chkPH.AutoCheck = True
        chkPointedI.AutoCheck = True
        ' EditMode 2 marks an append, including one started by open request 3.
        EditMode = 2
        Me.cmbEquipCode.Focus()

    End Sub

End Class
