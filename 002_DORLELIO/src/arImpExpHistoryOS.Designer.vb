<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class arImpExpHistoryOS
    Inherits DataDynamics.ActiveReports.ActiveReport

    'ActiveReport は Dispose をオーバーライドして、コンポーネント一覧をクリーンアップします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'ActiveReport デザイナで必要です。
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    'メモ: 以下のプロシージャは ActiveReport デザイナで必要です。
    'ActiveReport デザイナを使用して変更できます。
    'コード エディタを使用して変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
         Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arImpExpHistoryOS))
         Me.Detail = New DataDynamics.ActiveReports.Detail
         Me.txtNo = New DataDynamics.ActiveReports.TextBox
         Me.txtStatusOn = New DataDynamics.ActiveReports.TextBox
         Me.txtOuts = New DataDynamics.ActiveReports.TextBox
         Me.txtMonthly = New DataDynamics.ActiveReports.TextBox
         Me.txtRate = New DataDynamics.ActiveReports.TextBox
         Me.TOutsC = New DataDynamics.ActiveReports.TextBox
         Me.txtMonthlyC = New DataDynamics.ActiveReports.TextBox
         Me.txtRateC = New DataDynamics.ActiveReports.TextBox
         Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
         Me.lblHeader = New DataDynamics.ActiveReports.Label
         Me.lblNo = New DataDynamics.ActiveReports.Label
         Me.lblStatusOn = New DataDynamics.ActiveReports.Label
         Me.lblNonCritical = New DataDynamics.ActiveReports.Label
         Me.lblOuts = New DataDynamics.ActiveReports.Label
         Me.lblMothly = New DataDynamics.ActiveReports.Label
         Me.lblRate = New DataDynamics.ActiveReports.Label
         Me.lblCritical = New DataDynamics.ActiveReports.Label
         Me.lblOutsC = New DataDynamics.ActiveReports.Label
         Me.lblMonthlyC = New DataDynamics.ActiveReports.Label
         Me.lblRateC = New DataDynamics.ActiveReports.Label
         Me.lblNote1 = New DataDynamics.ActiveReports.Label
         Me.lblNote2 = New DataDynamics.ActiveReports.Label
         Me.lblNote3 = New DataDynamics.ActiveReports.Label
         Me.lblNote4 = New DataDynamics.ActiveReports.Label
         Me.lblNote5 = New DataDynamics.ActiveReports.Label
         Me.Shape1 = New DataDynamics.ActiveReports.Shape
         Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
         Me.lblTotal = New DataDynamics.ActiveReports.Label
         Me.txtOutsT = New DataDynamics.ActiveReports.TextBox
         Me.txtRateTC = New DataDynamics.ActiveReports.TextBox
         Me.txtMonthlyTC = New DataDynamics.ActiveReports.TextBox
         Me.txtOutsTC = New DataDynamics.ActiveReports.TextBox
         Me.txtRateT = New DataDynamics.ActiveReports.TextBox
         Me.txtMonthlyT = New DataDynamics.ActiveReports.TextBox
         Me.Picture1 = New DataDynamics.ActiveReports.Picture
         CType(Me.txtNo, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.txtStatusOn, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.txtOuts, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.txtMonthly, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.txtRate, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.TOutsC, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.txtMonthlyC, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.txtRateC, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.lblNo, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.lblStatusOn, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.lblNonCritical, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.lblOuts, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.lblMothly, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.lblRate, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.lblCritical, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.lblOutsC, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.lblMonthlyC, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.lblRateC, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.lblNote1, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.lblNote2, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.lblNote3, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.lblNote4, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.lblNote5, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.txtOutsT, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.txtRateTC, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.txtMonthlyTC, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.txtOutsTC, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.txtRateT, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.txtMonthlyT, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
         CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
         '
         'Detail
         '
         Me.Detail.ColumnSpacing = 0.0!
         Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtNo, Me.txtStatusOn, Me.txtOuts, Me.txtMonthly, Me.txtRate, Me.TOutsC, Me.txtMonthlyC, Me.txtRateC})
         Me.Detail.Height = 0.1968504!
         Me.Detail.KeepTogether = True
         Me.Detail.Name = "Detail"
         '
         'txtNo
         '
         Me.txtNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtNo.DataField = "No"
         Me.txtNo.Height = 0.1968504!
         Me.txtNo.Left = 0.0!
         Me.txtNo.MultiLine = False
         Me.txtNo.Name = "txtNo"
         Me.txtNo.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
        "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
         Me.txtNo.Text = "No"
         Me.txtNo.Top = 0.0!
         Me.txtNo.Width = 0.3937007!
         '
         'txtStatusOn
         '
         Me.txtStatusOn.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtStatusOn.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtStatusOn.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtStatusOn.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtStatusOn.DataField = "STATUS_ON"
         Me.txtStatusOn.Height = 0.1968504!
         Me.txtStatusOn.Left = 0.3937007!
         Me.txtStatusOn.MultiLine = False
         Me.txtStatusOn.Name = "txtStatusOn"
         Me.txtStatusOn.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; " & _
        "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
         Me.txtStatusOn.Text = Nothing
         Me.txtStatusOn.Top = 0.0!
         Me.txtStatusOn.Width = 0.9842521!
         '
         'txtOuts
         '
         Me.txtOuts.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtOuts.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtOuts.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtOuts.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtOuts.DataField = "OUTS"
         Me.txtOuts.Height = 0.1968504!
         Me.txtOuts.Left = 1.377953!
         Me.txtOuts.MultiLine = False
         Me.txtOuts.Name = "txtOuts"
         Me.txtOuts.OutputFormat = resources.GetString("txtOuts.OutputFormat")
         Me.txtOuts.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
        "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
         Me.txtOuts.Text = Nothing
         Me.txtOuts.Top = 0.0!
         Me.txtOuts.Width = 0.9842521!
         '
         'txtMonthly
         '
         Me.txtMonthly.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtMonthly.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtMonthly.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtMonthly.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtMonthly.DataField = "MONTHLY"
         Me.txtMonthly.Height = 0.1968504!
         Me.txtMonthly.Left = 2.362205!
         Me.txtMonthly.MultiLine = False
         Me.txtMonthly.Name = "txtMonthly"
         Me.txtMonthly.OutputFormat = resources.GetString("txtMonthly.OutputFormat")
         Me.txtMonthly.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
        "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
         Me.txtMonthly.Text = Nothing
         Me.txtMonthly.Top = 0.0!
         Me.txtMonthly.Width = 0.9842521!
         '
         'txtRate
         '
         Me.txtRate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtRate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtRate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtRate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtRate.DataField = "RATE"
         Me.txtRate.Height = 0.1968504!
         Me.txtRate.Left = 3.346457!
         Me.txtRate.MultiLine = False
         Me.txtRate.Name = "txtRate"
         Me.txtRate.OutputFormat = resources.GetString("txtRate.OutputFormat")
         Me.txtRate.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
        "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
         Me.txtRate.Text = Nothing
         Me.txtRate.Top = 0.0!
         Me.txtRate.Width = 0.984252!
         '
         'TOutsC
         '
         Me.TOutsC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.TOutsC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.TOutsC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.TOutsC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.TOutsC.DataField = "OUTS_C"
         Me.TOutsC.Height = 0.1968504!
         Me.TOutsC.Left = 4.330709!
         Me.TOutsC.MultiLine = False
         Me.TOutsC.Name = "TOutsC"
         Me.TOutsC.OutputFormat = resources.GetString("TOutsC.OutputFormat")
         Me.TOutsC.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
        "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
         Me.TOutsC.Text = Nothing
         Me.TOutsC.Top = 0.0!
         Me.TOutsC.Width = 0.9842521!
         '
         'txtMonthlyC
         '
         Me.txtMonthlyC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtMonthlyC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtMonthlyC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtMonthlyC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtMonthlyC.DataField = "MONTHLY_C"
         Me.txtMonthlyC.Height = 0.1968504!
         Me.txtMonthlyC.Left = 5.31496!
         Me.txtMonthlyC.MultiLine = False
         Me.txtMonthlyC.Name = "txtMonthlyC"
         Me.txtMonthlyC.OutputFormat = resources.GetString("txtMonthlyC.OutputFormat")
         Me.txtMonthlyC.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
        "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
         Me.txtMonthlyC.Text = Nothing
         Me.txtMonthlyC.Top = 0.0!
         Me.txtMonthlyC.Width = 0.9842521!
         '
         'txtRateC
         '
         Me.txtRateC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtRateC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtRateC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtRateC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtRateC.DataField = "RATE_C"
         Me.txtRateC.Height = 0.1968504!
         Me.txtRateC.Left = 6.299212!
         Me.txtRateC.MultiLine = False
         Me.txtRateC.Name = "txtRateC"
         Me.txtRateC.OutputFormat = resources.GetString("txtRateC.OutputFormat")
         Me.txtRateC.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
        "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
         Me.txtRateC.Text = Nothing
         Me.txtRateC.Top = 0.0!
         Me.txtRateC.Width = 0.9842521!
         '
         'GroupHeader1
         '
         Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblHeader, Me.lblNo, Me.lblStatusOn, Me.lblNonCritical, Me.lblOuts, Me.lblMothly, Me.lblRate, Me.lblCritical, Me.lblOutsC, Me.lblMonthlyC, Me.lblRateC, Me.lblNote1, Me.lblNote2, Me.lblNote3, Me.lblNote4, Me.lblNote5, Me.Shape1})
         Me.GroupHeader1.Height = 0.6811024!
         Me.GroupHeader1.KeepTogether = True
         Me.GroupHeader1.Name = "GroupHeader1"
         '
         'lblHeader
         '
         Me.lblHeader.Height = 0.2362205!
         Me.lblHeader.HyperLink = Nothing
         Me.lblHeader.Left = 0.0!
         Me.lblHeader.MultiLine = False
         Me.lblHeader.Name = "lblHeader"
         Me.lblHeader.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: center; vertic" & _
        "al-align: middle; white-space: nowrap; ddo-char-set: 0"
         Me.lblHeader.Text = "Outstanding Rate"
         Me.lblHeader.Top = 0.0!
         Me.lblHeader.Width = 1.968504!
         '
         'lblNo
         '
         Me.lblNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblNo.Height = 0.3937007!
         Me.lblNo.HyperLink = Nothing
         Me.lblNo.Left = 0.0!
         Me.lblNo.Name = "lblNo"
         Me.lblNo.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
        "vertical-align: middle; ddo-char-set: 0"
         Me.lblNo.Text = "No"
         Me.lblNo.Top = 0.2858268!
         Me.lblNo.Width = 0.3937007!
         '
         'lblStatusOn
         '
         Me.lblStatusOn.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblStatusOn.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblStatusOn.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblStatusOn.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblStatusOn.Height = 0.3937007!
         Me.lblStatusOn.HyperLink = Nothing
         Me.lblStatusOn.Left = 0.3937007!
         Me.lblStatusOn.Name = "lblStatusOn"
         Me.lblStatusOn.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
        "vertical-align: middle; ddo-char-set: 0"
         Me.lblStatusOn.Text = "Status On"
         Me.lblStatusOn.Top = 0.2850397!
         Me.lblStatusOn.Width = 0.9842521!
         '
         'lblNonCritical
         '
         Me.lblNonCritical.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblNonCritical.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblNonCritical.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblNonCritical.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblNonCritical.Height = 0.1968504!
         Me.lblNonCritical.HyperLink = Nothing
         Me.lblNonCritical.Left = 1.377953!
         Me.lblNonCritical.Name = "lblNonCritical"
         Me.lblNonCritical.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
        "vertical-align: middle; ddo-char-set: 0"
         Me.lblNonCritical.Text = "Non-Critical"
         Me.lblNonCritical.Top = 0.2858268!
         Me.lblNonCritical.Width = 2.952756!
         '
         'lblOuts
         '
         Me.lblOuts.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblOuts.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblOuts.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblOuts.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblOuts.Height = 0.1968504!
         Me.lblOuts.HyperLink = Nothing
         Me.lblOuts.Left = 1.377953!
         Me.lblOuts.Name = "lblOuts"
         Me.lblOuts.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
        "vertical-align: middle; ddo-char-set: 0"
         Me.lblOuts.Text = "Outstand'g"
         Me.lblOuts.Top = 0.4826773!
         Me.lblOuts.Width = 0.9842521!
         '
         'lblMothly
         '
         Me.lblMothly.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblMothly.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblMothly.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblMothly.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblMothly.Height = 0.1968504!
         Me.lblMothly.HyperLink = Nothing
         Me.lblMothly.Left = 2.362205!
         Me.lblMothly.MultiLine = False
         Me.lblMothly.Name = "lblMothly"
         Me.lblMothly.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
        "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
         Me.lblMothly.Text = "Monthly Planned"
         Me.lblMothly.Top = 0.4818899!
         Me.lblMothly.Width = 0.9842521!
         '
         'lblRate
         '
         Me.lblRate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblRate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblRate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblRate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblRate.Height = 0.1968504!
         Me.lblRate.HyperLink = Nothing
         Me.lblRate.Left = 3.346457!
         Me.lblRate.Name = "lblRate"
         Me.lblRate.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
        "vertical-align: middle; ddo-char-set: 0"
         Me.lblRate.Text = "Rate"
         Me.lblRate.Top = 0.4826773!
         Me.lblRate.Width = 0.9842521!
         '
         'lblCritical
         '
         Me.lblCritical.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblCritical.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblCritical.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblCritical.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblCritical.Height = 0.1968504!
         Me.lblCritical.HyperLink = Nothing
         Me.lblCritical.Left = 4.330709!
         Me.lblCritical.Name = "lblCritical"
         Me.lblCritical.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
        "vertical-align: middle; ddo-char-set: 0"
         Me.lblCritical.Text = "Critical"
         Me.lblCritical.Top = 0.2858269!
         Me.lblCritical.Width = 2.952756!
         '
         'lblOutsC
         '
         Me.lblOutsC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblOutsC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblOutsC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblOutsC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblOutsC.Height = 0.1968504!
         Me.lblOutsC.HyperLink = Nothing
         Me.lblOutsC.Left = 4.330709!
         Me.lblOutsC.Name = "lblOutsC"
         Me.lblOutsC.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
        "vertical-align: middle; ddo-char-set: 0"
         Me.lblOutsC.Text = "Outstand'g"
         Me.lblOutsC.Top = 0.4834647!
         Me.lblOutsC.Width = 0.9842521!
         '
         'lblMonthlyC
         '
         Me.lblMonthlyC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblMonthlyC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblMonthlyC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblMonthlyC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblMonthlyC.Height = 0.1968504!
         Me.lblMonthlyC.HyperLink = Nothing
         Me.lblMonthlyC.Left = 5.314961!
         Me.lblMonthlyC.MultiLine = False
         Me.lblMonthlyC.Name = "lblMonthlyC"
         Me.lblMonthlyC.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
        "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
         Me.lblMonthlyC.Text = "Monthly Planned"
         Me.lblMonthlyC.Top = 0.4826773!
         Me.lblMonthlyC.Width = 0.9842521!
         '
         'lblRateC
         '
         Me.lblRateC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblRateC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblRateC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblRateC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblRateC.Height = 0.1968504!
         Me.lblRateC.HyperLink = Nothing
         Me.lblRateC.Left = 6.299212!
         Me.lblRateC.Name = "lblRateC"
         Me.lblRateC.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
        "vertical-align: middle; ddo-char-set: 0"
         Me.lblRateC.Text = "Rate"
         Me.lblRateC.Top = 0.4834647!
         Me.lblRateC.Width = 0.9842521!
         '
         'lblNote1
         '
         Me.lblNote1.Height = 0.1968504!
         Me.lblNote1.HyperLink = Nothing
         Me.lblNote1.Left = 2.368504!
         Me.lblNote1.MultiLine = False
         Me.lblNote1.Name = "lblNote1"
         Me.lblNote1.Style = "text-align: right; white-space: nowrap"
         Me.lblNote1.Text = "Non-Critical"
         Me.lblNote1.Top = 0.0433071!
         Me.lblNote1.Width = 0.8897638!
         '
         'lblNote2
         '
         Me.lblNote2.Height = 0.1968504!
         Me.lblNote2.HyperLink = Nothing
         Me.lblNote2.Left = 3.265355!
         Me.lblNote2.MultiLine = False
         Me.lblNote2.Name = "lblNote2"
         Me.lblNote2.Style = "color: Green; text-align: right; white-space: nowrap"
         Me.lblNote2.Text = "Green: Rate<1%"
         Me.lblNote2.Top = 0.0433071!
         Me.lblNote2.Width = 0.9956695!
         '
         'lblNote3
         '
         Me.lblNote3.Height = 0.1968504!
         Me.lblNote3.HyperLink = Nothing
         Me.lblNote3.Left = 4.261024!
         Me.lblNote3.MultiLine = False
         Me.lblNote3.Name = "lblNote3"
         Me.lblNote3.Style = "color: Blue; text-align: right; white-space: nowrap"
         Me.lblNote3.Text = "Blue: Rate<3%"
         Me.lblNote3.Top = 0.0433071!
         Me.lblNote3.Width = 0.9956695!
         '
         'lblNote4
         '
         Me.lblNote4.Height = 0.1968504!
         Me.lblNote4.HyperLink = Nothing
         Me.lblNote4.Left = 5.26693!
         Me.lblNote4.MultiLine = False
         Me.lblNote4.Name = "lblNote4"
         Me.lblNote4.Style = "color: Brown; text-align: right; white-space: nowrap"
         Me.lblNote4.Text = "Brown: Rate<6%"
         Me.lblNote4.Top = 0.0433071!
         Me.lblNote4.Width = 0.9956695!
         '
         'lblNote5
         '
         Me.lblNote5.Height = 0.1968504!
         Me.lblNote5.HyperLink = Nothing
         Me.lblNote5.Left = 6.262599!
         Me.lblNote5.MultiLine = False
         Me.lblNote5.Name = "lblNote5"
         Me.lblNote5.Style = "color: Red; text-align: right; white-space: nowrap"
         Me.lblNote5.Text = "Red: Rate>=6%"
         Me.lblNote5.Top = 0.0433071!
         Me.lblNote5.Width = 0.9956695!
         '
         'Shape1
         '
         Me.Shape1.Height = 0.2374016!
         Me.Shape1.Left = 0.0!
         Me.Shape1.Name = "Shape1"
         Me.Shape1.RoundingRadius = 30.0!
         Me.Shape1.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
         Me.Shape1.Top = 2.793968E-09!
         Me.Shape1.Width = 1.968504!
         '
         'GroupFooter1
         '
         Me.GroupFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblTotal, Me.txtOutsT, Me.txtRateTC, Me.txtMonthlyTC, Me.txtOutsTC, Me.txtRateT, Me.txtMonthlyT, Me.Picture1})
         Me.GroupFooter1.Height = 2.732973!
         Me.GroupFooter1.KeepTogether = True
         Me.GroupFooter1.Name = "GroupFooter1"
         '
         'lblTotal
         '
         Me.lblTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.lblTotal.Height = 0.1968504!
         Me.lblTotal.HyperLink = Nothing
         Me.lblTotal.Left = 0.0!
         Me.lblTotal.Name = "lblTotal"
         Me.lblTotal.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
        "vertical-align: middle; ddo-char-set: 0"
         Me.lblTotal.Text = "Total"
         Me.lblTotal.Top = 0.0!
         Me.lblTotal.Width = 1.377953!
         '
         'txtOutsT
         '
         Me.txtOutsT.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtOutsT.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtOutsT.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtOutsT.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtOutsT.Height = 0.1968504!
         Me.txtOutsT.Left = 1.377953!
         Me.txtOutsT.MultiLine = False
         Me.txtOutsT.Name = "txtOutsT"
         Me.txtOutsT.OutputFormat = resources.GetString("txtOutsT.OutputFormat")
         Me.txtOutsT.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
        "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
         Me.txtOutsT.Text = Nothing
         Me.txtOutsT.Top = 0.0!
         Me.txtOutsT.Width = 0.9842521!
         '
         'txtRateTC
         '
         Me.txtRateTC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtRateTC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtRateTC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtRateTC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtRateTC.Height = 0.1968504!
         Me.txtRateTC.Left = 6.299214!
         Me.txtRateTC.MultiLine = False
         Me.txtRateTC.Name = "txtRateTC"
         Me.txtRateTC.OutputFormat = resources.GetString("txtRateTC.OutputFormat")
         Me.txtRateTC.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
        "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
         Me.txtRateTC.Text = Nothing
         Me.txtRateTC.Top = 0.0!
         Me.txtRateTC.Width = 0.9842521!
         '
         'txtMonthlyTC
         '
         Me.txtMonthlyTC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtMonthlyTC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtMonthlyTC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtMonthlyTC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtMonthlyTC.Height = 0.1968504!
         Me.txtMonthlyTC.Left = 5.314962!
         Me.txtMonthlyTC.MultiLine = False
         Me.txtMonthlyTC.Name = "txtMonthlyTC"
         Me.txtMonthlyTC.OutputFormat = resources.GetString("txtMonthlyTC.OutputFormat")
         Me.txtMonthlyTC.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
        "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
         Me.txtMonthlyTC.Text = Nothing
         Me.txtMonthlyTC.Top = 0.0!
         Me.txtMonthlyTC.Width = 0.9842521!
         '
         'txtOutsTC
         '
         Me.txtOutsTC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtOutsTC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtOutsTC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtOutsTC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtOutsTC.Height = 0.1968504!
         Me.txtOutsTC.Left = 4.33071!
         Me.txtOutsTC.MultiLine = False
         Me.txtOutsTC.Name = "txtOutsTC"
         Me.txtOutsTC.OutputFormat = resources.GetString("txtOutsTC.OutputFormat")
         Me.txtOutsTC.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
        "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
         Me.txtOutsTC.Text = Nothing
         Me.txtOutsTC.Top = 0.0!
         Me.txtOutsTC.Width = 0.9842521!
         '
         'txtRateT
         '
         Me.txtRateT.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtRateT.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtRateT.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtRateT.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtRateT.Height = 0.1968504!
         Me.txtRateT.Left = 3.346458!
         Me.txtRateT.MultiLine = False
         Me.txtRateT.Name = "txtRateT"
         Me.txtRateT.OutputFormat = resources.GetString("txtRateT.OutputFormat")
         Me.txtRateT.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
        "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
         Me.txtRateT.Text = Nothing
         Me.txtRateT.Top = 0.0!
         Me.txtRateT.Width = 0.9842521!
         '
         'txtMonthlyT
         '
         Me.txtMonthlyT.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtMonthlyT.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtMonthlyT.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtMonthlyT.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
         Me.txtMonthlyT.Height = 0.1968504!
         Me.txtMonthlyT.Left = 2.362205!
         Me.txtMonthlyT.MultiLine = False
         Me.txtMonthlyT.Name = "txtMonthlyT"
         Me.txtMonthlyT.OutputFormat = resources.GetString("txtMonthlyT.OutputFormat")
         Me.txtMonthlyT.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
        "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
         Me.txtMonthlyT.Text = Nothing
         Me.txtMonthlyT.Top = 0.0!
         Me.txtMonthlyT.Width = 0.9842521!
         '
         'Picture1
         '
         Me.Picture1.Height = 2.372441!
         Me.Picture1.ImageData = Nothing
         Me.Picture1.Left = 0.0!
         Me.Picture1.Name = "Picture1"
         Me.Picture1.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
         Me.Picture1.Top = 0.2980315!
         Me.Picture1.Width = 7.283465!
         '
         'arImpExpHistoryOS
         '
         Me.MasterReport = False
         Me.PageSettings.PaperHeight = 11.0!
         Me.PageSettings.PaperWidth = 8.5!
         Me.PrintWidth = 7.285925!
         Me.Sections.Add(Me.GroupHeader1)
         Me.Sections.Add(Me.Detail)
         Me.Sections.Add(Me.GroupFooter1)
         Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; color: Black; fo" & _
                    "nt-family: ""Arial""; font-size: 9pt; ddo-char-set: 0", "Normal"))
         Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
         Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
         Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
         CType(Me.txtNo, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.txtStatusOn, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.txtOuts, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.txtMonthly, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.txtRate, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.TOutsC, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.txtMonthlyC, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.txtRateC, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.lblNo, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.lblStatusOn, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.lblNonCritical, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.lblOuts, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.lblMothly, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.lblRate, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.lblCritical, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.lblOutsC, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.lblMonthlyC, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.lblRateC, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.lblNote1, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.lblNote2, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.lblNote3, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.lblNote4, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.lblNote5, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.txtOutsT, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.txtRateTC, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.txtMonthlyTC, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.txtOutsTC, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.txtRateT, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.txtMonthlyT, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
         CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents txtNo As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtStatusOn As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtOuts As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtMonthly As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtRate As DataDynamics.ActiveReports.TextBox
    Private WithEvents TOutsC As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtMonthlyC As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtRateC As DataDynamics.ActiveReports.TextBox
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents lblHeader As DataDynamics.ActiveReports.Label
    Private WithEvents lblNo As DataDynamics.ActiveReports.Label
    Private WithEvents lblStatusOn As DataDynamics.ActiveReports.Label
    Private WithEvents lblNonCritical As DataDynamics.ActiveReports.Label
    Private WithEvents lblOuts As DataDynamics.ActiveReports.Label
    Private WithEvents lblMothly As DataDynamics.ActiveReports.Label
    Private WithEvents lblRate As DataDynamics.ActiveReports.Label
    Private WithEvents lblCritical As DataDynamics.ActiveReports.Label
    Private WithEvents lblOutsC As DataDynamics.ActiveReports.Label
    Private WithEvents lblMonthlyC As DataDynamics.ActiveReports.Label
    Private WithEvents lblRateC As DataDynamics.ActiveReports.Label
    Private WithEvents lblNote1 As DataDynamics.ActiveReports.Label
    Private WithEvents lblNote2 As DataDynamics.ActiveReports.Label
    Private WithEvents lblNote3 As DataDynamics.ActiveReports.Label
    Private WithEvents lblNote4 As DataDynamics.ActiveReports.Label
    Private WithEvents lblNote5 As DataDynamics.ActiveReports.Label
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents lblTotal As DataDynamics.ActiveReports.Label
    Private WithEvents txtOutsT As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtRateTC As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtMonthlyTC As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtOutsTC As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtRateT As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtMonthlyT As DataDynamics.ActiveReports.TextBox
    Private WithEvents Picture1 As DataDynamics.ActiveReports.Picture
    Private WithEvents Shape1 As DataDynamics.ActiveReports.Shape
End Class
