<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class arEquipRunH2
    Inherits DataDynamics.ActiveReports.ActiveReport

    'ActiveReport はコンポーネント デザイナのサポートに必要です。
    'Visual Studio を使用して変更してください。コード エディタを使用して
    'これを変更しないでください。

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Mybase.Dispose(disposing)
    End Sub
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter

    'メモ: 以下のプロシージャは ActiveReports デザイナと互換性があります。
    'これはコード エディタを使用して変更できます。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arEquipRunH2))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.lblShipName = New DataDynamics.ActiveReports.Label
        Me.lblCompany = New DataDynamics.ActiveReports.Label
        Me.lblPrintDate = New DataDynamics.ActiveReports.Label
        Me.lblHeader = New DataDynamics.ActiveReports.Label
        Me.lblCode = New DataDynamics.ActiveReports.Label
        Me.lblName = New DataDynamics.ActiveReports.Label
        Me.lblActualH = New DataDynamics.ActiveReports.Label
        Me.lblTotalH = New DataDynamics.ActiveReports.Label
        Me.lblExpectedH = New DataDynamics.ActiveReports.Label
        Me.lblUpdateOn = New DataDynamics.ActiveReports.Label
        Me.lblExpectedV = New DataDynamics.ActiveReports.Label
        Me.lblExpectedR = New DataDynamics.ActiveReports.Label
        Me.chkRate = New DataDynamics.ActiveReports.CheckBox
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtName = New DataDynamics.ActiveReports.TextBox
        Me.txtCode = New DataDynamics.ActiveReports.TextBox
        Me.txtActualH = New DataDynamics.ActiveReports.TextBox
        Me.txtDiffTRH = New DataDynamics.ActiveReports.TextBox
        Me.txtExpectedH = New DataDynamics.ActiveReports.TextBox
        Me.txtRunRate = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.lblAdmax = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.lblPAGE = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.lblDiffTRH = New DataDynamics.ActiveReports.Label
        Me.txtTotalH = New DataDynamics.ActiveReports.TextBox
        CType(Me.lblShipName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblActualH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExpectedH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUpdateOn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExpectedV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExpectedR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtActualH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiffTRH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExpectedH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRunRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdmax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDiffTRH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblShipName, Me.lblCompany, Me.lblPrintDate, Me.lblHeader, Me.lblCode, Me.lblName, Me.lblActualH, Me.lblTotalH, Me.lblExpectedH, Me.lblUpdateOn, Me.lblExpectedV, Me.lblExpectedR, Me.chkRate, Me.lblDiffTRH})
        Me.PageHeader.Height = 1.181102!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblShipName
        '
        Me.lblShipName.Height = 0.1968504!
        Me.lblShipName.HyperLink = Nothing
        Me.lblShipName.Left = 0!
        Me.lblShipName.MultiLine = False
        Me.lblShipName.Name = "lblShipName"
        Me.lblShipName.Style = "font-family: Arial; font-size: 9.75pt; vertical-align: middle; white-space: nowra" & _
            "p; ddo-char-set: 0"
        Me.lblShipName.Text = "lblShipName"
        Me.lblShipName.Top = 0!
        Me.lblShipName.Width = 6.496063!
        '
        'lblCompany
        '
        Me.lblCompany.Height = 0.1968504!
        Me.lblCompany.HyperLink = Nothing
        Me.lblCompany.Left = 3.700788!
        Me.lblCompany.MultiLine = False
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; w" & _
            "hite-space: nowrap; ddo-char-set: 0"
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
        Me.lblPrintDate.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; w" & _
            "hite-space: nowrap; ddo-char-set: 0"
        Me.lblPrintDate.Text = "Date : 2010/06/25"
        Me.lblPrintDate.Top = 0!
        Me.lblPrintDate.Width = 1.181102!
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
        Me.lblCode.Left = 0!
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
        Me.lblName.Width = 3.023623!
        '
        'lblActualH
        '
        Me.lblActualH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblActualH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblActualH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblActualH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblActualH.Height = 0.4724409!
        Me.lblActualH.HyperLink = Nothing
        Me.lblActualH.Left = 3.732284!
        Me.lblActualH.Name = "lblActualH"
        Me.lblActualH.Style = "background-color: Silver; font-size: 9pt; text-align: center; vertical-align: mid" & _
            "dle"
        Me.lblActualH.Text = "Actual" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Run Hours" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Prev." & _
            " Month" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblActualH.Top = 0.7086615!
        Me.lblActualH.Width = 0.7874016!
        '
        'lblTotalH
        '
        Me.lblTotalH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalH.Height = 0.4724409!
        Me.lblTotalH.HyperLink = Nothing
        Me.lblTotalH.Left = 4.519685!
        Me.lblTotalH.Name = "lblTotalH"
        Me.lblTotalH.Style = "background-color: Silver; font-size: 9pt; text-align: center; vertical-align: mid" & _
            "dle"
        Me.lblTotalH.Text = "Total" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Run Hours"
        Me.lblTotalH.Top = 0.7086615!
        Me.lblTotalH.Width = 0.7874016!
        '
        'lblExpectedH
        '
        Me.lblExpectedH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExpectedH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExpectedH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExpectedH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExpectedH.Height = 0.2677165!
        Me.lblExpectedH.HyperLink = Nothing
        Me.lblExpectedH.Left = 6.094488!
        Me.lblExpectedH.Name = "lblExpectedH"
        Me.lblExpectedH.Style = "background-color: Silver; font-size: 8.25pt; text-align: center; vertical-align:" & _
            " middle"
        Me.lblExpectedH.Text = "Expected Run Hours" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Next Month"
        Me.lblExpectedH.Top = 0.7086614!
        Me.lblExpectedH.Width = 1.575591!
        '
        'lblUpdateOn
        '
        Me.lblUpdateOn.Height = 0.1850394!
        Me.lblUpdateOn.HyperLink = Nothing
        Me.lblUpdateOn.Left = 0.7086615!
        Me.lblUpdateOn.Name = "lblUpdateOn"
        Me.lblUpdateOn.Style = "font-size: 9pt; text-align: left"
        Me.lblUpdateOn.Text = "Total Run Hours Update On : 2010/06/25"
        Me.lblUpdateOn.Top = 0.5236221!
        Me.lblUpdateOn.Width = 3.59685!
        '
        'lblExpectedV
        '
        Me.lblExpectedV.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExpectedV.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExpectedV.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExpectedV.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExpectedV.Height = 0.2047244!
        Me.lblExpectedV.HyperLink = Nothing
        Me.lblExpectedV.Left = 6.094488!
        Me.lblExpectedV.Name = "lblExpectedV"
        Me.lblExpectedV.Style = "background-color: Silver; font-size: 9pt; text-align: center; vertical-align: mid" & _
            "dle"
        Me.lblExpectedV.Text = "Value"
        Me.lblExpectedV.Top = 0.976378!
        Me.lblExpectedV.Width = 0.7874016!
        '
        'lblExpectedR
        '
        Me.lblExpectedR.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExpectedR.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExpectedR.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExpectedR.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExpectedR.Height = 0.2047244!
        Me.lblExpectedR.HyperLink = Nothing
        Me.lblExpectedR.Left = 6.88189!
        Me.lblExpectedR.Name = "lblExpectedR"
        Me.lblExpectedR.Style = "background-color: Silver; font-size: 9pt; text-align: center; vertical-align: mid" & _
            "dle"
        Me.lblExpectedR.Text = "Rate (%)"
        Me.lblExpectedR.Top = 0.976378!
        Me.lblExpectedR.Width = 0.7874014!
        '
        'chkRate
        '
        Me.chkRate.Height = 0.1458333!
        Me.chkRate.Left = 6.176378!
        Me.chkRate.Name = "chkRate"
        Me.chkRate.Style = "font-size: 8.25pt"
        Me.chkRate.Text = "Rate conversion is used."
        Me.chkRate.Top = 0.5102363!
        Me.chkRate.Width = 1.461418!
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtName, Me.txtCode, Me.txtActualH, Me.txtDiffTRH, Me.txtExpectedH, Me.txtRunRate, Me.txtTotalH})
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
        Me.txtName.Top = 0!
        Me.txtName.Width = 3.023623!
        '
        'txtCode
        '
        Me.txtCode.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCode.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCode.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCode.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCode.DataField = "EQUIP_CODE"
        Me.txtCode.Height = 0.3149606!
        Me.txtCode.Left = 0!
        Me.txtCode.MultiLine = False
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Style = "background-color: White; font-size: 9pt; vertical-align: middle; white-space: no" & _
            "wrap; ddo-char-set: 1"
        Me.txtCode.Text = Nothing
        Me.txtCode.Top = 0!
        Me.txtCode.Width = 0.7086614!
        '
        'txtActualH
        '
        Me.txtActualH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtActualH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtActualH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtActualH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtActualH.DataField = "MONTH"
        Me.txtActualH.Height = 0.3149606!
        Me.txtActualH.Left = 3.732284!
        Me.txtActualH.MultiLine = False
        Me.txtActualH.Name = "txtActualH"
        Me.txtActualH.OutputFormat = resources.GetString("txtActualH.OutputFormat")
        Me.txtActualH.Style = "background-color: White; font-size: 9pt; text-align: right; vertical-align: midd" & _
            "le; white-space: nowrap; ddo-char-set: 1"
        Me.txtActualH.Text = "0"
        Me.txtActualH.Top = 0!
        Me.txtActualH.Width = 0.7874016!
        '
        'txtDiffTRH
        '
        Me.txtDiffTRH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDiffTRH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDiffTRH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDiffTRH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDiffTRH.DataField = "DIFF_TRH"
        Me.txtDiffTRH.Height = 0.3149606!
        Me.txtDiffTRH.Left = 5.307086!
        Me.txtDiffTRH.MultiLine = False
        Me.txtDiffTRH.Name = "txtDiffTRH"
        Me.txtDiffTRH.OutputFormat = resources.GetString("txtDiffTRH.OutputFormat")
        Me.txtDiffTRH.Style = "background-color: White; font-size: 9pt; text-align: right; vertical-align: midd" & _
            "le; white-space: nowrap; ddo-char-set: 1"
        Me.txtDiffTRH.Text = "0"
        Me.txtDiffTRH.Top = 0!
        Me.txtDiffTRH.Width = 0.7874016!
        '
        'txtExpectedH
        '
        Me.txtExpectedH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtExpectedH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtExpectedH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtExpectedH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtExpectedH.DataField = "EXPECTED"
        Me.txtExpectedH.Height = 0.3149606!
        Me.txtExpectedH.Left = 6.094488!
        Me.txtExpectedH.MultiLine = False
        Me.txtExpectedH.Name = "txtExpectedH"
        Me.txtExpectedH.OutputFormat = resources.GetString("txtExpectedH.OutputFormat")
        Me.txtExpectedH.Style = "background-color: White; font-size: 9pt; text-align: right; vertical-align: midd" & _
            "le; white-space: nowrap; ddo-char-set: 1"
        Me.txtExpectedH.Text = "0"
        Me.txtExpectedH.Top = 0!
        Me.txtExpectedH.Width = 0.7874016!
        '
        'txtRunRate
        '
        Me.txtRunRate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtRunRate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtRunRate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtRunRate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtRunRate.DataField = "RATE"
        Me.txtRunRate.Height = 0.3149606!
        Me.txtRunRate.Left = 6.88189!
        Me.txtRunRate.MultiLine = False
        Me.txtRunRate.Name = "txtRunRate"
        Me.txtRunRate.OutputFormat = resources.GetString("txtRunRate.OutputFormat")
        Me.txtRunRate.Style = "background-color: White; font-size: 9pt; text-align: right; vertical-align: midd" & _
            "le; white-space: nowrap; ddo-char-set: 1"
        Me.txtRunRate.Text = "0"
        Me.txtRunRate.Top = 0!
        Me.txtRunRate.Width = 0.7874014!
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
        Me.lblAdmax.Left = 0!
        Me.lblAdmax.MultiLine = False
        Me.lblAdmax.Name = "lblAdmax"
        Me.lblAdmax.Style = "background-color: White; color: Silver; font-size: 9pt; font-style: italic; verti" & _
            "cal-align: middle; white-space: nowrap"
        Me.lblAdmax.Text = "ADMAX"
        Me.lblAdmax.Top = 0!
        Me.lblAdmax.Width = 3.149606!
        '
        'Label1
        '
        Me.Label1.Height = 0.15625!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 3.551968!
        Me.Label1.MultiLine = False
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; t" & _
            "ext-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label1.Text = "-"
        Me.Label1.Top = 0!
        Me.Label1.Width = 0.09685042!
        '
        'lblPAGE
        '
        Me.lblPAGE.Height = 0.15625!
        Me.lblPAGE.HyperLink = Nothing
        Me.lblPAGE.Left = 3.661417!
        Me.lblPAGE.MultiLine = False
        Me.lblPAGE.Name = "lblPAGE"
        Me.lblPAGE.Style = "background-color: White; font-size: 9pt; text-align: center; text-justify: auto; v" & _
            "ertical-align: middle; white-space: nowrap"
        Me.lblPAGE.Text = "999999"
        Me.lblPAGE.Top = 0!
        Me.lblPAGE.Width = 0.5338581!
        '
        'Label2
        '
        Me.Label2.Height = 0.15625!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 4.208662!
        Me.Label2.MultiLine = False
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; t" & _
            "ext-justify: auto; vertical-align: middle; white-space: nowrap"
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
        Me.lblDiffTRH.Left = 5.307087!
        Me.lblDiffTRH.Name = "lblDiffTRH"
        Me.lblDiffTRH.Style = "background-color: Silver; font-size: 9pt; text-align: center; vertical-align: mid" & _
            "dle"
        Me.lblDiffTRH.Text = "Diff between TRH and WR TRH"
        Me.lblDiffTRH.Top = 0.7086615!
        Me.lblDiffTRH.Width = 0.7874014!
        '
        'txtTotalH
        '
        Me.txtTotalH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalH.DataField = "TOTAL_RUN"
        Me.txtTotalH.Height = 0.3149606!
        Me.txtTotalH.Left = 4.519685!
        Me.txtTotalH.MultiLine = False
        Me.txtTotalH.Name = "txtTotalH"
        Me.txtTotalH.OutputFormat = resources.GetString("txtTotalH.OutputFormat")
        Me.txtTotalH.Style = "background-color: White; font-size: 9pt; text-align: right; vertical-align: midd" & _
            "le; white-space: nowrap; ddo-char-set: 1"
        Me.txtTotalH.Text = "0"
        Me.txtTotalH.Top = 0!
        Me.txtTotalH.Width = 0.7874014!
        '
        'arEquipRunH2
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.677166!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; color: Black; f" & _
                    "ont-family: ""Arial""; ddo-char-set: 0; font-size: 9pt", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblShipName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblActualH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExpectedH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUpdateOn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExpectedV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExpectedR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtActualH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiffTRH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExpectedH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRunRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdmax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDiffTRH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalH, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents lblActualH As DataDynamics.ActiveReports.Label
    Friend WithEvents lblTotalH As DataDynamics.ActiveReports.Label
    Friend WithEvents lblExpectedH As DataDynamics.ActiveReports.Label
    Private WithEvents lblUpdateOn As DataDynamics.ActiveReports.Label
    Private WithEvents txtName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCode As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtActualH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDiffTRH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtExpectedH As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblExpectedV As DataDynamics.ActiveReports.Label
    Private WithEvents lblExpectedR As DataDynamics.ActiveReports.Label
    Private WithEvents txtRunRate As DataDynamics.ActiveReports.TextBox
    Private WithEvents chkRate As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents lblDiffTRH As DataDynamics.ActiveReports.Label
    Friend WithEvents txtTotalH As DataDynamics.ActiveReports.TextBox
End Class
