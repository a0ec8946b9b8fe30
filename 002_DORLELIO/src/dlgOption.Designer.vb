<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgOption
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgOption))
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.grpFooter = New System.Windows.Forms.GroupBox()
        Me.txtFooterOriginalPlan = New System.Windows.Forms.TextBox()
        Me.grpImpExpType = New System.Windows.Forms.GroupBox()
        Me.grpExp = New System.Windows.Forms.GroupBox()
        Me.rbManual_E = New System.Windows.Forms.RadioButton()
        Me.rbAuto_E = New System.Windows.Forms.RadioButton()
        Me.grpImp = New System.Windows.Forms.GroupBox()
        Me.rbManual_I = New System.Windows.Forms.RadioButton()
        Me.rbAuto_I = New System.Windows.Forms.RadioButton()
        Me.grpLCA = New System.Windows.Forms.GroupBox()
        Me.chkLCA = New System.Windows.Forms.CheckBox()
        Me.chkMODLCA = New System.Windows.Forms.CheckBox()
        Me.btnBrowsLCAF = New System.Windows.Forms.Button()
        Me.txtLCAF = New System.Windows.Forms.TextBox()
        Me.btnBrowsLCAPG = New System.Windows.Forms.Button()
        Me.txtLCAPG = New System.Windows.Forms.TextBox()
        Me.lblLCAF = New System.Windows.Forms.Label()
        Me.lblLCAPG = New System.Windows.Forms.Label()
        Me.grpExport = New System.Windows.Forms.GroupBox()
        Me.lblExport = New System.Windows.Forms.Label()
        Me.txtMaxsize = New System.Windows.Forms.NumericUpDown()
        Me.grpEmail = New System.Windows.Forms.GroupBox()
        Me.rbtnMailType2 = New System.Windows.Forms.RadioButton()
        Me.rbtnMailType1 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.numtxtUID = New System.Windows.Forms.NumericUpDown()
        Me.btnEM = New System.Windows.Forms.Button()
        Me.chkEM = New System.Windows.Forms.CheckBox()
        Me.grpCategory = New System.Windows.Forms.GroupBox()
        Me.optCat3 = New System.Windows.Forms.RadioButton()
        Me.optCat2 = New System.Windows.Forms.RadioButton()
        Me.optCat1 = New System.Windows.Forms.RadioButton()
        Me.grpRepIntV = New System.Windows.Forms.GroupBox()
        Me.optRI2 = New System.Windows.Forms.RadioButton()
        Me.optRI1 = New System.Windows.Forms.RadioButton()
        Me.grpDF = New System.Windows.Forms.GroupBox()
        Me.optDF3 = New System.Windows.Forms.RadioButton()
        Me.optDF2 = New System.Windows.Forms.RadioButton()
        Me.optDF1 = New System.Windows.Forms.RadioButton()
        Me.grpLTP = New System.Windows.Forms.GroupBox()
        Me.numtxtLTP = New System.Windows.Forms.NumericUpDown()
        Me.grpSTPI = New System.Windows.Forms.GroupBox()
        Me.optSTPI4 = New System.Windows.Forms.RadioButton()
        Me.optSTPI3 = New System.Windows.Forms.RadioButton()
        Me.optSTPI2 = New System.Windows.Forms.RadioButton()
        Me.optSTPI1 = New System.Windows.Forms.RadioButton()
        Me.grpSTPT = New System.Windows.Forms.GroupBox()
        Me.optSTPT2 = New System.Windows.Forms.RadioButton()
        Me.optSTPT1 = New System.Windows.Forms.RadioButton()
        Me.grpGV = New System.Windows.Forms.GroupBox()
        Me.optGV2 = New System.Windows.Forms.RadioButton()
        Me.optGV1 = New System.Windows.Forms.RadioButton()
        Me.FolderBrowserDlg = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtFooterTroubleReport = New System.Windows.Forms.TextBox()
        Me.lblFooterOriginalPlan = New System.Windows.Forms.Label()
        Me.lblFooterTroubleReport = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.grpFooter.SuspendLayout()
        Me.grpImpExpType.SuspendLayout()
        Me.grpExp.SuspendLayout()
        Me.grpImp.SuspendLayout()
        Me.grpLCA.SuspendLayout()
        Me.grpExport.SuspendLayout()
        CType(Me.txtMaxsize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEmail.SuspendLayout()
        CType(Me.numtxtUID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCategory.SuspendLayout()
        Me.grpRepIntV.SuspendLayout()
        Me.grpDF.SuspendLayout()
        Me.grpLTP.SuspendLayout()
        CType(Me.numtxtLTP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSTPI.SuspendLayout()
        Me.grpSTPT.SuspendLayout()
        Me.grpGV.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.grpFooter)
        Me.Panel2.Controls.Add(Me.grpImpExpType)
        Me.Panel2.Controls.Add(Me.grpLCA)
        Me.Panel2.Controls.Add(Me.grpExport)
        Me.Panel2.Controls.Add(Me.grpEmail)
        Me.Panel2.Controls.Add(Me.grpCategory)
        Me.Panel2.Controls.Add(Me.grpRepIntV)
        Me.Panel2.Controls.Add(Me.grpDF)
        Me.Panel2.Controls.Add(Me.grpLTP)
        Me.Panel2.Controls.Add(Me.grpSTPI)
        Me.Panel2.Controls.Add(Me.grpSTPT)
        Me.Panel2.Controls.Add(Me.grpGV)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(0, 8, 0, 0)
        Me.Panel2.Size = New System.Drawing.Size(801, 944)
        Me.Panel2.TabIndex = 3
        '
        'grpFooter
        '
        Me.grpFooter.Controls.Add(Me.lblFooterTroubleReport)
        Me.grpFooter.Controls.Add(Me.lblFooterOriginalPlan)
        Me.grpFooter.Controls.Add(Me.txtFooterTroubleReport)
        Me.grpFooter.Controls.Add(Me.txtFooterOriginalPlan)
        Me.grpFooter.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpFooter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFooter.ForeColor = System.Drawing.Color.Navy
        Me.grpFooter.Location = New System.Drawing.Point(0, 841)
        Me.grpFooter.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpFooter.Name = "grpFooter"
        Me.grpFooter.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpFooter.Size = New System.Drawing.Size(801, 97)
        Me.grpFooter.TabIndex = 17
        Me.grpFooter.TabStop = False
        Me.grpFooter.Text = "Footer Title"
        '
        'txtFooterOriginalPlan
        '
        Me.txtFooterOriginalPlan.Location = New System.Drawing.Point(246, 20)
        Me.txtFooterOriginalPlan.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtFooterOriginalPlan.MaxLength = 50
        Me.txtFooterOriginalPlan.Name = "txtFooterOriginalPlan"
        Me.txtFooterOriginalPlan.Size = New System.Drawing.Size(523, 28)
        Me.txtFooterOriginalPlan.TabIndex = 0
        '
        'grpImpExpType
        '
        Me.grpImpExpType.Controls.Add(Me.grpExp)
        Me.grpImpExpType.Controls.Add(Me.grpImp)
        Me.grpImpExpType.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpImpExpType.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpImpExpType.ForeColor = System.Drawing.Color.Navy
        Me.grpImpExpType.Location = New System.Drawing.Point(0, 757)
        Me.grpImpExpType.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpImpExpType.Name = "grpImpExpType"
        Me.grpImpExpType.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpImpExpType.Size = New System.Drawing.Size(801, 84)
        Me.grpImpExpType.TabIndex = 15
        Me.grpImpExpType.TabStop = False
        Me.grpImpExpType.Text = "Import/Export Type"
        '
        'grpExp
        '
        Me.grpExp.Controls.Add(Me.rbManual_E)
        Me.grpExp.Controls.Add(Me.rbAuto_E)
        Me.grpExp.Location = New System.Drawing.Point(489, 20)
        Me.grpExp.Name = "grpExp"
        Me.grpExp.Size = New System.Drawing.Size(285, 54)
        Me.grpExp.TabIndex = 12
        Me.grpExp.TabStop = False
        Me.grpExp.Text = "export"
        '
        'rbManual_E
        '
        Me.rbManual_E.AutoSize = True
        Me.rbManual_E.ForeColor = System.Drawing.Color.Black
        Me.rbManual_E.Location = New System.Drawing.Point(168, 20)
        Me.rbManual_E.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbManual_E.Name = "rbManual_E"
        Me.rbManual_E.Size = New System.Drawing.Size(97, 25)
        Me.rbManual_E.TabIndex = 3
        Me.rbManual_E.TabStop = True
        Me.rbManual_E.Text = "Manual"
        Me.rbManual_E.UseVisualStyleBackColor = False
        '
        'rbAuto_E
        '
        Me.rbAuto_E.AutoSize = True
        Me.rbAuto_E.ForeColor = System.Drawing.Color.Black
        Me.rbAuto_E.Location = New System.Drawing.Point(74, 20)
        Me.rbAuto_E.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbAuto_E.Name = "rbAuto_E"
        Me.rbAuto_E.Size = New System.Drawing.Size(76, 25)
        Me.rbAuto_E.TabIndex = 2
        Me.rbAuto_E.TabStop = True
        Me.rbAuto_E.Text = "Auto"
        Me.rbAuto_E.UseVisualStyleBackColor = True
        '
        'grpImp
        '
        Me.grpImp.Controls.Add(Me.rbManual_I)
        Me.grpImp.Controls.Add(Me.rbAuto_I)
        Me.grpImp.Location = New System.Drawing.Point(200, 20)
        Me.grpImp.Name = "grpImp"
        Me.grpImp.Size = New System.Drawing.Size(285, 54)
        Me.grpImp.TabIndex = 11
        Me.grpImp.TabStop = False
        Me.grpImp.Text = "import"
        '
        'rbManual_I
        '
        Me.rbManual_I.AutoSize = True
        Me.rbManual_I.ForeColor = System.Drawing.Color.Black
        Me.rbManual_I.Location = New System.Drawing.Point(168, 20)
        Me.rbManual_I.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbManual_I.Name = "rbManual_I"
        Me.rbManual_I.Size = New System.Drawing.Size(97, 25)
        Me.rbManual_I.TabIndex = 3
        Me.rbManual_I.TabStop = True
        Me.rbManual_I.Text = "Manual"
        Me.rbManual_I.UseVisualStyleBackColor = False
        '
        'rbAuto_I
        '
        Me.rbAuto_I.AutoSize = True
        Me.rbAuto_I.ForeColor = System.Drawing.Color.Black
        Me.rbAuto_I.Location = New System.Drawing.Point(74, 20)
        Me.rbAuto_I.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbAuto_I.Name = "rbAuto_I"
        Me.rbAuto_I.Size = New System.Drawing.Size(76, 25)
        Me.rbAuto_I.TabIndex = 2
        Me.rbAuto_I.TabStop = True
        Me.rbAuto_I.Text = "Auto"
        Me.rbAuto_I.UseVisualStyleBackColor = True
        '
        'grpLCA
        '
        Me.grpLCA.Controls.Add(Me.chkLCA)
        Me.grpLCA.Controls.Add(Me.chkMODLCA)
        Me.grpLCA.Controls.Add(Me.btnBrowsLCAF)
        Me.grpLCA.Controls.Add(Me.txtLCAF)
        Me.grpLCA.Controls.Add(Me.btnBrowsLCAPG)
        Me.grpLCA.Controls.Add(Me.txtLCAPG)
        Me.grpLCA.Controls.Add(Me.lblLCAF)
        Me.grpLCA.Controls.Add(Me.lblLCAPG)
        Me.grpLCA.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpLCA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpLCA.ForeColor = System.Drawing.Color.Navy
        Me.grpLCA.Location = New System.Drawing.Point(0, 562)
        Me.grpLCA.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpLCA.Name = "grpLCA"
        Me.grpLCA.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpLCA.Size = New System.Drawing.Size(801, 195)
        Me.grpLCA.TabIndex = 13
        Me.grpLCA.TabStop = False
        Me.grpLCA.Text = "LC-A"
        '
        'chkLCA
        '
        Me.chkLCA.AutoSize = True
        Me.chkLCA.ForeColor = System.Drawing.Color.Black
        Me.chkLCA.Location = New System.Drawing.Point(40, 28)
        Me.chkLCA.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkLCA.Name = "chkLCA"
        Me.chkLCA.Size = New System.Drawing.Size(193, 25)
        Me.chkLCA.TabIndex = 12
        Me.chkLCA.Text = "Use This Function"
        Me.chkLCA.UseVisualStyleBackColor = True
        '
        'chkMODLCA
        '
        Me.chkMODLCA.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkMODLCA.FlatAppearance.BorderColor = System.Drawing.SystemColors.ButtonShadow
        Me.chkMODLCA.FlatAppearance.BorderSize = 2
        Me.chkMODLCA.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chkMODLCA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkMODLCA.ForeColor = System.Drawing.Color.Black
        Me.chkMODLCA.Location = New System.Drawing.Point(36, 68)
        Me.chkMODLCA.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkMODLCA.Name = "chkMODLCA"
        Me.chkMODLCA.Size = New System.Drawing.Size(90, 39)
        Me.chkMODLCA.TabIndex = 11
        Me.chkMODLCA.Text = "Modify"
        Me.chkMODLCA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkMODLCA.UseVisualStyleBackColor = True
        '
        'btnBrowsLCAF
        '
        Me.btnBrowsLCAF.BackColor = System.Drawing.Color.Transparent
        Me.btnBrowsLCAF.Enabled = False
        Me.btnBrowsLCAF.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowsLCAF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBrowsLCAF.Image = CType(resources.GetObject("btnBrowsLCAF.Image"), System.Drawing.Image)
        Me.btnBrowsLCAF.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBrowsLCAF.Location = New System.Drawing.Point(686, 153)
        Me.btnBrowsLCAF.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnBrowsLCAF.Name = "btnBrowsLCAF"
        Me.btnBrowsLCAF.Size = New System.Drawing.Size(106, 33)
        Me.btnBrowsLCAF.TabIndex = 10
        Me.btnBrowsLCAF.Text = "Browse"
        Me.btnBrowsLCAF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBrowsLCAF.UseVisualStyleBackColor = False
        '
        'txtLCAF
        '
        Me.txtLCAF.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtLCAF.Location = New System.Drawing.Point(158, 153)
        Me.txtLCAF.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtLCAF.MaxLength = 512
        Me.txtLCAF.Name = "txtLCAF"
        Me.txtLCAF.ReadOnly = True
        Me.txtLCAF.Size = New System.Drawing.Size(523, 28)
        Me.txtLCAF.TabIndex = 9
        Me.txtLCAF.WordWrap = False
        '
        'btnBrowsLCAPG
        '
        Me.btnBrowsLCAPG.BackColor = System.Drawing.Color.Transparent
        Me.btnBrowsLCAPG.Enabled = False
        Me.btnBrowsLCAPG.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowsLCAPG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBrowsLCAPG.Image = CType(resources.GetObject("btnBrowsLCAPG.Image"), System.Drawing.Image)
        Me.btnBrowsLCAPG.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBrowsLCAPG.Location = New System.Drawing.Point(684, 86)
        Me.btnBrowsLCAPG.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnBrowsLCAPG.Name = "btnBrowsLCAPG"
        Me.btnBrowsLCAPG.Size = New System.Drawing.Size(106, 33)
        Me.btnBrowsLCAPG.TabIndex = 8
        Me.btnBrowsLCAPG.Text = "Browse"
        Me.btnBrowsLCAPG.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBrowsLCAPG.UseVisualStyleBackColor = False
        '
        'txtLCAPG
        '
        Me.txtLCAPG.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtLCAPG.Location = New System.Drawing.Point(156, 86)
        Me.txtLCAPG.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtLCAPG.MaxLength = 512
        Me.txtLCAPG.Name = "txtLCAPG"
        Me.txtLCAPG.ReadOnly = True
        Me.txtLCAPG.Size = New System.Drawing.Size(523, 28)
        Me.txtLCAPG.TabIndex = 7
        Me.txtLCAPG.WordWrap = False
        '
        'lblLCAF
        '
        Me.lblLCAF.AutoSize = True
        Me.lblLCAF.ForeColor = System.Drawing.Color.Black
        Me.lblLCAF.Location = New System.Drawing.Point(152, 126)
        Me.lblLCAF.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLCAF.Name = "lblLCAF"
        Me.lblLCAF.Size = New System.Drawing.Size(204, 21)
        Me.lblLCAF.TabIndex = 5
        Me.lblLCAF.Text = "Folder for cooperation"
        '
        'lblLCAPG
        '
        Me.lblLCAPG.AutoSize = True
        Me.lblLCAPG.ForeColor = System.Drawing.Color.Black
        Me.lblLCAPG.Location = New System.Drawing.Point(152, 60)
        Me.lblLCAPG.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLCAPG.Name = "lblLCAPG"
        Me.lblLCAPG.Size = New System.Drawing.Size(267, 21)
        Me.lblLCAPG.TabIndex = 4
        Me.lblLCAPG.Text = "Location of the main program"
        '
        'grpExport
        '
        Me.grpExport.Controls.Add(Me.lblExport)
        Me.grpExport.Controls.Add(Me.txtMaxsize)
        Me.grpExport.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpExport.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpExport.ForeColor = System.Drawing.Color.Navy
        Me.grpExport.Location = New System.Drawing.Point(0, 502)
        Me.grpExport.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpExport.Name = "grpExport"
        Me.grpExport.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpExport.Size = New System.Drawing.Size(801, 60)
        Me.grpExport.TabIndex = 12
        Me.grpExport.TabStop = False
        Me.grpExport.Text = "Restriction of Export File Size"
        '
        'lblExport
        '
        Me.lblExport.AutoSize = True
        Me.lblExport.ForeColor = System.Drawing.Color.Black
        Me.lblExport.Location = New System.Drawing.Point(152, 30)
        Me.lblExport.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblExport.Name = "lblExport"
        Me.lblExport.Size = New System.Drawing.Size(219, 21)
        Me.lblExport.TabIndex = 4
        Me.lblExport.Text = "Maximum Size (KBytes)"
        '
        'txtMaxsize
        '
        Me.txtMaxsize.Location = New System.Drawing.Point(400, 21)
        Me.txtMaxsize.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtMaxsize.Maximum = New Decimal(New Integer() {10240, 0, 0, 0})
        Me.txtMaxsize.Name = "txtMaxsize"
        Me.txtMaxsize.Size = New System.Drawing.Size(116, 28)
        Me.txtMaxsize.TabIndex = 3
        Me.txtMaxsize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpEmail
        '
        Me.grpEmail.Controls.Add(Me.rbtnMailType2)
        Me.grpEmail.Controls.Add(Me.rbtnMailType1)
        Me.grpEmail.Controls.Add(Me.Label1)
        Me.grpEmail.Controls.Add(Me.numtxtUID)
        Me.grpEmail.Controls.Add(Me.btnEM)
        Me.grpEmail.Controls.Add(Me.chkEM)
        Me.grpEmail.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpEmail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpEmail.ForeColor = System.Drawing.Color.Navy
        Me.grpEmail.Location = New System.Drawing.Point(0, 410)
        Me.grpEmail.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpEmail.Name = "grpEmail"
        Me.grpEmail.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpEmail.Size = New System.Drawing.Size(801, 92)
        Me.grpEmail.TabIndex = 11
        Me.grpEmail.TabStop = False
        Me.grpEmail.Text = "E-Mail Function"
        '
        'rbtnMailType2
        '
        Me.rbtnMailType2.AutoSize = True
        Me.rbtnMailType2.ForeColor = System.Drawing.Color.Black
        Me.rbtnMailType2.Location = New System.Drawing.Point(268, 56)
        Me.rbtnMailType2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbtnMailType2.Name = "rbtnMailType2"
        Me.rbtnMailType2.Size = New System.Drawing.Size(134, 25)
        Me.rbtnMailType2.TabIndex = 9
        Me.rbtnMailType2.TabStop = True
        Me.rbtnMailType2.Text = "Mail Server"
        Me.rbtnMailType2.UseVisualStyleBackColor = True
        '
        'rbtnMailType1
        '
        Me.rbtnMailType1.AutoSize = True
        Me.rbtnMailType1.ForeColor = System.Drawing.Color.Black
        Me.rbtnMailType1.Location = New System.Drawing.Point(156, 56)
        Me.rbtnMailType1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbtnMailType1.Name = "rbtnMailType1"
        Me.rbtnMailType1.Size = New System.Drawing.Size(103, 25)
        Me.rbtnMailType1.TabIndex = 8
        Me.rbtnMailType1.TabStop = True
        Me.rbtnMailType1.Text = "Outlook"
        Me.rbtnMailType1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(382, 27)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 21)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "User No.:"
        '
        'numtxtUID
        '
        Me.numtxtUID.Location = New System.Drawing.Point(471, 22)
        Me.numtxtUID.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.numtxtUID.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.numtxtUID.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numtxtUID.Name = "numtxtUID"
        Me.numtxtUID.Size = New System.Drawing.Size(81, 28)
        Me.numtxtUID.TabIndex = 4
        Me.numtxtUID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numtxtUID.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnEM
        '
        Me.btnEM.BackColor = System.Drawing.Color.Transparent
        Me.btnEM.Enabled = False
        Me.btnEM.ForeColor = System.Drawing.Color.Black
        Me.btnEM.Location = New System.Drawing.Point(584, 20)
        Me.btnEM.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnEM.Name = "btnEM"
        Me.btnEM.Size = New System.Drawing.Size(162, 38)
        Me.btnEM.TabIndex = 1
        Me.btnEM.Text = "Setting"
        Me.btnEM.UseVisualStyleBackColor = False
        '
        'chkEM
        '
        Me.chkEM.AutoSize = True
        Me.chkEM.ForeColor = System.Drawing.Color.Black
        Me.chkEM.Location = New System.Drawing.Point(154, 26)
        Me.chkEM.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkEM.Name = "chkEM"
        Me.chkEM.Size = New System.Drawing.Size(193, 25)
        Me.chkEM.TabIndex = 0
        Me.chkEM.Text = "Use This Function"
        Me.chkEM.UseVisualStyleBackColor = True
        '
        'grpCategory
        '
        Me.grpCategory.Controls.Add(Me.optCat3)
        Me.grpCategory.Controls.Add(Me.optCat2)
        Me.grpCategory.Controls.Add(Me.optCat1)
        Me.grpCategory.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpCategory.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpCategory.ForeColor = System.Drawing.Color.Navy
        Me.grpCategory.Location = New System.Drawing.Point(0, 353)
        Me.grpCategory.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpCategory.Name = "grpCategory"
        Me.grpCategory.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpCategory.Size = New System.Drawing.Size(801, 57)
        Me.grpCategory.TabIndex = 8
        Me.grpCategory.TabStop = False
        Me.grpCategory.Text = "Category Title"
        '
        'optCat3
        '
        Me.optCat3.AutoSize = True
        Me.optCat3.ForeColor = System.Drawing.Color.Black
        Me.optCat3.Location = New System.Drawing.Point(470, 21)
        Me.optCat3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.optCat3.Name = "optCat3"
        Me.optCat3.Size = New System.Drawing.Size(86, 25)
        Me.optCat3.TabIndex = 2
        Me.optCat3.TabStop = True
        Me.optCat3.Text = "TMSA"
        Me.optCat3.UseVisualStyleBackColor = True
        '
        'optCat2
        '
        Me.optCat2.AutoSize = True
        Me.optCat2.ForeColor = System.Drawing.Color.Black
        Me.optCat2.Location = New System.Drawing.Point(310, 21)
        Me.optCat2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.optCat2.Name = "optCat2"
        Me.optCat2.Size = New System.Drawing.Size(74, 25)
        Me.optCat2.TabIndex = 1
        Me.optCat2.TabStop = True
        Me.optCat2.Text = "SMS"
        Me.optCat2.UseVisualStyleBackColor = False
        '
        'optCat1
        '
        Me.optCat1.AutoSize = True
        Me.optCat1.ForeColor = System.Drawing.Color.Black
        Me.optCat1.Location = New System.Drawing.Point(154, 21)
        Me.optCat1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.optCat1.Name = "optCat1"
        Me.optCat1.Size = New System.Drawing.Size(83, 25)
        Me.optCat1.TabIndex = 0
        Me.optCat1.TabStop = True
        Me.optCat1.Text = "TYPE"
        Me.optCat1.UseVisualStyleBackColor = True
        '
        'grpRepIntV
        '
        Me.grpRepIntV.Controls.Add(Me.optRI2)
        Me.grpRepIntV.Controls.Add(Me.optRI1)
        Me.grpRepIntV.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpRepIntV.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpRepIntV.ForeColor = System.Drawing.Color.Navy
        Me.grpRepIntV.Location = New System.Drawing.Point(0, 296)
        Me.grpRepIntV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpRepIntV.Name = "grpRepIntV"
        Me.grpRepIntV.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpRepIntV.Size = New System.Drawing.Size(801, 57)
        Me.grpRepIntV.TabIndex = 5
        Me.grpRepIntV.TabStop = False
        Me.grpRepIntV.Text = "Report Interval"
        '
        'optRI2
        '
        Me.optRI2.AutoSize = True
        Me.optRI2.ForeColor = System.Drawing.Color.Black
        Me.optRI2.Location = New System.Drawing.Point(310, 27)
        Me.optRI2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.optRI2.Name = "optRI2"
        Me.optRI2.Size = New System.Drawing.Size(149, 25)
        Me.optRI2.TabIndex = 1
        Me.optRI2.TabStop = True
        Me.optRI2.Text = "Weekly Base"
        Me.optRI2.UseVisualStyleBackColor = True
        '
        'optRI1
        '
        Me.optRI1.AutoSize = True
        Me.optRI1.ForeColor = System.Drawing.Color.Black
        Me.optRI1.Location = New System.Drawing.Point(154, 27)
        Me.optRI1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.optRI1.Name = "optRI1"
        Me.optRI1.Size = New System.Drawing.Size(154, 25)
        Me.optRI1.TabIndex = 0
        Me.optRI1.TabStop = True
        Me.optRI1.Text = "Monthly Base"
        Me.optRI1.UseVisualStyleBackColor = True
        '
        'grpDF
        '
        Me.grpDF.Controls.Add(Me.optDF3)
        Me.grpDF.Controls.Add(Me.optDF2)
        Me.grpDF.Controls.Add(Me.optDF1)
        Me.grpDF.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpDF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpDF.ForeColor = System.Drawing.Color.Navy
        Me.grpDF.Location = New System.Drawing.Point(0, 239)
        Me.grpDF.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpDF.Name = "grpDF"
        Me.grpDF.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpDF.Size = New System.Drawing.Size(801, 57)
        Me.grpDF.TabIndex = 4
        Me.grpDF.TabStop = False
        Me.grpDF.Text = "Date Format"
        '
        'optDF3
        '
        Me.optDF3.AutoSize = True
        Me.optDF3.ForeColor = System.Drawing.Color.Black
        Me.optDF3.Location = New System.Drawing.Point(470, 21)
        Me.optDF3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.optDF3.Name = "optDF3"
        Me.optDF3.Size = New System.Drawing.Size(153, 25)
        Me.optDF3.TabIndex = 2
        Me.optDF3.TabStop = True
        Me.optDF3.Text = "YYYY/MM/DD"
        Me.optDF3.UseVisualStyleBackColor = True
        '
        'optDF2
        '
        Me.optDF2.AutoSize = True
        Me.optDF2.ForeColor = System.Drawing.Color.Black
        Me.optDF2.Location = New System.Drawing.Point(310, 21)
        Me.optDF2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.optDF2.Name = "optDF2"
        Me.optDF2.Size = New System.Drawing.Size(153, 25)
        Me.optDF2.TabIndex = 1
        Me.optDF2.TabStop = True
        Me.optDF2.Text = "MM/DD/YYYY"
        Me.optDF2.UseVisualStyleBackColor = True
        '
        'optDF1
        '
        Me.optDF1.AutoSize = True
        Me.optDF1.ForeColor = System.Drawing.Color.Black
        Me.optDF1.Location = New System.Drawing.Point(154, 21)
        Me.optDF1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.optDF1.Name = "optDF1"
        Me.optDF1.Size = New System.Drawing.Size(153, 25)
        Me.optDF1.TabIndex = 0
        Me.optDF1.TabStop = True
        Me.optDF1.Text = "DD/MM/YYYY"
        Me.optDF1.UseVisualStyleBackColor = True
        '
        'grpLTP
        '
        Me.grpLTP.Controls.Add(Me.numtxtLTP)
        Me.grpLTP.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpLTP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpLTP.ForeColor = System.Drawing.Color.Navy
        Me.grpLTP.Location = New System.Drawing.Point(0, 179)
        Me.grpLTP.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpLTP.Name = "grpLTP"
        Me.grpLTP.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpLTP.Size = New System.Drawing.Size(801, 60)
        Me.grpLTP.TabIndex = 14
        Me.grpLTP.TabStop = False
        Me.grpLTP.Text = "Original Plan Annual Starting Month"
        '
        'numtxtLTP
        '
        Me.numtxtLTP.Location = New System.Drawing.Point(344, 21)
        Me.numtxtLTP.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.numtxtLTP.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.numtxtLTP.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numtxtLTP.Name = "numtxtLTP"
        Me.numtxtLTP.Size = New System.Drawing.Size(81, 28)
        Me.numtxtLTP.TabIndex = 5
        Me.numtxtLTP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numtxtLTP.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'grpSTPI
        '
        Me.grpSTPI.Controls.Add(Me.optSTPI4)
        Me.grpSTPI.Controls.Add(Me.optSTPI3)
        Me.grpSTPI.Controls.Add(Me.optSTPI2)
        Me.grpSTPI.Controls.Add(Me.optSTPI1)
        Me.grpSTPI.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpSTPI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpSTPI.ForeColor = System.Drawing.Color.Navy
        Me.grpSTPI.Location = New System.Drawing.Point(0, 122)
        Me.grpSTPI.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpSTPI.Name = "grpSTPI"
        Me.grpSTPI.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpSTPI.Size = New System.Drawing.Size(801, 57)
        Me.grpSTPI.TabIndex = 3
        Me.grpSTPI.TabStop = False
        Me.grpSTPI.Text = "Actual Plan Initial"
        '
        'optSTPI4
        '
        Me.optSTPI4.AutoSize = True
        Me.optSTPI4.ForeColor = System.Drawing.Color.Black
        Me.optSTPI4.Location = New System.Drawing.Point(628, 24)
        Me.optSTPI4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.optSTPI4.Name = "optSTPI4"
        Me.optSTPI4.Size = New System.Drawing.Size(141, 25)
        Me.optSTPI4.TabIndex = 3
        Me.optSTPI4.TabStop = True
        Me.optSTPI4.Text = "Outstanding"
        Me.optSTPI4.UseVisualStyleBackColor = True
        '
        'optSTPI3
        '
        Me.optSTPI3.AutoSize = True
        Me.optSTPI3.ForeColor = System.Drawing.Color.Black
        Me.optSTPI3.Location = New System.Drawing.Point(470, 24)
        Me.optSTPI3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.optSTPI3.Name = "optSTPI3"
        Me.optSTPI3.Size = New System.Drawing.Size(148, 25)
        Me.optSTPI3.TabIndex = 2
        Me.optSTPI3.TabStop = True
        Me.optSTPI3.Text = "Monthly Plan"
        Me.optSTPI3.UseVisualStyleBackColor = True
        '
        'optSTPI2
        '
        Me.optSTPI2.AutoSize = True
        Me.optSTPI2.ForeColor = System.Drawing.Color.Black
        Me.optSTPI2.Location = New System.Drawing.Point(310, 24)
        Me.optSTPI2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.optSTPI2.Name = "optSTPI2"
        Me.optSTPI2.Size = New System.Drawing.Size(118, 25)
        Me.optSTPI2.TabIndex = 1
        Me.optSTPI2.TabStop = True
        Me.optSTPI2.Text = "Over Due"
        Me.optSTPI2.UseVisualStyleBackColor = True
        '
        'optSTPI1
        '
        Me.optSTPI1.AutoSize = True
        Me.optSTPI1.ForeColor = System.Drawing.Color.Black
        Me.optSTPI1.Location = New System.Drawing.Point(154, 24)
        Me.optSTPI1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.optSTPI1.Name = "optSTPI1"
        Me.optSTPI1.Size = New System.Drawing.Size(112, 25)
        Me.optSTPI1.TabIndex = 0
        Me.optSTPI1.TabStop = True
        Me.optSTPI1.Text = "All Items"
        Me.optSTPI1.UseVisualStyleBackColor = True
        '
        'grpSTPT
        '
        Me.grpSTPT.Controls.Add(Me.optSTPT2)
        Me.grpSTPT.Controls.Add(Me.optSTPT1)
        Me.grpSTPT.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpSTPT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpSTPT.ForeColor = System.Drawing.Color.Navy
        Me.grpSTPT.Location = New System.Drawing.Point(0, 65)
        Me.grpSTPT.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpSTPT.Name = "grpSTPT"
        Me.grpSTPT.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpSTPT.Size = New System.Drawing.Size(801, 57)
        Me.grpSTPT.TabIndex = 2
        Me.grpSTPT.TabStop = False
        Me.grpSTPT.Text = "Actual Plan Title"
        '
        'optSTPT2
        '
        Me.optSTPT2.AutoSize = True
        Me.optSTPT2.ForeColor = System.Drawing.Color.Black
        Me.optSTPT2.Location = New System.Drawing.Point(310, 22)
        Me.optSTPT2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.optSTPT2.Name = "optSTPT2"
        Me.optSTPT2.Size = New System.Drawing.Size(148, 25)
        Me.optSTPT2.TabIndex = 1
        Me.optSTPT2.TabStop = True
        Me.optSTPT2.Text = "Monthly Plan"
        Me.optSTPT2.UseVisualStyleBackColor = True
        '
        'optSTPT1
        '
        Me.optSTPT1.AutoSize = True
        Me.optSTPT1.ForeColor = System.Drawing.Color.Black
        Me.optSTPT1.Location = New System.Drawing.Point(154, 22)
        Me.optSTPT1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.optSTPT1.Name = "optSTPT1"
        Me.optSTPT1.Size = New System.Drawing.Size(144, 25)
        Me.optSTPT1.TabIndex = 0
        Me.optSTPT1.TabStop = True
        Me.optSTPT1.Text = "Voyage Plan"
        Me.optSTPT1.UseVisualStyleBackColor = True
        '
        'grpGV
        '
        Me.grpGV.Controls.Add(Me.optGV2)
        Me.grpGV.Controls.Add(Me.optGV1)
        Me.grpGV.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpGV.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.grpGV.ForeColor = System.Drawing.Color.Navy
        Me.grpGV.Location = New System.Drawing.Point(0, 8)
        Me.grpGV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpGV.Name = "grpGV"
        Me.grpGV.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpGV.Size = New System.Drawing.Size(801, 57)
        Me.grpGV.TabIndex = 1
        Me.grpGV.TabStop = False
        Me.grpGV.Text = "Guidance View"
        '
        'optGV2
        '
        Me.optGV2.AutoSize = True
        Me.optGV2.ForeColor = System.Drawing.Color.Black
        Me.optGV2.Location = New System.Drawing.Point(310, 21)
        Me.optGV2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.optGV2.Name = "optGV2"
        Me.optGV2.Size = New System.Drawing.Size(131, 25)
        Me.optGV2.TabIndex = 1
        Me.optGV2.TabStop = True
        Me.optGV2.Text = "Auto Close"
        Me.optGV2.UseVisualStyleBackColor = True
        '
        'optGV1
        '
        Me.optGV1.AutoSize = True
        Me.optGV1.ForeColor = System.Drawing.Color.Black
        Me.optGV1.Location = New System.Drawing.Point(154, 21)
        Me.optGV1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.optGV1.Name = "optGV1"
        Me.optGV1.Size = New System.Drawing.Size(100, 25)
        Me.optGV1.TabIndex = 0
        Me.optGV1.TabStop = True
        Me.optGV1.Text = "Display"
        Me.optGV1.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnClose.Location = New System.Drawing.Point(628, 15)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(147, 36)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 944)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(801, 68)
        Me.Panel1.TabIndex = 2
        '
        'txtFooterTroubleReport
        '
        Me.txtFooterTroubleReport.Location = New System.Drawing.Point(246, 56)
        Me.txtFooterTroubleReport.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFooterTroubleReport.MaxLength = 50
        Me.txtFooterTroubleReport.Name = "txtFooterTroubleReport"
        Me.txtFooterTroubleReport.Size = New System.Drawing.Size(523, 28)
        Me.txtFooterTroubleReport.TabIndex = 1
        '
        'lblFooterOriginalPlan
        '
        Me.lblFooterOriginalPlan.AutoSize = True
        Me.lblFooterOriginalPlan.ForeColor = System.Drawing.Color.Black
        Me.lblFooterOriginalPlan.Location = New System.Drawing.Point(93, 23)
        Me.lblFooterOriginalPlan.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFooterOriginalPlan.Name = "lblFooterOriginalPlan"
        Me.lblFooterOriginalPlan.Size = New System.Drawing.Size(121, 21)
        Me.lblFooterOriginalPlan.TabIndex = 13
        Me.lblFooterOriginalPlan.Text = "Original Plan"
        '
        'lblFooterTroubleReport
        '
        Me.lblFooterTroubleReport.AutoSize = True
        Me.lblFooterTroubleReport.ForeColor = System.Drawing.Color.Black
        Me.lblFooterTroubleReport.Location = New System.Drawing.Point(93, 59)
        Me.lblFooterTroubleReport.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFooterTroubleReport.Name = "lblFooterTroubleReport"
        Me.lblFooterTroubleReport.Size = New System.Drawing.Size(140, 21)
        Me.lblFooterTroubleReport.TabIndex = 14
        Me.lblFooterTroubleReport.Text = "Trouble Report"
        '
        'dlgOption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(801, 1012)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgOption"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Controls"
        Me.Panel2.ResumeLayout(False)
        Me.grpFooter.ResumeLayout(False)
        Me.grpFooter.PerformLayout()
        Me.grpImpExpType.ResumeLayout(False)
        Me.grpExp.ResumeLayout(False)
        Me.grpExp.PerformLayout()
        Me.grpImp.ResumeLayout(False)
        Me.grpImp.PerformLayout()
        Me.grpLCA.ResumeLayout(False)
        Me.grpLCA.PerformLayout()
        Me.grpExport.ResumeLayout(False)
        Me.grpExport.PerformLayout()
        CType(Me.txtMaxsize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpEmail.ResumeLayout(False)
        Me.grpEmail.PerformLayout()
        CType(Me.numtxtUID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCategory.ResumeLayout(False)
        Me.grpCategory.PerformLayout()
        Me.grpRepIntV.ResumeLayout(False)
        Me.grpRepIntV.PerformLayout()
        Me.grpDF.ResumeLayout(False)
        Me.grpDF.PerformLayout()
        Me.grpLTP.ResumeLayout(False)
        CType(Me.numtxtLTP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSTPI.ResumeLayout(False)
        Me.grpSTPI.PerformLayout()
        Me.grpSTPT.ResumeLayout(False)
        Me.grpSTPT.PerformLayout()
        Me.grpGV.ResumeLayout(False)
        Me.grpGV.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents grpEmail As System.Windows.Forms.GroupBox
    Friend WithEvents btnEM As System.Windows.Forms.Button
    Friend WithEvents chkEM As System.Windows.Forms.CheckBox
    Friend WithEvents grpRepIntV As System.Windows.Forms.GroupBox
    Friend WithEvents optRI2 As System.Windows.Forms.RadioButton
    Friend WithEvents optRI1 As System.Windows.Forms.RadioButton
    Friend WithEvents grpDF As System.Windows.Forms.GroupBox
    Friend WithEvents optDF3 As System.Windows.Forms.RadioButton
    Friend WithEvents optDF2 As System.Windows.Forms.RadioButton
    Friend WithEvents optDF1 As System.Windows.Forms.RadioButton
    Friend WithEvents grpSTPI As System.Windows.Forms.GroupBox
    Friend WithEvents optSTPI3 As System.Windows.Forms.RadioButton
    Friend WithEvents optSTPI2 As System.Windows.Forms.RadioButton
    Friend WithEvents optSTPI1 As System.Windows.Forms.RadioButton
    Friend WithEvents grpSTPT As System.Windows.Forms.GroupBox
    Friend WithEvents optSTPT2 As System.Windows.Forms.RadioButton
    Friend WithEvents optSTPT1 As System.Windows.Forms.RadioButton
    Friend WithEvents grpGV As System.Windows.Forms.GroupBox
    Friend WithEvents optGV2 As System.Windows.Forms.RadioButton
    Friend WithEvents optGV1 As System.Windows.Forms.RadioButton
    Friend WithEvents grpCategory As System.Windows.Forms.GroupBox
    Friend WithEvents optCat3 As System.Windows.Forms.RadioButton
    Friend WithEvents optCat2 As System.Windows.Forms.RadioButton
    Friend WithEvents optCat1 As System.Windows.Forms.RadioButton
    Friend WithEvents grpExport As System.Windows.Forms.GroupBox
    Friend WithEvents lblExport As System.Windows.Forms.Label
    Friend WithEvents txtMaxsize As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents numtxtUID As System.Windows.Forms.NumericUpDown
    Friend WithEvents optSTPI4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnMailType2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnMailType1 As System.Windows.Forms.RadioButton
    Friend WithEvents grpLCA As System.Windows.Forms.GroupBox
    Friend WithEvents lblLCAF As System.Windows.Forms.Label
    Friend WithEvents lblLCAPG As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDlg As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnBrowsLCAF As System.Windows.Forms.Button
    Friend WithEvents txtLCAF As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowsLCAPG As System.Windows.Forms.Button
    Friend WithEvents txtLCAPG As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkMODLCA As System.Windows.Forms.CheckBox
    Friend WithEvents chkLCA As System.Windows.Forms.CheckBox
    Friend WithEvents grpLTP As System.Windows.Forms.GroupBox
    Friend WithEvents numtxtLTP As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpImpExpType As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grpExp As System.Windows.Forms.GroupBox
    Friend WithEvents rbManual_E As System.Windows.Forms.RadioButton
    Friend WithEvents rbAuto_E As System.Windows.Forms.RadioButton
    Friend WithEvents grpImp As System.Windows.Forms.GroupBox
    Friend WithEvents rbManual_I As System.Windows.Forms.RadioButton
    Friend WithEvents rbAuto_I As System.Windows.Forms.RadioButton
    Friend WithEvents grpFooter As System.Windows.Forms.GroupBox
    Friend WithEvents txtFooterOriginalPlan As System.Windows.Forms.TextBox
    Friend WithEvents lblFooterTroubleReport As System.Windows.Forms.Label
    Friend WithEvents lblFooterOriginalPlan As System.Windows.Forms.Label
    Friend WithEvents txtFooterTroubleReport As System.Windows.Forms.TextBox
End Class
