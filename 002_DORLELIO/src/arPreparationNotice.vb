Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports FarPoint.Win.Spread

''' <summary>
''' Prints a notice report from rows copied out of the first sheet of the main form's notice grid.
''' ReportStart runs first: it sets A4 landscape paper, fills the header in Japanese or English, and
''' copies the grid into the arField array through MakeUnBoundData. DataInitialize declares the
''' unbound field names. FetchData then hands the report one array entry per call until arFCnt
''' entries are used. PageStart numbers each page in the footer. Detail_Format repaints every detail
''' row and turns the overdue cell pink for rows that carry the critical code.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class arPreparationNotice
    Inherits DataDynamics.ActiveReports.ActiveReport

    'ActiveReport はオーバーライドしているので開発者用に残してください。
    Protected Overrides Sub Dispose(disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: 以下のプロシージャは DataDynamics.ActiveReports.DesignerActiveReport で必要です。
    'ActiveReport を使って変更することが可能です。コード エディタを使って変更しないでください。'
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    ''' <summary>
    ''' Detail is declared WithEvents so that Detail_Format can handle its Format event through the
    ''' Handles clause.
    ''' </summary>
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arPreparationNotice))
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
        Me.lblLAST = New DataDynamics.ActiveReports.Label()
        Me.lblDUE = New DataDynamics.ActiveReports.Label()
        Me.lblAPP = New DataDynamics.ActiveReports.Label()
        Me.lvlODMark = New DataDynamics.ActiveReports.Label()
        Me.lvlOD = New DataDynamics.ActiveReports.Label()
        Me.chkApproveT = New DataDynamics.ActiveReports.CheckBox()
        Me.Detail = New DataDynamics.ActiveReports.Detail()
        Me.chkAcknowledge = New DataDynamics.ActiveReports.CheckBox()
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
        CType(Me.lblLAST, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDUE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAPP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lvlODMark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lvlOD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkApproveT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAcknowledge, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.lblAdmax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblShipName, Me.lblHeader, Me.lblPrintDate, Me.lblCompany, Me.lblCode, Me.lblItem, Me.lblWorkProc, Me.lblPIC, Me.lblSMS, Me.lblWorkerD, Me.lblWorkerS, Me.lblWorkerL, Me.lblInterval, Me.lblOD, Me.lblLAST, Me.lblDUE, Me.lblAPP, Me.lvlODMark, Me.lvlOD, Me.chkApproveT})
        Me.PageHeader.Height = 1.535434!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblShipName
        '
        Me.lblShipName.Height = 0.1968504!
        Me.lblShipName.HyperLink = Nothing
        Me.lblShipName.Left = 0.0!
        Me.lblShipName.MultiLine = False
        Me.lblShipName.Name = "lblShipName"
        Me.lblShipName.Style = "font-family: Arial; font-size: 9.75pt; vertical-align: middle; white-space: nowrap" &
    "; ddo-char-set: 0"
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
        Me.lblHeader.Style = "font-family: Arial; font-size: 14.25pt; font-weight: bold; vertical-align: middle;" &
    " white-space: nowrap; ddo-char-set: 0"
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
        Me.lblPrintDate.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; wh" &
    "ite-space: nowrap; ddo-char-set: 0"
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
        Me.lblCompany.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; wh" &
    "ite-space: nowrap; ddo-char-set: 0"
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
        Me.lblCode.Left = 0.2362205!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" &
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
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
        Me.lblItem.Height = 0.3937008!
        Me.lblItem.HyperLink = Nothing
        Me.lblItem.Left = 0.8661417!
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" &
    "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblItem.Text = "Item"
        Me.lblItem.Top = 1.141732!
        Me.lblItem.Width = 8.070867!
        '
        'lblWorkProc
        '
        Me.lblWorkProc.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkProc.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkProc.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkProc.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkProc.Height = 0.3937011!
        Me.lblWorkProc.HyperLink = Nothing
        Me.lblWorkProc.Left = 8.937009!
        Me.lblWorkProc.Name = "lblWorkProc"
        Me.lblWorkProc.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: " &
    "center; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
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
        Me.lblPIC.Left = 9.133858!
        Me.lblPIC.MultiLine = False
        Me.lblPIC.Name = "lblPIC"
        Me.lblPIC.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: ce" &
    "nter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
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
        Me.lblSMS.Left = 9.133858!
        Me.lblSMS.MultiLine = False
        Me.lblSMS.Name = "lblSMS"
        Me.lblSMS.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: ce" &
    "nter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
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
        Me.lblWorkerD.Left = 9.527559!
        Me.lblWorkerD.MultiLine = False
        Me.lblWorkerD.Name = "lblWorkerD"
        Me.lblWorkerD.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: ce" &
    "nter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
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
        Me.lblWorkerS.Left = 9.724411!
        Me.lblWorkerS.MultiLine = False
        Me.lblWorkerS.Name = "lblWorkerS"
        Me.lblWorkerS.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: ce" &
    "nter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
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
        Me.lblWorkerL.Left = 9.921261!
        Me.lblWorkerL.MultiLine = False
        Me.lblWorkerL.Name = "lblWorkerL"
        Me.lblWorkerL.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: ce" &
    "nter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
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
        Me.lblInterval.Left = 9.527559!
        Me.lblInterval.MultiLine = False
        Me.lblInterval.Name = "lblInterval"
        Me.lblInterval.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: ce" &
    "nter; text-justify: distribute; vertical-align: middle; white-space: nowrap; ddo" &
    "-char-set: 0"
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
        Me.lblOD.Left = 10.82677!
        Me.lblOD.Name = "lblOD"
        Me.lblOD.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cente" &
    "r; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblOD.Text = ""
        Me.lblOD.Top = 1.141732!
        Me.lblOD.Width = 0.1968503!
        '
        'lblLAST
        '
        Me.lblLAST.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblLAST.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblLAST.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblLAST.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblLAST.Height = 0.1968507!
        Me.lblLAST.HyperLink = Nothing
        Me.lblLAST.Left = 10.11811!
        Me.lblLAST.MultiLine = False
        Me.lblLAST.Name = "lblLAST"
        Me.lblLAST.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: ce" &
    "nter; text-justify: distribute; vertical-align: middle; white-space: nowrap; ddo" &
    "-char-set: 0"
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
        Me.lblDUE.Left = 10.11811!
        Me.lblDUE.MultiLine = False
        Me.lblDUE.Name = "lblDUE"
        Me.lblDUE.Style = "background-color: LightGrey; font-family: Arial; font-size: 8.25pt; text-align: ce" &
    "nter; text-justify: distribute; vertical-align: middle; white-space: nowrap; ddo" &
    "-char-set: 0"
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
        Me.lblAPP.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cente" &
    "r; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblAPP.Text = ""
        Me.lblAPP.Top = 1.141732!
        Me.lblAPP.Width = 0.1968504!
        '
        'lvlODMark
        '
        Me.lvlODMark.Height = 0.1968504!
        Me.lvlODMark.HyperLink = Nothing
        Me.lvlODMark.Left = 10.24567!
        Me.lvlODMark.MultiLine = False
        Me.lvlODMark.Name = "lvlODMark"
        Me.lvlODMark.Style = "background-color: White; color: Red; font-family: Lucida Sans Unicode; font-size:" &
    " 11.25pt; font-weight: bold; vertical-align: middle; white-space: nowrap; ddo-ch" &
    "ar-set: 0"
        Me.lvlODMark.Text = "∗"
        Me.lvlODMark.Top = 0.9055119!
        Me.lvlODMark.Width = 0.1574803!
        '
        'lvlOD
        '
        Me.lvlOD.Height = 0.1968504!
        Me.lvlOD.HyperLink = Nothing
        Me.lvlOD.Left = 10.42362!
        Me.lvlOD.MultiLine = False
        Me.lvlOD.Name = "lvlOD"
        Me.lvlOD.Style = "background-color: White; font-family: Arial; font-size: 9pt; font-weight: normal; v" &
    "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lvlOD.Text = "Over Due"
        Me.lvlOD.Top = 0.9055119!
        Me.lvlOD.Width = 0.5905512!
        '
        'chkApproveT
        '
        Me.chkApproveT.Checked = True
        Me.chkApproveT.Height = 0.1866142!
        Me.chkApproveT.Left = 0.08188977!
        Me.chkApproveT.Name = "chkApproveT"
        Me.chkApproveT.Style = "font-family: Arial; font-size: 9pt; white-space: nowrap; ddo-char-set: 0"
        Me.chkApproveT.Text = "Acknowledged"
        Me.chkApproveT.Top = 0.9519686!
        Me.chkApproveT.Width = 1.299213!
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.chkAcknowledge, Me.txtECODE, Me.txtICODE, Me.txtItemName, Me.chkWorkProc, Me.txtDEPT, Me.txtPIC, Me.txtSMS, Me.chkWorkerD, Me.chkWorkerS, Me.chkWorkerL, Me.txtInterval, Me.txtUnit, Me.txtLast, Me.txtDUE, Me.txtOD, Me.txtPOST})
        Me.Detail.Height = 0.3937012!
        Me.Detail.Name = "Detail"
        '
        'chkAcknowledge
        '
        Me.chkAcknowledge.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkAcknowledge.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkAcknowledge.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkAcknowledge.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkAcknowledge.CheckAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkAcknowledge.DataField = "ACKNOWLEDGE"
        Me.chkAcknowledge.Height = 0.3937007!
        Me.chkAcknowledge.Left = 0.03937008!
        Me.chkAcknowledge.Name = "chkAcknowledge"
        Me.chkAcknowledge.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; font-weight: bol" &
    "d; ddo-char-set: 0"
        Me.chkAcknowledge.Text = ""
        Me.chkAcknowledge.Top = 0.0!
        Me.chkAcknowledge.Width = 0.1968508!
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
        Me.txtECODE.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; vertical-align: m" &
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
        Me.txtICODE.Left = 0.2362209!
        Me.txtICODE.MultiLine = False
        Me.txtICODE.Name = "txtICODE"
        Me.txtICODE.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; vertical-align: m" &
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
        Me.txtItemName.CanGrow = False
        Me.txtItemName.DataField = "ITEM_NAME"
        Me.txtItemName.Height = 0.3937008!
        Me.txtItemName.Left = 0.8661417!
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; vertical-align: t" &
    "op; white-space: inherit; ddo-char-set: 0"
        Me.txtItemName.Text = Nothing
        Me.txtItemName.Top = 0.0!
        Me.txtItemName.Width = 8.070867!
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
        Me.chkWorkProc.Left = 8.937009!
        Me.chkWorkProc.Name = "chkWorkProc"
        Me.chkWorkProc.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; font-weight: bol" &
    "d; ddo-char-set: 0"
        Me.chkWorkProc.Text = ""
        Me.chkWorkProc.Top = 3.576279E-07!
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
        Me.txtDEPT.Left = 9.133858!
        Me.txtDEPT.MultiLine = False
        Me.txtDEPT.Name = "txtDEPT"
        Me.txtDEPT.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: cente" &
    "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDEPT.Text = Nothing
        Me.txtDEPT.Top = 3.576279E-07!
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
        Me.txtPIC.Left = 9.330709!
        Me.txtPIC.MultiLine = False
        Me.txtPIC.Name = "txtPIC"
        Me.txtPIC.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: cente" &
    "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtPIC.Text = "1"
        Me.txtPIC.Top = 3.576279E-07!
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
        Me.txtSMS.Left = 9.133858!
        Me.txtSMS.MultiLine = False
        Me.txtSMS.Name = "txtSMS"
        Me.txtSMS.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: cente" &
    "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtSMS.Text = Nothing
        Me.txtSMS.Top = 0.1968508!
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
        Me.chkWorkerD.Left = 9.527559!
        Me.chkWorkerD.Name = "chkWorkerD"
        Me.chkWorkerD.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; font-weight: bold" &
    "; ddo-char-set: 0"
        Me.chkWorkerD.Text = ""
        Me.chkWorkerD.Top = 3.576279E-07!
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
        Me.chkWorkerS.Left = 9.724412!
        Me.chkWorkerS.Name = "chkWorkerS"
        Me.chkWorkerS.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; font-weight: bold" &
    "; ddo-char-set: 0"
        Me.chkWorkerS.Text = ""
        Me.chkWorkerS.Top = 3.576279E-07!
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
        Me.chkWorkerL.Left = 9.921261!
        Me.chkWorkerL.Name = "chkWorkerL"
        Me.chkWorkerL.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; font-weight: bold" &
    "; ddo-char-set: 0"
        Me.chkWorkerL.Text = ""
        Me.chkWorkerL.Top = 3.576279E-07!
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
        Me.txtInterval.Left = 9.527559!
        Me.txtInterval.MultiLine = False
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.OutputFormat = resources.GetString("txtInterval.OutputFormat")
        Me.txtInterval.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: righ" &
    "t; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtInterval.Text = Nothing
        Me.txtInterval.Top = 0.1968508!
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
        Me.txtUnit.Left = 9.921261!
        Me.txtUnit.MultiLine = False
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: cente" &
    "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtUnit.Text = Nothing
        Me.txtUnit.Top = 0.1968508!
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
        Me.txtLast.Left = 10.11811!
        Me.txtLast.MultiLine = False
        Me.txtLast.Name = "txtLast"
        Me.txtLast.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: cente" &
    "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtLast.Text = Nothing
        Me.txtLast.Top = 3.576279E-07!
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
        Me.txtDUE.Left = 10.11811!
        Me.txtDUE.MultiLine = False
        Me.txtDUE.Name = "txtDUE"
        Me.txtDUE.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; text-align: cente" &
    "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDUE.Text = Nothing
        Me.txtDUE.Top = 0.1968508!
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
        Me.txtOD.Left = 10.82677!
        Me.txtOD.Name = "txtOD"
        Me.txtOD.Style = "background-color: White; color: Red; font-family: Lucida Sans Unicode; font-size:" &
    " 11.25pt; font-weight: bold; text-align: center; vertical-align: middle; white-" &
    "space: inherit; ddo-char-set: 0"
        Me.txtOD.Text = "∗"
        Me.txtOD.Top = 3.576279E-07!
        Me.txtOD.Width = 0.1968503!
        '
        'txtPOST
        '
        Me.txtPOST.DataField = "POST"
        Me.txtPOST.Height = 0.03937006!
        Me.txtPOST.Left = 10.90551!
        Me.txtPOST.MultiLine = False
        Me.txtPOST.Name = "txtPOST"
        Me.txtPOST.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; white-space: nowra" &
    "p; ddo-char-set: 0"
        Me.txtPOST.Text = "P"
        Me.txtPOST.Top = 0.275591!
        Me.txtPOST.Visible = False
        Me.txtPOST.Width = 0.03937006!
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
        Me.lblAdmax.Style = "background-color: White; color: Silver; font-size: 9pt; font-style: italic; vertic" &
    "al-align: middle; white-space: nowrap"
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
        Me.lblPAGE.Style = "background-color: White; font-size: 9pt; text-align: center; text-justify: auto; ve" &
    "rtical-align: middle; white-space: nowrap"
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
        Me.Label1.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; te" &
    "xt-justify: auto; vertical-align: middle; white-space: nowrap"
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
        Me.Label2.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; te" &
    "xt-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label2.Text = "-"
        Me.Label2.Top = 0.0393697!
        Me.Label2.Width = 0.1181102!
        '
        'arPreparationNotice
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 11.10236!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Bla" &
            "ck; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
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
        CType(Me.lblLAST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDUE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAPP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lvlODMark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lvlOD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkApproveT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAcknowledge, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.lblAdmax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' These Friend fields give other code in the same assembly direct access to the header, detail
    ''' and footer controls.
    ''' </summary>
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
    Friend WithEvents lblAdmax As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPAGE As DataDynamics.ActiveReports.Label
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblOD As DataDynamics.ActiveReports.Label
    Friend WithEvents lblLAST As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDUE As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAPP As DataDynamics.ActiveReports.Label
    Friend WithEvents lvlODMark As DataDynamics.ActiveReports.Label
    Friend WithEvents lvlOD As DataDynamics.ActiveReports.Label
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
    Friend WithEvents txtOD As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtLast As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDUE As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPOST As DataDynamics.ActiveReports.TextBox
    Private WithEvents CheckBox1 As DataDynamics.ActiveReports.CheckBox
    Private WithEvents chkAcknowledge As DataDynamics.ActiveReports.CheckBox
    Private WithEvents chkApproveT As DataDynamics.ActiveReports.CheckBox

    ''' <summary>
    ''' cDataCnt is the FetchData row cursor, and cPage is the page number printed in the footer.
    ''' </summary>
    Private cDataCnt As Integer = 0
    Private cPage As Integer = 0

    '表示データ格納用
    Private arFCnt As Long
    ''' <summary>
    ''' This is filled in ReportStart and read in order by FetchData. arFCnt holds how many entries
    ''' are valid.
    ''' </summary>
    Private arField() As S_AFLD
    ''' <summary>
    ''' Each entry holds one grid row. The Boolean members feed the check boxes in the detail
    ''' section, and the String members feed the text boxes.
    ''' </summary>
    Private Structure S_AFLD
        Public Acknowledge As Boolean
        Public ECode As String
        Public ICode As String
        Public Item As String
        Public WorkProc As Boolean
        Public Dept As String
        Public Pic As String
        Public SMS As String
        Public WorkerD As Boolean
        Public WorkerS As Boolean
        Public WorkerL As Boolean
        Public Interval As String
        Public Unit As String
        Public [Last] As String
        Public Due As String
        ''' <summary>
        ''' Ov ends up as txtOD's text, and Detail_Format compares it with lvlODMark.Text to decide
        ''' the highlight.
        ''' </summary>
        Public Ov As String
    End Structure

    'Get "Critical Code"
    Private m_SMSC As String = getCriticalCode()

    '帳票出力用データセットの設定
    Private Sub arPreparationNotice_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        'フィールドを定義する
        Me.Fields.Add("ACKNOWLEDGE")
        ' These names must match the DataField of each detail control, and FetchData sets them by
        ' the same names.
        Me.Fields.Add("EQUIP_CODE")
        Me.Fields.Add("ITEM_CODE")
        Me.Fields.Add("ITEM_NAME")
        Me.Fields.Add("WORK_PROC")
        Me.Fields.Add("DEPT")
        Me.Fields.Add("PIC")
        Me.Fields.Add("SMS")
        Me.Fields.Add("Worker_D")
        Me.Fields.Add("Worker_S")
        Me.Fields.Add("Worker_L")
        Me.Fields.Add("INTERVAL")
        Me.Fields.Add("UNIT")
        Me.Fields.Add("LAST_DATE")
        Me.Fields.Add("DUE_DATE")
        Me.Fields.Add("OD")
    End Sub

    '帳票出力用データの取得
    Private Sub arPreparationNotice_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData
        ' Running out of copied rows is the only end of data, and FetchData reads nothing past
        ' arFCnt.
        If cDataCnt >= arFCnt Then
            ' Setting EOF to True ends the detail section. With an empty grid this happens on the
            ' first call, so no detail rows print.
            eArgs.EOF = True
            Exit Sub
        End If

        ' The Boolean members go straight into the ACKNOWLEDGE, WORK_PROC and Worker_* fields,
        ' which drive the check boxes bound to those names.
        Me.Fields("ACKNOWLEDGE").Value = arField(cDataCnt).Acknowledge
        Me.Fields("EQUIP_CODE").Value = arField(cDataCnt).ECode
        Me.Fields("ITEM_CODE").Value = arField(cDataCnt).ICode
        Me.Fields("ITEM_NAME").Value = arField(cDataCnt).Item
        Me.Fields("WORK_PROC").Value = arField(cDataCnt).WorkProc
        Me.Fields("DEPT").Value = arField(cDataCnt).Dept
        Me.Fields("PIC").Value = arField(cDataCnt).Pic
        Me.Fields("SMS").Value = arField(cDataCnt).SMS
        Me.Fields("Worker_D").Value = arField(cDataCnt).WorkerD
        Me.Fields("Worker_S").Value = arField(cDataCnt).WorkerS
        Me.Fields("Worker_L").Value = arField(cDataCnt).WorkerL
        Me.Fields("INTERVAL").Value = arField(cDataCnt).Interval
        Me.Fields("UNIT").Value = arField(cDataCnt).Unit
        Me.Fields("LAST_DATE").Value = arField(cDataCnt).Last
        Me.Fields("DUE_DATE").Value = arField(cDataCnt).Due
        Me.Fields("OD").Value = arField(cDataCnt).Ov

        ' The cursor advances only after every field of the current row is set.
        cDataCnt = cDataCnt + 1
        ' EOF False tells the report that this call produced a row to format.
        eArgs.EOF = False
    End Sub

    'ページスタート
    Private Sub arPreparationNotice_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageStart
        ' Each page increments the counter before its footer number is set.
        cPage = cPage + 1
        ' On the third PageStart, for example, cPage becomes 3. The footer reads "- 3 -" because
        ' Label1 and Label2 supply the dashes around lblPAGE.
        Me.lblPAGE.Text = cPage.ToString
    End Sub

    '帳票スタート
    Private Sub arPreparationNotice_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        '用紙の設定
        With Me.PageSettings
            ' A4 landscape is 29.7 cm wide. Minus 0.7 cm and 0.5 cm margins, that leaves 28.5 cm,
            ' enough for the 11.10236 in (28.2 cm) print width.
            .PaperKind = Printing.PaperKind.A4
            ' Landscape makes the 29.7 cm side of the sheet the width. PaperKind replaces the 8.5
            ' by 11 paper size set during initialization.
            .Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
            ' The margin properties take inches, so every centimetre value passes through
            ' CmToInch. For example, 1.5 cm is about 0.59 in.
            .Margins.Top = CmToInch(1.5)
            .Margins.Left = CmToInch(0.7)
            .Margins.Right = CmToInch(0.5)
            .Margins.Bottom = CmToInch(0.5)
        End With

        'SHIP NAME
        Me.lblSMS.Text = glbAppOpt.strCatTitle

        '日本語出力
        Select Case glbAppInfo.LANG
            ' LANG 1 replaces the headings with Japanese text. Any other value keeps the English
            ' designer text.
            Case 1
                '印刷日付
                setJText(Me.lblPrintDate, "作成日 : " & convDateStr(Now), True, 0.5)
                'ヘッダー
                setJText(Me.lblCode, "コード", True, 0.5)
                setJText(Me.lblItem, "作業項目", True, 0.5)
                setJText(Me.lblInterval, "作業間隔", True, 0.5)
                setJText(Me.lblPIC, "担当", True, 0.5)
                setJText(Me.lblWorkProc, "手順", True, 0.5)
                setJText(Me.lblLAST, "前回作業日", True, 0.5)
                setJText(Me.lblDUE, "実施期日", True, 0.5)
                ' Japanese legend text needs more room, so the overdue mark and its label move and
                ' widen.
                Me.lvlODMark.Left = CmToInch(23.3)
                Me.lvlOD.Left = CmToInch(23.7)
                Me.lvlOD.Width = CmToInch(1.5)
                ' The overdue legend uses the wording shown on the main form.
                Me.lvlOD.Text = frmMain.lblOD_LTP.Text
                'タイトル
                setJText(Me.lblHeader, "準備通知", True, 0.5)
                'SHIP NAME
                setJText(Me.lblShipName, makeShipTitle(1), True, 0.5)
                'COMPANY
                setJText(Me.lblCompany, GetCompanyName(), True, 0.5)

                ' Looks up header controls by the names lblM1 to lblM12 and passes each one empty
                ' text through setJText.
                For ii As Long = 0 To 11
                    setJText(CType(Me.PageHeader.Controls.Item("lblM" & CStr(ii + 1)), DataDynamics.ActiveReports.Label), "", True, 0.5)
                Next ii
                ' The empty text here is not what prints, because each row's text comes from the
                ' bound ITEM_NAME field.
                setJText(Me.txtItemName, "", True, 0.5)
            ' The English branch leaves the column headings, the legend positions and the "Over
            ' Due" text exactly as laid out during initialization.
            Case Else
                '印刷日付
                Me.lblPrintDate.Text = "Date : " & convDateStr(Now)
                'タイトル
                Me.lblHeader.Text = "Preparation Notice"
                'SHIP NAME
                Me.lblShipName.Text = makeShipTitle(1)

                'COMPANY
                Me.lblCompany.Text = GetCompanyName()
        End Select

        'ADMAX ID
        Me.Document.Name = glbAppInfo.TITLE_L2 & " " & Me.lblHeader.Text
        ' The footer shows the same title prefix used in the document name.
        Me.lblAdmax.Text = glbAppInfo.TITLE_L2

        ' The data must be built here, before the first FetchData call reads arField.
        If MakeUnBoundData() = False Then
            ' Cancel stops the run before FetchData can read an array that was never filled.
            Cancel()
        End If
    End Sub

    '詳細セクションの書式設定時
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' cCtl is typed as Object, so BackColor is set by late binding on each control type in the
        ' section: text boxes and check boxes.
        Dim cCtl As Object
        ' The same controls are reused for every detail row. The background is reset each time so
        ' one row's highlight does not carry into the next.
        For Each cCtl In Me.Detail.Controls
            '背景色のクリア
            cCtl.BackColor = System.Drawing.Color.White
            ' The overdue cell turns pink only when SMS contains the critical code and the OD text
            ' matches the overdue mark shown in the header legend.
            If cCtl.Equals(Me.txtOD) = True AndAlso Not Me.txtSMS.Text Is Nothing AndAlso _
                (Me.txtSMS.Text.IndexOf(m_SMSC) >= 0 And Me.txtOD.Text = Me.lvlODMark.Text) Then
                ' For example, a row whose SMS text contains m_SMSC and whose OD text equals the
                ' legend mark turns pink. The same row with any other OD text stays white from the
                ' reset above.
                Me.txtOD.BackColor = Color.LightPink
            End If
        Next cCtl
    End Sub

    'アンバインドデータ生成処理
    Private Function MakeUnBoundData() As Boolean
        ' The loop counter i walks grid rows, while arFCnt counts the entries written. Every row
        ' is copied, so the two stay equal.
        Dim i As Long
        ' The rows are copied from the first sheet of the notice grid when the report starts.
        ' Later grid edits do not reach this report.
        Dim sprObj As SheetView = frmMain.sprNotice.Sheets(0)

        'データの設定
        arFCnt = 0
        With sprObj
            ' ReDim gives upper bound RowCount, so there is one slot more than rows. For example,
            ' 3 rows give indices 0 to 3 with arFCnt = 3. FetchData stops at arFCnt, so the extra
            ' slot is never read. An empty grid gives arFCnt = 0 and no detail rows.
            ReDim arField(.RowCount)
            '（明細データの設定）
            For i = 0 To .RowCount - 1
                ' Grid columns 0 to 15 are mapped by position. Moving a column in sprNotice shifts
                ' every value below it into the wrong field.
                arField(arFCnt).Acknowledge = .GetValue(i, 0)
                arField(arFCnt).ECode = .GetValue(i, 1)
                arField(arFCnt).ICode = .GetValue(i, 2)
                arField(arFCnt).Item = .GetValue(i, 3)
                arField(arFCnt).WorkProc = .GetValue(i, 4)
                arField(arFCnt).Dept = .GetValue(i, 5)
                ' PIC, SMS, interval and unit pass through DECODE_Str before they are stored. The
                ' Boolean and code columns take the cell value directly and depend on implicit
                ' conversion to the member's type.
                arField(arFCnt).Pic = DECODE_Str(.GetValue(i, 6), 0)
                arField(arFCnt).SMS = DECODE_Str(.GetValue(i, 7), 0)
                arField(arFCnt).WorkerD = .GetValue(i, 8)
                arField(arFCnt).WorkerS = .GetValue(i, 9)
                arField(arFCnt).WorkerL = .GetValue(i, 10)
                arField(arFCnt).Interval = DECODE_Str(.GetValue(i, 11), 0)
                arField(arFCnt).Unit = DECODE_Str(.GetValue(i, 12), 0)
                ' Both dates become strings through DECODE_Date with the same second argument. The
                ' report prints them as given, with no output format of its own on txtLast or
                ' txtDUE.
                arField(arFCnt).Last = DECODE_Date(.GetValue(i, 13), 6)
                arField(arFCnt).Due = DECODE_Date(.GetValue(i, 14), 6)
                ' The overdue cell is copied without conversion, so the Detail_Format highlight
                ' matches only when the grid holds exactly the legend's mark.
                arField(arFCnt).Ov = .GetValue(i, 15)

                ' After the loop, arFCnt equals RowCount. FetchData uses it as its stopping point.
                arFCnt += 1
            Next i
        End With

        ' This function returns True after copying every row. The only other way out is an
        ' exception from a grid read or a conversion, and that exception propagates out of
        ' ReportStart.
        Return True
    End Function

End Class
