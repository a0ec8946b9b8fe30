<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tabPageMenuSBS As System.Windows.Forms.TabPage
    Friend WithEvents tabPageMenuHQS As System.Windows.Forms.TabPage
    Friend WithEvents grpIHE_HQS As System.Windows.Forms.GroupBox
    Friend WithEvents tabIEH_HQS As System.Windows.Forms.TabControl
    Friend WithEvents tabPageIHEWR_HQS As System.Windows.Forms.TabPage
    Friend WithEvents tabPageIHELTP_HQS As System.Windows.Forms.TabPage
    Friend WithEvents tabPageIHEOS_HQS As System.Windows.Forms.TabPage
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents pnlMenu1_HQS As System.Windows.Forms.Panel
    Friend WithEvents sprSHIP_HQS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSHIP_HQS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents tabPageLTP As System.Windows.Forms.TabPage
    Friend WithEvents tabPageSTP As System.Windows.Forms.TabPage
    Friend WithEvents tabPageWORK As System.Windows.Forms.TabPage
    Friend WithEvents tabPageRUNHR As System.Windows.Forms.TabPage
    Friend WithEvents pnlMenu1_SBS As System.Windows.Forms.Panel
    Friend WithEvents sprSHIP_SBS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSHIP_SBS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents grpIHE_SBS As System.Windows.Forms.GroupBox
    Friend WithEvents tabIEH_SBS As System.Windows.Forms.TabControl
    Friend WithEvents sprIEHWR_SBS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprIEHWR_SBS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents tabPageIHELTP_SBS As System.Windows.Forms.TabPage
    Friend WithEvents sprIEHLTP_SBS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprIEHLTP_SBS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents tabPageIHEOS_SBS As System.Windows.Forms.TabPage
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblGR_SBS As System.Windows.Forms.Label
    Friend WithEvents lblBR_SBS As System.Windows.Forms.Label
    Friend WithEvents lblBW_SBS As System.Windows.Forms.Label
    Friend WithEvents lblRD_SBS As System.Windows.Forms.Label
    Friend WithEvents grpIEHOSNOTE_HQS As System.Windows.Forms.GroupBox
    Friend WithEvents lblOSTNOTE_HQS As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblGR_HQS As System.Windows.Forms.Label
    Friend WithEvents lblBR_HQS As System.Windows.Forms.Label
    Friend WithEvents lblBW_HQS As System.Windows.Forms.Label
    Friend WithEvents lblRD_HQS As System.Windows.Forms.Label
    Friend WithEvents grpIEHOSNOTE_SBS As System.Windows.Forms.GroupBox
    Friend WithEvents lblOSTNOTE_SBS As System.Windows.Forms.Label
    Friend WithEvents chartIEHOS_HQS As C1.Win.C1Chart.C1Chart
    Friend WithEvents lblShip As System.Windows.Forms.Label
    Friend WithEvents chartIEHOS_SBS As C1.Win.C1Chart.C1Chart
    Friend WithEvents sprIEHOS_SBS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprIEHOS_SBS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grpLTP As System.Windows.Forms.Panel
    Friend WithEvents lblSHIP_LTP As System.Windows.Forms.Label
    Friend WithEvents btnCodeSerch_LTP As System.Windows.Forms.Button
    Friend WithEvents btnUpdatePlan_LTP As System.Windows.Forms.Button
    Friend WithEvents btnWP_LTP As System.Windows.Forms.Button
    Friend WithEvents grpViewterm_LTP As System.Windows.Forms.GroupBox
    Friend WithEvents btnDelete_LTP As System.Windows.Forms.Button
    Friend WithEvents btnAppend_LTP As System.Windows.Forms.Button
    Friend WithEvents btnModify_LTP As System.Windows.Forms.Button
    Friend WithEvents lblUpdateByT_LTP As System.Windows.Forms.Label
    Friend WithEvents lblUpdatedBy_LTP As System.Windows.Forms.Label
    Friend WithEvents lblApprovedByT_LTP As System.Windows.Forms.Label
    Friend WithEvents lblUpdateOnT_LTP As System.Windows.Forms.Label
    Friend WithEvents lblApplovedBy_LTP As System.Windows.Forms.Label
    Friend WithEvents btnPreview_LTP As System.Windows.Forms.Button
    Friend WithEvents btnPrint_LTP As System.Windows.Forms.Button
    Friend WithEvents btnFilter_LTP As System.Windows.Forms.Button
    Friend WithEvents lblApplovedOn_LTP As System.Windows.Forms.Label
    Friend WithEvents lblUpdatedOn_LTP As System.Windows.Forms.Label
    Friend WithEvents lblApprovedOnT_LTP As System.Windows.Forms.Label
    Friend WithEvents btnMenu_LTP As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblMarkWCD_LTP As System.Windows.Forms.Label
    Friend WithEvents lblWCD_LTP As System.Windows.Forms.Label
    Friend WithEvents lblMarkDD_LTP As System.Windows.Forms.Label
    Friend WithEvents lblDD_LTP As System.Windows.Forms.Label
    Friend WithEvents lblMarkOD_LTP As System.Windows.Forms.Label
    Friend WithEvents lblOD_LTP As System.Windows.Forms.Label
    Friend WithEvents lblMarkPOST_LTP As System.Windows.Forms.Label
    Friend WithEvents lblPOST_LTP As System.Windows.Forms.Label
    Friend WithEvents sprLTP_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents FlowLayoutPanel4 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents opt12Y_LTP As System.Windows.Forms.RadioButton
    Friend WithEvents opt6Y_LTP As System.Windows.Forms.RadioButton
    Friend WithEvents optNext1Y_LTP As System.Windows.Forms.RadioButton
    Friend WithEvents opt1Y_LTP As System.Windows.Forms.RadioButton
    Friend WithEvents stsDBSIZE As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents grpSTP As System.Windows.Forms.Panel
    Friend WithEvents pnlMarkNote_STP As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblMarkWCD_STP As System.Windows.Forms.Label
    Friend WithEvents lblWCD_STP As System.Windows.Forms.Label
    Friend WithEvents lblMarkDD_STP As System.Windows.Forms.Label
    Friend WithEvents lblDD_STP As System.Windows.Forms.Label
    Friend WithEvents lblMarkOD_STP As System.Windows.Forms.Label
    Friend WithEvents lblOD_STP As System.Windows.Forms.Label
    Friend WithEvents lblMarkPOST_STP As System.Windows.Forms.Label
    Friend WithEvents lblPOST_STP As System.Windows.Forms.Label
    Friend WithEvents btnMenu_STP As System.Windows.Forms.Button
    Friend WithEvents btnPreview_STP As System.Windows.Forms.Button
    Friend WithEvents btnPrint_STP As System.Windows.Forms.Button
    Friend WithEvents btnFilter_STP As System.Windows.Forms.Button
    Friend WithEvents btnPeriod_STP As System.Windows.Forms.Button
    Friend WithEvents btnCodeSerch_STP As System.Windows.Forms.Button
    Friend WithEvents btnReportInput_STP As System.Windows.Forms.Button
    Friend WithEvents btnWP_STP As System.Windows.Forms.Button
    Friend WithEvents lblSHIP_STP As System.Windows.Forms.Label
    Friend WithEvents grpViewterm_STP As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel6 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents optAllItem_STP As System.Windows.Forms.RadioButton
    Friend WithEvents OptOverDue_STP As System.Windows.Forms.RadioButton
    Friend WithEvents optManthlyPlan_STP As System.Windows.Forms.RadioButton
    Friend WithEvents lblPeriodSepa_STP As System.Windows.Forms.Label
    Friend WithEvents lblReportInput_STP As System.Windows.Forms.Label
    Friend WithEvents dtpWorkDate_STP As System.Windows.Forms.DateTimePicker
    Friend WithEvents sprSTP As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSTP_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblPeriodTo_STP As System.Windows.Forms.Label
    Friend WithEvents lblPeriodFrom_STP As System.Windows.Forms.Label
    Friend WithEvents lblNonCritical_SBS As System.Windows.Forms.Label
    Friend WithEvents lblNonCritical_HQS As System.Windows.Forms.Label
    Friend WithEvents grpWorkH As System.Windows.Forms.Panel
    Friend WithEvents chklbl_WH As System.Windows.Forms.CheckBox
    Friend WithEvents btnModify_WH As System.Windows.Forms.Button
    Friend WithEvents lblGuide_WH As System.Windows.Forms.Label
    Friend WithEvents btnMenu_WH As System.Windows.Forms.Button
    Friend WithEvents btnPreview_WH As System.Windows.Forms.Button
    Friend WithEvents btnPrint_WH As System.Windows.Forms.Button
    Friend WithEvents btnFilter_WH As System.Windows.Forms.Button
    Friend WithEvents btnSort_WH As System.Windows.Forms.Button
    Friend WithEvents btnCodeSerch_WH As System.Windows.Forms.Button
    Friend WithEvents btnApprove_WH As System.Windows.Forms.Button
    Friend WithEvents btnDetailWR_WH As System.Windows.Forms.Button
    Friend WithEvents lblSHIP_WH As System.Windows.Forms.Label
    Friend WithEvents sprWH As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprWH_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnDelete_WH As System.Windows.Forms.Button
    Friend WithEvents btnApproveAll_WH As System.Windows.Forms.Button
    Friend WithEvents btnQuit_WH As System.Windows.Forms.Button
    Friend WithEvents lblApprovedBy_WH As System.Windows.Forms.Label
    Friend WithEvents grpERH As System.Windows.Forms.Panel
    Friend WithEvents dtpUpdateon_ERH As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblUpdateon_ERH As System.Windows.Forms.Label
    Friend WithEvents btnMenu_ERH As System.Windows.Forms.Button
    Friend WithEvents btnPreview_ERH As System.Windows.Forms.Button
    Friend WithEvents btnPrint_ERH As System.Windows.Forms.Button
    Friend WithEvents btnCancel_ERH As System.Windows.Forms.Button
    Friend WithEvents btnSave_ERH As System.Windows.Forms.Button
    Friend WithEvents btnUpdate_ERH As System.Windows.Forms.Button
    Friend WithEvents lblSHIP_ERH As System.Windows.Forms.Label
    Friend WithEvents sprERH As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprERH_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents tabPageIHEWR_SBS As System.Windows.Forms.TabPage
    Friend WithEvents sprIEHWR_HQS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprIEHWR_HQS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprIEHLTP_HQS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprIEHLTP_HQS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprIEHOS_HQS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprIEHOS_HQS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblFilterSMS As System.Windows.Forms.Label
    Friend WithEvents btnQuit_STP As System.Windows.Forms.Button
    Friend WithEvents sprLTP As FarPoint.Win.Spread.FpSpread
    Friend WithEvents txtlApproveUser_WH As System.Windows.Forms.Label
    Friend WithEvents dtptUpdateon_ERH As Windows.Forms.MaskedTextBox
    Friend WithEvents outstdNote_STP As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblOutStdg_STP As System.Windows.Forms.Label
    Friend WithEvents sprOuts_STP As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOuts_STP_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblState_ERH As System.Windows.Forms.Label
    Friend WithEvents TabPageNotice As System.Windows.Forms.TabPage
    Friend WithEvents grpNotice As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel5 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblMarkOD_Notice As System.Windows.Forms.Label
    Friend WithEvents lblOD_Notice As System.Windows.Forms.Label
    Friend WithEvents btnMenu_Notice As System.Windows.Forms.Button
    Friend WithEvents btnPreview_Notice As System.Windows.Forms.Button
    Friend WithEvents btnPrint_Notice As System.Windows.Forms.Button
    Friend WithEvents btnFilter_Notice As System.Windows.Forms.Button
    Friend WithEvents btnCodeSerch_Notice As System.Windows.Forms.Button
    Friend WithEvents btnAcknowledged As System.Windows.Forms.Button
    Friend WithEvents lblSHIP_Notice As System.Windows.Forms.Label
    Friend WithEvents sprNotice As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprNotice_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnAcknowledgedQuit As System.Windows.Forms.Button
    Friend WithEvents chklblNotice As System.Windows.Forms.CheckBox
    Friend WithEvents lblUpdatedOn_Notice As System.Windows.Forms.Label
    Friend WithEvents lblUpdateOn_Notice As System.Windows.Forms.Label
    Friend WithEvents chkRate As System.Windows.Forms.CheckBox
    Friend WithEvents btnDetail_ERH As System.Windows.Forms.Button
    Friend WithEvents optOutStanding_STP As System.Windows.Forms.RadioButton
    Friend WithEvents grpRunHView As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel7 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents rbtnRunH1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnRunH2 As System.Windows.Forms.RadioButton
    Friend WithEvents btnUpdatePlan_LTPR As System.Windows.Forms.Button
    Friend WithEvents optPostpone_STP As RadioButton
    Friend WithEvents TabPageMemuPICS As TabPage
    Friend WithEvents grpIHE_PICS As GroupBox
    Friend WithEvents tabIEH_PICS As TabControl
    Friend WithEvents tabPageIHEWR_PICS As TabPage
    Friend WithEvents sprIEHWR_PICS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprIEHWR_PICS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents tabPageIHELTP_PICS As TabPage
    Friend WithEvents sprIEHLTP_PICS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprIEHLTP_PICS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents tabPageIHEOS_PICS As TabPage
    Friend WithEvents chartIEHOS_PICS As C1.Win.C1Chart.C1Chart
    Friend WithEvents sprIEHOS_PICS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprIEHOS_PICS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grpIEHOSNOTE_PICS As GroupBox
    Friend WithEvents lblOSTNOTE_PICS As Label
    Friend WithEvents FlowLayoutPanel8 As FlowLayoutPanel
    Friend WithEvents lblNonCritical_PICS As Label
    Friend WithEvents lblGR_PICS As Label
    Friend WithEvents lblBR_PICS As Label
    Friend WithEvents lblBW_PICS As Label
    Friend WithEvents lblRD_PICS As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents sprSHIP_PICS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSHIP_PICS_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnReportRegist_STP As Button
    Friend WithEvents btnPDF_STP As Button
    Friend WithEvents lblIEH_HQS As Label
    Friend WithEvents btnRunHRep_PICS As Button
    Friend WithEvents btnRunHRep_HQS As Button
    Friend WithEvents btnRunHRep_SBS As Button
    Friend WithEvents btnCSV_STP As Button
    Friend WithEvents Panel6 As Panel
    Friend WithEvents lblSHIPView_PICS As Label
    Friend WithEvents rbtnSHIPdisp1_PICS As RadioButton
    Friend WithEvents rbtnSHIPdisp2_PICS As RadioButton
    Friend WithEvents Panel4 As Panel
    Friend WithEvents lblSHIPView_HQS As Label
    Friend WithEvents rbtnSHIPdisp1_HQS As RadioButton
    Friend WithEvents rbtnSHIPdisp2_HQS As RadioButton
    Friend WithEvents btnCSV_LTP As Button
    Friend WithEvents btnFreeReport_STP As Button
    Friend WithEvents btnIndicatedItem_SBS As Button
    Friend WithEvents optIndicated_STP As RadioButton
    Friend WithEvents btnIndicatedItem_HQS As Button
    Friend WithEvents btnSN2Link As Button
    Friend WithEvents btnConfirm2All_WH As Button

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components) With {.Interval = 500}
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.SuspendLayout()
        Me.sprIEHWR_SBS = New FarPoint.Win.Spread.FpSpread With {.Name = "sprIEHWR_SBS", .Dock = DockStyle.Fill}
        Me.sprIEHLTP_SBS = New FarPoint.Win.Spread.FpSpread With {.Name = "sprIEHLTP_SBS", .Dock = DockStyle.Fill}
        Me.sprSHIP_SBS = New FarPoint.Win.Spread.FpSpread With {.Name = "sprSHIP_SBS", .Dock = DockStyle.Fill}
        Me.sprIEHWR_HQS = New FarPoint.Win.Spread.FpSpread With {.Name = "sprIEHWR_HQS", .Dock = DockStyle.Fill}
        Me.sprIEHLTP_HQS = New FarPoint.Win.Spread.FpSpread With {.Name = "sprIEHLTP_HQS", .Dock = DockStyle.Fill}
        Me.sprSHIP_HQS = New FarPoint.Win.Spread.FpSpread With {.Name = "sprSHIP_HQS", .Dock = DockStyle.Fill}
        Me.sprIEHWR_PICS = New FarPoint.Win.Spread.FpSpread With {.Name = "sprIEHWR_PICS", .Dock = DockStyle.Fill}
        Me.sprIEHLTP_PICS = New FarPoint.Win.Spread.FpSpread With {.Name = "sprIEHLTP_PICS", .Dock = DockStyle.Fill}
        Me.sprSHIP_PICS = New FarPoint.Win.Spread.FpSpread With {.Name = "sprSHIP_PICS", .Dock = DockStyle.Fill}
        Me.sprIEHOS_SBS = New FarPoint.Win.Spread.FpSpread With {.Name = "sprIEHOS_SBS", .Location = New Point(4, 4), .Size = New Size(500, 330)}
        Me.chartIEHOS_SBS = New C1.Win.C1Chart.C1Chart With {.Name = "chartIEHOS_SBS", .Location = New Point(4, 340), .Size = New Size(500, 220)}
        Me.lblNonCritical_SBS = New System.Windows.Forms.Label With {.Name = "lblNonCritical_SBS", .Text = "Non-Critical", .AutoSize = True}
        Me.lblGR_SBS = New System.Windows.Forms.Label With {.Name = "lblGR_SBS", .Text = "Green : Value < 1%", .AutoSize = True}
        Me.lblBR_SBS = New System.Windows.Forms.Label With {.Name = "lblBR_SBS", .Text = "Blue : Value < 3%", .AutoSize = True}
        Me.lblBW_SBS = New System.Windows.Forms.Label With {.Name = "lblBW_SBS", .Text = "Brown : Value < 6%", .AutoSize = True}
        Me.lblRD_SBS = New System.Windows.Forms.Label With {.Name = "lblRD_SBS", .Text = "Red : Value >= 6%", .AutoSize = True}
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel With {.Name = "FlowLayoutPanel1", .Location = New Point(510, 4), .Size = New Size(160, 90), .FlowDirection = FlowDirection.TopDown}
        Me.FlowLayoutPanel1.Controls.AddRange(New Control() {Me.lblNonCritical_SBS, Me.lblGR_SBS, Me.lblBR_SBS, Me.lblBW_SBS, Me.lblRD_SBS})
        Me.lblOSTNOTE_SBS = New System.Windows.Forms.Label With {.Name = "lblOSTNOTE_SBS", .Text = """Outstanding"" is calculated from the data at the end of each month.", .Location = New Point(6, 18), .Size = New Size(150, 90)}
        Me.grpIEHOSNOTE_SBS = New System.Windows.Forms.GroupBox With {.Name = "grpIEHOSNOTE_SBS", .Text = "<Note>", .Location = New Point(510, 100), .Size = New Size(165, 115)}
        Me.grpIEHOSNOTE_SBS.Controls.AddRange(New Control() {Me.lblOSTNOTE_SBS})
        Me.tabPageIHEWR_SBS = New System.Windows.Forms.TabPage With {.Name = "tabPageIHEWR_SBS", .Text = "Work Report"}
        Me.tabPageIHEWR_SBS.Controls.AddRange(New Control() {Me.sprIEHWR_SBS})
        Me.tabPageIHELTP_SBS = New System.Windows.Forms.TabPage With {.Name = "tabPageIHELTP_SBS", .Text = "Long Term Plan"}
        Me.tabPageIHELTP_SBS.Controls.AddRange(New Control() {Me.sprIEHLTP_SBS})
        Me.tabPageIHEOS_SBS = New System.Windows.Forms.TabPage With {.Name = "tabPageIHEOS_SBS", .Text = "Outstanding"}
        Me.tabPageIHEOS_SBS.Controls.AddRange(New Control() {Me.sprIEHOS_SBS, Me.chartIEHOS_SBS, Me.FlowLayoutPanel1, Me.grpIEHOSNOTE_SBS})
        Me.tabIEH_SBS = New System.Windows.Forms.TabControl With {.Name = "tabIEH_SBS", .Dock = DockStyle.Fill}
        Me.tabIEH_SBS.Controls.AddRange(New Control() {Me.tabPageIHEWR_SBS, Me.tabPageIHELTP_SBS, Me.tabPageIHEOS_SBS})
        Me.grpIHE_SBS = New System.Windows.Forms.GroupBox With {.Name = "grpIHE_SBS", .Text = "Data Import/Export History", .Dock = DockStyle.Fill}
        Me.grpIHE_SBS.Controls.AddRange(New Control() {Me.tabIEH_SBS})
        Me.Panel2 = New System.Windows.Forms.Panel With {.Name = "Panel2", .Dock = DockStyle.Left, .Width = 510, .AutoScroll = True}
        Me.lblGuide1_SBS = New System.Windows.Forms.Label With {.Name = "lblGuide1_SBS", .Text = "How to use the system    [ ] shows the authority.", .Location = New Point(6, 6), .AutoSize = True}
        Me.lblGuide2_SBS = New System.Windows.Forms.Label With {.Name = "lblGuide2_SBS", .Text = "[A]:Administrator [B]:Approver [C]:Data Input [D]:Viewer", .Location = New Point(6, 24), .AutoSize = True}
        Me.PictureBox1 = New System.Windows.Forms.PictureBox With {.Name = "PictureBox1", .Location = New Point(10, 18), .Size = New Size(24, 24)}
        Me.btnChkSTP_SBS = New System.Windows.Forms.Button With {.Name = "btnChkSTP_SBS", .Text = "Check Work Progress  [D]", .Location = New Point(40, 16), .Size = New Size(420, 28)}
        Me.lblSagyou = New System.Windows.Forms.Label With {.Name = "lblSagyou", .Text = "Carry out maintenance and repair work", .Location = New Point(40, 48), .AutoSize = True}
        Me.PictureBox2 = New System.Windows.Forms.PictureBox With {.Name = "PictureBox2", .Location = New Point(10, 68), .Size = New Size(24, 24)}
        Me.btnInpWR_SBS = New System.Windows.Forms.Button With {.Name = "btnInpWR_SBS", .Text = "Input Work Report  [C]", .Location = New Point(40, 66), .Size = New Size(420, 28)}
        Me.PictureBox3 = New System.Windows.Forms.PictureBox With {.Name = "PictureBox3", .Location = New Point(10, 98), .Size = New Size(24, 24)}
        Me.btnApvWR_SBS = New System.Windows.Forms.Button With {.Name = "btnApvWR_SBS", .Text = "Approve Work Report  [B]", .Location = New Point(40, 96), .Size = New Size(420, 28)}
        Me.btnIndicatedItem_SBS = New System.Windows.Forms.Button With {.Name = "btnIndicatedItem_SBS", .Text = "Indicated Items", .Location = New Point(40, 126), .Size = New Size(420, 28), .Visible = False}
        Me.grpEveryday_SBS = New System.Windows.Forms.GroupBox With {.Name = "grpEveryday_SBS", .Text = "Daily Work", .Location = New Point(6, 44), .Size = New Size(490, 160)}
        Me.grpEveryday_SBS.Controls.AddRange(New Control() {Me.PictureBox1, Me.btnChkSTP_SBS, Me.lblSagyou, Me.PictureBox2, Me.btnInpWR_SBS, Me.PictureBox3, Me.btnApvWR_SBS, Me.btnIndicatedItem_SBS})
        Me.PictureBox4 = New System.Windows.Forms.PictureBox With {.Name = "PictureBox4", .Location = New Point(10, 18), .Size = New Size(24, 24)}
        Me.btUpdRH_SBS = New System.Windows.Forms.Button With {.Name = "btUpdRH_SBS", .Text = "Update Running Hours  [C]", .Location = New Point(40, 16), .Size = New Size(420, 28)}
        Me.PictureBox5 = New System.Windows.Forms.PictureBox With {.Name = "PictureBox5", .Location = New Point(10, 48), .Size = New Size(24, 24)}
        Me.btnUpdLTP_SBS = New System.Windows.Forms.Button With {.Name = "btnUpdLTP_SBS", .Text = "Update Work Plan  [B]", .Location = New Point(40, 46), .Size = New Size(420, 28)}
        Me.PictureBox6 = New System.Windows.Forms.PictureBox With {.Name = "PictureBox6", .Location = New Point(10, 78), .Size = New Size(24, 24)}
        Me.btnModMI_SBS = New System.Windows.Forms.Button With {.Name = "btnModMI_SBS", .Text = "Modify Maintenance Item Data  [C]", .Location = New Point(40, 76), .Size = New Size(420, 28)}
        Me.lblIfNess = New System.Windows.Forms.Label With {.Name = "lblIfNess", .Text = "( When necessary )", .Location = New Point(40, 108), .AutoSize = True}
        Me.btnEXP_SBS = New System.Windows.Forms.Button With {.Name = "btnEXP_SBS", .Text = "Create Export File  [C]", .Location = New Point(40, 126), .Size = New Size(420, 28)}
        Me.grpFistDay_SBS = New System.Windows.Forms.GroupBox With {.Name = "grpFistDay_SBS", .Text = "Beginning of the Month", .Location = New Point(6, 208), .Size = New Size(490, 160)}
        Me.grpFistDay_SBS.Controls.AddRange(New Control() {Me.PictureBox4, Me.btUpdRH_SBS, Me.PictureBox5, Me.btnUpdLTP_SBS, Me.PictureBox6, Me.btnModMI_SBS, Me.lblIfNess, Me.btnEXP_SBS})
        Me.btnIMP_SBS = New System.Windows.Forms.Button With {.Name = "btnIMP_SBS", .Text = "Import Data  [C]", .Location = New Point(40, 16), .Size = New Size(420, 28)}
        Me.grpRecv_SBS = New System.Windows.Forms.GroupBox With {.Name = "grpRecv_SBS", .Text = "When Data is Received from the Head Office", .Location = New Point(6, 372), .Size = New Size(490, 50)}
        Me.grpRecv_SBS.Controls.AddRange(New Control() {Me.btnIMP_SBS})
        Me.PictureBox11 = New System.Windows.Forms.PictureBox With {.Name = "PictureBox11", .Location = New Point(10, 18), .Size = New Size(24, 24)}
        Me.btnPassWD_SBS = New System.Windows.Forms.Button With {.Name = "btnPassWD_SBS", .Text = "Change Password  [A]", .Location = New Point(40, 16), .Size = New Size(420, 28)}
        Me.btnCtrl_SBS = New System.Windows.Forms.Button With {.Name = "btnCtrl_SBS", .Text = "Option Settings  [B]", .Location = New Point(40, 46), .Size = New Size(420, 28)}
        Me.btnBkupRest_SBS = New System.Windows.Forms.Button With {.Name = "btnBkupRest_SBS", .Text = "Database Backup and Restore  [C]", .Location = New Point(40, 76), .Size = New Size(420, 28)}
        Me.btnRunHRep_SBS = New System.Windows.Forms.Button With {.Name = "btnRunHRep_SBS", .Text = "Daily Running Report", .Location = New Point(40, 106), .Size = New Size(420, 28), .Visible = False}
        Me.btnUpload = New System.Windows.Forms.Button With {.Name = "btnUpload", .Text = "Upload", .Location = New Point(40, 136), .Size = New Size(420, 28)}
        Me.btnLCA = New System.Windows.Forms.Button With {.Name = "btnLCA", .Text = "LC-A", .Location = New Point(40, 166), .Size = New Size(420, 28), .Visible = False}
        Me.grpNecessary_SBS = New System.Windows.Forms.GroupBox With {.Name = "grpNecessary_SBS", .Text = "When Necessary", .Location = New Point(6, 426), .Size = New Size(490, 200)}
        Me.grpNecessary_SBS.Controls.AddRange(New Control() {Me.PictureBox11, Me.btnPassWD_SBS, Me.btnCtrl_SBS, Me.btnBkupRest_SBS, Me.btnRunHRep_SBS, Me.btnUpload, Me.btnLCA})
        Me.optDeptDECK_SBS = New System.Windows.Forms.RadioButton With {.Name = "optDeptDECK_SBS", .Text = "Deck", .Location = New Point(12, 18), .Checked = True, .AutoSize = True}
        Me.optDeptENG_SBS = New System.Windows.Forms.RadioButton With {.Name = "optDeptENG_SBS", .Text = "Engine", .Location = New Point(112, 18), .AutoSize = True}
        Me.grpDEPT_SBS = New System.Windows.Forms.GroupBox With {.Name = "grpDEPT_SBS", .Text = "Department", .Location = New Point(6, 630), .Size = New Size(200, 46)}
        Me.grpDEPT_SBS.Controls.AddRange(New Control() {Me.optDeptDECK_SBS, Me.optDeptENG_SBS})
        Me.btnMenuPrv_SBS = New System.Windows.Forms.Button With {.Name = "btnMenuPrv_SBS", .Text = "Print Preview", .Location = New Point(212, 642), .Size = New Size(90, 28)}
        Me.btnMenuPRT_SBS = New System.Windows.Forms.Button With {.Name = "btnMenuPRT_SBS", .Text = "Print", .Location = New Point(306, 642), .Size = New Size(90, 28)}
        Me.btnEnd_SBS = New System.Windows.Forms.Button With {.Name = "btnEnd_SBS", .Text = "End", .Location = New Point(400, 642), .Size = New Size(90, 28)}
        Me.Panel2.Controls.AddRange(New Control() {Me.lblGuide1_SBS, Me.lblGuide2_SBS, Me.grpEveryday_SBS, Me.grpFistDay_SBS, Me.grpRecv_SBS, Me.grpNecessary_SBS, Me.grpDEPT_SBS, Me.btnMenuPrv_SBS, Me.btnMenuPRT_SBS, Me.btnEnd_SBS})
        Me.pnlMenu1_SBS = New System.Windows.Forms.Panel With {.Name = "pnlMenu1_SBS", .Dock = DockStyle.Top, .Height = 60}
        Me.pnlMenu1_SBS.Controls.AddRange(New Control() {Me.sprSHIP_SBS})
        Me.tabPageMenuSBS = New System.Windows.Forms.TabPage With {.Name = "tabPageMenuSBS", .Text = "Menu"}
        Me.tabPageMenuSBS.Controls.AddRange(New Control() {Me.grpIHE_SBS, Me.Panel2, Me.pnlMenu1_SBS})
        Me.sprIEHOS_PICS = New FarPoint.Win.Spread.FpSpread With {.Name = "sprIEHOS_PICS", .Location = New Point(4, 4), .Size = New Size(500, 330)}
        Me.chartIEHOS_PICS = New C1.Win.C1Chart.C1Chart With {.Name = "chartIEHOS_PICS", .Location = New Point(4, 340), .Size = New Size(500, 220)}
        Me.lblNonCritical_PICS = New System.Windows.Forms.Label With {.Name = "lblNonCritical_PICS", .Text = "Non-Critical", .AutoSize = True}
        Me.lblGR_PICS = New System.Windows.Forms.Label With {.Name = "lblGR_PICS", .Text = "Green : Value < 1%", .AutoSize = True}
        Me.lblBR_PICS = New System.Windows.Forms.Label With {.Name = "lblBR_PICS", .Text = "Blue : Value < 3%", .AutoSize = True}
        Me.lblBW_PICS = New System.Windows.Forms.Label With {.Name = "lblBW_PICS", .Text = "Brown : Value < 6%", .AutoSize = True}
        Me.lblRD_PICS = New System.Windows.Forms.Label With {.Name = "lblRD_PICS", .Text = "Red : Value >= 6%", .AutoSize = True}
        Me.FlowLayoutPanel8 = New System.Windows.Forms.FlowLayoutPanel With {.Name = "FlowLayoutPanel8", .Location = New Point(510, 4), .Size = New Size(160, 90), .FlowDirection = FlowDirection.TopDown}
        Me.FlowLayoutPanel8.Controls.AddRange(New Control() {Me.lblNonCritical_PICS, Me.lblGR_PICS, Me.lblBR_PICS, Me.lblBW_PICS, Me.lblRD_PICS})
        Me.lblOSTNOTE_PICS = New System.Windows.Forms.Label With {.Name = "lblOSTNOTE_PICS", .Text = """Outstanding"" is calculated from the data at the end of each month.", .Location = New Point(6, 18), .Size = New Size(150, 90)}
        Me.grpIEHOSNOTE_PICS = New System.Windows.Forms.GroupBox With {.Name = "grpIEHOSNOTE_PICS", .Text = "<Note>", .Location = New Point(510, 100), .Size = New Size(165, 115)}
        Me.grpIEHOSNOTE_PICS.Controls.AddRange(New Control() {Me.lblOSTNOTE_PICS})
        Me.tabPageIHEWR_PICS = New System.Windows.Forms.TabPage With {.Name = "tabPageIHEWR_PICS", .Text = "Work Report"}
        Me.tabPageIHEWR_PICS.Controls.AddRange(New Control() {Me.sprIEHWR_PICS})
        Me.tabPageIHELTP_PICS = New System.Windows.Forms.TabPage With {.Name = "tabPageIHELTP_PICS", .Text = "Long Term Plan"}
        Me.tabPageIHELTP_PICS.Controls.AddRange(New Control() {Me.sprIEHLTP_PICS})
        Me.tabPageIHEOS_PICS = New System.Windows.Forms.TabPage With {.Name = "tabPageIHEOS_PICS", .Text = "Outstanding"}
        Me.tabPageIHEOS_PICS.Controls.AddRange(New Control() {Me.sprIEHOS_PICS, Me.chartIEHOS_PICS, Me.FlowLayoutPanel8, Me.grpIEHOSNOTE_PICS})
        Me.tabIEH_PICS = New System.Windows.Forms.TabControl With {.Name = "tabIEH_PICS", .Dock = DockStyle.Fill}
        Me.tabIEH_PICS.Controls.AddRange(New Control() {Me.tabPageIHEWR_PICS, Me.tabPageIHELTP_PICS, Me.tabPageIHEOS_PICS})
        Me.grpIHE_PICS = New System.Windows.Forms.GroupBox With {.Name = "grpIHE_PICS", .Text = "Data Import/Export History", .Dock = DockStyle.Fill}
        Me.grpIHE_PICS.Controls.AddRange(New Control() {Me.tabIEH_PICS})
        Me.Panel3 = New System.Windows.Forms.Panel With {.Name = "Panel3", .Dock = DockStyle.Left, .Width = 510, .AutoScroll = True}
        Me.lblGuide1_PICS = New System.Windows.Forms.Label With {.Name = "lblGuide1_PICS", .Text = "How to use the system    [ ] shows the authority.", .Location = New Point(6, 8), .AutoSize = True}
        Me.lblGuide2_PICS = New System.Windows.Forms.Label With {.Name = "lblGuide2_PICS", .Text = "[A]:Administrator [B]:Approver [C]:Data Input [D]:Viewer", .Location = New Point(6, 30), .AutoSize = True}
        Me.PictureBox16 = New System.Windows.Forms.PictureBox With {.Name = "PictureBox16", .Location = New Point(10, 20), .Size = New Size(24, 24)}
        Me.btnChkSTP_PICS = New System.Windows.Forms.Button With {.Name = "btnChkSTP_PICS", .Text = "Check Work Progress  [D]", .Location = New Point(40, 18), .Size = New Size(420, 28)}
        Me.lblSagyou_PICS = New System.Windows.Forms.Label With {.Name = "lblSagyou_PICS", .Text = "Carry out maintenance and repair work", .Location = New Point(40, 54), .AutoSize = True}
        Me.PictureBox17 = New System.Windows.Forms.PictureBox With {.Name = "PictureBox17", .Location = New Point(10, 76), .Size = New Size(24, 24)}
        Me.btnInpWR_PICS = New System.Windows.Forms.Button With {.Name = "btnInpWR_PICS", .Text = "Input Work Report  [C]", .Location = New Point(40, 74), .Size = New Size(420, 28)}
        Me.PictureBox18 = New System.Windows.Forms.PictureBox With {.Name = "PictureBox18", .Location = New Point(10, 108), .Size = New Size(24, 24)}
        Me.btnApvWR_PICS = New System.Windows.Forms.Button With {.Name = "btnApvWR_PICS", .Text = "Approve Work Report  [B]", .Location = New Point(40, 106), .Size = New Size(420, 28)}
        Me.grpEveryday_PICS = New System.Windows.Forms.GroupBox With {.Name = "grpEveryday_PICS", .Text = "Daily Work", .Location = New Point(6, 50), .Size = New Size(490, 144)}
        Me.grpEveryday_PICS.Controls.AddRange(New Control() {Me.PictureBox16, Me.btnChkSTP_PICS, Me.lblSagyou_PICS, Me.PictureBox17, Me.btnInpWR_PICS, Me.PictureBox18, Me.btnApvWR_PICS})
        Me.PictureBox12 = New System.Windows.Forms.PictureBox With {.Name = "PictureBox12", .Location = New Point(10, 20), .Size = New Size(24, 24)}
        Me.btUpdRH_PICS = New System.Windows.Forms.Button With {.Name = "btUpdRH_PICS", .Text = "Update Running Hours  [C]", .Location = New Point(40, 18), .Size = New Size(420, 28)}
        Me.PictureBox14 = New System.Windows.Forms.PictureBox With {.Name = "PictureBox14", .Location = New Point(10, 52), .Size = New Size(24, 24)}
        Me.btnUpdLTP_PICS = New System.Windows.Forms.Button With {.Name = "btnUpdLTP_PICS", .Text = "Update Work Plan  [B]", .Location = New Point(40, 50), .Size = New Size(420, 28)}
        Me.PictureBox15 = New System.Windows.Forms.PictureBox With {.Name = "PictureBox15", .Location = New Point(10, 84), .Size = New Size(24, 24)}
        Me.btnModMI_PICS = New System.Windows.Forms.Button With {.Name = "btnModMI_PICS", .Text = "Modify Maintenance Item Data  [C]", .Location = New Point(40, 82), .Size = New Size(420, 28)}
        Me.grpFistDay_PICS = New System.Windows.Forms.GroupBox With {.Name = "grpFistDay_PICS", .Text = "Beginning of the Month", .Location = New Point(6, 200), .Size = New Size(490, 120)}
        Me.grpFistDay_PICS.Controls.AddRange(New Control() {Me.PictureBox12, Me.btUpdRH_PICS, Me.PictureBox14, Me.btnUpdLTP_PICS, Me.PictureBox15, Me.btnModMI_PICS})
        Me.lblIfNess_PICS = New System.Windows.Forms.Label With {.Name = "lblIfNess_PICS", .Text = "( When necessary )", .Location = New Point(6, 328), .AutoSize = True}
        Me.btnPassWD_PICS = New System.Windows.Forms.Button With {.Name = "btnPassWD_PICS", .Text = "Change Password  [A]", .Location = New Point(40, 18), .Size = New Size(420, 28)}
        Me.btnCtrl_PICS = New System.Windows.Forms.Button With {.Name = "btnCtrl_PICS", .Text = "Option Settings  [B]", .Location = New Point(40, 50), .Size = New Size(420, 28)}
        Me.btnBkupRest_PICS = New System.Windows.Forms.Button With {.Name = "btnBkupRest_PICS", .Text = "Database Backup and Restore  [C]", .Location = New Point(40, 82), .Size = New Size(420, 28)}
        Me.btnRunHRep_PICS = New System.Windows.Forms.Button With {.Name = "btnRunHRep_PICS", .Text = "Daily Running Report", .Location = New Point(40, 114), .Size = New Size(420, 28), .Visible = False}
        Me.grpNecessary_PICS = New System.Windows.Forms.GroupBox With {.Name = "grpNecessary_PICS", .Text = "When Necessary", .Location = New Point(6, 348), .Size = New Size(490, 152)}
        Me.grpNecessary_PICS.Controls.AddRange(New Control() {Me.btnPassWD_PICS, Me.btnCtrl_PICS, Me.btnBkupRest_PICS, Me.btnRunHRep_PICS})
        Me.optDeptDECK_PICS = New System.Windows.Forms.RadioButton With {.Name = "optDeptDECK_PICS", .Text = "Deck", .Location = New Point(12, 21), .Checked = True, .AutoSize = True}
        Me.optDeptENG_PICS = New System.Windows.Forms.RadioButton With {.Name = "optDeptENG_PICS", .Text = "Engine", .Location = New Point(112, 21), .AutoSize = True}
        Me.grpDEPT_PICS = New System.Windows.Forms.GroupBox With {.Name = "grpDEPT_PICS", .Text = "Department", .Location = New Point(6, 506), .Size = New Size(490, 52)}
        Me.grpDEPT_PICS.Controls.AddRange(New Control() {Me.optDeptDECK_PICS, Me.optDeptENG_PICS})
        Me.btnMenuPrv_PICS = New System.Windows.Forms.Button With {.Name = "btnMenuPrv_PICS", .Text = "Print Preview", .Location = New Point(6, 564), .Size = New Size(120, 28)}
        Me.btnMenuPRT_PICS = New System.Windows.Forms.Button With {.Name = "btnMenuPRT_PICS", .Text = "Print", .Location = New Point(130, 564), .Size = New Size(120, 28)}
        Me.btnEnd_PICS = New System.Windows.Forms.Button With {.Name = "btnEnd_PICS", .Text = "End", .Location = New Point(254, 564), .Size = New Size(120, 28)}
        Me.Panel3.Controls.AddRange(New Control() {Me.lblGuide1_PICS, Me.lblGuide2_PICS, Me.grpEveryday_PICS, Me.grpFistDay_PICS, Me.lblIfNess_PICS, Me.grpNecessary_PICS, Me.grpDEPT_PICS, Me.btnMenuPrv_PICS, Me.btnMenuPRT_PICS, Me.btnEnd_PICS})
        Me.lblSHIPView_PICS = New System.Windows.Forms.Label With {.Name = "lblSHIPView_PICS", .Text = "Ship display :", .Location = New Point(6, 6), .AutoSize = True}
        Me.rbtnSHIPdisp1_PICS = New System.Windows.Forms.RadioButton With {.Name = "rbtnSHIPdisp1_PICS", .Text = "All Ships", .Location = New Point(110, 4), .Checked = True, .AutoSize = True}
        Me.rbtnSHIPdisp2_PICS = New System.Windows.Forms.RadioButton With {.Name = "rbtnSHIPdisp2_PICS", .Text = "Selected Ships", .Location = New Point(220, 4), .AutoSize = True}
        Me.Panel6 = New System.Windows.Forms.Panel With {.Name = "Panel6", .Dock = DockStyle.Top, .Height = 28}
        Me.Panel6.Controls.AddRange(New Control() {Me.lblSHIPView_PICS, Me.rbtnSHIPdisp1_PICS, Me.rbtnSHIPdisp2_PICS})
        Me.Panel1 = New System.Windows.Forms.Panel With {.Name = "Panel1", .Dock = DockStyle.Top, .Height = 170}
        Me.Panel1.Controls.AddRange(New Control() {Me.sprSHIP_PICS, Me.Panel6})
        Me.TabPageMemuPICS = New System.Windows.Forms.TabPage With {.Name = "TabPageMemuPICS", .Text = "Menu"}
        Me.TabPageMemuPICS.Controls.AddRange(New Control() {Me.grpIHE_PICS, Me.Panel3, Me.Panel1})
        Me.lblIEH_HQS = New System.Windows.Forms.Label With {.Name = "lblIEH_HQS", .Text = "Work Report", .Location = New Point(300, 0), .Visible = False, .AutoSize = True}
        Me.sprIEHOS_HQS = New FarPoint.Win.Spread.FpSpread With {.Name = "sprIEHOS_HQS", .Location = New Point(4, 4), .Size = New Size(500, 330)}
        Me.chartIEHOS_HQS = New C1.Win.C1Chart.C1Chart With {.Name = "chartIEHOS_HQS", .Location = New Point(4, 340), .Size = New Size(500, 220)}
        Me.lblNonCritical_HQS = New System.Windows.Forms.Label With {.Name = "lblNonCritical_HQS", .Text = "Non-Critical", .AutoSize = True}
        Me.lblGR_HQS = New System.Windows.Forms.Label With {.Name = "lblGR_HQS", .Text = "Green : Value < 1%", .AutoSize = True}
        Me.lblBR_HQS = New System.Windows.Forms.Label With {.Name = "lblBR_HQS", .Text = "Blue : Value < 3%", .AutoSize = True}
        Me.lblBW_HQS = New System.Windows.Forms.Label With {.Name = "lblBW_HQS", .Text = "Brown : Value < 6%", .AutoSize = True}
        Me.lblRD_HQS = New System.Windows.Forms.Label With {.Name = "lblRD_HQS", .Text = "Red : Value >= 6%", .AutoSize = True}
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel With {.Name = "FlowLayoutPanel2", .Location = New Point(510, 4), .Size = New Size(160, 90), .FlowDirection = FlowDirection.TopDown}
        Me.FlowLayoutPanel2.Controls.AddRange(New Control() {Me.lblNonCritical_HQS, Me.lblGR_HQS, Me.lblBR_HQS, Me.lblBW_HQS, Me.lblRD_HQS})
        Me.lblOSTNOTE_HQS = New System.Windows.Forms.Label With {.Name = "lblOSTNOTE_HQS", .Text = """Outstanding"" is calculated from the data at the end of each month.", .Location = New Point(6, 18), .Size = New Size(150, 90)}
        Me.grpIEHOSNOTE_HQS = New System.Windows.Forms.GroupBox With {.Name = "grpIEHOSNOTE_HQS", .Text = "<Note>", .Location = New Point(510, 100), .Size = New Size(165, 115)}
        Me.grpIEHOSNOTE_HQS.Controls.AddRange(New Control() {Me.lblOSTNOTE_HQS})
        Me.tabPageIHEWR_HQS = New System.Windows.Forms.TabPage With {.Name = "tabPageIHEWR_HQS", .Text = "Work Report"}
        Me.tabPageIHEWR_HQS.Controls.AddRange(New Control() {Me.sprIEHWR_HQS})
        Me.tabPageIHELTP_HQS = New System.Windows.Forms.TabPage With {.Name = "tabPageIHELTP_HQS", .Text = "Long Term Plan"}
        Me.tabPageIHELTP_HQS.Controls.AddRange(New Control() {Me.sprIEHLTP_HQS})
        Me.tabPageIHEOS_HQS = New System.Windows.Forms.TabPage With {.Name = "tabPageIHEOS_HQS", .Text = "Outstanding"}
        Me.tabPageIHEOS_HQS.Controls.AddRange(New Control() {Me.sprIEHOS_HQS, Me.chartIEHOS_HQS, Me.FlowLayoutPanel2, Me.grpIEHOSNOTE_HQS})
        Me.tabIEH_HQS = New System.Windows.Forms.TabControl With {.Name = "tabIEH_HQS", .Dock = DockStyle.Fill}
        Me.tabIEH_HQS.Controls.AddRange(New Control() {Me.tabPageIHEWR_HQS, Me.tabPageIHELTP_HQS, Me.tabPageIHEOS_HQS})
        Me.grpIHE_HQS = New System.Windows.Forms.GroupBox With {.Name = "grpIHE_HQS", .Text = "Data Import/Export History", .Dock = DockStyle.Fill}
        Me.grpIHE_HQS.Controls.AddRange(New Control() {Me.tabIEH_HQS, Me.lblIEH_HQS})
        Me.Panel5 = New System.Windows.Forms.Panel With {.Name = "Panel5", .Dock = DockStyle.Left, .Width = 510, .AutoScroll = True}
        Me.lblGuide1_HQS = New System.Windows.Forms.Label With {.Name = "lblGuide1_HQS", .Text = "How to use the system    [ ] shows the authority.", .Location = New Point(6, 8), .AutoSize = True}
        Me.lblGuide2_HQS = New System.Windows.Forms.Label With {.Name = "lblGuide2_HQS", .Text = "[A]:Administrator [B]:Approver [C]:Data Input [D]:Viewer", .Location = New Point(6, 30), .AutoSize = True}
        Me.PictureBox7 = New System.Windows.Forms.PictureBox With {.Name = "PictureBox7", .Location = New Point(10, 20), .Size = New Size(24, 24)}
        Me.btnIMP_HQS = New System.Windows.Forms.Button With {.Name = "btnIMP_HQS", .Text = "Import Data  [C]", .Location = New Point(40, 18), .Size = New Size(420, 28)}
        Me.PictureBox8 = New System.Windows.Forms.PictureBox With {.Name = "PictureBox8", .Location = New Point(10, 52), .Size = New Size(24, 24)}
        Me.btnApvLTP_HQS = New System.Windows.Forms.Button With {.Name = "btnApvLTP_HQS", .Text = "Approve Work Plan  [B]", .Location = New Point(40, 50), .Size = New Size(420, 28)}
        Me.PictureBox9 = New System.Windows.Forms.PictureBox With {.Name = "PictureBox9", .Location = New Point(10, 84), .Size = New Size(24, 24)}
        Me.btnInpCC_HQS = New System.Windows.Forms.Button With {.Name = "btnInpCC_HQS", .Text = "Input Company's Comment  [C]", .Location = New Point(40, 82), .Size = New Size(420, 28)}
        Me.PictureBox10 = New System.Windows.Forms.PictureBox With {.Name = "PictureBox10", .Location = New Point(10, 116), .Size = New Size(24, 24)}
        Me.btnCfmWR_HQS = New System.Windows.Forms.Button With {.Name = "btnCfmWR_HQS", .Text = "Confirm Work Report  [B]", .Location = New Point(40, 114), .Size = New Size(420, 28)}
        Me.btnEXP_HQS = New System.Windows.Forms.Button With {.Name = "btnEXP_HQS", .Text = "Create Export File  [C]", .Location = New Point(40, 146), .Size = New Size(420, 28)}
        Me.btnIndicatedItem_HQS = New System.Windows.Forms.Button With {.Name = "btnIndicatedItem_HQS", .Text = "Indicated Items", .Location = New Point(40, 178), .Size = New Size(420, 28), .Visible = False}
        Me.grpFistDay_HQS = New System.Windows.Forms.GroupBox With {.Name = "grpFistDay_HQS", .Text = "Beginning of the Month", .Location = New Point(6, 50), .Size = New Size(490, 216)}
        Me.grpFistDay_HQS.Controls.AddRange(New Control() {Me.PictureBox7, Me.btnIMP_HQS, Me.PictureBox8, Me.btnApvLTP_HQS, Me.PictureBox9, Me.btnInpCC_HQS, Me.PictureBox10, Me.btnCfmWR_HQS, Me.btnEXP_HQS, Me.btnIndicatedItem_HQS})
        Me.btnPassWD_HQS = New System.Windows.Forms.Button With {.Name = "btnPassWD_HQS", .Text = "Change Password  [A]", .Location = New Point(40, 18), .Size = New Size(420, 28)}
        Me.btnCtrl_HQS = New System.Windows.Forms.Button With {.Name = "btnCtrl_HQS", .Text = "Option Settings  [B]", .Location = New Point(40, 50), .Size = New Size(420, 28)}
        Me.btnBkupRest_HQS = New System.Windows.Forms.Button With {.Name = "btnBkupRest_HQS", .Text = "Database Backup and Restore  [C]", .Location = New Point(40, 82), .Size = New Size(420, 28)}
        Me.btnRunHRep_HQS = New System.Windows.Forms.Button With {.Name = "btnRunHRep_HQS", .Text = "Daily Running Report", .Location = New Point(40, 114), .Size = New Size(420, 28), .Visible = False}
        Me.grpNecessary_HQS = New System.Windows.Forms.GroupBox With {.Name = "grpNecessary_HQS", .Text = "When Necessary", .Location = New Point(6, 272), .Size = New Size(490, 152)}
        Me.grpNecessary_HQS.Controls.AddRange(New Control() {Me.btnPassWD_HQS, Me.btnCtrl_HQS, Me.btnBkupRest_HQS, Me.btnRunHRep_HQS})
        Me.optDeptDECK_HQS = New System.Windows.Forms.RadioButton With {.Name = "optDeptDECK_HQS", .Text = "Deck", .Location = New Point(12, 21), .Checked = True, .AutoSize = True}
        Me.optDeptENG_HQS = New System.Windows.Forms.RadioButton With {.Name = "optDeptENG_HQS", .Text = "Engine", .Location = New Point(112, 21), .AutoSize = True}
        Me.grpDEPT_HQS = New System.Windows.Forms.GroupBox With {.Name = "grpDEPT_HQS", .Text = "Department", .Location = New Point(6, 430), .Size = New Size(490, 52)}
        Me.grpDEPT_HQS.Controls.AddRange(New Control() {Me.optDeptDECK_HQS, Me.optDeptENG_HQS})
        Me.btnMenuPRV_HQS = New System.Windows.Forms.Button With {.Name = "btnMenuPRV_HQS", .Text = "Print Preview", .Location = New Point(6, 488), .Size = New Size(120, 28)}
        Me.btnMenuPRT_HQS = New System.Windows.Forms.Button With {.Name = "btnMenuPRT_HQS", .Text = "Print", .Location = New Point(130, 488), .Size = New Size(120, 28)}
        Me.btnEND_HQS = New System.Windows.Forms.Button With {.Name = "btnEND_HQS", .Text = "End", .Location = New Point(254, 488), .Size = New Size(120, 28)}
        Me.Panel5.Controls.AddRange(New Control() {Me.lblGuide1_HQS, Me.lblGuide2_HQS, Me.grpFistDay_HQS, Me.grpNecessary_HQS, Me.grpDEPT_HQS, Me.btnMenuPRV_HQS, Me.btnMenuPRT_HQS, Me.btnEND_HQS})
        Me.lblShip = New System.Windows.Forms.Label With {.Name = "lblShip", .Text = "Ship :", .Location = New Point(6, 6), .AutoSize = True}
        Me.lblSHIPView_HQS = New System.Windows.Forms.Label With {.Name = "lblSHIPView_HQS", .Text = "Ship display :", .Location = New Point(66, 6), .AutoSize = True}
        Me.rbtnSHIPdisp1_HQS = New System.Windows.Forms.RadioButton With {.Name = "rbtnSHIPdisp1_HQS", .Text = "All Ships", .Location = New Point(176, 4), .Checked = True, .AutoSize = True}
        Me.rbtnSHIPdisp2_HQS = New System.Windows.Forms.RadioButton With {.Name = "rbtnSHIPdisp2_HQS", .Text = "Selected Ships", .Location = New Point(286, 4), .AutoSize = True}
        Me.btnShipAppend = New System.Windows.Forms.Button With {.Name = "btnShipAppend", .Text = "Append", .Location = New Point(480, 1), .Size = New Size(110, 26)}
        Me.btnShipModify = New System.Windows.Forms.Button With {.Name = "btnShipModify", .Text = "Modify", .Location = New Point(594, 1), .Size = New Size(110, 26)}
        Me.btnShipDelete = New System.Windows.Forms.Button With {.Name = "btnShipDelete", .Text = "Delete", .Location = New Point(708, 1), .Size = New Size(110, 26)}
        Me.btnFleetOS = New System.Windows.Forms.Button With {.Name = "btnFleetOS", .Text = "Fleet Outstanding", .Location = New Point(822, 1), .Size = New Size(110, 26)}
        Me.btnMasterDC = New System.Windows.Forms.Button With {.Name = "btnMasterDC", .Text = "Master Data Creation", .Location = New Point(936, 1), .Size = New Size(110, 26)}
        Me.Panel4 = New System.Windows.Forms.Panel With {.Name = "Panel4", .Dock = DockStyle.Top, .Height = 30}
        Me.Panel4.Controls.AddRange(New Control() {Me.lblShip, Me.lblSHIPView_HQS, Me.rbtnSHIPdisp1_HQS, Me.rbtnSHIPdisp2_HQS, Me.btnShipAppend, Me.btnShipModify, Me.btnShipDelete, Me.btnFleetOS, Me.btnMasterDC})
        Me.pnlMenu1_HQS = New System.Windows.Forms.Panel With {.Name = "pnlMenu1_HQS", .Dock = DockStyle.Top, .Height = 200}
        Me.pnlMenu1_HQS.Controls.AddRange(New Control() {Me.sprSHIP_HQS, Me.Panel4})
        Me.tabPageMenuHQS = New System.Windows.Forms.TabPage With {.Name = "tabPageMenuHQS", .Text = "Menu"}
        Me.tabPageMenuHQS.Controls.AddRange(New Control() {Me.grpIHE_HQS, Me.Panel5, Me.pnlMenu1_HQS})
        Me.lblSHIP_LTP = New System.Windows.Forms.Label With {.Name = "lblSHIP_LTP", .Location = New Point(6, 9), .Size = New Size(700, 20)}
        Me.btnWP_LTP = New System.Windows.Forms.Button With {.Name = "btnWP_LTP", .Text = "Work Procedure", .Location = New Point(6, 30), .Size = New Size(130, 28)}
        Me.btnModify_LTP = New System.Windows.Forms.Button With {.Name = "btnModify_LTP", .Text = "Modify", .Location = New Point(140, 30), .Size = New Size(130, 28)}
        Me.btnAppend_LTP = New System.Windows.Forms.Button With {.Name = "btnAppend_LTP", .Text = "Append", .Location = New Point(274, 30), .Size = New Size(130, 28)}
        Me.btnDelete_LTP = New System.Windows.Forms.Button With {.Name = "btnDelete_LTP", .Text = "Delete", .Location = New Point(408, 30), .Size = New Size(130, 28)}
        Me.btnUpdatePlan_LTP = New System.Windows.Forms.Button With {.Name = "btnUpdatePlan_LTP", .Text = "Update Plan", .Location = New Point(542, 30), .Size = New Size(130, 28)}
        Me.btnUpdatePlan_LTPR = New System.Windows.Forms.Button With {.Name = "btnUpdatePlan_LTPR", .Text = "Enable Update", .Location = New Point(676, 30), .Size = New Size(130, 28), .Visible = False}
        Me.btnFilter_LTP = New System.Windows.Forms.Button With {.Name = "btnFilter_LTP", .Text = "Filter", .Location = New Point(810, 30), .Size = New Size(130, 28)}
        Me.btnCodeSerch_LTP = New System.Windows.Forms.Button With {.Name = "btnCodeSerch_LTP", .Text = "Code Search", .Location = New Point(944, 30), .Size = New Size(130, 28)}
        Me.btnCSV_LTP = New System.Windows.Forms.Button With {.Name = "btnCSV_LTP", .Text = "CSV", .Location = New Point(6, 60), .Size = New Size(130, 28)}
        Me.btnPrint_LTP = New System.Windows.Forms.Button With {.Name = "btnPrint_LTP", .Text = "Print", .Location = New Point(140, 60), .Size = New Size(130, 28)}
        Me.btnPreview_LTP = New System.Windows.Forms.Button With {.Name = "btnPreview_LTP", .Text = "Print Preview", .Location = New Point(274, 60), .Size = New Size(130, 28)}
        Me.btnMenu_LTP = New System.Windows.Forms.Button With {.Name = "btnMenu_LTP", .Text = "Back to Menu", .Location = New Point(408, 60), .Size = New Size(130, 28)}
        Me.lblUpdateOnT_LTP = New System.Windows.Forms.Label With {.Name = "lblUpdateOnT_LTP", .Text = "Updated on", .Location = New Point(542, 63), .AutoSize = True}
        Me.lblUpdatedOn_LTP = New System.Windows.Forms.Label With {.Name = "lblUpdatedOn_LTP", .Location = New Point(640, 63), .Size = New Size(110, 20)}
        Me.lblUpdateByT_LTP = New System.Windows.Forms.Label With {.Name = "lblUpdateByT_LTP", .Text = "Updated by", .Location = New Point(754, 63), .AutoSize = True}
        Me.lblUpdatedBy_LTP = New System.Windows.Forms.Label With {.Name = "lblUpdatedBy_LTP", .Location = New Point(852, 63), .Size = New Size(110, 20)}
        Me.lblApprovedOnT_LTP = New System.Windows.Forms.Label With {.Name = "lblApprovedOnT_LTP", .Text = "Approved on", .Location = New Point(966, 63), .AutoSize = True}
        Me.lblApplovedOn_LTP = New System.Windows.Forms.Label With {.Name = "lblApplovedOn_LTP", .Location = New Point(6, 93), .Size = New Size(110, 20)}
        Me.lblApprovedByT_LTP = New System.Windows.Forms.Label With {.Name = "lblApprovedByT_LTP", .Text = "Approved by", .Location = New Point(120, 93), .AutoSize = True}
        Me.lblApplovedBy_LTP = New System.Windows.Forms.Label With {.Name = "lblApplovedBy_LTP", .Location = New Point(225, 93), .Size = New Size(110, 20)}
        Me.opt1Y_LTP = New System.Windows.Forms.RadioButton With {.Name = "opt1Y_LTP", .Text = "1 Year", .Checked = True, .AutoSize = True}
        Me.optNext1Y_LTP = New System.Windows.Forms.RadioButton With {.Name = "optNext1Y_LTP", .Text = "Next Year", .AutoSize = True}
        Me.opt6Y_LTP = New System.Windows.Forms.RadioButton With {.Name = "opt6Y_LTP", .Text = "6 Years", .AutoSize = True}
        Me.opt12Y_LTP = New System.Windows.Forms.RadioButton With {.Name = "opt12Y_LTP", .Text = "12 Years", .AutoSize = True}
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel With {.Name = "FlowLayoutPanel4", .Dock = DockStyle.Fill}
        Me.FlowLayoutPanel4.Controls.AddRange(New Control() {Me.opt1Y_LTP, Me.optNext1Y_LTP, Me.opt6Y_LTP, Me.opt12Y_LTP})
        Me.grpViewterm_LTP = New System.Windows.Forms.GroupBox With {.Name = "grpViewterm_LTP", .Text = "View", .Location = New Point(6, 120), .Size = New Size(330, 44)}
        Me.grpViewterm_LTP.Controls.AddRange(New Control() {Me.FlowLayoutPanel4})
        Me.lblMarkWCD_LTP = New System.Windows.Forms.Label With {.Name = "lblMarkWCD_LTP", .Text = "●", .AutoSize = True}
        Me.lblWCD_LTP = New System.Windows.Forms.Label With {.Name = "lblWCD_LTP", .Text = "Work Completion Date", .AutoSize = True}
        Me.lblMarkDD_LTP = New System.Windows.Forms.Label With {.Name = "lblMarkDD_LTP", .Text = "○", .AutoSize = True}
        Me.lblDD_LTP = New System.Windows.Forms.Label With {.Name = "lblDD_LTP", .Text = "Due Date", .AutoSize = True}
        Me.lblMarkOD_LTP = New System.Windows.Forms.Label With {.Name = "lblMarkOD_LTP", .Text = "★", .AutoSize = True}
        Me.lblOD_LTP = New System.Windows.Forms.Label With {.Name = "lblOD_LTP", .Text = "Over Due", .AutoSize = True}
        Me.lblMarkPOST_LTP = New System.Windows.Forms.Label With {.Name = "lblMarkPOST_LTP", .Text = "△", .AutoSize = True}
        Me.lblPOST_LTP = New System.Windows.Forms.Label With {.Name = "lblPOST_LTP", .Text = "Postponed", .AutoSize = True}
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel With {.Name = "FlowLayoutPanel3", .Location = New Point(350, 132), .Size = New Size(600, 26)}
        Me.FlowLayoutPanel3.Controls.AddRange(New Control() {Me.lblMarkWCD_LTP, Me.lblWCD_LTP, Me.lblMarkDD_LTP, Me.lblDD_LTP, Me.lblMarkOD_LTP, Me.lblOD_LTP, Me.lblMarkPOST_LTP, Me.lblPOST_LTP})
        Me.grpLTP = New System.Windows.Forms.Panel With {.Name = "grpLTP", .Dock = DockStyle.Top, .Height = 170}
        Me.grpLTP.Controls.AddRange(New Control() {Me.lblSHIP_LTP, Me.btnWP_LTP, Me.btnModify_LTP, Me.btnAppend_LTP, Me.btnDelete_LTP, Me.btnUpdatePlan_LTP, Me.btnUpdatePlan_LTPR, Me.btnFilter_LTP, Me.btnCodeSerch_LTP, Me.btnCSV_LTP, Me.btnPrint_LTP, Me.btnPreview_LTP, Me.btnMenu_LTP, Me.lblUpdateOnT_LTP, Me.lblUpdatedOn_LTP, Me.lblUpdateByT_LTP, Me.lblUpdatedBy_LTP, Me.lblApprovedOnT_LTP, Me.lblApplovedOn_LTP, Me.lblApprovedByT_LTP, Me.lblApplovedBy_LTP, Me.grpViewterm_LTP, Me.FlowLayoutPanel3})
        Me.sprLTP = New FarPoint.Win.Spread.FpSpread With {.Name = "sprLTP", .Dock = DockStyle.Fill}
        Me.tabPageLTP = New System.Windows.Forms.TabPage With {.Name = "tabPageLTP", .Text = "Long Term Plan"}
        Me.tabPageLTP.Controls.AddRange(New Control() {Me.sprLTP, Me.grpLTP})
        Me.lblSHIP_STP = New System.Windows.Forms.Label With {.Name = "lblSHIP_STP", .Location = New Point(6, 9), .Size = New Size(700, 20)}
        Me.btnWP_STP = New System.Windows.Forms.Button With {.Name = "btnWP_STP", .Text = "Work Procedure", .Location = New Point(6, 30), .Size = New Size(130, 28)}
        Me.btnReportInput_STP = New System.Windows.Forms.Button With {.Name = "btnReportInput_STP", .Text = "Input Work Report", .Location = New Point(140, 30), .Size = New Size(130, 28)}
        Me.btnReportRegist_STP = New System.Windows.Forms.Button With {.Name = "btnReportRegist_STP", .Text = "Registration Work Data", .Location = New Point(274, 30), .Size = New Size(130, 28), .Visible = False}
        Me.btnFreeReport_STP = New System.Windows.Forms.Button With {.Name = "btnFreeReport_STP", .Text = "Free Report", .Location = New Point(408, 30), .Size = New Size(130, 28)}
        Me.btnQuit_STP = New System.Windows.Forms.Button With {.Name = "btnQuit_STP", .Text = "Quit Input", .Location = New Point(542, 30), .Size = New Size(130, 28), .Visible = False}
        Me.btnFilter_STP = New System.Windows.Forms.Button With {.Name = "btnFilter_STP", .Text = "Filter", .Location = New Point(676, 30), .Size = New Size(130, 28)}
        Me.btnCodeSerch_STP = New System.Windows.Forms.Button With {.Name = "btnCodeSerch_STP", .Text = "Code Search", .Location = New Point(810, 30), .Size = New Size(130, 28)}
        Me.btnPeriod_STP = New System.Windows.Forms.Button With {.Name = "btnPeriod_STP", .Text = "Period", .Location = New Point(944, 30), .Size = New Size(130, 28)}
        Me.lblPeriodFrom_STP = New System.Windows.Forms.Label With {.Name = "lblPeriodFrom_STP", .Location = New Point(6, 63), .Size = New Size(110, 20)}
        Me.lblPeriodSepa_STP = New System.Windows.Forms.Label With {.Name = "lblPeriodSepa_STP", .Text = "-", .Location = New Point(120, 63), .AutoSize = True}
        Me.lblPeriodTo_STP = New System.Windows.Forms.Label With {.Name = "lblPeriodTo_STP", .Location = New Point(155, 63), .Size = New Size(110, 20)}
        Me.btnCSV_STP = New System.Windows.Forms.Button With {.Name = "btnCSV_STP", .Text = "CSV", .Location = New Point(269, 60), .Size = New Size(130, 28)}
        Me.btnPDF_STP = New System.Windows.Forms.Button With {.Name = "btnPDF_STP", .Text = "PDF", .Location = New Point(403, 60), .Size = New Size(130, 28), .Visible = False}
        Me.btnPrint_STP = New System.Windows.Forms.Button With {.Name = "btnPrint_STP", .Text = "Print", .Location = New Point(537, 60), .Size = New Size(130, 28)}
        Me.btnPreview_STP = New System.Windows.Forms.Button With {.Name = "btnPreview_STP", .Text = "Print Preview", .Location = New Point(671, 60), .Size = New Size(130, 28)}
        Me.btnMenu_STP = New System.Windows.Forms.Button With {.Name = "btnMenu_STP", .Text = "Back to Menu", .Location = New Point(805, 60), .Size = New Size(130, 28)}
        Me.lblReportInput_STP = New System.Windows.Forms.Label With {.Name = "lblReportInput_STP", .Text = "Select the work item(s) to report ==> ", .Location = New Point(6, 93), .Visible = False, .AutoSize = True}
        Me.dtpWorkDate_STP = New System.Windows.Forms.DateTimePicker With {.Name = "dtpWorkDate_STP", .Location = New Point(300, 90), .Size = New Size(130, 23), .Visible = False, .Format = DateTimePickerFormat.Short}
        Me.lblFilterSMS = New System.Windows.Forms.Label With {.Name = "lblFilterSMS", .Text = "- Critical -", .Location = New Point(434, 93), .Visible = False, .AutoSize = True}
        Me.optAllItem_STP = New System.Windows.Forms.RadioButton With {.Name = "optAllItem_STP", .Text = "All Items", .AutoSize = True}
        Me.OptOverDue_STP = New System.Windows.Forms.RadioButton With {.Name = "OptOverDue_STP", .Text = "Over Due", .AutoSize = True}
        Me.optManthlyPlan_STP = New System.Windows.Forms.RadioButton With {.Name = "optManthlyPlan_STP", .Text = "Monthly Plan", .Checked = True, .AutoSize = True}
        Me.optOutStanding_STP = New System.Windows.Forms.RadioButton With {.Name = "optOutStanding_STP", .Text = "Outstanding", .AutoSize = True}
        Me.optPostpone_STP = New System.Windows.Forms.RadioButton With {.Name = "optPostpone_STP", .Text = "Postponed", .AutoSize = True}
        Me.optIndicated_STP = New System.Windows.Forms.RadioButton With {.Name = "optIndicated_STP", .Text = "Indicated", .AutoSize = True}
        Me.FlowLayoutPanel6 = New System.Windows.Forms.FlowLayoutPanel With {.Name = "FlowLayoutPanel6", .Dock = DockStyle.Fill}
        Me.FlowLayoutPanel6.Controls.AddRange(New Control() {Me.optAllItem_STP, Me.OptOverDue_STP, Me.optManthlyPlan_STP, Me.optOutStanding_STP, Me.optPostpone_STP, Me.optIndicated_STP})
        Me.grpViewterm_STP = New System.Windows.Forms.GroupBox With {.Name = "grpViewterm_STP", .Text = "View", .Location = New Point(6, 120), .Size = New Size(560, 44)}
        Me.grpViewterm_STP.Controls.AddRange(New Control() {Me.FlowLayoutPanel6})
        Me.lblMarkWCD_STP = New System.Windows.Forms.Label With {.Name = "lblMarkWCD_STP", .Text = "●", .AutoSize = True}
        Me.lblWCD_STP = New System.Windows.Forms.Label With {.Name = "lblWCD_STP", .Text = "Work Completion Date", .AutoSize = True}
        Me.lblMarkDD_STP = New System.Windows.Forms.Label With {.Name = "lblMarkDD_STP", .Text = "○", .AutoSize = True}
        Me.lblDD_STP = New System.Windows.Forms.Label With {.Name = "lblDD_STP", .Text = "Due Date", .AutoSize = True}
        Me.lblMarkOD_STP = New System.Windows.Forms.Label With {.Name = "lblMarkOD_STP", .Text = "★", .AutoSize = True}
        Me.lblOD_STP = New System.Windows.Forms.Label With {.Name = "lblOD_STP", .Text = "Over Due", .AutoSize = True}
        Me.lblMarkPOST_STP = New System.Windows.Forms.Label With {.Name = "lblMarkPOST_STP", .Text = "△", .AutoSize = True}
        Me.lblPOST_STP = New System.Windows.Forms.Label With {.Name = "lblPOST_STP", .Text = "Postponed", .AutoSize = True}
        Me.pnlMarkNote_STP = New System.Windows.Forms.FlowLayoutPanel With {.Name = "pnlMarkNote_STP", .Location = New Point(6, 168), .Size = New Size(600, 26)}
        Me.pnlMarkNote_STP.Controls.AddRange(New Control() {Me.lblMarkWCD_STP, Me.lblWCD_STP, Me.lblMarkDD_STP, Me.lblDD_STP, Me.lblMarkOD_STP, Me.lblOD_STP, Me.lblMarkPOST_STP, Me.lblPOST_STP})
        Me.lblOutStdg_STP = New System.Windows.Forms.Label With {.Name = "lblOutStdg_STP", .Text = "Outstanding : ----/--", .AutoSize = True}
        Me.sprOuts_STP = New FarPoint.Win.Spread.FpSpread With {.Name = "sprOuts_STP", .Size = New Size(420, 62)}
        Me.outstdNote_STP = New System.Windows.Forms.FlowLayoutPanel With {.Name = "outstdNote_STP", .Location = New Point(620, 120), .Size = New Size(440, 90), .FlowDirection = FlowDirection.TopDown}
        Me.outstdNote_STP.Controls.AddRange(New Control() {Me.lblOutStdg_STP, Me.sprOuts_STP})
        Me.grpSTP = New System.Windows.Forms.Panel With {.Name = "grpSTP", .Dock = DockStyle.Top, .Height = 216}
        Me.grpSTP.Controls.AddRange(New Control() {Me.lblSHIP_STP, Me.btnWP_STP, Me.btnReportInput_STP, Me.btnReportRegist_STP, Me.btnFreeReport_STP, Me.btnQuit_STP, Me.btnFilter_STP, Me.btnCodeSerch_STP, Me.btnPeriod_STP, Me.lblPeriodFrom_STP, Me.lblPeriodSepa_STP, Me.lblPeriodTo_STP, Me.btnCSV_STP, Me.btnPDF_STP, Me.btnPrint_STP, Me.btnPreview_STP, Me.btnMenu_STP, Me.lblReportInput_STP, Me.dtpWorkDate_STP, Me.lblFilterSMS, Me.grpViewterm_STP, Me.pnlMarkNote_STP, Me.outstdNote_STP})
        Me.sprSTP = New FarPoint.Win.Spread.FpSpread With {.Name = "sprSTP", .Dock = DockStyle.Fill}
        Me.tabPageSTP = New System.Windows.Forms.TabPage With {.Name = "tabPageSTP", .Text = "Short Term Plan"}
        Me.tabPageSTP.Controls.AddRange(New Control() {Me.sprSTP, Me.grpSTP})
        Me.lblSHIP_WH = New System.Windows.Forms.Label With {.Name = "lblSHIP_WH", .Location = New Point(6, 9), .Size = New Size(700, 20)}
        Me.btnDetailWR_WH = New System.Windows.Forms.Button With {.Name = "btnDetailWR_WH", .Text = "Work Report", .Location = New Point(6, 30), .Size = New Size(130, 28)}
        Me.btnModify_WH = New System.Windows.Forms.Button With {.Name = "btnModify_WH", .Text = "Modify", .Location = New Point(140, 30), .Size = New Size(130, 28)}
        Me.btnDelete_WH = New System.Windows.Forms.Button With {.Name = "btnDelete_WH", .Text = "Delete", .Location = New Point(274, 30), .Size = New Size(130, 28)}
        Me.btnApprove_WH = New System.Windows.Forms.Button With {.Name = "btnApprove_WH", .Text = "Report Approval", .Location = New Point(408, 30), .Size = New Size(130, 28)}
        Me.btnApproveAll_WH = New System.Windows.Forms.Button With {.Name = "btnApproveAll_WH", .Text = "Approve All", .Location = New Point(542, 30), .Size = New Size(130, 28), .Visible = False}
        Me.btnConfirm2All_WH = New System.Windows.Forms.Button With {.Name = "btnConfirm2All_WH", .Text = "Confirm All(2nd)", .Location = New Point(676, 30), .Size = New Size(130, 28), .Visible = False}
        Me.btnQuit_WH = New System.Windows.Forms.Button With {.Name = "btnQuit_WH", .Text = "Quit Approval", .Location = New Point(810, 30), .Size = New Size(130, 28), .Visible = False}
        Me.btnFilter_WH = New System.Windows.Forms.Button With {.Name = "btnFilter_WH", .Text = "Filter", .Location = New Point(944, 30), .Size = New Size(130, 28)}
        Me.btnSort_WH = New System.Windows.Forms.Button With {.Name = "btnSort_WH", .Text = "Sort", .Location = New Point(6, 60), .Size = New Size(130, 28)}
        Me.btnCodeSerch_WH = New System.Windows.Forms.Button With {.Name = "btnCodeSerch_WH", .Text = "Code Search", .Location = New Point(140, 60), .Size = New Size(130, 28)}
        Me.btnPrint_WH = New System.Windows.Forms.Button With {.Name = "btnPrint_WH", .Text = "Print", .Location = New Point(274, 60), .Size = New Size(130, 28)}
        Me.btnPreview_WH = New System.Windows.Forms.Button With {.Name = "btnPreview_WH", .Text = "Print Preview", .Location = New Point(408, 60), .Size = New Size(130, 28)}
        Me.btnMenu_WH = New System.Windows.Forms.Button With {.Name = "btnMenu_WH", .Text = "Back to Menu", .Location = New Point(542, 60), .Size = New Size(130, 28)}
        Me.lblApprovedBy_WH = New System.Windows.Forms.Label With {.Name = "lblApprovedBy_WH", .Text = "Select the work report(s) to be approved by =>", .Location = New Point(676, 63), .Visible = False, .AutoSize = True}
        Me.txtlApproveUser_WH = New System.Windows.Forms.Label With {.Name = "txtlApproveUser_WH", .Location = New Point(1026, 63), .Size = New Size(110, 20), .Visible = False}
        Me.chklbl_WH = New System.Windows.Forms.CheckBox With {.Name = "chklbl_WH", .Text = "Approved Report", .Location = New Point(6, 93), .AutoSize = True}
        Me.lblGuide_WH = New System.Windows.Forms.Label With {.Name = "lblGuide_WH", .Text = "DR:Docking Repair  PR:Pending for Repair  CL:All Pending Cleared  SC:Ship's Comment  CC:Company's Comment  AT:Attachment", .Location = New Point(139, 93), .AutoSize = True}
        Me.grpWorkH = New System.Windows.Forms.Panel With {.Name = "grpWorkH", .Dock = DockStyle.Top, .Height = 126}
        Me.grpWorkH.Controls.AddRange(New Control() {Me.lblSHIP_WH, Me.btnDetailWR_WH, Me.btnModify_WH, Me.btnDelete_WH, Me.btnApprove_WH, Me.btnApproveAll_WH, Me.btnConfirm2All_WH, Me.btnQuit_WH, Me.btnFilter_WH, Me.btnSort_WH, Me.btnCodeSerch_WH, Me.btnPrint_WH, Me.btnPreview_WH, Me.btnMenu_WH, Me.lblApprovedBy_WH, Me.txtlApproveUser_WH, Me.chklbl_WH, Me.lblGuide_WH})
        Me.sprWH = New FarPoint.Win.Spread.FpSpread With {.Name = "sprWH", .Dock = DockStyle.Fill}
        Me.tabPageWORK = New System.Windows.Forms.TabPage With {.Name = "tabPageWORK", .Text = "Work History"}
        Me.tabPageWORK.Controls.AddRange(New Control() {Me.sprWH, Me.grpWorkH})
        Me.lblSHIP_ERH = New System.Windows.Forms.Label With {.Name = "lblSHIP_ERH", .Location = New Point(6, 9), .Size = New Size(700, 20)}
        Me.btnDetail_ERH = New System.Windows.Forms.Button With {.Name = "btnDetail_ERH", .Text = "Equipment Detail", .Location = New Point(6, 30), .Size = New Size(130, 28)}
        Me.btnUpdate_ERH = New System.Windows.Forms.Button With {.Name = "btnUpdate_ERH", .Text = "Input Running Hours", .Location = New Point(140, 30), .Size = New Size(130, 28)}
        Me.btnSave_ERH = New System.Windows.Forms.Button With {.Name = "btnSave_ERH", .Text = "Save", .Location = New Point(274, 30), .Size = New Size(130, 28), .Visible = False}
        Me.btnCancel_ERH = New System.Windows.Forms.Button With {.Name = "btnCancel_ERH", .Text = "Cancel", .Location = New Point(408, 30), .Size = New Size(130, 28), .Visible = False}
        Me.btnSN2Link = New System.Windows.Forms.Button With {.Name = "btnSN2Link", .Text = "SeaNavi Data Link", .Location = New Point(542, 30), .Size = New Size(130, 28), .Visible = False}
        Me.btnPrint_ERH = New System.Windows.Forms.Button With {.Name = "btnPrint_ERH", .Text = "Print", .Location = New Point(676, 30), .Size = New Size(130, 28)}
        Me.btnPreview_ERH = New System.Windows.Forms.Button With {.Name = "btnPreview_ERH", .Text = "Print Preview", .Location = New Point(810, 30), .Size = New Size(130, 28)}
        Me.btnMenu_ERH = New System.Windows.Forms.Button With {.Name = "btnMenu_ERH", .Text = "Back to Menu", .Location = New Point(944, 30), .Size = New Size(130, 28)}
        Me.lblUpdateon_ERH = New System.Windows.Forms.Label With {.Name = "lblUpdateon_ERH", .Text = "Running hours updated on :", .Location = New Point(6, 63), .AutoSize = True}
        Me.dtptUpdateon_ERH = New System.Windows.Forms.MaskedTextBox With {.Name = "dtptUpdateon_ERH", .Location = New Point(216, 60), .Size = New Size(100, 23), .CausesValidation = False}
        Me.dtpUpdateon_ERH = New System.Windows.Forms.DateTimePicker With {.Name = "dtpUpdateon_ERH", .Location = New Point(320, 60), .Size = New Size(130, 23), .Format = DateTimePickerFormat.Short}
        Me.lblState_ERH = New System.Windows.Forms.Label With {.Name = "lblState_ERH", .Location = New Point(454, 63), .Size = New Size(110, 20)}
        Me.chkRate = New System.Windows.Forms.CheckBox With {.Name = "chkRate", .Text = "Use rate conversion.", .Location = New Point(568, 63), .AutoSize = True}
        Me.rbtnRunH1 = New System.Windows.Forms.RadioButton With {.Name = "rbtnRunH1", .Text = "All Equipment", .Checked = True, .AutoSize = True}
        Me.rbtnRunH2 = New System.Windows.Forms.RadioButton With {.Name = "rbtnRunH2", .Text = "Running Hour Equipment", .AutoSize = True}
        Me.FlowLayoutPanel7 = New System.Windows.Forms.FlowLayoutPanel With {.Name = "FlowLayoutPanel7", .Dock = DockStyle.Fill}
        Me.FlowLayoutPanel7.Controls.AddRange(New Control() {Me.rbtnRunH1, Me.rbtnRunH2})
        Me.grpRunHView = New System.Windows.Forms.GroupBox With {.Name = "grpRunHView", .Text = "View", .Location = New Point(6, 90), .Size = New Size(360, 44)}
        Me.grpRunHView.Controls.AddRange(New Control() {Me.FlowLayoutPanel7})
        Me.grpERH = New System.Windows.Forms.Panel With {.Name = "grpERH", .Dock = DockStyle.Top, .Height = 140}
        Me.grpERH.Controls.AddRange(New Control() {Me.lblSHIP_ERH, Me.btnDetail_ERH, Me.btnUpdate_ERH, Me.btnSave_ERH, Me.btnCancel_ERH, Me.btnSN2Link, Me.btnPrint_ERH, Me.btnPreview_ERH, Me.btnMenu_ERH, Me.lblUpdateon_ERH, Me.dtptUpdateon_ERH, Me.dtpUpdateon_ERH, Me.lblState_ERH, Me.chkRate, Me.grpRunHView})
        Me.sprERH = New FarPoint.Win.Spread.FpSpread With {.Name = "sprERH", .Dock = DockStyle.Fill}
        Me.tabPageRUNHR = New System.Windows.Forms.TabPage With {.Name = "tabPageRUNHR", .Text = "Running Hours"}
        Me.tabPageRUNHR.Controls.AddRange(New Control() {Me.sprERH, Me.grpERH})
        Me.lblSHIP_Notice = New System.Windows.Forms.Label With {.Name = "lblSHIP_Notice", .Location = New Point(6, 9), .Size = New Size(700, 20)}
        Me.btnAcknowledged = New System.Windows.Forms.Button With {.Name = "btnAcknowledged", .Text = "Acknowledge", .Location = New Point(6, 30), .Size = New Size(130, 28)}
        Me.btnAcknowledgedQuit = New System.Windows.Forms.Button With {.Name = "btnAcknowledgedQuit", .Text = "Quit Acknowledge", .Location = New Point(140, 30), .Size = New Size(130, 28), .Visible = False}
        Me.btnFilter_Notice = New System.Windows.Forms.Button With {.Name = "btnFilter_Notice", .Text = "Filter", .Location = New Point(274, 30), .Size = New Size(130, 28)}
        Me.btnCodeSerch_Notice = New System.Windows.Forms.Button With {.Name = "btnCodeSerch_Notice", .Text = "Code Search", .Location = New Point(408, 30), .Size = New Size(130, 28)}
        Me.btnPrint_Notice = New System.Windows.Forms.Button With {.Name = "btnPrint_Notice", .Text = "Print", .Location = New Point(542, 30), .Size = New Size(130, 28)}
        Me.btnPreview_Notice = New System.Windows.Forms.Button With {.Name = "btnPreview_Notice", .Text = "Print Preview", .Location = New Point(676, 30), .Size = New Size(130, 28)}
        Me.btnMenu_Notice = New System.Windows.Forms.Button With {.Name = "btnMenu_Notice", .Text = "Back to Menu", .Location = New Point(810, 30), .Size = New Size(130, 28)}
        Me.chklblNotice = New System.Windows.Forms.CheckBox With {.Name = "chklblNotice", .Text = "Acknowledged", .Location = New Point(944, 33), .AutoSize = True}
        Me.lblUpdateOn_Notice = New System.Windows.Forms.Label With {.Name = "lblUpdateOn_Notice", .Text = "Work plan updated on :", .Location = New Point(6, 63), .AutoSize = True}
        Me.lblUpdatedOn_Notice = New System.Windows.Forms.Label With {.Name = "lblUpdatedOn_Notice", .Location = New Point(188, 63), .Size = New Size(110, 20)}
        Me.lblMarkOD_Notice = New System.Windows.Forms.Label With {.Name = "lblMarkOD_Notice", .Text = "★", .AutoSize = True}
        Me.lblOD_Notice = New System.Windows.Forms.Label With {.Name = "lblOD_Notice", .Text = "Over Due", .AutoSize = True}
        Me.FlowLayoutPanel5 = New System.Windows.Forms.FlowLayoutPanel With {.Name = "FlowLayoutPanel5", .Location = New Point(6, 90), .Size = New Size(300, 26)}
        Me.FlowLayoutPanel5.Controls.AddRange(New Control() {Me.lblMarkOD_Notice, Me.lblOD_Notice})
        Me.grpNotice = New System.Windows.Forms.Panel With {.Name = "grpNotice", .Dock = DockStyle.Top, .Height = 120}
        Me.grpNotice.Controls.AddRange(New Control() {Me.lblSHIP_Notice, Me.btnAcknowledged, Me.btnAcknowledgedQuit, Me.btnFilter_Notice, Me.btnCodeSerch_Notice, Me.btnPrint_Notice, Me.btnPreview_Notice, Me.btnMenu_Notice, Me.chklblNotice, Me.lblUpdateOn_Notice, Me.lblUpdatedOn_Notice, Me.FlowLayoutPanel5})
        Me.sprNotice = New FarPoint.Win.Spread.FpSpread With {.Name = "sprNotice", .Dock = DockStyle.Fill}
        Me.TabPageNotice = New System.Windows.Forms.TabPage With {.Name = "TabPageNotice", .Text = "Preparation Notice"}
        Me.TabPageNotice.Controls.AddRange(New Control() {Me.sprNotice, Me.grpNotice})
        Me.tabMain = New System.Windows.Forms.TabControl With {.Name = "tabMain", .Dock = DockStyle.Fill}
        Me.tabMain.Controls.AddRange(New Control() {Me.tabPageMenuSBS, Me.TabPageMemuPICS, Me.tabPageMenuHQS, Me.tabPageLTP, Me.tabPageSTP, Me.tabPageWORK, Me.tabPageRUNHR, Me.TabPageNotice})
        Me.pnlMain = New System.Windows.Forms.Panel With {.Name = "pnlMain", .Dock = DockStyle.Fill}
        Me.pnlMain.Controls.AddRange(New Control() {Me.tabMain})
        Me.stsDBSIZE = New System.Windows.Forms.ToolStripStatusLabel With {.Name = "stsDBSIZE"}
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip With {.Name = "StatusStrip1"}
        Me.StatusStrip1.Items.Add(Me.stsDBSIZE)
        Me.Controls.AddRange(New Control() {Me.pnlMain, Me.StatusStrip1})
        Me.sprSHIP_SBS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSHIP_SBS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSHIP_SBS_Sheet1})
        With Me.sprSHIP_SBS_Sheet1
            .SheetName = "Sheet1"
            .ColumnCount = 10
            .RowCount = 0
            .ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            .RowHeader.Visible = False
            .OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
            .ColumnHeader.Cells.Get(0, 0).Value = "No."
            .ColumnHeader.Cells.Get(0, 1).Value = "Ship Name"
            .ColumnHeader.Cells.Get(0, 2).Value = "Code"
            .ColumnHeader.Cells.Get(0, 3).Value = "Delivery"
            .ColumnHeader.Cells.Get(0, 4).Value = "OD"
            .ColumnHeader.Cells.Get(0, 5).Value = "PN"
            .ColumnHeader.Cells.Get(0, 6).Value = "IMP"
            .ColumnHeader.Cells.Get(0, 7).Value = "ID"
            .ColumnHeader.Cells.Get(0, 8).Value = "Check"
            .ColumnHeader.Cells.Get(0, 9).Value = "Sel"
            .Columns.Get(1).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(3).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(8).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(9).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(8).Locked = True
            .Columns.Get(9).Locked = True
            .Columns.Get(0).Width = 30
            .Columns.Get(1).Width = 200
            .Columns.Get(2).Width = 60
            .Columns.Get(3).Width = 90
            .Columns.Get(4).Width = 30
            .Columns.Get(5).Width = 30
            .Columns.Get(6).Width = 30
            .Columns.Get(8).Width = 40
            .Columns.Get(9).Width = 30
            .Columns.Get(7).Visible = False
        End With
        Me.sprIEHWR_SBS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprIEHWR_SBS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIEHWR_SBS_Sheet1})
        With Me.sprIEHWR_SBS_Sheet1
            .SheetName = "Sheet1"
            .ColumnCount = 7
            .RowCount = 0
            .ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            .RowHeader.Visible = False
            .OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
            .ColumnHeader.Cells.Get(0, 0).Value = "No."
            .ColumnHeader.Cells.Get(0, 1).Value = "Import"
            .ColumnHeader.Cells.Get(0, 2).Value = "Export"
            .ColumnHeader.Cells.Get(0, 3).Value = "Work Term"
            .ColumnHeader.Cells.Get(0, 4).Value = "Send Status"
            .Columns.Get(1).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(2).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(0).Width = 30
            .Columns.Get(1).Width = 90
            .Columns.Get(2).Width = 90
            .Columns.Get(3).Width = 170
            .Columns.Get(4).Width = 100
        End With
        Me.sprIEHLTP_SBS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprIEHLTP_SBS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIEHLTP_SBS_Sheet1})
        With Me.sprIEHLTP_SBS_Sheet1
            .SheetName = "Sheet1"
            .ColumnCount = 7
            .RowCount = 0
            .ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            .RowHeader.Visible = False
            .OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
            .ColumnHeader.Cells.Get(0, 0).Value = "No."
            .ColumnHeader.Cells.Get(0, 1).Value = "Import"
            .ColumnHeader.Cells.Get(0, 2).Value = "Export"
            .ColumnHeader.Cells.Get(0, 3).Value = "Updated"
            .ColumnHeader.Cells.Get(0, 4).Value = "By"
            .ColumnHeader.Cells.Get(0, 5).Value = "Approved"
            .ColumnHeader.Cells.Get(0, 6).Value = "By"
            .Columns.Get(1).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(2).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(3).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(5).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(0).Width = 30
            .Columns.Get(1).Width = 90
            .Columns.Get(2).Width = 90
            .Columns.Get(3).Width = 90
            .Columns.Get(4).Width = 90
            .Columns.Get(5).Width = 90
            .Columns.Get(6).Width = 90
        End With
        Me.sprIEHOS_SBS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprIEHOS_SBS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIEHOS_SBS_Sheet1})
        With Me.sprIEHOS_SBS_Sheet1
            .SheetName = "Sheet1"
            .ColumnCount = 8
            .RowCount = 15
            .ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            .ColumnHeader.Visible = False
            .RowHeader.Visible = False
            .Columns.Get(0).Width = 30
            .Columns.Get(1).Width = 90
            .Columns.Get(2).Width = 65
            .Columns.Get(3).Width = 65
            .Columns.Get(4).Width = 60
            .Columns.Get(5).Width = 65
            .Columns.Get(6).Width = 65
            .Columns.Get(7).Width = 60
            .Cells.Get(0, 1).Value = "Export Date"
            .Cells.Get(1, 2).Value = "Outstanding"
            .Cells.Get(1, 3).Value = "Planned"
            .Cells.Get(1, 4).Value = "Value"
            .Cells.Get(1, 5).Value = "Outstanding"
            .Cells.Get(1, 6).Value = "Planned"
            .Cells.Get(1, 7).Value = "Value"
            .Cells.Get(14, 0).Value = "Total"
            .Cells.Get(0, 2).ColumnSpan = 3
            .Cells.Get(0, 5).ColumnSpan = 3
            .Cells.Get(0, 2).CellType = New FarPoint.Win.Spread.CellType.ButtonCellType With {.Text = "Non-Critical"}
            .Cells.Get(0, 5).CellType = New FarPoint.Win.Spread.CellType.ButtonCellType With {.Text = "Critical"}
        End With
        Me.sprSHIP_HQS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSHIP_HQS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSHIP_HQS_Sheet1})
        With Me.sprSHIP_HQS_Sheet1
            .SheetName = "Sheet1"
            .ColumnCount = 10
            .RowCount = 0
            .ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            .RowHeader.Visible = False
            .OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
            .ColumnHeader.Cells.Get(0, 0).Value = "No."
            .ColumnHeader.Cells.Get(0, 1).Value = "Ship Name"
            .ColumnHeader.Cells.Get(0, 2).Value = "Code"
            .ColumnHeader.Cells.Get(0, 3).Value = "Delivery"
            .ColumnHeader.Cells.Get(0, 4).Value = "OD"
            .ColumnHeader.Cells.Get(0, 5).Value = "PN"
            .ColumnHeader.Cells.Get(0, 6).Value = "IMP"
            .ColumnHeader.Cells.Get(0, 7).Value = "ID"
            .ColumnHeader.Cells.Get(0, 8).Value = "Check"
            .ColumnHeader.Cells.Get(0, 9).Value = "Sel"
            .Columns.Get(1).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(3).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(8).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(9).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(8).Locked = True
            .Columns.Get(9).Locked = True
            .Columns.Get(0).Width = 30
            .Columns.Get(1).Width = 200
            .Columns.Get(2).Width = 60
            .Columns.Get(3).Width = 90
            .Columns.Get(4).Width = 30
            .Columns.Get(5).Width = 30
            .Columns.Get(6).Width = 30
            .Columns.Get(8).Width = 40
            .Columns.Get(9).Width = 30
            .Columns.Get(7).Visible = False
        End With
        Me.sprIEHWR_HQS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprIEHWR_HQS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIEHWR_HQS_Sheet1})
        With Me.sprIEHWR_HQS_Sheet1
            .SheetName = "Sheet1"
            .ColumnCount = 7
            .RowCount = 0
            .ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            .RowHeader.Visible = False
            .OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
            .ColumnHeader.Cells.Get(0, 0).Value = "No."
            .ColumnHeader.Cells.Get(0, 1).Value = "Import"
            .ColumnHeader.Cells.Get(0, 2).Value = "Export"
            .ColumnHeader.Cells.Get(0, 3).Value = "Work Term"
            .ColumnHeader.Cells.Get(0, 4).Value = "Send Status"
            .Columns.Get(1).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(2).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(0).Width = 30
            .Columns.Get(1).Width = 90
            .Columns.Get(2).Width = 90
            .Columns.Get(3).Width = 170
            .Columns.Get(4).Width = 100
        End With
        Me.sprIEHLTP_HQS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprIEHLTP_HQS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIEHLTP_HQS_Sheet1})
        With Me.sprIEHLTP_HQS_Sheet1
            .SheetName = "Sheet1"
            .ColumnCount = 7
            .RowCount = 0
            .ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            .RowHeader.Visible = False
            .OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
            .ColumnHeader.Cells.Get(0, 0).Value = "No."
            .ColumnHeader.Cells.Get(0, 1).Value = "Import"
            .ColumnHeader.Cells.Get(0, 2).Value = "Export"
            .ColumnHeader.Cells.Get(0, 3).Value = "Updated"
            .ColumnHeader.Cells.Get(0, 4).Value = "By"
            .ColumnHeader.Cells.Get(0, 5).Value = "Approved"
            .ColumnHeader.Cells.Get(0, 6).Value = "By"
            .Columns.Get(1).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(2).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(3).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(5).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(0).Width = 30
            .Columns.Get(1).Width = 90
            .Columns.Get(2).Width = 90
            .Columns.Get(3).Width = 90
            .Columns.Get(4).Width = 90
            .Columns.Get(5).Width = 90
            .Columns.Get(6).Width = 90
        End With
        Me.sprIEHOS_HQS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprIEHOS_HQS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIEHOS_HQS_Sheet1})
        With Me.sprIEHOS_HQS_Sheet1
            .SheetName = "Sheet1"
            .ColumnCount = 8
            .RowCount = 15
            .ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            .ColumnHeader.Visible = False
            .RowHeader.Visible = False
            .Columns.Get(0).Width = 30
            .Columns.Get(1).Width = 90
            .Columns.Get(2).Width = 65
            .Columns.Get(3).Width = 65
            .Columns.Get(4).Width = 60
            .Columns.Get(5).Width = 65
            .Columns.Get(6).Width = 65
            .Columns.Get(7).Width = 60
            .Cells.Get(0, 1).Value = "Export Date"
            .Cells.Get(1, 2).Value = "Outstanding"
            .Cells.Get(1, 3).Value = "Planned"
            .Cells.Get(1, 4).Value = "%"
            .Cells.Get(1, 5).Value = "Outstanding"
            .Cells.Get(1, 6).Value = "Planned"
            .Cells.Get(1, 7).Value = "%"
            .Cells.Get(14, 0).Value = "Total"
            .Cells.Get(0, 2).ColumnSpan = 3
            .Cells.Get(0, 5).ColumnSpan = 3
            .Cells.Get(0, 2).CellType = New FarPoint.Win.Spread.CellType.ButtonCellType With {.Text = "Non-Critical"}
            .Cells.Get(0, 5).CellType = New FarPoint.Win.Spread.CellType.ButtonCellType With {.Text = "Critical"}
        End With
        Me.sprSHIP_PICS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSHIP_PICS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSHIP_PICS_Sheet1})
        With Me.sprSHIP_PICS_Sheet1
            .SheetName = "Sheet1"
            .ColumnCount = 10
            .RowCount = 0
            .ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            .RowHeader.Visible = False
            .OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
            .ColumnHeader.Cells.Get(0, 0).Value = "No."
            .ColumnHeader.Cells.Get(0, 1).Value = "Ship Name"
            .ColumnHeader.Cells.Get(0, 2).Value = "Code"
            .ColumnHeader.Cells.Get(0, 3).Value = "Delivery"
            .ColumnHeader.Cells.Get(0, 4).Value = "OD"
            .ColumnHeader.Cells.Get(0, 5).Value = "PN"
            .ColumnHeader.Cells.Get(0, 6).Value = "IMP"
            .ColumnHeader.Cells.Get(0, 7).Value = "ID"
            .ColumnHeader.Cells.Get(0, 8).Value = "Check"
            .ColumnHeader.Cells.Get(0, 9).Value = "Sel"
            .Columns.Get(1).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(3).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(8).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(9).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(8).Locked = True
            .Columns.Get(9).Locked = True
            .Columns.Get(0).Width = 30
            .Columns.Get(1).Width = 200
            .Columns.Get(2).Width = 60
            .Columns.Get(3).Width = 90
            .Columns.Get(4).Width = 30
            .Columns.Get(5).Width = 30
            .Columns.Get(6).Width = 30
            .Columns.Get(8).Width = 40
            .Columns.Get(9).Width = 30
            .Columns.Get(7).Visible = False
        End With
        Me.sprIEHWR_PICS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprIEHWR_PICS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIEHWR_PICS_Sheet1})
        With Me.sprIEHWR_PICS_Sheet1
            .SheetName = "Sheet1"
            .ColumnCount = 7
            .RowCount = 0
            .ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            .RowHeader.Visible = False
            .OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
            .ColumnHeader.Cells.Get(0, 0).Value = "No."
            .ColumnHeader.Cells.Get(0, 1).Value = "Import"
            .ColumnHeader.Cells.Get(0, 2).Value = "Export"
            .ColumnHeader.Cells.Get(0, 3).Value = "Work Term"
            .ColumnHeader.Cells.Get(0, 4).Value = "Send Status"
            .Columns.Get(1).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(2).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(0).Width = 30
            .Columns.Get(1).Width = 90
            .Columns.Get(2).Width = 90
            .Columns.Get(3).Width = 170
            .Columns.Get(4).Width = 100
        End With
        Me.sprIEHLTP_PICS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprIEHLTP_PICS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIEHLTP_PICS_Sheet1})
        With Me.sprIEHLTP_PICS_Sheet1
            .SheetName = "Sheet1"
            .ColumnCount = 7
            .RowCount = 0
            .ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            .RowHeader.Visible = False
            .OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
            .ColumnHeader.Cells.Get(0, 0).Value = "No."
            .ColumnHeader.Cells.Get(0, 1).Value = "Import"
            .ColumnHeader.Cells.Get(0, 2).Value = "Export"
            .ColumnHeader.Cells.Get(0, 3).Value = "Updated"
            .ColumnHeader.Cells.Get(0, 4).Value = "By"
            .ColumnHeader.Cells.Get(0, 5).Value = "Approved"
            .ColumnHeader.Cells.Get(0, 6).Value = "By"
            .Columns.Get(1).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(2).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(3).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(5).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(0).Width = 30
            .Columns.Get(1).Width = 90
            .Columns.Get(2).Width = 90
            .Columns.Get(3).Width = 90
            .Columns.Get(4).Width = 90
            .Columns.Get(5).Width = 90
            .Columns.Get(6).Width = 90
        End With
        Me.sprIEHOS_PICS_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprIEHOS_PICS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIEHOS_PICS_Sheet1})
        With Me.sprIEHOS_PICS_Sheet1
            .SheetName = "Sheet1"
            .ColumnCount = 8
            .RowCount = 15
            .ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            .ColumnHeader.Visible = False
            .RowHeader.Visible = False
            .Columns.Get(0).Width = 30
            .Columns.Get(1).Width = 90
            .Columns.Get(2).Width = 65
            .Columns.Get(3).Width = 65
            .Columns.Get(4).Width = 60
            .Columns.Get(5).Width = 65
            .Columns.Get(6).Width = 65
            .Columns.Get(7).Width = 60
            .Cells.Get(0, 1).Value = "Export Date"
            .Cells.Get(1, 2).Value = "Outstanding"
            .Cells.Get(1, 3).Value = "Planned"
            .Cells.Get(1, 4).Value = "Value"
            .Cells.Get(1, 5).Value = "Outstanding"
            .Cells.Get(1, 6).Value = "Planned"
            .Cells.Get(1, 7).Value = "Value"
            .Cells.Get(14, 0).Value = "Total"
            .Cells.Get(0, 2).ColumnSpan = 3
            .Cells.Get(0, 5).ColumnSpan = 3
            .Cells.Get(0, 2).CellType = New FarPoint.Win.Spread.CellType.ButtonCellType With {.Text = "Non-Critical"}
            .Cells.Get(0, 5).CellType = New FarPoint.Win.Spread.CellType.ButtonCellType With {.Text = "Critical"}
        End With
        Me.sprLTP_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprLTP.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprLTP_Sheet1})
        With Me.sprLTP_Sheet1
            .SheetName = "Sheet1"
            .ColumnCount = 30
            .RowCount = 0
            .ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            .ColumnHeader.Rows.Get(0).Height = 34
            .OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
            .ColumnHeader.Cells.Get(0, 1).Value = "Code"
            .ColumnHeader.Cells.Get(0, 2).Value = "Item"
            .ColumnHeader.Cells.Get(0, 3).Value = "Work Item"
            .ColumnHeader.Cells.Get(0, 4).Value = "WP"
            .ColumnHeader.Cells.Get(0, 8).Value = "D"
            .ColumnHeader.Cells.Get(0, 9).Value = "S"
            .ColumnHeader.Cells.Get(0, 10).Value = "L"
            .ColumnHeader.Cells.Get(0, 11).Value = "Interval"
            .ColumnHeader.Cells.Get(0, 12).Value = "Unit"
            .ColumnHeader.Cells.Get(0, 13).Value = "Last Done"
            .ColumnHeader.Cells.Get(0, 14).Value = "Due Date"
            .ColumnHeader.Cells.Get(0, 28).Value = "REP-P"
            .ColumnHeader.Cells.Get(0, 29).Value = "REP-S"
            .ColumnHeader.Cells.Get(0, 5).Value = "PIC"
            .ColumnHeader.Cells.Get(0, 5).CellType = New FarPoint.Win.Spread.CellType.ButtonCellType With {.Text = "PIC"}
            .ColumnHeader.Cells.Get(0, 7).Value = "Cat."
            .ColumnHeader.Cells.Get(0, 7).CellType = New FarPoint.Win.Spread.CellType.ButtonCellType With {.Text = "Cat."}
            .Columns.Get(13).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(14).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(4).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(8).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(9).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(10).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(0).Width = 20
            .Columns.Get(1).Width = 70
            .Columns.Get(2).Width = 40
            .Columns.Get(3).Width = 220
            .Columns.Get(4).Width = 30
            .Columns.Get(5).Width = 40
            .Columns.Get(6).Width = 30
            .Columns.Get(7).Width = 40
            .Columns.Get(8).Width = 25
            .Columns.Get(9).Width = 25
            .Columns.Get(10).Width = 25
            .Columns.Get(11).Width = 50
            .Columns.Get(12).Width = 25
            .Columns.Get(13).Width = 80
            .Columns.Get(14).Width = 80
            .Columns.Get(15).Width = 30
            .Columns.Get(16).Width = 40
            .Columns.Get(17).Width = 40
            .Columns.Get(18).Width = 40
            .Columns.Get(19).Width = 40
            .Columns.Get(20).Width = 40
            .Columns.Get(21).Width = 40
            .Columns.Get(22).Width = 40
            .Columns.Get(23).Width = 40
            .Columns.Get(24).Width = 40
            .Columns.Get(25).Width = 40
            .Columns.Get(26).Width = 40
            .Columns.Get(27).Width = 40
            .Columns.Get(28).Visible = False
            .Columns.Get(29).Visible = False
        End With
        Me.sprSTP_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprSTP.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSTP_Sheet1})
        With Me.sprSTP_Sheet1
            .SheetName = "Sheet1"
            .ColumnCount = 62
            .RowCount = 0
            .ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            .ColumnHeader.Rows.Get(0).Height = 34
            .ColumnHeader.Cells.Get(0, 1).Value = "Code"
            .ColumnHeader.Cells.Get(0, 2).Value = "Item"
            .ColumnHeader.Cells.Get(0, 3).Value = "Work Item"
            .ColumnHeader.Cells.Get(0, 4).Value = "WP"
            .ColumnHeader.Cells.Get(0, 8).Value = "D"
            .ColumnHeader.Cells.Get(0, 9).Value = "S"
            .ColumnHeader.Cells.Get(0, 10).Value = "L"
            .ColumnHeader.Cells.Get(0, 11).Value = "Interval"
            .ColumnHeader.Cells.Get(0, 12).Value = "Unit"
            .ColumnHeader.Cells.Get(0, 13).Value = "Last Done"
            .ColumnHeader.Cells.Get(0, 14).Value = "Due Date"
            .ColumnHeader.Cells.Get(0, 15).Value = "Outstanding (*)"
            .ColumnHeader.Cells.Get(0, 16).Value = "OD"
            .ColumnHeader.Cells.Get(0, 5).Value = "PIC"
            .ColumnHeader.Cells.Get(0, 5).CellType = New FarPoint.Win.Spread.CellType.ButtonCellType With {.Text = "PIC"}
            .ColumnHeader.Cells.Get(0, 7).Value = "Cat."
            .ColumnHeader.Cells.Get(0, 7).CellType = New FarPoint.Win.Spread.CellType.ButtonCellType With {.Text = "Cat."}
            .Columns.Get(13).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(14).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(4).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(8).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(9).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(10).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(0).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(0).Width = 20
            .Columns.Get(1).Width = 70
            .Columns.Get(2).Width = 40
            .Columns.Get(3).Width = 220
            .Columns.Get(4).Width = 30
            .Columns.Get(5).Width = 40
            .Columns.Get(6).Width = 30
            .Columns.Get(7).Width = 40
            .Columns.Get(8).Width = 25
            .Columns.Get(9).Width = 25
            .Columns.Get(10).Width = 25
            .Columns.Get(11).Width = 50
            .Columns.Get(12).Width = 25
            .Columns.Get(13).Width = 80
            .Columns.Get(14).Width = 80
            .Columns.Get(15).Width = 70
            .Columns.Get(16).Width = 30
        End With
        Me.sprOuts_STP_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprOuts_STP.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprOuts_STP_Sheet1})
        With Me.sprOuts_STP_Sheet1
            .SheetName = "Sheet1"
            .ColumnCount = 6
            .RowCount = 1
            .ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            .ColumnHeader.RowCount = 2
            .RowHeader.Visible = False
            .ColumnHeader.Cells.Get(0, 0).Value = "Non-Critical"
            .ColumnHeader.Cells.Get(0, 3).Value = "Critical"
            .ColumnHeader.Cells.Get(1, 0).Value = "Outstanding"
            .ColumnHeader.Cells.Get(1, 1).Value = "Planned"
            .ColumnHeader.Cells.Get(1, 2).Value = "(%)"
            .ColumnHeader.Cells.Get(1, 3).Value = "Outstanding"
            .ColumnHeader.Cells.Get(1, 4).Value = "Planned"
            .ColumnHeader.Cells.Get(1, 5).Value = "(%)"
            .Columns.Get(0).Width = 65
            .Columns.Get(1).Width = 65
            .Columns.Get(2).Width = 65
            .Columns.Get(3).Width = 65
            .Columns.Get(4).Width = 65
            .Columns.Get(5).Width = 65
            .ColumnHeader.Cells.Get(0, 0).ColumnSpan = 3
            .ColumnHeader.Cells.Get(0, 3).ColumnSpan = 3
        End With
        Me.sprWH_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprWH.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprWH_Sheet1})
        With Me.sprWH_Sheet1
            .SheetName = "Sheet1"
            .ColumnCount = 23
            .RowCount = 0
            .ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            .OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
            .ColumnHeader.Cells.Get(0, 0).Value = "Apv"
            .ColumnHeader.Cells.Get(0, 1).Value = "Cfm"
            .ColumnHeader.Cells.Get(0, 2).Value = "Code"
            .ColumnHeader.Cells.Get(0, 3).Value = "Item"
            .ColumnHeader.Cells.Get(0, 4).Value = "Work Item"
            .ColumnHeader.Cells.Get(0, 8).Value = "Work Date"
            .ColumnHeader.Cells.Get(0, 9).Value = "Report"
            .ColumnHeader.Cells.Get(0, 10).Value = "File No"
            .ColumnHeader.Cells.Get(0, 11).Value = "Voyage No"
            .ColumnHeader.Cells.Get(0, 12).Value = "DR"
            .ColumnHeader.Cells.Get(0, 13).Value = "PR"
            .ColumnHeader.Cells.Get(0, 14).Value = "CL"
            .ColumnHeader.Cells.Get(0, 15).Value = "SC"
            .ColumnHeader.Cells.Get(0, 16).Value = "CC"
            .ColumnHeader.Cells.Get(0, 17).Value = "AT"
            .ColumnHeader.Cells.Get(0, 18).Value = "KB"
            .ColumnHeader.Cells.Get(0, 19).Value = "AT(HQ)"
            .ColumnHeader.Cells.Get(0, 20).Value = "KB"
            .ColumnHeader.Cells.Get(0, 5).Value = "PIC"
            .ColumnHeader.Cells.Get(0, 5).CellType = New FarPoint.Win.Spread.CellType.ButtonCellType With {.Text = "PIC"}
            .ColumnHeader.Cells.Get(0, 7).Value = "Cat."
            .ColumnHeader.Cells.Get(0, 7).CellType = New FarPoint.Win.Spread.CellType.ButtonCellType With {.Text = "Cat."}
            .Columns.Get(0).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(0).Locked = True
            .Columns.Get(1).Locked = True
            .Columns.Get(1).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(12).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(13).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(14).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(15).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(16).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(17).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(19).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(0).Width = 30
            .Columns.Get(1).Width = 30
            .Columns.Get(2).Width = 70
            .Columns.Get(3).Width = 40
            .Columns.Get(4).Width = 220
            .Columns.Get(5).Width = 40
            .Columns.Get(6).Width = 30
            .Columns.Get(7).Width = 40
            .Columns.Get(8).Width = 80
            .Columns.Get(9).Width = 80
            .Columns.Get(10).Width = 70
            .Columns.Get(11).Width = 70
            .Columns.Get(12).Width = 30
            .Columns.Get(13).Width = 30
            .Columns.Get(14).Width = 30
            .Columns.Get(15).Width = 30
            .Columns.Get(16).Width = 30
            .Columns.Get(17).Width = 30
            .Columns.Get(18).Width = 40
            .Columns.Get(19).Width = 30
            .Columns.Get(20).Width = 40
            .Columns.Get(21).Visible = False
            .Columns.Get(22).Visible = False
        End With
        Me.sprERH_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprERH.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprERH_Sheet1})
        With Me.sprERH_Sheet1
            .SheetName = "Sheet1"
            .ColumnCount = 8
            .RowCount = 0
            .ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            .ColumnHeader.RowCount = 2
            .ColumnHeader.Rows.Get(0).Height = 44
            .ColumnHeader.Cells.Get(0, 0).Value = "Code"
            .ColumnHeader.Cells.Get(0, 1).Value = "Equipment"
            .ColumnHeader.Cells.Get(0, 2).Value = "Average Monthly" & vbCrLf & "Run Hours"
            .ColumnHeader.Cells.Get(0, 3).Value = "Total" & vbCrLf & "Run Hours"
            .ColumnHeader.Cells.Get(0, 4).Value = "Difference from" & vbCrLf & "Work Report"
            .ColumnHeader.Cells.Get(0, 5).Value = "Next Month" & vbCrLf & "Expected"
            .ColumnHeader.Cells.Get(0, 6).Value = "Next Month Expected"
            .ColumnHeader.Cells.Get(1, 6).Value = "Value"
            .ColumnHeader.Cells.Get(1, 7).Value = "Rate (%)"
            .Columns.Get(6).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(7).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(0).Width = 80
            .Columns.Get(1).Width = 240
            .Columns.Get(2).Width = 100
            .Columns.Get(3).Width = 100
            .Columns.Get(4).Width = 120
            .Columns.Get(5).Width = 100
            .Columns.Get(6).Width = 80
            .Columns.Get(7).Width = 80
            .ColumnHeader.Cells.Get(0, 0).RowSpan = 2
            .ColumnHeader.Cells.Get(0, 1).RowSpan = 2
            .ColumnHeader.Cells.Get(0, 2).RowSpan = 2
            .ColumnHeader.Cells.Get(0, 3).RowSpan = 2
            .ColumnHeader.Cells.Get(0, 4).RowSpan = 2
            .ColumnHeader.Cells.Get(0, 5).RowSpan = 2
            .ColumnHeader.Cells.Get(0, 6).ColumnSpan = 2
        End With
        Me.sprNotice_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprNotice.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprNotice_Sheet1})
        With Me.sprNotice_Sheet1
            .SheetName = "Sheet1"
            .ColumnCount = 16
            .RowCount = 0
            .ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
            .OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
            .ColumnHeader.Cells.Get(0, 0).Value = "Ack"
            .ColumnHeader.Cells.Get(0, 1).Value = "Code"
            .ColumnHeader.Cells.Get(0, 2).Value = "Item"
            .ColumnHeader.Cells.Get(0, 3).Value = "Work Item"
            .ColumnHeader.Cells.Get(0, 4).Value = "WP"
            .ColumnHeader.Cells.Get(0, 8).Value = "D"
            .ColumnHeader.Cells.Get(0, 9).Value = "S"
            .ColumnHeader.Cells.Get(0, 10).Value = "L"
            .ColumnHeader.Cells.Get(0, 11).Value = "Interval"
            .ColumnHeader.Cells.Get(0, 12).Value = "Unit"
            .ColumnHeader.Cells.Get(0, 13).Value = "Last Done"
            .ColumnHeader.Cells.Get(0, 14).Value = "Due Date"
            .ColumnHeader.Cells.Get(0, 5).Value = "PIC"
            .ColumnHeader.Cells.Get(0, 5).CellType = New FarPoint.Win.Spread.CellType.ButtonCellType With {.Text = "PIC"}
            .ColumnHeader.Cells.Get(0, 7).Value = "Cat."
            .ColumnHeader.Cells.Get(0, 7).CellType = New FarPoint.Win.Spread.CellType.ButtonCellType With {.Text = "Cat."}
            .Columns.Get(0).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(0).Locked = True
            .Columns.Get(4).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(8).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(9).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(10).CellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
            .Columns.Get(13).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(14).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
            .Columns.Get(0).Width = 20
            .Columns.Get(1).Width = 70
            .Columns.Get(2).Width = 40
            .Columns.Get(3).Width = 220
            .Columns.Get(4).Width = 30
            .Columns.Get(5).Width = 40
            .Columns.Get(6).Width = 30
            .Columns.Get(7).Width = 40
            .Columns.Get(8).Width = 25
            .Columns.Get(9).Width = 25
            .Columns.Get(10).Width = 25
            .Columns.Get(11).Width = 50
            .Columns.Get(12).Width = 25
            .Columns.Get(13).Width = 80
            .Columns.Get(14).Width = 80
            .Columns.Get(15).Width = 30
        End With
        Me.ClientSize = New Size(1200, 780)
        Me.Name = "frmMain"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
