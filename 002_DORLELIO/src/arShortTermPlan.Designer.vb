Partial Class arShortTermPlan
    Inherits DataDynamics.ActiveReports.ActiveReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.lblD45 = New DataDynamics.ActiveReports.Label
        Me.lblM45 = New DataDynamics.ActiveReports.Label
        Me.lblShipName = New DataDynamics.ActiveReports.Label
        Me.lblHeader = New DataDynamics.ActiveReports.Label
        Me.lblPrintDate = New DataDynamics.ActiveReports.Label
        Me.lblCompany = New DataDynamics.ActiveReports.Label
        Me.lblCode = New DataDynamics.ActiveReports.Label
        Me.lblItem = New DataDynamics.ActiveReports.Label
        Me.lblWorkProc = New DataDynamics.ActiveReports.Label
        Me.lblPIC = New DataDynamics.ActiveReports.Label
        Me.lblSMS = New DataDynamics.ActiveReports.Label
        Me.lblWorkerD = New DataDynamics.ActiveReports.Label
        Me.lblWorkerS = New DataDynamics.ActiveReports.Label
        Me.lblWorkerL = New DataDynamics.ActiveReports.Label
        Me.lblInterval = New DataDynamics.ActiveReports.Label
        Me.lblOD = New DataDynamics.ActiveReports.Label
        Me.lblLAST = New DataDynamics.ActiveReports.Label
        Me.lblDUE = New DataDynamics.ActiveReports.Label
        Me.lblPeriod = New DataDynamics.ActiveReports.Label
        Me.lblWDMark = New DataDynamics.ActiveReports.Label
        Me.lblWCM = New DataDynamics.ActiveReports.Label
        Me.lblDueMark = New DataDynamics.ActiveReports.Label
        Me.lblDueM = New DataDynamics.ActiveReports.Label
        Me.lvlODMark = New DataDynamics.ActiveReports.Label
        Me.lvlOD = New DataDynamics.ActiveReports.Label
        Me.lblPPMark = New DataDynamics.ActiveReports.Label
        Me.lblPP = New DataDynamics.ActiveReports.Label
        Me.lblOS = New DataDynamics.ActiveReports.Label
        Me.lblOSS = New DataDynamics.ActiveReports.Label
        Me.lblM1 = New DataDynamics.ActiveReports.Label
        Me.lblM2 = New DataDynamics.ActiveReports.Label
        Me.lblM3 = New DataDynamics.ActiveReports.Label
        Me.lblM4 = New DataDynamics.ActiveReports.Label
        Me.lblM5 = New DataDynamics.ActiveReports.Label
        Me.lblM6 = New DataDynamics.ActiveReports.Label
        Me.lblM7 = New DataDynamics.ActiveReports.Label
        Me.lblM8 = New DataDynamics.ActiveReports.Label
        Me.lblM9 = New DataDynamics.ActiveReports.Label
        Me.lblM10 = New DataDynamics.ActiveReports.Label
        Me.lblM11 = New DataDynamics.ActiveReports.Label
        Me.lblM12 = New DataDynamics.ActiveReports.Label
        Me.lblM13 = New DataDynamics.ActiveReports.Label
        Me.lblM14 = New DataDynamics.ActiveReports.Label
        Me.lblM15 = New DataDynamics.ActiveReports.Label
        Me.lblM16 = New DataDynamics.ActiveReports.Label
        Me.lblM17 = New DataDynamics.ActiveReports.Label
        Me.lblM18 = New DataDynamics.ActiveReports.Label
        Me.lblM19 = New DataDynamics.ActiveReports.Label
        Me.lblM20 = New DataDynamics.ActiveReports.Label
        Me.lblM21 = New DataDynamics.ActiveReports.Label
        Me.lblM22 = New DataDynamics.ActiveReports.Label
        Me.lblM23 = New DataDynamics.ActiveReports.Label
        Me.lblM24 = New DataDynamics.ActiveReports.Label
        Me.lblM25 = New DataDynamics.ActiveReports.Label
        Me.lblM26 = New DataDynamics.ActiveReports.Label
        Me.lblM27 = New DataDynamics.ActiveReports.Label
        Me.lblM28 = New DataDynamics.ActiveReports.Label
        Me.lblM29 = New DataDynamics.ActiveReports.Label
        Me.lblM30 = New DataDynamics.ActiveReports.Label
        Me.lblM31 = New DataDynamics.ActiveReports.Label
        Me.lblM44 = New DataDynamics.ActiveReports.Label
        Me.lblM43 = New DataDynamics.ActiveReports.Label
        Me.lblM42 = New DataDynamics.ActiveReports.Label
        Me.lblM41 = New DataDynamics.ActiveReports.Label
        Me.lblM40 = New DataDynamics.ActiveReports.Label
        Me.lblM39 = New DataDynamics.ActiveReports.Label
        Me.lblM38 = New DataDynamics.ActiveReports.Label
        Me.lblM37 = New DataDynamics.ActiveReports.Label
        Me.lblM36 = New DataDynamics.ActiveReports.Label
        Me.lblM35 = New DataDynamics.ActiveReports.Label
        Me.lblM34 = New DataDynamics.ActiveReports.Label
        Me.lblM33 = New DataDynamics.ActiveReports.Label
        Me.lblM32 = New DataDynamics.ActiveReports.Label
        Me.lblD1 = New DataDynamics.ActiveReports.Label
        Me.lblD2 = New DataDynamics.ActiveReports.Label
        Me.lblD3 = New DataDynamics.ActiveReports.Label
        Me.lblD4 = New DataDynamics.ActiveReports.Label
        Me.lblD5 = New DataDynamics.ActiveReports.Label
        Me.lblD6 = New DataDynamics.ActiveReports.Label
        Me.lblD7 = New DataDynamics.ActiveReports.Label
        Me.lblD8 = New DataDynamics.ActiveReports.Label
        Me.lblD9 = New DataDynamics.ActiveReports.Label
        Me.lblD10 = New DataDynamics.ActiveReports.Label
        Me.lblD11 = New DataDynamics.ActiveReports.Label
        Me.lblD12 = New DataDynamics.ActiveReports.Label
        Me.lblD13 = New DataDynamics.ActiveReports.Label
        Me.lblD14 = New DataDynamics.ActiveReports.Label
        Me.lblD15 = New DataDynamics.ActiveReports.Label
        Me.lblD16 = New DataDynamics.ActiveReports.Label
        Me.lblD17 = New DataDynamics.ActiveReports.Label
        Me.lblD18 = New DataDynamics.ActiveReports.Label
        Me.lblD19 = New DataDynamics.ActiveReports.Label
        Me.lblD20 = New DataDynamics.ActiveReports.Label
        Me.lblD21 = New DataDynamics.ActiveReports.Label
        Me.lblD22 = New DataDynamics.ActiveReports.Label
        Me.lblD23 = New DataDynamics.ActiveReports.Label
        Me.lblD24 = New DataDynamics.ActiveReports.Label
        Me.lblD25 = New DataDynamics.ActiveReports.Label
        Me.lblD26 = New DataDynamics.ActiveReports.Label
        Me.lblD27 = New DataDynamics.ActiveReports.Label
        Me.lblD28 = New DataDynamics.ActiveReports.Label
        Me.lblD29 = New DataDynamics.ActiveReports.Label
        Me.lblD30 = New DataDynamics.ActiveReports.Label
        Me.lblD31 = New DataDynamics.ActiveReports.Label
        Me.lblD44 = New DataDynamics.ActiveReports.Label
        Me.lblD43 = New DataDynamics.ActiveReports.Label
        Me.lblD42 = New DataDynamics.ActiveReports.Label
        Me.lblD41 = New DataDynamics.ActiveReports.Label
        Me.lblD40 = New DataDynamics.ActiveReports.Label
        Me.lblD39 = New DataDynamics.ActiveReports.Label
        Me.lblD38 = New DataDynamics.ActiveReports.Label
        Me.lblD37 = New DataDynamics.ActiveReports.Label
        Me.lblD36 = New DataDynamics.ActiveReports.Label
        Me.lblD35 = New DataDynamics.ActiveReports.Label
        Me.lblD34 = New DataDynamics.ActiveReports.Label
        Me.lblD33 = New DataDynamics.ActiveReports.Label
        Me.lblD32 = New DataDynamics.ActiveReports.Label
        Me.lblOUTSR2 = New DataDynamics.ActiveReports.Label
        Me.lblOUTST2 = New DataDynamics.ActiveReports.Label
        Me.lblOUTSR1 = New DataDynamics.ActiveReports.Label
        Me.lblOUTST1 = New DataDynamics.ActiveReports.Label
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.chkWorkProc = New DataDynamics.ActiveReports.CheckBox
        Me.txtDEPT = New DataDynamics.ActiveReports.TextBox
        Me.txtPIC = New DataDynamics.ActiveReports.TextBox
        Me.txtSMS = New DataDynamics.ActiveReports.TextBox
        Me.chkWorkerD = New DataDynamics.ActiveReports.CheckBox
        Me.chkWorkerS = New DataDynamics.ActiveReports.CheckBox
        Me.chkWorkerL = New DataDynamics.ActiveReports.CheckBox
        Me.txtInterval = New DataDynamics.ActiveReports.TextBox
        Me.txtUnit = New DataDynamics.ActiveReports.TextBox
        Me.txtLast = New DataDynamics.ActiveReports.TextBox
        Me.txtDUE = New DataDynamics.ActiveReports.TextBox
        Me.txtOD = New DataDynamics.ActiveReports.TextBox
        Me.txtPOST = New DataDynamics.ActiveReports.TextBox
        Me.txtECODE = New DataDynamics.ActiveReports.TextBox
        Me.txtICODE = New DataDynamics.ActiveReports.TextBox
        Me.txtItemName = New DataDynamics.ActiveReports.TextBox
        Me.txtOS = New DataDynamics.ActiveReports.TextBox
        Me.txtP1 = New DataDynamics.ActiveReports.TextBox
        Me.txtP2 = New DataDynamics.ActiveReports.TextBox
        Me.txtP3 = New DataDynamics.ActiveReports.TextBox
        Me.txtP4 = New DataDynamics.ActiveReports.TextBox
        Me.txtP5 = New DataDynamics.ActiveReports.TextBox
        Me.txtP6 = New DataDynamics.ActiveReports.TextBox
        Me.txtP7 = New DataDynamics.ActiveReports.TextBox
        Me.txtP8 = New DataDynamics.ActiveReports.TextBox
        Me.txtP9 = New DataDynamics.ActiveReports.TextBox
        Me.txtP10 = New DataDynamics.ActiveReports.TextBox
        Me.txtP11 = New DataDynamics.ActiveReports.TextBox
        Me.txtP12 = New DataDynamics.ActiveReports.TextBox
        Me.txtP13 = New DataDynamics.ActiveReports.TextBox
        Me.txtP14 = New DataDynamics.ActiveReports.TextBox
        Me.txtP15 = New DataDynamics.ActiveReports.TextBox
        Me.txtP16 = New DataDynamics.ActiveReports.TextBox
        Me.txtP17 = New DataDynamics.ActiveReports.TextBox
        Me.txtP18 = New DataDynamics.ActiveReports.TextBox
        Me.txtP19 = New DataDynamics.ActiveReports.TextBox
        Me.txtP20 = New DataDynamics.ActiveReports.TextBox
        Me.txtP21 = New DataDynamics.ActiveReports.TextBox
        Me.txtP22 = New DataDynamics.ActiveReports.TextBox
        Me.txtP23 = New DataDynamics.ActiveReports.TextBox
        Me.txtP24 = New DataDynamics.ActiveReports.TextBox
        Me.txtP25 = New DataDynamics.ActiveReports.TextBox
        Me.txtP26 = New DataDynamics.ActiveReports.TextBox
        Me.txtP27 = New DataDynamics.ActiveReports.TextBox
        Me.txtP28 = New DataDynamics.ActiveReports.TextBox
        Me.txtP29 = New DataDynamics.ActiveReports.TextBox
        Me.txtP30 = New DataDynamics.ActiveReports.TextBox
        Me.txtP31 = New DataDynamics.ActiveReports.TextBox
        Me.txtP45 = New DataDynamics.ActiveReports.TextBox
        Me.txtP44 = New DataDynamics.ActiveReports.TextBox
        Me.txtP43 = New DataDynamics.ActiveReports.TextBox
        Me.txtP42 = New DataDynamics.ActiveReports.TextBox
        Me.txtP41 = New DataDynamics.ActiveReports.TextBox
        Me.txtP40 = New DataDynamics.ActiveReports.TextBox
        Me.txtP39 = New DataDynamics.ActiveReports.TextBox
        Me.txtP38 = New DataDynamics.ActiveReports.TextBox
        Me.txtP37 = New DataDynamics.ActiveReports.TextBox
        Me.txtP36 = New DataDynamics.ActiveReports.TextBox
        Me.txtP35 = New DataDynamics.ActiveReports.TextBox
        Me.txtP34 = New DataDynamics.ActiveReports.TextBox
        Me.txtP33 = New DataDynamics.ActiveReports.TextBox
        Me.txtP32 = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.lblLorrora = New DataDynamics.ActiveReports.Label
        Me.lblPAGE = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.lblTotal = New DataDynamics.ActiveReports.Label
        Me.txtTotal = New DataDynamics.ActiveReports.TextBox
        CType(Me.lblD45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM45, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.lblLAST, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDUE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWDMark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWCM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDueMark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDueM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lvlODMark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lvlOD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPPMark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOSS, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.lblM13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblM32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblD32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOUTSR2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOUTST2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOUTSR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOUTST1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.txtECODE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtICODE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtP32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLorrora, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblD45, Me.lblM45, Me.lblShipName, Me.lblHeader, Me.lblPrintDate, Me.lblCompany, Me.lblCode, Me.lblItem, Me.lblWorkProc, Me.lblPIC, Me.lblSMS, Me.lblWorkerD, Me.lblWorkerS, Me.lblWorkerL, Me.lblInterval, Me.lblOD, Me.lblLAST, Me.lblDUE, Me.lblPeriod, Me.lblWDMark, Me.lblWCM, Me.lblDueMark, Me.lblDueM, Me.lvlODMark, Me.lvlOD, Me.lblPPMark, Me.lblPP, Me.lblOS, Me.lblOSS, Me.lblM1, Me.lblM2, Me.lblM3, Me.lblM4, Me.lblM5, Me.lblM6, Me.lblM7, Me.lblM8, Me.lblM9, Me.lblM10, Me.lblM11, Me.lblM12, Me.lblM13, Me.lblM14, Me.lblM15, Me.lblM16, Me.lblM17, Me.lblM18, Me.lblM19, Me.lblM20, Me.lblM21, Me.lblM22, Me.lblM23, Me.lblM24, Me.lblM25, Me.lblM26, Me.lblM27, Me.lblM28, Me.lblM29, Me.lblM30, Me.lblM31, Me.lblM44, Me.lblM43, Me.lblM42, Me.lblM41, Me.lblM40, Me.lblM39, Me.lblM38, Me.lblM37, Me.lblM36, Me.lblM35, Me.lblM34, Me.lblM33, Me.lblM32, Me.lblD1, Me.lblD2, Me.lblD3, Me.lblD4, Me.lblD5, Me.lblD6, Me.lblD7, Me.lblD8, Me.lblD9, Me.lblD10, Me.lblD11, Me.lblD12, Me.lblD13, Me.lblD14, Me.lblD15, Me.lblD16, Me.lblD17, Me.lblD18, Me.lblD19, Me.lblD20, Me.lblD21, Me.lblD22, Me.lblD23, Me.lblD24, Me.lblD25, Me.lblD26, Me.lblD27, Me.lblD28, Me.lblD29, Me.lblD30, Me.lblD31, Me.lblD44, Me.lblD43, Me.lblD42, Me.lblD41, Me.lblD40, Me.lblD39, Me.lblD38, Me.lblD37, Me.lblD36, Me.lblD35, Me.lblD34, Me.lblD33, Me.lblD32, Me.lblOUTSR2, Me.lblOUTST2, Me.lblOUTSR1, Me.lblOUTST1})
        Me.PageHeader.Height = 1.480315!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblD45
        '
        Me.lblD45.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD45.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD45.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblD45.Height = 0.1968504!
        Me.lblD45.HyperLink = Nothing
        Me.lblD45.Left = 11.68267!
        Me.lblD45.Name = "lblD45"
        Me.lblD45.Style = "background-color: LightGrey; font-family: Arial; font-size: 6pt; font-weight: bol" & _
            "d; text-align: center; vertical-align: top; white-space: nowrap; ddo-char-set: 0"
        Me.lblD45.Text = ""
        Me.lblD45.Top = 1.281102!
        Me.lblD45.Width = 0.1574802!
        '
        'lblM45
        '
        Me.lblM45.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM45.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM45.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM45.Height = 0.1968504!
        Me.lblM45.HyperLink = Nothing
        Me.lblM45.Left = 11.68267!
        Me.lblM45.Name = "lblM45"
        Me.lblM45.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: " & _
            "bold; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char" & _
            "-set: 0"
        Me.lblM45.Text = ""
        Me.lblM45.Top = 1.088189!
        Me.lblM45.Width = 0.1574803!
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
        Me.lblShipName.Width = 7.874014!
        '
        'lblHeader
        '
        Me.lblHeader.Height = 0.2755906!
        Me.lblHeader.HyperLink = Nothing
        Me.lblHeader.Left = 0!
        Me.lblHeader.MultiLine = False
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Style = "font-family: Arial; font-size: 14.25pt; font-weight: bold; vertical-align: middle" & _
            "; white-space: nowrap; ddo-char-set: 0"
        Me.lblHeader.Text = "lblHeader"
        Me.lblHeader.Top = 0.1968504!
        Me.lblHeader.Width = 5.078741!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.1968504!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 8.640945!
        Me.lblPrintDate.MultiLine = False
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; w" & _
            "hite-space: nowrap; ddo-char-set: 0"
        Me.lblPrintDate.Text = "lblPrintDate"
        Me.lblPrintDate.Top = 0!
        Me.lblPrintDate.Width = 2.598428!
        '
        'lblCompany
        '
        Me.lblCompany.Height = 0.1968504!
        Me.lblCompany.HyperLink = Nothing
        Me.lblCompany.Left = 7.262993!
        Me.lblCompany.MultiLine = False
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; w" & _
            "hite-space: nowrap; ddo-char-set: 0"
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
        Me.lblCode.Height = 0.3937008!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.01023622!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 1.086614!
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
        Me.lblItem.Top = 1.086614!
        Me.lblItem.Width = 1.771654!
        '
        'lblWorkProc
        '
        Me.lblWorkProc.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkProc.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkProc.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkProc.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkProc.Height = 0.3937008!
        Me.lblWorkProc.HyperLink = Nothing
        Me.lblWorkProc.Left = 2.408662!
        Me.lblWorkProc.Name = "lblWorkProc"
        Me.lblWorkProc.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: " & _
            "center; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblWorkProc.Text = "WP"
        Me.lblWorkProc.Top = 1.088189!
        Me.lblWorkProc.Width = 0.1968504!
        '
        'lblPIC
        '
        Me.lblPIC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Height = 0.1968504!
        Me.lblPIC.HyperLink = Nothing
        Me.lblPIC.Left = 2.607087!
        Me.lblPIC.MultiLine = False
        Me.lblPIC.Name = "lblPIC"
        Me.lblPIC.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: ce" & _
            "nter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblPIC.Text = "PIC"
        Me.lblPIC.Top = 1.088189!
        Me.lblPIC.Width = 0.3149606!
        '
        'lblSMS
        '
        Me.lblSMS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Height = 0.1968504!
        Me.lblSMS.HyperLink = Nothing
        Me.lblSMS.Left = 2.607087!
        Me.lblSMS.MultiLine = False
        Me.lblSMS.Name = "lblSMS"
        Me.lblSMS.Style = "background-color: LightGrey; font-family: Arial; font-size: 6.75pt; text-align: ce" & _
            "nter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblSMS.Text = "SMS"
        Me.lblSMS.Top = 1.285039!
        Me.lblSMS.Width = 0.3149606!
        '
        'lblWorkerD
        '
        Me.lblWorkerD.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerD.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerD.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerD.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerD.Height = 0.1968507!
        Me.lblWorkerD.HyperLink = Nothing
        Me.lblWorkerD.Left = 2.922048!
        Me.lblWorkerD.MultiLine = False
        Me.lblWorkerD.Name = "lblWorkerD"
        Me.lblWorkerD.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: c" & _
            "enter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblWorkerD.Text = "D"
        Me.lblWorkerD.Top = 1.088189!
        Me.lblWorkerD.Width = 0.1968494!
        '
        'lblWorkerS
        '
        Me.lblWorkerS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerS.Height = 0.1968507!
        Me.lblWorkerS.HyperLink = Nothing
        Me.lblWorkerS.Left = 3.118898!
        Me.lblWorkerS.MultiLine = False
        Me.lblWorkerS.Name = "lblWorkerS"
        Me.lblWorkerS.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: c" & _
            "enter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblWorkerS.Text = "S"
        Me.lblWorkerS.Top = 1.088189!
        Me.lblWorkerS.Width = 0.1968505!
        '
        'lblWorkerL
        '
        Me.lblWorkerL.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerL.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerL.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerL.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkerL.Height = 0.1968507!
        Me.lblWorkerL.HyperLink = Nothing
        Me.lblWorkerL.Left = 3.315749!
        Me.lblWorkerL.MultiLine = False
        Me.lblWorkerL.Name = "lblWorkerL"
        Me.lblWorkerL.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: c" & _
            "enter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblWorkerL.Text = "L"
        Me.lblWorkerL.Top = 1.088189!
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
        Me.lblInterval.Left = 2.922048!
        Me.lblInterval.MultiLine = False
        Me.lblInterval.Name = "lblInterval"
        Me.lblInterval.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: c" & _
            "enter; text-justify: distribute; vertical-align: middle; white-space: nowrap; d" & _
            "do-char-set: 0"
        Me.lblInterval.Text = "Ｉnterval"
        Me.lblInterval.Top = 1.285039!
        Me.lblInterval.Width = 0.59055!
        '
        'lblOD
        '
        Me.lblOD.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOD.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOD.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOD.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOD.Height = 0.3937008!
        Me.lblOD.HyperLink = Nothing
        Me.lblOD.Left = 4.536221!
        Me.lblOD.Name = "lblOD"
        Me.lblOD.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; text-align: c" & _
            "enter; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblOD.Text = ""
        Me.lblOD.Top = 1.088189!
        Me.lblOD.Width = 0.1574803!
        '
        'lblLAST
        '
        Me.lblLAST.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblLAST.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblLAST.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblLAST.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblLAST.Height = 0.1968504!
        Me.lblLAST.HyperLink = Nothing
        Me.lblLAST.Left = 3.512599!
        Me.lblLAST.MultiLine = False
        Me.lblLAST.Name = "lblLAST"
        Me.lblLAST.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: c" & _
            "enter; text-justify: distribute; vertical-align: middle; white-space: nowrap; d" & _
            "do-char-set: 0"
        Me.lblLAST.Text = "Last"
        Me.lblLAST.Top = 1.088189!
        Me.lblLAST.Width = 0.6299213!
        '
        'lblDUE
        '
        Me.lblDUE.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDUE.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDUE.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDUE.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDUE.Height = 0.1968504!
        Me.lblDUE.HyperLink = Nothing
        Me.lblDUE.Left = 3.512599!
        Me.lblDUE.MultiLine = False
        Me.lblDUE.Name = "lblDUE"
        Me.lblDUE.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: c" & _
            "enter; text-justify: distribute; vertical-align: middle; white-space: nowrap; d" & _
            "do-char-set: 0"
        Me.lblDUE.Text = "Due"
        Me.lblDUE.Top = 1.285039!
        Me.lblDUE.Width = 0.6299213!
        '
        'lblPeriod
        '
        Me.lblPeriod.Height = 0.1968504!
        Me.lblPeriod.HyperLink = Nothing
        Me.lblPeriod.Left = 9.313226E-10!
        Me.lblPeriod.MultiLine = False
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: left; te" & _
            "xt-justify: distribute; vertical-align: middle; white-space: nowrap; ddo-char-se" & _
            "t: 0"
        Me.lblPeriod.Text = "Period : 2010/04/01 - 2010/04/30 "
        Me.lblPeriod.Top = 0.8590552!
        Me.lblPeriod.Width = 2.555118!
        '
        'lblWDMark
        '
        Me.lblWDMark.Height = 0.1968504!
        Me.lblWDMark.HyperLink = Nothing
        Me.lblWDMark.Left = 7.255119!
        Me.lblWDMark.MultiLine = False
        Me.lblWDMark.Name = "lblWDMark"
        Me.lblWDMark.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9.75pt; fon" & _
            "t-weight: bold; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblWDMark.Text = "●"
        Me.lblWDMark.Top = 0.8496063!
        Me.lblWDMark.Width = 0.1574803!
        '
        'lblWCM
        '
        Me.lblWCM.Height = 0.1968504!
        Me.lblWCM.HyperLink = Nothing
        Me.lblWCM.Left = 7.4126!
        Me.lblWCM.MultiLine = False
        Me.lblWCM.Name = "lblWCM"
        Me.lblWCM.Style = "background-color: White; font-family: Arial; font-size: 9pt; font-weight: normal; " & _
            "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblWCM.Text = "Work Completion Date"
        Me.lblWCM.Top = 0.8496063!
        Me.lblWCM.Width = 1.299213!
        '
        'lblDueMark
        '
        Me.lblDueMark.Height = 0.1968504!
        Me.lblDueMark.HyperLink = Nothing
        Me.lblDueMark.Left = 8.74252!
        Me.lblDueMark.MultiLine = False
        Me.lblDueMark.Name = "lblDueMark"
        Me.lblDueMark.Style = "background-color: White; font-family: Lucida Sans Unicode; font-size: 9.75pt; fon" & _
            "t-weight: bold; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblDueMark.Text = "○"
        Me.lblDueMark.Top = 0.8496063!
        Me.lblDueMark.Width = 0.1574803!
        '
        'lblDueM
        '
        Me.lblDueM.Height = 0.1968504!
        Me.lblDueM.HyperLink = Nothing
        Me.lblDueM.Left = 8.899999!
        Me.lblDueM.MultiLine = False
        Me.lblDueM.Name = "lblDueM"
        Me.lblDueM.Style = "background-color: White; font-family: Arial; font-size: 9pt; font-weight: normal; " & _
            "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblDueM.Text = "Original Plan"
        Me.lblDueM.Top = 0.8496063!
        Me.lblDueM.Width = 0.7748029!
        '
        'lvlODMark
        '
        Me.lvlODMark.Height = 0.1968504!
        Me.lvlODMark.HyperLink = Nothing
        Me.lvlODMark.Left = 9.702361!
        Me.lvlODMark.MultiLine = False
        Me.lvlODMark.Name = "lvlODMark"
        Me.lvlODMark.Style = "background-color: White; color: Red; font-family: Lucida Sans Unicode; font-size:" & _
            " 11.25pt; font-weight: bold; vertical-align: middle; white-space: nowrap; ddo-ch" & _
            "ar-set: 0"
        Me.lvlODMark.Text = "∗"
        Me.lvlODMark.Top = 0.8496063!
        Me.lvlODMark.Width = 0.1574803!
        '
        'lvlOD
        '
        Me.lvlOD.Height = 0.1968504!
        Me.lvlOD.HyperLink = Nothing
        Me.lvlOD.Left = 9.859841!
        Me.lvlOD.MultiLine = False
        Me.lvlOD.Name = "lvlOD"
        Me.lvlOD.Style = "background-color: White; font-family: Arial; font-size: 9pt; font-weight: normal; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lvlOD.Text = "Over Due"
        Me.lvlOD.Top = 0.8496063!
        Me.lvlOD.Width = 0.5905511!
        '
        'lblPPMark
        '
        Me.lblPPMark.Height = 0.1968504!
        Me.lblPPMark.HyperLink = Nothing
        Me.lblPPMark.Left = 10.48977!
        Me.lblPPMark.MultiLine = False
        Me.lblPPMark.Name = "lblPPMark"
        Me.lblPPMark.Style = "background-color: White; color: Blue; font-family: Lucida Sans Unicode; font-size" & _
            ": 11.25pt; font-weight: bold; vertical-align: middle; white-space: nowrap; ddo-c" & _
            "har-set: 0"
        Me.lblPPMark.Text = "◆"
        Me.lblPPMark.Top = 0.8496063!
        Me.lblPPMark.Width = 0.1574803!
        '
        'lblPP
        '
        Me.lblPP.Height = 0.1968504!
        Me.lblPP.HyperLink = Nothing
        Me.lblPP.Left = 10.64725!
        Me.lblPP.MultiLine = False
        Me.lblPP.Name = "lblPP"
        Me.lblPP.Style = "background-color: White; font-family: Arial; font-size: 9pt; font-weight: normal; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblPP.Text = "Postpone"
        Me.lblPP.Top = 0.8496063!
        Me.lblPP.Width = 0.5905511!
        '
        'lblOS
        '
        Me.lblOS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOS.Height = 0.393701!
        Me.lblOS.HyperLink = Nothing
        Me.lblOS.Left = 4.142519!
        Me.lblOS.Name = "lblOS"
        Me.lblOS.Style = "background-color: LightGrey; font-family: Arial; font-size: 6.75pt; text-align: c" & _
            "enter; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblOS.Text = "(*) Out" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "stand'g"
        Me.lblOS.Top = 1.088189!
        Me.lblOS.Width = 0.3936996!
        '
        'lblOSS
        '
        Me.lblOSS.Height = 0.1866143!
        Me.lblOSS.HyperLink = Nothing
        Me.lblOSS.Left = 7.255119!
        Me.lblOSS.MultiLine = False
        Me.lblOSS.Name = "lblOSS"
        Me.lblOSS.Style = "background-color: White; color: Brown; font-family: Arial; font-size: 9pt; text-al" & _
            "ign: left; text-justify: distribute; vertical-align: middle; white-space: nowrap" & _
            "; ddo-char-set: 0"
        Me.lblOSS.Text = "Outstand'g : Apr 2010"
        Me.lblOSS.Top = 0.3937009!
        Me.lblOSS.Width = 2.835434!
        '
        'lblM1
        '
        Me.lblM1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM1.Height = 0.1968504!
        Me.lblM1.HyperLink = Nothing
        Me.lblM1.Left = 4.690552!
        Me.lblM1.Name = "lblM1"
        Me.lblM1.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: " & _
            "bold; text-align: justify; text-justify: auto; vertical-align: bottom; white-sp" & _
            "ace: nowrap; ddo-char-set: 0"
        Me.lblM1.Text = "12月"
        Me.lblM1.Top = 1.088189!
        Me.lblM1.Width = 0.1574803!
        '
        'lblM2
        '
        Me.lblM2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM2.Height = 0.1968504!
        Me.lblM2.HyperLink = Nothing
        Me.lblM2.Left = 4.844882!
        Me.lblM2.Name = "lblM2"
        Me.lblM2.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: " & _
            "bold; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char" & _
            "-set: 0"
        Me.lblM2.Text = ""
        Me.lblM2.Top = 1.086615!
        Me.lblM2.Width = 0.1574803!
        '
        'lblM3
        '
        Me.lblM3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM3.Height = 0.1968504!
        Me.lblM3.HyperLink = Nothing
        Me.lblM3.Left = 4.999213!
        Me.lblM3.Name = "lblM3"
        Me.lblM3.Style = "background-color: LightGrey; font-family: Arial; font-size: 5.25pt; font-weight: " & _
            "bold; text-align: justify; vertical-align: bottom; white-space: nowrap; ddo-char" & _
            "-set: 0"
        Me.lblM3.Text = ""
        Me.lblM3.Top = 1.086615!
        Me.lblM3.Width = 0.1574803!
        '
        'lblM4
        '
        Me.lblM4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblM4.Height = 0.1968504!
        Me.lblM4.HyperLink = Nothing
        Me.lblM4.Left = 5.153543!
        Me.lblM4.Name = "lblM4"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub
End Class
