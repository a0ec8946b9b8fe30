<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class arFleetOSNextMonth
    Inherits DataDynamics.ActiveReports.ActiveReport

#Region " ActiveReports デザイナで生成されたコード "

    'メモ: 以下のプロシージャは、ActiveReports デザイナで必要となります。
    'ActiveReports デザイナを使用して変更できます。
    'コードエディタを使って変更しないでください。

    Public Sub New()
        MyBase.New()

        'この呼び出しは必須です。
        InitializeComponent()


        '初期化は InitializeComponent() 呼び出しの後で行います。

    End Sub

    'アクティブなレポートは、デザインのクリーンアップを実行するためにコンポーネント一覧をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'コンポーネントが必要です。
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    'メモ: 以下のプロシージャは、ActiveReports デザイナで必要となります。
    'ActiveReports デザイナを使用して変更できます。
    'コードエディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arFleetOSNextMonth))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.lblCompany = New DataDynamics.ActiveReports.Label
        Me.lblPrintDate = New DataDynamics.ActiveReports.Label
        Me.lblHeader = New DataDynamics.ActiveReports.Label
        Me.lblName = New DataDynamics.ActiveReports.Label
        Me.lblDeck = New DataDynamics.ActiveReports.Label
        Me.lblNCritical = New DataDynamics.ActiveReports.Label
        Me.lblCritical = New DataDynamics.ActiveReports.Label
        Me.lblDNO = New DataDynamics.ActiveReports.Label
        Me.lblDNP = New DataDynamics.ActiveReports.Label
        Me.lblDNR = New DataDynamics.ActiveReports.Label
        Me.lblDCO = New DataDynamics.ActiveReports.Label
        Me.lblDCP = New DataDynamics.ActiveReports.Label
        Me.lblDCR = New DataDynamics.ActiveReports.Label
        Me.lblYear = New DataDynamics.ActiveReports.Label
        Me.lblMonth = New DataDynamics.ActiveReports.Label
        Me.lblEngine = New DataDynamics.ActiveReports.Label
        Me.lblENCritical = New DataDynamics.ActiveReports.Label
        Me.lblECritical = New DataDynamics.ActiveReports.Label
        Me.lblENO = New DataDynamics.ActiveReports.Label
        Me.lblENP = New DataDynamics.ActiveReports.Label
        Me.lblENR = New DataDynamics.ActiveReports.Label
        Me.lblECP = New DataDynamics.ActiveReports.Label
        Me.lblECO = New DataDynamics.ActiveReports.Label
        Me.lblECR = New DataDynamics.ActiveReports.Label
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtName = New DataDynamics.ActiveReports.TextBox
        Me.txtDNO = New DataDynamics.ActiveReports.TextBox
        Me.txtDNP = New DataDynamics.ActiveReports.TextBox
        Me.txtDNR = New DataDynamics.ActiveReports.TextBox
        Me.txtDCO = New DataDynamics.ActiveReports.TextBox
        Me.txtDCP = New DataDynamics.ActiveReports.TextBox
        Me.txtDCR = New DataDynamics.ActiveReports.TextBox
        Me.txtYear = New DataDynamics.ActiveReports.TextBox
        Me.txtMonth = New DataDynamics.ActiveReports.TextBox
        Me.txtENO = New DataDynamics.ActiveReports.TextBox
        Me.txtENP = New DataDynamics.ActiveReports.TextBox
        Me.txtENR = New DataDynamics.ActiveReports.TextBox
        Me.txtECR = New DataDynamics.ActiveReports.TextBox
        Me.txtECP = New DataDynamics.ActiveReports.TextBox
        Me.txtECO = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.lblAdmax = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.lblPAGE = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.txtDNOAve = New DataDynamics.ActiveReports.TextBox
        Me.lblAve = New DataDynamics.ActiveReports.Label
        Me.txtDNPAve = New DataDynamics.ActiveReports.TextBox
        Me.txtDNRAve = New DataDynamics.ActiveReports.TextBox
        Me.txtDCPAve = New DataDynamics.ActiveReports.TextBox
        Me.txtDCOAve = New DataDynamics.ActiveReports.TextBox
        Me.txtDCRAve = New DataDynamics.ActiveReports.TextBox
        Me.txtENOAve = New DataDynamics.ActiveReports.TextBox
        Me.txtENPAve = New DataDynamics.ActiveReports.TextBox
        Me.txtENRAve = New DataDynamics.ActiveReports.TextBox
        Me.txtECOAve = New DataDynamics.ActiveReports.TextBox
        Me.txtECPAve = New DataDynamics.ActiveReports.TextBox
        Me.txtECRAve = New DataDynamics.ActiveReports.TextBox
        CType(Me.lblCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNCritical, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCritical, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDNO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDNP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDNR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDCO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDCP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDCR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEngine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblENCritical, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblECritical, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblENO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblENP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblENR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblECP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblECO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblECR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDNO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDNP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDNR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDCO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDCP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDCR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtENO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtENP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtENR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtECR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtECP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtECO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdmax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDNOAve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDNPAve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDNRAve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDCPAve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDCOAve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDCRAve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtENOAve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtENPAve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtENRAve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtECOAve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtECPAve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtECRAve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblCompany, Me.lblPrintDate, Me.lblHeader, Me.lblName, Me.lblDeck, Me.lblNCritical, Me.lblCritical, Me.lblDNO, Me.lblDNP, Me.lblDNR, Me.lblDCO, Me.lblDCP, Me.lblDCR, Me.lblYear, Me.lblMonth, Me.lblEngine, Me.lblENCritical, Me.lblECritical, Me.lblENO, Me.lblENP, Me.lblENR, Me.lblECP, Me.lblECO, Me.lblECR})
        Me.PageHeader.Height = 1.144882!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblCompany
        '
        Me.lblCompany.Height = 0.1968504!
        Me.lblCompany.HyperLink = Nothing
        Me.lblCompany.Left = 7.338971!
        Me.lblCompany.MultiLine = False
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; wh" & _
            "ite-space: nowrap; ddo-char-set: 0"
        Me.lblCompany.Text = "lblCompany"
        Me.lblCompany.Top = 0.2787402!
        Me.lblCompany.Width = 3.700788!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.1968504!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 9.268111!
        Me.lblPrintDate.MultiLine = False
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; wh" & _
            "ite-space: nowrap; ddo-char-set: 0"
        Me.lblPrintDate.Text = "lblPrintDate"
        Me.lblPrintDate.Top = 0.03937008!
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
        Me.lblName.Left = 0!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: left; v" & _
            "ertical-align: bottom; ddo-char-set: 0"
        Me.lblName.Text = "Vessel"
        Me.lblName.Top = 0.5543307!
        Me.lblName.Width = 2.546057!
        '
        'lblDeck
        '
        Me.lblDeck.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeck.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeck.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeck.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeck.Height = 0.1968504!
        Me.lblDeck.HyperLink = Nothing
        Me.lblDeck.Left = 3.716924!
        Me.lblDeck.Name = "lblDeck"
        Me.lblDeck.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: left; v" & _
            "ertical-align: middle; ddo-char-set: 0"
        Me.lblDeck.Text = "DECK"
        Me.lblDeck.Top = 0.5543307!
        Me.lblDeck.Width = 3.661418!
        '
        'lblNCritical
        '
        Me.lblNCritical.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNCritical.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNCritical.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNCritical.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNCritical.Height = 0.1968504!
        Me.lblNCritical.HyperLink = Nothing
        Me.lblNCritical.Left = 3.716924!
        Me.lblNCritical.Name = "lblNCritical"
        Me.lblNCritical.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: left; v" & _
            "ertical-align: middle; ddo-char-set: 0"
        Me.lblNCritical.Text = "Non-Critical"
        Me.lblNCritical.Top = 0.7511812!
        Me.lblNCritical.Width = 1.830709!
        '
        'lblCritical
        '
        Me.lblCritical.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCritical.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCritical.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCritical.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCritical.Height = 0.1968504!
        Me.lblCritical.HyperLink = Nothing
        Me.lblCritical.Left = 5.547633!
        Me.lblCritical.Name = "lblCritical"
        Me.lblCritical.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: left; v" & _
            "ertical-align: middle; ddo-char-set: 0"
        Me.lblCritical.Text = "Critical"
        Me.lblCritical.Top = 0.7511812!
        Me.lblCritical.Width = 1.830709!
        '
        'lblDNO
        '
        Me.lblDNO.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDNO.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDNO.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDNO.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDNO.Height = 0.1968504!
        Me.lblDNO.HyperLink = Nothing
        Me.lblDNO.Left = 3.716924!
        Me.lblDNO.Name = "lblDNO"
        Me.lblDNO.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblDNO.Text = "Outstand'g"
        Me.lblDNO.Top = 0.9480316!
        Me.lblDNO.Width = 0.6496063!
        '
        'lblDNP
        '
        Me.lblDNP.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDNP.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDNP.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDNP.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDNP.Height = 0.1968504!
        Me.lblDNP.HyperLink = Nothing
        Me.lblDNP.Left = 4.36653!
        Me.lblDNP.Name = "lblDNP"
        Me.lblDNP.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblDNP.Text = "Planned"
        Me.lblDNP.Top = 0.9480316!
        Me.lblDNP.Width = 0.5905511!
        '
        'lblDNR
        '
        Me.lblDNR.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDNR.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDNR.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDNR.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDNR.Height = 0.1968504!
        Me.lblDNR.HyperLink = Nothing
        Me.lblDNR.Left = 4.957082!
        Me.lblDNR.Name = "lblDNR"
        Me.lblDNR.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblDNR.Text = "Rate(%)"
        Me.lblDNR.Top = 0.9480316!
        Me.lblDNR.Width = 0.5905511!
        '
        'lblDCO
        '
        Me.lblDCO.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDCO.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDCO.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDCO.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDCO.Height = 0.1968504!
        Me.lblDCO.HyperLink = Nothing
        Me.lblDCO.Left = 5.547633!
        Me.lblDCO.Name = "lblDCO"
        Me.lblDCO.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblDCO.Text = "Outstand'g"
        Me.lblDCO.Top = 0.9480316!
        Me.lblDCO.Width = 0.6496063!
        '
        'lblDCP
        '
        Me.lblDCP.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDCP.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDCP.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDCP.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDCP.Height = 0.1968504!
        Me.lblDCP.HyperLink = Nothing
        Me.lblDCP.Left = 6.197239!
        Me.lblDCP.Name = "lblDCP"
        Me.lblDCP.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblDCP.Text = "Planned"
        Me.lblDCP.Top = 0.9480316!
        Me.lblDCP.Width = 0.5905511!
        '
        'lblDCR
        '
        Me.lblDCR.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDCR.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDCR.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDCR.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDCR.Height = 0.1968504!
        Me.lblDCR.HyperLink = Nothing
        Me.lblDCR.Left = 6.78779!
        Me.lblDCR.Name = "lblDCR"
        Me.lblDCR.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblDCR.Text = "Rate(%)"
        Me.lblDCR.Top = 0.9480316!
        Me.lblDCR.Width = 0.5905511!
        '
        'lblYear
        '
        Me.lblYear.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblYear.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblYear.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblYear.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblYear.Height = 0.5905512!
        Me.lblYear.HyperLink = Nothing
        Me.lblYear.Left = 2.535821!
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; vertical-align: bott" & _
            "om; ddo-char-set: 0"
        Me.lblYear.Text = "Year"
        Me.lblYear.Top = 0.5543307!
        Me.lblYear.Width = 0.5905512!
        '
        'lblMonth
        '
        Me.lblMonth.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblMonth.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblMonth.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblMonth.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblMonth.Height = 0.5905511!
        Me.lblMonth.HyperLink = Nothing
        Me.lblMonth.Left = 3.126373!
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; vertical-align: bott" & _
            "om; ddo-char-set: 0"
        Me.lblMonth.Text = "Month"
        Me.lblMonth.Top = 0.5543307!
        Me.lblMonth.Width = 0.5905511!
        '
        'lblEngine
        '
        Me.lblEngine.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngine.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngine.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngine.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngine.Height = 0.1968504!
        Me.lblEngine.HyperLink = Nothing
        Me.lblEngine.Left = 7.378341!
        Me.lblEngine.Name = "lblEngine"
        Me.lblEngine.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: left; v" & _
            "ertical-align: middle; ddo-char-set: 0"
        Me.lblEngine.Text = "ENGINE"
        Me.lblEngine.Top = 0.5543307!
        Me.lblEngine.Width = 3.661417!
        '
        'lblENCritical
        '
        Me.lblENCritical.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblENCritical.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblENCritical.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblENCritical.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblENCritical.Height = 0.1968504!
        Me.lblENCritical.HyperLink = Nothing
        Me.lblENCritical.Left = 7.378341!
        Me.lblENCritical.Name = "lblENCritical"
        Me.lblENCritical.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: left; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblENCritical.Text = "Non-Critical"
        Me.lblENCritical.Top = 0.7511812!
        Me.lblENCritical.Width = 1.830709!
        '
        'lblECritical
        '
        Me.lblECritical.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblECritical.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblECritical.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblECritical.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblECritical.Height = 0.1968504!
        Me.lblECritical.HyperLink = Nothing
        Me.lblECritical.Left = 9.209057!
        Me.lblECritical.Name = "lblECritical"
        Me.lblECritical.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: left; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblECritical.Text = "Critical"
        Me.lblECritical.Top = 0.7511812!
        Me.lblECritical.Width = 1.830709!
        '
        'lblENO
        '
        Me.lblENO.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblENO.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblENO.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblENO.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblENO.Height = 0.1968504!
        Me.lblENO.HyperLink = Nothing
        Me.lblENO.Left = 7.378341!
        Me.lblENO.Name = "lblENO"
        Me.lblENO.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblENO.Text = "Outstand'g"
        Me.lblENO.Top = 0.9480316!
        Me.lblENO.Width = 0.6496062!
        '
        'lblENP
        '
        Me.lblENP.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblENP.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblENP.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblENP.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblENP.Height = 0.1968504!
        Me.lblENP.HyperLink = Nothing
        Me.lblENP.Left = 8.027948!
        Me.lblENP.Name = "lblENP"
        Me.lblENP.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblENP.Text = "Planned"
        Me.lblENP.Top = 0.9480316!
        Me.lblENP.Width = 0.5905511!
        '
        'lblENR
        '
        Me.lblENR.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblENR.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblENR.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblENR.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblENR.Height = 0.1968504!
        Me.lblENR.HyperLink = Nothing
        Me.lblENR.Left = 8.6185!
        Me.lblENR.Name = "lblENR"
        Me.lblENR.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblENR.Text = "Rate(%)"
        Me.lblENR.Top = 0.9480316!
        Me.lblENR.Width = 0.5905511!
        '
        'lblECP
        '
        Me.lblECP.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblECP.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblECP.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblECP.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblECP.Height = 0.1968504!
        Me.lblECP.HyperLink = Nothing
        Me.lblECP.Left = 9.858665!
        Me.lblECP.Name = "lblECP"
        Me.lblECP.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblECP.Text = "Planned"
        Me.lblECP.Top = 0.9480316!
        Me.lblECP.Width = 0.5905511!
        '
        'lblECO
        '
        Me.lblECO.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblECO.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblECO.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblECO.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblECO.Height = 0.1968504!
        Me.lblECO.HyperLink = Nothing
        Me.lblECO.Left = 9.209057!
        Me.lblECO.Name = "lblECO"
        Me.lblECO.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblECO.Text = "Outstand'g"
        Me.lblECO.Top = 0.9480316!
        Me.lblECO.Width = 0.6496062!
        '
        'lblECR
        '
        Me.lblECR.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblECR.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblECR.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblECR.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblECR.Height = 0.1968504!
        Me.lblECR.HyperLink = Nothing
        Me.lblECR.Left = 10.44921!
        Me.lblECR.Name = "lblECR"
        Me.lblECR.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblECR.Text = "Rate(%)"
        Me.lblECR.Top = 0.9480316!
        Me.lblECR.Width = 0.5905511!
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtName, Me.txtDNO, Me.txtDNP, Me.txtDNR, Me.txtDCO, Me.txtDCP, Me.txtDCR, Me.txtYear, Me.txtMonth, Me.txtENO, Me.txtENP, Me.txtENR, Me.txtECR, Me.txtECP, Me.txtECO})
        Me.Detail.Height = 0.1957841!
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
        Me.txtName.Top = 0.003149607!
        Me.txtName.Width = 2.535821!
        '
        'txtDNO
        '
        Me.txtDNO.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNO.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNO.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNO.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNO.DataField = "DNO"
        Me.txtDNO.Height = 0.1968504!
        Me.txtDNO.Left = 3.716924!
        Me.txtDNO.MultiLine = False
        Me.txtDNO.Name = "txtDNO"
        Me.txtDNO.OutputFormat = resources.GetString("txtDNO.OutputFormat")
        Me.txtDNO.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDNO.Text = Nothing
        Me.txtDNO.Top = 0.003149607!
        Me.txtDNO.Width = 0.6496063!
        '
        'txtDNP
        '
        Me.txtDNP.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNP.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNP.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNP.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNP.DataField = "DNP"
        Me.txtDNP.Height = 0.1968504!
        Me.txtDNP.Left = 4.36653!
        Me.txtDNP.MultiLine = False
        Me.txtDNP.Name = "txtDNP"
        Me.txtDNP.OutputFormat = resources.GetString("txtDNP.OutputFormat")
        Me.txtDNP.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDNP.Text = Nothing
        Me.txtDNP.Top = 0.003149607!
        Me.txtDNP.Width = 0.5905511!
        '
        'txtDNR
        '
        Me.txtDNR.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNR.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNR.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNR.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNR.DataField = "DNR"
        Me.txtDNR.Height = 0.1968504!
        Me.txtDNR.Left = 4.957082!
        Me.txtDNR.MultiLine = False
        Me.txtDNR.Name = "txtDNR"
        Me.txtDNR.OutputFormat = resources.GetString("txtDNR.OutputFormat")
        Me.txtDNR.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDNR.Text = Nothing
        Me.txtDNR.Top = 0.003149607!
        Me.txtDNR.Width = 0.5905511!
        '
        'txtDCO
        '
        Me.txtDCO.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCO.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCO.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCO.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCO.DataField = "DCO"
        Me.txtDCO.Height = 0.1968504!
        Me.txtDCO.Left = 5.547633!
        Me.txtDCO.MultiLine = False
        Me.txtDCO.Name = "txtDCO"
        Me.txtDCO.OutputFormat = resources.GetString("txtDCO.OutputFormat")
        Me.txtDCO.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDCO.Text = Nothing
        Me.txtDCO.Top = 0.003149607!
        Me.txtDCO.Width = 0.6496063!
        '
        'txtDCP
        '
        Me.txtDCP.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCP.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCP.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCP.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCP.DataField = "DCP"
        Me.txtDCP.Height = 0.1968504!
        Me.txtDCP.Left = 6.197239!
        Me.txtDCP.MultiLine = False
        Me.txtDCP.Name = "txtDCP"
        Me.txtDCP.OutputFormat = resources.GetString("txtDCP.OutputFormat")
        Me.txtDCP.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDCP.Text = Nothing
        Me.txtDCP.Top = 0.003149607!
        Me.txtDCP.Width = 0.5905511!
        '
        'txtDCR
        '
        Me.txtDCR.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCR.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCR.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCR.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCR.DataField = "DCR"
        Me.txtDCR.Height = 0.1968504!
        Me.txtDCR.Left = 6.78779!
        Me.txtDCR.MultiLine = False
        Me.txtDCR.Name = "txtDCR"
        Me.txtDCR.OutputFormat = resources.GetString("txtDCR.OutputFormat")
        Me.txtDCR.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDCR.Text = Nothing
        Me.txtDCR.Top = 0.003149607!
        Me.txtDCR.Width = 0.5905511!
        '
        'txtYear
        '
        Me.txtYear.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtYear.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtYear.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtYear.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtYear.DataField = "YEAR"
        Me.txtYear.Height = 0.1968504!
        Me.txtYear.Left = 2.535821!
        Me.txtYear.MultiLine = False
        Me.txtYear.Name = "txtYear"
        Me.txtYear.OutputFormat = resources.GetString("txtYear.OutputFormat")
        Me.txtYear.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: left; ver" & _
            "tical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtYear.Text = Nothing
        Me.txtYear.Top = 0.003149607!
        Me.txtYear.Width = 0.5905511!
        '
        'txtMonth
        '
        Me.txtMonth.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtMonth.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtMonth.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtMonth.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtMonth.DataField = "MONTH"
        Me.txtMonth.Height = 0.1968504!
        Me.txtMonth.Left = 3.126373!
        Me.txtMonth.MultiLine = False
        Me.txtMonth.Name = "txtMonth"
        Me.txtMonth.OutputFormat = resources.GetString("txtMonth.OutputFormat")
        Me.txtMonth.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: left; ver" & _
            "tical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtMonth.Text = Nothing
        Me.txtMonth.Top = 0.003149607!
        Me.txtMonth.Width = 0.5905511!
        '
        'txtENO
        '
        Me.txtENO.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENO.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENO.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENO.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENO.DataField = "ENO"
        Me.txtENO.Height = 0.1968504!
        Me.txtENO.Left = 7.378341!
        Me.txtENO.MultiLine = False
        Me.txtENO.Name = "txtENO"
        Me.txtENO.OutputFormat = resources.GetString("txtENO.OutputFormat")
        Me.txtENO.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtENO.Text = Nothing
        Me.txtENO.Top = 0.003149607!
        Me.txtENO.Width = 0.6496062!
        '
        'txtENP
        '
        Me.txtENP.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENP.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENP.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENP.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENP.DataField = "ENP"
        Me.txtENP.Height = 0.1968504!
        Me.txtENP.Left = 8.027946!
        Me.txtENP.MultiLine = False
        Me.txtENP.Name = "txtENP"
        Me.txtENP.OutputFormat = resources.GetString("txtENP.OutputFormat")
        Me.txtENP.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtENP.Text = Nothing
        Me.txtENP.Top = 0.003149607!
        Me.txtENP.Width = 0.5905511!
        '
        'txtENR
        '
        Me.txtENR.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENR.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENR.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENR.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENR.DataField = "ENR"
        Me.txtENR.Height = 0.1968504!
        Me.txtENR.Left = 8.6185!
        Me.txtENR.MultiLine = False
        Me.txtENR.Name = "txtENR"
        Me.txtENR.OutputFormat = resources.GetString("txtENR.OutputFormat")
        Me.txtENR.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtENR.Text = Nothing
        Me.txtENR.Top = 0.003149607!
        Me.txtENR.Width = 0.5905511!
        '
        'txtECR
        '
        Me.txtECR.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECR.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECR.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECR.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECR.DataField = "ECR"
        Me.txtECR.Height = 0.1968504!
        Me.txtECR.Left = 10.44921!
        Me.txtECR.MultiLine = False
        Me.txtECR.Name = "txtECR"
        Me.txtECR.OutputFormat = resources.GetString("txtECR.OutputFormat")
        Me.txtECR.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtECR.Text = Nothing
        Me.txtECR.Top = 0.003149607!
        Me.txtECR.Width = 0.5905511!
        '
        'txtECP
        '
        Me.txtECP.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECP.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECP.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECP.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECP.DataField = "ECP"
        Me.txtECP.Height = 0.1968504!
        Me.txtECP.Left = 9.858665!
        Me.txtECP.MultiLine = False
        Me.txtECP.Name = "txtECP"
        Me.txtECP.OutputFormat = resources.GetString("txtECP.OutputFormat")
        Me.txtECP.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtECP.Text = Nothing
        Me.txtECP.Top = 0.003149607!
        Me.txtECP.Width = 0.5905511!
        '
        'txtECO
        '
        Me.txtECO.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECO.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECO.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECO.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECO.DataField = "ECO"
        Me.txtECO.Height = 0.1968504!
        Me.txtECO.Left = 9.209057!
        Me.txtECO.MultiLine = False
        Me.txtECO.Name = "txtECO"
        Me.txtECO.OutputFormat = resources.GetString("txtECO.OutputFormat")
        Me.txtECO.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtECO.Text = Nothing
        Me.txtECO.Top = 0.003149607!
        Me.txtECO.Width = 0.6496062!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblAdmax, Me.Label1, Me.lblPAGE, Me.Label2, Me.txtDNOAve, Me.lblAve, Me.txtDNPAve, Me.txtDNRAve, Me.txtDCPAve, Me.txtDCOAve, Me.txtDCRAve, Me.txtENOAve, Me.txtENPAve, Me.txtENRAve, Me.txtECOAve, Me.txtECPAve, Me.txtECRAve})
        Me.PageFooter.Height = 0.5019686!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblAdmax
        '
        Me.lblAdmax.Height = 0.1968504!
        Me.lblAdmax.HyperLink = Nothing
        Me.lblAdmax.Left = 0!
        Me.lblAdmax.MultiLine = False
        Me.lblAdmax.Name = "lblAdmax"
        Me.lblAdmax.Style = "background-color: White; color: Silver; font-size: 9pt; font-style: italic; verti" & _
            "cal-align: middle; white-space: nowrap"
        Me.lblAdmax.Text = "ADMAX"
        Me.lblAdmax.Top = 0.3051181!
        Me.lblAdmax.Width = 3.149606!
        '
        'Label1
        '
        Me.Label1.Height = 0.15625!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 5.138189!
        Me.Label1.MultiLine = False
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; te" & _
            "xt-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label1.Text = "-"
        Me.Label1.Top = 0.3051181!
        Me.Label1.Width = 0.09685042!
        '
        'lblPAGE
        '
        Me.lblPAGE.Height = 0.15625!
        Me.lblPAGE.HyperLink = Nothing
        Me.lblPAGE.Left = 5.247638!
        Me.lblPAGE.MultiLine = False
        Me.lblPAGE.Name = "lblPAGE"
        Me.lblPAGE.Style = "background-color: White; font-size: 9pt; text-align: center; text-justify: auto; v" & _
            "ertical-align: middle; white-space: nowrap"
        Me.lblPAGE.Text = "999999"
        Me.lblPAGE.Top = 0.3051181!
        Me.lblPAGE.Width = 0.5338583!
        '
        'Label2
        '
        Me.Label2.Height = 0.15625!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 5.794883!
        Me.Label2.MultiLine = False
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; te" & _
            "xt-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label2.Text = "-"
        Me.Label2.Top = 0.306693!
        Me.Label2.Width = 0.0968504!
        '
        'txtDNOAve
        '
        Me.txtDNOAve.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNOAve.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNOAve.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNOAve.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNOAve.DataField = "DNO"
        Me.txtDNOAve.Height = 0.1968504!
        Me.txtDNOAve.Left = 3.716929!
        Me.txtDNOAve.MultiLine = False
        Me.txtDNOAve.Name = "txtDNOAve"
        Me.txtDNOAve.OutputFormat = resources.GetString("txtDNOAve.OutputFormat")
        Me.txtDNOAve.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDNOAve.SummaryFunc = DataDynamics.ActiveReports.SummaryFunc.Avg
        Me.txtDNOAve.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtDNOAve.Text = Nothing
        Me.txtDNOAve.Top = 0!
        Me.txtDNOAve.Width = 0.6496063!
        '
        'lblAve
        '
        Me.lblAve.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAve.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAve.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAve.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAve.Height = 0.1968504!
        Me.lblAve.HyperLink = Nothing
        Me.lblAve.Left = 2.535826!
        Me.lblAve.Name = "lblAve"
        Me.lblAve.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: left; ve" & _
            "rtical-align: middle; ddo-char-set: 0"
        Me.lblAve.Text = "Average"
        Me.lblAve.Top = 0!
        Me.lblAve.Width = 1.181103!
        '
        'txtDNPAve
        '
        Me.txtDNPAve.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNPAve.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNPAve.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNPAve.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNPAve.DataField = "DNP"
        Me.txtDNPAve.Height = 0.1968504!
        Me.txtDNPAve.Left = 4.366535!
        Me.txtDNPAve.MultiLine = False
        Me.txtDNPAve.Name = "txtDNPAve"
        Me.txtDNPAve.OutputFormat = resources.GetString("txtDNPAve.OutputFormat")
        Me.txtDNPAve.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDNPAve.SummaryFunc = DataDynamics.ActiveReports.SummaryFunc.Avg
        Me.txtDNPAve.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtDNPAve.Text = Nothing
        Me.txtDNPAve.Top = 0!
        Me.txtDNPAve.Width = 0.5905516!
        '
        'txtDNRAve
        '
        Me.txtDNRAve.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNRAve.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNRAve.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNRAve.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDNRAve.DataField = "DNR"
        Me.txtDNRAve.Height = 0.1968504!
        Me.txtDNRAve.Left = 4.957088!
        Me.txtDNRAve.MultiLine = False
        Me.txtDNRAve.Name = "txtDNRAve"
        Me.txtDNRAve.OutputFormat = resources.GetString("txtDNRAve.OutputFormat")
        Me.txtDNRAve.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDNRAve.SummaryFunc = DataDynamics.ActiveReports.SummaryFunc.Avg
        Me.txtDNRAve.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtDNRAve.Text = Nothing
        Me.txtDNRAve.Top = 0!
        Me.txtDNRAve.Width = 0.5905511!
        '
        'txtDCPAve
        '
        Me.txtDCPAve.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCPAve.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCPAve.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCPAve.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCPAve.DataField = "DCP"
        Me.txtDCPAve.Height = 0.1968504!
        Me.txtDCPAve.Left = 6.191732!
        Me.txtDCPAve.MultiLine = False
        Me.txtDCPAve.Name = "txtDCPAve"
        Me.txtDCPAve.OutputFormat = resources.GetString("txtDCPAve.OutputFormat")
        Me.txtDCPAve.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDCPAve.SummaryFunc = DataDynamics.ActiveReports.SummaryFunc.Avg
        Me.txtDCPAve.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtDCPAve.Text = Nothing
        Me.txtDCPAve.Top = 0!
        Me.txtDCPAve.Width = 0.5960631!
        '
        'txtDCOAve
        '
        Me.txtDCOAve.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCOAve.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCOAve.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCOAve.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCOAve.DataField = "DCO"
        Me.txtDCOAve.Height = 0.1968504!
        Me.txtDCOAve.Left = 5.547638!
        Me.txtDCOAve.MultiLine = False
        Me.txtDCOAve.Name = "txtDCOAve"
        Me.txtDCOAve.OutputFormat = resources.GetString("txtDCOAve.OutputFormat")
        Me.txtDCOAve.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDCOAve.SummaryFunc = DataDynamics.ActiveReports.SummaryFunc.Avg
        Me.txtDCOAve.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtDCOAve.Text = Nothing
        Me.txtDCOAve.Top = 0!
        Me.txtDCOAve.Width = 0.6496064!
        '
        'txtDCRAve
        '
        Me.txtDCRAve.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCRAve.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCRAve.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCRAve.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDCRAve.DataField = "DCR"
        Me.txtDCRAve.Height = 0.1968504!
        Me.txtDCRAve.Left = 6.787796!
        Me.txtDCRAve.MultiLine = False
        Me.txtDCRAve.Name = "txtDCRAve"
        Me.txtDCRAve.OutputFormat = resources.GetString("txtDCRAve.OutputFormat")
        Me.txtDCRAve.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDCRAve.SummaryFunc = DataDynamics.ActiveReports.SummaryFunc.Avg
        Me.txtDCRAve.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtDCRAve.Text = Nothing
        Me.txtDCRAve.Top = 0!
        Me.txtDCRAve.Width = 0.5905516!
        '
        'txtENOAve
        '
        Me.txtENOAve.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENOAve.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENOAve.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENOAve.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENOAve.DataField = "ENO"
        Me.txtENOAve.Height = 0.1968504!
        Me.txtENOAve.Left = 7.378346!
        Me.txtENOAve.MultiLine = False
        Me.txtENOAve.Name = "txtENOAve"
        Me.txtENOAve.OutputFormat = resources.GetString("txtENOAve.OutputFormat")
        Me.txtENOAve.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtENOAve.SummaryFunc = DataDynamics.ActiveReports.SummaryFunc.Avg
        Me.txtENOAve.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtENOAve.Text = Nothing
        Me.txtENOAve.Top = 0!
        Me.txtENOAve.Width = 0.6496064!
        '
        'txtENPAve
        '
        Me.txtENPAve.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENPAve.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENPAve.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENPAve.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENPAve.DataField = "ENP"
        Me.txtENPAve.Height = 0.1968504!
        Me.txtENPAve.Left = 8.027954!
        Me.txtENPAve.MultiLine = False
        Me.txtENPAve.Name = "txtENPAve"
        Me.txtENPAve.OutputFormat = resources.GetString("txtENPAve.OutputFormat")
        Me.txtENPAve.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtENPAve.SummaryFunc = DataDynamics.ActiveReports.SummaryFunc.Avg
        Me.txtENPAve.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtENPAve.Text = Nothing
        Me.txtENPAve.Top = 0!
        Me.txtENPAve.Width = 0.5905516!
        '
        'txtENRAve
        '
        Me.txtENRAve.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENRAve.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENRAve.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENRAve.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtENRAve.DataField = "ENR"
        Me.txtENRAve.Height = 0.1968504!
        Me.txtENRAve.Left = 8.618505!
        Me.txtENRAve.MultiLine = False
        Me.txtENRAve.Name = "txtENRAve"
        Me.txtENRAve.OutputFormat = resources.GetString("txtENRAve.OutputFormat")
        Me.txtENRAve.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtENRAve.SummaryFunc = DataDynamics.ActiveReports.SummaryFunc.Avg
        Me.txtENRAve.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtENRAve.Text = Nothing
        Me.txtENRAve.Top = 0!
        Me.txtENRAve.Width = 0.5905516!
        '
        'txtECOAve
        '
        Me.txtECOAve.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECOAve.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECOAve.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECOAve.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECOAve.DataField = "ECO"
        Me.txtECOAve.Height = 0.1968504!
        Me.txtECOAve.Left = 9.209056!
        Me.txtECOAve.MultiLine = False
        Me.txtECOAve.Name = "txtECOAve"
        Me.txtECOAve.OutputFormat = resources.GetString("txtECOAve.OutputFormat")
        Me.txtECOAve.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtECOAve.SummaryFunc = DataDynamics.ActiveReports.SummaryFunc.Avg
        Me.txtECOAve.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtECOAve.Text = Nothing
        Me.txtECOAve.Top = 0!
        Me.txtECOAve.Width = 0.6496059!
        '
        'txtECPAve
        '
        Me.txtECPAve.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECPAve.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECPAve.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECPAve.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECPAve.DataField = "ECP"
        Me.txtECPAve.Height = 0.1968504!
        Me.txtECPAve.Left = 9.858662!
        Me.txtECPAve.MultiLine = False
        Me.txtECPAve.Name = "txtECPAve"
        Me.txtECPAve.OutputFormat = resources.GetString("txtECPAve.OutputFormat")
        Me.txtECPAve.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtECPAve.SummaryFunc = DataDynamics.ActiveReports.SummaryFunc.Avg
        Me.txtECPAve.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtECPAve.Text = Nothing
        Me.txtECPAve.Top = 0!
        Me.txtECPAve.Width = 0.5905516!
        '
        'txtECRAve
        '
        Me.txtECRAve.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECRAve.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECRAve.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECRAve.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECRAve.DataField = "ECR"
        Me.txtECRAve.Height = 0.1968504!
        Me.txtECRAve.Left = 10.44921!
        Me.txtECRAve.MultiLine = False
        Me.txtECRAve.Name = "txtECRAve"
        Me.txtECRAve.OutputFormat = resources.GetString("txtECRAve.OutputFormat")
        Me.txtECRAve.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtECRAve.SummaryFunc = DataDynamics.ActiveReports.SummaryFunc.Avg
        Me.txtECRAve.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtECRAve.Text = Nothing
        Me.txtECRAve.Top = 0!
        Me.txtECRAve.Width = 0.5905516!
        '
        'arFleetOSNextMonth
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 11.03977!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Bl" & _
                    "ack; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDeck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNCritical, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCritical, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDNO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDNP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDNR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDCO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDCP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDCR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEngine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblENCritical, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblECritical, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblENO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblENP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblENR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblECP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblECO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblECR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDNO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDNP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDNR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDCO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDCP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDCR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtENO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtENP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtENR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtECR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtECP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtECO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdmax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDNOAve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDNPAve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDNRAve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDCPAve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDCOAve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDCRAve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtENOAve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtENPAve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtENRAve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtECOAve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtECPAve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtECRAve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

    Friend WithEvents lblCompany As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPrintDate As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHeader As DataDynamics.ActiveReports.Label
    Friend WithEvents lblName As DataDynamics.ActiveReports.Label
    Private WithEvents txtName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDNO As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDNP As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDNR As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDCO As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDCP As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDCR As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblAdmax As DataDynamics.ActiveReports.Label
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPAGE As DataDynamics.ActiveReports.Label
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents lblDeck As DataDynamics.ActiveReports.Label
    Friend WithEvents lblNCritical As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCritical As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDNO As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDNP As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDNR As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDCO As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDCP As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDCR As DataDynamics.ActiveReports.Label
    Private WithEvents lblYear As DataDynamics.ActiveReports.Label
    Private WithEvents lblMonth As DataDynamics.ActiveReports.Label
    Private WithEvents txtYear As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtMonth As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblEngine As DataDynamics.ActiveReports.Label
    Private WithEvents lblENCritical As DataDynamics.ActiveReports.Label
    Private WithEvents lblECritical As DataDynamics.ActiveReports.Label
    Private WithEvents lblENO As DataDynamics.ActiveReports.Label
    Private WithEvents lblENP As DataDynamics.ActiveReports.Label
    Private WithEvents lblENR As DataDynamics.ActiveReports.Label
    Private WithEvents lblECP As DataDynamics.ActiveReports.Label
    Private WithEvents lblECO As DataDynamics.ActiveReports.Label
    Private WithEvents lblECR As DataDynamics.ActiveReports.Label
    Private WithEvents txtENO As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtENP As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtENR As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtECR As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtECP As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtECO As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtDNOAve As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblAve As DataDynamics.ActiveReports.Label
    Private WithEvents txtDNPAve As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtDNRAve As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtDCPAve As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtDCOAve As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtDCRAve As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtENOAve As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtENPAve As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtENRAve As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtECOAve As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtECPAve As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtECRAve As DataDynamics.ActiveReports.TextBox
End Class
