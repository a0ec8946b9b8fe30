<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class arFleetOSEachShip
    Inherits DataDynamics.ActiveReports.ActiveReport

    Public Sub New()
        MyBase.New()
        'This call is required by the Active Reports Designer
        InitializeComponent()
    End Sub

    'Clean up any resources being used.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arFleetOSEachShip))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.lblCompany = New DataDynamics.ActiveReports.Label
        Me.lblPrintDate = New DataDynamics.ActiveReports.Label
        Me.lblHeader = New DataDynamics.ActiveReports.Label
        Me.lblName = New DataDynamics.ActiveReports.Label
        Me.lblOutS = New DataDynamics.ActiveReports.Label
        Me.lblNCritical = New DataDynamics.ActiveReports.Label
        Me.lblCritical = New DataDynamics.ActiveReports.Label
        Me.lblDeck = New DataDynamics.ActiveReports.Label
        Me.lblEngine = New DataDynamics.ActiveReports.Label
        Me.lblAve = New DataDynamics.ActiveReports.Label
        Me.lblDeckC = New DataDynamics.ActiveReports.Label
        Me.lblEngineC = New DataDynamics.ActiveReports.Label
        Me.lblAveC = New DataDynamics.ActiveReports.Label
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtName = New DataDynamics.ActiveReports.TextBox
        Me.txtDeck = New DataDynamics.ActiveReports.TextBox
        Me.txtEngine = New DataDynamics.ActiveReports.TextBox
        Me.txtAVE = New DataDynamics.ActiveReports.TextBox
        Me.txtDeckC = New DataDynamics.ActiveReports.TextBox
        Me.txtEngineC = New DataDynamics.ActiveReports.TextBox
        Me.txtAVEC = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.lblLorrora = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.lblPAGE = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        CType(Me.lblCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOutS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNCritical, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCritical, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEngine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeckC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEngineC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAveC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeckC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngineC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAVEC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLorrora, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblCompany, Me.lblPrintDate, Me.lblHeader, Me.lblName, Me.lblOutS, Me.lblNCritical, Me.lblCritical, Me.lblDeck, Me.lblEngine, Me.lblAve, Me.lblDeckC, Me.lblEngineC, Me.lblAveC})
        Me.PageHeader.Height = 1.127313!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblCompany
        '
        Me.lblCompany.Height = 0.1968504!
        Me.lblCompany.HyperLink = Nothing
        Me.lblCompany.Left = 3.940945!
        Me.lblCompany.MultiLine = False
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; wh" & _
            "ite-space: nowrap; ddo-char-set: 0"
        Me.lblCompany.Text = "lblCompany"
        Me.lblCompany.Top = 0.2464567!
        Me.lblCompany.Width = 3.700788!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.1968504!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 5.870079!
        Me.lblPrintDate.MultiLine = False
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; wh" & _
            "ite-space: nowrap; ddo-char-set: 0"
        Me.lblPrintDate.Text = "lblPrintDate"
        Me.lblPrintDate.Top = 0.01023622!
        Me.lblPrintDate.Width = 1.771653!
        '
        'lblHeader
        '
        Me.lblHeader.Height = 0.2362205!
        Me.lblHeader.HyperLink = Nothing
        Me.lblHeader.Left = 0!
        Me.lblHeader.MultiLine = False
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Style = "font-family: Arial; font-size: 14.25pt; font-weight: bold; vertical-align: middle" & _
            "; white-space: nowrap; ddo-char-set: 0"
        Me.lblHeader.Text = "lblHeader"
        Me.lblHeader.Top = 0!
        Me.lblHeader.Width = 4.72441!
        '
        'lblName
        '
        Me.lblName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblName.Height = 0.5905512!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 0.0000004768372!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center;" & _
            " vertical-align: middle; ddo-char-set: 0"
        Me.lblName.Text = "Ship's Name"
        Me.lblName.Top = 0.5511812!
        Me.lblName.Width = 3.744095!
        '
        'lblOutS
        '
        Me.lblOutS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOutS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOutS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOutS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOutS.Height = 0.1968504!
        Me.lblOutS.HyperLink = Nothing
        Me.lblOutS.Left = 3.740158!
        Me.lblOutS.Name = "lblOutS"
        Me.lblOutS.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center;" & _
            " vertical-align: middle; ddo-char-set: 0"
        Me.lblOutS.Text = "Outstand'g Rate (%)"
        Me.lblOutS.Top = 0.5511811!
        Me.lblOutS.Width = 3.543307!
        '
        'lblNCritical
        '
        Me.lblNCritical.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNCritical.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNCritical.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNCritical.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNCritical.Height = 0.1968504!
        Me.lblNCritical.HyperLink = Nothing
        Me.lblNCritical.Left = 3.740158!
        Me.lblNCritical.Name = "lblNCritical"
        Me.lblNCritical.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center;" & _
            " vertical-align: middle; ddo-char-set: 0"
        Me.lblNCritical.Text = "Non-Critical"
        Me.lblNCritical.Top = 0.7480317!
        Me.lblNCritical.Width = 1.771654!
        '
        'lblCritical
        '
        Me.lblCritical.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCritical.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCritical.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCritical.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCritical.Height = 0.1968504!
        Me.lblCritical.HyperLink = Nothing
        Me.lblCritical.Left = 5.511813!
        Me.lblCritical.Name = "lblCritical"
        Me.lblCritical.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center;" & _
            " vertical-align: middle; ddo-char-set: 0"
        Me.lblCritical.Text = "Critical"
        Me.lblCritical.Top = 0.7480317!
        Me.lblCritical.Width = 1.771653!
        '
        'lblDeck
        '
        Me.lblDeck.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeck.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeck.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeck.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeck.Height = 0.1968504!
        Me.lblDeck.HyperLink = Nothing
        Me.lblDeck.Left = 3.740158!
        Me.lblDeck.Name = "lblDeck"
        Me.lblDeck.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center;" & _
            " vertical-align: middle; ddo-char-set: 0"
        Me.lblDeck.Text = "Deck"
        Me.lblDeck.Top = 0.944882!
        Me.lblDeck.Width = 0.5905512!
        '
        'lblEngine
        '
        Me.lblEngine.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngine.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngine.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngine.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngine.Height = 0.1968504!
        Me.lblEngine.HyperLink = Nothing
        Me.lblEngine.Left = 4.33071!
        Me.lblEngine.Name = "lblEngine"
        Me.lblEngine.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center;" & _
            " vertical-align: middle; ddo-char-set: 0"
        Me.lblEngine.Text = "Engine"
        Me.lblEngine.Top = 0.944882!
        Me.lblEngine.Width = 0.5905511!
        '
        'lblAve
        '
        Me.lblAve.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAve.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAve.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAve.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAve.Height = 0.1968504!
        Me.lblAve.HyperLink = Nothing
        Me.lblAve.Left = 4.921261!
        Me.lblAve.Name = "lblAve"
        Me.lblAve.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center;" & _
            " vertical-align: middle; ddo-char-set: 0"
        Me.lblAve.Text = "Average"
        Me.lblAve.Top = 0.944882!
        Me.lblAve.Width = 0.5905511!
        '
        'lblDeckC
        '
        Me.lblDeckC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeckC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeckC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeckC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeckC.Height = 0.1968504!
        Me.lblDeckC.HyperLink = Nothing
        Me.lblDeckC.Left = 5.511813!
        Me.lblDeckC.Name = "lblDeckC"
        Me.lblDeckC.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center;" & _
            " vertical-align: middle; ddo-char-set: 0"
        Me.lblDeckC.Text = "Deck"
        Me.lblDeckC.Top = 0.944882!
        Me.lblDeckC.Width = 0.5905511!
        '
        'lblEngineC
        '
        Me.lblEngineC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngineC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngineC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngineC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngineC.Height = 0.1968504!
        Me.lblEngineC.HyperLink = Nothing
        Me.lblEngineC.Left = 6.102363!
        Me.lblEngineC.Name = "lblEngineC"
        Me.lblEngineC.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center;" & _
            " vertical-align: middle; ddo-char-set: 0"
        Me.lblEngineC.Text = "Engine"
        Me.lblEngineC.Top = 0.944882!
        Me.lblEngineC.Width = 0.5905511!
        '
        'lblAveC
        '
        Me.lblAveC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAveC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAveC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAveC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAveC.Height = 0.1968504!
        Me.lblAveC.HyperLink = Nothing
        Me.lblAveC.Left = 6.692914!
        Me.lblAveC.Name = "lblAveC"
        Me.lblAveC.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center;" & _
            " vertical-align: middle; ddo-char-set: 0"
        Me.lblAveC.Text = "Average"
        Me.lblAveC.Top = 0.944882!
        Me.lblAveC.Width = 0.5905511!
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtName, Me.txtDeck, Me.txtEngine, Me.txtAVE, Me.txtDeckC, Me.txtEngineC, Me.txtAVEC})
        Me.Detail.Height = 0.1929134!
        Me.Detail.Name = "Detail"
        '
        'txtName
        '
        Me.txtName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName.DataField = "NAME"
        Me.txtName.Height = 0.1968504!
        Me.txtName.Left = 0!
        Me.txtName.MultiLine = False
        Me.txtName.Name = "txtName"
        Me.txtName.Style = "background-color: White; font-family: Arial; font-size: 9pt; vertical-align: midd" & _
            "le; white-space: nowrap; ddo-char-set: 0"
        Me.txtName.Text = Nothing
        Me.txtName.Top = 0!
        Me.txtName.Width = 3.744095!
        '
        'txtDeck
        '
        Me.txtDeck.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeck.DataField = "DECK"
        Me.txtDeck.Height = 0.1968504!
        Me.txtDeck.Left = 3.740158!
        Me.txtDeck.MultiLine = False
        Me.txtDeck.Name = "txtDeck"
        Me.txtDeck.OutputFormat = resources.GetString("txtDeck.OutputFormat")
        Me.txtDeck.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeck.Text = Nothing
        Me.txtDeck.Top = 0!
        Me.txtDeck.Width = 0.5905512!
        '
        'txtEngine
        '
        Me.txtEngine.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngine.DataField = "ENGINE"
        Me.txtEngine.Height = 0.1968504!
        Me.txtEngine.Left = 4.330709!
        Me.txtEngine.MultiLine = False
        Me.txtEngine.Name = "txtEngine"
        Me.txtEngine.OutputFormat = resources.GetString("txtEngine.OutputFormat")
        Me.txtEngine.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngine.Text = Nothing
        Me.txtEngine.Top = 0!
        Me.txtEngine.Width = 0.5905511!
        '
        'txtAVE
        '
        Me.txtAVE.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVE.DataField = "AVE"
        Me.txtAVE.Height = 0.1968504!
        Me.txtAVE.Left = 4.92126!
        Me.txtAVE.MultiLine = False
        Me.txtAVE.Name = "txtAVE"
        Me.txtAVE.OutputFormat = resources.GetString("txtAVE.OutputFormat")
        Me.txtAVE.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVE.Text = Nothing
        Me.txtAVE.Top = 0!
        Me.txtAVE.Width = 0.5905511!
        '
        'txtDeckC
        '
        Me.txtDeckC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckC.DataField = "DECK_C"
        Me.txtDeckC.Height = 0.1968504!
        Me.txtDeckC.Left = 5.511813!
        Me.txtDeckC.MultiLine = False
        Me.txtDeckC.Name = "txtDeckC"
        Me.txtDeckC.OutputFormat = resources.GetString("txtDeckC.OutputFormat")
        Me.txtDeckC.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeckC.Text = Nothing
        Me.txtDeckC.Top = 0!
        Me.txtDeckC.Width = 0.5905511!
        '
        'txtEngineC
        '
        Me.txtEngineC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineC.DataField = "ENGINE_C"
        Me.txtEngineC.Height = 0.1968504!
        Me.txtEngineC.Left = 6.102363!
        Me.txtEngineC.MultiLine = False
        Me.txtEngineC.Name = "txtEngineC"
        Me.txtEngineC.OutputFormat = resources.GetString("txtEngineC.OutputFormat")
        Me.txtEngineC.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngineC.Text = Nothing
        Me.txtEngineC.Top = 0!
        Me.txtEngineC.Width = 0.5905511!
        '
        'txtAVEC
        '
        Me.txtAVEC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAVEC.DataField = "AVE_C"
        Me.txtAVEC.Height = 0.1968504!
        Me.txtAVEC.Left = 6.692914!
        Me.txtAVEC.MultiLine = False
        Me.txtAVEC.Name = "txtAVEC"
        Me.txtAVEC.OutputFormat = resources.GetString("txtAVEC.OutputFormat")
        Me.txtAVEC.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtAVEC.Text = Nothing
        Me.txtAVEC.Top = 0!
        Me.txtAVEC.Width = 0.5905511!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblLorrora, Me.Label1, Me.lblPAGE, Me.Label2})
        Me.PageFooter.Height = 0.2083333!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblLorrora
        '
        Me.lblLorrora.Height = 0.1968504!
        Me.lblLorrora.HyperLink = Nothing
        Me.lblLorrora.Left = 0!
        Me.lblLorrora.MultiLine = False
        Me.lblLorrora.Name = "lblLorrora"
        Me.lblLorrora.Style = "background-color: White; color: Silver; font-size: 9pt; font-style: italic; vertic" & _
            "al-align: middle; white-space: nowrap"
        Me.lblLorrora.Text = "LORRORA"
        Me.lblLorrora.Top = 0!
        Me.lblLorrora.Width = 3.149606!
        '
        'Label1
        '
        Me.Label1.Height = 0.15625!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 3.385827!
        Me.Label1.MultiLine = False
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; te" & _
            "xt-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label1.Text = "-"
        Me.Label1.Top = 0!
        Me.Label1.Width = 0.09685042!
        '
        'lblPAGE
        '
        Me.lblPAGE.Height = 0.15625!
        Me.lblPAGE.HyperLink = Nothing
        Me.lblPAGE.Left = 3.495276!
        Me.lblPAGE.MultiLine = False
        Me.lblPAGE.Name = "lblPAGE"
        Me.lblPAGE.Style = "background-color: White; font-size: 9pt; text-align: center; text-justify: auto; ve" & _
            "rtical-align: middle; white-space: nowrap"
        Me.lblPAGE.Text = "999999"
        Me.lblPAGE.Top = 0!
        Me.lblPAGE.Width = 0.5338583!
        '
        'Label2
        '
        Me.Label2.Height = 0.15625!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 4.042521!
        Me.Label2.MultiLine = False
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; te" & _
            "xt-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label2.Text = "-"
        Me.Label2.Top = 0.001574814!
        Me.Label2.Width = 0.0968504!
        '
        'arFleetOSEachShip
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.677166!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; f" & _
                    "ont-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOutS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNCritical, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCritical, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDeck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEngine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDeckC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEngineC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAveC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeckC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngineC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAVEC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLorrora, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents lblCompany As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPrintDate As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHeader As DataDynamics.ActiveReports.Label
    Friend WithEvents lblName As DataDynamics.ActiveReports.Label
    Private WithEvents txtName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDeck As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtEngine As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAVE As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDeckC As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtEngineC As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAVEC As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblLorrora As DataDynamics.ActiveReports.Label
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPAGE As DataDynamics.ActiveReports.Label
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents lblOutS As DataDynamics.ActiveReports.Label
    Friend WithEvents lblNCritical As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCritical As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDeck As DataDynamics.ActiveReports.Label
    Friend WithEvents lblEngine As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAve As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDeckC As DataDynamics.ActiveReports.Label
    Friend WithEvents lblEngineC As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAveC As DataDynamics.ActiveReports.Label
End Class
