Partial Public Class arFleetOSMonthly
    Inherits DataDynamics.ActiveReports.ActiveReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arFleetOSMonthly))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.lblCompany = New DataDynamics.ActiveReports.Label
        Me.lblPrintDate = New DataDynamics.ActiveReports.Label
        Me.lblHeader = New DataDynamics.ActiveReports.Label
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.lblName = New DataDynamics.ActiveReports.Label
        Me.lblNCritical = New DataDynamics.ActiveReports.Label
        Me.lblCritical = New DataDynamics.ActiveReports.Label
        Me.lblDeck = New DataDynamics.ActiveReports.Label
        Me.lblEngine = New DataDynamics.ActiveReports.Label
        Me.lblAve = New DataDynamics.ActiveReports.Label
        Me.lblDeckC = New DataDynamics.ActiveReports.Label
        Me.lblEngineC = New DataDynamics.ActiveReports.Label
        Me.lblAveC = New DataDynamics.ActiveReports.Label
        Me.txtName1 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeck1 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngine1 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVE1 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeckC1 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngineC1 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVEC1 = New DataDynamics.ActiveReports.TextBox
        Me.txtName2 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeck2 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngine2 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVE2 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeckC2 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngineC2 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVEC2 = New DataDynamics.ActiveReports.TextBox
        Me.txtName3 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeck3 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngine3 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVE3 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeckC3 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngineC3 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVEC3 = New DataDynamics.ActiveReports.TextBox
        Me.txtName4 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeck4 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngine4 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVE4 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeckC4 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngineC4 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVEC4 = New DataDynamics.ActiveReports.TextBox
        Me.txtName5 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeck5 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngine5 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVE5 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeckC5 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngineC5 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVEC5 = New DataDynamics.ActiveReports.TextBox
        Me.txtName6 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeck6 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngine6 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVE6 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeckC6 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngineC6 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVEC6 = New DataDynamics.ActiveReports.TextBox
        Me.txtName7 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeck7 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngine7 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVE7 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeckC7 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngineC7 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVEC7 = New DataDynamics.ActiveReports.TextBox
        Me.txtName8 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeck8 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngine8 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVE8 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeckC8 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngineC8 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVEC8 = New DataDynamics.ActiveReports.TextBox
        Me.txtName9 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeck9 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngine9 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVE9 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeckC9 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngineC9 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVEC9 = New DataDynamics.ActiveReports.TextBox
        Me.txtName10 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeck10 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngine10 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVE10 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeckC10 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngineC10 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVEC10 = New DataDynamics.ActiveReports.TextBox
        Me.txtName11 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeck11 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngine11 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVE11 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeckC11 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngineC11 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVEC11 = New DataDynamics.ActiveReports.TextBox
        Me.txtName12 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeck12 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngine12 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVE12 = New DataDynamics.ActiveReports.TextBox
        Me.txtDeckC12 = New DataDynamics.ActiveReports.TextBox
        Me.txtEngineC12 = New DataDynamics.ActiveReports.TextBox
        Me.txtAVEC12 = New DataDynamics.ActiveReports.TextBox
        Me.txtTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtDeckT = New DataDynamics.ActiveReports.TextBox
        Me.txtEngineT = New DataDynamics.ActiveReports.TextBox
        Me.txtAVET = New DataDynamics.ActiveReports.TextBox
        Me.txtDeckCT = New DataDynamics.ActiveReports.TextBox
        Me.txtEngineCT = New DataDynamics.ActiveReports.TextBox
        Me.txtAVECT = New DataDynamics.ActiveReports.TextBox
        Me.Picture1 = New DataDynamics.ActiveReports.Picture
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.lblLorrora = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.lblPAGE = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        CType(Me.lblCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNCritical, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCritical, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEngine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeckC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEngineC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAveC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeck1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngine1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVE1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeckC1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngineC1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVEC1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeck2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngine2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVE2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeckC2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngineC2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVEC2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeck3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngine3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVE3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeckC3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngineC3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVEC3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeck4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngine4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVE4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeckC4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngineC4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVEC4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeck5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngine5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVE5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeckC5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngineC5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVEC5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeck6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngine6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVE6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeckC6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngineC6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVEC6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeck7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngine7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVE7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeckC7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngineC7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVEC7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeck8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngine8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVE8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeckC8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngineC8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVEC8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeck9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngine9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVE9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeckC9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngineC9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVEC9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeck10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngine10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVE10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeckC10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngineC10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVEC10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeck11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngine11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVE11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeckC11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngineC11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVEC11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeck12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngine12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVE12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeckC12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngineC12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVEC12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeckT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngineT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVET, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeckCT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngineCT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVECT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLorrora, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblCompany, Me.lblPrintDate, Me.lblHeader})
        Me.PageHeader.Height = 0.4968012!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblCompany
        '
        Me.lblCompany.Height = 0.1968504!
        Me.lblCompany.HyperLink = Nothing
        Me.lblCompany.Left = 3.675591!
        Me.lblCompany.MultiLine = False
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; wh" & _
            "ite-space: nowrap; ddo-char-set: 0"
        Me.lblCompany.Text = "lblCompany"
        Me.lblCompany.Top = 0.2362205!
        Me.lblCompany.Width = 3.976378!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.1968504!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 5.06378!
        Me.lblPrintDate.MultiLine = False
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; wh" & _
            "ite-space: nowrap; ddo-char-set: 0"
        Me.lblPrintDate.Text = "lblPrintDate"
        Me.lblPrintDate.Top = 0.0!
        Me.lblPrintDate.Width = 2.598425!
        '
        'lblHeader
        '
        Me.lblHeader.Height = 0.2362205!
        Me.lblHeader.HyperLink = Nothing
        Me.lblHeader.Left = 0.0!
        Me.lblHeader.MultiLine = False
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Style = "font-family: Arial; font-size: 14.25pt; font-weight: bold; vertical-align: middle;" & _
            " white-space: nowrap; ddo-char-set: 0"
        Me.lblHeader.Text = "lblHeader"
        Me.lblHeader.Top = 0.0!
        Me.lblHeader.Width = 4.330709!
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblName, Me.lblNCritical, Me.lblCritical, Me.lblDeck, Me.lblEngine, Me.lblAve, Me.lblDeckC, Me.lblEngineC, Me.lblAveC, Me.txtName1, Me.txtDeck1, Me.txtEngine1, Me.txtAVE1, Me.txtDeckC1, Me.txtEngineC1, Me.txtAVEC1, Me.txtName2, Me.txtDeck2, Me.txtEngine2, Me.txtAVE2, Me.txtDeckC2, Me.txtEngineC2, Me.txtAVEC2, Me.txtName3, Me.txtDeck3, Me.txtEngine3, Me.txtAVE3, Me.txtDeckC3, Me.txtEngineC3, Me.txtAVEC3, Me.txtName4, Me.txtDeck4, Me.txtEngine4, Me.txtAVE4, Me.txtDeckC4, Me.txtEngineC4, Me.txtAVEC4, Me.txtName5, Me.txtDeck5, Me.txtEngine5, Me.txtAVE5, Me.txtDeckC5, Me.txtEngineC5, Me.txtAVEC5, Me.txtName6, Me.txtDeck6, Me.txtEngine6, Me.txtAVE6, Me.txtDeckC6, Me.txtEngineC6, Me.txtAVEC6, Me.txtName7, Me.txtDeck7, Me.txtEngine7, Me.txtAVE7, Me.txtDeckC7, Me.txtEngineC7, Me.txtAVEC7, Me.txtName8, Me.txtDeck8, Me.txtEngine8, Me.txtAVE8, Me.txtDeckC8, Me.txtEngineC8, Me.txtAVEC8, Me.txtName9, Me.txtDeck9, Me.txtEngine9, Me.txtAVE9, Me.txtDeckC9, Me.txtEngineC9, Me.txtAVEC9, Me.txtName10, Me.txtDeck10, Me.txtEngine10, Me.txtAVE10, Me.txtDeckC10, Me.txtEngineC10, Me.txtAVEC10, Me.txtName11, Me.txtDeck11, Me.txtEngine11, Me.txtAVE11, Me.txtDeckC11, Me.txtEngineC11, Me.txtAVEC11, Me.txtName12, Me.txtDeck12, Me.txtEngine12, Me.txtAVE12, Me.txtDeckC12, Me.txtEngineC12, Me.txtAVEC12, Me.txtTotal, Me.txtDeckT, Me.txtEngineT, Me.txtAVET, Me.txtDeckCT, Me.txtEngineCT, Me.txtAVECT, Me.Picture1})
        Me.Detail.Height = 5.940782!
        Me.Detail.Name = "Detail"
        '
        'lblName
        '
        Me.lblName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblName.Height = 0.401!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 0.694!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center;" & _
            " vertical-align: middle; ddo-char-set: 0"
        Me.lblName.Text = "Monthly"
        Me.lblName.Top = 0.197!
        Me.lblName.Width = 1.574803!
        '
        'lblNCritical
        '
        Me.lblNCritical.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNCritical.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNCritical.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNCritical.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNCritical.Height = 0.1968504!
        Me.lblNCritical.HyperLink = Nothing
        Me.lblNCritical.Left = 2.268503!
        Me.lblNCritical.Name = "lblNCritical"
        Me.lblNCritical.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center;" & _
            " vertical-align: middle; ddo-char-set: 0"
        Me.lblNCritical.Text = "Non-Critical"
        Me.lblNCritical.Top = 0.1968502!
        Me.lblNCritical.Width = 2.365355!
        '
        'lblCritical
        '
        Me.lblCritical.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCritical.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCritical.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCritical.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCritical.Height = 0.1968504!
        Me.lblCritical.HyperLink = Nothing
        Me.lblCritical.Left = 4.633859!
        Me.lblCritical.Name = "lblCritical"
        Me.lblCritical.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center;" & _
            " vertical-align: middle; ddo-char-set: 0"
        Me.lblCritical.Text = "Critical"
        Me.lblCritical.Top = 0.1968504!
        Me.lblCritical.Width = 2.358268!
        '
        'lblDeck
        '
        Me.lblDeck.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeck.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeck.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeck.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeck.Height = 0.1968504!
        Me.lblDeck.HyperLink = Nothing
        Me.lblDeck.Left = 2.268503!
        Me.lblDeck.Name = "lblDeck"
        Me.lblDeck.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center;" & _
            " vertical-align: middle; ddo-char-set: 0"
        Me.lblDeck.Text = "Deck (N)"
        Me.lblDeck.Top = 0.393701!
        Me.lblDeck.Width = 0.7874016!
        '
        'lblEngine
        '
        Me.lblEngine.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngine.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngine.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngine.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngine.Height = 0.1968504!
        Me.lblEngine.HyperLink = Nothing
        Me.lblEngine.Left = 3.053544!
        Me.lblEngine.Name = "lblEngine"
        Me.lblEngine.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center;" & _
            " vertical-align: middle; ddo-char-set: 0"
        Me.lblEngine.Text = "Engine (N)"
        Me.lblEngine.Top = 0.3937008!
        Me.lblEngine.Width = 0.7874016!
        '
        'lblAve
        '
        Me.lblAve.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAve.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAve.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAve.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAve.Height = 0.1968504!
        Me.lblAve.HyperLink = Nothing
        Me.lblAve.Left = 3.848819!
        Me.lblAve.Name = "lblAve"
        Me.lblAve.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center;" & _
            " vertical-align: middle; ddo-char-set: 0"
        Me.lblAve.Text = "Average (N)"
        Me.lblAve.Top = 0.3937008!
        Me.lblAve.Width = 0.7874016!
        '
        'lblDeckC
        '
        Me.lblDeckC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeckC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeckC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeckC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeckC.Height = 0.1968504!
        Me.lblDeckC.HyperLink = Nothing
        Me.lblDeckC.Left = 4.633859!
        Me.lblDeckC.Name = "lblDeckC"
        Me.lblDeckC.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center;" & _
            " vertical-align: middle; ddo-char-set: 0"
        Me.lblDeckC.Text = "Deck (C)"
        Me.lblDeckC.Top = 0.3937008!
        Me.lblDeckC.Width = 0.7874016!
        '
        'lblEngineC
        '
        Me.lblEngineC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngineC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngineC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngineC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngineC.Height = 0.1968504!
        Me.lblEngineC.HyperLink = Nothing
        Me.lblEngineC.Left = 5.418898!
        Me.lblEngineC.Name = "lblEngineC"
        Me.lblEngineC.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center;" & _
            " vertical-align: middle; ddo-char-set: 0"
        Me.lblEngineC.Text = "Engine (C)"
        Me.lblEngineC.Top = 0.3937008!
        Me.lblEngineC.Width = 0.7874016!
        '
        'lblAveC
        '
        Me.lblAveC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAveC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAveC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAveC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAveC.Height = 0.1968504!
        Me.lblAveC.HyperLink = Nothing
        Me.lblAveC.Left = 6.203938!
        Me.lblAveC.Name = "lblAveC"
        Me.lblAveC.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center;" & _
            " vertical-align: middle; ddo-char-set: 0"
        Me.lblAveC.Text = "Average (C)"
        Me.lblAveC.Top = 0.3937008!
        Me.lblAveC.Width = 0.7874016!
        '
        'txtName1
        '
        Me.txtName1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName1.Height = 0.1968504!
        Me.txtName1.Left = 0.6937009!
        Me.txtName1.MultiLine = False
        Me.txtName1.Name = "txtName1"
        Me.txtName1.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtName1.Text = Nothing
        Me.txtName1.Top = 0.5905512!
        Me.txtName1.Width = 1.574803!
        '
        'txtDeck1
        '
        Me.txtDeck1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck1.Height = 0.1968504!
        Me.txtDeck1.Left = 2.268503!
        Me.txtDeck1.MultiLine = False
        Me.txtDeck1.Name = "txtDeck1"
        Me.txtDeck1.OutputFormat = resources.GetString("txtDeck1.OutputFormat")
        Me.txtDeck1.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeck1.Text = Nothing
        Me.txtDeck1.Top = 0.5905512!
        Me.txtDeck1.Width = 0.7874016!
        '
        'txtEngine1
        '
        Me.txtEngine1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine1.Height = 0.1968504!
        Me.txtEngine1.Left = 3.053544!
        Me.txtEngine1.MultiLine = False
        Me.txtEngine1.Name = "txtEngine1"
        Me.txtEngine1.OutputFormat = resources.GetString("txtEngine1.OutputFormat")
        Me.txtEngine1.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngine1.Text = Nothing
        Me.txtEngine1.Top = 0.590551!
        Me.txtEngine1.Width = 0.7874016!
        '
        'txtAVE1
        '
        Me.txtAVE1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE1.Height = 0.1968504!
        Me.txtAVE1.Left = 3.848817!
        Me.txtAVE1.MultiLine = False
        Me.txtAVE1.Name = "txtAVE1"
        Me.txtAVE1.OutputFormat = resources.GetString("txtAVE1.OutputFormat")
        Me.txtAVE1.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVE1.Text = Nothing
        Me.txtAVE1.Top = 0.590551!
        Me.txtAVE1.Width = 0.7874016!
        '
        'txtDeckC1
        '
        Me.txtDeckC1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC1.Height = 0.1968504!
        Me.txtDeckC1.Left = 4.633859!
        Me.txtDeckC1.MultiLine = False
        Me.txtDeckC1.Name = "txtDeckC1"
        Me.txtDeckC1.OutputFormat = resources.GetString("txtDeckC1.OutputFormat")
        Me.txtDeckC1.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeckC1.Text = Nothing
        Me.txtDeckC1.Top = 0.590551!
        Me.txtDeckC1.Width = 0.7874016!
        '
        'txtEngineC1
        '
        Me.txtEngineC1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC1.Height = 0.1968504!
        Me.txtEngineC1.Left = 5.418898!
        Me.txtEngineC1.MultiLine = False
        Me.txtEngineC1.Name = "txtEngineC1"
        Me.txtEngineC1.OutputFormat = resources.GetString("txtEngineC1.OutputFormat")
        Me.txtEngineC1.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngineC1.Text = Nothing
        Me.txtEngineC1.Top = 0.590551!
        Me.txtEngineC1.Width = 0.7874016!
        '
        'txtAVEC1
        '
        Me.txtAVEC1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC1.Height = 0.1968504!
        Me.txtAVEC1.Left = 6.203938!
        Me.txtAVEC1.MultiLine = False
        Me.txtAVEC1.Name = "txtAVEC1"
        Me.txtAVEC1.OutputFormat = resources.GetString("txtAVEC1.OutputFormat")
        Me.txtAVEC1.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVEC1.Text = Nothing
        Me.txtAVEC1.Top = 0.590551!
        Me.txtAVEC1.Width = 0.7874016!
        '
        'txtName2
        '
        Me.txtName2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName2.Height = 0.1968504!
        Me.txtName2.Left = 0.6937009!
        Me.txtName2.MultiLine = False
        Me.txtName2.Name = "txtName2"
        Me.txtName2.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtName2.Text = Nothing
        Me.txtName2.Top = 0.7874016!
        Me.txtName2.Width = 1.574803!
        '
        'txtDeck2
        '
        Me.txtDeck2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck2.Height = 0.1968504!
        Me.txtDeck2.Left = 2.268503!
        Me.txtDeck2.MultiLine = False
        Me.txtDeck2.Name = "txtDeck2"
        Me.txtDeck2.OutputFormat = resources.GetString("txtDeck2.OutputFormat")
        Me.txtDeck2.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeck2.Text = Nothing
        Me.txtDeck2.Top = 0.7874016!
        Me.txtDeck2.Width = 0.7874016!
        '
        'txtEngine2
        '
        Me.txtEngine2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine2.Height = 0.1968504!
        Me.txtEngine2.Left = 3.053543!
        Me.txtEngine2.MultiLine = False
        Me.txtEngine2.Name = "txtEngine2"
        Me.txtEngine2.OutputFormat = resources.GetString("txtEngine2.OutputFormat")
        Me.txtEngine2.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngine2.Text = Nothing
        Me.txtEngine2.Top = 0.7874014!
        Me.txtEngine2.Width = 0.7874016!
        '
        'txtAVE2
        '
        Me.txtAVE2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE2.Height = 0.1968504!
        Me.txtAVE2.Left = 3.848817!
        Me.txtAVE2.MultiLine = False
        Me.txtAVE2.Name = "txtAVE2"
        Me.txtAVE2.OutputFormat = resources.GetString("txtAVE2.OutputFormat")
        Me.txtAVE2.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVE2.Text = Nothing
        Me.txtAVE2.Top = 0.7874014!
        Me.txtAVE2.Width = 0.7874016!
        '
        'txtDeckC2
        '
        Me.txtDeckC2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC2.Height = 0.1968504!
        Me.txtDeckC2.Left = 4.633859!
        Me.txtDeckC2.MultiLine = False
        Me.txtDeckC2.Name = "txtDeckC2"
        Me.txtDeckC2.OutputFormat = resources.GetString("txtDeckC2.OutputFormat")
        Me.txtDeckC2.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeckC2.Text = Nothing
        Me.txtDeckC2.Top = 0.7874014!
        Me.txtDeckC2.Width = 0.7874016!
        '
        'txtEngineC2
        '
        Me.txtEngineC2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC2.Height = 0.1968504!
        Me.txtEngineC2.Left = 5.418898!
        Me.txtEngineC2.MultiLine = False
        Me.txtEngineC2.Name = "txtEngineC2"
        Me.txtEngineC2.OutputFormat = resources.GetString("txtEngineC2.OutputFormat")
        Me.txtEngineC2.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngineC2.Text = Nothing
        Me.txtEngineC2.Top = 0.7874014!
        Me.txtEngineC2.Width = 0.7874016!
        '
        'txtAVEC2
        '
        Me.txtAVEC2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC2.Height = 0.1968504!
        Me.txtAVEC2.Left = 6.203939!
        Me.txtAVEC2.MultiLine = False
        Me.txtAVEC2.Name = "txtAVEC2"
        Me.txtAVEC2.OutputFormat = resources.GetString("txtAVEC2.OutputFormat")
        Me.txtAVEC2.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVEC2.Text = Nothing
        Me.txtAVEC2.Top = 0.7874014!
        Me.txtAVEC2.Width = 0.7874016!
        '
        'txtName3
        '
        Me.txtName3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName3.Height = 0.1968504!
        Me.txtName3.Left = 0.6937009!
        Me.txtName3.MultiLine = False
        Me.txtName3.Name = "txtName3"
        Me.txtName3.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtName3.Text = Nothing
        Me.txtName3.Top = 0.984252!
        Me.txtName3.Width = 1.574803!
        '
        'txtDeck3
        '
        Me.txtDeck3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck3.Height = 0.1968504!
        Me.txtDeck3.Left = 2.268503!
        Me.txtDeck3.MultiLine = False
        Me.txtDeck3.Name = "txtDeck3"
        Me.txtDeck3.OutputFormat = resources.GetString("txtDeck3.OutputFormat")
        Me.txtDeck3.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeck3.Text = Nothing
        Me.txtDeck3.Top = 0.984252!
        Me.txtDeck3.Width = 0.7874016!
        '
        'txtEngine3
        '
        Me.txtEngine3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine3.Height = 0.1968504!
        Me.txtEngine3.Left = 3.053543!
        Me.txtEngine3.MultiLine = False
        Me.txtEngine3.Name = "txtEngine3"
        Me.txtEngine3.OutputFormat = resources.GetString("txtEngine3.OutputFormat")
        Me.txtEngine3.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngine3.Text = Nothing
        Me.txtEngine3.Top = 0.9842518!
        Me.txtEngine3.Width = 0.7874016!
        '
        'txtAVE3
        '
        Me.txtAVE3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE3.Height = 0.1968504!
        Me.txtAVE3.Left = 3.848817!
        Me.txtAVE3.MultiLine = False
        Me.txtAVE3.Name = "txtAVE3"
        Me.txtAVE3.OutputFormat = resources.GetString("txtAVE3.OutputFormat")
        Me.txtAVE3.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVE3.Text = Nothing
        Me.txtAVE3.Top = 0.9842518!
        Me.txtAVE3.Width = 0.7874016!
        '
        'txtDeckC3
        '
        Me.txtDeckC3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC3.Height = 0.1968504!
        Me.txtDeckC3.Left = 4.633859!
        Me.txtDeckC3.MultiLine = False
        Me.txtDeckC3.Name = "txtDeckC3"
        Me.txtDeckC3.OutputFormat = resources.GetString("txtDeckC3.OutputFormat")
        Me.txtDeckC3.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeckC3.Text = Nothing
        Me.txtDeckC3.Top = 0.9842518!
        Me.txtDeckC3.Width = 0.7874016!
        '
        'txtEngineC3
        '
        Me.txtEngineC3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC3.Height = 0.1968504!
        Me.txtEngineC3.Left = 5.418898!
        Me.txtEngineC3.MultiLine = False
        Me.txtEngineC3.Name = "txtEngineC3"
        Me.txtEngineC3.OutputFormat = resources.GetString("txtEngineC3.OutputFormat")
        Me.txtEngineC3.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngineC3.Text = Nothing
        Me.txtEngineC3.Top = 0.9842518!
        Me.txtEngineC3.Width = 0.7874016!
        '
        'txtAVEC3
        '
        Me.txtAVEC3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC3.Height = 0.1968504!
        Me.txtAVEC3.Left = 6.203939!
        Me.txtAVEC3.MultiLine = False
        Me.txtAVEC3.Name = "txtAVEC3"
        Me.txtAVEC3.OutputFormat = resources.GetString("txtAVEC3.OutputFormat")
        Me.txtAVEC3.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVEC3.Text = Nothing
        Me.txtAVEC3.Top = 0.9842518!
        Me.txtAVEC3.Width = 0.7874016!
        '
        'txtName4
        '
        Me.txtName4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName4.Height = 0.1968504!
        Me.txtName4.Left = 0.6937009!
        Me.txtName4.MultiLine = False
        Me.txtName4.Name = "txtName4"
        Me.txtName4.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtName4.Text = Nothing
        Me.txtName4.Top = 1.181102!
        Me.txtName4.Width = 1.574803!
        '
        'txtDeck4
        '
        Me.txtDeck4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck4.Height = 0.1968504!
        Me.txtDeck4.Left = 2.268503!
        Me.txtDeck4.MultiLine = False
        Me.txtDeck4.Name = "txtDeck4"
        Me.txtDeck4.OutputFormat = resources.GetString("txtDeck4.OutputFormat")
        Me.txtDeck4.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeck4.Text = Nothing
        Me.txtDeck4.Top = 1.181102!
        Me.txtDeck4.Width = 0.7874016!
        '
        'txtEngine4
        '
        Me.txtEngine4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine4.Height = 0.1968504!
        Me.txtEngine4.Left = 3.053543!
        Me.txtEngine4.MultiLine = False
        Me.txtEngine4.Name = "txtEngine4"
        Me.txtEngine4.OutputFormat = resources.GetString("txtEngine4.OutputFormat")
        Me.txtEngine4.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngine4.Text = Nothing
        Me.txtEngine4.Top = 1.181102!
        Me.txtEngine4.Width = 0.7874016!
        '
        'txtAVE4
        '
        Me.txtAVE4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE4.Height = 0.1968504!
        Me.txtAVE4.Left = 3.848817!
        Me.txtAVE4.MultiLine = False
        Me.txtAVE4.Name = "txtAVE4"
        Me.txtAVE4.OutputFormat = resources.GetString("txtAVE4.OutputFormat")
        Me.txtAVE4.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVE4.Text = Nothing
        Me.txtAVE4.Top = 1.181102!
        Me.txtAVE4.Width = 0.7874016!
        '
        'txtDeckC4
        '
        Me.txtDeckC4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC4.Height = 0.1968504!
        Me.txtDeckC4.Left = 4.633859!
        Me.txtDeckC4.MultiLine = False
        Me.txtDeckC4.Name = "txtDeckC4"
        Me.txtDeckC4.OutputFormat = resources.GetString("txtDeckC4.OutputFormat")
        Me.txtDeckC4.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeckC4.Text = Nothing
        Me.txtDeckC4.Top = 1.181102!
        Me.txtDeckC4.Width = 0.7874016!
        '
        'txtEngineC4
        '
        Me.txtEngineC4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC4.Height = 0.1968504!
        Me.txtEngineC4.Left = 5.418898!
        Me.txtEngineC4.MultiLine = False
        Me.txtEngineC4.Name = "txtEngineC4"
        Me.txtEngineC4.OutputFormat = resources.GetString("txtEngineC4.OutputFormat")
        Me.txtEngineC4.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngineC4.Text = Nothing
        Me.txtEngineC4.Top = 1.181102!
        Me.txtEngineC4.Width = 0.7874016!
        '
        'txtAVEC4
        '
        Me.txtAVEC4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC4.Height = 0.1968504!
        Me.txtAVEC4.Left = 6.203939!
        Me.txtAVEC4.MultiLine = False
        Me.txtAVEC4.Name = "txtAVEC4"
        Me.txtAVEC4.OutputFormat = resources.GetString("txtAVEC4.OutputFormat")
        Me.txtAVEC4.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVEC4.Text = Nothing
        Me.txtAVEC4.Top = 1.181102!
        Me.txtAVEC4.Width = 0.7874016!
        '
        'txtName5
        '
        Me.txtName5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName5.Height = 0.1968504!
        Me.txtName5.Left = 0.6937009!
        Me.txtName5.MultiLine = False
        Me.txtName5.Name = "txtName5"
        Me.txtName5.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtName5.Text = Nothing
        Me.txtName5.Top = 1.377953!
        Me.txtName5.Width = 1.574803!
        '
        'txtDeck5
        '
        Me.txtDeck5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck5.Height = 0.1968504!
        Me.txtDeck5.Left = 2.268503!
        Me.txtDeck5.MultiLine = False
        Me.txtDeck5.Name = "txtDeck5"
        Me.txtDeck5.OutputFormat = resources.GetString("txtDeck5.OutputFormat")
        Me.txtDeck5.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeck5.Text = Nothing
        Me.txtDeck5.Top = 1.377953!
        Me.txtDeck5.Width = 0.7874016!
        '
        'txtEngine5
        '
        Me.txtEngine5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine5.Height = 0.1968504!
        Me.txtEngine5.Left = 3.053543!
        Me.txtEngine5.MultiLine = False
        Me.txtEngine5.Name = "txtEngine5"
        Me.txtEngine5.OutputFormat = resources.GetString("txtEngine5.OutputFormat")
        Me.txtEngine5.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngine5.Text = Nothing
        Me.txtEngine5.Top = 1.377953!
        Me.txtEngine5.Width = 0.7874016!
        '
        'txtAVE5
        '
        Me.txtAVE5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE5.Height = 0.1968504!
        Me.txtAVE5.Left = 3.848817!
        Me.txtAVE5.MultiLine = False
        Me.txtAVE5.Name = "txtAVE5"
        Me.txtAVE5.OutputFormat = resources.GetString("txtAVE5.OutputFormat")
        Me.txtAVE5.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVE5.Text = Nothing
        Me.txtAVE5.Top = 1.377953!
        Me.txtAVE5.Width = 0.7874016!
        '
        'txtDeckC5
        '
        Me.txtDeckC5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC5.Height = 0.1968504!
        Me.txtDeckC5.Left = 4.633859!
        Me.txtDeckC5.MultiLine = False
        Me.txtDeckC5.Name = "txtDeckC5"
        Me.txtDeckC5.OutputFormat = resources.GetString("txtDeckC5.OutputFormat")
        Me.txtDeckC5.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeckC5.Text = Nothing
        Me.txtDeckC5.Top = 1.377953!
        Me.txtDeckC5.Width = 0.7874016!
        '
        'txtEngineC5
        '
        Me.txtEngineC5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC5.Height = 0.1968504!
        Me.txtEngineC5.Left = 5.418898!
        Me.txtEngineC5.MultiLine = False
        Me.txtEngineC5.Name = "txtEngineC5"
        Me.txtEngineC5.OutputFormat = resources.GetString("txtEngineC5.OutputFormat")
        Me.txtEngineC5.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngineC5.Text = Nothing
        Me.txtEngineC5.Top = 1.377953!
        Me.txtEngineC5.Width = 0.7874016!
        '
        'txtAVEC5
        '
        Me.txtAVEC5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC5.Height = 0.1968504!
        Me.txtAVEC5.Left = 6.203939!
        Me.txtAVEC5.MultiLine = False
        Me.txtAVEC5.Name = "txtAVEC5"
        Me.txtAVEC5.OutputFormat = resources.GetString("txtAVEC5.OutputFormat")
        Me.txtAVEC5.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVEC5.Text = Nothing
        Me.txtAVEC5.Top = 1.377953!
        Me.txtAVEC5.Width = 0.7874016!
        '
        'txtName6
        '
        Me.txtName6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName6.Height = 0.1968504!
        Me.txtName6.Left = 0.6937009!
        Me.txtName6.MultiLine = False
        Me.txtName6.Name = "txtName6"
        Me.txtName6.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtName6.Text = Nothing
        Me.txtName6.Top = 1.574803!
        Me.txtName6.Width = 1.574803!
        '
        'txtDeck6
        '
        Me.txtDeck6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck6.Height = 0.1968504!
        Me.txtDeck6.Left = 2.268503!
        Me.txtDeck6.MultiLine = False
        Me.txtDeck6.Name = "txtDeck6"
        Me.txtDeck6.OutputFormat = resources.GetString("txtDeck6.OutputFormat")
        Me.txtDeck6.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeck6.Text = Nothing
        Me.txtDeck6.Top = 1.574803!
        Me.txtDeck6.Width = 0.7874016!
        '
        'txtEngine6
        '
        Me.txtEngine6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine6.Height = 0.1968504!
        Me.txtEngine6.Left = 3.053543!
        Me.txtEngine6.MultiLine = False
        Me.txtEngine6.Name = "txtEngine6"
        Me.txtEngine6.OutputFormat = resources.GetString("txtEngine6.OutputFormat")
        Me.txtEngine6.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngine6.Text = Nothing
        Me.txtEngine6.Top = 1.574803!
        Me.txtEngine6.Width = 0.7874016!
        '
        'txtAVE6
        '
        Me.txtAVE6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE6.Height = 0.1968504!
        Me.txtAVE6.Left = 3.848817!
        Me.txtAVE6.MultiLine = False
        Me.txtAVE6.Name = "txtAVE6"
        Me.txtAVE6.OutputFormat = resources.GetString("txtAVE6.OutputFormat")
        Me.txtAVE6.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVE6.Text = Nothing
        Me.txtAVE6.Top = 1.574803!
        Me.txtAVE6.Width = 0.7874016!
        '
        'txtDeckC6
        '
        Me.txtDeckC6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC6.Height = 0.1968504!
        Me.txtDeckC6.Left = 4.633859!
        Me.txtDeckC6.MultiLine = False
        Me.txtDeckC6.Name = "txtDeckC6"
        Me.txtDeckC6.OutputFormat = resources.GetString("txtDeckC6.OutputFormat")
        Me.txtDeckC6.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeckC6.Text = Nothing
        Me.txtDeckC6.Top = 1.574803!
        Me.txtDeckC6.Width = 0.7874016!
        '
        'txtEngineC6
        '
        Me.txtEngineC6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC6.Height = 0.1968504!
        Me.txtEngineC6.Left = 5.418898!
        Me.txtEngineC6.MultiLine = False
        Me.txtEngineC6.Name = "txtEngineC6"
        Me.txtEngineC6.OutputFormat = resources.GetString("txtEngineC6.OutputFormat")
        Me.txtEngineC6.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngineC6.Text = Nothing
        Me.txtEngineC6.Top = 1.574803!
        Me.txtEngineC6.Width = 0.7874016!
        '
        'txtAVEC6
        '
        Me.txtAVEC6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC6.Height = 0.1968504!
        Me.txtAVEC6.Left = 6.203939!
        Me.txtAVEC6.MultiLine = False
        Me.txtAVEC6.Name = "txtAVEC6"
        Me.txtAVEC6.OutputFormat = resources.GetString("txtAVEC6.OutputFormat")
        Me.txtAVEC6.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVEC6.Text = Nothing
        Me.txtAVEC6.Top = 1.574803!
        Me.txtAVEC6.Width = 0.7874016!
        '
        'txtName7
        '
        Me.txtName7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName7.Height = 0.1968504!
        Me.txtName7.Left = 0.6937009!
        Me.txtName7.MultiLine = False
        Me.txtName7.Name = "txtName7"
        Me.txtName7.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtName7.Text = Nothing
        Me.txtName7.Top = 1.771654!
        Me.txtName7.Width = 1.574803!
        '
        'txtDeck7
        '
        Me.txtDeck7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck7.Height = 0.1968504!
        Me.txtDeck7.Left = 2.268503!
        Me.txtDeck7.MultiLine = False
        Me.txtDeck7.Name = "txtDeck7"
        Me.txtDeck7.OutputFormat = resources.GetString("txtDeck7.OutputFormat")
        Me.txtDeck7.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeck7.Text = Nothing
        Me.txtDeck7.Top = 1.771654!
        Me.txtDeck7.Width = 0.7874016!
        '
        'txtEngine7
        '
        Me.txtEngine7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine7.Height = 0.1968504!
        Me.txtEngine7.Left = 3.053543!
        Me.txtEngine7.MultiLine = False
        Me.txtEngine7.Name = "txtEngine7"
        Me.txtEngine7.OutputFormat = resources.GetString("txtEngine7.OutputFormat")
        Me.txtEngine7.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngine7.Text = Nothing
        Me.txtEngine7.Top = 1.771654!
        Me.txtEngine7.Width = 0.7874016!
        '
        'txtAVE7
        '
        Me.txtAVE7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE7.Height = 0.1968504!
        Me.txtAVE7.Left = 3.848817!
        Me.txtAVE7.MultiLine = False
        Me.txtAVE7.Name = "txtAVE7"
        Me.txtAVE7.OutputFormat = resources.GetString("txtAVE7.OutputFormat")
        Me.txtAVE7.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVE7.Text = Nothing
        Me.txtAVE7.Top = 1.771654!
        Me.txtAVE7.Width = 0.7874016!
        '
        'txtDeckC7
        '
        Me.txtDeckC7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC7.Height = 0.1968504!
        Me.txtDeckC7.Left = 4.633859!
        Me.txtDeckC7.MultiLine = False
        Me.txtDeckC7.Name = "txtDeckC7"
        Me.txtDeckC7.OutputFormat = resources.GetString("txtDeckC7.OutputFormat")
        Me.txtDeckC7.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeckC7.Text = Nothing
        Me.txtDeckC7.Top = 1.771654!
        Me.txtDeckC7.Width = 0.7874016!
        '
        'txtEngineC7
        '
        Me.txtEngineC7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC7.Height = 0.1968504!
        Me.txtEngineC7.Left = 5.418898!
        Me.txtEngineC7.MultiLine = False
        Me.txtEngineC7.Name = "txtEngineC7"
        Me.txtEngineC7.OutputFormat = resources.GetString("txtEngineC7.OutputFormat")
        Me.txtEngineC7.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngineC7.Text = Nothing
        Me.txtEngineC7.Top = 1.771654!
        Me.txtEngineC7.Width = 0.7874016!
        '
        'txtAVEC7
        '
        Me.txtAVEC7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC7.Height = 0.1968504!
        Me.txtAVEC7.Left = 6.203939!
        Me.txtAVEC7.MultiLine = False
        Me.txtAVEC7.Name = "txtAVEC7"
        Me.txtAVEC7.OutputFormat = resources.GetString("txtAVEC7.OutputFormat")
        Me.txtAVEC7.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVEC7.Text = Nothing
        Me.txtAVEC7.Top = 1.771654!
        Me.txtAVEC7.Width = 0.7874016!
        '
        'txtName8
        '
        Me.txtName8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName8.Height = 0.1968504!
        Me.txtName8.Left = 0.6937009!
        Me.txtName8.MultiLine = False
        Me.txtName8.Name = "txtName8"
        Me.txtName8.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtName8.Text = Nothing
        Me.txtName8.Top = 1.968504!
        Me.txtName8.Width = 1.574803!
        '
        'txtDeck8
        '
        Me.txtDeck8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck8.Height = 0.1968504!
        Me.txtDeck8.Left = 2.268503!
        Me.txtDeck8.MultiLine = False
        Me.txtDeck8.Name = "txtDeck8"
        Me.txtDeck8.OutputFormat = resources.GetString("txtDeck8.OutputFormat")
        Me.txtDeck8.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeck8.Text = Nothing
        Me.txtDeck8.Top = 1.968504!
        Me.txtDeck8.Width = 0.7874016!
        '
        'txtEngine8
        '
        Me.txtEngine8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine8.Height = 0.1968504!
        Me.txtEngine8.Left = 3.053543!
        Me.txtEngine8.MultiLine = False
        Me.txtEngine8.Name = "txtEngine8"
        Me.txtEngine8.OutputFormat = resources.GetString("txtEngine8.OutputFormat")
        Me.txtEngine8.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngine8.Text = Nothing
        Me.txtEngine8.Top = 1.968504!
        Me.txtEngine8.Width = 0.7874016!
        '
        'txtAVE8
        '
        Me.txtAVE8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE8.Height = 0.1968504!
        Me.txtAVE8.Left = 3.848817!
        Me.txtAVE8.MultiLine = False
        Me.txtAVE8.Name = "txtAVE8"
        Me.txtAVE8.OutputFormat = resources.GetString("txtAVE8.OutputFormat")
        Me.txtAVE8.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVE8.Text = Nothing
        Me.txtAVE8.Top = 1.968504!
        Me.txtAVE8.Width = 0.7874016!
        '
        'txtDeckC8
        '
        Me.txtDeckC8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC8.Height = 0.1968504!
        Me.txtDeckC8.Left = 4.633859!
        Me.txtDeckC8.MultiLine = False
        Me.txtDeckC8.Name = "txtDeckC8"
        Me.txtDeckC8.OutputFormat = resources.GetString("txtDeckC8.OutputFormat")
        Me.txtDeckC8.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeckC8.Text = Nothing
        Me.txtDeckC8.Top = 1.968504!
        Me.txtDeckC8.Width = 0.7874016!
        '
        'txtEngineC8
        '
        Me.txtEngineC8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC8.Height = 0.1968504!
        Me.txtEngineC8.Left = 5.418898!
        Me.txtEngineC8.MultiLine = False
        Me.txtEngineC8.Name = "txtEngineC8"
        Me.txtEngineC8.OutputFormat = resources.GetString("txtEngineC8.OutputFormat")
        Me.txtEngineC8.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngineC8.Text = Nothing
        Me.txtEngineC8.Top = 1.968504!
        Me.txtEngineC8.Width = 0.7874016!
        '
        'txtAVEC8
        '
        Me.txtAVEC8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC8.Height = 0.1968504!
        Me.txtAVEC8.Left = 6.203939!
        Me.txtAVEC8.MultiLine = False
        Me.txtAVEC8.Name = "txtAVEC8"
        Me.txtAVEC8.OutputFormat = resources.GetString("txtAVEC8.OutputFormat")
        Me.txtAVEC8.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVEC8.Text = Nothing
        Me.txtAVEC8.Top = 1.968504!
        Me.txtAVEC8.Width = 0.7874016!
        '
        'txtName9
        '
        Me.txtName9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName9.Height = 0.1968504!
        Me.txtName9.Left = 0.6937009!
        Me.txtName9.MultiLine = False
        Me.txtName9.Name = "txtName9"
        Me.txtName9.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtName9.Text = Nothing
        Me.txtName9.Top = 2.165354!
        Me.txtName9.Width = 1.574803!
        '
        'txtDeck9
        '
        Me.txtDeck9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck9.Height = 0.1968504!
        Me.txtDeck9.Left = 2.268503!
        Me.txtDeck9.MultiLine = False
        Me.txtDeck9.Name = "txtDeck9"
        Me.txtDeck9.OutputFormat = resources.GetString("txtDeck9.OutputFormat")
        Me.txtDeck9.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeck9.Text = Nothing
        Me.txtDeck9.Top = 2.165354!
        Me.txtDeck9.Width = 0.7874016!
        '
        'txtEngine9
        '
        Me.txtEngine9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine9.Height = 0.1968504!
        Me.txtEngine9.Left = 3.053543!
        Me.txtEngine9.MultiLine = False
        Me.txtEngine9.Name = "txtEngine9"
        Me.txtEngine9.OutputFormat = resources.GetString("txtEngine9.OutputFormat")
        Me.txtEngine9.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngine9.Text = Nothing
        Me.txtEngine9.Top = 2.165354!
        Me.txtEngine9.Width = 0.7874016!
        '
        'txtAVE9
        '
        Me.txtAVE9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE9.Height = 0.1968504!
        Me.txtAVE9.Left = 3.848817!
        Me.txtAVE9.MultiLine = False
        Me.txtAVE9.Name = "txtAVE9"
        Me.txtAVE9.OutputFormat = resources.GetString("txtAVE9.OutputFormat")
        Me.txtAVE9.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVE9.Text = Nothing
        Me.txtAVE9.Top = 2.165354!
        Me.txtAVE9.Width = 0.7874016!
        '
        'txtDeckC9
        '
        Me.txtDeckC9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC9.Height = 0.1968504!
        Me.txtDeckC9.Left = 4.633859!
        Me.txtDeckC9.MultiLine = False
        Me.txtDeckC9.Name = "txtDeckC9"
        Me.txtDeckC9.OutputFormat = resources.GetString("txtDeckC9.OutputFormat")
        Me.txtDeckC9.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeckC9.Text = Nothing
        Me.txtDeckC9.Top = 2.165354!
        Me.txtDeckC9.Width = 0.7874016!
        '
        'txtEngineC9
        '
        Me.txtEngineC9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC9.Height = 0.1968504!
        Me.txtEngineC9.Left = 5.418898!
        Me.txtEngineC9.MultiLine = False
        Me.txtEngineC9.Name = "txtEngineC9"
        Me.txtEngineC9.OutputFormat = resources.GetString("txtEngineC9.OutputFormat")
        Me.txtEngineC9.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngineC9.Text = Nothing
        Me.txtEngineC9.Top = 2.165354!
        Me.txtEngineC9.Width = 0.7874016!
        '
        'txtAVEC9
        '
        Me.txtAVEC9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC9.Height = 0.1968504!
        Me.txtAVEC9.Left = 6.203939!
        Me.txtAVEC9.MultiLine = False
        Me.txtAVEC9.Name = "txtAVEC9"
        Me.txtAVEC9.OutputFormat = resources.GetString("txtAVEC9.OutputFormat")
        Me.txtAVEC9.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVEC9.Text = Nothing
        Me.txtAVEC9.Top = 2.165354!
        Me.txtAVEC9.Width = 0.7874016!
        '
        'txtName10
        '
        Me.txtName10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName10.Height = 0.1968504!
        Me.txtName10.Left = 0.6937009!
        Me.txtName10.MultiLine = False
        Me.txtName10.Name = "txtName10"
        Me.txtName10.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtName10.Text = Nothing
        Me.txtName10.Top = 2.362205!
        Me.txtName10.Width = 1.574803!
        '
        'txtDeck10
        '
        Me.txtDeck10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck10.Height = 0.1968504!
        Me.txtDeck10.Left = 2.268503!
        Me.txtDeck10.MultiLine = False
        Me.txtDeck10.Name = "txtDeck10"
        Me.txtDeck10.OutputFormat = resources.GetString("txtDeck10.OutputFormat")
        Me.txtDeck10.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeck10.Text = Nothing
        Me.txtDeck10.Top = 2.362205!
        Me.txtDeck10.Width = 0.7874016!
        '
        'txtEngine10
        '
        Me.txtEngine10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine10.Height = 0.1968504!
        Me.txtEngine10.Left = 3.053543!
        Me.txtEngine10.MultiLine = False
        Me.txtEngine10.Name = "txtEngine10"
        Me.txtEngine10.OutputFormat = resources.GetString("txtEngine10.OutputFormat")
        Me.txtEngine10.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngine10.Text = Nothing
        Me.txtEngine10.Top = 2.362205!
        Me.txtEngine10.Width = 0.7874016!
        '
        'txtAVE10
        '
        Me.txtAVE10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE10.Height = 0.1968504!
        Me.txtAVE10.Left = 3.848817!
        Me.txtAVE10.MultiLine = False
        Me.txtAVE10.Name = "txtAVE10"
        Me.txtAVE10.OutputFormat = resources.GetString("txtAVE10.OutputFormat")
        Me.txtAVE10.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVE10.Text = Nothing
        Me.txtAVE10.Top = 2.362205!
        Me.txtAVE10.Width = 0.7874016!
        '
        'txtDeckC10
        '
        Me.txtDeckC10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC10.Height = 0.1968504!
        Me.txtDeckC10.Left = 4.633859!
        Me.txtDeckC10.MultiLine = False
        Me.txtDeckC10.Name = "txtDeckC10"
        Me.txtDeckC10.OutputFormat = resources.GetString("txtDeckC10.OutputFormat")
        Me.txtDeckC10.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeckC10.Text = Nothing
        Me.txtDeckC10.Top = 2.362205!
        Me.txtDeckC10.Width = 0.7874016!
        '
        'txtEngineC10
        '
        Me.txtEngineC10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC10.Height = 0.1968504!
        Me.txtEngineC10.Left = 5.418898!
        Me.txtEngineC10.MultiLine = False
        Me.txtEngineC10.Name = "txtEngineC10"
        Me.txtEngineC10.OutputFormat = resources.GetString("txtEngineC10.OutputFormat")
        Me.txtEngineC10.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngineC10.Text = Nothing
        Me.txtEngineC10.Top = 2.362205!
        Me.txtEngineC10.Width = 0.7874016!
        '
        'txtAVEC10
        '
        Me.txtAVEC10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC10.Height = 0.1968504!
        Me.txtAVEC10.Left = 6.203939!
        Me.txtAVEC10.MultiLine = False
        Me.txtAVEC10.Name = "txtAVEC10"
        Me.txtAVEC10.OutputFormat = resources.GetString("txtAVEC10.OutputFormat")
        Me.txtAVEC10.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVEC10.Text = Nothing
        Me.txtAVEC10.Top = 2.362205!
        Me.txtAVEC10.Width = 0.7874016!
        '
        'txtName11
        '
        Me.txtName11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName11.Height = 0.1968504!
        Me.txtName11.Left = 0.6937009!
        Me.txtName11.MultiLine = False
        Me.txtName11.Name = "txtName11"
        Me.txtName11.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtName11.Text = Nothing
        Me.txtName11.Top = 2.559055!
        Me.txtName11.Width = 1.574803!
        '
        'txtDeck11
        '
        Me.txtDeck11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck11.Height = 0.1968504!
        Me.txtDeck11.Left = 2.268503!
        Me.txtDeck11.MultiLine = False
        Me.txtDeck11.Name = "txtDeck11"
        Me.txtDeck11.OutputFormat = resources.GetString("txtDeck11.OutputFormat")
        Me.txtDeck11.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeck11.Text = Nothing
        Me.txtDeck11.Top = 2.559055!
        Me.txtDeck11.Width = 0.7874016!
        '
        'txtEngine11
        '
        Me.txtEngine11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine11.Height = 0.1968504!
        Me.txtEngine11.Left = 3.053543!
        Me.txtEngine11.MultiLine = False
        Me.txtEngine11.Name = "txtEngine11"
        Me.txtEngine11.OutputFormat = resources.GetString("txtEngine11.OutputFormat")
        Me.txtEngine11.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngine11.Text = Nothing
        Me.txtEngine11.Top = 2.559055!
        Me.txtEngine11.Width = 0.7874016!
        '
        'txtAVE11
        '
        Me.txtAVE11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE11.Height = 0.1968504!
        Me.txtAVE11.Left = 3.848817!
        Me.txtAVE11.MultiLine = False
        Me.txtAVE11.Name = "txtAVE11"
        Me.txtAVE11.OutputFormat = resources.GetString("txtAVE11.OutputFormat")
        Me.txtAVE11.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVE11.Text = Nothing
        Me.txtAVE11.Top = 2.559055!
        Me.txtAVE11.Width = 0.7874016!
        '
        'txtDeckC11
        '
        Me.txtDeckC11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC11.Height = 0.1968504!
        Me.txtDeckC11.Left = 4.633859!
        Me.txtDeckC11.MultiLine = False
        Me.txtDeckC11.Name = "txtDeckC11"
        Me.txtDeckC11.OutputFormat = resources.GetString("txtDeckC11.OutputFormat")
        Me.txtDeckC11.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeckC11.Text = Nothing
        Me.txtDeckC11.Top = 2.559055!
        Me.txtDeckC11.Width = 0.7874016!
        '
        'txtEngineC11
        '
        Me.txtEngineC11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC11.Height = 0.1968504!
        Me.txtEngineC11.Left = 5.418898!
        Me.txtEngineC11.MultiLine = False
        Me.txtEngineC11.Name = "txtEngineC11"
        Me.txtEngineC11.OutputFormat = resources.GetString("txtEngineC11.OutputFormat")
        Me.txtEngineC11.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngineC11.Text = Nothing
        Me.txtEngineC11.Top = 2.559055!
        Me.txtEngineC11.Width = 0.7874016!
        '
        'txtAVEC11
        '
        Me.txtAVEC11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC11.Height = 0.1968504!
        Me.txtAVEC11.Left = 6.203939!
        Me.txtAVEC11.MultiLine = False
        Me.txtAVEC11.Name = "txtAVEC11"
        Me.txtAVEC11.OutputFormat = resources.GetString("txtAVEC11.OutputFormat")
        Me.txtAVEC11.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVEC11.Text = Nothing
        Me.txtAVEC11.Top = 2.559055!
        Me.txtAVEC11.Width = 0.7874016!
        '
        'txtName12
        '
        Me.txtName12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName12.Height = 0.1968504!
        Me.txtName12.Left = 0.6937009!
        Me.txtName12.MultiLine = False
        Me.txtName12.Name = "txtName12"
        Me.txtName12.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtName12.Text = Nothing
        Me.txtName12.Top = 2.755906!
        Me.txtName12.Width = 1.574803!
        '
        'txtDeck12
        '
        Me.txtDeck12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck12.Height = 0.1968504!
        Me.txtDeck12.Left = 2.268503!
        Me.txtDeck12.MultiLine = False
        Me.txtDeck12.Name = "txtDeck12"
        Me.txtDeck12.OutputFormat = resources.GetString("txtDeck12.OutputFormat")
        Me.txtDeck12.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeck12.Text = Nothing
        Me.txtDeck12.Top = 2.755906!
        Me.txtDeck12.Width = 0.7874016!
        '
        'txtEngine12
        '
        Me.txtEngine12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine12.Height = 0.1968504!
        Me.txtEngine12.Left = 3.053543!
        Me.txtEngine12.MultiLine = False
        Me.txtEngine12.Name = "txtEngine12"
        Me.txtEngine12.OutputFormat = resources.GetString("txtEngine12.OutputFormat")
        Me.txtEngine12.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngine12.Text = Nothing
        Me.txtEngine12.Top = 2.755906!
        Me.txtEngine12.Width = 0.7874016!
        '
        'txtAVE12
        '
        Me.txtAVE12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE12.Height = 0.1968504!
        Me.txtAVE12.Left = 3.848817!
        Me.txtAVE12.MultiLine = False
        Me.txtAVE12.Name = "txtAVE12"
        Me.txtAVE12.OutputFormat = resources.GetString("txtAVE12.OutputFormat")
        Me.txtAVE12.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVE12.Text = Nothing
        Me.txtAVE12.Top = 2.755906!
        Me.txtAVE12.Width = 0.7874016!
        '
        'txtDeckC12
        '
        Me.txtDeckC12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC12.Height = 0.1968504!
        Me.txtDeckC12.Left = 4.633859!
        Me.txtDeckC12.MultiLine = False
        Me.txtDeckC12.Name = "txtDeckC12"
        Me.txtDeckC12.OutputFormat = resources.GetString("txtDeckC12.OutputFormat")
        Me.txtDeckC12.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeckC12.Text = Nothing
        Me.txtDeckC12.Top = 2.755906!
        Me.txtDeckC12.Width = 0.7874016!
        '
        'txtEngineC12
        '
        Me.txtEngineC12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC12.Height = 0.1968504!
        Me.txtEngineC12.Left = 5.418898!
        Me.txtEngineC12.MultiLine = False
        Me.txtEngineC12.Name = "txtEngineC12"
        Me.txtEngineC12.OutputFormat = resources.GetString("txtEngineC12.OutputFormat")
        Me.txtEngineC12.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngineC12.Text = Nothing
        Me.txtEngineC12.Top = 2.755906!
        Me.txtEngineC12.Width = 0.7874016!
        '
        'txtAVEC12
        '
        Me.txtAVEC12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC12.Height = 0.1968504!
        Me.txtAVEC12.Left = 6.203939!
        Me.txtAVEC12.MultiLine = False
        Me.txtAVEC12.Name = "txtAVEC12"
        Me.txtAVEC12.OutputFormat = resources.GetString("txtAVEC12.OutputFormat")
        Me.txtAVEC12.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVEC12.Text = Nothing
        Me.txtAVEC12.Top = 2.755906!
        Me.txtAVEC12.Width = 0.7874016!
        '
        'txtTotal
        '
        Me.txtTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.ThickSolid
        Me.txtTotal.Height = 0.1968504!
        Me.txtTotal.Left = 0.6937009!
        Me.txtTotal.MultiLine = False
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTotal.Text = "Total"
        Me.txtTotal.Top = 2.952756!
        Me.txtTotal.Width = 1.574803!
        '
        'txtDeckT
        '
        Me.txtDeckT.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckT.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckT.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckT.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.ThickSolid
        Me.txtDeckT.Height = 0.1968504!
        Me.txtDeckT.Left = 2.268503!
        Me.txtDeckT.MultiLine = False
        Me.txtDeckT.Name = "txtDeckT"
        Me.txtDeckT.OutputFormat = resources.GetString("txtDeckT.OutputFormat")
        Me.txtDeckT.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeckT.Top = 2.952756!
        Me.txtDeckT.Width = 0.7944972!
        '
        'txtEngineT
        '
        Me.txtEngineT.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineT.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineT.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineT.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.ThickSolid
        Me.txtEngineT.Height = 0.1968504!
        Me.txtEngineT.Left = 3.053543!
        Me.txtEngineT.MultiLine = False
        Me.txtEngineT.Name = "txtEngineT"
        Me.txtEngineT.OutputFormat = resources.GetString("txtEngineT.OutputFormat")
        Me.txtEngineT.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngineT.Text = Nothing
        Me.txtEngineT.Top = 2.952756!
        Me.txtEngineT.Width = 0.7874016!
        '
        'txtAVET
        '
        Me.txtAVET.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVET.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVET.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVET.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.ThickSolid
        Me.txtAVET.Height = 0.1968504!
        Me.txtAVET.Left = 3.848817!
        Me.txtAVET.MultiLine = False
        Me.txtAVET.Name = "txtAVET"
        Me.txtAVET.OutputFormat = resources.GetString("txtAVET.OutputFormat")
        Me.txtAVET.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVET.Text = Nothing
        Me.txtAVET.Top = 2.952756!
        Me.txtAVET.Width = 0.7874016!
        '
        'txtDeckCT
        '
        Me.txtDeckCT.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckCT.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckCT.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckCT.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.ThickSolid
        Me.txtDeckCT.Height = 0.1968504!
        Me.txtDeckCT.Left = 4.633859!
        Me.txtDeckCT.MultiLine = False
        Me.txtDeckCT.Name = "txtDeckCT"
        Me.txtDeckCT.OutputFormat = resources.GetString("txtDeckCT.OutputFormat")
        Me.txtDeckCT.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeckCT.Text = Nothing
        Me.txtDeckCT.Top = 2.952756!
        Me.txtDeckCT.Width = 0.7874016!
        '
        'txtEngineCT
        '
        Me.txtEngineCT.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineCT.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineCT.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineCT.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.ThickSolid
        Me.txtEngineCT.Height = 0.1968504!
        Me.txtEngineCT.Left = 5.418898!
        Me.txtEngineCT.MultiLine = False
        Me.txtEngineCT.Name = "txtEngineCT"
        Me.txtEngineCT.OutputFormat = resources.GetString("txtEngineCT.OutputFormat")
        Me.txtEngineCT.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngineCT.Text = Nothing
        Me.txtEngineCT.Top = 2.952756!
        Me.txtEngineCT.Width = 0.7874016!
        '
        'txtAVECT
        '
        Me.txtAVECT.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVECT.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVECT.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVECT.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.ThickSolid
        Me.txtAVECT.Height = 0.1968504!
        Me.txtAVECT.Left = 6.203939!
        Me.txtAVECT.MultiLine = False
        Me.txtAVECT.Name = "txtAVECT"
        Me.txtAVECT.OutputFormat = resources.GetString("txtAVECT.OutputFormat")
        Me.txtAVECT.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVECT.Text = Nothing
        Me.txtAVECT.Top = 2.952756!
        Me.txtAVECT.Width = 0.7874016!
        '
        'Picture1
        '
        Me.Picture1.Height = 2.520866!
        Me.Picture1.ImageData = Nothing
        Me.Picture1.Left = 0.0!
        Me.Picture1.Name = "Picture1"
        Me.Picture1.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.Picture1.Top = 3.291733!
        Me.Picture1.Width = 7.651969!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblLorrora, Me.Label1, Me.lblPAGE, Me.Label2})
        Me.PageFooter.Height = 0.21875!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblLorrora
        '
        Me.lblLorrora.Height = 0.1968504!
        Me.lblLorrora.HyperLink = Nothing
        Me.lblLorrora.Left = 0.0!
        Me.lblLorrora.MultiLine = False
        Me.lblLorrora.Name = "lblLorrora"
        Me.lblLorrora.Style = "background-color: White; color: Silver; font-size: 9pt; font-style: italic; verti" & _
            "cal-align: middle; white-space: nowrap"
        Me.lblLorrora.Text = "LORRORA"
        Me.lblLorrora.Top = 0.0!
        Me.lblLorrora.Width = 3.149606!
        '
        'Label1
        '
        Me.Label1.Height = 0.15625!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 3.346457!
        Me.Label1.MultiLine = False
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; te" & _
            "xt-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label1.Text = "-"
        Me.Label1.Top = 0.0!
        Me.Label1.Width = 0.09685042!
        '
        'lblPAGE
        '
        Me.lblPAGE.Height = 0.15625!
        Me.lblPAGE.HyperLink = Nothing
        Me.lblPAGE.Left = 3.455906!
        Me.lblPAGE.MultiLine = False
        Me.lblPAGE.Name = "lblPAGE"
        Me.lblPAGE.Style = "background-color: White; font-size: 9pt; text-align: center; text-justify: auto; v" & _
            "ertical-align: middle; white-space: nowrap"
        Me.lblPAGE.Text = "999999"
        Me.lblPAGE.Top = 0.0!
        Me.lblPAGE.Width = 0.5338581!
        '
        'Label2
        '
        Me.Label2.Height = 0.15625!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 4.003151!
        Me.Label2.MultiLine = False
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; te" & _
            "xt-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label2.Text = "-"
        Me.Label2.Top = 0.001574814!
        Me.Label2.Width = 0.09685042!
        '
        'arFleetOSMonthly
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.677166!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; colo" & _
                    "r: Black; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNCritical, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCritical, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDeck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEngine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDeckC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEngineC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAveC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeck1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngine1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVE1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeckC1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngineC1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVEC1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeck2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngine2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVE2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeckC2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngineC2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVEC2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeck3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngine3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVE3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeckC3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngineC3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVEC3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeck4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngine4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVE4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeckC4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngineC4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVEC4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeck5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngine5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVE5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeckC5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngineC5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVEC5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeck6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngine6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVE6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeckC6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngineC6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVEC6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeck7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngine7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVE7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeckC7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngineC7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVEC7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeck8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngine8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVE8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeckC8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngineC8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVEC8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeck9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngine9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVE9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeckC9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngineC9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVEC9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeck10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngine10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVE10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeckC10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngineC10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVEC10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeck11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngine11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVE11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeckC11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngineC11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVEC11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeck12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngine12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVE12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeckC12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngineC12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVEC12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeckT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngineT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVET, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeckCT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngineCT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVECT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLorrora, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
