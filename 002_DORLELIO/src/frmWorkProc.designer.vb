Partial Class frmWorkProc
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DefaultFocusIndicatorRenderer1 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer
        Dim DefaultScrollBarRenderer1 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer
        Dim DefaultScrollBarRenderer2 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType3 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim GeneralCellType4 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType5 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType6 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType7 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType8 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType9 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType10 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType11 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim DefaultScrollBarRenderer3 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer
        Dim DefaultScrollBarRenderer4 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim GeneralCellType12 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType13 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType14 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType15 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType3 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType4 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType5 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType6 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim CheckBoxCellType7 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Me.tabWorkProc = New System.Windows.Forms.TabControl
        Me.TabPageWP = New System.Windows.Forms.TabPage
        Me.chkPointedI = New System.Windows.Forms.CheckBox
        Me.lblDueDate = New System.Windows.Forms.Label
        Me.dtpDueDate = New System.Windows.Forms.DateTimePicker
        Me.grpParts = New System.Windows.Forms.GroupBox
        Me.btnCodeBK = New System.Windows.Forms.Button
        Me.grpInstruct = New System.Windows.Forms.GroupBox
        Me.btnSrvice = New System.Windows.Forms.Button
        Me.btnOpe = New System.Windows.Forms.Button
        Me.btnMan = New System.Windows.Forms.Button
        Me.chkAttach = New System.Windows.Forms.CheckBox
        Me.cmbEquipCode = New System.Windows.Forms.ComboBox
        Me.cmbSMS3 = New System.Windows.Forms.ComboBox
        Me.cmbSMS2 = New System.Windows.Forms.ComboBox
        Me.cmbSMS1 = New System.Windows.Forms.ComboBox
        Me.cmbPIC = New System.Windows.Forms.ComboBox
        Me.cmbDEPT = New System.Windows.Forms.ComboBox
        Me.cmbUnit = New System.Windows.Forms.ComboBox
        Me.txtInterval = New System.Windows.Forms.TextBox
        Me.pnlWorker = New System.Windows.Forms.FlowLayoutPanel
        Me.chkDD = New System.Windows.Forms.CheckBox
        Me.chkSC = New System.Windows.Forms.CheckBox
        Me.chkPH = New System.Windows.Forms.CheckBox
        Me.txtWorkProc = New System.Windows.Forms.TextBox
        Me.lblWorkProc = New System.Windows.Forms.Label
        Me.lblWorker = New System.Windows.Forms.Label
        Me.lblSMS = New System.Windows.Forms.Label
        Me.lblPIC = New System.Windows.Forms.Label
        Me.lblInterval = New System.Windows.Forms.Label
        Me.txtItemName = New System.Windows.Forms.TextBox
        Me.lblItemName = New System.Windows.Forms.Label
        Me.txtItemCode = New System.Windows.Forms.TextBox
        Me.lblCode = New System.Windows.Forms.Label
        Me.TabPageSPC = New System.Windows.Forms.TabPage
        Me.sprCSP = New FarPoint.Win.Spread.FpSpread
        Me.sprCSP_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.btnMakeParts = New System.Windows.Forms.Button
        Me.lblCsmSpareParts = New System.Windows.Forms.Label
        Me.sprWorkH = New FarPoint.Win.Spread.FpSpread
        Me.sprWorkH_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.lblGuide_WH = New System.Windows.Forms.Label
        Me.lblWorkH = New System.Windows.Forms.Label
        Me.btnPrev = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnModify = New System.Windows.Forms.Button
        Me.btnAppend = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnPreview = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnAttach = New System.Windows.Forms.Button
        Me.tabWorkProc.SuspendLayout()
        Me.TabPageWP.SuspendLayout()
        Me.grpParts.SuspendLayout()
        Me.grpInstruct.SuspendLayout()
        Me.pnlWorker.SuspendLayout()
        Me.TabPageSPC.SuspendLayout()
        CType(Me.sprCSP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCSP_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprWorkH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprWorkH_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabWorkProc
        '
        Me.tabWorkProc.Controls.Add(Me.TabPageWP)
        Me.tabWorkProc.Controls.Add(Me.TabPageSPC)
        Me.tabWorkProc.Dock = System.Windows.Forms.DockStyle.Top
        Me.tabWorkProc.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.tabWorkProc.HotTrack = True
        Me.tabWorkProc.ItemSize = New System.Drawing.Size(300, 24)
        Me.tabWorkProc.Location = New System.Drawing.Point(0, 0)
        Me.tabWorkProc.Name = "tabWorkProc"
        Me.tabWorkProc.SelectedIndex = 0
        Me.tabWorkProc.Size = New System.Drawing.Size(914, 511)
        Me.tabWorkProc.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabWorkProc.TabIndex = 0
        '
        'TabPageWP
        '
        Me.TabPageWP.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPageWP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPageWP.Controls.Add(Me.chkPointedI)
        Me.TabPageWP.Controls.Add(Me.lblDueDate)
        Me.TabPageWP.Controls.Add(Me.dtpDueDate)
        Me.TabPageWP.Controls.Add(Me.grpParts)
        Me.TabPageWP.Controls.Add(Me.grpInstruct)
        Me.TabPageWP.Controls.Add(Me.chkAttach)
        Me.TabPageWP.Controls.Add(Me.cmbEquipCode)
        Me.TabPageWP.Controls.Add(Me.cmbSMS3)
        Me.TabPageWP.Controls.Add(Me.cmbSMS2)
        Me.TabPageWP.Controls.Add(Me.cmbSMS1)
        Me.TabPageWP.Controls.Add(Me.cmbPIC)
        Me.TabPageWP.Controls.Add(Me.cmbDEPT)
        Me.TabPageWP.Controls.Add(Me.cmbUnit)
        Me.TabPageWP.Controls.Add(Me.txtInterval)
        Me.TabPageWP.Controls.Add(Me.pnlWorker)
        Me.TabPageWP.Controls.Add(Me.txtWorkProc)
        Me.TabPageWP.Controls.Add(Me.lblWorkProc)
        Me.TabPageWP.Controls.Add(Me.lblWorker)
        Me.TabPageWP.Controls.Add(Me.lblSMS)
        Me.TabPageWP.Controls.Add(Me.lblPIC)
        Me.TabPageWP.Controls.Add(Me.lblInterval)
        Me.TabPageWP.Controls.Add(Me.txtItemName)
        Me.TabPageWP.Controls.Add(Me.lblItemName)
        Me.TabPageWP.Controls.Add(Me.txtItemCode)
        Me.TabPageWP.Controls.Add(Me.lblCode)
        Me.TabPageWP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPageWP.Location = New System.Drawing.Point(4, 28)
        Me.TabPageWP.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.TabPageWP.Name = "TabPageWP"
        Me.TabPageWP.Padding = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.TabPageWP.Size = New System.Drawing.Size(906, 479)
        Me.TabPageWP.TabIndex = 0
        Me.TabPageWP.Text = "Work Procedure"
        '
        'chkPointedI
        '
        Me.chkPointedI.AutoSize = True
        Me.chkPointedI.Location = New System.Drawing.Point(548, 85)
        Me.chkPointedI.Name = "chkPointedI"
        Me.chkPointedI.Size = New System.Drawing.Size(223, 20)
        Me.chkPointedI.TabIndex = 39
        Me.chkPointedI.Text = "Issues Pointed out by inspector"
        Me.chkPointedI.UseVisualStyleBackColor = True
        '
        'lblDueDate
        '
        Me.lblDueDate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblDueDate.Location = New System.Drawing.Point(6, 82)
        Me.lblDueDate.Name = "lblDueDate"
        Me.lblDueDate.Size = New System.Drawing.Size(72, 22)
        Me.lblDueDate.TabIndex = 38
        Me.lblDueDate.Text = "DueDate"
        Me.lblDueDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpDueDate
        '
        Me.dtpDueDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDueDate.Location = New System.Drawing.Point(80, 82)
        Me.dtpDueDate.Name = "dtpDueDate"
        Me.dtpDueDate.Size = New System.Drawing.Size(108, 22)
        Me.dtpDueDate.TabIndex = 37
        '
        'grpParts
        '
        Me.grpParts.Controls.Add(Me.btnCodeBK)
        Me.grpParts.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpParts.Location = New System.Drawing.Point(781, 106)
        Me.grpParts.Name = "grpParts"
        Me.grpParts.Size = New System.Drawing.Size(109, 45)
        Me.grpParts.TabIndex = 36
        Me.grpParts.TabStop = False
        Me.grpParts.Text = "Parts"
        '
        'btnCodeBK
        '
        Me.btnCodeBK.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCodeBK.Location = New System.Drawing.Point(10, 15)
        Me.btnCodeBK.Name = "btnCodeBK"
        Me.btnCodeBK.Size = New System.Drawing.Size(92, 25)
        Me.btnCodeBK.TabIndex = 35
        Me.btnCodeBK.Text = "Code Book"
        Me.btnCodeBK.UseVisualStyleBackColor = True
        '
        'grpInstruct
        '
        Me.grpInstruct.Controls.Add(Me.btnSrvice)
        Me.grpInstruct.Controls.Add(Me.btnOpe)
        Me.grpInstruct.Controls.Add(Me.btnMan)
        Me.grpInstruct.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpInstruct.Location = New System.Drawing.Point(481, 106)
        Me.grpInstruct.Name = "grpInstruct"
        Me.grpInstruct.Size = New System.Drawing.Size(297, 45)
        Me.grpInstruct.TabIndex = 35
        Me.grpInstruct.TabStop = False
        Me.grpInstruct.Text = "Instruction"
        '
        'btnSrvice
        '
        Me.btnSrvice.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSrvice.Location = New System.Drawing.Point(198, 15)
        Me.btnSrvice.Name = "btnSrvice"
        Me.btnSrvice.Size = New System.Drawing.Size(92, 25)
        Me.btnSrvice.TabIndex = 36
        Me.btnSrvice.Text = "Service Info."
        Me.btnSrvice.UseVisualStyleBackColor = True
        '
        'btnOpe
        '
        Me.btnOpe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpe.Location = New System.Drawing.Point(104, 15)
        Me.btnOpe.Name = "btnOpe"
        Me.btnOpe.Size = New System.Drawing.Size(92, 25)
        Me.btnOpe.TabIndex = 35
        Me.btnOpe.Text = "Operation"
        Me.btnOpe.UseVisualStyleBackColor = True
        '
        'btnMan
        '
        Me.btnMan.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMan.Location = New System.Drawing.Point(10, 15)
        Me.btnMan.Name = "btnMan"
        Me.btnMan.Size = New System.Drawing.Size(92, 25)
        Me.btnMan.TabIndex = 34
        Me.btnMan.Text = "Maintenance"
        Me.btnMan.UseVisualStyleBackColor = True
        '
        'chkAttach
        '
        Me.chkAttach.AutoCheck = False
        Me.chkAttach.AutoSize = True
        Me.chkAttach.Location = New System.Drawing.Point(791, 85)
        Me.chkAttach.Name = "chkAttach"
        Me.chkAttach.Size = New System.Drawing.Size(99, 20)
        Me.chkAttach.TabIndex = 29
        Me.chkAttach.Text = "Attachment"
        Me.chkAttach.UseVisualStyleBackColor = True
        '
        'cmbEquipCode
        '
        Me.cmbEquipCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEquipCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEquipCode.FormattingEnabled = True
        Me.cmbEquipCode.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbEquipCode.Location = New System.Drawing.Point(79, 14)
        Me.cmbEquipCode.MaxDropDownItems = 5
        Me.cmbEquipCode.MaxLength = 1
        Me.cmbEquipCode.Name = "cmbEquipCode"
        Me.cmbEquipCode.Size = New System.Drawing.Size(100, 24)
        Me.cmbEquipCode.TabIndex = 28
        '
        'cmbSMS3
        '
        Me.cmbSMS3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSMS3.FormattingEnabled = True
        Me.cmbSMS3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbSMS3.ItemHeight = 16
        Me.cmbSMS3.Location = New System.Drawing.Point(477, 49)
        Me.cmbSMS3.MaxDropDownItems = 10
        Me.cmbSMS3.MaxLength = 1
        Me.cmbSMS3.Name = "cmbSMS3"
        Me.cmbSMS3.Size = New System.Drawing.Size(38, 24)
        Me.cmbSMS3.TabIndex = 27
        '
        'cmbSMS2
        '
        Me.cmbSMS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSMS2.FormattingEnabled = True
        Me.cmbSMS2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbSMS2.ItemHeight = 16
        Me.cmbSMS2.Location = New System.Drawing.Point(435, 49)
        Me.cmbSMS2.MaxDropDownItems = 10
        Me.cmbSMS2.MaxLength = 1
        Me.cmbSMS2.Name = "cmbSMS2"
        Me.cmbSMS2.Size = New System.Drawing.Size(38, 24)
        Me.cmbSMS2.TabIndex = 26
        '
        'cmbSMS1
        '
        Me.cmbSMS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSMS1.FormattingEnabled = True
        Me.cmbSMS1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbSMS1.ItemHeight = 16
        Me.cmbSMS1.Location = New System.Drawing.Point(393, 49)
        Me.cmbSMS1.MaxDropDownItems = 10
        Me.cmbSMS1.MaxLength = 1
        Me.cmbSMS1.Name = "cmbSMS1"
        Me.cmbSMS1.Size = New System.Drawing.Size(38, 24)
        Me.cmbSMS1.TabIndex = 25
        '
        'cmbPIC
        '
        Me.cmbPIC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPIC.FormattingEnabled = True
        Me.cmbPIC.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbPIC.ItemHeight = 16
        Me.cmbPIC.Location = New System.Drawing.Point(309, 49)
        Me.cmbPIC.MaxDropDownItems = 10
        Me.cmbPIC.MaxLength = 1
        Me.cmbPIC.Name = "cmbPIC"
        Me.cmbPIC.Size = New System.Drawing.Size(38, 24)
        Me.cmbPIC.TabIndex = 7
        '
        'cmbDEPT
        '
        Me.cmbDEPT.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDEPT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDEPT.FormattingEnabled = True
        Me.cmbDEPT.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbDEPT.Location = New System.Drawing.Point(269, 49)
        Me.cmbDEPT.MaxDropDownItems = 3
        Me.cmbDEPT.MaxLength = 1
        Me.cmbDEPT.Name = "cmbDEPT"
        Me.cmbDEPT.Size = New System.Drawing.Size(38, 24)
        Me.cmbDEPT.TabIndex = 6
        '
        'cmbUnit
        '
        Me.cmbUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnit.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUnit.FormattingEnabled = True
        Me.cmbUnit.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbUnit.Location = New System.Drawing.Point(144, 49)
        Me.cmbUnit.MaxDropDownItems = 5
        Me.cmbUnit.MaxLength = 1
        Me.cmbUnit.Name = "cmbUnit"
        Me.cmbUnit.Size = New System.Drawing.Size(44, 24)
        Me.cmbUnit.TabIndex = 5
        '
        'txtInterval
        '
        Me.txtInterval.BackColor = System.Drawing.Color.White
        Me.txtInterval.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterval.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtInterval.Location = New System.Drawing.Point(80, 50)
        Me.txtInterval.MaxLength = 8
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.Size = New System.Drawing.Size(63, 22)
        Me.txtInterval.TabIndex = 4
        Me.txtInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtInterval.WordWrap = False
        '
        'pnlWorker
        '
        Me.pnlWorker.Controls.Add(Me.chkDD)
        Me.pnlWorker.Controls.Add(Me.chkSC)
        Me.pnlWorker.Controls.Add(Me.chkPH)
        Me.pnlWorker.Location = New System.Drawing.Point(591, 49)
        Me.pnlWorker.Name = "pnlWorker"
        Me.pnlWorker.Size = New System.Drawing.Size(308, 26)
        Me.pnlWorker.TabIndex = 22
        '
        'chkDD
        '
        Me.chkDD.AutoSize = True
        Me.chkDD.Location = New System.Drawing.Point(3, 3)
        Me.chkDD.Name = "chkDD"
        Me.chkDD.Size = New System.Drawing.Size(83, 20)
        Me.chkDD.TabIndex = 9
        Me.chkDD.Text = "Dry Dock"
        Me.chkDD.UseVisualStyleBackColor = True
        '
        'chkSC
        '
        Me.chkSC.AutoSize = True
        Me.chkSC.Location = New System.Drawing.Point(92, 3)
        Me.chkSC.Name = "chkSC"
        Me.chkSC.Size = New System.Drawing.Size(102, 20)
        Me.chkSC.TabIndex = 10
        Me.chkSC.Text = "Ship's Crew"
        Me.chkSC.UseVisualStyleBackColor = True
        '
        'chkPH
        '
        Me.chkPH.AutoSize = True
        Me.chkPH.Location = New System.Drawing.Point(200, 3)
        Me.chkPH.Name = "chkPH"
        Me.chkPH.Size = New System.Drawing.Size(99, 20)
        Me.chkPH.TabIndex = 11
        Me.chkPH.Text = "Port Helper"
        Me.chkPH.UseVisualStyleBackColor = True
        '
        'txtWorkProc
        '
        Me.txtWorkProc.AcceptsReturn = True
        Me.txtWorkProc.BackColor = System.Drawing.Color.White
        Me.txtWorkProc.Location = New System.Drawing.Point(14, 157)
        Me.txtWorkProc.MaxLength = 0
        Me.txtWorkProc.Multiline = True
        Me.txtWorkProc.Name = "txtWorkProc"
        Me.txtWorkProc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtWorkProc.Size = New System.Drawing.Size(876, 312)
        Me.txtWorkProc.TabIndex = 12
        '
        'lblWorkProc
        '
        Me.lblWorkProc.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblWorkProc.Location = New System.Drawing.Point(17, 134)
        Me.lblWorkProc.Name = "lblWorkProc"
        Me.lblWorkProc.Size = New System.Drawing.Size(113, 22)
        Me.lblWorkProc.TabIndex = 17
        Me.lblWorkProc.Text = "Work Procedure"
        Me.lblWorkProc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWorker
        '
        Me.lblWorker.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblWorker.Location = New System.Drawing.Point(521, 50)
        Me.lblWorker.Name = "lblWorker"
        Me.lblWorker.Size = New System.Drawing.Size(67, 22)
        Me.lblWorker.TabIndex = 13
        Me.lblWorker.Text = "Worker"
        Me.lblWorker.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSMS
        '
        Me.lblSMS.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblSMS.Location = New System.Drawing.Point(347, 50)
        Me.lblSMS.Name = "lblSMS"
        Me.lblSMS.Size = New System.Drawing.Size(45, 22)
        Me.lblSMS.TabIndex = 11
        Me.lblSMS.Text = "SMS"
        Me.lblSMS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPIC
        '
        Me.lblPIC.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblPIC.Location = New System.Drawing.Point(213, 50)
        Me.lblPIC.Name = "lblPIC"
        Me.lblPIC.Size = New System.Drawing.Size(54, 22)
        Me.lblPIC.TabIndex = 8
        Me.lblPIC.Text = "PIC"
        Me.lblPIC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInterval
        '
        Me.lblInterval.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblInterval.Location = New System.Drawing.Point(4, 50)
        Me.lblInterval.Name = "lblInterval"
        Me.lblInterval.Size = New System.Drawing.Size(72, 22)
        Me.lblInterval.TabIndex = 5
        Me.lblInterval.Text = "Interval"
        Me.lblInterval.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtItemName
        '
        Me.txtItemName.BackColor = System.Drawing.Color.White
        Me.txtItemName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtItemName.Location = New System.Drawing.Point(268, 15)
        Me.txtItemName.MaxLength = 255
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.Size = New System.Drawing.Size(630, 22)
        Me.txtItemName.TabIndex = 3
        Me.txtItemName.WordWrap = False
        '
        'lblItemName
        '
        Me.lblItemName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemName.Location = New System.Drawing.Point(223, 15)
        Me.lblItemName.Name = "lblItemName"
        Me.lblItemName.Size = New System.Drawing.Size(43, 22)
        Me.lblItemName.TabIndex = 3
        Me.lblItemName.Text = "Item"
        Me.lblItemName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtItemCode
        '
        Me.txtItemCode.BackColor = System.Drawing.Color.White
        Me.txtItemCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtItemCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.txtItemCode.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtItemCode.Location = New System.Drawing.Point(183, 15)
        Me.txtItemCode.MaxLength = 3
        Me.txtItemCode.Name = "txtItemCode"
        Me.txtItemCode.Size = New System.Drawing.Size(34, 22)
        Me.txtItemCode.TabIndex = 2
        Me.txtItemCode.WordWrap = False
        '
        'lblCode
        '
        Me.lblCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblCode.Location = New System.Drawing.Point(23, 15)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Size = New System.Drawing.Size(53, 22)
        Me.lblCode.TabIndex = 0
        Me.lblCode.Text = "Code"
        Me.lblCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPageSPC
        '
        Me.TabPageSPC.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPageSPC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPageSPC.Controls.Add(Me.sprCSP)
        Me.TabPageSPC.Controls.Add(Me.btnMakeParts)
        Me.TabPageSPC.Controls.Add(Me.lblCsmSpareParts)
        Me.TabPageSPC.Controls.Add(Me.sprWorkH)
        Me.TabPageSPC.Controls.Add(Me.lblGuide_WH)
        Me.TabPageSPC.Controls.Add(Me.lblWorkH)
        Me.TabPageSPC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPageSPC.Location = New System.Drawing.Point(4, 28)
        Me.TabPageSPC.Name = "TabPageSPC"
        Me.TabPageSPC.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSPC.Size = New System.Drawing.Size(906, 479)
        Me.TabPageSPC.TabIndex = 1
        Me.TabPageSPC.Text = "Work History & Consumed Spare Parts"
        '
        'sprCSP
        '
        Me.sprCSP.AccessibleDescription = "sprCSP, Sheet1, Row 0, Column 0, "
        Me.sprCSP.AllowUndo = False
        Me.sprCSP.AllowUserZoom = False
        Me.sprCSP.AutoClipboard = False
        Me.sprCSP.BackColor = System.Drawing.Color.Transparent
        Me.sprCSP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.sprCSP.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Always
        Me.sprCSP.FocusRenderer = DefaultFocusIndicatorRenderer1
        Me.sprCSP.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.sprCSP.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprCSP.HorizontalScrollBar.Name = ""
        Me.sprCSP.HorizontalScrollBar.Renderer = DefaultScrollBarRenderer1
        Me.sprCSP.HorizontalScrollBar.TabIndex = 18
        Me.sprCSP.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprCSP.Location = New System.Drawing.Point(9, 258)
        Me.sprCSP.Name = "sprCSP"
        Me.sprCSP.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Always
        Me.sprCSP.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.Rows
        Me.sprCSP.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCSP_Sheet1})
        Me.sprCSP.Size = New System.Drawing.Size(883, 200)
        Me.sprCSP.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Classic
        Me.sprCSP.TabIndex = 3
        Me.sprCSP.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.sprCSP.TitleInfo.BackColor = System.Drawing.Color.White
        Me.sprCSP.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprCSP.VerticalScrollBar.Name = ""
        Me.sprCSP.VerticalScrollBar.Renderer = DefaultScrollBarRenderer2
        Me.sprCSP.VerticalScrollBar.TabIndex = 19
        Me.sprCSP.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.sprCSP.SetViewportLeftColumn(0, 0, 4)
        Me.sprCSP.SetActiveViewport(0, 0, -1)
        '
        'sprCSP_Sheet1
        '
        Me.sprCSP_Sheet1.Reset()
        Me.sprCSP_Sheet1.SheetName = "Sheet1"
        Me.sprCSP_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCSP_Sheet1.ColumnCount = 9
        Me.sprCSP_Sheet1.RowCount = 1
        Me.sprCSP_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin1", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, False, False, True, False, True, "HeaderDefault", "ColumnFooterEnhanced", "HeaderDefault", "DataAreaDefault", "HeaderDefault")
        Me.sprCSP_Sheet1.AlternatingRows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprCSP_Sheet1.AlternatingRows.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprCSP_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.White
        GeneralCellType1.FormatString = "yyyy/MM/dd"
        Me.sprCSP_Sheet1.Cells.Get(0, 0).CellType = GeneralCellType1
        Me.sprCSP_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprCSP_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprCSP_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        GeneralCellType2.ReadOnly = True
        Me.sprCSP_Sheet1.Cells.Get(0, 2).CellType = GeneralCellType2
        Me.sprCSP_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprCSP_Sheet1.Cells.Get(0, 2).Locked = False
        Me.sprCSP_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_Sheet1.Cells.Get(0, 3).Locked = True
        Me.sprCSP_Sheet1.Cells.Get(0, 3).ParseFormatString = "yyyy/MM/dd"
        Me.sprCSP_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_Sheet1.Cells.Get(0, 4).Locked = True
        Me.sprCSP_Sheet1.Cells.Get(0, 5).CellType = GeneralCellType3
        Me.sprCSP_Sheet1.Cells.Get(0, 5).Locked = True
        Me.sprCSP_Sheet1.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCSP_Sheet1.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_Sheet1.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCSP_Sheet1.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCSP_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprCSP_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprCSP_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCSP_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprCSP_Sheet1.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.sprCSP_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 0).CellType = TextCellType1
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 2
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 0).Locked = True
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Code"
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 2).CellType = TextCellType2
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 2).Locked = True
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Parts Name"
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 3).CellType = TextCellType3
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 3).Locked = True
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Parts Code"
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 4).CellType = TextCellType4
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 4).Locked = True
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Unit"
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType5.Multiline = True
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 5).CellType = TextCellType5
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 5).Locked = True
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "WORK"
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType6.Multiline = True
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 6).CellType = TextCellType6
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "SPARE"
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType7.Multiline = True
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 7).CellType = TextCellType7
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "CSMD"
        Me.sprCSP_Sheet1.ColumnHeader.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCSP_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprCSP_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprCSP_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCSP_Sheet1.Columns.Get(0).CellType = GeneralCellType4
        Me.sprCSP_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprCSP_Sheet1.Columns.Get(0).Label = "Code"
        Me.sprCSP_Sheet1.Columns.Get(0).Locked = False
        Me.sprCSP_Sheet1.Columns.Get(0).Resizable = False
        Me.sprCSP_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_Sheet1.Columns.Get(0).Width = 70.0!
        GeneralCellType5.FormatString = "0000"
        Me.sprCSP_Sheet1.Columns.Get(1).CellType = GeneralCellType5
        Me.sprCSP_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.sprCSP_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprCSP_Sheet1.Columns.Get(1).Resizable = False
        Me.sprCSP_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_Sheet1.Columns.Get(1).Width = 58.0!
        GeneralCellType6.ReadOnly = True
        Me.sprCSP_Sheet1.Columns.Get(2).CellType = GeneralCellType6
        Me.sprCSP_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprCSP_Sheet1.Columns.Get(2).Label = "Parts Name"
        Me.sprCSP_Sheet1.Columns.Get(2).Locked = True
        Me.sprCSP_Sheet1.Columns.Get(2).Resizable = False
        Me.sprCSP_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_Sheet1.Columns.Get(2).Width = 300.0!
        Me.sprCSP_Sheet1.Columns.Get(3).CellType = GeneralCellType7
        Me.sprCSP_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprCSP_Sheet1.Columns.Get(3).Label = "Parts Code"
        Me.sprCSP_Sheet1.Columns.Get(3).Locked = True
        Me.sprCSP_Sheet1.Columns.Get(3).Resizable = False
        Me.sprCSP_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_Sheet1.Columns.Get(3).Width = 180.0!
        Me.sprCSP_Sheet1.Columns.Get(4).CellType = GeneralCellType8
        Me.sprCSP_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprCSP_Sheet1.Columns.Get(4).Label = "Unit"
        Me.sprCSP_Sheet1.Columns.Get(4).Locked = True
        Me.sprCSP_Sheet1.Columns.Get(4).Resizable = False
        Me.sprCSP_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_Sheet1.Columns.Get(4).Width = 56.0!
        GeneralCellType9.FormatString = "0"
        Me.sprCSP_Sheet1.Columns.Get(5).CellType = GeneralCellType9
        Me.sprCSP_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCSP_Sheet1.Columns.Get(5).Label = "WORK"
        Me.sprCSP_Sheet1.Columns.Get(5).Locked = True
        Me.sprCSP_Sheet1.Columns.Get(5).Resizable = False
        Me.sprCSP_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        GeneralCellType10.FormatString = "0"
        Me.sprCSP_Sheet1.Columns.Get(6).CellType = GeneralCellType10
        Me.sprCSP_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.sprCSP_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCSP_Sheet1.Columns.Get(6).Label = "SPARE"
        Me.sprCSP_Sheet1.Columns.Get(6).Resizable = False
        Me.sprCSP_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        GeneralCellType11.FormatString = "0"
        Me.sprCSP_Sheet1.Columns.Get(7).CellType = GeneralCellType11
        Me.sprCSP_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.sprCSP_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCSP_Sheet1.Columns.Get(7).Label = "CSMD"
        Me.sprCSP_Sheet1.Columns.Get(7).Resizable = False
        Me.sprCSP_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_Sheet1.Columns.Get(8).Visible = False
        Me.sprCSP_Sheet1.Columns.Get(8).Width = 5.0!
        Me.sprCSP_Sheet1.FrozenColumnCount = 4
        Me.sprCSP_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprCSP_Sheet1.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprCSP_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprCSP_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCSP_Sheet1.RowHeader.Columns.Get(0).Width = 18.0!
        Me.sprCSP_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprCSP_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprCSP_Sheet1.RowHeader.Rows.Default.Resizable = False
        Me.sprCSP_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCSP_Sheet1.Rows.Default.Resizable = False
        Me.sprCSP_Sheet1.Rows.Get(0).Locked = True
        Me.sprCSP_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.sprCSP_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprCSP_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprCSP_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
        Me.sprCSP_Sheet1.ShowRowSelector = True
        Me.sprCSP_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnMakeParts
        '
        Me.btnMakeParts.Location = New System.Drawing.Point(639, 232)
        Me.btnMakeParts.Name = "btnMakeParts"
        Me.btnMakeParts.Size = New System.Drawing.Size(248, 24)
        Me.btnMakeParts.TabIndex = 2
        Me.btnMakeParts.Text = "Make Parts New Requisition"
        Me.btnMakeParts.UseVisualStyleBackColor = True
        '
        'lblCsmSpareParts
        '
        Me.lblCsmSpareParts.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblCsmSpareParts.Location = New System.Drawing.Point(8, 237)
        Me.lblCsmSpareParts.Name = "lblCsmSpareParts"
        Me.lblCsmSpareParts.Size = New System.Drawing.Size(199, 18)
        Me.lblCsmSpareParts.TabIndex = 118
        Me.lblCsmSpareParts.Text = "Consumed Spare Parts"
        Me.lblCsmSpareParts.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'sprWorkH
        '
        Me.sprWorkH.AccessibleDescription = "sprWorkH, Sheet1, Row 0, Column 0, "
        Me.sprWorkH.AllowUndo = False
        Me.sprWorkH.AllowUserZoom = False
        Me.sprWorkH.AutoClipboard = False
        Me.sprWorkH.BackColor = System.Drawing.Color.Transparent
        Me.sprWorkH.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Always
        Me.sprWorkH.FocusRenderer = DefaultFocusIndicatorRenderer1
        Me.sprWorkH.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprWorkH.HorizontalScrollBar.Name = ""
        Me.sprWorkH.HorizontalScrollBar.Renderer = DefaultScrollBarRenderer3
        Me.sprWorkH.HorizontalScrollBar.TabIndex = 92
        Me.sprWorkH.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprWorkH.Location = New System.Drawing.Point(10, 27)
        Me.sprWorkH.Name = "sprWorkH"
        Me.sprWorkH.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Always
        Me.sprWorkH.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.Rows
        Me.sprWorkH.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprWorkH_Sheet1})
        Me.sprWorkH.Size = New System.Drawing.Size(877, 200)
        Me.sprWorkH.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Classic
        Me.sprWorkH.TabIndex = 1
        Me.sprWorkH.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.sprWorkH.TitleInfo.BackColor = System.Drawing.Color.White
        Me.sprWorkH.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprWorkH.VerticalScrollBar.Name = ""
        Me.sprWorkH.VerticalScrollBar.Renderer = DefaultScrollBarRenderer4
        Me.sprWorkH.VerticalScrollBar.TabIndex = 93
        Me.sprWorkH.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.sprWorkH.SetViewportLeftColumn(0, 0, 4)
        Me.sprWorkH.SetActiveViewport(0, 0, -1)
        '
        'sprWorkH_Sheet1
        '
        Me.sprWorkH_Sheet1.Reset()
        Me.sprWorkH_Sheet1.SheetName = "Sheet1"
        Me.sprWorkH_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprWorkH_Sheet1.ColumnCount = 12
        Me.sprWorkH_Sheet1.RowCount = 1
        Me.sprWorkH_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin1", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, False, False, True, False, True, "HeaderDefault", "ColumnFooterEnhanced", "HeaderDefault", "DataAreaDefault", "HeaderDefault")
        Me.sprWorkH_Sheet1.AlternatingRows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprWorkH_Sheet1.AlternatingRows.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprWorkH_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprWorkH_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprWorkH_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprWorkH_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprWorkH_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprWorkH_Sheet1.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.sprWorkH_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 0).CellType = TextCellType8
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 0).Locked = True
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Work Date"
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 1).CellType = TextCellType9
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 1).Locked = True
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Status"
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType10.Multiline = True
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 2).CellType = TextCellType10
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 2).Locked = True
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "File No"
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType11.Multiline = True
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 3).CellType = TextCellType11
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 3).Locked = True
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Voy. No"
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 4).CellType = TextCellType12
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 4).Locked = True
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "DR"
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType13.Multiline = True
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 5).CellType = TextCellType13
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 5).Locked = True
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 5).TabStop = False
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "PR"
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 5).VisualStyles = FarPoint.Win.VisualStyles.Off
        TextCellType14.Multiline = True
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 6).CellType = TextCellType14
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 6).Locked = True
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 6).TabStop = False
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "CL"
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType15.Multiline = True
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 7).CellType = TextCellType15
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 7).Locked = True
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 7).TabStop = False
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "SC"
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType16.Multiline = True
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 8).CellType = TextCellType16
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 8).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 8).Locked = True
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 8).TabStop = False
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "CC"
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType17.Multiline = True
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 9).CellType = TextCellType17
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 9).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 9).Locked = True
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 9).TabStop = False
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "ATS"
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType18.Multiline = True
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 10).CellType = TextCellType18
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 10).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 10).TabStop = False
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "ATC"
        Me.sprWorkH_Sheet1.ColumnHeader.Cells.Get(0, 10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWorkH_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprWorkH_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprWorkH_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprWorkH_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprWorkH_Sheet1.Columns.Get(0).CellType = GeneralCellType12
        Me.sprWorkH_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprWorkH_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWorkH_Sheet1.Columns.Get(0).Label = "Work Date"
        Me.sprWorkH_Sheet1.Columns.Get(0).Locked = False
        Me.sprWorkH_Sheet1.Columns.Get(0).Resizable = False
        Me.sprWorkH_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWorkH_Sheet1.Columns.Get(0).Width = 80.0!
        Me.sprWorkH_Sheet1.Columns.Get(1).CellType = GeneralCellType13
        Me.sprWorkH_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprWorkH_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWorkH_Sheet1.Columns.Get(1).Label = "Status"
        Me.sprWorkH_Sheet1.Columns.Get(1).Locked = False
        Me.sprWorkH_Sheet1.Columns.Get(1).Resizable = False
        Me.sprWorkH_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWorkH_Sheet1.Columns.Get(1).Width = 78.0!
        Me.sprWorkH_Sheet1.Columns.Get(2).CellType = GeneralCellType14
        Me.sprWorkH_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.sprWorkH_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprWorkH_Sheet1.Columns.Get(2).Label = "File No"
        Me.sprWorkH_Sheet1.Columns.Get(2).Locked = False
        Me.sprWorkH_Sheet1.Columns.Get(2).Resizable = False
        Me.sprWorkH_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWorkH_Sheet1.Columns.Get(2).Width = 252.0!
        Me.sprWorkH_Sheet1.Columns.Get(3).CellType = GeneralCellType15
        Me.sprWorkH_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprWorkH_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprWorkH_Sheet1.Columns.Get(3).Label = "Voy. No"
        Me.sprWorkH_Sheet1.Columns.Get(3).Locked = False
        Me.sprWorkH_Sheet1.Columns.Get(3).Resizable = False
        Me.sprWorkH_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWorkH_Sheet1.Columns.Get(3).Width = 252.0!
        CheckBoxCellType1.TextAlign = FarPoint.Win.ButtonTextAlign.Left
        Me.sprWorkH_Sheet1.Columns.Get(4).CellType = CheckBoxCellType1
        Me.sprWorkH_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprWorkH_Sheet1.Columns.Get(4).ForeColor = System.Drawing.Color.Black
        Me.sprWorkH_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWorkH_Sheet1.Columns.Get(4).Label = "DR"
        Me.sprWorkH_Sheet1.Columns.Get(4).Locked = False
        Me.sprWorkH_Sheet1.Columns.Get(4).Resizable = False
        Me.sprWorkH_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWorkH_Sheet1.Columns.Get(4).VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprWorkH_Sheet1.Columns.Get(4).Width = 24.0!
        CheckBoxCellType2.TextAlign = FarPoint.Win.ButtonTextAlign.Left
        Me.sprWorkH_Sheet1.Columns.Get(5).CellType = CheckBoxCellType2
        Me.sprWorkH_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprWorkH_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWorkH_Sheet1.Columns.Get(5).Label = "PR"
        Me.sprWorkH_Sheet1.Columns.Get(5).Locked = False
        Me.sprWorkH_Sheet1.Columns.Get(5).Resizable = False
        Me.sprWorkH_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWorkH_Sheet1.Columns.Get(5).VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprWorkH_Sheet1.Columns.Get(5).Width = 24.0!
        CheckBoxCellType3.TextAlign = FarPoint.Win.ButtonTextAlign.Left
        Me.sprWorkH_Sheet1.Columns.Get(6).CellType = CheckBoxCellType3
        Me.sprWorkH_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprWorkH_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWorkH_Sheet1.Columns.Get(6).Label = "CL"
        Me.sprWorkH_Sheet1.Columns.Get(6).Locked = False
        Me.sprWorkH_Sheet1.Columns.Get(6).Resizable = False
        Me.sprWorkH_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWorkH_Sheet1.Columns.Get(6).VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprWorkH_Sheet1.Columns.Get(6).Width = 24.0!
        CheckBoxCellType4.TextAlign = FarPoint.Win.ButtonTextAlign.Left
        Me.sprWorkH_Sheet1.Columns.Get(7).CellType = CheckBoxCellType4
        Me.sprWorkH_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprWorkH_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWorkH_Sheet1.Columns.Get(7).Label = "SC"
        Me.sprWorkH_Sheet1.Columns.Get(7).Locked = False
        Me.sprWorkH_Sheet1.Columns.Get(7).Resizable = False
        Me.sprWorkH_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWorkH_Sheet1.Columns.Get(7).VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprWorkH_Sheet1.Columns.Get(7).Width = 24.0!
        CheckBoxCellType5.TextAlign = FarPoint.Win.ButtonTextAlign.Left
        Me.sprWorkH_Sheet1.Columns.Get(8).CellType = CheckBoxCellType5
        Me.sprWorkH_Sheet1.Columns.Get(8).Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprWorkH_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWorkH_Sheet1.Columns.Get(8).Label = "CC"
        Me.sprWorkH_Sheet1.Columns.Get(8).Locked = False
        Me.sprWorkH_Sheet1.Columns.Get(8).Resizable = False
        Me.sprWorkH_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWorkH_Sheet1.Columns.Get(8).VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprWorkH_Sheet1.Columns.Get(8).Width = 24.0!
        CheckBoxCellType6.TextAlign = FarPoint.Win.ButtonTextAlign.Left
        Me.sprWorkH_Sheet1.Columns.Get(9).CellType = CheckBoxCellType6
        Me.sprWorkH_Sheet1.Columns.Get(9).Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprWorkH_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWorkH_Sheet1.Columns.Get(9).Label = "ATS"
        Me.sprWorkH_Sheet1.Columns.Get(9).Locked = False
        Me.sprWorkH_Sheet1.Columns.Get(9).Resizable = False
        Me.sprWorkH_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWorkH_Sheet1.Columns.Get(9).VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprWorkH_Sheet1.Columns.Get(9).Width = 28.0!
        CheckBoxCellType7.TextAlign = FarPoint.Win.ButtonTextAlign.Left
        Me.sprWorkH_Sheet1.Columns.Get(10).CellType = CheckBoxCellType7
        Me.sprWorkH_Sheet1.Columns.Get(10).Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprWorkH_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprWorkH_Sheet1.Columns.Get(10).Label = "ATC"
        Me.sprWorkH_Sheet1.Columns.Get(10).Locked = False
        Me.sprWorkH_Sheet1.Columns.Get(10).Resizable = False
        Me.sprWorkH_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprWorkH_Sheet1.Columns.Get(10).VisualStyles = FarPoint.Win.VisualStyles.[Auto]
        Me.sprWorkH_Sheet1.Columns.Get(10).Width = 28.0!
        Me.sprWorkH_Sheet1.Columns.Get(11).Width = 5.0!
        Me.sprWorkH_Sheet1.FrozenColumnCount = 4
        Me.sprWorkH_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprWorkH_Sheet1.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprWorkH_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprWorkH_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprWorkH_Sheet1.RowHeader.Columns.Get(0).Width = 18.0!
        Me.sprWorkH_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprWorkH_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprWorkH_Sheet1.RowHeader.Rows.Default.Resizable = False
        Me.sprWorkH_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprWorkH_Sheet1.Rows.Default.Resizable = False
        Me.sprWorkH_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.MultiRange
        Me.sprWorkH_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprWorkH_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprWorkH_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
        Me.sprWorkH_Sheet1.ShowRowSelector = True
        Me.sprWorkH_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lblGuide_WH
        '
        Me.lblGuide_WH.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGuide_WH.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGuide_WH.ForeColor = System.Drawing.Color.Navy
        Me.lblGuide_WH.Location = New System.Drawing.Point(112, 6)
        Me.lblGuide_WH.Name = "lblGuide_WH"
        Me.lblGuide_WH.Size = New System.Drawing.Size(780, 18)
        Me.lblGuide_WH.TabIndex = 28
        Me.lblGuide_WH.Text = "DR:Docking Repair  PR:Pending for Repair  CL:All Pending Cleared SC:Ship's Commen" & _
            "t  CC:Company's Comment ATx:Attachment(S:Ship's/C:Company's)"
        Me.lblGuide_WH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWorkH
        '
        Me.lblWorkH.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblWorkH.Location = New System.Drawing.Point(8, 6)
        Me.lblWorkH.Name = "lblWorkH"
        Me.lblWorkH.Size = New System.Drawing.Size(113, 18)
        Me.lblWorkH.TabIndex = 18
        Me.lblWorkH.Text = "Work History"
        Me.lblWorkH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPrev
        '
        Me.btnPrev.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnPrev.Location = New System.Drawing.Point(4, 517)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(96, 28)
        Me.btnPrev.TabIndex = 1
        Me.btnPrev.Text = "<< Previous"
        Me.btnPrev.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnNext.Location = New System.Drawing.Point(106, 517)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(96, 28)
        Me.btnNext.TabIndex = 2
        Me.btnNext.Text = "Next >>"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnModify
        '
        Me.btnModify.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnModify.Location = New System.Drawing.Point(230, 517)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(90, 28)
        Me.btnModify.TabIndex = 3
        Me.btnModify.Text = "Modify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'btnAppend
        '
        Me.btnAppend.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnAppend.Location = New System.Drawing.Point(326, 517)
        Me.btnAppend.Name = "btnAppend"
        Me.btnAppend.Size = New System.Drawing.Size(90, 28)
        Me.btnAppend.TabIndex = 4
        Me.btnAppend.Text = "Append"
        Me.btnAppend.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnDelete.Location = New System.Drawing.Point(422, 517)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(90, 28)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnClose.Location = New System.Drawing.Point(818, 517)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 28)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnPreview.Location = New System.Drawing.Point(723, 517)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(90, 28)
        Me.btnPreview.TabIndex = 9
        Me.btnPreview.Text = "Preview"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnPrint.Location = New System.Drawing.Point(629, 517)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(90, 28)
        Me.btnPrint.TabIndex = 8
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Location = New System.Drawing.Point(422, 517)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 28)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnSave.Location = New System.Drawing.Point(326, 517)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 28)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
        '
        'btnAttach
        '
        Me.btnAttach.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnAttach.Location = New System.Drawing.Point(520, 517)
        Me.btnAttach.Name = "btnAttach"
        Me.btnAttach.Size = New System.Drawing.Size(90, 28)
        Me.btnAttach.TabIndex = 12
        Me.btnAttach.Text = "Attachment"
        Me.btnAttach.UseVisualStyleBackColor = True
        '
        'frmWorkProc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(914, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnAttach)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAppend)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrev)
        Me.Controls.Add(Me.tabWorkProc)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(930, 590)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(930, 590)
        Me.Name = "frmWorkProc"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Work Procedure"
        Me.tabWorkProc.ResumeLayout(False)
        Me.TabPageWP.ResumeLayout(False)
        Me.TabPageWP.PerformLayout()
        Me.grpParts.ResumeLayout(False)
        Me.grpInstruct.ResumeLayout(False)
        Me.pnlWorker.ResumeLayout(False)
        Me.pnlWorker.PerformLayout()
        Me.TabPageSPC.ResumeLayout(False)
        CType(Me.sprCSP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCSP_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprWorkH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprWorkH_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
