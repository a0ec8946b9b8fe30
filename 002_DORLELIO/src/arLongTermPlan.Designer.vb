<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class arLongTermPlan
    Inherits DataDynamics.ActiveReports.ActiveReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'ノート: 以下のプロシージャは Designer に必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arLongTermPlan))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader()
        Me.lblShipName = New DataDynamics.ActiveReports.Label()
        Me.lblHeader = New DataDynamics.ActiveReports.Label()
        Me.lblPrintDate = New DataDynamics.ActiveReports.Label()
        Me.lblCompany = New DataDynamics.ActiveReports.Label()
        Me.lblCode = New DataDynamics.ActiveReports.Label()
        Me.lblItem = New DataDynamics.ActiveReports.Label()
        Me.lblWorkProc = New DataDynamics.ActiveReports.Label()
        Me.lblPIC = New DataDynamics.ActiveReports.Label()
        Me.lblSMS = New DataDynamics.ActiveReports.Label()
        Me.lblWorkerD = New DataDynamics.ActiveReports.Label()
        Me.lblWorkerS = New DataDynamics.ActiveReports.Label()
        Me.lblWorkerL = New DataDynamics.ActiveReports.Label()
        Me.lblInterval = New DataDynamics.ActiveReports.Label()
        Me.lblOD = New DataDynamics.ActiveReports.Label()
        Me.lblM1 = New DataDynamics.ActiveReports.Label()
        Me.lblM2 = New DataDynamics.ActiveReports.Label()
        Me.lblM3 = New DataDynamics.ActiveReports.Label()
        Me.lblM4 = New DataDynamics.ActiveReports.Label()
        Me.lblM5 = New DataDynamics.ActiveReports.Label()
        Me.lblM6 = New DataDynamics.ActiveReports.Label()
        Me.lblM7 = New DataDynamics.ActiveReports.Label()
        Me.lblM8 = New DataDynamics.ActiveReports.Label()
        Me.lblM9 = New DataDynamics.ActiveReports.Label()
        Me.lblM10 = New DataDynamics.ActiveReports.Label()
        Me.lblM11 = New DataDynamics.ActiveReports.Label()
        Me.lblM12 = New DataDynamics.ActiveReports.Label()
        Me.lblLAST = New DataDynamics.ActiveReports.Label()
        Me.lblDUE = New DataDynamics.ActiveReports.Label()
        Me.lblAPP = New DataDynamics.ActiveReports.Label()
        Me.lblUpdateOn = New DataDynamics.ActiveReports.Label()
        Me.lblApproveOn = New DataDynamics.ActiveReports.Label()
        Me.lblApproveDate = New DataDynamics.ActiveReports.Label()
        Me.lblUpdateDate = New DataDynamics.ActiveReports.Label()
        Me.lblApprove = New DataDynamics.ActiveReports.Label()
        Me.lblUpdate = New DataDynamics.ActiveReports.Label()
        Me.lblApproveBy = New DataDynamics.ActiveReports.Label()
        Me.lblUpdateBy = New DataDynamics.ActiveReports.Label()
        Me.lblWDMark = New DataDynamics.ActiveReports.Label()
        Me.lblWCM = New DataDynamics.ActiveReports.Label()
        Me.lblDueMark = New DataDynamics.ActiveReports.Label()
        Me.lblDueM = New DataDynamics.ActiveReports.Label()
        Me.lvlODMark = New DataDynamics.ActiveReports.Label()
        Me.lvlOD = New DataDynamics.ActiveReports.Label()
        Me.lblPPMark = New DataDynamics.ActiveReports.Label()
        Me.lblPP = New DataDynamics.ActiveReports.Label()
        Me.Detail = New DataDynamics.ActiveReports.Detail()
        Me.txtP9 = New DataDynamics.ActiveReports.TextBox()
        Me.txtP10 = New DataDynamics.ActiveReports.TextBox()
        Me.txtP11 = New DataDynamics.ActiveReports.TextBox()
        Me.txtP12 = New DataDynamics.ActiveReports.TextBox()
        Me.txtAPP = New DataDynamics.ActiveReports.TextBox()
        Me.txtECODE = New DataDynamics.ActiveReports.TextBox()
        Me.txtICODE = New DataDynamics.ActiveReports.TextBox()
        Me.txtItemName = New DataDynamics.ActiveReports.TextBox()
        Me.chkWorkProc = New DataDynamics.ActiveReports.CheckBox()
        Me.txtDEPT = New DataDynamics.ActiveReports.TextBox()
        Me.txtPIC = New DataDynamics.ActiveReports.TextBox()
        Me.txtSMS = New DataDynamics.ActiveReports.TextBox()
        Me.chkWorkerD = New DataDynamics.ActiveReports.CheckBox()
        Me.chkWorkerS = New DataDynamics.ActiveReports.CheckBox()
        Me.chkWorkerL = New DataDynamics.ActiveReports.CheckBox()
        Me.txtInterval = New DataDynamics.ActiveReports.TextBox()
        Me.txtUnit = New DataDynamics.ActiveReports.TextBox()
        Me.txtLast = New DataDynamics.ActiveReports.TextBox()
        Me.txtDUE = New DataDynamics.ActiveReports.TextBox()
        Me.txtOD = New DataDynamics.ActiveReports.TextBox()
        Me.txtPOST = New DataDynamics.ActiveReports.TextBox()
        Me.txtP1 = New DataDynamics.ActiveReports.TextBox()
        Me.txtP2 = New DataDynamics.ActiveReports.TextBox()
        Me.txtP3 = New DataDynamics.ActiveReports.TextBox()
        Me.txtP4 = New DataDynamics.ActiveReports.TextBox()
        Me.txtP5 = New DataDynamics.ActiveReports.TextBox()
        Me.txtP6 = New DataDynamics.ActiveReports.TextBox()
        Me.txtP7 = New DataDynamics.ActiveReports.TextBox()
        Me.txtP8 = New DataDynamics.ActiveReports.TextBox()
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter()
        Me.lblAdmax = New DataDynamics.ActiveReports.Label()
        Me.lblPAGE = New DataDynamics.ActiveReports.Label()
        Me.Label1 = New DataDynamics.ActiveReports.Label()
        Me.Label2 = New DataDynamics.ActiveReports.Label()
        CType(Me.lblShipName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWorkProc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPIC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWorkerD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWorkerS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWorkerL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLAST, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDUE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAPP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUpdateOn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblApproveOn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblApproveDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUpdateDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblApprove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblApproveBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUpdateBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWDMark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWCM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDueMark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDueM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lvlODMark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lvlOD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPPMark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAPP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtECODE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtICODE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWorkProc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDEPT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPIC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWorkerD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWorkerS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWorkerL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLast, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDUE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPOST, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdmax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblShipName, Me.lblHeader, Me.lblPrintDate, Me.lblCompany, Me.lblCode, Me.lblItem, Me.lblWorkProc, Me.lblPIC, Me.lblSMS, Me.lblWorkerD, Me.lblWorkerS, Me.lblWorkerL, Me.lblInterval, Me.lblOD, Me.lblM1, Me.lblM2, Me.lblM3, Me.lblM4, Me.lblM5, Me.lblM6, Me.lblM7, Me.lblM8, Me.lblM9, Me.lblM10, Me.lblM11, Me.lblM12, Me.lblLAST, Me.lblDUE, Me.lblAPP, Me.lblUpdateOn, Me.lblApproveOn, Me.lblApproveDate, Me.lblUpdateDate, Me.lblApprove, Me.lblUpdate, Me.lblApproveBy, Me.lblUpdateBy, Me.lblWDMark, Me.lblWCM, Me.lblDueMark, Me.lblDueM, Me.lvlODMark, Me.lvlOD, Me.lblPPMark, Me.lblPP})
        Me.PageHeader.Height = 1.496063!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblShipName
        '
        Me.lblShipName.Height = 0.1968504!
        Me.lblShipName.HyperLink = Nothing
        Me.lblShipName.Left = 0.0!
        Me.lblShipName.MultiLine = False
        Me.lblShipName.Name = "lblShipName"
        Me.lblShipName.Style = "font-family: Arial; font-size: 9.75pt; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblShipName.Text = "lblShipName"
        Me.lblShipName.Top = 0.0!
        Me.lblShipName.Width = 7.874016!
        '
        'lblHeader
        '
        Me.lblHeader.Height = 0.2755906!
        Me.lblHeader.HyperLink = Nothing
        Me.lblHeader.Left = 0.0!
        Me.lblHeader.MultiLine = False
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Style = "font-family: Arial; font-size: 14.25pt; font-weight: bold; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblHeader.Text = "lblHeader"
        Me.lblHeader.Top = 0.5905512!
        Me.lblHeader.Width = 5.07874!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.1968504!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 8.425198!
        Me.lblPrintDate.MultiLine = False
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblPrintDate.Text = "lblPrintDate"
        Me.lblPrintDate.Top = 0.0!
        Me.lblPrintDate.Width = 2.598428!
        '
        'lblCompany
        '
        Me.lblCompany.Height = 0.1968504!
        Me.lblCompany.HyperLink = Nothing
        Me.lblCompany.Left = 7.047245!
        Me.lblCompany.MultiLine = False
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblCompany.Text = "lblCompany"
        Me.lblCompany.Top = 0.1968504!
        Me.lblCompany.Width = 3.976379!
        '
        'lblCode
        '
        Me.lblCode.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Height = 0.3937011!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.2362205!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 1.141732!
        Me.lblCode.Width = 0.6299213!
        '
        'lblItem
        '
        Me.lblItem.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblItem.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblItem.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblItem.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblItem.Height = 0.3937011!
        Me.lblItem.HyperLink = Nothing
        Me.lblItem.Left = 0.8661417!
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblItem.Text = "Item"
        Me.lblItem.Top = 1.141732!
        Me.lblItem.Width = 4.80315!
        '
        'lblWorkProc
        '
        Me.lblWorkProc.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkProc.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkProc.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkProc.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkProc.Height = 0.3937011!
        Me.lblWorkProc.HyperLink = Nothing
        Me.lblWorkProc.Left = 5.669291!
        Me.lblWorkProc.Name = "lblWorkProc"
        Me.lblWorkProc.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblWorkProc.Text = "WP"
        Me.lblWorkProc.Top = 1.141732!
        Me.lblWorkProc.Width = 0.1968508!
        '
        'lblPIC
        '
        Me.lblPIC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Height = 0.1968507!
        Me.lblPIC.HyperLink = Nothing
        Me.lblPIC.Left = 5.86614!
        Me.lblPIC.MultiLine = False
        Me.lblPIC.Name = "lblPIC"
        Me.lblPIC.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblPIC.Text = "PIC"
        Me.lblPIC.Top = 1.141732!
        Me.lblPIC.Width = 0.393703!
        '
        'lblSMS
        '
        Me.lblSMS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Height = 0.1968511!
        Me.lblSMS.HyperLink = Nothing
        Me.lblSMS.Left = 5.86614!
        Me.lblSMS.MultiLine = False
        Me.lblSMS.Name = "lblSMS"
        Me.lblSMS.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblSMS.Text = "SMS"
        Me.lblSMS.Top = 1.338582!
        Me.lblSMS.Width = 0.393703!
        '
        'lblWorkerD
        '
        Me.lblWorkerD.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerD.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerD.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerD.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerD.Height = 0.1968507!
        Me.lblWorkerD.HyperLink = Nothing
        Me.lblWorkerD.Left = 6.259842!
        Me.lblWorkerD.MultiLine = False
        Me.lblWorkerD.Name = "lblWorkerD"
        Me.lblWorkerD.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblWorkerD.Text = "D"
        Me.lblWorkerD.Top = 1.141732!
        Me.lblWorkerD.Width = 0.1968513!
        '
        'lblWorkerS
        '
        Me.lblWorkerS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerS.Height = 0.1968507!
        Me.lblWorkerS.HyperLink = Nothing
        Me.lblWorkerS.Left = 6.456693!
        Me.lblWorkerS.MultiLine = False
        Me.lblWorkerS.Name = "lblWorkerS"
        Me.lblWorkerS.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblWorkerS.Text = "S"
        Me.lblWorkerS.Top = 1.141732!
        Me.lblWorkerS.Width = 0.1968503!
        '
        'lblWorkerL
        '
        Me.lblWorkerL.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerL.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerL.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerL.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerL.Height = 0.1968507!
        Me.lblWorkerL.HyperLink = Nothing
        Me.lblWorkerL.Left = 6.653543!
        Me.lblWorkerL.MultiLine = False
        Me.lblWorkerL.Name = "lblWorkerL"
        Me.lblWorkerL.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblWorkerL.Text = "L"
        Me.lblWorkerL.Top = 1.141732!
        Me.lblWorkerL.Width = 0.1968503!
        '
        'lblInterval
        '
        Me.lblInterval.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblInterval.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblInterval.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblInterval.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblInterval.Height = 0.1968504!
        Me.lblInterval.HyperLink = Nothing
        Me.lblInterval.Left = 6.259842!
        Me.lblInterval.MultiLine = False
        Me.lblInterval.Name = "lblInterval"
        Me.lblInterval.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: center; text-justify: distribute; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblInterval.Text = "Ｉnterval"
        Me.lblInterval.Top = 1.338583!
        Me.lblInterval.Width = 0.5905519!
        '
        'lblOD
        '
        Me.lblOD.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOD.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOD.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOD.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOD.Height = 0.393701!
        Me.lblOD.HyperLink = Nothing
        Me.lblOD.Left = 7.559055!
        Me.lblOD.Name = "lblOD"
        Me.lblOD.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: center; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblOD.Text = ""
        Me.lblOD.Top = 1.141732!
        Me.lblOD.Width = 0.1968503!
        '
        'lblM1
        '
        Me.lblM1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM1.Height = 0.393701!
        Me.lblM1.HyperLink = Nothing
        Me.lblM1.Left = 7.755906!
        Me.lblM1.Name = "lblM1"
        Me.lblM1.Style = "background-color: LightGrey; font-family: Arial; font-size: 6.75pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM1.Text = "後期"
        Me.lblM1.Top = 1.141732!
        Me.lblM1.Width = 0.2755899!
        '
        'lblM2
        '
        Me.lblM2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM2.Height = 0.393701!
        Me.lblM2.HyperLink = Nothing
        Me.lblM2.Left = 8.031496!
        Me.lblM2.Name = "lblM2"
        Me.lblM2.Style = "background-color: LightGrey; font-family: Arial; font-size: 6.75pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM2.Text = "_" & vbCrLf & "Jan"
        Me.lblM2.Top = 1.141732!
        Me.lblM2.Width = 0.2755904!
        '
        'lblM3
        '
        Me.lblM3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM3.Height = 0.393701!
        Me.lblM3.HyperLink = Nothing
        Me.lblM3.Left = 8.307087!
        Me.lblM3.Name = "lblM3"
        Me.lblM3.Style = "background-color: LightGrey; font-family: Arial; font-size: 6.75pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM3.Text = "Feb"
        Me.lblM3.Top = 1.141732!
        Me.lblM3.Width = 0.2755909!
        '
        'lblM4
        '
        Me.lblM4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM4.Height = 0.393701!
        Me.lblM4.HyperLink = Nothing
        Me.lblM4.Left = 8.582678!
        Me.lblM4.Name = "lblM4"
        Me.lblM4.Style = "background-color: LightGrey; font-family: Arial; font-size: 6.75pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM4.Text = "Mar"
        Me.lblM4.Top = 1.141732!
        Me.lblM4.Width = 0.2755909!
        '
        'lblM5
        '
        Me.lblM5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM5.Height = 0.393701!
        Me.lblM5.HyperLink = Nothing
        Me.lblM5.Left = 8.858269!
        Me.lblM5.Name = "lblM5"
        Me.lblM5.Style = "background-color: LightGrey; font-family: Arial; font-size: 6.75pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM5.Text = "Apr"
        Me.lblM5.Top = 1.141732!
        Me.lblM5.Width = 0.2755899!
        '
        'lblM6
        '
        Me.lblM6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM6.Height = 0.393701!
        Me.lblM6.HyperLink = Nothing
        Me.lblM6.Left = 9.133859!
        Me.lblM6.Name = "lblM6"
        Me.lblM6.Style = "background-color: LightGrey; font-family: Arial; font-size: 6.75pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM6.Text = "May"
        Me.lblM6.Top = 1.141732!
        Me.lblM6.Width = 0.2755909!
        '
        'lblM7
        '
        Me.lblM7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM7.Height = 0.393701!
        Me.lblM7.HyperLink = Nothing
        Me.lblM7.Left = 9.40945!
        Me.lblM7.Name = "lblM7"
        Me.lblM7.Style = "background-color: LightGrey; font-family: Arial; font-size: 6.75pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM7.Text = "Jun"
        Me.lblM7.Top = 1.141732!
        Me.lblM7.Width = 0.2755899!
        '
        'lblM8
        '
        Me.lblM8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM8.Height = 0.393701!
        Me.lblM8.HyperLink = Nothing
        Me.lblM8.Left = 9.68504!
        Me.lblM8.Name = "lblM8"
        Me.lblM8.Style = "background-color: LightGrey; font-family: Arial; font-size: 6.75pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM8.Text = "Jul"
        Me.lblM8.Top = 1.141732!
        Me.lblM8.Width = 0.2755909!
        '
        'lblM9
        '
        Me.lblM9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM9.Height = 0.393701!
        Me.lblM9.HyperLink = Nothing
        Me.lblM9.Left = 9.96063!
        Me.lblM9.Name = "lblM9"
        Me.lblM9.Style = "background-color: LightGrey; font-family: Arial; font-size: 6.75pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM9.Text = "Aug"
        Me.lblM9.Top = 1.141732!
        Me.lblM9.Width = 0.2755909!
        '
        'lblM10
        '
        Me.lblM10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM10.Height = 0.393701!
        Me.lblM10.HyperLink = Nothing
        Me.lblM10.Left = 10.23622!
        Me.lblM10.Name = "lblM10"
        Me.lblM10.Style = "background-color: LightGrey; font-family: Arial; font-size: 6.75pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM10.Text = "Sep"
        Me.lblM10.Top = 1.141732!
        Me.lblM10.Width = 0.2755919!
        '
        'lblM11
        '
        Me.lblM11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM11.Height = 0.393701!
        Me.lblM11.HyperLink = Nothing
        Me.lblM11.Left = 10.51181!
        Me.lblM11.Name = "lblM11"
        Me.lblM11.Style = "background-color: LightGrey; font-family: Arial; font-size: 6.75pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM11.Text = "Oct"
        Me.lblM11.Top = 1.141732!
        Me.lblM11.Width = 0.2755919!
        '
        'lblM12
        '
        Me.lblM12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM12.Height = 0.393701!
        Me.lblM12.HyperLink = Nothing
        Me.lblM12.Left = 10.7874!
        Me.lblM12.Name = "lblM12"
        Me.lblM12.Style = "background-color: LightGrey; font-family: Arial; font-size: 6.75pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM12.Text = "Nov"
        Me.lblM12.Top = 1.141732!
        Me.lblM12.Width = 0.2755928!
        '
        'lblLAST
        '
        Me.lblLAST.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblLAST.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblLAST.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblLAST.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblLAST.Height = 0.1968507!
        Me.lblLAST.HyperLink = Nothing
        Me.lblLAST.Left = 6.850394!
        Me.lblLAST.MultiLine = False
        Me.lblLAST.Name = "lblLAST"
        Me.lblLAST.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: center; text-justify: distribute; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblLAST.Text = "Last"
        Me.lblLAST.Top = 1.141732!
        Me.lblLAST.Width = 0.7086616!
        '
        'lblDUE
        '
        Me.lblDUE.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDUE.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDUE.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDUE.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDUE.Height = 0.1968504!
        Me.lblDUE.HyperLink = Nothing
        Me.lblDUE.Left = 6.850394!
        Me.lblDUE.MultiLine = False
        Me.lblDUE.Name = "lblDUE"
        Me.lblDUE.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: center; text-justify: distribute; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblDUE.Text = "Due"
        Me.lblDUE.Top = 1.338583!
        Me.lblDUE.Width = 0.7086616!
        '
        'lblAPP
        '
        Me.lblAPP.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAPP.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAPP.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAPP.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAPP.Height = 0.3937011!
        Me.lblAPP.HyperLink = Nothing
        Me.lblAPP.Left = 0.03937009!
        Me.lblAPP.Name = "lblAPP"
        Me.lblAPP.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: center; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblAPP.Text = ""
        Me.lblAPP.Top = 1.141732!
        Me.lblAPP.Width = 0.1968504!
        '
        'lblUpdateOn
        '
        Me.lblUpdateOn.Height = 0.1968504!
        Me.lblUpdateOn.HyperLink = Nothing
        Me.lblUpdateOn.Left = 9.84252!
        Me.lblUpdateOn.MultiLine = False
        Me.lblUpdateOn.Name = "lblUpdateOn"
        Me.lblUpdateOn.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; text-justify: distribute; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblUpdateOn.Text = "on"
        Me.lblUpdateOn.Top = 0.4330709!
        Me.lblUpdateOn.Width = 0.4330711!
        '
        'lblApproveOn
        '
        Me.lblApproveOn.Height = 0.1968504!
        Me.lblApproveOn.HyperLink = Nothing
        Me.lblApproveOn.Left = 9.84252!
        Me.lblApproveOn.MultiLine = False
        Me.lblApproveOn.Name = "lblApproveOn"
        Me.lblApproveOn.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; text-justify: distribute; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblApproveOn.Text = "on"
        Me.lblApproveOn.Top = 0.6692914!
        Me.lblApproveOn.Width = 0.4330711!
        '
        'lblApproveDate
        '
        Me.lblApproveDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApproveDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApproveDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApproveDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApproveDate.Height = 0.1968504!
        Me.lblApproveDate.HyperLink = Nothing
        Me.lblApproveDate.Left = 10.31496!
        Me.lblApproveDate.MultiLine = False
        Me.lblApproveDate.Name = "lblApproveDate"
        Me.lblApproveDate.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; text-justify: distribute; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblApproveDate.Text = "2010/12/10"
        Me.lblApproveDate.Top = 0.6692914!
        Me.lblApproveDate.Width = 0.708663!
        '
        'lblUpdateDate
        '
        Me.lblUpdateDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblUpdateDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblUpdateDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblUpdateDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblUpdateDate.Height = 0.1968504!
        Me.lblUpdateDate.HyperLink = Nothing
        Me.lblUpdateDate.Left = 10.31496!
        Me.lblUpdateDate.MultiLine = False
        Me.lblUpdateDate.Name = "lblUpdateDate"
        Me.lblUpdateDate.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; text-justify: distribute; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblUpdateDate.Text = "2010/12/10"
        Me.lblUpdateDate.Top = 0.4330709!
        Me.lblUpdateDate.Width = 0.708663!
        '
        'lblApprove
        '
        Me.lblApprove.Height = 0.1968504!
        Me.lblApprove.HyperLink = Nothing
        Me.lblApprove.Left = 6.653543!
        Me.lblApprove.MultiLine = False
        Me.lblApprove.Name = "lblApprove"
        Me.lblApprove.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; text-justify: distribute; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblApprove.Text = "Approved by"
        Me.lblApprove.Top = 0.6692914!
        Me.lblApprove.Width = 1.574802!
        '
        'lblUpdate
        '
        Me.lblUpdate.Height = 0.1968504!
        Me.lblUpdate.HyperLink = Nothing
        Me.lblUpdate.Left = 6.653543!
        Me.lblUpdate.MultiLine = False
        Me.lblUpdate.Name = "lblUpdate"
        Me.lblUpdate.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; text-justify: distribute; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblUpdate.Text = "Updated by"
        Me.lblUpdate.Top = 0.4330709!
        Me.lblUpdate.Width = 1.574803!
        '
        'lblApproveBy
        '
        Me.lblApproveBy.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApproveBy.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApproveBy.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApproveBy.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApproveBy.Height = 0.1968504!
        Me.lblApproveBy.HyperLink = Nothing
        Me.lblApproveBy.Left = 8.267716!
        Me.lblApproveBy.MultiLine = False
        Me.lblApproveBy.Name = "lblApproveBy"
        Me.lblApproveBy.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: left; text-justify: distribute; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblApproveBy.Text = "2010/12/10"
        Me.lblApproveBy.Top = 0.6692914!
        Me.lblApproveBy.Width = 1.535434!
        '
        'lblUpdateBy
        '
        Me.lblUpdateBy.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblUpdateBy.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblUpdateBy.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblUpdateBy.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblUpdateBy.Height = 0.1968504!
        Me.lblUpdateBy.HyperLink = Nothing
        Me.lblUpdateBy.Left = 8.267716!
        Me.lblUpdateBy.MultiLine = False
        Me.lblUpdateBy.Name = "lblUpdateBy"
        Me.lblUpdateBy.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: left; text-justify: distribute; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblUpdateBy.Text = "Chief Engineer"
        Me.lblUpdateBy.Top = 0.4330709!
        Me.lblUpdateBy.Width = 1.535434!
        '
        'lblWDMark
        '
        Me.lblWDMark.Height = 0.1968504!
        Me.lblWDMark.HyperLink = Nothing
        Me.lblWDMark.Left = 7.204719!
        Me.lblWDMark.MultiLine = False
        Me.lblWDMark.Name = "lblWDMark"
        Me.lblWDMark.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9.75pt; font-weight: bold; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblWDMark.Text = "●"
        Me.lblWDMark.Top = 0.9055121!
        Me.lblWDMark.Width = 0.1574803!
        '
        'lblWCM
        '
        Me.lblWCM.Height = 0.1968504!
        Me.lblWCM.HyperLink = Nothing
        Me.lblWCM.Left = 7.362201!
        Me.lblWCM.MultiLine = False
        Me.lblWCM.Name = "lblWCM"
        Me.lblWCM.Style = "background-color: White; font-family: Arial; font-size: 9pt; font-weight: normal; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblWCM.Text = "Work Completion Date"
        Me.lblWCM.Top = 0.9055119!
        Me.lblWCM.Width = 1.299213!
        '
        'lblDueMark
        '
        Me.lblDueMark.Height = 0.1968504!
        Me.lblDueMark.HyperLink = Nothing
        Me.lblDueMark.Left = 8.700782!
        Me.lblDueMark.MultiLine = False
        Me.lblDueMark.Name = "lblDueMark"
        Me.lblDueMark.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9.75pt; font-weight: bold; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblDueMark.Text = "○"
        Me.lblDueMark.Top = 0.9055121!
        Me.lblDueMark.Width = 0.1574803!
        '
        'lblDueM
        '
        Me.lblDueM.Height = 0.1968504!
        Me.lblDueM.HyperLink = Nothing
        Me.lblDueM.Left = 8.858269!
        Me.lblDueM.MultiLine = False
        Me.lblDueM.Name = "lblDueM"
        Me.lblDueM.Style = "background-color: White; font-family: Arial; font-size: 9pt; font-weight: normal; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblDueM.Text = "Due Date"
        Me.lblDueM.Top = 0.9055119!
        Me.lblDueM.Width = 0.5905445!
        '
        'lvlODMark
        '
        Me.lvlODMark.Height = 0.1968504!
        Me.lvlODMark.HyperLink = Nothing
        Me.lvlODMark.Left = 9.48819!
        Me.lvlODMark.MultiLine = False
        Me.lvlODMark.Name = "lvlODMark"
        Me.lvlODMark.Style = "background-color: White; color: Red; font-family: Lucida Sans Unicode; font-size: 11.25pt; font-weight: bold; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lvlODMark.Text = "∗"
        Me.lvlODMark.Top = 0.9055118!
        Me.lvlODMark.Width = 0.1574803!
        '
        'lvlOD
        '
        Me.lvlOD.Height = 0.1968504!
        Me.lvlOD.HyperLink = Nothing
        Me.lvlOD.Left = 9.645669!
        Me.lvlOD.MultiLine = False
        Me.lvlOD.Name = "lvlOD"
        Me.lvlOD.Style = "background-color: White; font-family: Arial; font-size: 9pt; font-weight: normal; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lvlOD.Text = "Over Due"
        Me.lvlOD.Top = 0.9055118!
        Me.lvlOD.Width = 0.5905512!
        '
        'lblPPMark
        '
        Me.lblPPMark.Height = 0.1968504!
        Me.lblPPMark.HyperLink = Nothing
        Me.lblPPMark.Left = 10.27559!
        Me.lblPPMark.MultiLine = False
        Me.lblPPMark.Name = "lblPPMark"
        Me.lblPPMark.Style = "background-color: White; color: Blue; font-family: Lucida Sans Unicode; font-size: 11.25pt; font-weight: bold; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblPPMark.Text = "◆"
        Me.lblPPMark.Top = 0.9055119!
        Me.lblPPMark.Width = 0.1574803!
        '
        'lblPP
        '
        Me.lblPP.Height = 0.1968504!
        Me.lblPP.HyperLink = Nothing
        Me.lblPP.Left = 10.43306!
        Me.lblPP.MultiLine = False
        Me.lblPP.Name = "lblPP"
        Me.lblPP.Style = "background-color: White; font-family: Arial; font-size: 9pt; font-weight: normal; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblPP.Text = "Postpone"
        Me.lblPP.Top = 0.9055119!
        Me.lblPP.Width = 0.5905512!
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtP9, Me.txtP10, Me.txtP11, Me.txtP12, Me.txtAPP, Me.txtECODE, Me.txtICODE, Me.txtItemName, Me.chkWorkProc, Me.txtDEPT, Me.txtPIC, Me.txtSMS, Me.chkWorkerD, Me.chkWorkerS, Me.chkWorkerL, Me.txtInterval, Me.txtUnit, Me.txtLast, Me.txtDUE, Me.txtOD, Me.txtPOST, Me.txtP1, Me.txtP2, Me.txtP3, Me.txtP4, Me.txtP5, Me.txtP6, Me.txtP7, Me.txtP8})
        Me.Detail.Height = 0.3937008!
        Me.Detail.Name = "Detail"
        '
        'txtP9
        '
        Me.txtP9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP9.DataField = "P9"
        Me.txtP9.Height = 0.3937008!
        Me.txtP9.Left = 9.96063!
        Me.txtP9.Name = "txtP9"
        Me.txtP9.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.txtP9.Text = Nothing
        Me.txtP9.Top = 0.0!
        Me.txtP9.Width = 0.2755909!
        '
        'txtP10
        '
        Me.txtP10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP10.DataField = "P10"
        Me.txtP10.Height = 0.3937008!
        Me.txtP10.Left = 10.23622!
        Me.txtP10.Name = "txtP10"
        Me.txtP10.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.txtP10.Text = Nothing
        Me.txtP10.Top = 0.0!
        Me.txtP10.Width = 0.2755919!
        '
        'txtP11
        '
        Me.txtP11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP11.DataField = "P11"
        Me.txtP11.Height = 0.3937008!
        Me.txtP11.Left = 10.51181!
        Me.txtP11.Name = "txtP11"
        Me.txtP11.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.txtP11.Text = Nothing
        Me.txtP11.Top = 0.0!
        Me.txtP11.Width = 0.2755919!
        '
        'txtP12
        '
        Me.txtP12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP12.DataField = "P12"
        Me.txtP12.Height = 0.3937008!
        Me.txtP12.Left = 10.7874!
        Me.txtP12.Name = "txtP12"
        Me.txtP12.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.txtP12.Text = Nothing
        Me.txtP12.Top = 0.0!
        Me.txtP12.Width = 0.2755928!
        '
        'txtAPP
        '
        Me.txtAPP.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAPP.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAPP.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAPP.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAPP.DataField = "APP_FLAG"
        Me.txtAPP.Height = 0.3937008!
        Me.txtAPP.Left = 0.03937054!
        Me.txtAPP.Name = "txtAPP"
        Me.txtAPP.Style = "background-color: White; color: Red; font-family: Arial; font-size: 9pt; text-align: center; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.txtAPP.Text = Nothing
        Me.txtAPP.Top = 0.0!
        Me.txtAPP.Width = 0.1968504!
        '
        'txtECODE
        '
        Me.txtECODE.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtECODE.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECODE.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECODE.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECODE.DataField = "EQUIP_CODE"
        Me.txtECODE.Height = 0.1968504!
        Me.txtECODE.Left = 0.2362209!
        Me.txtECODE.MultiLine = False
        Me.txtECODE.Name = "txtECODE"
        Me.txtECODE.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtECODE.Text = "XXXXXXXX"
        Me.txtECODE.Top = 0.0!
        Me.txtECODE.Width = 0.6299213!
        '
        'txtICODE
        '
        Me.txtICODE.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtICODE.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtICODE.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtICODE.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtICODE.DataField = "ITEM_CODE"
        Me.txtICODE.Height = 0.1968504!
        Me.txtICODE.Left = 0.2362209!
        Me.txtICODE.MultiLine = False
        Me.txtICODE.Name = "txtICODE"
        Me.txtICODE.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtICODE.Text = Nothing
        Me.txtICODE.Top = 0.1968504!
        Me.txtICODE.Width = 0.6299213!
        '
        'txtItemName
        '
        Me.txtItemName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtItemName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtItemName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtItemName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtItemName.CanGrow = False
        Me.txtItemName.DataField = "ITEM_NAME"
        Me.txtItemName.Height = 0.3937008!
        Me.txtItemName.Left = 0.8661417!
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; vertical-align: top; white-space: inherit; ddo-char-set: 0"
        Me.txtItemName.Text = Nothing
        Me.txtItemName.Top = 0.0!
        Me.txtItemName.Width = 4.80315!
        '
        'chkWorkProc
        '
        Me.chkWorkProc.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkProc.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkProc.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkProc.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkProc.CheckAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWorkProc.DataField = "WORK_PROC"
        Me.chkWorkProc.Height = 0.3937008!
        Me.chkWorkProc.Left = 5.669291!
        Me.chkWorkProc.Name = "chkWorkProc"
        Me.chkWorkProc.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; font-weight: bold; ddo-char-set: 0"
        Me.chkWorkProc.Text = ""
        Me.chkWorkProc.Top = 0.0!
        Me.chkWorkProc.Width = 0.1968508!
        '
        'txtDEPT
        '
        Me.txtDEPT.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDEPT.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDEPT.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtDEPT.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDEPT.DataField = "DEPT"
        Me.txtDEPT.Height = 0.1968504!
        Me.txtDEPT.Left = 5.86614!
        Me.txtDEPT.MultiLine = False
        Me.txtDEPT.Name = "txtDEPT"
        Me.txtDEPT.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDEPT.Text = Nothing
        Me.txtDEPT.Top = 0.0!
        Me.txtDEPT.Width = 0.1968522!
        '
        'txtPIC
        '
        Me.txtPIC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPIC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtPIC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPIC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPIC.DataField = "PIC"
        Me.txtPIC.Height = 0.1968504!
        Me.txtPIC.Left = 6.062992!
        Me.txtPIC.MultiLine = False
        Me.txtPIC.Name = "txtPIC"
        Me.txtPIC.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtPIC.Text = "1"
        Me.txtPIC.Top = 0.0!
        Me.txtPIC.Width = 0.1968517!
        '
        'txtSMS
        '
        Me.txtSMS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.DataField = "SMS"
        Me.txtSMS.Height = 0.1968504!
        Me.txtSMS.Left = 5.86614!
        Me.txtSMS.MultiLine = False
        Me.txtSMS.Name = "txtSMS"
        Me.txtSMS.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtSMS.Text = Nothing
        Me.txtSMS.Top = 0.1968504!
        Me.txtSMS.Width = 0.393703!
        '
        'chkWorkerD
        '
        Me.chkWorkerD.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerD.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerD.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerD.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerD.CheckAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWorkerD.DataField = "Worker_D"
        Me.chkWorkerD.Height = 0.1968504!
        Me.chkWorkerD.Left = 6.259842!
        Me.chkWorkerD.Name = "chkWorkerD"
        Me.chkWorkerD.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; font-weight: bold; ddo-char-set: 0"
        Me.chkWorkerD.Text = ""
        Me.chkWorkerD.Top = 0.0!
        Me.chkWorkerD.Width = 0.1968513!
        '
        'chkWorkerS
        '
        Me.chkWorkerS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerS.CheckAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWorkerS.DataField = "Worker_S"
        Me.chkWorkerS.Height = 0.1968504!
        Me.chkWorkerS.Left = 6.456694!
        Me.chkWorkerS.Name = "chkWorkerS"
        Me.chkWorkerS.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; font-weight: bold; ddo-char-set: 0"
        Me.chkWorkerS.Text = ""
        Me.chkWorkerS.Top = 0.0!
        Me.chkWorkerS.Width = 0.1968503!
        '
        'chkWorkerL
        '
        Me.chkWorkerL.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerL.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerL.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerL.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkWorkerL.CheckAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkWorkerL.DataField = "Worker_L"
        Me.chkWorkerL.Height = 0.1968504!
        Me.chkWorkerL.Left = 6.653543!
        Me.chkWorkerL.Name = "chkWorkerL"
        Me.chkWorkerL.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; font-weight: bold; ddo-char-set: 0"
        Me.chkWorkerL.Text = ""
        Me.chkWorkerL.Top = 0.0!
        Me.chkWorkerL.Width = 0.1968503!
        '
        'txtInterval
        '
        Me.txtInterval.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtInterval.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtInterval.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtInterval.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtInterval.DataField = "INTERVAL"
        Me.txtInterval.Height = 0.1968504!
        Me.txtInterval.Left = 6.259842!
        Me.txtInterval.MultiLine = False
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.OutputFormat = resources.GetString("txtInterval.OutputFormat")
        Me.txtInterval.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: right; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtInterval.Text = Nothing
        Me.txtInterval.Top = 0.1968504!
        Me.txtInterval.Width = 0.3937016!
        '
        'txtUnit
        '
        Me.txtUnit.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtUnit.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtUnit.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtUnit.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtUnit.DataField = "UNIT"
        Me.txtUnit.Height = 0.1968504!
        Me.txtUnit.Left = 6.653543!
        Me.txtUnit.MultiLine = False
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtUnit.Text = Nothing
        Me.txtUnit.Top = 0.1968504!
        Me.txtUnit.Width = 0.1968503!
        '
        'txtLast
        '
        Me.txtLast.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtLast.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtLast.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtLast.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtLast.DataField = "LAST_DATE"
        Me.txtLast.Height = 0.1968504!
        Me.txtLast.Left = 6.850395!
        Me.txtLast.MultiLine = False
        Me.txtLast.Name = "txtLast"
        Me.txtLast.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtLast.Text = Nothing
        Me.txtLast.Top = 0.0!
        Me.txtLast.Width = 0.7086611!
        '
        'txtDUE
        '
        Me.txtDUE.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDUE.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDUE.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDUE.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDUE.DataField = "DUE_DATE"
        Me.txtDUE.Height = 0.1968504!
        Me.txtDUE.Left = 6.850395!
        Me.txtDUE.MultiLine = False
        Me.txtDUE.Name = "txtDUE"
        Me.txtDUE.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDUE.Text = Nothing
        Me.txtDUE.Top = 0.1968504!
        Me.txtDUE.Width = 0.7086616!
        '
        'txtOD
        '
        Me.txtOD.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOD.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOD.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOD.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOD.DataField = "OD"
        Me.txtOD.Height = 0.3937008!
        Me.txtOD.Left = 7.559055!
        Me.txtOD.Name = "txtOD"
        Me.txtOD.Style = "background-color: White; color: Red; font-family: Lucida Sans Unicode; font-size: 11.25pt; font-weight: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.txtOD.Text = "∗"
        Me.txtOD.Top = 0.0!
        Me.txtOD.Width = 0.1968503!
        '
        'txtPOST
        '
        Me.txtPOST.DataField = "POST"
        Me.txtPOST.Height = 0.03937006!
        Me.txtPOST.Left = 7.637795!
        Me.txtPOST.MultiLine = False
        Me.txtPOST.Name = "txtPOST"
        Me.txtPOST.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPOST.Text = "P"
        Me.txtPOST.Top = 0.2755906!
        Me.txtPOST.Visible = False
        Me.txtPOST.Width = 0.03937006!
        '
        'txtP1
        '
        Me.txtP1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP1.DataField = "P1"
        Me.txtP1.Height = 0.3937008!
        Me.txtP1.Left = 7.755907!
        Me.txtP1.Name = "txtP1"
        Me.txtP1.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.txtP1.Text = Nothing
        Me.txtP1.Top = 0.0!
        Me.txtP1.Width = 0.2755899!
        '
        'txtP2
        '
        Me.txtP2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP2.DataField = "P2"
        Me.txtP2.Height = 0.3937008!
        Me.txtP2.Left = 8.031496!
        Me.txtP2.Name = "txtP2"
        Me.txtP2.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.txtP2.Text = Nothing
        Me.txtP2.Top = 0.0!
        Me.txtP2.Width = 0.2755904!
        '
        'txtP3
        '
        Me.txtP3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP3.DataField = "P3"
        Me.txtP3.Height = 0.3937008!
        Me.txtP3.Left = 8.307087!
        Me.txtP3.Name = "txtP3"
        Me.txtP3.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.txtP3.Text = Nothing
        Me.txtP3.Top = 0.0!
        Me.txtP3.Width = 0.2755909!
        '
        'txtP4
        '
        Me.txtP4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP4.DataField = "P4"
        Me.txtP4.Height = 0.3937008!
        Me.txtP4.Left = 8.582678!
        Me.txtP4.Name = "txtP4"
        Me.txtP4.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.txtP4.Text = Nothing
        Me.txtP4.Top = 0.0!
        Me.txtP4.Width = 0.2755909!
        '
        'txtP5
        '
        Me.txtP5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP5.DataField = "P5"
        Me.txtP5.Height = 0.3937008!
        Me.txtP5.Left = 8.858269!
        Me.txtP5.Name = "txtP5"
        Me.txtP5.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.txtP5.Text = Nothing
        Me.txtP5.Top = 0.0!
        Me.txtP5.Width = 0.2755899!
        '
        'txtP6
        '
        Me.txtP6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP6.DataField = "P6"
        Me.txtP6.Height = 0.3937008!
        Me.txtP6.Left = 9.133859!
        Me.txtP6.Name = "txtP6"
        Me.txtP6.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.txtP6.Text = Nothing
        Me.txtP6.Top = 0.0!
        Me.txtP6.Width = 0.2755909!
        '
        'txtP7
        '
        Me.txtP7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP7.DataField = "P7"
        Me.txtP7.Height = 0.3937008!
        Me.txtP7.Left = 9.40945!
        Me.txtP7.Name = "txtP7"
        Me.txtP7.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.txtP7.Text = Nothing
        Me.txtP7.Top = 0.0!
        Me.txtP7.Width = 0.2755899!
        '
        'txtP8
        '
        Me.txtP8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP8.DataField = "P8"
        Me.txtP8.Height = 0.3937008!
        Me.txtP8.Left = 9.68504!
        Me.txtP8.Name = "txtP8"
        Me.txtP8.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9.75pt; font-weight: bold; text-align: center; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.txtP8.Text = Nothing
        Me.txtP8.Top = 0.0!
        Me.txtP8.Width = 0.2755909!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblAdmax, Me.lblPAGE, Me.Label1, Me.Label2})
        Me.PageFooter.Height = 0.2165354!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblAdmax
        '
        Me.lblAdmax.Height = 0.1968504!
        Me.lblAdmax.HyperLink = Nothing
        Me.lblAdmax.Left = 0.0!
        Me.lblAdmax.MultiLine = False
        Me.lblAdmax.Name = "lblAdmax"
        Me.lblAdmax.Style = "background-color: White; color: Silver; font-size: 9pt; font-style: italic; vertical-align: middle; white-space: nowrap"
        Me.lblAdmax.Text = "ADMAX"
        Me.lblAdmax.Top = 0.0!
        Me.lblAdmax.Width = 3.937008!
        '
        'lblPAGE
        '
        Me.lblPAGE.Height = 0.1574804!
        Me.lblPAGE.HyperLink = Nothing
        Me.lblPAGE.Left = 5.236221!
        Me.lblPAGE.MultiLine = False
        Me.lblPAGE.Name = "lblPAGE"
        Me.lblPAGE.Style = "background-color: White; font-size: 9pt; text-align: center; text-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.lblPAGE.Text = "999999"
        Me.lblPAGE.Top = 0.0393697!
        Me.lblPAGE.Width = 0.5511808!
        '
        'Label1
        '
        Me.Label1.Height = 0.1574804!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 5.118111!
        Me.Label1.MultiLine = False
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; text-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label1.Text = "-"
        Me.Label1.Top = 0.0393697!
        Me.Label1.Width = 0.1181107!
        '
        'Label2
        '
        Me.Label2.Height = 0.1574803!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 5.787402!
        Me.Label2.MultiLine = False
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; text-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label2.Text = "-"
        Me.Label2.Top = 0.0393697!
        Me.Label2.Width = 0.1181102!
        '
        'arLongTermPlan
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 11.10236!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblShipName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWorkProc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPIC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWorkerD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWorkerS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWorkerL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLAST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDUE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAPP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUpdateOn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblApproveOn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblApproveDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUpdateDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblApprove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblApproveBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUpdateBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWDMark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWCM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDueMark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDueM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lvlODMark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lvlOD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPPMark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAPP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtECODE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtICODE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtItemName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWorkProc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDEPT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPIC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWorkerD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWorkerS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWorkerL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLast, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDUE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPOST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdmax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    Friend WithEvents lblShipName As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHeader As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPrintDate As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCompany As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCode As DataDynamics.ActiveReports.Label
    Friend WithEvents lblItem As DataDynamics.ActiveReports.Label
    Friend WithEvents lblWorkProc As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPIC As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSMS As DataDynamics.ActiveReports.Label
    Friend WithEvents lblWorkerD As DataDynamics.ActiveReports.Label
    Friend WithEvents lblWorkerS As DataDynamics.ActiveReports.Label
    Friend WithEvents lblWorkerL As DataDynamics.ActiveReports.Label
    Friend WithEvents lblInterval As DataDynamics.ActiveReports.Label
    Friend WithEvents lblM1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblM2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblM3 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblM4 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblM5 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblM6 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblM7 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblM8 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblM9 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblM10 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblM11 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblM12 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAdmax As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPAGE As DataDynamics.ActiveReports.Label
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblOD As DataDynamics.ActiveReports.Label
    Friend WithEvents lblLAST As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDUE As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAPP As DataDynamics.ActiveReports.Label
    Friend WithEvents lblUpdateOn As DataDynamics.ActiveReports.Label
    Friend WithEvents lblApproveOn As DataDynamics.ActiveReports.Label
    Friend WithEvents lblApproveDate As DataDynamics.ActiveReports.Label
    Friend WithEvents lblUpdateDate As DataDynamics.ActiveReports.Label
    Friend WithEvents lblUpdateBy As DataDynamics.ActiveReports.Label
    Friend WithEvents lblApproveBy As DataDynamics.ActiveReports.Label
    Friend WithEvents lblApprove As DataDynamics.ActiveReports.Label
    Friend WithEvents lblUpdate As DataDynamics.ActiveReports.Label
    Private WithEvents lblWDMark As DataDynamics.ActiveReports.Label
    Friend WithEvents lblWCM As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDueMark As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDueM As DataDynamics.ActiveReports.Label
    Friend WithEvents lvlODMark As DataDynamics.ActiveReports.Label
    Friend WithEvents lvlOD As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPPMark As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPP As DataDynamics.ActiveReports.Label
    Friend WithEvents txtECODE As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtICODE As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtItemName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents chkWorkProc As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents txtDEPT As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPIC As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSMS As DataDynamics.ActiveReports.TextBox
    Friend WithEvents chkWorkerD As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents chkWorkerS As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents chkWorkerL As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents txtInterval As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtUnit As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtP1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtP2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtP3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtP4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtP5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtP6 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtP7 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtP8 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtP9 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtP10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtP11 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtP12 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtOD As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtLast As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDUE As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAPP As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPOST As DataDynamics.ActiveReports.TextBox
End Class
