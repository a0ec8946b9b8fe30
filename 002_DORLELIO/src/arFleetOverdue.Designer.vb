<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class arFleetOverdue
    Inherits DataDynamics.ActiveReports.ActiveReport

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    '警告: 手動でこのコード ブロックを編集する場合、コード デザイナは変更できない場合があります。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arFleetOverdue))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.lblCompany = New DataDynamics.ActiveReports.Label
        Me.lblPrintDate = New DataDynamics.ActiveReports.Label
        Me.lblHeader = New DataDynamics.ActiveReports.Label
        Me.lblName = New DataDynamics.ActiveReports.Label
        Me.lblDeck = New DataDynamics.ActiveReports.Label
        Me.lblEngine = New DataDynamics.ActiveReports.Label
        Me.lblDeckRate_i = New DataDynamics.ActiveReports.Label
        Me.lblDeckRate_w = New DataDynamics.ActiveReports.Label
        Me.lblEngineRate_i = New DataDynamics.ActiveReports.Label
        Me.lblEngineRate_w = New DataDynamics.ActiveReports.Label
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtName = New DataDynamics.ActiveReports.TextBox
        Me.txtDeckRate_i = New DataDynamics.ActiveReports.TextBox
        Me.txtDeckRate_w = New DataDynamics.ActiveReports.TextBox
        Me.txtEngineRate_i = New DataDynamics.ActiveReports.TextBox
        Me.txtEngineRate_w = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.lblAdmax = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.lblPAGE = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.txtDeckRate_i_Ave = New DataDynamics.ActiveReports.TextBox
        Me.txtDeckRate_w_Ave = New DataDynamics.ActiveReports.TextBox
        Me.txtEngineRate_i_Ave = New DataDynamics.ActiveReports.TextBox
        Me.txtEngineRate_w_Ave = New DataDynamics.ActiveReports.TextBox
        Me.lblAve = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        CType(Me.lblCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEngine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeckRate_i, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeckRate_w, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEngineRate_i, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEngineRate_w, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeckRate_i, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeckRate_w, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngineRate_i, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngineRate_w, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdmax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeckRate_i_Ave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeckRate_w_Ave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngineRate_i_Ave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEngineRate_w_Ave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblCompany, Me.lblPrintDate, Me.lblHeader, Me.lblName, Me.lblDeck, Me.lblEngine, Me.lblDeckRate_w, Me.lblEngineRate_i, Me.lblEngineRate_w, Me.lblDeckRate_i, Me.Label3, Me.Label4, Me.Label5, Me.Label6})
        Me.PageHeader.Height = 1.1955!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblCompany
        '
        Me.lblCompany.Height = 0.1968504!
        Me.lblCompany.HyperLink = Nothing
        Me.lblCompany.Left = 3.517!
        Me.lblCompany.MultiLine = False
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; wh" & _
            "ite-space: nowrap; ddo-char-set: 0"
        Me.lblCompany.Text = "lblCompany"
        Me.lblCompany.Top = 0.197!
        Me.lblCompany.Width = 3.700788!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.1968504!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 5.738!
        Me.lblPrintDate.MultiLine = False
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; wh" & _
            "ite-space: nowrap; ddo-char-set: 0"
        Me.lblPrintDate.Text = "lblPrintDate"
        Me.lblPrintDate.Top = 0!
        Me.lblPrintDate.Width = 1.48!
        '
        'lblHeader
        '
        Me.lblHeader.Height = 0.236!
        Me.lblHeader.HyperLink = Nothing
        Me.lblHeader.Left = 0!
        Me.lblHeader.MultiLine = False
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Style = "font-family: Arial; font-size: 14.25pt; font-weight: bold; vertical-align: middle;" & _
            " white-space: nowrap; ddo-char-set: 0"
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
        Me.lblName.Height = 0.3947324!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 0!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center;" & _
            " vertical-align: middle; ddo-char-set: 0"
        Me.lblName.Text = "Vessel"
        Me.lblName.Top = 0.551!
        Me.lblName.Width = 1.476!
        '
        'lblDeck
        '
        Me.lblDeck.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeck.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeck.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeck.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeck.Height = 0.204!
        Me.lblDeck.HyperLink = Nothing
        Me.lblDeck.Left = 1.476!
        Me.lblDeck.Name = "lblDeck"
        Me.lblDeck.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center;" & _
            " vertical-align: middle; ddo-char-set: 0"
        Me.lblDeck.Text = "DECK"
        Me.lblDeck.Top = 0.551!
        Me.lblDeck.Width = 3.004!
        '
        'lblEngine
        '
        Me.lblEngine.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngine.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngine.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngine.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngine.Height = 0.204!
        Me.lblEngine.HyperLink = Nothing
        Me.lblEngine.Left = 4.48!
        Me.lblEngine.Name = "lblEngine"
        Me.lblEngine.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center;" & _
            " vertical-align: middle; ddo-char-set: 0"
        Me.lblEngine.Text = "ENGINE"
        Me.lblEngine.Top = 0.551!
        Me.lblEngine.Width = 3.012001!
        '
        'lblDeckRate_i
        '
        Me.lblDeckRate_i.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeckRate_i.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeckRate_i.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeckRate_i.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeckRate_i.Height = 0.1875!
        Me.lblDeckRate_i.HyperLink = Nothing
        Me.lblDeckRate_i.Left = 1.476!
        Me.lblDeckRate_i.Name = "lblDeckRate_i"
        Me.lblDeckRate_i.Style = "background-color: Silver; color: Black; font-family: Arial; font-size: 8.25pt; te" & _
            "xt-align: center; vertical-align: middle; ddo-char-set: 0"
        Me.lblDeckRate_i.Text = "1M before the due date(%)"
        Me.lblDeckRate_i.Top = 0.758!
        Me.lblDeckRate_i.Width = 1.414!
        '
        'lblDeckRate_w
        '
        Me.lblDeckRate_w.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeckRate_w.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeckRate_w.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeckRate_w.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeckRate_w.Height = 0.1875!
        Me.lblDeckRate_w.HyperLink = Nothing
        Me.lblDeckRate_w.Left = 3.022!
        Me.lblDeckRate_w.Name = "lblDeckRate_w"
        Me.lblDeckRate_w.Style = "background-color: Silver; color: Black; font-family: Arial; font-size: 8.25pt; te" & _
            "xt-align: center; vertical-align: middle; ddo-char-set: 0"
        Me.lblDeckRate_w.Text = "Over due(%)"
        Me.lblDeckRate_w.Top = 0.758!
        Me.lblDeckRate_w.Width = 1.457!
        '
        'lblEngineRate_i
        '
        Me.lblEngineRate_i.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngineRate_i.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngineRate_i.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngineRate_i.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngineRate_i.Height = 0.1875!
        Me.lblEngineRate_i.HyperLink = Nothing
        Me.lblEngineRate_i.Left = 4.48!
        Me.lblEngineRate_i.Name = "lblEngineRate_i"
        Me.lblEngineRate_i.Style = "background-color: Silver; color: Black; font-family: Arial; font-size: 8.25pt; te" & _
            "xt-align: center; vertical-align: middle; ddo-char-set: 0"
        Me.lblEngineRate_i.Text = "1M before the due date(%)"
        Me.lblEngineRate_i.Top = 0.758!
        Me.lblEngineRate_i.Width = 1.42!
        '
        'lblEngineRate_w
        '
        Me.lblEngineRate_w.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngineRate_w.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngineRate_w.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngineRate_w.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblEngineRate_w.Height = 0.1875!
        Me.lblEngineRate_w.HyperLink = Nothing
        Me.lblEngineRate_w.Left = 6.035!
        Me.lblEngineRate_w.Name = "lblEngineRate_w"
        Me.lblEngineRate_w.Style = "background-color: Silver; color: Black; font-family: Arial; font-size: 8.25pt; te" & _
            "xt-align: center; vertical-align: middle; ddo-char-set: 0"
        Me.lblEngineRate_w.Text = "Over due(%)"
        Me.lblEngineRate_w.Top = 0.7590001!
        Me.lblEngineRate_w.Width = 1.318!
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtName, Me.txtDeckRate_i, Me.txtDeckRate_w, Me.txtEngineRate_i, Me.txtEngineRate_w})
        Me.Detail.Height = 0.2108504!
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
        Me.txtName.Left = 0.009000001!
        Me.txtName.MultiLine = False
        Me.txtName.Name = "txtName"
        Me.txtName.Style = "background-color: White; font-family: Arial; font-size: 9pt; vertical-align: midd" & _
            "le; white-space: nowrap; ddo-char-set: 0"
        Me.txtName.Text = Nothing
        Me.txtName.Top = 0.007!
        Me.txtName.Width = 1.467!
        '
        'txtDeckRate_i
        '
        Me.txtDeckRate_i.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckRate_i.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckRate_i.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckRate_i.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckRate_i.DataField = "DECKRATE_I"
        Me.txtDeckRate_i.Height = 0.1968504!
        Me.txtDeckRate_i.Left = 1.476!
        Me.txtDeckRate_i.MultiLine = False
        Me.txtDeckRate_i.Name = "txtDeckRate_i"
        Me.txtDeckRate_i.OutputFormat = resources.GetString("txtDeckRate_i.OutputFormat")
        Me.txtDeckRate_i.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeckRate_i.Text = Nothing
        Me.txtDeckRate_i.Top = 0.007!
        Me.txtDeckRate_i.Width = 1.547!
        '
        'txtDeckRate_w
        '
        Me.txtDeckRate_w.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckRate_w.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckRate_w.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckRate_w.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckRate_w.DataField = "DECKRATE_W"
        Me.txtDeckRate_w.Height = 0.1968504!
        Me.txtDeckRate_w.Left = 3.023!
        Me.txtDeckRate_w.MultiLine = False
        Me.txtDeckRate_w.Name = "txtDeckRate_w"
        Me.txtDeckRate_w.OutputFormat = resources.GetString("txtDeckRate_w.OutputFormat")
        Me.txtDeckRate_w.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeckRate_w.Text = Nothing
        Me.txtDeckRate_w.Top = 0.007!
        Me.txtDeckRate_w.Width = 1.457!
        '
        'txtEngineRate_i
        '
        Me.txtEngineRate_i.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineRate_i.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineRate_i.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineRate_i.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineRate_i.DataField = "ENGINERATE_I"
        Me.txtEngineRate_i.Height = 0.1968504!
        Me.txtEngineRate_i.Left = 4.479!
        Me.txtEngineRate_i.MultiLine = False
        Me.txtEngineRate_i.Name = "txtEngineRate_i"
        Me.txtEngineRate_i.OutputFormat = resources.GetString("txtEngineRate_i.OutputFormat")
        Me.txtEngineRate_i.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngineRate_i.Text = Nothing
        Me.txtEngineRate_i.Top = 0.007!
        Me.txtEngineRate_i.Width = 1.586!
        '
        'txtEngineRate_w
        '
        Me.txtEngineRate_w.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineRate_w.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineRate_w.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineRate_w.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineRate_w.DataField = "ENGINERATE_W"
        Me.txtEngineRate_w.Height = 0.1968504!
        Me.txtEngineRate_w.Left = 6.065!
        Me.txtEngineRate_w.MultiLine = False
        Me.txtEngineRate_w.Name = "txtEngineRate_w"
        Me.txtEngineRate_w.OutputFormat = resources.GetString("txtEngineRate_w.OutputFormat")
        Me.txtEngineRate_w.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngineRate_w.Text = Nothing
        Me.txtEngineRate_w.Top = 0.007!
        Me.txtEngineRate_w.Width = 1.427001!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblAdmax, Me.Label1, Me.lblPAGE, Me.Label2, Me.txtDeckRate_i_Ave, Me.txtDeckRate_w_Ave, Me.txtEngineRate_i_Ave, Me.txtEngineRate_w_Ave, Me.lblAve})
        Me.PageFooter.Height = 0.4999999!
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
        Me.lblAdmax.Top = 0.256!
        Me.lblAdmax.Width = 3.149606!
        '
        'Label1
        '
        Me.Label1.Height = 0.15625!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 4.282!
        Me.Label1.MultiLine = False
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; te" & _
            "xt-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label1.Text = "-"
        Me.Label1.Top = 0.288!
        Me.Label1.Width = 0.09685042!
        '
        'lblPAGE
        '
        Me.lblPAGE.Height = 0.15625!
        Me.lblPAGE.HyperLink = Nothing
        Me.lblPAGE.Left = 4.391449!
        Me.lblPAGE.MultiLine = False
        Me.lblPAGE.Name = "lblPAGE"
        Me.lblPAGE.Style = "background-color: White; font-size: 9pt; text-align: center; text-justify: auto; ve" & _
            "rtical-align: middle; white-space: nowrap"
        Me.lblPAGE.Text = "999999"
        Me.lblPAGE.Top = 0.288!
        Me.lblPAGE.Width = 0.5338583!
        '
        'Label2
        '
        Me.Label2.Height = 0.15625!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 4.938691!
        Me.Label2.MultiLine = False
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; te" & _
            "xt-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label2.Text = "-"
        Me.Label2.Top = 0.2895748!
        Me.Label2.Width = 0.0968504!
        '
        'txtDeckRate_i_Ave
        '
        Me.txtDeckRate_i_Ave.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckRate_i_Ave.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckRate_i_Ave.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckRate_i_Ave.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckRate_i_Ave.Height = 0.1968504!
        Me.txtDeckRate_i_Ave.Left = 1.467!
        Me.txtDeckRate_i_Ave.MultiLine = False
        Me.txtDeckRate_i_Ave.Name = "txtDeckRate_i_Ave"
        Me.txtDeckRate_i_Ave.OutputFormat = resources.GetString("txtDeckRate_i_Ave.OutputFormat")
        Me.txtDeckRate_i_Ave.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeckRate_i_Ave.Text = Nothing
        Me.txtDeckRate_i_Ave.Top = 0!
        Me.txtDeckRate_i_Ave.Width = 1.556!
        '
        'txtDeckRate_w_Ave
        '
        Me.txtDeckRate_w_Ave.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckRate_w_Ave.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckRate_w_Ave.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckRate_w_Ave.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeckRate_w_Ave.Height = 0.1968504!
        Me.txtDeckRate_w_Ave.Left = 3.023!
        Me.txtDeckRate_w_Ave.MultiLine = False
        Me.txtDeckRate_w_Ave.Name = "txtDeckRate_w_Ave"
        Me.txtDeckRate_w_Ave.OutputFormat = resources.GetString("txtDeckRate_w_Ave.OutputFormat")
        Me.txtDeckRate_w_Ave.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeckRate_w_Ave.Text = Nothing
        Me.txtDeckRate_w_Ave.Top = 0!
        Me.txtDeckRate_w_Ave.Width = 1.457!
        '
        'txtEngineRate_i_Ave
        '
        Me.txtEngineRate_i_Ave.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineRate_i_Ave.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineRate_i_Ave.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineRate_i_Ave.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineRate_i_Ave.Height = 0.1968504!
        Me.txtEngineRate_i_Ave.Left = 4.48!
        Me.txtEngineRate_i_Ave.MultiLine = False
        Me.txtEngineRate_i_Ave.Name = "txtEngineRate_i_Ave"
        Me.txtEngineRate_i_Ave.OutputFormat = resources.GetString("txtEngineRate_i_Ave.OutputFormat")
        Me.txtEngineRate_i_Ave.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngineRate_i_Ave.Text = Nothing
        Me.txtEngineRate_i_Ave.Top = 0!
        Me.txtEngineRate_i_Ave.Width = 1.585!
        '
        'txtEngineRate_w_Ave
        '
        Me.txtEngineRate_w_Ave.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineRate_w_Ave.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineRate_w_Ave.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineRate_w_Ave.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtEngineRate_w_Ave.DataField = "ENGINERATE_W_AVE"
        Me.txtEngineRate_w_Ave.Height = 0.1968504!
        Me.txtEngineRate_w_Ave.Left = 6.065!
        Me.txtEngineRate_w_Ave.MultiLine = False
        Me.txtEngineRate_w_Ave.Name = "txtEngineRate_w_Ave"
        Me.txtEngineRate_w_Ave.OutputFormat = resources.GetString("txtEngineRate_w_Ave.OutputFormat")
        Me.txtEngineRate_w_Ave.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtEngineRate_w_Ave.Text = Nothing
        Me.txtEngineRate_w_Ave.Top = 0!
        Me.txtEngineRate_w_Ave.Width = 1.427001!
        '
        'lblAve
        '
        Me.lblAve.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAve.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAve.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAve.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAve.Height = 0.1875!
        Me.lblAve.HyperLink = Nothing
        Me.lblAve.Left = 0.537!
        Me.lblAve.Name = "lblAve"
        Me.lblAve.Style = "background-color: Silver; color: Black; font-family: Arial; font-size: 9pt; text-a" & _
            "lign: center; vertical-align: middle; ddo-char-set: 0"
        Me.lblAve.Text = "Average"
        Me.lblAve.Top = 0.009000001!
        Me.lblAve.Width = 0.9300001!
        '
        'Label3
        '
        Me.Label3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Height = 0.187!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 2.896!
        Me.Label3.MultiLine = False
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "background-color: Yellow; color: Black; font-family: Symbol; font-size: 12pt; fon" & _
            "t-weight: normal; text-align: center; vertical-align: middle; ddo-char-set: 2"
        Me.Label3.Text = "*"
        Me.Label3.Top = 0.758!
        Me.Label3.Width = 0.1330001!
        '
        'Label4
        '
        Me.Label4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Height = 0.1870001!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 4.347!
        Me.Label4.MultiLine = False
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "background-color: Red; color: Black; font-family: Symbol; font-size: 12pt; font-w" & _
            "eight: normal; text-align: center; vertical-align: middle; ddo-char-set: 2"
        Me.Label4.Text = "*"
        Me.Label4.Top = 0.7550001!
        Me.Label4.Width = 0.1330001!
        '
        'Label5
        '
        Me.Label5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Height = 0.1870001!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 5.9!
        Me.Label5.MultiLine = False
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "background-color: Yellow; color: Black; font-family: Symbol; font-size: 12pt; fon" & _
            "t-weight: normal; text-align: center; vertical-align: middle; ddo-char-set: 2"
        Me.Label5.Text = "*"
        Me.Label5.Top = 0.7590001!
        Me.Label5.Width = 0.1330001!
        '
        'Label6
        '
        Me.Label6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Height = 0.1870001!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 7.359!
        Me.Label6.MultiLine = False
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "background-color: Red; color: Black; font-family: Symbol; font-size: 12pt; font-w" & _
            "eight: normal; text-align: center; vertical-align: middle; ddo-char-set: 2"
        Me.Label6.Text = "*"
        Me.Label6.Top = 0.7590001!
        Me.Label6.Width = 0.1330001!
        '
        'arFleetOverdue
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.637001!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: B" & _
                    "lack; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDeck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEngine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDeckRate_i, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDeckRate_w, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEngineRate_i, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEngineRate_w, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeckRate_i, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeckRate_w, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngineRate_i, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngineRate_w, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdmax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeckRate_i_Ave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeckRate_w_Ave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngineRate_i_Ave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEngineRate_w_Ave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents lblCompany As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPrintDate As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHeader As DataDynamics.ActiveReports.Label
    Friend WithEvents lblName As DataDynamics.ActiveReports.Label
    Private WithEvents txtName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDeckRate_i As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDeckRate_w As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtEngineRate_i As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtEngineRate_w As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblAdmax As DataDynamics.ActiveReports.Label
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPAGE As DataDynamics.ActiveReports.Label
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDeck As DataDynamics.ActiveReports.Label
    Friend WithEvents lblEngine As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDeckRate_i As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDeckRate_w As DataDynamics.ActiveReports.Label
    Friend WithEvents lblEngineRate_i As DataDynamics.ActiveReports.Label
    Friend WithEvents lblEngineRate_w As DataDynamics.ActiveReports.Label
    Private WithEvents txtDeckRate_i_Ave As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtDeckRate_w_Ave As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtEngineRate_i_Ave As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtEngineRate_w_Ave As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblAve As DataDynamics.ActiveReports.Label
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents Label4 As DataDynamics.ActiveReports.Label
    Private WithEvents Label5 As DataDynamics.ActiveReports.Label
    Private WithEvents Label6 As DataDynamics.ActiveReports.Label
End Class
