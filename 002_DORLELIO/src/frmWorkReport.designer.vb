Partial Class frmWorkRep
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlRepOpt = New System.Windows.Forms.FlowLayoutPanel()
        Me.optRepair = New System.Windows.Forms.RadioButton()
        Me.optTrouble = New System.Windows.Forms.RadioButton()
        Me.optPostpone = New System.Windows.Forms.RadioButton()
        Me.pnlBuuton = New System.Windows.Forms.Panel()
        Me.btnCheckS = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnAttachment_SBS_RM = New System.Windows.Forms.Button()
        Me.tabWR = New System.Windows.Forms.TabControl()
        Me.RepairTabP1 = New System.Windows.Forms.TabPage()
        Me.txtlConfirmed2By_RM = New System.Windows.Forms.Label()
        Me.lblConfirmed2By_RM = New System.Windows.Forms.Label()
        Me.chkConfirmed2By_RM = New System.Windows.Forms.CheckBox()
        Me.txtlEquipCode_RM = New System.Windows.Forms.Label()
        Me.cmbEquipCode_RM = New System.Windows.Forms.ComboBox()
        Me.chkAttach_HQS_RM = New System.Windows.Forms.CheckBox()
        Me.chkAttach_SBS_RM = New System.Windows.Forms.CheckBox()
        Me.btnAttachment_HQS_RM = New System.Windows.Forms.Button()
        Me.txtlItem_RM = New System.Windows.Forms.TextBox()
        Me.cmbWR_RM = New System.Windows.Forms.ComboBox()
        Me.lblWR_RM = New System.Windows.Forms.Label()
        Me.txtlConfirmedBy_RM = New System.Windows.Forms.Label()
        Me.txtlApprovedBy_RM = New System.Windows.Forms.Label()
        Me.dtptWorkDate_RM = New System.Windows.Forms.MaskedTextBox()
        Me.dtptReportedDate_RM = New System.Windows.Forms.MaskedTextBox()
        Me.txtlSMS_RM = New System.Windows.Forms.Label()
        Me.txtlPIC_RM = New System.Windows.Forms.Label()
        Me.txtlDept_RM = New System.Windows.Forms.Label()
        Me.txtlItemCode_RM = New System.Windows.Forms.Label()
        Me.lblConfirmedBy_RM = New System.Windows.Forms.Label()
        Me.lblApprovedBy_RM = New System.Windows.Forms.Label()
        Me.txtlReportedBy_RM = New System.Windows.Forms.Label()
        Me.lblEquipXXS1_RM = New System.Windows.Forms.Label()
        Me.txtCompanyComment_RM = New System.Windows.Forms.TextBox()
        Me.lblcompanyComment_RM = New System.Windows.Forms.Label()
        Me.chkPR_RM = New System.Windows.Forms.CheckBox()
        Me.chkDR_RM = New System.Windows.Forms.CheckBox()
        Me.chkAllPC_RM = New System.Windows.Forms.CheckBox()
        Me.txtHandWorkingM_RM = New System.Windows.Forms.TextBox()
        Me.lblHandWorkingM_RM = New System.Windows.Forms.Label()
        Me.txtHandWorkingH_RM = New System.Windows.Forms.TextBox()
        Me.lblHandWorkingH_RM = New System.Windows.Forms.Label()
        Me.txtShipsComment_RM = New System.Windows.Forms.TextBox()
        Me.lblShipsComment_RM = New System.Windows.Forms.Label()
        Me.txtOutLine_RM = New System.Windows.Forms.TextBox()
        Me.lblOutline_RM = New System.Windows.Forms.Label()
        Me.txtTroublePoint_RM = New System.Windows.Forms.TextBox()
        Me.lblTroublePointy_RM = New System.Windows.Forms.Label()
        Me.txtTroubleParts_RM = New System.Windows.Forms.TextBox()
        Me.lblTroubleParts_RM = New System.Windows.Forms.Label()
        Me.txtMachineryName_RM = New System.Windows.Forms.TextBox()
        Me.lblMachineryName_RM = New System.Windows.Forms.Label()
        Me.txtPlace_RM = New System.Windows.Forms.TextBox()
        Me.lblPlace_RM = New System.Windows.Forms.Label()
        Me.lblTotalRunHEquip_RM = New System.Windows.Forms.Label()
        Me.blEquipXXS2_RM = New System.Windows.Forms.Label()
        Me.txtTotalRunH_RM = New System.Windows.Forms.TextBox()
        Me.lblTotalRunH_RM = New System.Windows.Forms.Label()
        Me.txtVoyNo_RM = New System.Windows.Forms.TextBox()
        Me.lblVoyNo_RM = New System.Windows.Forms.Label()
        Me.txtFileNo_RM = New System.Windows.Forms.TextBox()
        Me.lblFileNo_RM = New System.Windows.Forms.Label()
        Me.lblItem_RM = New System.Windows.Forms.Label()
        Me.dtpWorkDate_RM = New System.Windows.Forms.DateTimePicker()
        Me.lblWorkDate_RM = New System.Windows.Forms.Label()
        Me.dtpReportedDate_RM = New System.Windows.Forms.DateTimePicker()
        Me.lblReportedDate_RM = New System.Windows.Forms.Label()
        Me.lblSMS_RM = New System.Windows.Forms.Label()
        Me.lblPIC_RM = New System.Windows.Forms.Label()
        Me.lblCode_RM = New System.Windows.Forms.Label()
        Me.chkConfirmedBy_RM = New System.Windows.Forms.CheckBox()
        Me.chkApprovedBy_RM = New System.Windows.Forms.CheckBox()
        Me.lblReportedBy_RM = New System.Windows.Forms.Label()
        Me.RepairTabP2 = New System.Windows.Forms.TabPage()
        Me.btnInpCsmP_RM = New System.Windows.Forms.Button()
        Me.sprCSP_RM = New FarPoint.Win.Spread.FpSpread()
        Me.sprCSP_RM_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lbldWorkDate_RM = New System.Windows.Forms.Label()
        Me.txtlItem_RM2 = New System.Windows.Forms.Label()
        Me.txtlSMS_RM2 = New System.Windows.Forms.Label()
        Me.txtlPIC_RM2 = New System.Windows.Forms.Label()
        Me.txtlDept_RM2 = New System.Windows.Forms.Label()
        Me.txtlItemCode_RM2 = New System.Windows.Forms.Label()
        Me.txtlEquipCode_RM2 = New System.Windows.Forms.Label()
        Me.lblCsmSpareParts_RM = New System.Windows.Forms.Label()
        Me.lbldReportedDate_RM = New System.Windows.Forms.Label()
        Me.txtlReportedBy_RM2 = New System.Windows.Forms.Label()
        Me.lblItem_RM2 = New System.Windows.Forms.Label()
        Me.lblWorkDate_RM2 = New System.Windows.Forms.Label()
        Me.lblReportedDate_RM2 = New System.Windows.Forms.Label()
        Me.lblSMS_RM2 = New System.Windows.Forms.Label()
        Me.lblPIC_RM2 = New System.Windows.Forms.Label()
        Me.lblCode_RM2 = New System.Windows.Forms.Label()
        Me.lblReportedBy_RM2 = New System.Windows.Forms.Label()
        Me.TroubleTabP1 = New System.Windows.Forms.TabPage()
        Me.txtlConfirmed2By_TR = New System.Windows.Forms.Label()
        Me.lblConfirmed2By_TR = New System.Windows.Forms.Label()
        Me.chkConfirmed2By_TR = New System.Windows.Forms.CheckBox()
        Me.txtlEquipCode_TR = New System.Windows.Forms.Label()
        Me.cmbEquipCode_TR = New System.Windows.Forms.ComboBox()
        Me.txtlItem_TR = New System.Windows.Forms.TextBox()
        Me.cmbNKDP_TR = New System.Windows.Forms.ComboBox()
        Me.cmbNKCS_TR = New System.Windows.Forms.ComboBox()
        Me.cmbNKTR_TR = New System.Windows.Forms.ComboBox()
        Me.cmbWR_TR = New System.Windows.Forms.ComboBox()
        Me.lblWR_TR = New System.Windows.Forms.Label()
        Me.txtlConfirmedBy_TR = New System.Windows.Forms.Label()
        Me.txtlApprovedBy_TR = New System.Windows.Forms.Label()
        Me.dtptWorkDate_TR = New System.Windows.Forms.MaskedTextBox()
        Me.dtptReportedDate_TR = New System.Windows.Forms.MaskedTextBox()
        Me.txtlSMS_TR = New System.Windows.Forms.Label()
        Me.txtlPIC_TR = New System.Windows.Forms.Label()
        Me.txtlDept_TR = New System.Windows.Forms.Label()
        Me.txtlItemCode_TR = New System.Windows.Forms.Label()
        Me.lblConfirmedBy_TR = New System.Windows.Forms.Label()
        Me.lblApprovedBy_TR = New System.Windows.Forms.Label()
        Me.txtlReportedBy_TR = New System.Windows.Forms.Label()
        Me.lblItem_TR = New System.Windows.Forms.Label()
        Me.dtpWorkDate_TR = New System.Windows.Forms.DateTimePicker()
        Me.lblWorkDate_TR = New System.Windows.Forms.Label()
        Me.dtpReportedDate_TR = New System.Windows.Forms.DateTimePicker()
        Me.lblReportedDate_TR = New System.Windows.Forms.Label()
        Me.lblSMS_TR = New System.Windows.Forms.Label()
        Me.lblPIC_TR = New System.Windows.Forms.Label()
        Me.lblCode_TR = New System.Windows.Forms.Label()
        Me.chkConfirmedBy_TR = New System.Windows.Forms.CheckBox()
        Me.chkApprovedBy_TR = New System.Windows.Forms.CheckBox()
        Me.lblReportedBy_TR = New System.Windows.Forms.Label()
        Me.txtCountermeasuresDisposal_TR = New System.Windows.Forms.TextBox()
        Me.lblCountermeasuresDisposal_TR = New System.Windows.Forms.Label()
        Me.txtPresumedCause_TR = New System.Windows.Forms.TextBox()
        Me.lblPresumedCause_TR = New System.Windows.Forms.Label()
        Me.txtCargoWorkDelayH_TR = New System.Windows.Forms.TextBox()
        Me.lblCargoWorkDelayH_TR = New System.Windows.Forms.Label()
        Me.txtDeleyH_TR = New System.Windows.Forms.TextBox()
        Me.lblDeleyH_TR = New System.Windows.Forms.Label()
        Me.txtSpeedReductionH_TR = New System.Windows.Forms.TextBox()
        Me.lblSpeedReductionH_TR = New System.Windows.Forms.Label()
        Me.txtStopH_TR = New System.Windows.Forms.TextBox()
        Me.lblStopH_TR = New System.Windows.Forms.Label()
        Me.lblEquipXXS2_TR = New System.Windows.Forms.Label()
        Me.txtReason_TR = New System.Windows.Forms.TextBox()
        Me.lblReason_TR = New System.Windows.Forms.Label()
        Me.txtOutLine_TR = New System.Windows.Forms.TextBox()
        Me.lblOutLine_TR = New System.Windows.Forms.Label()
        Me.txtMachineryName_TR = New System.Windows.Forms.TextBox()
        Me.lblMachineryName_TR = New System.Windows.Forms.Label()
        Me.txtPlace_TR = New System.Windows.Forms.TextBox()
        Me.lblPlace_TR = New System.Windows.Forms.Label()
        Me.lblTotalRunHEquip_TR = New System.Windows.Forms.Label()
        Me.lblEquipXXS1_TR = New System.Windows.Forms.Label()
        Me.txtTotalRunH_TR = New System.Windows.Forms.TextBox()
        Me.lblTotalRunH_TR = New System.Windows.Forms.Label()
        Me.txtVoyNo_TR = New System.Windows.Forms.TextBox()
        Me.lblVoyNo_TR = New System.Windows.Forms.Label()
        Me.txtFileNo_TR = New System.Windows.Forms.TextBox()
        Me.lblFileNo_TR = New System.Windows.Forms.Label()
        Me.TroubleTabP2 = New System.Windows.Forms.TabPage()
        Me.btnAttachment_SBS_TR = New System.Windows.Forms.Button()
        Me.chkAttach_SBS_TR = New System.Windows.Forms.CheckBox()
        Me.chkAttach_HQS_TR = New System.Windows.Forms.CheckBox()
        Me.btnAttachment_HQS_TR = New System.Windows.Forms.Button()
        Me.cmbNKWR_TR = New System.Windows.Forms.ComboBox()
        Me.dtptNextDueDate_TR = New System.Windows.Forms.MaskedTextBox()
        Me.dtpNextDueDate_TR = New System.Windows.Forms.DateTimePicker()
        Me.lblShipsComment_TR = New System.Windows.Forms.Label()
        Me.lblNextDueDate_TR = New System.Windows.Forms.Label()
        Me.chkRepairbyShore_TR = New System.Windows.Forms.CheckBox()
        Me.chkRepairbyShipHand_TR = New System.Windows.Forms.CheckBox()
        Me.txtCompanyComment_TR = New System.Windows.Forms.TextBox()
        Me.lblCompanyComment_TR = New System.Windows.Forms.Label()
        Me.chkPR_TR = New System.Windows.Forms.CheckBox()
        Me.chkDR_TR = New System.Windows.Forms.CheckBox()
        Me.chkAllPC_TR = New System.Windows.Forms.CheckBox()
        Me.txtHandWorkingM_TR = New System.Windows.Forms.TextBox()
        Me.lblHandWorkingM_TR = New System.Windows.Forms.Label()
        Me.txtHandWorkingH_TR = New System.Windows.Forms.TextBox()
        Me.lblHandWorkingH_TR = New System.Windows.Forms.Label()
        Me.txtShipsComment_TR = New System.Windows.Forms.TextBox()
        Me.TroubleTabP3 = New System.Windows.Forms.TabPage()
        Me.sprCSP_TR = New FarPoint.Win.Spread.FpSpread()
        Me.sprCSP_TR_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnInpCsmP_TR = New System.Windows.Forms.Button()
        Me.lbldWorkDate_TR3 = New System.Windows.Forms.Label()
        Me.txtlItem_TR3 = New System.Windows.Forms.Label()
        Me.txtlSMS_TR3 = New System.Windows.Forms.Label()
        Me.txtlPIC_TR3 = New System.Windows.Forms.Label()
        Me.txtlDept_TR3 = New System.Windows.Forms.Label()
        Me.txtlItemCode_TR3 = New System.Windows.Forms.Label()
        Me.txtlEquipCode_TR3 = New System.Windows.Forms.Label()
        Me.lblCsmSpareParts_TR = New System.Windows.Forms.Label()
        Me.lbldReportedDate_TR3 = New System.Windows.Forms.Label()
        Me.txtlReportedBy_TR3 = New System.Windows.Forms.Label()
        Me.lblItem_TR3 = New System.Windows.Forms.Label()
        Me.lblWorkDate_TR3 = New System.Windows.Forms.Label()
        Me.lblReportedDate_TR3 = New System.Windows.Forms.Label()
        Me.lblSMS_TR3 = New System.Windows.Forms.Label()
        Me.lblPIC_TR3 = New System.Windows.Forms.Label()
        Me.lblCode_TR3 = New System.Windows.Forms.Label()
        Me.lblReportedBy_TR3 = New System.Windows.Forms.Label()
        Me.PostponeTabP1 = New System.Windows.Forms.TabPage()
        Me.txtlConfirmed2By_PS = New System.Windows.Forms.Label()
        Me.lblConfirmed2By_PS = New System.Windows.Forms.Label()
        Me.chkConfirmed2By_PS = New System.Windows.Forms.CheckBox()
        Me.btnAttachment_SBS_PS = New System.Windows.Forms.Button()
        Me.chkAttach_SBS_PS = New System.Windows.Forms.CheckBox()
        Me.chkAttach_HQS_PS = New System.Windows.Forms.CheckBox()
        Me.btnAttachment_HQS_PS = New System.Windows.Forms.Button()
        Me.txtlConfirmedBy_PS = New System.Windows.Forms.Label()
        Me.txtlApprovedBy_PS = New System.Windows.Forms.Label()
        Me.dtptPostDate_PS = New System.Windows.Forms.MaskedTextBox()
        Me.dtptReportedDate_PS = New System.Windows.Forms.MaskedTextBox()
        Me.txtlItem_PS = New System.Windows.Forms.Label()
        Me.txtlSMS_PS = New System.Windows.Forms.Label()
        Me.txtlPIC_PS = New System.Windows.Forms.Label()
        Me.txtlDept_PS = New System.Windows.Forms.Label()
        Me.txtlItemCode_PS = New System.Windows.Forms.Label()
        Me.txtlEquipCode_PS = New System.Windows.Forms.Label()
        Me.lblConfirmedBy_PS = New System.Windows.Forms.Label()
        Me.lblApprovedBy_PS = New System.Windows.Forms.Label()
        Me.txtlReportedBy_PS = New System.Windows.Forms.Label()
        Me.lblEquipXXS1_PS = New System.Windows.Forms.Label()
        Me.lblTotalRunHEquip_PS = New System.Windows.Forms.Label()
        Me.lblEquipXXS2_PS = New System.Windows.Forms.Label()
        Me.txtTotalRunH_PS = New System.Windows.Forms.TextBox()
        Me.lblTotalRunH_PS = New System.Windows.Forms.Label()
        Me.txtVoyNo_PS = New System.Windows.Forms.TextBox()
        Me.lblVoyNo_PS = New System.Windows.Forms.Label()
        Me.txtFileNo_PS = New System.Windows.Forms.TextBox()
        Me.lblFileNo_PS = New System.Windows.Forms.Label()
        Me.lblItem_PS = New System.Windows.Forms.Label()
        Me.dtpReportedDate_PS = New System.Windows.Forms.DateTimePicker()
        Me.lblReportedDate_PS = New System.Windows.Forms.Label()
        Me.lblSMS_PS = New System.Windows.Forms.Label()
        Me.lblPIC_PS = New System.Windows.Forms.Label()
        Me.lblCode_PS = New System.Windows.Forms.Label()
        Me.chkConfirmedBy_PS = New System.Windows.Forms.CheckBox()
        Me.chkApprovedBy_PS = New System.Windows.Forms.CheckBox()
        Me.lblReportedBy_PS = New System.Windows.Forms.Label()
        Me.dtplOrgDueDate_PS = New System.Windows.Forms.Label()
        Me.txtCompanyComment_PS = New System.Windows.Forms.TextBox()
        Me.lblCompanyComment_PS = New System.Windows.Forms.Label()
        Me.dtpPostDate_PS = New System.Windows.Forms.DateTimePicker()
        Me.lblPostDate_PS = New System.Windows.Forms.Label()
        Me.txtShipsComment_PS = New System.Windows.Forms.TextBox()
        Me.lblShipsComment_PS = New System.Windows.Forms.Label()
        Me.lblOrgDueDate_PS = New System.Windows.Forms.Label()
        Me.TroubleTabP2_2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.sprCSP_TR2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprCSP_TR_Sheet2 = New FarPoint.Win.Spread.SheetView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmbNKWR_TR2 = New System.Windows.Forms.ComboBox()
        Me.lblShipsComment_TR2 = New System.Windows.Forms.Label()
        Me.chkRepairbyShore_TR2 = New System.Windows.Forms.CheckBox()
        Me.chkRepairbyShipHand_TR2 = New System.Windows.Forms.CheckBox()
        Me.chkPR_TR2 = New System.Windows.Forms.CheckBox()
        Me.chkDR_TR2 = New System.Windows.Forms.CheckBox()
        Me.chkAllPC_TR2 = New System.Windows.Forms.CheckBox()
        Me.txtHandWorkingM_TR2 = New System.Windows.Forms.TextBox()
        Me.lblHandWorkingM_TR2 = New System.Windows.Forms.Label()
        Me.txtHandWorkingH_TR2 = New System.Windows.Forms.TextBox()
        Me.lblHandWorkingH_TR2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pnlTOP = New System.Windows.Forms.Panel()
        Me.lblFreeRepTitle = New System.Windows.Forms.Label()
        Me.chkCheckS = New System.Windows.Forms.CheckBox()
        Me.pnlRepOpt.SuspendLayout()
        Me.pnlBuuton.SuspendLayout()
        Me.tabWR.SuspendLayout()
        Me.RepairTabP1.SuspendLayout()
        Me.RepairTabP2.SuspendLayout()
        CType(Me.sprCSP_RM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCSP_RM_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TroubleTabP1.SuspendLayout()
        Me.TroubleTabP2.SuspendLayout()
        Me.TroubleTabP3.SuspendLayout()
        CType(Me.sprCSP_TR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCSP_TR_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PostponeTabP1.SuspendLayout()
        Me.TroubleTabP2_2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.sprCSP_TR2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCSP_TR_Sheet2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnlTOP.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlRepOpt
        '
        Me.pnlRepOpt.Controls.Add(Me.optRepair)
        Me.pnlRepOpt.Controls.Add(Me.optTrouble)
        Me.pnlRepOpt.Controls.Add(Me.optPostpone)
        Me.pnlRepOpt.Location = New System.Drawing.Point(0, 0)
        Me.pnlRepOpt.Margin = New System.Windows.Forms.Padding(2)
        Me.pnlRepOpt.Name = "pnlRepOpt"
        Me.pnlRepOpt.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.pnlRepOpt.Size = New System.Drawing.Size(379, 30)
        Me.pnlRepOpt.TabIndex = 0
        '
        'optRepair
        '
        Me.optRepair.AutoSize = True
        Me.optRepair.Checked = True
        Me.optRepair.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRepair.Location = New System.Drawing.Point(10, 2)
        Me.optRepair.Margin = New System.Windows.Forms.Padding(2)
        Me.optRepair.Name = "optRepair"
        Me.optRepair.Size = New System.Drawing.Size(167, 20)
        Me.optRepair.TabIndex = 0
        Me.optRepair.TabStop = True
        Me.optRepair.Text = "Repair && Maintenance"
        Me.optRepair.UseVisualStyleBackColor = True
        '
        'optTrouble
        '
        Me.optTrouble.AutoSize = True
        Me.optTrouble.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTrouble.Location = New System.Drawing.Point(181, 2)
        Me.optTrouble.Margin = New System.Windows.Forms.Padding(2)
        Me.optTrouble.Name = "optTrouble"
        Me.optTrouble.Size = New System.Drawing.Size(74, 20)
        Me.optTrouble.TabIndex = 1
        Me.optTrouble.Text = "Trouble"
        Me.optTrouble.UseVisualStyleBackColor = True
        '
        'optPostpone
        '
        Me.optPostpone.AutoSize = True
        Me.optPostpone.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPostpone.Location = New System.Drawing.Point(259, 2)
        Me.optPostpone.Margin = New System.Windows.Forms.Padding(2)
        Me.optPostpone.Name = "optPostpone"
        Me.optPostpone.Size = New System.Drawing.Size(85, 20)
        Me.optPostpone.TabIndex = 2
        Me.optPostpone.Text = "Postpone"
        Me.optPostpone.UseVisualStyleBackColor = True
        '
        'pnlBuuton
        '
        Me.pnlBuuton.Controls.Add(Me.btnCheckS)
        Me.pnlBuuton.Controls.Add(Me.btnClose)
        Me.pnlBuuton.Controls.Add(Me.btnPreview)
        Me.pnlBuuton.Controls.Add(Me.btnPrint)
        Me.pnlBuuton.Controls.Add(Me.btnDelete)
        Me.pnlBuuton.Controls.Add(Me.btnModify)
        Me.pnlBuuton.Controls.Add(Me.btnNext)
        Me.pnlBuuton.Controls.Add(Me.btnPrev)
        Me.pnlBuuton.Controls.Add(Me.btnCancel)
        Me.pnlBuuton.Controls.Add(Me.btnSave)
        Me.pnlBuuton.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBuuton.Location = New System.Drawing.Point(0, 640)
        Me.pnlBuuton.Margin = New System.Windows.Forms.Padding(2)
        Me.pnlBuuton.Name = "pnlBuuton"
        Me.pnlBuuton.Size = New System.Drawing.Size(936, 42)
        Me.pnlBuuton.TabIndex = 1
        '
        'btnCheckS
        '
        Me.btnCheckS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckS.Location = New System.Drawing.Point(555, 6)
        Me.btnCheckS.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCheckS.Name = "btnCheckS"
        Me.btnCheckS.Size = New System.Drawing.Size(90, 28)
        Me.btnCheckS.TabIndex = 11
        Me.btnCheckS.Text = "Check Sheet"
        Me.btnCheckS.UseVisualStyleBackColor = True
        Me.btnCheckS.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnClose.Location = New System.Drawing.Point(835, 6)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 28)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnPreview.Location = New System.Drawing.Point(741, 6)
        Me.btnPreview.Margin = New System.Windows.Forms.Padding(2)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(90, 28)
        Me.btnPreview.TabIndex = 9
        Me.btnPreview.Text = "Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnPrint.Location = New System.Drawing.Point(649, 6)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(2)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(90, 28)
        Me.btnPrint.TabIndex = 8
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnDelete.Location = New System.Drawing.Point(290, 6)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(90, 28)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnModify
        '
        Me.btnModify.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnModify.Location = New System.Drawing.Point(198, 6)
        Me.btnModify.Margin = New System.Windows.Forms.Padding(2)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(90, 28)
        Me.btnModify.TabIndex = 4
        Me.btnModify.Text = "Modify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnNext.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNext.Location = New System.Drawing.Point(98, 6)
        Me.btnNext.Margin = New System.Windows.Forms.Padding(2)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(92, 28)
        Me.btnNext.TabIndex = 3
        Me.btnNext.Text = "Next >>"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnPrev
        '
        Me.btnPrev.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnPrev.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrev.Location = New System.Drawing.Point(4, 6)
        Me.btnPrev.Margin = New System.Windows.Forms.Padding(2)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(92, 28)
        Me.btnPrev.TabIndex = 2
        Me.btnPrev.Text = "<< Previous"
        Me.btnPrev.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Location = New System.Drawing.Point(382, 6)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 28)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnSave.Location = New System.Drawing.Point(290, 6)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 28)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        Me.btnSave.Visible = False
        '
        'btnAttachment_SBS_RM
        '
        Me.btnAttachment_SBS_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAttachment_SBS_RM.Location = New System.Drawing.Point(32, 418)
        Me.btnAttachment_SBS_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAttachment_SBS_RM.Name = "btnAttachment_SBS_RM"
        Me.btnAttachment_SBS_RM.Size = New System.Drawing.Size(160, 22)
        Me.btnAttachment_SBS_RM.TabIndex = 10
        Me.btnAttachment_SBS_RM.Text = "Ship's Attachment"
        Me.btnAttachment_SBS_RM.UseVisualStyleBackColor = True
        Me.btnAttachment_SBS_RM.Visible = False
        '
        'tabWR
        '
        Me.tabWR.Controls.Add(Me.RepairTabP1)
        Me.tabWR.Controls.Add(Me.RepairTabP2)
        Me.tabWR.Controls.Add(Me.TroubleTabP1)
        Me.tabWR.Controls.Add(Me.TroubleTabP2)
        Me.tabWR.Controls.Add(Me.TroubleTabP3)
        Me.tabWR.Controls.Add(Me.PostponeTabP1)
        Me.tabWR.Controls.Add(Me.TroubleTabP2_2)
        Me.tabWR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabWR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabWR.HotTrack = True
        Me.tabWR.ItemSize = New System.Drawing.Size(100, 20)
        Me.tabWR.Location = New System.Drawing.Point(0, 30)
        Me.tabWR.Margin = New System.Windows.Forms.Padding(2)
        Me.tabWR.Name = "tabWR"
        Me.tabWR.SelectedIndex = 0
        Me.tabWR.Size = New System.Drawing.Size(936, 610)
        Me.tabWR.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabWR.TabIndex = 0
        '
        'RepairTabP1
        '
        Me.RepairTabP1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.RepairTabP1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RepairTabP1.Controls.Add(Me.txtlConfirmed2By_RM)
        Me.RepairTabP1.Controls.Add(Me.lblConfirmed2By_RM)
        Me.RepairTabP1.Controls.Add(Me.chkConfirmed2By_RM)
        Me.RepairTabP1.Controls.Add(Me.txtlEquipCode_RM)
        Me.RepairTabP1.Controls.Add(Me.cmbEquipCode_RM)
        Me.RepairTabP1.Controls.Add(Me.chkAttach_HQS_RM)
        Me.RepairTabP1.Controls.Add(Me.btnAttachment_SBS_RM)
        Me.RepairTabP1.Controls.Add(Me.chkAttach_SBS_RM)
        Me.RepairTabP1.Controls.Add(Me.btnAttachment_HQS_RM)
        Me.RepairTabP1.Controls.Add(Me.txtlItem_RM)
        Me.RepairTabP1.Controls.Add(Me.cmbWR_RM)
        Me.RepairTabP1.Controls.Add(Me.lblWR_RM)
        Me.RepairTabP1.Controls.Add(Me.txtlConfirmedBy_RM)
        Me.RepairTabP1.Controls.Add(Me.txtlApprovedBy_RM)
        Me.RepairTabP1.Controls.Add(Me.dtptWorkDate_RM)
        Me.RepairTabP1.Controls.Add(Me.dtptReportedDate_RM)
        Me.RepairTabP1.Controls.Add(Me.txtlSMS_RM)
        Me.RepairTabP1.Controls.Add(Me.txtlPIC_RM)
        Me.RepairTabP1.Controls.Add(Me.txtlDept_RM)
        Me.RepairTabP1.Controls.Add(Me.txtlItemCode_RM)
        Me.RepairTabP1.Controls.Add(Me.lblConfirmedBy_RM)
        Me.RepairTabP1.Controls.Add(Me.lblApprovedBy_RM)
        Me.RepairTabP1.Controls.Add(Me.txtlReportedBy_RM)
        Me.RepairTabP1.Controls.Add(Me.lblEquipXXS1_RM)
        Me.RepairTabP1.Controls.Add(Me.txtCompanyComment_RM)
        Me.RepairTabP1.Controls.Add(Me.lblcompanyComment_RM)
        Me.RepairTabP1.Controls.Add(Me.chkPR_RM)
        Me.RepairTabP1.Controls.Add(Me.chkDR_RM)
        Me.RepairTabP1.Controls.Add(Me.chkAllPC_RM)
        Me.RepairTabP1.Controls.Add(Me.txtHandWorkingM_RM)
        Me.RepairTabP1.Controls.Add(Me.lblHandWorkingM_RM)
        Me.RepairTabP1.Controls.Add(Me.txtHandWorkingH_RM)
        Me.RepairTabP1.Controls.Add(Me.lblHandWorkingH_RM)
        Me.RepairTabP1.Controls.Add(Me.txtShipsComment_RM)
        Me.RepairTabP1.Controls.Add(Me.lblShipsComment_RM)
        Me.RepairTabP1.Controls.Add(Me.txtOutLine_RM)
        Me.RepairTabP1.Controls.Add(Me.lblOutline_RM)
        Me.RepairTabP1.Controls.Add(Me.txtTroublePoint_RM)
        Me.RepairTabP1.Controls.Add(Me.lblTroublePointy_RM)
        Me.RepairTabP1.Controls.Add(Me.txtTroubleParts_RM)
        Me.RepairTabP1.Controls.Add(Me.lblTroubleParts_RM)
        Me.RepairTabP1.Controls.Add(Me.txtMachineryName_RM)
        Me.RepairTabP1.Controls.Add(Me.lblMachineryName_RM)
        Me.RepairTabP1.Controls.Add(Me.txtPlace_RM)
        Me.RepairTabP1.Controls.Add(Me.lblPlace_RM)
        Me.RepairTabP1.Controls.Add(Me.lblTotalRunHEquip_RM)
        Me.RepairTabP1.Controls.Add(Me.blEquipXXS2_RM)
        Me.RepairTabP1.Controls.Add(Me.txtTotalRunH_RM)
        Me.RepairTabP1.Controls.Add(Me.lblTotalRunH_RM)
        Me.RepairTabP1.Controls.Add(Me.txtVoyNo_RM)
        Me.RepairTabP1.Controls.Add(Me.lblVoyNo_RM)
        Me.RepairTabP1.Controls.Add(Me.txtFileNo_RM)
        Me.RepairTabP1.Controls.Add(Me.lblFileNo_RM)
        Me.RepairTabP1.Controls.Add(Me.lblItem_RM)
        Me.RepairTabP1.Controls.Add(Me.dtpWorkDate_RM)
        Me.RepairTabP1.Controls.Add(Me.lblWorkDate_RM)
        Me.RepairTabP1.Controls.Add(Me.dtpReportedDate_RM)
        Me.RepairTabP1.Controls.Add(Me.lblReportedDate_RM)
        Me.RepairTabP1.Controls.Add(Me.lblSMS_RM)
        Me.RepairTabP1.Controls.Add(Me.lblPIC_RM)
        Me.RepairTabP1.Controls.Add(Me.lblCode_RM)
        Me.RepairTabP1.Controls.Add(Me.chkConfirmedBy_RM)
        Me.RepairTabP1.Controls.Add(Me.chkApprovedBy_RM)
        Me.RepairTabP1.Controls.Add(Me.lblReportedBy_RM)
        Me.RepairTabP1.Location = New System.Drawing.Point(4, 24)
        Me.RepairTabP1.Margin = New System.Windows.Forms.Padding(2)
        Me.RepairTabP1.Name = "RepairTabP1"
        Me.RepairTabP1.Padding = New System.Windows.Forms.Padding(2)
        Me.RepairTabP1.Size = New System.Drawing.Size(928, 582)
        Me.RepairTabP1.TabIndex = 0
        Me.RepairTabP1.Text = "Page1"
        '
        'txtlConfirmed2By_RM
        '
        Me.txtlConfirmed2By_RM.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlConfirmed2By_RM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlConfirmed2By_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlConfirmed2By_RM.Location = New System.Drawing.Point(835, 15)
        Me.txtlConfirmed2By_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlConfirmed2By_RM.Name = "txtlConfirmed2By_RM"
        Me.txtlConfirmed2By_RM.Size = New System.Drawing.Size(87, 22)
        Me.txtlConfirmed2By_RM.TabIndex = 128
        Me.txtlConfirmed2By_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblConfirmed2By_RM
        '
        Me.lblConfirmed2By_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfirmed2By_RM.Location = New System.Drawing.Point(721, 15)
        Me.lblConfirmed2By_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblConfirmed2By_RM.Name = "lblConfirmed2By_RM"
        Me.lblConfirmed2By_RM.Size = New System.Drawing.Size(136, 22)
        Me.lblConfirmed2By_RM.TabIndex = 129
        Me.lblConfirmed2By_RM.Text = "Confirmed(2nd) by"
        Me.lblConfirmed2By_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkConfirmed2By_RM
        '
        Me.chkConfirmed2By_RM.AutoSize = True
        Me.chkConfirmed2By_RM.BackColor = System.Drawing.Color.Transparent
        Me.chkConfirmed2By_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConfirmed2By_RM.Location = New System.Drawing.Point(706, 19)
        Me.chkConfirmed2By_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.chkConfirmed2By_RM.Name = "chkConfirmed2By_RM"
        Me.chkConfirmed2By_RM.Size = New System.Drawing.Size(15, 14)
        Me.chkConfirmed2By_RM.TabIndex = 127
        Me.chkConfirmed2By_RM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkConfirmed2By_RM.UseVisualStyleBackColor = False
        '
        'txtlEquipCode_RM
        '
        Me.txtlEquipCode_RM.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlEquipCode_RM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlEquipCode_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlEquipCode_RM.Location = New System.Drawing.Point(90, 44)
        Me.txtlEquipCode_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlEquipCode_RM.Name = "txtlEquipCode_RM"
        Me.txtlEquipCode_RM.Size = New System.Drawing.Size(86, 22)
        Me.txtlEquipCode_RM.TabIndex = 126
        Me.txtlEquipCode_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbEquipCode_RM
        '
        Me.cmbEquipCode_RM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEquipCode_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEquipCode_RM.FormattingEnabled = True
        Me.cmbEquipCode_RM.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbEquipCode_RM.Location = New System.Drawing.Point(90, 42)
        Me.cmbEquipCode_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbEquipCode_RM.MaxDropDownItems = 5
        Me.cmbEquipCode_RM.MaxLength = 1
        Me.cmbEquipCode_RM.Name = "cmbEquipCode_RM"
        Me.cmbEquipCode_RM.Size = New System.Drawing.Size(86, 23)
        Me.cmbEquipCode_RM.TabIndex = 1
        '
        'chkAttach_HQS_RM
        '
        Me.chkAttach_HQS_RM.AutoCheck = False
        Me.chkAttach_HQS_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAttach_HQS_RM.Location = New System.Drawing.Point(14, 563)
        Me.chkAttach_HQS_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.chkAttach_HQS_RM.Name = "chkAttach_HQS_RM"
        Me.chkAttach_HQS_RM.Size = New System.Drawing.Size(14, 18)
        Me.chkAttach_HQS_RM.TabIndex = 125
        Me.chkAttach_HQS_RM.TabStop = False
        Me.chkAttach_HQS_RM.UseVisualStyleBackColor = True
        '
        'chkAttach_SBS_RM
        '
        Me.chkAttach_SBS_RM.AutoCheck = False
        Me.chkAttach_SBS_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAttach_SBS_RM.Location = New System.Drawing.Point(14, 422)
        Me.chkAttach_SBS_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.chkAttach_SBS_RM.Name = "chkAttach_SBS_RM"
        Me.chkAttach_SBS_RM.Size = New System.Drawing.Size(14, 18)
        Me.chkAttach_SBS_RM.TabIndex = 42
        Me.chkAttach_SBS_RM.TabStop = False
        Me.chkAttach_SBS_RM.UseVisualStyleBackColor = True
        '
        'btnAttachment_HQS_RM
        '
        Me.btnAttachment_HQS_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAttachment_HQS_RM.Location = New System.Drawing.Point(32, 560)
        Me.btnAttachment_HQS_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAttachment_HQS_RM.Name = "btnAttachment_HQS_RM"
        Me.btnAttachment_HQS_RM.Size = New System.Drawing.Size(160, 22)
        Me.btnAttachment_HQS_RM.TabIndex = 124
        Me.btnAttachment_HQS_RM.Text = "Company's Attachment"
        Me.btnAttachment_HQS_RM.UseVisualStyleBackColor = True
        '
        'txtlItem_RM
        '
        Me.txtlItem_RM.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlItem_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlItem_RM.Location = New System.Drawing.Point(90, 74)
        Me.txtlItem_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.txtlItem_RM.MaxLength = 255
        Me.txtlItem_RM.Name = "txtlItem_RM"
        Me.txtlItem_RM.ReadOnly = True
        Me.txtlItem_RM.Size = New System.Drawing.Size(826, 21)
        Me.txtlItem_RM.TabIndex = 123
        Me.txtlItem_RM.WordWrap = False
        '
        'cmbWR_RM
        '
        Me.cmbWR_RM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWR_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWR_RM.FormattingEnabled = True
        Me.cmbWR_RM.Location = New System.Drawing.Point(386, 188)
        Me.cmbWR_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbWR_RM.Name = "cmbWR_RM"
        Me.cmbWR_RM.Size = New System.Drawing.Size(66, 23)
        Me.cmbWR_RM.TabIndex = 122
        '
        'lblWR_RM
        '
        Me.lblWR_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWR_RM.Location = New System.Drawing.Point(304, 188)
        Me.lblWR_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblWR_RM.Name = "lblWR_RM"
        Me.lblWR_RM.Size = New System.Drawing.Size(78, 22)
        Me.lblWR_RM.TabIndex = 63
        Me.lblWR_RM.Text = "Work Result"
        Me.lblWR_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlConfirmedBy_RM
        '
        Me.txtlConfirmedBy_RM.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlConfirmedBy_RM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlConfirmedBy_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlConfirmedBy_RM.Location = New System.Drawing.Point(608, 14)
        Me.txtlConfirmedBy_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlConfirmedBy_RM.Name = "txtlConfirmedBy_RM"
        Me.txtlConfirmedBy_RM.Size = New System.Drawing.Size(89, 22)
        Me.txtlConfirmedBy_RM.TabIndex = 55
        Me.txtlConfirmedBy_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlApprovedBy_RM
        '
        Me.txtlApprovedBy_RM.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlApprovedBy_RM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlApprovedBy_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlApprovedBy_RM.Location = New System.Drawing.Point(366, 14)
        Me.txtlApprovedBy_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlApprovedBy_RM.Name = "txtlApprovedBy_RM"
        Me.txtlApprovedBy_RM.Size = New System.Drawing.Size(107, 22)
        Me.txtlApprovedBy_RM.TabIndex = 53
        Me.txtlApprovedBy_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtptWorkDate_RM
        '
        Me.dtptWorkDate_RM.AllowPromptAsInput = False
        Me.dtptWorkDate_RM.AsciiOnly = True
        Me.dtptWorkDate_RM.BackColor = System.Drawing.SystemColors.Window
        Me.dtptWorkDate_RM.Culture = New System.Globalization.CultureInfo("")
        Me.dtptWorkDate_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtptWorkDate_RM.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.dtptWorkDate_RM.Location = New System.Drawing.Point(822, 44)
        Me.dtptWorkDate_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.dtptWorkDate_RM.Mask = "####/##/##"
        Me.dtptWorkDate_RM.Name = "dtptWorkDate_RM"
        Me.dtptWorkDate_RM.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.dtptWorkDate_RM.Size = New System.Drawing.Size(74, 21)
        Me.dtptWorkDate_RM.TabIndex = 4
        Me.dtptWorkDate_RM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dtptReportedDate_RM
        '
        Me.dtptReportedDate_RM.AsciiOnly = True
        Me.dtptReportedDate_RM.BackColor = System.Drawing.SystemColors.Window
        Me.dtptReportedDate_RM.Culture = New System.Globalization.CultureInfo("")
        Me.dtptReportedDate_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtptReportedDate_RM.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.dtptReportedDate_RM.Location = New System.Drawing.Point(638, 44)
        Me.dtptReportedDate_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.dtptReportedDate_RM.Mask = "####/##/##"
        Me.dtptReportedDate_RM.Name = "dtptReportedDate_RM"
        Me.dtptReportedDate_RM.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.dtptReportedDate_RM.Size = New System.Drawing.Size(74, 21)
        Me.dtptReportedDate_RM.TabIndex = 3
        Me.dtptReportedDate_RM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtlSMS_RM
        '
        Me.txtlSMS_RM.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlSMS_RM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlSMS_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlSMS_RM.Location = New System.Drawing.Point(330, 44)
        Me.txtlSMS_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlSMS_RM.Name = "txtlSMS_RM"
        Me.txtlSMS_RM.Size = New System.Drawing.Size(42, 22)
        Me.txtlSMS_RM.TabIndex = 61
        Me.txtlSMS_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlPIC_RM
        '
        Me.txtlPIC_RM.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlPIC_RM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlPIC_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlPIC_RM.Location = New System.Drawing.Point(266, 44)
        Me.txtlPIC_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlPIC_RM.Name = "txtlPIC_RM"
        Me.txtlPIC_RM.Size = New System.Drawing.Size(18, 22)
        Me.txtlPIC_RM.TabIndex = 60
        Me.txtlPIC_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlDept_RM
        '
        Me.txtlDept_RM.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlDept_RM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlDept_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlDept_RM.Location = New System.Drawing.Point(250, 44)
        Me.txtlDept_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlDept_RM.Name = "txtlDept_RM"
        Me.txtlDept_RM.Size = New System.Drawing.Size(18, 22)
        Me.txtlDept_RM.TabIndex = 59
        Me.txtlDept_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlItemCode_RM
        '
        Me.txtlItemCode_RM.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlItemCode_RM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlItemCode_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlItemCode_RM.Location = New System.Drawing.Point(176, 44)
        Me.txtlItemCode_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlItemCode_RM.Name = "txtlItemCode_RM"
        Me.txtlItemCode_RM.Size = New System.Drawing.Size(34, 22)
        Me.txtlItemCode_RM.TabIndex = 58
        Me.txtlItemCode_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblConfirmedBy_RM
        '
        Me.lblConfirmedBy_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfirmedBy_RM.Location = New System.Drawing.Point(500, 14)
        Me.lblConfirmedBy_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblConfirmedBy_RM.Name = "lblConfirmedBy_RM"
        Me.lblConfirmedBy_RM.Size = New System.Drawing.Size(125, 22)
        Me.lblConfirmedBy_RM.TabIndex = 56
        Me.lblConfirmedBy_RM.Text = "Confirmed(1st) by"
        Me.lblConfirmedBy_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblApprovedBy_RM
        '
        Me.lblApprovedBy_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApprovedBy_RM.Location = New System.Drawing.Point(286, 14)
        Me.lblApprovedBy_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblApprovedBy_RM.Name = "lblApprovedBy_RM"
        Me.lblApprovedBy_RM.Size = New System.Drawing.Size(78, 22)
        Me.lblApprovedBy_RM.TabIndex = 54
        Me.lblApprovedBy_RM.Text = "Approved by"
        Me.lblApprovedBy_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlReportedBy_RM
        '
        Me.txtlReportedBy_RM.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlReportedBy_RM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlReportedBy_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlReportedBy_RM.Location = New System.Drawing.Point(90, 14)
        Me.txtlReportedBy_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlReportedBy_RM.Name = "txtlReportedBy_RM"
        Me.txtlReportedBy_RM.Size = New System.Drawing.Size(170, 22)
        Me.txtlReportedBy_RM.TabIndex = 52
        Me.txtlReportedBy_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEquipXXS1_RM
        '
        Me.lblEquipXXS1_RM.AutoSize = True
        Me.lblEquipXXS1_RM.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquipXXS1_RM.Location = New System.Drawing.Point(474, 126)
        Me.lblEquipXXS1_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblEquipXXS1_RM.Name = "lblEquipXXS1_RM"
        Me.lblEquipXXS1_RM.Size = New System.Drawing.Size(11, 14)
        Me.lblEquipXXS1_RM.TabIndex = 26
        Me.lblEquipXXS1_RM.Text = "("
        Me.lblEquipXXS1_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCompanyComment_RM
        '
        Me.txtCompanyComment_RM.AcceptsReturn = True
        Me.txtCompanyComment_RM.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyComment_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyComment_RM.Location = New System.Drawing.Point(14, 478)
        Me.txtCompanyComment_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCompanyComment_RM.Multiline = True
        Me.txtCompanyComment_RM.Name = "txtCompanyComment_RM"
        Me.txtCompanyComment_RM.ReadOnly = True
        Me.txtCompanyComment_RM.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCompanyComment_RM.Size = New System.Drawing.Size(902, 82)
        Me.txtCompanyComment_RM.TabIndex = 19
        '
        'lblcompanyComment_RM
        '
        Me.lblcompanyComment_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcompanyComment_RM.Location = New System.Drawing.Point(10, 458)
        Me.lblcompanyComment_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblcompanyComment_RM.Name = "lblcompanyComment_RM"
        Me.lblcompanyComment_RM.Size = New System.Drawing.Size(212, 18)
        Me.lblcompanyComment_RM.TabIndex = 48
        Me.lblcompanyComment_RM.Text = "Company's Comments"
        Me.lblcompanyComment_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_RM
        '
        Me.chkPR_RM.AutoSize = True
        Me.chkPR_RM.BackColor = System.Drawing.Color.Transparent
        Me.chkPR_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPR_RM.Location = New System.Drawing.Point(672, 450)
        Me.chkPR_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.chkPR_RM.Name = "chkPR_RM"
        Me.chkPR_RM.Size = New System.Drawing.Size(131, 19)
        Me.chkPR_RM.TabIndex = 18
        Me.chkPR_RM.Text = "Pending for Repair"
        Me.chkPR_RM.UseVisualStyleBackColor = False
        '
        'chkDR_RM
        '
        Me.chkDR_RM.AutoSize = True
        Me.chkDR_RM.BackColor = System.Drawing.Color.Transparent
        Me.chkDR_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDR_RM.Location = New System.Drawing.Point(530, 450)
        Me.chkDR_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.chkDR_RM.Name = "chkDR_RM"
        Me.chkDR_RM.Size = New System.Drawing.Size(112, 19)
        Me.chkDR_RM.TabIndex = 17
        Me.chkDR_RM.Text = "Docking Repair"
        Me.chkDR_RM.UseVisualStyleBackColor = False
        '
        'chkAllPC_RM
        '
        Me.chkAllPC_RM.AutoSize = True
        Me.chkAllPC_RM.BackColor = System.Drawing.Color.Transparent
        Me.chkAllPC_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAllPC_RM.Location = New System.Drawing.Point(530, 424)
        Me.chkAllPC_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.chkAllPC_RM.Name = "chkAllPC_RM"
        Me.chkAllPC_RM.Size = New System.Drawing.Size(136, 19)
        Me.chkAllPC_RM.TabIndex = 16
        Me.chkAllPC_RM.Text = "All Pending Cleared"
        Me.chkAllPC_RM.UseVisualStyleBackColor = False
        '
        'txtHandWorkingM_RM
        '
        Me.txtHandWorkingM_RM.BackColor = System.Drawing.SystemColors.Window
        Me.txtHandWorkingM_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHandWorkingM_RM.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHandWorkingM_RM.Location = New System.Drawing.Point(450, 448)
        Me.txtHandWorkingM_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHandWorkingM_RM.MaxLength = 3
        Me.txtHandWorkingM_RM.Name = "txtHandWorkingM_RM"
        Me.txtHandWorkingM_RM.ReadOnly = True
        Me.txtHandWorkingM_RM.Size = New System.Drawing.Size(50, 21)
        Me.txtHandWorkingM_RM.TabIndex = 15
        Me.txtHandWorkingM_RM.Text = "0"
        Me.txtHandWorkingM_RM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtHandWorkingM_RM.WordWrap = False
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
