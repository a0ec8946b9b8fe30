Partial Class arOutstandingRateH
    Inherits DataDynamics.ActiveReports.ActiveReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arOutstandingRateH))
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
        Me.lblY1 = New DataDynamics.ActiveReports.Label()
        Me.lblM1 = New DataDynamics.ActiveReports.Label()
        Me.lblY2 = New DataDynamics.ActiveReports.Label()
        Me.lblM2 = New DataDynamics.ActiveReports.Label()
        Me.lblY3 = New DataDynamics.ActiveReports.Label()
        Me.lblM3 = New DataDynamics.ActiveReports.Label()
        Me.lblY4 = New DataDynamics.ActiveReports.Label()
        Me.lblM4 = New DataDynamics.ActiveReports.Label()
        Me.lblY5 = New DataDynamics.ActiveReports.Label()
        Me.lblM5 = New DataDynamics.ActiveReports.Label()
        Me.lblY6 = New DataDynamics.ActiveReports.Label()
        Me.lblM6 = New DataDynamics.ActiveReports.Label()
        Me.lblY7 = New DataDynamics.ActiveReports.Label()
        Me.lblM7 = New DataDynamics.ActiveReports.Label()
        Me.lblY8 = New DataDynamics.ActiveReports.Label()
        Me.lblM8 = New DataDynamics.ActiveReports.Label()
        Me.lblY9 = New DataDynamics.ActiveReports.Label()
        Me.lblM9 = New DataDynamics.ActiveReports.Label()
        Me.lblY10 = New DataDynamics.ActiveReports.Label()
        Me.lblM10 = New DataDynamics.ActiveReports.Label()
        Me.lblY11 = New DataDynamics.ActiveReports.Label()
        Me.lblM11 = New DataDynamics.ActiveReports.Label()
        Me.lblY12 = New DataDynamics.ActiveReports.Label()
        Me.lblM12 = New DataDynamics.ActiveReports.Label()
        Me.lblNote = New DataDynamics.ActiveReports.Label()
        Me.Detail = New DataDynamics.ActiveReports.Detail()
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
        Me.txtC1 = New DataDynamics.ActiveReports.TextBox()
        Me.txtP1 = New DataDynamics.ActiveReports.TextBox()
        Me.txtC2 = New DataDynamics.ActiveReports.TextBox()
        Me.txtP2 = New DataDynamics.ActiveReports.TextBox()
        Me.txtC3 = New DataDynamics.ActiveReports.TextBox()
        Me.txtP3 = New DataDynamics.ActiveReports.TextBox()
        Me.txtC4 = New DataDynamics.ActiveReports.TextBox()
        Me.txtP4 = New DataDynamics.ActiveReports.TextBox()
        Me.txtC5 = New DataDynamics.ActiveReports.TextBox()
        Me.txtP5 = New DataDynamics.ActiveReports.TextBox()
        Me.txtC6 = New DataDynamics.ActiveReports.TextBox()
        Me.txtP6 = New DataDynamics.ActiveReports.TextBox()
        Me.txtC7 = New DataDynamics.ActiveReports.TextBox()
        Me.txtP7 = New DataDynamics.ActiveReports.TextBox()
        Me.txtC8 = New DataDynamics.ActiveReports.TextBox()
        Me.txtP8 = New DataDynamics.ActiveReports.TextBox()
        Me.txtC9 = New DataDynamics.ActiveReports.TextBox()
        Me.txtP9 = New DataDynamics.ActiveReports.TextBox()
        Me.txtC10 = New DataDynamics.ActiveReports.TextBox()
        Me.txtP10 = New DataDynamics.ActiveReports.TextBox()
        Me.txtC11 = New DataDynamics.ActiveReports.TextBox()
        Me.txtP11 = New DataDynamics.ActiveReports.TextBox()
        Me.txtC12 = New DataDynamics.ActiveReports.TextBox()
        Me.txtP12 = New DataDynamics.ActiveReports.TextBox()
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter()
        Me.lblTotal = New DataDynamics.ActiveReports.Label()
        Me.lblOutstanding = New DataDynamics.ActiveReports.Label()
        Me.lblPlanned = New DataDynamics.ActiveReports.Label()
        Me.lblPer = New DataDynamics.ActiveReports.Label()
        Me.txtTC1 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTP1 = New DataDynamics.ActiveReports.TextBox()
        Me.txtPE1 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTC2 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTP2 = New DataDynamics.ActiveReports.TextBox()
        Me.txtPE2 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTC3 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTP3 = New DataDynamics.ActiveReports.TextBox()
        Me.txtPE3 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTC4 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTP4 = New DataDynamics.ActiveReports.TextBox()
        Me.txtPE4 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTC5 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTP5 = New DataDynamics.ActiveReports.TextBox()
        Me.txtPE5 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTC6 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTP6 = New DataDynamics.ActiveReports.TextBox()
        Me.txtPE6 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTC7 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTP7 = New DataDynamics.ActiveReports.TextBox()
        Me.txtPE7 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTC8 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTP8 = New DataDynamics.ActiveReports.TextBox()
        Me.txtPE8 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTC9 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTP9 = New DataDynamics.ActiveReports.TextBox()
        Me.txtPE9 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTC10 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTP10 = New DataDynamics.ActiveReports.TextBox()
        Me.txtPE10 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTC11 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTP11 = New DataDynamics.ActiveReports.TextBox()
        Me.txtPE11 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTC12 = New DataDynamics.ActiveReports.TextBox()
        Me.txtTP12 = New DataDynamics.ActiveReports.TextBox()
        Me.txtPE12 = New DataDynamics.ActiveReports.TextBox()
        Me.lblLorrora = New DataDynamics.ActiveReports.Label()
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
        CType(Me.lblY1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblY2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblY3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblY4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblY5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblY6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblY7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblY8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblY9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblY10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblY11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblY12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNote, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.txtC1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtC2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtC3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtC4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtC5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtC6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtC7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtC8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtC9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtC10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtC11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtC12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOutstanding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPlanned, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTC1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTP1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPE1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTC2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTP2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPE2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTC3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTP3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPE3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTC4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTP4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPE4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTC5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTP5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPE5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTC6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTP6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPE6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTC7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTP7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPE7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTC8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTP8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPE8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTC9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTP9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPE9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTC10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTP10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPE10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTC11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTP11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPE11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTC12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTP12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPE12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLorrora, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblShipName, Me.lblHeader, Me.lblPrintDate, Me.lblCompany, Me.lblCode, Me.lblItem, Me.lblWorkProc, Me.lblPIC, Me.lblSMS, Me.lblWorkerD, Me.lblWorkerS, Me.lblWorkerL, Me.lblInterval, Me.lblY1, Me.lblM1, Me.lblY2, Me.lblM2, Me.lblY3, Me.lblM3, Me.lblY4, Me.lblM4, Me.lblY5, Me.lblM5, Me.lblY6, Me.lblM6, Me.lblY7, Me.lblM7, Me.lblY8, Me.lblM8, Me.lblY9, Me.lblM9, Me.lblY10, Me.lblM10, Me.lblY11, Me.lblM11, Me.lblY12, Me.lblM12, Me.lblNote})
        Me.PageHeader.Height = 1.062992!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblShipName
        '
        Me.lblShipName.Height = 0.1968504!
        Me.lblShipName.HyperLink = Nothing
        Me.lblShipName.Left = 0.0!
        Me.lblShipName.MultiLine = false
        Me.lblShipName.Name = "lblShipName"
        Me.lblShipName.Style = "font-family: Arial; font-size: 9.75pt; vertical-align: middle; white-space: nowrap" & _
    "; ddo-char-set: 0"
        Me.lblShipName.Text = "lblShipName"
        Me.lblShipName.Top = 0.0!
        Me.lblShipName.Width = 7.874016!
        '
        'lblHeader
        '
        Me.lblHeader.Height = 0.2362204!
        Me.lblHeader.HyperLink = Nothing
        Me.lblHeader.Left = 0.0!
        Me.lblHeader.MultiLine = false
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Style = "font-family: Arial; font-size: 14.25pt; font-weight: bold; vertical-align: middle;" & _
    " white-space: nowrap; ddo-char-set: 0"
        Me.lblHeader.Text = "lblHeader"
        Me.lblHeader.Top = 0.3937008!
        Me.lblHeader.Width = 5.07874!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.1968504!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 8.425198!
        Me.lblPrintDate.MultiLine = false
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; wh" & _
    "ite-space: nowrap; ddo-char-set: 0"
        Me.lblPrintDate.Text = "lblPrintDate"
        Me.lblPrintDate.Top = 0.0!
        Me.lblPrintDate.Width = 2.598425!
        '
        'lblCompany
        '
        Me.lblCompany.Height = 0.1968504!
        Me.lblCompany.HyperLink = Nothing
        Me.lblCompany.Left = 5.905512!
        Me.lblCompany.MultiLine = false
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; wh" & _
    "ite-space: nowrap; ddo-char-set: 0"
        Me.lblCompany.Text = "lblCompany"
        Me.lblCompany.Top = 0.1968504!
        Me.lblCompany.Width = 5.11811!
        '
        'lblCode
        '
        Me.lblCode.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Height = 0.3937007!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.0!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 0.6692914!
        Me.lblCode.Width = 0.6299213!
        '
        'lblItem
        '
        Me.lblItem.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblItem.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblItem.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblItem.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblItem.Height = 0.3937008!
        Me.lblItem.HyperLink = Nothing
        Me.lblItem.Left = 0.6299213!
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblItem.Text = "Item"
        Me.lblItem.Top = 0.6692914!
        Me.lblItem.Width = 4.488189!
        '
        'lblWorkProc
        '
        Me.lblWorkProc.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkProc.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkProc.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkProc.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkProc.Height = 0.3937008!
        Me.lblWorkProc.HyperLink = Nothing
        Me.lblWorkProc.Left = 5.118111!
        Me.lblWorkProc.Name = "lblWorkProc"
        Me.lblWorkProc.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblWorkProc.Text = "WP"
        Me.lblWorkProc.Top = 0.6692914!
        Me.lblWorkProc.Width = 0.1968503!
        '
        'lblPIC
        '
        Me.lblPIC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Height = 0.1968504!
        Me.lblPIC.HyperLink = Nothing
        Me.lblPIC.Left = 5.31496!
        Me.lblPIC.MultiLine = false
        Me.lblPIC.Name = "lblPIC"
        Me.lblPIC.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblPIC.Text = "PIC"
        Me.lblPIC.Top = 0.6692914!
        Me.lblPIC.Width = 0.3937011!
        '
        'lblSMS
        '
        Me.lblSMS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Height = 0.1968503!
        Me.lblSMS.HyperLink = Nothing
        Me.lblSMS.Left = 5.31496!
        Me.lblSMS.MultiLine = false
        Me.lblSMS.Name = "lblSMS"
        Me.lblSMS.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblSMS.Text = "SMS"
        Me.lblSMS.Top = 0.8661418!
        Me.lblSMS.Width = 0.3937011!
        '
        'lblWorkerD
        '
        Me.lblWorkerD.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerD.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerD.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerD.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerD.Height = 0.1968504!
        Me.lblWorkerD.HyperLink = Nothing
        Me.lblWorkerD.Left = 5.708662!
        Me.lblWorkerD.MultiLine = false
        Me.lblWorkerD.Name = "lblWorkerD"
        Me.lblWorkerD.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblWorkerD.Text = "D"
        Me.lblWorkerD.Top = 0.6692914!
        Me.lblWorkerD.Width = 0.1968503!
        '
        'lblWorkerS
        '
        Me.lblWorkerS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerS.Height = 0.1968504!
        Me.lblWorkerS.HyperLink = Nothing
        Me.lblWorkerS.Left = 5.905512!
        Me.lblWorkerS.MultiLine = false
        Me.lblWorkerS.Name = "lblWorkerS"
        Me.lblWorkerS.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblWorkerS.Text = "S"
        Me.lblWorkerS.Top = 0.6692914!
        Me.lblWorkerS.Width = 0.1968503!
        '
        'lblWorkerL
        '
        Me.lblWorkerL.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerL.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerL.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerL.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerL.Height = 0.1968504!
        Me.lblWorkerL.HyperLink = Nothing
        Me.lblWorkerL.Left = 6.102363!
        Me.lblWorkerL.MultiLine = false
        Me.lblWorkerL.Name = "lblWorkerL"
        Me.lblWorkerL.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblWorkerL.Text = "L"
        Me.lblWorkerL.Top = 0.6692914!
        Me.lblWorkerL.Width = 0.1968503!
        '
        'lblInterval
        '
        Me.lblInterval.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblInterval.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblInterval.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblInterval.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblInterval.Height = 0.1968503!
        Me.lblInterval.HyperLink = Nothing
        Me.lblInterval.Left = 5.708662!
        Me.lblInterval.MultiLine = false
        Me.lblInterval.Name = "lblInterval"
        Me.lblInterval.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; text-justify: distribute; vertical-align: middle; white-space: nowrap; ddo-c" & _
    "har-set: 0"
        Me.lblInterval.Text = "Interval"
        Me.lblInterval.Top = 0.8661418!
        Me.lblInterval.Width = 0.5905514!
        '
        'lblY1
        '
        Me.lblY1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY1.Height = 0.1968504!
        Me.lblY1.HyperLink = Nothing
        Me.lblY1.Left = 6.299212!
        Me.lblY1.MultiLine = false
        Me.lblY1.Name = "lblY1"
        Me.lblY1.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblY1.Text = ""
        Me.lblY1.Top = 0.6692914!
        Me.lblY1.Width = 0.3937016!
        '
        'lblM1
        '
        Me.lblM1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM1.Height = 0.1968505!
        Me.lblM1.HyperLink = Nothing
        Me.lblM1.Left = 6.299212!
        Me.lblM1.MultiLine = false
        Me.lblM1.Name = "lblM1"
        Me.lblM1.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM1.Text = ""
        Me.lblM1.Top = 0.8661417!
        Me.lblM1.Width = 0.3937016!
        '
        'lblY2
        '
        Me.lblY2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY2.Height = 0.1968504!
        Me.lblY2.HyperLink = Nothing
        Me.lblY2.Left = 6.692914!
        Me.lblY2.MultiLine = false
        Me.lblY2.Name = "lblY2"
        Me.lblY2.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblY2.Text = ""
        Me.lblY2.Top = 0.6692914!
        Me.lblY2.Width = 0.3937011!
        '
        'lblM2
        '
        Me.lblM2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM2.Height = 0.1968505!
        Me.lblM2.HyperLink = Nothing
        Me.lblM2.Left = 6.692914!
        Me.lblM2.MultiLine = false
        Me.lblM2.Name = "lblM2"
        Me.lblM2.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM2.Text = ""
        Me.lblM2.Top = 0.8661417!
        Me.lblM2.Width = 0.3937011!
        '
        'lblY3
        '
        Me.lblY3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY3.Height = 0.1968504!
        Me.lblY3.HyperLink = Nothing
        Me.lblY3.Left = 7.086615!
        Me.lblY3.MultiLine = false
        Me.lblY3.Name = "lblY3"
        Me.lblY3.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblY3.Text = ""
        Me.lblY3.Top = 0.6692914!
        Me.lblY3.Width = 0.3937006!
        '
        'lblM3
        '
        Me.lblM3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM3.Height = 0.1968505!
        Me.lblM3.HyperLink = Nothing
        Me.lblM3.Left = 7.086615!
        Me.lblM3.MultiLine = false
        Me.lblM3.Name = "lblM3"
        Me.lblM3.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM3.Text = ""
        Me.lblM3.Top = 0.8661417!
        Me.lblM3.Width = 0.3937006!
        '
        'lblY4
        '
        Me.lblY4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY4.Height = 0.1968504!
        Me.lblY4.HyperLink = Nothing
        Me.lblY4.Left = 7.480316!
        Me.lblY4.MultiLine = false
        Me.lblY4.Name = "lblY4"
        Me.lblY4.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblY4.Text = ""
        Me.lblY4.Top = 0.6692914!
        Me.lblY4.Width = 0.3937006!
        '
        'lblM4
        '
        Me.lblM4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM4.Height = 0.1968505!
        Me.lblM4.HyperLink = Nothing
        Me.lblM4.Left = 7.480316!
        Me.lblM4.MultiLine = false
        Me.lblM4.Name = "lblM4"
        Me.lblM4.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM4.Text = ""
        Me.lblM4.Top = 0.8661417!
        Me.lblM4.Width = 0.3937006!
        '
        'lblY5
        '
        Me.lblY5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY5.Height = 0.1968504!
        Me.lblY5.HyperLink = Nothing
        Me.lblY5.Left = 7.874016!
        Me.lblY5.MultiLine = false
        Me.lblY5.Name = "lblY5"
        Me.lblY5.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblY5.Text = ""
        Me.lblY5.Top = 0.6692914!
        Me.lblY5.Width = 0.3937011!
        '
        'lblM5
        '
        Me.lblM5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM5.Height = 0.1968503!
        Me.lblM5.HyperLink = Nothing
        Me.lblM5.Left = 7.874016!
        Me.lblM5.MultiLine = false
        Me.lblM5.Name = "lblM5"
        Me.lblM5.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM5.Text = ""
        Me.lblM5.Top = 0.8661418!
        Me.lblM5.Width = 0.3937006!
        '
        'lblY6
        '
        Me.lblY6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY6.Height = 0.1968504!
        Me.lblY6.HyperLink = Nothing
        Me.lblY6.Left = 8.267716!
        Me.lblY6.MultiLine = false
        Me.lblY6.Name = "lblY6"
        Me.lblY6.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblY6.Text = ""
        Me.lblY6.Top = 0.6692914!
        Me.lblY6.Width = 0.3937006!
        '
        'lblM6
        '
        Me.lblM6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM6.Height = 0.1968503!
        Me.lblM6.HyperLink = Nothing
        Me.lblM6.Left = 8.267716!
        Me.lblM6.MultiLine = false
        Me.lblM6.Name = "lblM6"
        Me.lblM6.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM6.Text = ""
        Me.lblM6.Top = 0.8661418!
        Me.lblM6.Width = 0.3937006!
        '
        'lblY7
        '
        Me.lblY7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY7.Height = 0.1968504!
        Me.lblY7.HyperLink = Nothing
        Me.lblY7.Left = 8.661413!
        Me.lblY7.MultiLine = false
        Me.lblY7.Name = "lblY7"
        Me.lblY7.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblY7.Text = ""
        Me.lblY7.Top = 0.6692914!
        Me.lblY7.Width = 0.3937054!
        '
        'lblM7
        '
        Me.lblM7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM7.Height = 0.1968505!
        Me.lblM7.HyperLink = Nothing
        Me.lblM7.Left = 8.661413!
        Me.lblM7.MultiLine = false
        Me.lblM7.Name = "lblM7"
        Me.lblM7.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM7.Text = ""
        Me.lblM7.Top = 0.8661417!
        Me.lblM7.Width = 0.3937054!
        '
        'lblY8
        '
        Me.lblY8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY8.Height = 0.1968504!
        Me.lblY8.HyperLink = Nothing
        Me.lblY8.Left = 9.055109!
        Me.lblY8.MultiLine = false
        Me.lblY8.Name = "lblY8"
        Me.lblY8.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblY8.Text = ""
        Me.lblY8.Top = 0.6692914!
        Me.lblY8.Width = 0.3937101!
        '
        'lblM8
        '
        Me.lblM8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM8.Height = 0.1968505!
        Me.lblM8.HyperLink = Nothing
        Me.lblM8.Left = 9.055109!
        Me.lblM8.MultiLine = false
        Me.lblM8.Name = "lblM8"
        Me.lblM8.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM8.Text = ""
        Me.lblM8.Top = 0.8661417!
        Me.lblM8.Width = 0.3937101!
        '
        'lblY9
        '
        Me.lblY9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY9.Height = 0.1968504!
        Me.lblY9.HyperLink = Nothing
        Me.lblY9.Left = 9.448807!
        Me.lblY9.MultiLine = false
        Me.lblY9.Name = "lblY9"
        Me.lblY9.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblY9.Text = ""
        Me.lblY9.Top = 0.6692914!
        Me.lblY9.Width = 0.393714!
        '
        'lblM9
        '
        Me.lblM9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM9.Height = 0.1968503!
        Me.lblM9.HyperLink = Nothing
        Me.lblM9.Left = 9.448819!
        Me.lblM9.MultiLine = false
        Me.lblM9.Name = "lblM9"
        Me.lblM9.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM9.Text = ""
        Me.lblM9.Top = 0.8661418!
        Me.lblM9.Width = 0.3937006!
        '
        'lblY10
        '
        Me.lblY10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY10.Height = 0.1968504!
        Me.lblY10.HyperLink = Nothing
        Me.lblY10.Left = 9.842505!
        Me.lblY10.MultiLine = false
        Me.lblY10.Name = "lblY10"
        Me.lblY10.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblY10.Text = ""
        Me.lblY10.Top = 0.6692914!
        Me.lblY10.Width = 0.3937149!
        '
        'lblM10
        '
        Me.lblM10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM10.Height = 0.1968503!
        Me.lblM10.HyperLink = Nothing
        Me.lblM10.Left = 9.84252!
        Me.lblM10.MultiLine = false
        Me.lblM10.Name = "lblM10"
        Me.lblM10.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM10.Text = ""
        Me.lblM10.Top = 0.8661418!
        Me.lblM10.Width = 0.3937006!
        '
        'lblY11
        '
        Me.lblY11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY11.Height = 0.1968504!
        Me.lblY11.HyperLink = Nothing
        Me.lblY11.Left = 10.2362!
        Me.lblY11.MultiLine = false
        Me.lblY11.Name = "lblY11"
        Me.lblY11.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblY11.Text = ""
        Me.lblY11.Top = 0.6692914!
        Me.lblY11.Width = 0.3937206!
        '
        'lblM11
        '
        Me.lblM11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM11.Height = 0.1968505!
        Me.lblM11.HyperLink = Nothing
        Me.lblM11.Left = 10.2362!
        Me.lblM11.MultiLine = false
        Me.lblM11.Name = "lblM11"
        Me.lblM11.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM11.Text = ""
        Me.lblM11.Top = 0.8661417!
        Me.lblM11.Width = 0.3937206!
        '
        'lblY12
        '
        Me.lblY12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblY12.Height = 0.1968504!
        Me.lblY12.HyperLink = Nothing
        Me.lblY12.Left = 10.6299!
        Me.lblY12.MultiLine = false
        Me.lblY12.Name = "lblY12"
        Me.lblY12.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblY12.Text = ""
        Me.lblY12.Top = 0.6692914!
        Me.lblY12.Width = 0.3937225!
        '
        'lblM12
        '
        Me.lblM12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM12.Height = 0.1968505!
        Me.lblM12.HyperLink = Nothing
        Me.lblM12.Left = 10.6299!
        Me.lblM12.MultiLine = false
        Me.lblM12.Name = "lblM12"
        Me.lblM12.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblM12.Text = ""
        Me.lblM12.Top = 0.8661417!
        Me.lblM12.Width = 0.3937225!
        '
        'lblNote
        '
        Me.lblNote.Height = 0.1968504!
        Me.lblNote.HyperLink = Nothing
        Me.lblNote.Left = 5.905512!
        Me.lblNote.MultiLine = false
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; wh" & _
    "ite-space: nowrap; ddo-char-set: 0"
        Me.lblNote.Text = "Left:Outstanding Right:Planned"
        Me.lblNote.Top = 0.4330709!
        Me.lblNote.Width = 5.118111!
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtECODE, Me.txtICODE, Me.txtItemName, Me.chkWorkProc, Me.txtDEPT, Me.txtPIC, Me.txtSMS, Me.chkWorkerD, Me.chkWorkerS, Me.chkWorkerL, Me.txtInterval, Me.txtUnit, Me.txtC1, Me.txtP1, Me.txtC2, Me.txtP2, Me.txtC3, Me.txtP3, Me.txtC4, Me.txtP4, Me.txtC5, Me.txtP5, Me.txtC6, Me.txtP6, Me.txtC7, Me.txtP7, Me.txtC8, Me.txtP8, Me.txtC9, Me.txtP9, Me.txtC10, Me.txtP10, Me.txtC11, Me.txtP11, Me.txtC12, Me.txtP12})
        Me.Detail.Height = 0.3937008!
        Me.Detail.Name = "Detail"
        '
        'txtECODE
        '
        Me.txtECODE.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtECODE.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECODE.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECODE.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECODE.DataField = "EQUIP_CODE"
        Me.txtECODE.Height = 0.1968504!
        Me.txtECODE.Left = 0.0!
        Me.txtECODE.MultiLine = false
        Me.txtECODE.Name = "txtECODE"
        Me.txtECODE.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; vertical-align: m" & _
    "iddle; white-space: nowrap; ddo-char-set: 0"
        Me.txtECODE.Text = Nothing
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
        Me.txtICODE.Left = 0.0!
        Me.txtICODE.MultiLine = false
        Me.txtICODE.Name = "txtICODE"
        Me.txtICODE.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; vertical-align: m" & _
    "iddle; white-space: nowrap; ddo-char-set: 0"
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
        Me.txtItemName.DataField = "ITEM_NAME"
        Me.txtItemName.Height = 0.3937008!
        Me.txtItemName.Left = 0.6299213!
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; vertical-align: " & _
    "top; white-space: inherit; ddo-char-set: 0"
        Me.txtItemName.Text = Nothing
        Me.txtItemName.Top = 0.0!
        Me.txtItemName.Width = 4.488189!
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
        Me.chkWorkProc.Left = 5.118111!
        Me.chkWorkProc.Name = "chkWorkProc"
        Me.chkWorkProc.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; font-weight: bol" & _
    "d; ddo-char-set: 0"
        Me.chkWorkProc.Text = ""
        Me.chkWorkProc.Top = 0.0!
        Me.chkWorkProc.Width = 0.1968503!
        '
        'txtDEPT
        '
        Me.txtDEPT.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDEPT.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDEPT.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtDEPT.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDEPT.DataField = "DEPT"
        Me.txtDEPT.Height = 0.1968504!
        Me.txtDEPT.Left = 5.31496!
        Me.txtDEPT.MultiLine = false
        Me.txtDEPT.Name = "txtDEPT"
        Me.txtDEPT.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: cente" & _
    "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDEPT.Text = Nothing
        Me.txtDEPT.Top = 0.0!
        Me.txtDEPT.Width = 0.1968508!
        '
        'txtPIC
        '
        Me.txtPIC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPIC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtPIC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPIC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPIC.DataField = "PIC"
        Me.txtPIC.Height = 0.1968504!
        Me.txtPIC.Left = 5.511811!
        Me.txtPIC.MultiLine = false
        Me.txtPIC.Name = "txtPIC"
        Me.txtPIC.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: right;" & _
    " vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtPIC.Text = Nothing
        Me.txtPIC.Top = 0.0!
        Me.txtPIC.Width = 0.1968508!
        '
        'txtSMS
        '
        Me.txtSMS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.DataField = "SMS"
        Me.txtSMS.Height = 0.1968504!
        Me.txtSMS.Left = 5.31496!
        Me.txtSMS.MultiLine = false
        Me.txtSMS.Name = "txtSMS"
        Me.txtSMS.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: cente" & _
    "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtSMS.Text = Nothing
        Me.txtSMS.Top = 0.1968504!
        Me.txtSMS.Width = 0.3937011!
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
        Me.chkWorkerD.Left = 5.708662!
        Me.chkWorkerD.Name = "chkWorkerD"
        Me.chkWorkerD.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; font-weight: bol" & _
    "d; ddo-char-set: 0"
        Me.chkWorkerD.Text = ""
        Me.chkWorkerD.Top = 0.0!
        Me.chkWorkerD.Width = 0.1968503!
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
        Me.chkWorkerS.Left = 5.905512!
        Me.chkWorkerS.Name = "chkWorkerS"
        Me.chkWorkerS.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; font-weight: bol" & _
    "d; ddo-char-set: 0"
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
        Me.chkWorkerL.Left = 6.102363!
        Me.chkWorkerL.Name = "chkWorkerL"
        Me.chkWorkerL.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; font-weight: bol" & _
    "d; ddo-char-set: 0"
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
        Me.txtInterval.Left = 5.708662!
        Me.txtInterval.MultiLine = false
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtInterval.Text = Nothing
        Me.txtInterval.Top = 0.1968504!
        Me.txtInterval.Width = 0.3937006!
        '
        'txtUnit
        '
        Me.txtUnit.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtUnit.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtUnit.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtUnit.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtUnit.DataField = "UNIT"
        Me.txtUnit.Height = 0.1968504!
        Me.txtUnit.Left = 6.102363!
        Me.txtUnit.MultiLine = false
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: cente" & _
    "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtUnit.Text = Nothing
        Me.txtUnit.Top = 0.1968504!
        Me.txtUnit.Width = 0.1968503!
        '
        'txtC1
        '
        Me.txtC1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtC1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC1.DataField = "CNT1"
        Me.txtC1.Height = 0.3937008!
        Me.txtC1.Left = 6.299213!
        Me.txtC1.MultiLine = false
        Me.txtC1.Name = "txtC1"
        Me.txtC1.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtC1.Text = Nothing
        Me.txtC1.Top = 0.0!
        Me.txtC1.Width = 0.1968504!
        '
        'txtP1
        '
        Me.txtP1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtP1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP1.DataField = "PLN1"
        Me.txtP1.Height = 0.3937008!
        Me.txtP1.Left = 6.496063!
        Me.txtP1.MultiLine = false
        Me.txtP1.Name = "txtP1"
        Me.txtP1.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtP1.Text = Nothing
        Me.txtP1.Top = 0.0!
        Me.txtP1.Width = 0.1968504!
        '
        'txtC2
        '
        Me.txtC2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtC2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC2.DataField = "CNT2"
        Me.txtC2.Height = 0.3937008!
        Me.txtC2.Left = 6.692914!
        Me.txtC2.MultiLine = false
        Me.txtC2.Name = "txtC2"
        Me.txtC2.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtC2.Text = Nothing
        Me.txtC2.Top = 0.0!
        Me.txtC2.Width = 0.1968504!
        '
        'txtP2
        '
        Me.txtP2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtP2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP2.DataField = "PLN2"
        Me.txtP2.Height = 0.3937008!
        Me.txtP2.Left = 6.889764!
        Me.txtP2.MultiLine = false
        Me.txtP2.Name = "txtP2"
        Me.txtP2.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtP2.Text = Nothing
        Me.txtP2.Top = 0.0!
        Me.txtP2.Width = 0.1968504!
        '
        'txtC3
        '
        Me.txtC3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtC3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC3.DataField = "CNT3"
        Me.txtC3.Height = 0.3937008!
        Me.txtC3.Left = 7.086615!
        Me.txtC3.MultiLine = false
        Me.txtC3.Name = "txtC3"
        Me.txtC3.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtC3.Text = Nothing
        Me.txtC3.Top = 0.0!
        Me.txtC3.Width = 0.1968504!
        '
        'txtP3
        '
        Me.txtP3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtP3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP3.DataField = "PLN3"
        Me.txtP3.Height = 0.3937008!
        Me.txtP3.Left = 7.283465!
        Me.txtP3.MultiLine = false
        Me.txtP3.Name = "txtP3"
        Me.txtP3.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtP3.Text = Nothing
        Me.txtP3.Top = 0.0!
        Me.txtP3.Width = 0.1968504!
        '
        'txtC4
        '
        Me.txtC4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtC4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC4.DataField = "CNT4"
        Me.txtC4.Height = 0.3937008!
        Me.txtC4.Left = 7.480316!
        Me.txtC4.MultiLine = false
        Me.txtC4.Name = "txtC4"
        Me.txtC4.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtC4.Text = Nothing
        Me.txtC4.Top = 0.0!
        Me.txtC4.Width = 0.1968504!
        '
        'txtP4
        '
        Me.txtP4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtP4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP4.DataField = "PLN4"
        Me.txtP4.Height = 0.3937008!
        Me.txtP4.Left = 7.677166!
        Me.txtP4.MultiLine = false
        Me.txtP4.Name = "txtP4"
        Me.txtP4.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtP4.Text = Nothing
        Me.txtP4.Top = 0.0!
        Me.txtP4.Width = 0.1968504!
        '
        'txtC5
        '
        Me.txtC5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtC5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC5.DataField = "CNT5"
        Me.txtC5.Height = 0.3937008!
        Me.txtC5.Left = 7.874016!
        Me.txtC5.MultiLine = false
        Me.txtC5.Name = "txtC5"
        Me.txtC5.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtC5.Text = Nothing
        Me.txtC5.Top = 0.0!
        Me.txtC5.Width = 0.1968504!
        '
        'txtP5
        '
        Me.txtP5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtP5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP5.DataField = "PLN5"
        Me.txtP5.Height = 0.3937008!
        Me.txtP5.Left = 8.070867!
        Me.txtP5.MultiLine = false
        Me.txtP5.Name = "txtP5"
        Me.txtP5.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtP5.Text = Nothing
        Me.txtP5.Top = 0.0!
        Me.txtP5.Width = 0.1968504!
        '
        'txtC6
        '
        Me.txtC6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtC6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC6.DataField = "CNT6"
        Me.txtC6.Height = 0.3937008!
        Me.txtC6.Left = 8.267716!
        Me.txtC6.MultiLine = false
        Me.txtC6.Name = "txtC6"
        Me.txtC6.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtC6.Text = Nothing
        Me.txtC6.Top = 0.0!
        Me.txtC6.Width = 0.1968504!
        '
        'txtP6
        '
        Me.txtP6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtP6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP6.DataField = "PLN6"
        Me.txtP6.Height = 0.3937008!
        Me.txtP6.Left = 8.464567!
        Me.txtP6.MultiLine = false
        Me.txtP6.Name = "txtP6"
        Me.txtP6.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtP6.Text = Nothing
        Me.txtP6.Top = 0.0!
        Me.txtP6.Width = 0.1968504!
        '
        'txtC7
        '
        Me.txtC7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtC7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC7.DataField = "CNT7"
        Me.txtC7.Height = 0.3937008!
        Me.txtC7.Left = 8.661417!
        Me.txtC7.MultiLine = false
        Me.txtC7.Name = "txtC7"
        Me.txtC7.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtC7.Text = Nothing
        Me.txtC7.Top = 0.0!
        Me.txtC7.Width = 0.1968504!
        '
        'txtP7
        '
        Me.txtP7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtP7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP7.DataField = "PLN7"
        Me.txtP7.Height = 0.3937008!
        Me.txtP7.Left = 8.858268!
        Me.txtP7.MultiLine = false
        Me.txtP7.Name = "txtP7"
        Me.txtP7.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtP7.Text = Nothing
        Me.txtP7.Top = 0.0!
        Me.txtP7.Width = 0.1968504!
        '
        'txtC8
        '
        Me.txtC8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtC8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC8.DataField = "CNT8"
        Me.txtC8.Height = 0.3937008!
        Me.txtC8.Left = 9.055119!
        Me.txtC8.MultiLine = false
        Me.txtC8.Name = "txtC8"
        Me.txtC8.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtC8.Text = Nothing
        Me.txtC8.Top = 0.0!
        Me.txtC8.Width = 0.1968504!
        '
        'txtP8
        '
        Me.txtP8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtP8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP8.DataField = "PLN8"
        Me.txtP8.Height = 0.3937008!
        Me.txtP8.Left = 9.251968!
        Me.txtP8.MultiLine = false
        Me.txtP8.Name = "txtP8"
        Me.txtP8.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtP8.Text = Nothing
        Me.txtP8.Top = 0.0!
        Me.txtP8.Width = 0.1968504!
        '
        'txtC9
        '
        Me.txtC9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtC9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC9.DataField = "CNT9"
        Me.txtC9.Height = 0.3937008!
        Me.txtC9.Left = 9.448819!
        Me.txtC9.MultiLine = false
        Me.txtC9.Name = "txtC9"
        Me.txtC9.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtC9.Text = Nothing
        Me.txtC9.Top = 0.0!
        Me.txtC9.Width = 0.1968504!
        '
        'txtP9
        '
        Me.txtP9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtP9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP9.DataField = "PLN9"
        Me.txtP9.Height = 0.3937008!
        Me.txtP9.Left = 9.645669!
        Me.txtP9.MultiLine = false
        Me.txtP9.Name = "txtP9"
        Me.txtP9.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtP9.Text = Nothing
        Me.txtP9.Top = 0.0!
        Me.txtP9.Width = 0.1968504!
        '
        'txtC10
        '
        Me.txtC10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtC10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC10.DataField = "CNT10"
        Me.txtC10.Height = 0.3937008!
        Me.txtC10.Left = 9.84252!
        Me.txtC10.MultiLine = false
        Me.txtC10.Name = "txtC10"
        Me.txtC10.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtC10.Text = Nothing
        Me.txtC10.Top = 0.0!
        Me.txtC10.Width = 0.1968504!
        '
        'txtP10
        '
        Me.txtP10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtP10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP10.DataField = "PLN10"
        Me.txtP10.Height = 0.3937008!
        Me.txtP10.Left = 10.03937!
        Me.txtP10.MultiLine = false
        Me.txtP10.Name = "txtP10"
        Me.txtP10.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtP10.Text = Nothing
        Me.txtP10.Top = 0.0!
        Me.txtP10.Width = 0.1968504!
        '
        'txtC11
        '
        Me.txtC11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtC11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC11.DataField = "CNT11"
        Me.txtC11.Height = 0.3937008!
        Me.txtC11.Left = 10.23622!
        Me.txtC11.MultiLine = false
        Me.txtC11.Name = "txtC11"
        Me.txtC11.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtC11.Text = Nothing
        Me.txtC11.Top = 0.0!
        Me.txtC11.Width = 0.1968504!
        '
        'txtP11
        '
        Me.txtP11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtP11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP11.DataField = "PLN11"
        Me.txtP11.Height = 0.3937008!
        Me.txtP11.Left = 10.43307!
        Me.txtP11.MultiLine = false
        Me.txtP11.Name = "txtP11"
        Me.txtP11.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtP11.Text = Nothing
        Me.txtP11.Top = 0.0!
        Me.txtP11.Width = 0.1968504!
        '
        'txtC12
        '
        Me.txtC12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtC12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtC12.DataField = "CNT12"
        Me.txtC12.Height = 0.3937008!
        Me.txtC12.Left = 10.62992!
        Me.txtC12.MultiLine = false
        Me.txtC12.Name = "txtC12"
        Me.txtC12.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtC12.Text = Nothing
        Me.txtC12.Top = 0.0!
        Me.txtC12.Width = 0.1968504!
        '
        'txtP12
        '
        Me.txtP12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtP12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtP12.DataField = "PLN12"
        Me.txtP12.Height = 0.3937008!
        Me.txtP12.Left = 10.82677!
        Me.txtP12.MultiLine = false
        Me.txtP12.Name = "txtP12"
        Me.txtP12.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtP12.Text = Nothing
        Me.txtP12.Top = 0.0!
        Me.txtP12.Width = 0.1968504!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblTotal, Me.lblOutstanding, Me.lblPlanned, Me.lblPer, Me.txtTC1, Me.txtTP1, Me.txtPE1, Me.txtTC2, Me.txtTP2, Me.txtPE2, Me.txtTC3, Me.txtTP3, Me.txtPE3, Me.txtTC4, Me.txtTP4, Me.txtPE4, Me.txtTC5, Me.txtTP5, Me.txtPE5, Me.txtTC6, Me.txtTP6, Me.txtPE6, Me.txtTC7, Me.txtTP7, Me.txtPE7, Me.txtTC8, Me.txtTP8, Me.txtPE8, Me.txtTC9, Me.txtTP9, Me.txtPE9, Me.txtTC10, Me.txtTP10, Me.txtPE10, Me.txtTC11, Me.txtTP11, Me.txtPE11, Me.txtTC12, Me.txtTP12, Me.txtPE12, Me.lblLorrora, Me.lblPAGE, Me.Label1, Me.Label2})
        Me.PageFooter.Height = 0.8621393!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblTotal
        '
        Me.lblTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotal.Height = 0.5905512!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 4.330709!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblTotal.Text = "Total"
        Me.lblTotal.Top = 0.03937008!
        Me.lblTotal.Width = 0.7874017!
        '
        'lblOutstanding
        '
        Me.lblOutstanding.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.lblOutstanding.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOutstanding.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOutstanding.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOutstanding.Height = 0.1968504!
        Me.lblOutstanding.HyperLink = Nothing
        Me.lblOutstanding.Left = 5.118111!
        Me.lblOutstanding.MultiLine = false
        Me.lblOutstanding.Name = "lblOutstanding"
        Me.lblOutstanding.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblOutstanding.Text = "Outstanding"
        Me.lblOutstanding.Top = 0.03937008!
        Me.lblOutstanding.Width = 1.181102!
        '
        'lblPlanned
        '
        Me.lblPlanned.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPlanned.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPlanned.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPlanned.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.lblPlanned.Height = 0.1968504!
        Me.lblPlanned.HyperLink = Nothing
        Me.lblPlanned.Left = 5.11811!
        Me.lblPlanned.MultiLine = false
        Me.lblPlanned.Name = "lblPlanned"
        Me.lblPlanned.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblPlanned.Text = "Planned"
        Me.lblPlanned.Top = 0.2362205!
        Me.lblPlanned.Width = 1.181103!
        '
        'lblPer
        '
        Me.lblPer.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPer.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPer.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPer.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPer.Height = 0.1968504!
        Me.lblPer.HyperLink = Nothing
        Me.lblPer.Left = 5.11811!
        Me.lblPer.MultiLine = false
        Me.lblPer.Name = "lblPer"
        Me.lblPer.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblPer.Text = "%"
        Me.lblPer.Top = 0.4330709!
        Me.lblPer.Width = 1.181103!
        '
        'txtTC1
        '
        Me.txtTC1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTC1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC1.Height = 0.3937008!
        Me.txtTC1.Left = 6.299213!
        Me.txtTC1.MultiLine = false
        Me.txtTC1.Name = "txtTC1"
        Me.txtTC1.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTC1.Text = " "
        Me.txtTC1.Top = 0.03937008!
        Me.txtTC1.Width = 0.1968504!
        '
        'txtTP1
        '
        Me.txtTP1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTP1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP1.Height = 0.3937008!
        Me.txtTP1.Left = 6.496063!
        Me.txtTP1.MultiLine = false
        Me.txtTP1.Name = "txtTP1"
        Me.txtTP1.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTP1.Top = 0.03937008!
        Me.txtTP1.Width = 0.1968504!
        '
        'txtPE1
        '
        Me.txtPE1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE1.Height = 0.1968504!
        Me.txtPE1.Left = 6.299213!
        Me.txtPE1.MultiLine = false
        Me.txtPE1.Name = "txtPE1"
        Me.txtPE1.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtPE1.Text = " "
        Me.txtPE1.Top = 0.4330709!
        Me.txtPE1.Width = 0.3937006!
        '
        'txtTC2
        '
        Me.txtTC2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTC2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC2.Height = 0.3937008!
        Me.txtTC2.Left = 6.692914!
        Me.txtTC2.MultiLine = false
        Me.txtTC2.Name = "txtTC2"
        Me.txtTC2.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTC2.Text = " "
        Me.txtTC2.Top = 0.03937006!
        Me.txtTC2.Width = 0.1968504!
        '
        'txtTP2
        '
        Me.txtTP2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTP2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP2.Height = 0.3937008!
        Me.txtTP2.Left = 6.889764!
        Me.txtTP2.MultiLine = false
        Me.txtTP2.Name = "txtTP2"
        Me.txtTP2.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTP2.Text = " "
        Me.txtTP2.Top = 0.03937008!
        Me.txtTP2.Width = 0.1968504!
        '
        'txtPE2
        '
        Me.txtPE2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE2.Height = 0.1968504!
        Me.txtPE2.Left = 6.692914!
        Me.txtPE2.MultiLine = false
        Me.txtPE2.Name = "txtPE2"
        Me.txtPE2.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtPE2.Text = " "
        Me.txtPE2.Top = 0.4330709!
        Me.txtPE2.Width = 0.3937011!
        '
        'txtTC3
        '
        Me.txtTC3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTC3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC3.Height = 0.3937008!
        Me.txtTC3.Left = 7.086615!
        Me.txtTC3.MultiLine = false
        Me.txtTC3.Name = "txtTC3"
        Me.txtTC3.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTC3.Text = " "
        Me.txtTC3.Top = 0.03937006!
        Me.txtTC3.Width = 0.1968504!
        '
        'txtTP3
        '
        Me.txtTP3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTP3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP3.Height = 0.3937008!
        Me.txtTP3.Left = 7.283465!
        Me.txtTP3.MultiLine = false
        Me.txtTP3.Name = "txtTP3"
        Me.txtTP3.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTP3.Text = " "
        Me.txtTP3.Top = 0.03937008!
        Me.txtTP3.Width = 0.1968504!
        '
        'txtPE3
        '
        Me.txtPE3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE3.Height = 0.1968504!
        Me.txtPE3.Left = 7.086615!
        Me.txtPE3.MultiLine = false
        Me.txtPE3.Name = "txtPE3"
        Me.txtPE3.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtPE3.Text = " "
        Me.txtPE3.Top = 0.4330709!
        Me.txtPE3.Width = 0.3937006!
        '
        'txtTC4
        '
        Me.txtTC4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTC4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC4.Height = 0.3937008!
        Me.txtTC4.Left = 7.480316!
        Me.txtTC4.MultiLine = false
        Me.txtTC4.Name = "txtTC4"
        Me.txtTC4.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTC4.Text = " "
        Me.txtTC4.Top = 0.03937008!
        Me.txtTC4.Width = 0.1968504!
        '
        'txtTP4
        '
        Me.txtTP4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTP4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP4.Height = 0.3937008!
        Me.txtTP4.Left = 7.677166!
        Me.txtTP4.MultiLine = false
        Me.txtTP4.Name = "txtTP4"
        Me.txtTP4.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTP4.Text = " "
        Me.txtTP4.Top = 0.03937008!
        Me.txtTP4.Width = 0.1968504!
        '
        'txtPE4
        '
        Me.txtPE4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE4.Height = 0.1968504!
        Me.txtPE4.Left = 7.480316!
        Me.txtPE4.MultiLine = false
        Me.txtPE4.Name = "txtPE4"
        Me.txtPE4.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtPE4.Text = " "
        Me.txtPE4.Top = 0.4330709!
        Me.txtPE4.Width = 0.3937006!
        '
        'txtTC5
        '
        Me.txtTC5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTC5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC5.Height = 0.3937008!
        Me.txtTC5.Left = 7.874016!
        Me.txtTC5.MultiLine = false
        Me.txtTC5.Name = "txtTC5"
        Me.txtTC5.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTC5.Text = " "
        Me.txtTC5.Top = 0.03937006!
        Me.txtTC5.Width = 0.1968504!
        '
        'txtTP5
        '
        Me.txtTP5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTP5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP5.Height = 0.3937008!
        Me.txtTP5.Left = 8.070867!
        Me.txtTP5.MultiLine = false
        Me.txtTP5.Name = "txtTP5"
        Me.txtTP5.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTP5.Text = " "
        Me.txtTP5.Top = 0.03937008!
        Me.txtTP5.Width = 0.1968504!
        '
        'txtPE5
        '
        Me.txtPE5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE5.Height = 0.1968504!
        Me.txtPE5.Left = 7.874016!
        Me.txtPE5.MultiLine = false
        Me.txtPE5.Name = "txtPE5"
        Me.txtPE5.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtPE5.Text = " "
        Me.txtPE5.Top = 0.4330709!
        Me.txtPE5.Width = 0.3937006!
        '
        'txtTC6
        '
        Me.txtTC6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTC6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC6.Height = 0.3937008!
        Me.txtTC6.Left = 8.267716!
        Me.txtTC6.MultiLine = false
        Me.txtTC6.Name = "txtTC6"
        Me.txtTC6.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTC6.Text = " "
        Me.txtTC6.Top = 0.03937006!
        Me.txtTC6.Width = 0.1968504!
        '
        'txtTP6
        '
        Me.txtTP6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTP6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP6.Height = 0.3937008!
        Me.txtTP6.Left = 8.464567!
        Me.txtTP6.MultiLine = false
        Me.txtTP6.Name = "txtTP6"
        Me.txtTP6.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTP6.Text = " "
        Me.txtTP6.Top = 0.03937008!
        Me.txtTP6.Width = 0.1968504!
        '
        'txtPE6
        '
        Me.txtPE6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE6.Height = 0.1968504!
        Me.txtPE6.Left = 8.267716!
        Me.txtPE6.MultiLine = false
        Me.txtPE6.Name = "txtPE6"
        Me.txtPE6.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtPE6.Text = " "
        Me.txtPE6.Top = 0.4330709!
        Me.txtPE6.Width = 0.3937006!
        '
        'txtTC7
        '
        Me.txtTC7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTC7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC7.Height = 0.3937008!
        Me.txtTC7.Left = 8.661417!
        Me.txtTC7.MultiLine = false
        Me.txtTC7.Name = "txtTC7"
        Me.txtTC7.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTC7.Text = " "
        Me.txtTC7.Top = 0.03937006!
        Me.txtTC7.Width = 0.1968504!
        '
        'txtTP7
        '
        Me.txtTP7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTP7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP7.Height = 0.3937008!
        Me.txtTP7.Left = 8.858268!
        Me.txtTP7.MultiLine = false
        Me.txtTP7.Name = "txtTP7"
        Me.txtTP7.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTP7.Text = " "
        Me.txtTP7.Top = 0.03937008!
        Me.txtTP7.Width = 0.1968504!
        '
        'txtPE7
        '
        Me.txtPE7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE7.Height = 0.1968504!
        Me.txtPE7.Left = 8.661417!
        Me.txtPE7.MultiLine = false
        Me.txtPE7.Name = "txtPE7"
        Me.txtPE7.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtPE7.Text = " "
        Me.txtPE7.Top = 0.4330709!
        Me.txtPE7.Width = 0.3937016!
        '
        'txtTC8
        '
        Me.txtTC8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTC8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC8.Height = 0.3937008!
        Me.txtTC8.Left = 9.055119!
        Me.txtTC8.MultiLine = false
        Me.txtTC8.Name = "txtTC8"
        Me.txtTC8.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTC8.Text = " "
        Me.txtTC8.Top = 0.03937006!
        Me.txtTC8.Width = 0.1968504!
        '
        'txtTP8
        '
        Me.txtTP8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTP8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP8.Height = 0.3937008!
        Me.txtTP8.Left = 9.251968!
        Me.txtTP8.MultiLine = false
        Me.txtTP8.Name = "txtTP8"
        Me.txtTP8.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTP8.Text = " "
        Me.txtTP8.Top = 0.03937008!
        Me.txtTP8.Width = 0.1968504!
        '
        'txtPE8
        '
        Me.txtPE8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE8.Height = 0.1968504!
        Me.txtPE8.Left = 9.055119!
        Me.txtPE8.MultiLine = false
        Me.txtPE8.Name = "txtPE8"
        Me.txtPE8.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtPE8.Text = " "
        Me.txtPE8.Top = 0.4330709!
        Me.txtPE8.Width = 0.3937006!
        '
        'txtTC9
        '
        Me.txtTC9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTC9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC9.Height = 0.3937008!
        Me.txtTC9.Left = 9.448819!
        Me.txtTC9.MultiLine = false
        Me.txtTC9.Name = "txtTC9"
        Me.txtTC9.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTC9.Text = " "
        Me.txtTC9.Top = 0.03937006!
        Me.txtTC9.Width = 0.1968504!
        '
        'txtTP9
        '
        Me.txtTP9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTP9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP9.Height = 0.3937008!
        Me.txtTP9.Left = 9.645669!
        Me.txtTP9.MultiLine = false
        Me.txtTP9.Name = "txtTP9"
        Me.txtTP9.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTP9.Text = " "
        Me.txtTP9.Top = 0.03937008!
        Me.txtTP9.Width = 0.1968504!
        '
        'txtPE9
        '
        Me.txtPE9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE9.Height = 0.1968504!
        Me.txtPE9.Left = 9.448819!
        Me.txtPE9.MultiLine = false
        Me.txtPE9.Name = "txtPE9"
        Me.txtPE9.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtPE9.Text = " "
        Me.txtPE9.Top = 0.4330709!
        Me.txtPE9.Width = 0.3937006!
        '
        'txtTC10
        '
        Me.txtTC10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTC10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC10.Height = 0.3937008!
        Me.txtTC10.Left = 9.84252!
        Me.txtTC10.MultiLine = false
        Me.txtTC10.Name = "txtTC10"
        Me.txtTC10.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTC10.Text = " "
        Me.txtTC10.Top = 0.03937006!
        Me.txtTC10.Width = 0.1968504!
        '
        'txtTP10
        '
        Me.txtTP10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTP10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP10.Height = 0.3937008!
        Me.txtTP10.Left = 10.03937!
        Me.txtTP10.MultiLine = false
        Me.txtTP10.Name = "txtTP10"
        Me.txtTP10.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTP10.Text = " "
        Me.txtTP10.Top = 0.03937008!
        Me.txtTP10.Width = 0.1968504!
        '
        'txtPE10
        '
        Me.txtPE10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE10.Height = 0.1968504!
        Me.txtPE10.Left = 9.84252!
        Me.txtPE10.MultiLine = false
        Me.txtPE10.Name = "txtPE10"
        Me.txtPE10.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtPE10.Text = " "
        Me.txtPE10.Top = 0.4330709!
        Me.txtPE10.Width = 0.3937006!
        '
        'txtTC11
        '
        Me.txtTC11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTC11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC11.Height = 0.3937008!
        Me.txtTC11.Left = 10.23622!
        Me.txtTC11.MultiLine = false
        Me.txtTC11.Name = "txtTC11"
        Me.txtTC11.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTC11.Text = " "
        Me.txtTC11.Top = 0.03937006!
        Me.txtTC11.Width = 0.1968504!
        '
        'txtTP11
        '
        Me.txtTP11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTP11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP11.Height = 0.3937008!
        Me.txtTP11.Left = 10.43307!
        Me.txtTP11.MultiLine = false
        Me.txtTP11.Name = "txtTP11"
        Me.txtTP11.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTP11.Text = " "
        Me.txtTP11.Top = 0.03937008!
        Me.txtTP11.Width = 0.1968504!
        '
        'txtPE11
        '
        Me.txtPE11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE11.Height = 0.1968504!
        Me.txtPE11.Left = 10.23622!
        Me.txtPE11.MultiLine = false
        Me.txtPE11.Name = "txtPE11"
        Me.txtPE11.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtPE11.Text = " "
        Me.txtPE11.Top = 0.4330709!
        Me.txtPE11.Width = 0.3937016!
        '
        'txtTC12
        '
        Me.txtTC12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTC12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTC12.Height = 0.3937008!
        Me.txtTC12.Left = 10.62992!
        Me.txtTC12.MultiLine = false
        Me.txtTC12.Name = "txtTC12"
        Me.txtTC12.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTC12.Text = " "
        Me.txtTC12.Top = 0.03937006!
        Me.txtTC12.Width = 0.1968504!
        '
        'txtTP12
        '
        Me.txtTP12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Dot
        Me.txtTP12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTP12.Height = 0.3937008!
        Me.txtTP12.Left = 10.82677!
        Me.txtTP12.MultiLine = false
        Me.txtTP12.Name = "txtTP12"
        Me.txtTP12.Style = "background-color: White; font-family: Arial; font-size: 6.75pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtTP12.Top = 0.03937008!
        Me.txtTP12.Width = 0.1968504!
        '
        'txtPE12
        '
        Me.txtPE12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPE12.Height = 0.1968504!
        Me.txtPE12.Left = 10.62992!
        Me.txtPE12.MultiLine = false
        Me.txtPE12.Name = "txtPE12"
        Me.txtPE12.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: righ" & _
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtPE12.Text = " "
        Me.txtPE12.Top = 0.4330709!
        Me.txtPE12.Width = 0.3937025!
        '
        'lblLorrora
        '
        Me.lblLorrora.Height = 0.1968504!
        Me.lblLorrora.HyperLink = Nothing
        Me.lblLorrora.Left = 0.0!
        Me.lblLorrora.MultiLine = false
        Me.lblLorrora.Name = "lblLorrora"
        Me.lblLorrora.Style = "background-color: White; color: Silver; font-size: 9pt; font-style: italic; verti" & _
    "cal-align: middle; white-space: nowrap"
        Me.lblLorrora.Text = "LORRORA"
        Me.lblLorrora.Top = 0.6692914!
        Me.lblLorrora.Width = 3.937008!
        '
        'lblPAGE
        '
        Me.lblPAGE.Height = 0.1574804!
        Me.lblPAGE.HyperLink = Nothing
        Me.lblPAGE.Left = 5.236221!
        Me.lblPAGE.MultiLine = false
        Me.lblPAGE.Name = "lblPAGE"
        Me.lblPAGE.Style = "background-color: White; font-size: 9pt; text-align: center; text-justify: auto; v" & _
    "ertical-align: middle; white-space: nowrap"
        Me.lblPAGE.Text = "999999"
        Me.lblPAGE.Top = 0.7086614!
        Me.lblPAGE.Width = 0.5511808!
        '
        'Label1
        '
        Me.Label1.Height = 0.1574804!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 5.11811!
        Me.Label1.MultiLine = false
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; te" & _
    "xt-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label1.Text = "-"
        Me.Label1.Top = 0.7086614!
        Me.Label1.Width = 0.1181107!
        '
        'Label2
        '
        Me.Label2.Height = 0.1574803!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 5.787402!
        Me.Label2.MultiLine = false
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; te" & _
    "xt-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label2.Text = "-"
        Me.Label2.Top = 0.7086614!
        Me.Label2.Width = 0.1181102!
        '
        'arOutstandingRateH
        '
        Me.MasterReport = false
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 11.02379!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: B" & _
            "lack; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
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
        CType(Me.lblY1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblY2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblY3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblY4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblY5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblY6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblY7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblY8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblY9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblY10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblY11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblY12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblM12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNote, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.txtC1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtC2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtC3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtC4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtC5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtC6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtC7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtC8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtC9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtC10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtC11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtC12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtP12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOutstanding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPlanned, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTC1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTP1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPE1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTC2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTP2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPE2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTC3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTP3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPE3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTC4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTP4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPE4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTC5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTP5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPE5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTC6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTP6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPE6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTC7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTP7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPE7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTC8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTP8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPE8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTC9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTP9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPE9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTC10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTP10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPE10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTC11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTP11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPE11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTC12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTP12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPE12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLorrora, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
End Class
