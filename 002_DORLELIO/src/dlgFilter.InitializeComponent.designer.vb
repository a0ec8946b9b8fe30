Partial Class dlgFilter
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tabFilter = New System.Windows.Forms.TabControl()
        Me.pagePlan = New System.Windows.Forms.TabPage()
        Me.chk_HQSJob_PLN = New System.Windows.Forms.CheckBox()
        Me.chkPendR_PLN = New System.Windows.Forms.CheckBox()
        Me.chkDockR_PLN = New System.Windows.Forms.CheckBox()
        Me.chkPending_PLN = New System.Windows.Forms.CheckBox()
        Me.cmbSMS_PLN2 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkPln00_PLN = New System.Windows.Forms.CheckBox()
        Me.chkCnt00_PLN = New System.Windows.Forms.CheckBox()
        Me.chkOuts_PLN = New System.Windows.Forms.CheckBox()
        Me.cmbDEPT_PLN = New System.Windows.Forms.ComboBox()
        Me.chkWKPH_PLN = New System.Windows.Forms.CheckBox()
        Me.chkWKSC_PLN = New System.Windows.Forms.CheckBox()
        Me.chkWKDD_PLN = New System.Windows.Forms.CheckBox()
        Me.cmbSMS_PLN1 = New System.Windows.Forms.ComboBox()
        Me.cmbPIC_PLN = New System.Windows.Forms.ComboBox()
        Me.dtpDueDT_PLN = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpDueDF_PLN = New System.Windows.Forms.DateTimePicker()
        Me.dtpLSTDT_PLN = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpLSTDF_PLN = New System.Windows.Forms.DateTimePicker()
        Me.txtIntvT_PLN = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtIntvF_PLN = New System.Windows.Forms.TextBox()
        Me.chkUnitD_PLN = New System.Windows.Forms.CheckBox()
        Me.chkUnitW_PLN = New System.Windows.Forms.CheckBox()
        Me.chkUnitM_PLN = New System.Windows.Forms.CheckBox()
        Me.chkUnitH_PLN = New System.Windows.Forms.CheckBox()
        Me.txtItem_PLN = New System.Windows.Forms.TextBox()
        Me.cmbItem_PLN = New System.Windows.Forms.ComboBox()
        Me.cmbEquip_PLN = New System.Windows.Forms.ComboBox()
        Me.btnCancel_PLN = New System.Windows.Forms.Button()
        Me.btnOK_PLN = New System.Windows.Forms.Button()
        Me.chkWorker_PLN = New System.Windows.Forms.CheckBox()
        Me.chkSMS_PLN = New System.Windows.Forms.CheckBox()
        Me.chkPIC_PLN = New System.Windows.Forms.CheckBox()
        Me.chkDueDate_PLN = New System.Windows.Forms.CheckBox()
        Me.chkLstDate_PLN = New System.Windows.Forms.CheckBox()
        Me.chkUnit_PLN = New System.Windows.Forms.CheckBox()
        Me.chkIntv_PLN = New System.Windows.Forms.CheckBox()
        Me.chkItem_PLN = New System.Windows.Forms.CheckBox()
        Me.chkCode_PLN = New System.Windows.Forms.CheckBox()
        Me.PageWH = New System.Windows.Forms.TabPage()
        Me.chk_HQSJob_WH = New System.Windows.Forms.CheckBox()
        Me.chkRepTF_WH = New System.Windows.Forms.CheckBox()
        Me.chkRepRMF_WH = New System.Windows.Forms.CheckBox()
        Me.cmbSMS_WH2 = New System.Windows.Forms.ComboBox()
        Me.pnlAT_WH = New System.Windows.Forms.Panel()
        Me.optATN_WH = New System.Windows.Forms.RadioButton()
        Me.optATY_WH = New System.Windows.Forms.RadioButton()
        Me.chkAT_WH = New System.Windows.Forms.CheckBox()
        Me.txtFile_WH = New System.Windows.Forms.TextBox()
        Me.chkFile_WH = New System.Windows.Forms.CheckBox()
        Me.cmbDEPT_WH = New System.Windows.Forms.ComboBox()
        Me.pnlPend_WH = New System.Windows.Forms.Panel()
        Me.optClr_WH = New System.Windows.Forms.RadioButton()
        Me.optRem_WH = New System.Windows.Forms.RadioButton()
        Me.btnCancel_WH = New System.Windows.Forms.Button()
        Me.btnOK_WH = New System.Windows.Forms.Button()
        Me.pnlCC_WH = New System.Windows.Forms.Panel()
        Me.optCCN_WH = New System.Windows.Forms.RadioButton()
        Me.optCCY_WH = New System.Windows.Forms.RadioButton()
        Me.chkCC_WH = New System.Windows.Forms.CheckBox()
        Me.pnlSC_WH = New System.Windows.Forms.Panel()
        Me.optSCN_WH = New System.Windows.Forms.RadioButton()
        Me.optSCY_WH = New System.Windows.Forms.RadioButton()
        Me.chkSC_WH = New System.Windows.Forms.CheckBox()
        Me.pnlPR_WH = New System.Windows.Forms.Panel()
        Me.optPRN_WH = New System.Windows.Forms.RadioButton()
        Me.optPRY_WH = New System.Windows.Forms.RadioButton()
        Me.chkPR_WH = New System.Windows.Forms.CheckBox()
        Me.pnlDR_WH = New System.Windows.Forms.Panel()
        Me.optPDN_WH = New System.Windows.Forms.RadioButton()
        Me.optPDY_WH = New System.Windows.Forms.RadioButton()
        Me.chkPD_WH = New System.Windows.Forms.CheckBox()
        Me.chkPend_WH = New System.Windows.Forms.CheckBox()
        Me.chkRepP_WH = New System.Windows.Forms.CheckBox()
        Me.chkRepT_WH = New System.Windows.Forms.CheckBox()
        Me.chkRepRM_WH = New System.Windows.Forms.CheckBox()
        Me.chkRep_WH = New System.Windows.Forms.CheckBox()
        Me.txtVoy_WH = New System.Windows.Forms.TextBox()
        Me.chkVoy_WH = New System.Windows.Forms.CheckBox()
        Me.dtpWKDT_WH = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtpWKDF_WH = New System.Windows.Forms.DateTimePicker()
        Me.chkWKDate_WH = New System.Windows.Forms.CheckBox()
        Me.chkWKPH_WH = New System.Windows.Forms.CheckBox()
        Me.chkWKSC_WH = New System.Windows.Forms.CheckBox()
        Me.chkWKDD_WH = New System.Windows.Forms.CheckBox()
        Me.cmbSMS_WH1 = New System.Windows.Forms.ComboBox()
        Me.cmbPIC_WH = New System.Windows.Forms.ComboBox()
        Me.chkWorker_WH = New System.Windows.Forms.CheckBox()
        Me.chkSMS_WH = New System.Windows.Forms.CheckBox()
        Me.chkPIC_WH = New System.Windows.Forms.CheckBox()
        Me.txtItem_WH = New System.Windows.Forms.TextBox()
        Me.cmbItem_WH = New System.Windows.Forms.ComboBox()
        Me.cmbEquip_WH = New System.Windows.Forms.ComboBox()
        Me.chkItem_WH = New System.Windows.Forms.CheckBox()
        Me.chkCode_WH = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox37 = New System.Windows.Forms.CheckBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.CheckBox38 = New System.Windows.Forms.CheckBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.CheckBox39 = New System.Windows.Forms.CheckBox()
        Me.CheckBox40 = New System.Windows.Forms.CheckBox()
        Me.CheckBox41 = New System.Windows.Forms.CheckBox()
        Me.CheckBox42 = New System.Windows.Forms.CheckBox()
        Me.CheckBox43 = New System.Windows.Forms.CheckBox()
        Me.CheckBox44 = New System.Windows.Forms.CheckBox()
        Me.CheckBox45 = New System.Windows.Forms.CheckBox()
        Me.CheckBox46 = New System.Windows.Forms.CheckBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.CheckBox47 = New System.Windows.Forms.CheckBox()
        Me.DateTimePicker7 = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DateTimePicker8 = New System.Windows.Forms.DateTimePicker()
        Me.CheckBox48 = New System.Windows.Forms.CheckBox()
        Me.CheckBox49 = New System.Windows.Forms.CheckBox()
        Me.CheckBox50 = New System.Windows.Forms.CheckBox()
        Me.CheckBox51 = New System.Windows.Forms.CheckBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.CheckBox52 = New System.Windows.Forms.CheckBox()
        Me.CheckBox53 = New System.Windows.Forms.CheckBox()
        Me.CheckBox54 = New System.Windows.Forms.CheckBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.CheckBox55 = New System.Windows.Forms.CheckBox()
        Me.CheckBox56 = New System.Windows.Forms.CheckBox()
        Me.CheckBox57 = New System.Windows.Forms.CheckBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.CheckBox58 = New System.Windows.Forms.CheckBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.RadioButton18 = New System.Windows.Forms.RadioButton()
        Me.CheckBox59 = New System.Windows.Forms.CheckBox()
        Me.CheckBox60 = New System.Windows.Forms.CheckBox()
        Me.CheckBox61 = New System.Windows.Forms.CheckBox()
        Me.CheckBox62 = New System.Windows.Forms.CheckBox()
        Me.CheckBox63 = New System.Windows.Forms.CheckBox()
        Me.CheckBox64 = New System.Windows.Forms.CheckBox()
        Me.CheckBox65 = New System.Windows.Forms.CheckBox()
        Me.CheckBox66 = New System.Windows.Forms.CheckBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.CheckBox67 = New System.Windows.Forms.CheckBox()
        Me.DateTimePicker9 = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DateTimePicker10 = New System.Windows.Forms.DateTimePicker()
        Me.CheckBox68 = New System.Windows.Forms.CheckBox()
        Me.CheckBox69 = New System.Windows.Forms.CheckBox()
        Me.CheckBox70 = New System.Windows.Forms.CheckBox()
        Me.CheckBox71 = New System.Windows.Forms.CheckBox()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.CheckBox72 = New System.Windows.Forms.CheckBox()
        Me.CheckBox73 = New System.Windows.Forms.CheckBox()
        Me.CheckBox74 = New System.Windows.Forms.CheckBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.CheckBox75 = New System.Windows.Forms.CheckBox()
        Me.CheckBox76 = New System.Windows.Forms.CheckBox()
        Me.lblGide = New System.Windows.Forms.Label()
        Me.tabFilter.SuspendLayout()
        Me.pagePlan.SuspendLayout()
        Me.PageWH.SuspendLayout()
        Me.pnlAT_WH.SuspendLayout()
        Me.pnlPend_WH.SuspendLayout()
        Me.pnlCC_WH.SuspendLayout()
        Me.pnlSC_WH.SuspendLayout()
        Me.pnlPR_WH.SuspendLayout()
        Me.pnlDR_WH.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabFilter
        '
        Me.tabFilter.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tabFilter.Controls.Add(Me.pagePlan)
        Me.tabFilter.Controls.Add(Me.PageWH)
        Me.tabFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabFilter.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.tabFilter.Location = New System.Drawing.Point(0, 0)
        Me.tabFilter.Multiline = True
        Me.tabFilter.Name = "tabFilter"
        Me.tabFilter.SelectedIndex = 0
        Me.tabFilter.Size = New System.Drawing.Size(608, 602)
        Me.tabFilter.TabIndex = 0
        '
        'pagePlan
        '
        Me.pagePlan.Controls.Add(Me.chk_HQSJob_PLN)
        Me.pagePlan.Controls.Add(Me.chkPendR_PLN)
        Me.pagePlan.Controls.Add(Me.chkDockR_PLN)
        Me.pagePlan.Controls.Add(Me.chkPending_PLN)
        Me.pagePlan.Controls.Add(Me.cmbSMS_PLN2)
        Me.pagePlan.Controls.Add(Me.Label11)
        Me.pagePlan.Controls.Add(Me.Label10)
        Me.pagePlan.Controls.Add(Me.chkPln00_PLN)
        Me.pagePlan.Controls.Add(Me.chkCnt00_PLN)
        Me.pagePlan.Controls.Add(Me.chkOuts_PLN)
        Me.pagePlan.Controls.Add(Me.cmbDEPT_PLN)
        Me.pagePlan.Controls.Add(Me.chkWKPH_PLN)
        Me.pagePlan.Controls.Add(Me.chkWKSC_PLN)
        Me.pagePlan.Controls.Add(Me.chkWKDD_PLN)
        Me.pagePlan.Controls.Add(Me.cmbSMS_PLN1)
        Me.pagePlan.Controls.Add(Me.cmbPIC_PLN)
        Me.pagePlan.Controls.Add(Me.dtpDueDT_PLN)
        Me.pagePlan.Controls.Add(Me.Label3)
        Me.pagePlan.Controls.Add(Me.dtpDueDF_PLN)
        Me.pagePlan.Controls.Add(Me.dtpLSTDT_PLN)
        Me.pagePlan.Controls.Add(Me.Label2)
        Me.pagePlan.Controls.Add(Me.dtpLSTDF_PLN)
        Me.pagePlan.Controls.Add(Me.txtIntvT_PLN)
        Me.pagePlan.Controls.Add(Me.Label1)
        Me.pagePlan.Controls.Add(Me.txtIntvF_PLN)
        Me.pagePlan.Controls.Add(Me.chkUnitD_PLN)
        Me.pagePlan.Controls.Add(Me.chkUnitW_PLN)
        Me.pagePlan.Controls.Add(Me.chkUnitM_PLN)
        Me.pagePlan.Controls.Add(Me.chkUnitH_PLN)
        Me.pagePlan.Controls.Add(Me.txtItem_PLN)
        Me.pagePlan.Controls.Add(Me.cmbItem_PLN)
        Me.pagePlan.Controls.Add(Me.cmbEquip_PLN)
        Me.pagePlan.Controls.Add(Me.btnCancel_PLN)
        Me.pagePlan.Controls.Add(Me.btnOK_PLN)
        Me.pagePlan.Controls.Add(Me.chkWorker_PLN)
        Me.pagePlan.Controls.Add(Me.chkSMS_PLN)
        Me.pagePlan.Controls.Add(Me.chkPIC_PLN)
        Me.pagePlan.Controls.Add(Me.chkDueDate_PLN)
        Me.pagePlan.Controls.Add(Me.chkLstDate_PLN)
        Me.pagePlan.Controls.Add(Me.chkUnit_PLN)
        Me.pagePlan.Controls.Add(Me.chkIntv_PLN)
        Me.pagePlan.Controls.Add(Me.chkItem_PLN)
        Me.pagePlan.Controls.Add(Me.chkCode_PLN)
        Me.pagePlan.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.pagePlan.Location = New System.Drawing.Point(4, 28)
        Me.pagePlan.Name = "pagePlan"
        Me.pagePlan.Padding = New System.Windows.Forms.Padding(3)
        Me.pagePlan.Size = New System.Drawing.Size(600, 570)
        Me.pagePlan.TabIndex = 0
        Me.pagePlan.Text = "Plan"
        Me.pagePlan.UseVisualStyleBackColor = True
        '
        'chk_HQSJob_PLN
        '
        Me.chk_HQSJob_PLN.AutoSize = True
        Me.chk_HQSJob_PLN.Location = New System.Drawing.Point(12, 395)
        Me.chk_HQSJob_PLN.Name = "chk_HQSJob_PLN"
        Me.chk_HQSJob_PLN.Size = New System.Drawing.Size(123, 20)
        Me.chk_HQSJob_PLN.TabIndex = 140
        Me.chk_HQSJob_PLN.Text = "Head office job"
        Me.chk_HQSJob_PLN.UseVisualStyleBackColor = True
        '
        'chkPendR_PLN
        '
        Me.chkPendR_PLN.Location = New System.Drawing.Point(370, 360)
        Me.chkPendR_PLN.Name = "chkPendR_PLN"
        Me.chkPendR_PLN.Size = New System.Drawing.Size(180, 20)
        Me.chkPendR_PLN.TabIndex = 139
        Me.chkPendR_PLN.Text = "Pending for Repair"
        Me.chkPendR_PLN.UseVisualStyleBackColor = True
        '
        'chkDockR_PLN
        '
        Me.chkDockR_PLN.Location = New System.Drawing.Point(179, 360)
        Me.chkDockR_PLN.Name = "chkDockR_PLN"
        Me.chkDockR_PLN.Size = New System.Drawing.Size(180, 20)
        Me.chkDockR_PLN.TabIndex = 138
        Me.chkDockR_PLN.Text = "Docking Repair"
        Me.chkDockR_PLN.UseVisualStyleBackColor = True
        '
        'chkPending_PLN
        '
        Me.chkPending_PLN.AutoSize = True
        Me.chkPending_PLN.Location = New System.Drawing.Point(12, 360)
        Me.chkPending_PLN.Name = "chkPending_PLN"
        Me.chkPending_PLN.Size = New System.Drawing.Size(139, 20)
        Me.chkPending_PLN.TabIndex = 137
        Me.chkPending_PLN.Text = "Pending Remains"
        Me.chkPending_PLN.UseVisualStyleBackColor = True
        '
        'cmbSMS_PLN2
        '
        Me.cmbSMS_PLN2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSMS_PLN2.FormattingEnabled = True
        Me.cmbSMS_PLN2.Location = New System.Drawing.Point(250, 256)
        Me.cmbSMS_PLN2.MaxLength = 3
        Me.cmbSMS_PLN2.Name = "cmbSMS_PLN2"
        Me.cmbSMS_PLN2.Size = New System.Drawing.Size(330, 24)
        Me.cmbSMS_PLN2.TabIndex = 136
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(398, 326)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(19, 16)
        Me.Label11.TabIndex = 135
        Me.Label11.Text = "≦"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Lucida Sans Unicode", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(162, 326)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 16)
        Me.Label10.TabIndex = 134
        Me.Label10.Text = "≦"
        '
        'chkPln00_PLN
        '
        Me.chkPln00_PLN.Location = New System.Drawing.Point(370, 325)
        Me.chkPln00_PLN.Name = "chkPln00_PLN"
        Me.chkPln00_PLN.Size = New System.Drawing.Size(180, 20)
        Me.chkPln00_PLN.TabIndex = 133
        Me.chkPln00_PLN.Text = "1      Planned Item"
        Me.chkPln00_PLN.UseVisualStyleBackColor = True
        '
        'chkCnt00_PLN
        '
        Me.chkCnt00_PLN.Location = New System.Drawing.Point(134, 325)
        Me.chkCnt00_PLN.Name = "chkCnt00_PLN"
        Me.chkCnt00_PLN.Size = New System.Drawing.Size(180, 20)
        Me.chkCnt00_PLN.TabIndex = 132
        Me.chkCnt00_PLN.Text = "1      Unexecuted Item"
        Me.chkCnt00_PLN.UseVisualStyleBackColor = True
        '
        'chkOuts_PLN
        '
        Me.chkOuts_PLN.AutoSize = True
        Me.chkOuts_PLN.Location = New System.Drawing.Point(12, 325)
        Me.chkOuts_PLN.Name = "chkOuts_PLN"
        Me.chkOuts_PLN.Size = New System.Drawing.Size(94, 20)
        Me.chkOuts_PLN.TabIndex = 131
        Me.chkOuts_PLN.Text = "Outstand'g"
        Me.chkOuts_PLN.UseVisualStyleBackColor = True
        '
        'cmbDEPT_PLN
        '
        Me.cmbDEPT_PLN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDEPT_PLN.FormattingEnabled = True
        Me.cmbDEPT_PLN.Location = New System.Drawing.Point(134, 222)
        Me.cmbDEPT_PLN.Name = "cmbDEPT_PLN"
        Me.cmbDEPT_PLN.Size = New System.Drawing.Size(47, 24)
        Me.cmbDEPT_PLN.TabIndex = 121
        '
        'chkWKPH_PLN
        '
        Me.chkWKPH_PLN.Checked = True
        Me.chkWKPH_PLN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWKPH_PLN.Location = New System.Drawing.Point(370, 290)
        Me.chkWKPH_PLN.Name = "chkWKPH_PLN"
        Me.chkWKPH_PLN.Size = New System.Drawing.Size(110, 20)
        Me.chkWKPH_PLN.TabIndex = 128
        Me.chkWKPH_PLN.Text = "Port Helper"
        Me.chkWKPH_PLN.UseVisualStyleBackColor = True
        '
        'chkWKSC_PLN
        '
        Me.chkWKSC_PLN.Checked = True
        Me.chkWKSC_PLN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWKSC_PLN.Location = New System.Drawing.Point(252, 290)
        Me.chkWKSC_PLN.Name = "chkWKSC_PLN"
        Me.chkWKSC_PLN.Size = New System.Drawing.Size(110, 20)
        Me.chkWKSC_PLN.TabIndex = 127
        Me.chkWKSC_PLN.Text = "Ship's Crew"
        Me.chkWKSC_PLN.UseVisualStyleBackColor = True
        '
        'chkWKDD_PLN
        '
        Me.chkWKDD_PLN.Checked = True
        Me.chkWKDD_PLN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWKDD_PLN.Location = New System.Drawing.Point(134, 290)
        Me.chkWKDD_PLN.Name = "chkWKDD_PLN"
        Me.chkWKDD_PLN.Size = New System.Drawing.Size(110, 20)
        Me.chkWKDD_PLN.TabIndex = 126
        Me.chkWKDD_PLN.Text = "Dry Dock"
        Me.chkWKDD_PLN.UseVisualStyleBackColor = True
        '
        'cmbSMS_PLN1
        '
        Me.cmbSMS_PLN1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSMS_PLN1.FormattingEnabled = True
        Me.cmbSMS_PLN1.Location = New System.Drawing.Point(134, 256)
        Me.cmbSMS_PLN1.MaxLength = 3
        Me.cmbSMS_PLN1.Name = "cmbSMS_PLN1"
        Me.cmbSMS_PLN1.Size = New System.Drawing.Size(110, 24)
        Me.cmbSMS_PLN1.TabIndex = 124
        '
        'cmbPIC_PLN
        '
        Me.cmbPIC_PLN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPIC_PLN.FormattingEnabled = True
        Me.cmbPIC_PLN.Location = New System.Drawing.Point(188, 222)
        Me.cmbPIC_PLN.MaxLength = 1
        Me.cmbPIC_PLN.Name = "cmbPIC_PLN"
        Me.cmbPIC_PLN.Size = New System.Drawing.Size(392, 24)
        Me.cmbPIC_PLN.TabIndex = 122
        '
        'dtpDueDT_PLN
        '
        Me.dtpDueDT_PLN.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDueDT_PLN.Location = New System.Drawing.Point(265, 188)
        Me.dtpDueDT_PLN.Name = "dtpDueDT_PLN"
        Me.dtpDueDT_PLN.Size = New System.Drawing.Size(110, 22)
        Me.dtpDueDT_PLN.TabIndex = 119
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(247, 188)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 18)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "-"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpDueDF_PLN
        '
        Me.dtpDueDF_PLN.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDueDF_PLN.Location = New System.Drawing.Point(134, 188)
        Me.dtpDueDF_PLN.Name = "dtpDueDF_PLN"
        Me.dtpDueDF_PLN.Size = New System.Drawing.Size(110, 22)
        Me.dtpDueDF_PLN.TabIndex = 118
        '
        'dtpLSTDT_PLN
        '
        Me.dtpLSTDT_PLN.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpLSTDT_PLN.Location = New System.Drawing.Point(265, 154)
        Me.dtpLSTDT_PLN.Name = "dtpLSTDT_PLN"
        Me.dtpLSTDT_PLN.Size = New System.Drawing.Size(110, 22)
        Me.dtpLSTDT_PLN.TabIndex = 116
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(247, 154)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 18)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "-"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpLSTDF_PLN
        '
        Me.dtpLSTDF_PLN.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpLSTDF_PLN.Location = New System.Drawing.Point(134, 154)
        Me.dtpLSTDF_PLN.Name = "dtpLSTDF_PLN"
        Me.dtpLSTDF_PLN.Size = New System.Drawing.Size(110, 22)
        Me.dtpLSTDF_PLN.TabIndex = 115
        '
        'txtIntvT_PLN
        '
        Me.txtIntvT_PLN.Location = New System.Drawing.Point(265, 86)
        Me.txtIntvT_PLN.MaxLength = 8
        Me.txtIntvT_PLN.Name = "txtIntvT_PLN"
        Me.txtIntvT_PLN.Size = New System.Drawing.Size(110, 22)
        Me.txtIntvT_PLN.TabIndex = 108
        Me.txtIntvT_PLN.Text = "99999"
        Me.txtIntvT_PLN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(247, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 18)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "-"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtIntvF_PLN
        '
        Me.txtIntvF_PLN.Location = New System.Drawing.Point(134, 86)
        Me.txtIntvF_PLN.MaxLength = 8
        Me.txtIntvF_PLN.Name = "txtIntvF_PLN"
        Me.txtIntvF_PLN.Size = New System.Drawing.Size(110, 22)
        Me.txtIntvF_PLN.TabIndex = 107
        Me.txtIntvF_PLN.Text = "0"
        Me.txtIntvF_PLN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkUnitD_PLN
        '
        Me.chkUnitD_PLN.AutoSize = True
        Me.chkUnitD_PLN.Checked = True
        Me.chkUnitD_PLN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUnitD_PLN.Location = New System.Drawing.Point(488, 120)
        Me.chkUnitD_PLN.Name = "chkUnitD_PLN"
        Me.chkUnitD_PLN.Size = New System.Drawing.Size(72, 20)
        Me.chkUnitD_PLN.TabIndex = 113
        Me.chkUnitD_PLN.Text = "D (Day)"
        Me.chkUnitD_PLN.UseVisualStyleBackColor = True
        '
        'chkUnitW_PLN
        '
        Me.chkUnitW_PLN.AutoSize = True
        Me.chkUnitW_PLN.Checked = True
        Me.chkUnitW_PLN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUnitW_PLN.Location = New System.Drawing.Point(370, 120)
        Me.chkUnitW_PLN.Name = "chkUnitW_PLN"
        Me.chkUnitW_PLN.Size = New System.Drawing.Size(88, 20)
        Me.chkUnitW_PLN.TabIndex = 112
        Me.chkUnitW_PLN.Text = "W (Week)"
        Me.chkUnitW_PLN.UseVisualStyleBackColor = True
        '
        'chkUnitM_PLN
        '
        Me.chkUnitM_PLN.AutoSize = True
        Me.chkUnitM_PLN.Checked = True
        Me.chkUnitM_PLN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUnitM_PLN.Location = New System.Drawing.Point(252, 120)
        Me.chkUnitM_PLN.Name = "chkUnitM_PLN"
        Me.chkUnitM_PLN.Size = New System.Drawing.Size(89, 20)
        Me.chkUnitM_PLN.TabIndex = 111
        Me.chkUnitM_PLN.Text = "M (Month)"
        Me.chkUnitM_PLN.UseVisualStyleBackColor = True
        '
        'chkUnitH_PLN
        '
        Me.chkUnitH_PLN.AutoSize = True
        Me.chkUnitH_PLN.Checked = True
        Me.chkUnitH_PLN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUnitH_PLN.Location = New System.Drawing.Point(134, 120)
        Me.chkUnitH_PLN.Name = "chkUnitH_PLN"
        Me.chkUnitH_PLN.Size = New System.Drawing.Size(107, 20)
        Me.chkUnitH_PLN.TabIndex = 110
        Me.chkUnitH_PLN.Text = "H (Run Hour)"
        Me.chkUnitH_PLN.UseVisualStyleBackColor = True
        '
        'txtItem_PLN
        '
        Me.txtItem_PLN.Location = New System.Drawing.Point(134, 52)
        Me.txtItem_PLN.MaxLength = 100
        Me.txtItem_PLN.Name = "txtItem_PLN"
        Me.txtItem_PLN.Size = New System.Drawing.Size(446, 22)
        Me.txtItem_PLN.TabIndex = 105
        '
        'cmbItem_PLN
        '
        Me.cmbItem_PLN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbItem_PLN.FormattingEnabled = True
        Me.cmbItem_PLN.Location = New System.Drawing.Point(331, 18)
        Me.cmbItem_PLN.MaxLength = 3
        Me.cmbItem_PLN.Name = "cmbItem_PLN"
        Me.cmbItem_PLN.Size = New System.Drawing.Size(250, 24)
        Me.cmbItem_PLN.TabIndex = 103
        '
        'cmbEquip_PLN
        '
        Me.cmbEquip_PLN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEquip_PLN.DropDownWidth = 191
        Me.cmbEquip_PLN.FormattingEnabled = True
        Me.cmbEquip_PLN.Location = New System.Drawing.Point(134, 18)
        Me.cmbEquip_PLN.MaxLength = 6
        Me.cmbEquip_PLN.Name = "cmbEquip_PLN"
        Me.cmbEquip_PLN.Size = New System.Drawing.Size(191, 24)
        Me.cmbEquip_PLN.TabIndex = 102
        '
        'btnCancel_PLN
        '
        Me.btnCancel_PLN.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel_PLN.Location = New System.Drawing.Point(503, 520)
        Me.btnCancel_PLN.Name = "btnCancel_PLN"
        Me.btnCancel_PLN.Size = New System.Drawing.Size(85, 29)
        Me.btnCancel_PLN.TabIndex = 130
        Me.btnCancel_PLN.Text = "Cancel"
        Me.btnCancel_PLN.UseVisualStyleBackColor = False
        '
        'btnOK_PLN
        '
        Me.btnOK_PLN.BackColor = System.Drawing.Color.Transparent
        Me.btnOK_PLN.Location = New System.Drawing.Point(412, 520)
        Me.btnOK_PLN.Name = "btnOK_PLN"
        Me.btnOK_PLN.Size = New System.Drawing.Size(85, 29)
        Me.btnOK_PLN.TabIndex = 129
        Me.btnOK_PLN.Text = "OK"
        Me.btnOK_PLN.UseVisualStyleBackColor = False
        '
        'chkWorker_PLN
        '
        Me.chkWorker_PLN.AutoSize = True
        Me.chkWorker_PLN.Location = New System.Drawing.Point(12, 290)
        Me.chkWorker_PLN.Name = "chkWorker_PLN"
        Me.chkWorker_PLN.Size = New System.Drawing.Size(73, 20)
        Me.chkWorker_PLN.TabIndex = 125
        Me.chkWorker_PLN.Text = "Worker"
        Me.chkWorker_PLN.UseVisualStyleBackColor = True
        '
        'chkSMS_PLN
        '
        Me.chkSMS_PLN.AutoSize = True
        Me.chkSMS_PLN.Location = New System.Drawing.Point(12, 256)
        Me.chkSMS_PLN.Name = "chkSMS_PLN"
        Me.chkSMS_PLN.Size = New System.Drawing.Size(56, 20)
        Me.chkSMS_PLN.TabIndex = 123
        Me.chkSMS_PLN.Text = "SMS"
        Me.chkSMS_PLN.UseVisualStyleBackColor = True
        '
        'chkPIC_PLN
        '
        Me.chkPIC_PLN.AutoSize = True
        Me.chkPIC_PLN.Location = New System.Drawing.Point(12, 222)
        Me.chkPIC_PLN.Name = "chkPIC_PLN"
        Me.chkPIC_PLN.Size = New System.Drawing.Size(49, 20)
        Me.chkPIC_PLN.TabIndex = 120
        Me.chkPIC_PLN.Text = "PIC"
        Me.chkPIC_PLN.UseVisualStyleBackColor = True
        '
        'chkDueDate_PLN
        '
        Me.chkDueDate_PLN.AutoSize = True
        Me.chkDueDate_PLN.Location = New System.Drawing.Point(11, 188)
        Me.chkDueDate_PLN.Name = "chkDueDate_PLN"
        Me.chkDueDate_PLN.Size = New System.Drawing.Size(85, 20)
        Me.chkDueDate_PLN.TabIndex = 117
        Me.chkDueDate_PLN.Text = "Due Date"
        Me.chkDueDate_PLN.UseVisualStyleBackColor = True
        '
        'chkLstDate_PLN
        '
        Me.chkLstDate_PLN.AutoSize = True
        Me.chkLstDate_PLN.Location = New System.Drawing.Point(11, 154)
        Me.chkLstDate_PLN.Name = "chkLstDate_PLN"
        Me.chkLstDate_PLN.Size = New System.Drawing.Size(86, 20)
        Me.chkLstDate_PLN.TabIndex = 114
        Me.chkLstDate_PLN.Text = "Last Date"
        Me.chkLstDate_PLN.UseVisualStyleBackColor = True
        '
        'chkUnit_PLN
        '
        Me.chkUnit_PLN.AutoSize = True
        Me.chkUnit_PLN.Location = New System.Drawing.Point(11, 120)
        Me.chkUnit_PLN.Name = "chkUnit_PLN"
        Me.chkUnit_PLN.Size = New System.Drawing.Size(52, 20)
        Me.chkUnit_PLN.TabIndex = 109
        Me.chkUnit_PLN.Text = "Unit"
        Me.chkUnit_PLN.UseVisualStyleBackColor = True
        '
        'chkIntv_PLN
        '
        Me.chkIntv_PLN.AutoSize = True
        Me.chkIntv_PLN.Location = New System.Drawing.Point(11, 86)
        Me.chkIntv_PLN.Name = "chkIntv_PLN"
        Me.chkIntv_PLN.Size = New System.Drawing.Size(75, 20)
        Me.chkIntv_PLN.TabIndex = 106
        Me.chkIntv_PLN.Text = "Interval"
        Me.chkIntv_PLN.UseVisualStyleBackColor = True
        '
        'chkItem_PLN
        '
        Me.chkItem_PLN.AutoSize = True
        Me.chkItem_PLN.Location = New System.Drawing.Point(11, 52)
        Me.chkItem_PLN.Name = "chkItem_PLN"
        Me.chkItem_PLN.Size = New System.Drawing.Size(55, 20)
        Me.chkItem_PLN.TabIndex = 104
        Me.chkItem_PLN.Text = "Item"
        Me.chkItem_PLN.UseVisualStyleBackColor = True
        '
        'chkCode_PLN
        '
        Me.chkCode_PLN.AutoSize = True
        Me.chkCode_PLN.Location = New System.Drawing.Point(11, 18)
        Me.chkCode_PLN.Name = "chkCode_PLN"
        Me.chkCode_PLN.Size = New System.Drawing.Size(60, 20)
        Me.chkCode_PLN.TabIndex = 101
        Me.chkCode_PLN.Text = "Code"
        Me.chkCode_PLN.UseVisualStyleBackColor = True
        '
        'PageWH
        '
        Me.PageWH.Controls.Add(Me.chk_HQSJob_WH)
        Me.PageWH.Controls.Add(Me.chkRepTF_WH)
        Me.PageWH.Controls.Add(Me.chkRepRMF_WH)
        Me.PageWH.Controls.Add(Me.cmbSMS_WH2)
        Me.PageWH.Controls.Add(Me.pnlAT_WH)
        Me.PageWH.Controls.Add(Me.chkAT_WH)
        Me.PageWH.Controls.Add(Me.txtFile_WH)
        Me.PageWH.Controls.Add(Me.chkFile_WH)
        Me.PageWH.Controls.Add(Me.cmbDEPT_WH)
        Me.PageWH.Controls.Add(Me.pnlPend_WH)
        Me.PageWH.Controls.Add(Me.btnCancel_WH)
        Me.PageWH.Controls.Add(Me.btnOK_WH)
        Me.PageWH.Controls.Add(Me.pnlCC_WH)
        Me.PageWH.Controls.Add(Me.chkCC_WH)
        Me.PageWH.Controls.Add(Me.pnlSC_WH)
        Me.PageWH.Controls.Add(Me.chkSC_WH)
        Me.PageWH.Controls.Add(Me.pnlPR_WH)
        Me.PageWH.Controls.Add(Me.chkPR_WH)
        Me.PageWH.Controls.Add(Me.pnlDR_WH)
        Me.PageWH.Controls.Add(Me.chkPD_WH)
        Me.PageWH.Controls.Add(Me.chkPend_WH)
        Me.PageWH.Controls.Add(Me.chkRepP_WH)
        Me.PageWH.Controls.Add(Me.chkRepT_WH)
        Me.PageWH.Controls.Add(Me.chkRepRM_WH)
        Me.PageWH.Controls.Add(Me.chkRep_WH)
        Me.PageWH.Controls.Add(Me.txtVoy_WH)
        Me.PageWH.Controls.Add(Me.chkVoy_WH)
        Me.PageWH.Controls.Add(Me.dtpWKDT_WH)
        Me.PageWH.Controls.Add(Me.Label7)
        Me.PageWH.Controls.Add(Me.dtpWKDF_WH)
        Me.PageWH.Controls.Add(Me.chkWKDate_WH)
        Me.PageWH.Controls.Add(Me.chkWKPH_WH)
        Me.PageWH.Controls.Add(Me.chkWKSC_WH)
        Me.PageWH.Controls.Add(Me.chkWKDD_WH)
        Me.PageWH.Controls.Add(Me.cmbSMS_WH1)
        Me.PageWH.Controls.Add(Me.cmbPIC_WH)
        Me.PageWH.Controls.Add(Me.chkWorker_WH)
        Me.PageWH.Controls.Add(Me.chkSMS_WH)
        Me.PageWH.Controls.Add(Me.chkPIC_WH)
        Me.PageWH.Controls.Add(Me.txtItem_WH)
        Me.PageWH.Controls.Add(Me.cmbItem_WH)
        Me.PageWH.Controls.Add(Me.cmbEquip_WH)
        Me.PageWH.Controls.Add(Me.chkItem_WH)
        Me.PageWH.Controls.Add(Me.chkCode_WH)
        Me.PageWH.Location = New System.Drawing.Point(4, 28)
        Me.PageWH.Name = "PageWH"
        Me.PageWH.Padding = New System.Windows.Forms.Padding(3)
        Me.PageWH.Size = New System.Drawing.Size(600, 570)
        Me.PageWH.TabIndex = 1
        Me.PageWH.Text = "Report"
        Me.PageWH.UseVisualStyleBackColor = True
        '
        'chk_HQSJob_WH
        '
        Me.chk_HQSJob_WH.AutoSize = True
        Me.chk_HQSJob_WH.Location = New System.Drawing.Point(11, 533)
        Me.chk_HQSJob_WH.Name = "chk_HQSJob_WH"
        Me.chk_HQSJob_WH.Size = New System.Drawing.Size(123, 20)
        Me.chk_HQSJob_WH.TabIndex = 141
        Me.chk_HQSJob_WH.Text = "Head office job"
        Me.chk_HQSJob_WH.UseVisualStyleBackColor = True
        '
        'chkRepTF_WH
        '
        Me.chkRepTF_WH.AutoSize = True
        Me.chkRepTF_WH.Checked = True
        Me.chkRepTF_WH.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRepTF_WH.Location = New System.Drawing.Point(307, 305)
        Me.chkRepTF_WH.Name = "chkRepTF_WH"
        Me.chkRepTF_WH.Size = New System.Drawing.Size(95, 20)
        Me.chkRepTF_WH.TabIndex = 71
        Me.chkRepTF_WH.Text = "Trouble (F)"
        Me.chkRepTF_WH.UseVisualStyleBackColor = True
        '
        'chkRepRMF_WH
        '
        Me.chkRepRMF_WH.AutoSize = True
        Me.chkRepRMF_WH.Checked = True
        Me.chkRepRMF_WH.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRepRMF_WH.Location = New System.Drawing.Point(133, 305)
        Me.chkRepRMF_WH.Name = "chkRepRMF_WH"
        Me.chkRepRMF_WH.Size = New System.Drawing.Size(84, 20)
        Me.chkRepRMF_WH.TabIndex = 70
        Me.chkRepRMF_WH.Text = "R && M (F)"
        Me.chkRepRMF_WH.UseVisualStyleBackColor = True
        '
        'cmbSMS_WH2
        '
        Me.cmbSMS_WH2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSMS_WH2.FormattingEnabled = True
        Me.cmbSMS_WH2.Location = New System.Drawing.Point(250, 120)
        Me.cmbSMS_WH2.MaxLength = 3
        Me.cmbSMS_WH2.Name = "cmbSMS_WH2"
        Me.cmbSMS_WH2.Size = New System.Drawing.Size(329, 24)
        Me.cmbSMS_WH2.TabIndex = 69
        '
        'pnlAT_WH
        '
        Me.pnlAT_WH.Controls.Add(Me.optATN_WH)
        Me.pnlAT_WH.Controls.Add(Me.optATY_WH)
        Me.pnlAT_WH.Location = New System.Drawing.Point(198, 501)
        Me.pnlAT_WH.Name = "pnlAT_WH"
        Me.pnlAT_WH.Size = New System.Drawing.Size(233, 22)
        Me.pnlAT_WH.TabIndex = 68
        '
        'optATN_WH
        '
        Me.optATN_WH.AutoSize = True
        Me.optATN_WH.Location = New System.Drawing.Point(125, 1)
        Me.optATN_WH.Name = "optATN_WH"
        Me.optATN_WH.Size = New System.Drawing.Size(43, 20)
        Me.optATN_WH.TabIndex = 38
        Me.optATN_WH.Text = "No"
        Me.optATN_WH.UseVisualStyleBackColor = True
        '
        'optATY_WH
        '
        Me.optATY_WH.AutoSize = True
        Me.optATY_WH.Checked = True
        Me.optATY_WH.Location = New System.Drawing.Point(12, 1)
        Me.optATY_WH.Name = "optATY_WH"
        Me.optATY_WH.Size = New System.Drawing.Size(47, 20)
        Me.optATY_WH.TabIndex = 37
        Me.optATY_WH.TabStop = True
        Me.optATY_WH.Text = "Yes"
        Me.optATY_WH.UseVisualStyleBackColor = True
        '
        'chkAT_WH
        '
        Me.chkAT_WH.AutoSize = True
        Me.chkAT_WH.Location = New System.Drawing.Point(11, 501)
        Me.chkAT_WH.Name = "chkAT_WH"
        Me.chkAT_WH.Size = New System.Drawing.Size(99, 20)
        Me.chkAT_WH.TabIndex = 67
        Me.chkAT_WH.Text = "Attachment"
        Me.chkAT_WH.UseVisualStyleBackColor = True
        '
        'txtFile_WH
        '
        Me.txtFile_WH.Location = New System.Drawing.Point(134, 219)
        Me.txtFile_WH.MaxLength = 25
        Me.txtFile_WH.Name = "txtFile_WH"
        Me.txtFile_WH.Size = New System.Drawing.Size(297, 22)
        Me.txtFile_WH.TabIndex = 66
        '
        'chkFile_WH
        '
        Me.chkFile_WH.AutoSize = True
        Me.chkFile_WH.Location = New System.Drawing.Point(11, 219)
        Me.chkFile_WH.Name = "chkFile_WH"
        Me.chkFile_WH.Size = New System.Drawing.Size(76, 20)
        Me.chkFile_WH.TabIndex = 65
        Me.chkFile_WH.Text = "File No."
        Me.chkFile_WH.UseVisualStyleBackColor = True
        '
        'cmbDEPT_WH
        '
        Me.cmbDEPT_WH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDEPT_WH.FormattingEnabled = True
        Me.cmbDEPT_WH.Location = New System.Drawing.Point(134, 86)
        Me.cmbDEPT_WH.MaxLength = 1
        Me.cmbDEPT_WH.Name = "cmbDEPT_WH"
        Me.cmbDEPT_WH.Size = New System.Drawing.Size(47, 24)
        Me.cmbDEPT_WH.TabIndex = 64
        '
        'pnlPend_WH
        '
        Me.pnlPend_WH.Controls.Add(Me.optClr_WH)
        Me.pnlPend_WH.Controls.Add(Me.optRem_WH)
        Me.pnlPend_WH.Location = New System.Drawing.Point(198, 339)
        Me.pnlPend_WH.Name = "pnlPend_WH"
        Me.pnlPend_WH.Size = New System.Drawing.Size(233, 22)
        Me.pnlPend_WH.TabIndex = 63
        '
        'optClr_WH
        '
        Me.optClr_WH.AutoSize = True
        Me.optClr_WH.Location = New System.Drawing.Point(126, 1)
        Me.optClr_WH.Name = "optClr_WH"
        Me.optClr_WH.Size = New System.Drawing.Size(76, 20)
        Me.optClr_WH.TabIndex = 26
        Me.optClr_WH.Text = "Cleared"
        Me.optClr_WH.UseVisualStyleBackColor = True
        '
        'optRem_WH
        '
        Me.optRem_WH.AutoSize = True
        Me.optRem_WH.Checked = True
        Me.optRem_WH.Location = New System.Drawing.Point(12, 1)
        Me.optRem_WH.Name = "optRem_WH"
        Me.optRem_WH.Size = New System.Drawing.Size(95, 20)
        Me.optRem_WH.TabIndex = 25
        Me.optRem_WH.TabStop = True
        Me.optRem_WH.Text = "Remaining"
        Me.optRem_WH.UseVisualStyleBackColor = True
        '
        'btnCancel_WH
        '
        Me.btnCancel_WH.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel_WH.Location = New System.Drawing.Point(503, 533)
        Me.btnCancel_WH.Name = "btnCancel_WH"
        Me.btnCancel_WH.Size = New System.Drawing.Size(85, 29)
        Me.btnCancel_WH.TabIndex = 40
        Me.btnCancel_WH.Text = "Cancel"
        Me.btnCancel_WH.UseVisualStyleBackColor = False
        '
        'btnOK_WH
        '
        Me.btnOK_WH.BackColor = System.Drawing.Color.Transparent
        Me.btnOK_WH.Location = New System.Drawing.Point(412, 533)
        Me.btnOK_WH.Name = "btnOK_WH"
        Me.btnOK_WH.Size = New System.Drawing.Size(85, 29)
        Me.btnOK_WH.TabIndex = 39
        Me.btnOK_WH.Text = "OK"
        Me.btnOK_WH.UseVisualStyleBackColor = False
        '
        'pnlCC_WH
        '
        Me.pnlCC_WH.Controls.Add(Me.optCCN_WH)
        Me.pnlCC_WH.Controls.Add(Me.optCCY_WH)
        Me.pnlCC_WH.Location = New System.Drawing.Point(198, 469)
        Me.pnlCC_WH.Name = "pnlCC_WH"
        Me.pnlCC_WH.Size = New System.Drawing.Size(233, 22)
        Me.pnlCC_WH.TabIndex = 62
        '
        'optCCN_WH
        '
        Me.optCCN_WH.AutoSize = True
        Me.optCCN_WH.Location = New System.Drawing.Point(125, 1)
        Me.optCCN_WH.Name = "optCCN_WH"
        Me.optCCN_WH.Size = New System.Drawing.Size(43, 20)
        Me.optCCN_WH.TabIndex = 38
        Me.optCCN_WH.Text = "No"
        Me.optCCN_WH.UseVisualStyleBackColor = True
        '
        'optCCY_WH
        '
        Me.optCCY_WH.AutoSize = True
        Me.optCCY_WH.Checked = True
        Me.optCCY_WH.Location = New System.Drawing.Point(12, 1)
        Me.optCCY_WH.Name = "optCCY_WH"
        Me.optCCY_WH.Size = New System.Drawing.Size(47, 20)
        Me.optCCY_WH.TabIndex = 37
        Me.optCCY_WH.TabStop = True
        Me.optCCY_WH.Text = "Yes"
        Me.optCCY_WH.UseVisualStyleBackColor = True
        '
        'chkCC_WH
        '
        Me.chkCC_WH.AutoSize = True
        Me.chkCC_WH.Location = New System.Drawing.Point(11, 469)
        Me.chkCC_WH.Name = "chkCC_WH"
        Me.chkCC_WH.Size = New System.Drawing.Size(161, 20)
        Me.chkCC_WH.TabIndex = 36
        Me.chkCC_WH.Text = "Company's Comment"
        Me.chkCC_WH.UseVisualStyleBackColor = True
        '
        'pnlSC_WH
        '
        Me.pnlSC_WH.Controls.Add(Me.optSCN_WH)
        Me.pnlSC_WH.Controls.Add(Me.optSCY_WH)
        Me.pnlSC_WH.Location = New System.Drawing.Point(198, 437)
        Me.pnlSC_WH.Name = "pnlSC_WH"
        Me.pnlSC_WH.Size = New System.Drawing.Size(233, 22)
        Me.pnlSC_WH.TabIndex = 60
        '
        'optSCN_WH
        '
        Me.optSCN_WH.AutoSize = True
        Me.optSCN_WH.Location = New System.Drawing.Point(125, 1)
        Me.optSCN_WH.Name = "optSCN_WH"
        Me.optSCN_WH.Size = New System.Drawing.Size(43, 20)
        Me.optSCN_WH.TabIndex = 35
        Me.optSCN_WH.Text = "No"
        Me.optSCN_WH.UseVisualStyleBackColor = True
        '
        'optSCY_WH
        '
        Me.optSCY_WH.AutoSize = True
        Me.optSCY_WH.Checked = True
        Me.optSCY_WH.Location = New System.Drawing.Point(12, 1)
        Me.optSCY_WH.Name = "optSCY_WH"
        Me.optSCY_WH.Size = New System.Drawing.Size(47, 20)
        Me.optSCY_WH.TabIndex = 34
        Me.optSCY_WH.TabStop = True
        Me.optSCY_WH.Text = "Yes"
        Me.optSCY_WH.UseVisualStyleBackColor = True
        '
        'chkSC_WH
        '
        Me.chkSC_WH.AutoSize = True
        Me.chkSC_WH.Location = New System.Drawing.Point(11, 437)
        Me.chkSC_WH.Name = "chkSC_WH"
        Me.chkSC_WH.Size = New System.Drawing.Size(130, 20)
        Me.chkSC_WH.TabIndex = 33
        Me.chkSC_WH.Text = "Ship's Comment"
        Me.chkSC_WH.UseVisualStyleBackColor = True
        '
        'pnlPR_WH
        '
        Me.pnlPR_WH.Controls.Add(Me.optPRN_WH)
        Me.pnlPR_WH.Controls.Add(Me.optPRY_WH)
        Me.pnlPR_WH.Location = New System.Drawing.Point(198, 405)
        Me.pnlPR_WH.Name = "pnlPR_WH"
        Me.pnlPR_WH.Size = New System.Drawing.Size(233, 22)
        Me.pnlPR_WH.TabIndex = 58
        '
        'optPRN_WH
        '
        Me.optPRN_WH.AutoSize = True
        Me.optPRN_WH.Location = New System.Drawing.Point(125, 1)
        Me.optPRN_WH.Name = "optPRN_WH"
        Me.optPRN_WH.Size = New System.Drawing.Size(43, 20)
        Me.optPRN_WH.TabIndex = 32
        Me.optPRN_WH.Text = "No"
        Me.optPRN_WH.UseVisualStyleBackColor = True
        '
        'optPRY_WH
        '
        Me.optPRY_WH.AutoSize = True
        Me.optPRY_WH.Checked = True
        Me.optPRY_WH.Location = New System.Drawing.Point(12, 1)
        Me.optPRY_WH.Name = "optPRY_WH"
        Me.optPRY_WH.Size = New System.Drawing.Size(47, 20)
        Me.optPRY_WH.TabIndex = 31
        Me.optPRY_WH.TabStop = True
        Me.optPRY_WH.Text = "Yes"
        Me.optPRY_WH.UseVisualStyleBackColor = True
        '
        'chkPR_WH
        '
        Me.chkPR_WH.AutoSize = True
        Me.chkPR_WH.Location = New System.Drawing.Point(11, 405)
        Me.chkPR_WH.Name = "chkPR_WH"
        Me.chkPR_WH.Size = New System.Drawing.Size(147, 20)
        Me.chkPR_WH.TabIndex = 30
        Me.chkPR_WH.Text = "Pending for Repair"
        Me.chkPR_WH.UseVisualStyleBackColor = True
        '
        'pnlDR_WH
        '
        Me.pnlDR_WH.Controls.Add(Me.optPDN_WH)
        Me.pnlDR_WH.Controls.Add(Me.optPDY_WH)
        Me.pnlDR_WH.Location = New System.Drawing.Point(198, 373)
        Me.pnlDR_WH.Name = "pnlDR_WH"
        Me.pnlDR_WH.Size = New System.Drawing.Size(233, 22)
        Me.pnlDR_WH.TabIndex = 56
        '
        'optPDN_WH
        '
        Me.optPDN_WH.AutoSize = True
        Me.optPDN_WH.Location = New System.Drawing.Point(125, 1)
        Me.optPDN_WH.Name = "optPDN_WH"
        Me.optPDN_WH.Size = New System.Drawing.Size(43, 20)
        Me.optPDN_WH.TabIndex = 29
        Me.optPDN_WH.Text = "No"
        Me.optPDN_WH.UseVisualStyleBackColor = True
        '
        'optPDY_WH
        '
        Me.optPDY_WH.AutoSize = True
        Me.optPDY_WH.Checked = True
        Me.optPDY_WH.Location = New System.Drawing.Point(12, 1)
        Me.optPDY_WH.Name = "optPDY_WH"
        Me.optPDY_WH.Size = New System.Drawing.Size(47, 20)
        Me.optPDY_WH.TabIndex = 28
        Me.optPDY_WH.TabStop = True
        Me.optPDY_WH.Text = "Yes"
        Me.optPDY_WH.UseVisualStyleBackColor = True
        '
        'chkPD_WH
        '
        Me.chkPD_WH.AutoSize = True
        Me.chkPD_WH.Location = New System.Drawing.Point(11, 373)
        Me.chkPD_WH.Name = "chkPD_WH"
        Me.chkPD_WH.Size = New System.Drawing.Size(124, 20)
        Me.chkPD_WH.TabIndex = 27
        Me.chkPD_WH.Text = "Docking Repair"
        Me.chkPD_WH.UseVisualStyleBackColor = True
        '
        'chkPend_WH
        '
        Me.chkPend_WH.AutoSize = True
        Me.chkPend_WH.Location = New System.Drawing.Point(11, 341)
        Me.chkPend_WH.Name = "chkPend_WH"
        Me.chkPend_WH.Size = New System.Drawing.Size(80, 20)
        Me.chkPend_WH.TabIndex = 24
        Me.chkPend_WH.Text = "Pending"
        Me.chkPend_WH.UseVisualStyleBackColor = True
        '
        'chkRepP_WH
        '
        Me.chkRepP_WH.AutoSize = True
        Me.chkRepP_WH.Checked = True
        Me.chkRepP_WH.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRepP_WH.Location = New System.Drawing.Point(425, 282)
        Me.chkRepP_WH.Name = "chkRepP_WH"
        Me.chkRepP_WH.Size = New System.Drawing.Size(94, 20)
        Me.chkRepP_WH.TabIndex = 23
        Me.chkRepP_WH.Text = "Postopone"
        Me.chkRepP_WH.UseVisualStyleBackColor = True
        '
        'chkRepT_WH
        '
        Me.chkRepT_WH.AutoSize = True
        Me.chkRepT_WH.Checked = True
        Me.chkRepT_WH.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRepT_WH.Location = New System.Drawing.Point(307, 282)
        Me.chkRepT_WH.Name = "chkRepT_WH"
        Me.chkRepT_WH.Size = New System.Drawing.Size(75, 20)
        Me.chkRepT_WH.TabIndex = 22
        Me.chkRepT_WH.Text = "Trouble"
        Me.chkRepT_WH.UseVisualStyleBackColor = True
        '
        'chkRepRM_WH
        '
        Me.chkRepRM_WH.AutoSize = True
        Me.chkRepRM_WH.Checked = True
        Me.chkRepRM_WH.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRepRM_WH.Location = New System.Drawing.Point(133, 282)
        Me.chkRepRM_WH.Name = "chkRepRM_WH"
        Me.chkRepRM_WH.Size = New System.Drawing.Size(168, 20)
        Me.chkRepRM_WH.TabIndex = 21
        Me.chkRepRM_WH.Text = "Repair && Maintenance"
        Me.chkRepRM_WH.UseVisualStyleBackColor = True
        '
        'chkRep_WH
        '
        Me.chkRep_WH.AutoSize = True
        Me.chkRep_WH.Location = New System.Drawing.Point(11, 282)
        Me.chkRep_WH.Name = "chkRep_WH"
        Me.chkRep_WH.Size = New System.Drawing.Size(69, 20)
        Me.chkRep_WH.TabIndex = 20
        Me.chkRep_WH.Text = "Report"
        Me.chkRep_WH.UseVisualStyleBackColor = True
        '
        'txtVoy_WH
        '
        Me.txtVoy_WH.Location = New System.Drawing.Point(134, 250)
        Me.txtVoy_WH.MaxLength = 25
        Me.txtVoy_WH.Name = "txtVoy_WH"
        Me.txtVoy_WH.Size = New System.Drawing.Size(297, 22)
        Me.txtVoy_WH.TabIndex = 19
        '
        'chkVoy_WH
        '
        Me.chkVoy_WH.AutoSize = True
        Me.chkVoy_WH.Location = New System.Drawing.Point(11, 250)
        Me.chkVoy_WH.Name = "chkVoy_WH"
        Me.chkVoy_WH.Size = New System.Drawing.Size(78, 20)
        Me.chkVoy_WH.TabIndex = 18
        Me.chkVoy_WH.Text = "Voy. No."
        Me.chkVoy_WH.UseVisualStyleBackColor = True
        '
        'dtpWKDT_WH
        '
        Me.dtpWKDT_WH.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpWKDT_WH.Location = New System.Drawing.Point(265, 186)
        Me.dtpWKDT_WH.Name = "dtpWKDT_WH"
        Me.dtpWKDT_WH.Size = New System.Drawing.Size(110, 22)
        Me.dtpWKDT_WH.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(247, 186)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 18)
        Me.Label7.TabIndex = 44
        Me.Label7.Text = "-"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpWKDF_WH
        '
        Me.dtpWKDF_WH.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpWKDF_WH.Location = New System.Drawing.Point(134, 186)
        Me.dtpWKDF_WH.Name = "dtpWKDF_WH"
        Me.dtpWKDF_WH.Size = New System.Drawing.Size(110, 22)
        Me.dtpWKDF_WH.TabIndex = 16
        '
        'chkWKDate_WH
        '
        Me.chkWKDate_WH.AutoSize = True
        Me.chkWKDate_WH.Location = New System.Drawing.Point(11, 186)
        Me.chkWKDate_WH.Name = "chkWKDate_WH"
        Me.chkWKDate_WH.Size = New System.Drawing.Size(93, 20)
        Me.chkWKDate_WH.TabIndex = 15
        Me.chkWKDate_WH.Text = "Work Date"
        Me.chkWKDate_WH.UseVisualStyleBackColor = True
        '
        'chkWKPH_WH
        '
        Me.chkWKPH_WH.AutoSize = True
        Me.chkWKPH_WH.Checked = True
        Me.chkWKPH_WH.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWKPH_WH.Location = New System.Drawing.Point(369, 154)
        Me.chkWKPH_WH.Name = "chkWKPH_WH"
        Me.chkWKPH_WH.Size = New System.Drawing.Size(99, 20)
        Me.chkWKPH_WH.TabIndex = 14
        Me.chkWKPH_WH.Text = "Port Helper"
        Me.chkWKPH_WH.UseVisualStyleBackColor = True
        '
        'chkWKSC_WH
        '
        Me.chkWKSC_WH.AutoSize = True
        Me.chkWKSC_WH.Checked = True
        Me.chkWKSC_WH.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWKSC_WH.Location = New System.Drawing.Point(251, 154)
        Me.chkWKSC_WH.Name = "chkWKSC_WH"
        Me.chkWKSC_WH.Size = New System.Drawing.Size(102, 20)
        Me.chkWKSC_WH.TabIndex = 13
        Me.chkWKSC_WH.Text = "Ship's Crew"
        Me.chkWKSC_WH.UseVisualStyleBackColor = True
        '
        'chkWKDD_WH
        '
        Me.chkWKDD_WH.AutoSize = True
        Me.chkWKDD_WH.Checked = True
        Me.chkWKDD_WH.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWKDD_WH.Location = New System.Drawing.Point(133, 154)
        Me.chkWKDD_WH.Name = "chkWKDD_WH"
        Me.chkWKDD_WH.Size = New System.Drawing.Size(83, 20)
        Me.chkWKDD_WH.TabIndex = 12
        Me.chkWKDD_WH.Text = "Dry Dock"
        Me.chkWKDD_WH.UseVisualStyleBackColor = True
        '
        'cmbSMS_WH1
        '
        Me.cmbSMS_WH1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSMS_WH1.FormattingEnabled = True
        Me.cmbSMS_WH1.Location = New System.Drawing.Point(133, 120)
        Me.cmbSMS_WH1.MaxLength = 3
        Me.cmbSMS_WH1.Name = "cmbSMS_WH1"
        Me.cmbSMS_WH1.Size = New System.Drawing.Size(111, 24)
        Me.cmbSMS_WH1.TabIndex = 10
        '
        'cmbPIC_WH
        '
        Me.cmbPIC_WH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPIC_WH.FormattingEnabled = True
        Me.cmbPIC_WH.Location = New System.Drawing.Point(187, 86)
        Me.cmbPIC_WH.MaxLength = 1
        Me.cmbPIC_WH.Name = "cmbPIC_WH"
        Me.cmbPIC_WH.Size = New System.Drawing.Size(392, 24)
        Me.cmbPIC_WH.TabIndex = 8
        '
        'chkWorker_WH
        '
        Me.chkWorker_WH.AutoSize = True
        Me.chkWorker_WH.Location = New System.Drawing.Point(11, 154)
        Me.chkWorker_WH.Name = "chkWorker_WH"
        Me.chkWorker_WH.Size = New System.Drawing.Size(73, 20)
        Me.chkWorker_WH.TabIndex = 11
        Me.chkWorker_WH.Text = "Worker"
        Me.chkWorker_WH.UseVisualStyleBackColor = True
        '
        'chkSMS_WH
        '
        Me.chkSMS_WH.AutoSize = True
        Me.chkSMS_WH.Location = New System.Drawing.Point(11, 120)
        Me.chkSMS_WH.Name = "chkSMS_WH"
        Me.chkSMS_WH.Size = New System.Drawing.Size(56, 20)
        Me.chkSMS_WH.TabIndex = 9
        Me.chkSMS_WH.Text = "SMS"
        Me.chkSMS_WH.UseVisualStyleBackColor = True
        '
        'chkPIC_WH
        '
        Me.chkPIC_WH.AutoSize = True
        Me.chkPIC_WH.Location = New System.Drawing.Point(11, 86)
        Me.chkPIC_WH.Name = "chkPIC_WH"
        Me.chkPIC_WH.Size = New System.Drawing.Size(49, 20)
        Me.chkPIC_WH.TabIndex = 6
        Me.chkPIC_WH.Text = "PIC"
        Me.chkPIC_WH.UseVisualStyleBackColor = True
        '
        'txtItem_WH
        '
        Me.txtItem_WH.Location = New System.Drawing.Point(134, 52)
        Me.txtItem_WH.MaxLength = 100
        Me.txtItem_WH.Name = "txtItem_WH"
        Me.txtItem_WH.Size = New System.Drawing.Size(446, 22)
        Me.txtItem_WH.TabIndex = 5
        '
        'cmbItem_WH
        '
        Me.cmbItem_WH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbItem_WH.FormattingEnabled = True
        Me.cmbItem_WH.Location = New System.Drawing.Point(331, 18)
        Me.cmbItem_WH.MaxLength = 3
        Me.cmbItem_WH.Name = "cmbItem_WH"
        Me.cmbItem_WH.Size = New System.Drawing.Size(250, 24)
        Me.cmbItem_WH.TabIndex = 3
        '
        'cmbEquip_WH
        '
        Me.cmbEquip_WH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEquip_WH.FormattingEnabled = True
        Me.cmbEquip_WH.Location = New System.Drawing.Point(134, 18)
        Me.cmbEquip_WH.MaxLength = 6
        Me.cmbEquip_WH.Name = "cmbEquip_WH"
        Me.cmbEquip_WH.Size = New System.Drawing.Size(191, 24)
        Me.cmbEquip_WH.TabIndex = 2
        '
        'chkItem_WH
        '
        Me.chkItem_WH.AutoSize = True
        Me.chkItem_WH.Location = New System.Drawing.Point(11, 52)
        Me.chkItem_WH.Name = "chkItem_WH"
        Me.chkItem_WH.Size = New System.Drawing.Size(55, 20)
        Me.chkItem_WH.TabIndex = 4
        Me.chkItem_WH.Text = "Item"
        Me.chkItem_WH.UseVisualStyleBackColor = True
        '
        'chkCode_WH
        '
        Me.chkCode_WH.AutoSize = True
        Me.chkCode_WH.Location = New System.Drawing.Point(11, 18)
        Me.chkCode_WH.Name = "chkCode_WH"
        Me.chkCode_WH.Size = New System.Drawing.Size(60, 20)
        Me.chkCode_WH.TabIndex = 1
        Me.chkCode_WH.Text = "Code"
        Me.chkCode_WH.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(370, 340)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(99, 20)
        Me.CheckBox1.TabIndex = 32
        Me.CheckBox1.Text = "Port Helper"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(252, 340)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(102, 20)
        Me.CheckBox2.TabIndex = 31
        Me.CheckBox2.Text = "Ship's Crew"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(134, 340)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(83, 20)
        Me.CheckBox3.TabIndex = 30
        Me.CheckBox3.Text = "Dry Dock"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(134, 297)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(446, 20)
        Me.ComboBox1.TabIndex = 29
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(188, 254)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(392, 20)
        Me.ComboBox2.TabIndex = 28
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(134, 255)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(48, 19)
        Me.TextBox1.TabIndex = 27
        Me.TextBox1.Text = "AAA"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(134, 52)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(446, 19)
        Me.TextBox2.TabIndex = 13
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(331, 18)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(250, 20)
        Me.ComboBox3.TabIndex = 12
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(134, 18)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(191, 20)
        Me.ComboBox4.TabIndex = 11
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(252, 211)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(96, 19)
        Me.DateTimePicker1.TabIndex = 26
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(234, 213)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 18)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "-"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(134, 211)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(96, 19)
        Me.DateTimePicker2.TabIndex = 24
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker3.Location = New System.Drawing.Point(252, 169)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(96, 19)
        Me.DateTimePicker3.TabIndex = 23
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(234, 171)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 18)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "-"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DateTimePicker4
        '
        Me.DateTimePicker4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker4.Location = New System.Drawing.Point(134, 169)
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.Size = New System.Drawing.Size(96, 19)
        Me.DateTimePicker4.TabIndex = 21
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(252, 88)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(96, 19)
        Me.TextBox3.TabIndex = 20
        Me.TextBox3.Text = "99999"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(234, 91)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 18)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "-"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(134, 88)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(96, 19)
        Me.TextBox4.TabIndex = 18
        Me.TextBox4.Text = "0"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(488, 131)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(72, 20)
        Me.CheckBox4.TabIndex = 17
        Me.CheckBox4.Text = "D (Day)"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(370, 131)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(88, 20)
        Me.CheckBox5.TabIndex = 16
        Me.CheckBox5.Text = "W (Week)"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(252, 131)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(89, 20)
        Me.CheckBox6.TabIndex = 15
        Me.CheckBox6.Text = "M (Month)"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(134, 131)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(107, 20)
        Me.CheckBox7.TabIndex = 14
        Me.CheckBox7.Text = "H (Run Hour)"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(503, 454)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(85, 29)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Cancel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(412, 454)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(85, 29)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "OK"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(12, 338)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(73, 20)
        Me.CheckBox8.TabIndex = 8
        Me.CheckBox8.Text = "Worker"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(12, 297)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(56, 20)
        Me.CheckBox9.TabIndex = 7
        Me.CheckBox9.Text = "SMS"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(12, 258)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(49, 20)
        Me.CheckBox10.TabIndex = 6
        Me.CheckBox10.Text = "PIC"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(11, 215)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(85, 20)
        Me.CheckBox11.TabIndex = 5
        Me.CheckBox11.Text = "Due Date"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(11, 171)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(86, 20)
        Me.CheckBox12.TabIndex = 4
        Me.CheckBox12.Text = "Last Date"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(11, 131)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(52, 20)
        Me.CheckBox13.TabIndex = 3
        Me.CheckBox13.Text = "Unit"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Location = New System.Drawing.Point(11, 92)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(75, 20)
        Me.CheckBox14.TabIndex = 2
        Me.CheckBox14.Text = "Interval"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Location = New System.Drawing.Point(11, 55)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(55, 20)
        Me.CheckBox15.TabIndex = 1
        Me.CheckBox15.Text = "Item"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Location = New System.Drawing.Point(11, 19)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(60, 20)
        Me.CheckBox16.TabIndex = 0
        Me.CheckBox16.Text = "Code"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox37
        '
        Me.CheckBox37.AutoSize = True
        Me.CheckBox37.Location = New System.Drawing.Point(12, 392)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(106, 16)
        Me.CheckBox37.TabIndex = 59
        Me.CheckBox37.Text = "Ship's Comment"
        Me.CheckBox37.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.RadioButton7)
        Me.Panel4.Controls.Add(Me.RadioButton8)
        Me.Panel4.Location = New System.Drawing.Point(159, 392)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(142, 22)
        Me.Panel4.TabIndex = 60
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(73, 1)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(37, 16)
        Me.RadioButton7.TabIndex = 1
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "No"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(12, 1)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(42, 16)
        Me.RadioButton8.TabIndex = 0
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "Yes"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.RadioButton9)
        Me.Panel5.Controls.Add(Me.RadioButton10)
        Me.Panel5.Location = New System.Drawing.Point(159, 358)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(142, 22)
        Me.Panel5.TabIndex = 58
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(73, 1)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(37, 16)
        Me.RadioButton9.TabIndex = 1
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "No"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(12, 1)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(42, 16)
        Me.RadioButton10.TabIndex = 0
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "Yes"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'CheckBox38
        '
        Me.CheckBox38.AutoSize = True
        Me.CheckBox38.Location = New System.Drawing.Point(12, 358)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(119, 16)
        Me.CheckBox38.TabIndex = 57
        Me.CheckBox38.Text = "Pending for Repair"
        Me.CheckBox38.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.RadioButton11)
        Me.Panel6.Controls.Add(Me.RadioButton12)
        Me.Panel6.Location = New System.Drawing.Point(159, 324)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(142, 22)
        Me.Panel6.TabIndex = 56
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(73, 1)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(37, 16)
        Me.RadioButton11.TabIndex = 1
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "No"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(12, 1)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(42, 16)
        Me.RadioButton12.TabIndex = 0
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "Yes"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'CheckBox39
        '
        Me.CheckBox39.AutoSize = True
        Me.CheckBox39.Location = New System.Drawing.Point(12, 324)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(112, 16)
        Me.CheckBox39.TabIndex = 55
        Me.CheckBox39.Text = "Pending for Dock"
        Me.CheckBox39.UseVisualStyleBackColor = True
        '
        'CheckBox40
        '
        Me.CheckBox40.AutoSize = True
        Me.CheckBox40.Location = New System.Drawing.Point(308, 290)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(62, 16)
        Me.CheckBox40.TabIndex = 54
        Me.CheckBox40.Text = "Trouble"
        Me.CheckBox40.UseVisualStyleBackColor = True
        '
        'CheckBox41
        '
        Me.CheckBox41.AutoSize = True
        Me.CheckBox41.Location = New System.Drawing.Point(134, 290)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(136, 16)
        Me.CheckBox41.TabIndex = 53
        Me.CheckBox41.Text = "Repair && Maintenance"
        Me.CheckBox41.UseVisualStyleBackColor = True
        '
        'CheckBox42
        '
        Me.CheckBox42.AutoSize = True
        Me.CheckBox42.Location = New System.Drawing.Point(12, 290)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Size = New System.Drawing.Size(64, 16)
        Me.CheckBox42.TabIndex = 52
        Me.CheckBox42.Text = "Pending"
        Me.CheckBox42.UseVisualStyleBackColor = True
        '
        'CheckBox43
        '
        Me.CheckBox43.AutoSize = True
        Me.CheckBox43.Location = New System.Drawing.Point(425, 256)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Size = New System.Drawing.Size(77, 16)
        Me.CheckBox43.TabIndex = 51
        Me.CheckBox43.Text = "Postopone"
        Me.CheckBox43.UseVisualStyleBackColor = True
        '
        'CheckBox44
        '
        Me.CheckBox44.AutoSize = True
        Me.CheckBox44.Location = New System.Drawing.Point(307, 256)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Size = New System.Drawing.Size(62, 16)
        Me.CheckBox44.TabIndex = 50
        Me.CheckBox44.Text = "Trouble"
        Me.CheckBox44.UseVisualStyleBackColor = True
        '
        'CheckBox45
        '
        Me.CheckBox45.AutoSize = True
        Me.CheckBox45.Location = New System.Drawing.Point(133, 256)
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.Size = New System.Drawing.Size(136, 16)
        Me.CheckBox45.TabIndex = 49
        Me.CheckBox45.Text = "Repair && Maintenance"
        Me.CheckBox45.UseVisualStyleBackColor = True
        '
        'CheckBox46
        '
        Me.CheckBox46.AutoSize = True
        Me.CheckBox46.Location = New System.Drawing.Point(11, 256)
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.Size = New System.Drawing.Size(58, 16)
        Me.CheckBox46.TabIndex = 48
        Me.CheckBox46.Text = "Report"
        Me.CheckBox46.UseVisualStyleBackColor = True
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(134, 222)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(96, 19)
        Me.TextBox8.TabIndex = 47
        Me.TextBox8.Text = "0"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox47
        '
        Me.CheckBox47.AutoSize = True
        Me.CheckBox47.Location = New System.Drawing.Point(11, 222)
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.Size = New System.Drawing.Size(62, 16)
        Me.CheckBox47.TabIndex = 46
        Me.CheckBox47.Text = "Interval"
        Me.CheckBox47.UseVisualStyleBackColor = True
        '
        'DateTimePicker7
        '
        Me.DateTimePicker7.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker7.Location = New System.Drawing.Point(252, 188)
        Me.DateTimePicker7.Name = "DateTimePicker7"
        Me.DateTimePicker7.Size = New System.Drawing.Size(96, 19)
        Me.DateTimePicker7.TabIndex = 45
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(234, 188)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 18)
        Me.Label8.TabIndex = 44
        Me.Label8.Text = "-"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DateTimePicker8
        '
        Me.DateTimePicker8.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker8.Location = New System.Drawing.Point(134, 188)
        Me.DateTimePicker8.Name = "DateTimePicker8"
        Me.DateTimePicker8.Size = New System.Drawing.Size(96, 19)
        Me.DateTimePicker8.TabIndex = 43
        '
        'CheckBox48
        '
        Me.CheckBox48.AutoSize = True
        Me.CheckBox48.Location = New System.Drawing.Point(11, 188)
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.Size = New System.Drawing.Size(74, 16)
        Me.CheckBox48.TabIndex = 42
        Me.CheckBox48.Text = "Last Date"
        Me.CheckBox48.UseVisualStyleBackColor = True
        '
        'CheckBox49
        '
        Me.CheckBox49.AutoSize = True
        Me.CheckBox49.Location = New System.Drawing.Point(369, 154)
        Me.CheckBox49.Name = "CheckBox49"
        Me.CheckBox49.Size = New System.Drawing.Size(82, 16)
        Me.CheckBox49.TabIndex = 41
        Me.CheckBox49.Text = "Port Helper"
        Me.CheckBox49.UseVisualStyleBackColor = True
        '
        'CheckBox50
        '
        Me.CheckBox50.AutoSize = True
        Me.CheckBox50.Location = New System.Drawing.Point(251, 154)
        Me.CheckBox50.Name = "CheckBox50"
        Me.CheckBox50.Size = New System.Drawing.Size(84, 16)
        Me.CheckBox50.TabIndex = 40
        Me.CheckBox50.Text = "Ship's Crew"
        Me.CheckBox50.UseVisualStyleBackColor = True
        '
        'CheckBox51
        '
        Me.CheckBox51.AutoSize = True
        Me.CheckBox51.Location = New System.Drawing.Point(133, 154)
        Me.CheckBox51.Name = "CheckBox51"
        Me.CheckBox51.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox51.TabIndex = 39
        Me.CheckBox51.Text = "Dry Dock"
        Me.CheckBox51.UseVisualStyleBackColor = True
        '
        'ComboBox9
        '
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Location = New System.Drawing.Point(133, 120)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(446, 20)
        Me.ComboBox9.TabIndex = 38
        '
        'ComboBox10
        '
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Location = New System.Drawing.Point(187, 86)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(392, 20)
        Me.ComboBox10.TabIndex = 37
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(133, 87)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(48, 19)
        Me.TextBox9.TabIndex = 36
        Me.TextBox9.Text = "AAA"
        '
        'CheckBox52
        '
        Me.CheckBox52.AutoSize = True
        Me.CheckBox52.Location = New System.Drawing.Point(11, 154)
        Me.CheckBox52.Name = "CheckBox52"
        Me.CheckBox52.Size = New System.Drawing.Size(59, 16)
        Me.CheckBox52.TabIndex = 35
        Me.CheckBox52.Text = "Worker"
        Me.CheckBox52.UseVisualStyleBackColor = True
        '
        'CheckBox53
        '
        Me.CheckBox53.AutoSize = True
        Me.CheckBox53.Location = New System.Drawing.Point(11, 120)
        Me.CheckBox53.Name = "CheckBox53"
        Me.CheckBox53.Size = New System.Drawing.Size(47, 16)
        Me.CheckBox53.TabIndex = 34
        Me.CheckBox53.Text = "SMS"
        Me.CheckBox53.UseVisualStyleBackColor = True
        '
        'CheckBox54
        '
        Me.CheckBox54.AutoSize = True
        Me.CheckBox54.Location = New System.Drawing.Point(11, 86)
        Me.CheckBox54.Name = "CheckBox54"
        Me.CheckBox54.Size = New System.Drawing.Size(42, 16)
        Me.CheckBox54.TabIndex = 33
        Me.CheckBox54.Text = "PIC"
        Me.CheckBox54.UseVisualStyleBackColor = True
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(134, 52)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(446, 19)
        Me.TextBox10.TabIndex = 18
        '
        'ComboBox11
        '
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Location = New System.Drawing.Point(331, 18)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(250, 20)
        Me.ComboBox11.TabIndex = 17
        '
        'ComboBox12
        '
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Location = New System.Drawing.Point(134, 18)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(191, 20)
        Me.ComboBox12.TabIndex = 16
        '
        'CheckBox55
        '
        Me.CheckBox55.AutoSize = True
        Me.CheckBox55.Location = New System.Drawing.Point(11, 52)
        Me.CheckBox55.Name = "CheckBox55"
        Me.CheckBox55.Size = New System.Drawing.Size(46, 16)
        Me.CheckBox55.TabIndex = 15
        Me.CheckBox55.Text = "Item"
        Me.CheckBox55.UseVisualStyleBackColor = True
        '
        'CheckBox56
        '
        Me.CheckBox56.AutoSize = True
        Me.CheckBox56.Location = New System.Drawing.Point(11, 18)
        Me.CheckBox56.Name = "CheckBox56"
        Me.CheckBox56.Size = New System.Drawing.Size(50, 16)
        Me.CheckBox56.TabIndex = 14
        Me.CheckBox56.Text = "Code"
        Me.CheckBox56.UseVisualStyleBackColor = True
        '
        'CheckBox57
        '
        Me.CheckBox57.AutoSize = True
        Me.CheckBox57.Location = New System.Drawing.Point(12, 392)
        Me.CheckBox57.Name = "CheckBox57"
        Me.CheckBox57.Size = New System.Drawing.Size(106, 16)
        Me.CheckBox57.TabIndex = 59
        Me.CheckBox57.Text = "Ship's Comment"
        Me.CheckBox57.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.RadioButton13)
        Me.Panel7.Controls.Add(Me.RadioButton14)
        Me.Panel7.Location = New System.Drawing.Point(159, 392)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(142, 22)
        Me.Panel7.TabIndex = 60
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(73, 1)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(37, 16)
        Me.RadioButton13.TabIndex = 1
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Text = "No"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(12, 1)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(42, 16)
        Me.RadioButton14.TabIndex = 0
        Me.RadioButton14.TabStop = True
        Me.RadioButton14.Text = "Yes"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.RadioButton15)
        Me.Panel8.Controls.Add(Me.RadioButton16)
        Me.Panel8.Location = New System.Drawing.Point(159, 358)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(142, 22)
        Me.Panel8.TabIndex = 58
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Location = New System.Drawing.Point(73, 1)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(37, 16)
        Me.RadioButton15.TabIndex = 1
        Me.RadioButton15.TabStop = True
        Me.RadioButton15.Text = "No"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(12, 1)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(42, 16)
        Me.RadioButton16.TabIndex = 0
        Me.RadioButton16.TabStop = True
        Me.RadioButton16.Text = "Yes"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'CheckBox58
        '
        Me.CheckBox58.AutoSize = True
        Me.CheckBox58.Location = New System.Drawing.Point(12, 358)
        Me.CheckBox58.Name = "CheckBox58"
        Me.CheckBox58.Size = New System.Drawing.Size(119, 16)
        Me.CheckBox58.TabIndex = 57
        Me.CheckBox58.Text = "Pending for Repair"
        Me.CheckBox58.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.RadioButton17)
        Me.Panel9.Controls.Add(Me.RadioButton18)
        Me.Panel9.Location = New System.Drawing.Point(159, 324)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(142, 22)
        Me.Panel9.TabIndex = 56
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Location = New System.Drawing.Point(73, 1)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(37, 16)
        Me.RadioButton17.TabIndex = 1
        Me.RadioButton17.TabStop = True
        Me.RadioButton17.Text = "No"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton18
        '
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.Location = New System.Drawing.Point(12, 1)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(42, 16)
        Me.RadioButton18.TabIndex = 0
        Me.RadioButton18.TabStop = True
        Me.RadioButton18.Text = "Yes"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'CheckBox59
        '
        Me.CheckBox59.AutoSize = True
        Me.CheckBox59.Location = New System.Drawing.Point(12, 324)
        Me.CheckBox59.Name = "CheckBox59"
        Me.CheckBox59.Size = New System.Drawing.Size(112, 16)
        Me.CheckBox59.TabIndex = 55
        Me.CheckBox59.Text = "Pending for Dock"
        Me.CheckBox59.UseVisualStyleBackColor = True
        '
        'CheckBox60
        '
        Me.CheckBox60.AutoSize = True
        Me.CheckBox60.Location = New System.Drawing.Point(308, 290)
        Me.CheckBox60.Name = "CheckBox60"
        Me.CheckBox60.Size = New System.Drawing.Size(62, 16)
        Me.CheckBox60.TabIndex = 54
        Me.CheckBox60.Text = "Trouble"
        Me.CheckBox60.UseVisualStyleBackColor = True
        '
        'CheckBox61
        '
        Me.CheckBox61.AutoSize = True
        Me.CheckBox61.Location = New System.Drawing.Point(134, 290)
        Me.CheckBox61.Name = "CheckBox61"
        Me.CheckBox61.Size = New System.Drawing.Size(136, 16)
        Me.CheckBox61.TabIndex = 53
        Me.CheckBox61.Text = "Repair && Maintenance"
        Me.CheckBox61.UseVisualStyleBackColor = True
        '
        'CheckBox62
        '
        Me.CheckBox62.AutoSize = True
        Me.CheckBox62.Location = New System.Drawing.Point(12, 290)
        Me.CheckBox62.Name = "CheckBox62"
        Me.CheckBox62.Size = New System.Drawing.Size(64, 16)
        Me.CheckBox62.TabIndex = 52
        Me.CheckBox62.Text = "Pending"
        Me.CheckBox62.UseVisualStyleBackColor = True
        '
        'CheckBox63
        '
        Me.CheckBox63.AutoSize = True
        Me.CheckBox63.Location = New System.Drawing.Point(425, 256)
        Me.CheckBox63.Name = "CheckBox63"
        Me.CheckBox63.Size = New System.Drawing.Size(77, 16)
        Me.CheckBox63.TabIndex = 51
        Me.CheckBox63.Text = "Postopone"
        Me.CheckBox63.UseVisualStyleBackColor = True
        '
        'CheckBox64
        '
        Me.CheckBox64.AutoSize = True
        Me.CheckBox64.Location = New System.Drawing.Point(307, 256)
        Me.CheckBox64.Name = "CheckBox64"
        Me.CheckBox64.Size = New System.Drawing.Size(62, 16)
        Me.CheckBox64.TabIndex = 50
        Me.CheckBox64.Text = "Trouble"
        Me.CheckBox64.UseVisualStyleBackColor = True
        '
        'CheckBox65
        '
        Me.CheckBox65.AutoSize = True
        Me.CheckBox65.Location = New System.Drawing.Point(133, 256)
        Me.CheckBox65.Name = "CheckBox65"
        Me.CheckBox65.Size = New System.Drawing.Size(136, 16)
        Me.CheckBox65.TabIndex = 49
        Me.CheckBox65.Text = "Repair && Maintenance"
        Me.CheckBox65.UseVisualStyleBackColor = True
        '
        'CheckBox66
        '
        Me.CheckBox66.AutoSize = True
        Me.CheckBox66.Location = New System.Drawing.Point(11, 256)
        Me.CheckBox66.Name = "CheckBox66"
        Me.CheckBox66.Size = New System.Drawing.Size(58, 16)
        Me.CheckBox66.TabIndex = 48
        Me.CheckBox66.Text = "Report"
        Me.CheckBox66.UseVisualStyleBackColor = True
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(134, 222)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(96, 19)
        Me.TextBox11.TabIndex = 47
        Me.TextBox11.Text = "0"
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox67
        '
        Me.CheckBox67.AutoSize = True
        Me.CheckBox67.Location = New System.Drawing.Point(11, 222)
        Me.CheckBox67.Name = "CheckBox67"
        Me.CheckBox67.Size = New System.Drawing.Size(62, 16)
        Me.CheckBox67.TabIndex = 46
        Me.CheckBox67.Text = "Interval"
        Me.CheckBox67.UseVisualStyleBackColor = True
        '
        'DateTimePicker9
        '
        Me.DateTimePicker9.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker9.Location = New System.Drawing.Point(252, 188)
        Me.DateTimePicker9.Name = "DateTimePicker9"
        Me.DateTimePicker9.Size = New System.Drawing.Size(96, 19)
        Me.DateTimePicker9.TabIndex = 45
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(234, 188)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 18)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "-"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DateTimePicker10
        '
        Me.DateTimePicker10.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker10.Location = New System.Drawing.Point(134, 188)
        Me.DateTimePicker10.Name = "DateTimePicker10"
        Me.DateTimePicker10.Size = New System.Drawing.Size(96, 19)
        Me.DateTimePicker10.TabIndex = 43
        '
        'CheckBox68
        '
        Me.CheckBox68.AutoSize = True
        Me.CheckBox68.Location = New System.Drawing.Point(11, 188)
        Me.CheckBox68.Name = "CheckBox68"
        Me.CheckBox68.Size = New System.Drawing.Size(74, 16)
        Me.CheckBox68.TabIndex = 42
        Me.CheckBox68.Text = "Last Date"
        Me.CheckBox68.UseVisualStyleBackColor = True
        '
        'CheckBox69
        '
        Me.CheckBox69.AutoSize = True
        Me.CheckBox69.Location = New System.Drawing.Point(369, 154)
        Me.CheckBox69.Name = "CheckBox69"
        Me.CheckBox69.Size = New System.Drawing.Size(82, 16)
        Me.CheckBox69.TabIndex = 41
        Me.CheckBox69.Text = "Port Helper"
        Me.CheckBox69.UseVisualStyleBackColor = True
        '
        'CheckBox70
        '
        Me.CheckBox70.AutoSize = True
        Me.CheckBox70.Location = New System.Drawing.Point(251, 154)
        Me.CheckBox70.Name = "CheckBox70"
        Me.CheckBox70.Size = New System.Drawing.Size(84, 16)
        Me.CheckBox70.TabIndex = 40
        Me.CheckBox70.Text = "Ship's Crew"
        Me.CheckBox70.UseVisualStyleBackColor = True
        '
        'CheckBox71
        '
        Me.CheckBox71.AutoSize = True
        Me.CheckBox71.Location = New System.Drawing.Point(133, 154)
        Me.CheckBox71.Name = "CheckBox71"
        Me.CheckBox71.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox71.TabIndex = 39
        Me.CheckBox71.Text = "Dry Dock"
        Me.CheckBox71.UseVisualStyleBackColor = True
        '
        'ComboBox13
        '
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Location = New System.Drawing.Point(133, 120)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(446, 20)
        Me.ComboBox13.TabIndex = 38
        '
        'ComboBox14
        '
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Location = New System.Drawing.Point(187, 86)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(392, 20)
        Me.ComboBox14.TabIndex = 37
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(133, 87)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(48, 19)
        Me.TextBox12.TabIndex = 36
        Me.TextBox12.Text = "AAA"
        '
        'CheckBox72
        '
        Me.CheckBox72.AutoSize = True
        Me.CheckBox72.Location = New System.Drawing.Point(11, 154)
        Me.CheckBox72.Name = "CheckBox72"
        Me.CheckBox72.Size = New System.Drawing.Size(59, 16)
        Me.CheckBox72.TabIndex = 35
        Me.CheckBox72.Text = "Worker"
        Me.CheckBox72.UseVisualStyleBackColor = True
        '
        'CheckBox73
        '
        Me.CheckBox73.AutoSize = True
        Me.CheckBox73.Location = New System.Drawing.Point(11, 120)
        Me.CheckBox73.Name = "CheckBox73"
        Me.CheckBox73.Size = New System.Drawing.Size(47, 16)
        Me.CheckBox73.TabIndex = 34
        Me.CheckBox73.Text = "SMS"
        Me.CheckBox73.UseVisualStyleBackColor = True
        '
        'CheckBox74
        '
        Me.CheckBox74.AutoSize = True
        Me.CheckBox74.Location = New System.Drawing.Point(11, 86)
        Me.CheckBox74.Name = "CheckBox74"
        Me.CheckBox74.Size = New System.Drawing.Size(42, 16)
        Me.CheckBox74.TabIndex = 33
        Me.CheckBox74.Text = "PIC"
        Me.CheckBox74.UseVisualStyleBackColor = True
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(134, 52)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(446, 19)
        Me.TextBox13.TabIndex = 18
        '
        'ComboBox15
        '
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Location = New System.Drawing.Point(331, 18)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(250, 20)
        Me.ComboBox15.TabIndex = 17
        '
        'ComboBox16
        '
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Location = New System.Drawing.Point(134, 18)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(191, 20)
        Me.ComboBox16.TabIndex = 16
        '
        'CheckBox75
        '
        Me.CheckBox75.AutoSize = True
        Me.CheckBox75.Location = New System.Drawing.Point(11, 52)
        Me.CheckBox75.Name = "CheckBox75"
        Me.CheckBox75.Size = New System.Drawing.Size(46, 16)
        Me.CheckBox75.TabIndex = 15
        Me.CheckBox75.Text = "Item"
        Me.CheckBox75.UseVisualStyleBackColor = True
        '
        'CheckBox76
        '
        Me.CheckBox76.AutoSize = True
        Me.CheckBox76.Location = New System.Drawing.Point(11, 18)
        Me.CheckBox76.Name = "CheckBox76"
        Me.CheckBox76.Size = New System.Drawing.Size(50, 16)
        Me.CheckBox76.TabIndex = 14
        Me.CheckBox76.Text = "Code"
        Me.CheckBox76.UseVisualStyleBackColor = True
        '
        'lblGide
        '
        Me.lblGide.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblGide.ForeColor = System.Drawing.Color.Navy
        Me.lblGide.Location = New System.Drawing.Point(0, 16)
        Me.lblGide.Name = "lblGide"
        Me.lblGide.Size = New System.Drawing.Size(606, 25)
        Me.lblGide.TabIndex = 1
        Me.lblGide.Text = "Set filter condition and click [OK] button."
        Me.lblGide.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dlgFilter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(608, 602)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblGide)
        Me.Controls.Add(Me.tabFilter)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgFilter"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Filter"
        Me.tabFilter.ResumeLayout(False)
        Me.pagePlan.ResumeLayout(False)
        Me.pagePlan.PerformLayout()
        Me.PageWH.ResumeLayout(False)
        Me.PageWH.PerformLayout()
        Me.pnlAT_WH.ResumeLayout(False)
        Me.pnlAT_WH.PerformLayout()
        Me.pnlPend_WH.ResumeLayout(False)
        Me.pnlPend_WH.PerformLayout()
        Me.pnlCC_WH.ResumeLayout(False)
        Me.pnlCC_WH.PerformLayout()
        Me.pnlSC_WH.ResumeLayout(False)
        Me.pnlSC_WH.PerformLayout()
        Me.pnlPR_WH.ResumeLayout(False)
        Me.pnlPR_WH.PerformLayout()
        Me.pnlDR_WH.ResumeLayout(False)
        Me.pnlDR_WH.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
