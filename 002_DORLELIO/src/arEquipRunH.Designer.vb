<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class arEquipRunH
    Inherits DataDynamics.ActiveReports.ActiveReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arEquipRunH))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.lblShipName = New DataDynamics.ActiveReports.Label
        Me.lblCompany = New DataDynamics.ActiveReports.Label
        Me.lblPrintDate = New DataDynamics.ActiveReports.Label
        Me.lblHeader = New DataDynamics.ActiveReports.Label
        Me.lblCode = New DataDynamics.ActiveReports.Label
        Me.lblName = New DataDynamics.ActiveReports.Label
        Me.lblAverageH = New DataDynamics.ActiveReports.Label
        Me.lblTotalH = New DataDynamics.ActiveReports.Label
        Me.lblExpectedH = New DataDynamics.ActiveReports.Label
        Me.lblUpdateOn = New DataDynamics.ActiveReports.Label
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtName = New DataDynamics.ActiveReports.TextBox
        Me.txtCode = New DataDynamics.ActiveReports.TextBox
        Me.txtAverageH = New DataDynamics.ActiveReports.TextBox
        Me.txtTotalH = New DataDynamics.ActiveReports.TextBox
        Me.txtExpectedH = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.lblAdmax = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.lblPAGE = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.lblDiffTRH = New DataDynamics.ActiveReports.Label
        Me.txtDiffTRH = New DataDynamics.ActiveReports.TextBox
        CType(Me.lblShipName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAverageH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExpectedH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUpdateOn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAverageH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExpectedH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdmax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDiffTRH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiffTRH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblShipName, Me.lblCompany, Me.lblPrintDate, Me.lblHeader, Me.lblCode, Me.lblName, Me.lblAverageH, Me.lblTotalH, Me.lblExpectedH, Me.lblUpdateOn, Me.lblDiffTRH})
        Me.PageHeader.Height = 1.181102!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblShipName
        '
        Me.lblShipName.Height = 0.1968504!
        Me.lblShipName.HyperLink = Nothing
        Me.lblShipName.Left = 0.0!
        Me.lblShipName.MultiLine = False
        Me.lblShipName.Name = "lblShipName"
        Me.lblShipName.Style = "font-family: Arial; font-size: 9.75pt; vertical-align: middle; white-space: nowra" & _
            "p; ddo-char-set: 0"
        Me.lblShipName.Text = "lblShipName"
        Me.lblShipName.Top = 0.0!
        Me.lblShipName.Width = 6.496063!
        '
        'lblCompany
        '
        Me.lblCompany.Height = 0.1968504!
        Me.lblCompany.HyperLink = Nothing
        Me.lblCompany.Left = 3.700788!
        Me.lblCompany.MultiLine = False
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; wh" & _
            "ite-space: nowrap; ddo-char-set: 0"
        Me.lblCompany.Text = "lblCompany"
        Me.lblCompany.Top = 0.2362205!
        Me.lblCompany.Width = 3.937008!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.1968504!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 6.456694!
        Me.lblPrintDate.MultiLine = False
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; wh" & _
            "ite-space: nowrap; ddo-char-set: 0"
        Me.lblPrintDate.Text = "Date : 2010/06/25"
        Me.lblPrintDate.Top = 0.0!
        Me.lblPrintDate.Width = 1.181102!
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
        Me.lblHeader.Top = 0.2362205!
        Me.lblHeader.Width = 3.740158!
        '
        'lblCode
        '
        Me.lblCode.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Height = 0.4724409!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.0!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "background-color: Silver; font-size: 9pt; text-align: center; vertical-align: mid" & _
            "dle"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 0.7086615!
        Me.lblCode.Width = 0.7086614!
        '
        'lblName
        '
        Me.lblName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblName.Height = 0.472441!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 0.7086614!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "background-color: Silver; font-size: 9pt; text-align: center; vertical-align: mid" & _
            "dle"
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0.7086615!
        Me.lblName.Width = 2.992126!
        '
        'lblAverageH
        '
        Me.lblAverageH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAverageH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAverageH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAverageH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAverageH.Height = 0.4724409!
        Me.lblAverageH.HyperLink = Nothing
        Me.lblAverageH.Left = 3.700788!
        Me.lblAverageH.Name = "lblAverageH"
        Me.lblAverageH.Style = "background-color: Silver; font-size: 9pt; text-align: center; vertical-align: mid" & _
            "dle"
        Me.lblAverageH.Text = "Average" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Run Hours" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Per Month"
        Me.lblAverageH.Top = 0.7086615!
        Me.lblAverageH.Width = 0.984252!
        '
        'lblTotalH
        '
        Me.lblTotalH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalH.Height = 0.4724409!
        Me.lblTotalH.HyperLink = Nothing
        Me.lblTotalH.Left = 4.68504!
        Me.lblTotalH.Name = "lblTotalH"
        Me.lblTotalH.Style = "background-color: Silver; font-size: 9pt; text-align: center; vertical-align: mid" & _
            "dle"
        Me.lblTotalH.Text = "Total" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Run Hours"
        Me.lblTotalH.Top = 0.7086615!
        Me.lblTotalH.Width = 0.9842521!
        '
        'lblExpectedH
        '
        Me.lblExpectedH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExpectedH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExpectedH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExpectedH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExpectedH.Height = 0.4724409!
        Me.lblExpectedH.HyperLink = Nothing
        Me.lblExpectedH.Left = 6.653543!
        Me.lblExpectedH.Name = "lblExpectedH"
        Me.lblExpectedH.Style = "background-color: Silver; font-size: 9pt; text-align: center; vertical-align: mid" & _
            "dle"
        Me.lblExpectedH.Text = "Expected" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Run Hours" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Next M" & _
            "onth"
        Me.lblExpectedH.Top = 0.7086615!
        Me.lblExpectedH.Width = 0.9842521!
        '
        'lblUpdateOn
        '
        Me.lblUpdateOn.Height = 0.1850394!
        Me.lblUpdateOn.HyperLink = Nothing
        Me.lblUpdateOn.Left = 3.700788!
        Me.lblUpdateOn.Name = "lblUpdateOn"
        Me.lblUpdateOn.Style = "font-size: 9pt; text-align: right"
        Me.lblUpdateOn.Text = "Total Run Hours Update On : 2010/06/25"
        Me.lblUpdateOn.Top = 0.472441!
        Me.lblUpdateOn.Width = 3.937008!
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtName, Me.txtCode, Me.txtAverageH, Me.txtTotalH, Me.txtExpectedH, Me.txtDiffTRH})
        Me.Detail.Height = 0.3149606!
        Me.Detail.Name = "Detail"
        '
        'txtName
        '
        Me.txtName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName.DataField = "EQUIPMENT"
        Me.txtName.Height = 0.3149606!
        Me.txtName.Left = 0.7086614!
        Me.txtName.Name = "txtName"
        Me.txtName.Style = "background-color: White; font-size: 9pt; vertical-align: top; ddo-char-set: 1"
        Me.txtName.Text = Nothing
        Me.txtName.Top = 0.0!
        Me.txtName.Width = 2.992126!
        '
        'txtCode
        '
        Me.txtCode.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCode.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCode.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCode.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCode.DataField = "EQUIP_CODE"
        Me.txtCode.Height = 0.3149606!
        Me.txtCode.Left = 0.0!
        Me.txtCode.MultiLine = False
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Style = "background-color: White; font-size: 9pt; vertical-align: middle; white-space: nowr" & _
            "ap; ddo-char-set: 1"
        Me.txtCode.Text = Nothing
        Me.txtCode.Top = 0.0!
        Me.txtCode.Width = 0.7086614!
        '
        'txtAverageH
        '
        Me.txtAverageH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAverageH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAverageH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAverageH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAverageH.DataField = "MONTH"
        Me.txtAverageH.Height = 0.3149606!
        Me.txtAverageH.Left = 3.700788!
        Me.txtAverageH.MultiLine = False
        Me.txtAverageH.Name = "txtAverageH"
        Me.txtAverageH.OutputFormat = resources.GetString("txtAverageH.OutputFormat")
        Me.txtAverageH.Style = "background-color: White; font-size: 9pt; text-align: right; vertical-align: middl" & _
            "e; white-space: nowrap; ddo-char-set: 1"
        Me.txtAverageH.Text = "0"
        Me.txtAverageH.Top = 0.0!
        Me.txtAverageH.Width = 0.984252!
        '
        'txtTotalH
        '
        Me.txtTotalH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalH.DataField = "TOTAL_RUN"
        Me.txtTotalH.Height = 0.3149606!
        Me.txtTotalH.Left = 4.68504!
        Me.txtTotalH.MultiLine = False
        Me.txtTotalH.Name = "txtTotalH"
        Me.txtTotalH.OutputFormat = resources.GetString("txtTotalH.OutputFormat")
        Me.txtTotalH.Style = "background-color: White; font-size: 9pt; text-align: right; vertical-align: middl" & _
            "e; white-space: nowrap; ddo-char-set: 1"
        Me.txtTotalH.Text = "0"
        Me.txtTotalH.Top = 0.0!
        Me.txtTotalH.Width = 0.9842521!
        '
        'txtExpectedH
        '
        Me.txtExpectedH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtExpectedH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtExpectedH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtExpectedH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtExpectedH.DataField = "EXPECTED"
        Me.txtExpectedH.Height = 0.3149606!
        Me.txtExpectedH.Left = 6.653543!
        Me.txtExpectedH.MultiLine = False
        Me.txtExpectedH.Name = "txtExpectedH"
        Me.txtExpectedH.OutputFormat = resources.GetString("txtExpectedH.OutputFormat")
        Me.txtExpectedH.Style = "background-color: White; font-size: 9pt; text-align: right; vertical-align: middl" & _
            "e; white-space: nowrap; ddo-char-set: 1"
        Me.txtExpectedH.Text = "0"
        Me.txtExpectedH.Top = 0.0!
        Me.txtExpectedH.Width = 0.9842521!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblAdmax, Me.Label1, Me.lblPAGE, Me.Label2})
        Me.PageFooter.Height = 0.1968504!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblAdmax
        '
        Me.lblAdmax.Height = 0.1968504!
        Me.lblAdmax.HyperLink = Nothing
        Me.lblAdmax.Left = 0.0!
        Me.lblAdmax.MultiLine = False
        Me.lblAdmax.Name = "lblAdmax"
        Me.lblAdmax.Style = "background-color: White; color: Silver; font-size: 9pt; font-style: italic; vertic" & _
            "al-align: middle; white-space: nowrap"
        Me.lblAdmax.Text = "ADMAX"
        Me.lblAdmax.Top = 0.0!
        Me.lblAdmax.Width = 3.149606!
        '
        'Label1
        '
        Me.Label1.Height = 0.15625!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 3.551968!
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
        Me.lblPAGE.Left = 3.661417!
        Me.lblPAGE.MultiLine = False
        Me.lblPAGE.Name = "lblPAGE"
        Me.lblPAGE.Style = "background-color: White; font-size: 9pt; text-align: center; text-justify: auto; ve" & _
            "rtical-align: middle; white-space: nowrap"
        Me.lblPAGE.Text = "999999"
        Me.lblPAGE.Top = 0.0!
        Me.lblPAGE.Width = 0.5338581!
        '
        'Label2
        '
        Me.Label2.Height = 0.15625!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 4.208662!
        Me.Label2.MultiLine = False
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; te" & _
            "xt-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label2.Text = "-"
        Me.Label2.Top = 0.001574814!
        Me.Label2.Width = 0.09685042!
        '
        'lblDiffTRH
        '
        Me.lblDiffTRH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDiffTRH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDiffTRH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDiffTRH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDiffTRH.Height = 0.4724409!
        Me.lblDiffTRH.HyperLink = Nothing
        Me.lblDiffTRH.Left = 5.669292!
        Me.lblDiffTRH.Name = "lblDiffTRH"
        Me.lblDiffTRH.Style = "background-color: Silver; font-size: 9pt; text-align: center; vertical-align: mid" & _
            "dle"
        Me.lblDiffTRH.Text = "Diff between TRH and WR TRH"
        Me.lblDiffTRH.Top = 0.7086615!
        Me.lblDiffTRH.Width = 0.9842521!
        '
        'txtDiffTRH
        '
        Me.txtDiffTRH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDiffTRH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDiffTRH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDiffTRH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDiffTRH.DataField = "DIFF_TRH"
        Me.txtDiffTRH.Height = 0.3149606!
        Me.txtDiffTRH.Left = 5.669292!
        Me.txtDiffTRH.MultiLine = False
        Me.txtDiffTRH.Name = "txtDiffTRH"
        Me.txtDiffTRH.OutputFormat = resources.GetString("txtDiffTRH.OutputFormat")
        Me.txtDiffTRH.Style = "background-color: White; font-size: 9pt; text-align: right; vertical-align: middl" & _
            "e; white-space: nowrap; ddo-char-set: 1"
        Me.txtDiffTRH.Text = "0"
        Me.txtDiffTRH.Top = 0.0!
        Me.txtDiffTRH.Width = 0.9842521!
        '
        'arEquipRunH
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.677166!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; color: Black; font-fa" & _
                    "mily: ""Arial""; ddo-char-set: 0; font-size: 9pt", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblShipName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAverageH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExpectedH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUpdateOn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAverageH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExpectedH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdmax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDiffTRH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiffTRH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents lblShipName As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCompany As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPrintDate As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHeader As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAdmax As DataDynamics.ActiveReports.Label
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPAGE As DataDynamics.ActiveReports.Label
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents lblCode As DataDynamics.ActiveReports.Label
    Friend WithEvents lblName As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAverageH As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTotalH As DataDynamics.ActiveReports.Label
    Friend WithEvents lblExpectedH As DataDynamics.ActiveReports.Label
    Private WithEvents lblUpdateOn As DataDynamics.ActiveReports.Label
    Private WithEvents txtName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCode As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAverageH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTotalH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtExpectedH As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblDiffTRH As DataDynamics.ActiveReports.Label
    Friend WithEvents txtDiffTRH As DataDynamics.ActiveReports.TextBox
End Class
