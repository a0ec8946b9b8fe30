<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class arWorkHistory
    Inherits DataDynamics.ActiveReports.ActiveReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'ActiveReport overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Required by the ActiveReport Designer
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arWorkHistory))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.lblShipName = New DataDynamics.ActiveReports.Label
        Me.lblCompany = New DataDynamics.ActiveReports.Label
        Me.lblPrintDate = New DataDynamics.ActiveReports.Label
        Me.lblHeader = New DataDynamics.ActiveReports.Label
        Me.lblAPP = New DataDynamics.ActiveReports.Label
        Me.lblCode = New DataDynamics.ActiveReports.Label
        Me.lblItem = New DataDynamics.ActiveReports.Label
        Me.lblPIC = New DataDynamics.ActiveReports.Label
        Me.lblSMS = New DataDynamics.ActiveReports.Label
        Me.lblWorkDate = New DataDynamics.ActiveReports.Label
        Me.lblStatus = New DataDynamics.ActiveReports.Label
        Me.lblFileNo = New DataDynamics.ActiveReports.Label
        Me.chkApproveT = New DataDynamics.ActiveReports.CheckBox
        Me.lblNote = New DataDynamics.ActiveReports.Label
        Me.lblVoyNo = New DataDynamics.ActiveReports.Label
        Me.lblDR = New DataDynamics.ActiveReports.Label
        Me.lblPR = New DataDynamics.ActiveReports.Label
        Me.lblCL = New DataDynamics.ActiveReports.Label
        Me.lblSC = New DataDynamics.ActiveReports.Label
        Me.lblCC = New DataDynamics.ActiveReports.Label
        Me.lblAT = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.chkApprove = New DataDynamics.ActiveReports.CheckBox
        Me.txtICODE = New DataDynamics.ActiveReports.TextBox
        Me.txtECODE = New DataDynamics.ActiveReports.TextBox
        Me.txtItemName = New DataDynamics.ActiveReports.TextBox
        Me.txtSMS = New DataDynamics.ActiveReports.TextBox
        Me.txtPIC = New DataDynamics.ActiveReports.TextBox
        Me.txtDEPT = New DataDynamics.ActiveReports.TextBox
        Me.txtWorkDate = New DataDynamics.ActiveReports.TextBox
        Me.txtStatus = New DataDynamics.ActiveReports.TextBox
        Me.txtFileNo = New DataDynamics.ActiveReports.TextBox
        Me.txtVoyNo = New DataDynamics.ActiveReports.TextBox
        Me.chkDR = New DataDynamics.ActiveReports.CheckBox
        Me.chkPR = New DataDynamics.ActiveReports.CheckBox
        Me.chkCL = New DataDynamics.ActiveReports.CheckBox
        Me.chkSC = New DataDynamics.ActiveReports.CheckBox
        Me.chkCC = New DataDynamics.ActiveReports.CheckBox
        Me.chkAT = New DataDynamics.ActiveReports.CheckBox
        Me.CheckBox1 = New DataDynamics.ActiveReports.CheckBox
        Me.chkConfirm2 = New DataDynamics.ActiveReports.CheckBox
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.lblLorrora = New DataDynamics.ActiveReports.Label
        Me.lblPAGE = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        CType(Me.lblShipName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAPP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPIC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWorkDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFileNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkApproveT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVoyNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkApprove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtICODE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtECODE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPIC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDEPT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWorkDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVoyNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkConfirm2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLorrora, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblShipName, Me.lblCompany, Me.lblPrintDate, Me.lblHeader, Me.lblAPP, Me.lblCode, Me.lblItem, Me.lblPIC, Me.lblSMS, Me.lblWorkDate, Me.lblStatus, Me.lblFileNo, Me.chkApproveT, Me.lblNote, Me.lblVoyNo, Me.lblDR, Me.lblPR, Me.lblCL, Me.lblSC, Me.lblCC, Me.lblAT, Me.Label3})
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
        Me.lblHeader.Width = 2.362205!
        '
        'lblAPP
        '
        Me.lblAPP.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAPP.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAPP.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAPP.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAPP.Height = 0.3937008!
        Me.lblAPP.HyperLink = Nothing
        Me.lblAPP.Left = 0.0!
        Me.lblAPP.Name = "lblAPP"
        Me.lblAPP.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cente" & _
            "r; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblAPP.Text = ""
        Me.lblAPP.Top = 0.7874016!
        Me.lblAPP.Width = 0.1968504!
        '
        'lblCode
        '
        Me.lblCode.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Height = 0.3937008!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.1968504!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 0.7874016!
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
        Me.lblItem.Left = 0.8267716!
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblItem.Text = "Item"
        Me.lblItem.Top = 0.7874016!
        Me.lblItem.Width = 2.677166!
        '
        'lblPIC
        '
        Me.lblPIC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Height = 0.1968504!
        Me.lblPIC.HyperLink = Nothing
        Me.lblPIC.Left = 3.503937!
        Me.lblPIC.MultiLine = False
        Me.lblPIC.Name = "lblPIC"
        Me.lblPIC.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cente" & _
            "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 1"
        Me.lblPIC.Text = "PIC"
        Me.lblPIC.Top = 0.7874016!
        Me.lblPIC.Width = 0.3937008!
        '
        'lblSMS
        '
        Me.lblSMS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Height = 0.1968504!
        Me.lblSMS.HyperLink = Nothing
        Me.lblSMS.Left = 3.503937!
        Me.lblSMS.MultiLine = False
        Me.lblSMS.Name = "lblSMS"
        Me.lblSMS.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cente" & _
            "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 1"
        Me.lblSMS.Text = "SMS"
        Me.lblSMS.Top = 0.9842516!
        Me.lblSMS.Width = 0.3937008!
        '
        'lblWorkDate
        '
        Me.lblWorkDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkDate.Height = 0.1968504!
        Me.lblWorkDate.HyperLink = Nothing
        Me.lblWorkDate.Left = 3.897638!
        Me.lblWorkDate.MultiLine = False
        Me.lblWorkDate.Name = "lblWorkDate"
        Me.lblWorkDate.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; text-justify: distribute; vertical-align: middle; white-space: nowrap; ddo-c" & _
            "har-set: 1"
        Me.lblWorkDate.Text = "Work Date"
        Me.lblWorkDate.Top = 0.7874016!
        Me.lblWorkDate.Width = 0.7874016!
        '
        'lblStatus
        '
        Me.lblStatus.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblStatus.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblStatus.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblStatus.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblStatus.Height = 0.1968504!
        Me.lblStatus.HyperLink = Nothing
        Me.lblStatus.Left = 3.897638!
        Me.lblStatus.MultiLine = False
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; text-justify: distribute; vertical-align: middle; white-space: nowrap; ddo-c" & _
            "har-set: 1"
        Me.lblStatus.Text = "Status"
        Me.lblStatus.Top = 0.984252!
        Me.lblStatus.Width = 0.7874016!
        '
        'lblFileNo
        '
        Me.lblFileNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblFileNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblFileNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblFileNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblFileNo.Height = 0.1968504!
        Me.lblFileNo.HyperLink = Nothing
        Me.lblFileNo.Left = 4.68504!
        Me.lblFileNo.Name = "lblFileNo"
        Me.lblFileNo.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblFileNo.Text = "File No"
        Me.lblFileNo.Top = 0.7874016!
        Me.lblFileNo.Width = 1.299212!
        '
        'chkApproveT
        '
        Me.chkApproveT.Checked = True
        Me.chkApproveT.Height = 0.1866142!
        Me.chkApproveT.Left = 0.03937008!
        Me.chkApproveT.Name = "chkApproveT"
        Me.chkApproveT.Style = "font-family: Arial; font-size: 9pt; white-space: nowrap; ddo-char-set: 0"
        Me.chkApproveT.Text = "Approved Report"
        Me.chkApproveT.Top = 0.5511811!
        Me.chkApproveT.Width = 2.32263!
        '
        'lblNote
        '
        Me.lblNote.Height = 0.2874016!
        Me.lblNote.HyperLink = Nothing
        Me.lblNote.Left = 2.586221!
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Padding = New DataDynamics.ActiveReports.PaddingEx(0, 0, 2, 0)
        Me.lblNote.Style = "font-family: Arial; font-size: 8.25pt; text-align: right; vertical-align: bottom; " & _
            "white-space: inherit; ddo-char-set: 0"
        Me.lblNote.Text = "---"
        Me.lblNote.Top = 0.4692914!
        Me.lblNote.Width = 5.051574!
        '
        'lblVoyNo
        '
        Me.lblVoyNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblVoyNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblVoyNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblVoyNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblVoyNo.Height = 0.1968504!
        Me.lblVoyNo.HyperLink = Nothing
        Me.lblVoyNo.Left = 4.68504!
        Me.lblVoyNo.Name = "lblVoyNo"
        Me.lblVoyNo.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblVoyNo.Text = "Voy. No"
        Me.lblVoyNo.Top = 0.984252!
        Me.lblVoyNo.Width = 1.299212!
        '
        'lblDR
        '
        Me.lblDR.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDR.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDR.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDR.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDR.Height = 0.3937008!
        Me.lblDR.HyperLink = Nothing
        Me.lblDR.Left = 5.984252!
        Me.lblDR.Name = "lblDR"
        Me.lblDR.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cente" & _
            "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblDR.Text = "DR"
        Me.lblDR.Top = 0.7874016!
        Me.lblDR.Width = 0.2401573!
        '
        'lblPR
        '
        Me.lblPR.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPR.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPR.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPR.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPR.Height = 0.3937007!
        Me.lblPR.HyperLink = Nothing
        Me.lblPR.Left = 6.224411!
        Me.lblPR.Name = "lblPR"
        Me.lblPR.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cente" & _
            "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblPR.Text = "PR"
        Me.lblPR.Top = 0.7874016!
        Me.lblPR.Width = 0.2401572!
        '
        'lblCL
        '
        Me.lblCL.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCL.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCL.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCL.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCL.Height = 0.3937007!
        Me.lblCL.HyperLink = Nothing
        Me.lblCL.Left = 6.464568!
        Me.lblCL.Name = "lblCL"
        Me.lblCL.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cente" & _
            "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblCL.Text = "CL"
        Me.lblCL.Top = 0.7874016!
        Me.lblCL.Width = 0.2401558!
        '
        'lblSC
        '
        Me.lblSC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSC.Height = 0.3937007!
        Me.lblSC.HyperLink = Nothing
        Me.lblSC.Left = 6.704727!
        Me.lblSC.Name = "lblSC"
        Me.lblSC.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cente" & _
            "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblSC.Text = "SC"
        Me.lblSC.Top = 0.7874016!
        Me.lblSC.Width = 0.2401567!
        '
        'lblCC
        '
        Me.lblCC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCC.Height = 0.3937007!
        Me.lblCC.HyperLink = Nothing
        Me.lblCC.Left = 6.944883!
        Me.lblCC.Name = "lblCC"
        Me.lblCC.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cente" & _
            "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblCC.Text = "CC"
        Me.lblCC.Top = 0.7874016!
        Me.lblCC.Width = 0.2401567!
        '
        'lblAT
        '
        Me.lblAT.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAT.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAT.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAT.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAT.Height = 0.3937007!
        Me.lblAT.HyperLink = Nothing
        Me.lblAT.Left = 7.180315!
        Me.lblAT.Name = "lblAT"
        Me.lblAT.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cente" & _
            "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblAT.Text = "S" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "AT"
        Me.lblAT.Top = 0.7874016!
        Me.lblAT.Width = 0.2401567!
        '
        'Label3
        '
        Me.Label3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Height = 0.3937007!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 7.42126!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.Label3.Text = "C" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "AT"
        Me.Label3.Top = 0.7874016!
        Me.Label3.Width = 0.2401567!
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.chkApprove, Me.txtICODE, Me.txtECODE, Me.txtItemName, Me.txtSMS, Me.txtPIC, Me.txtDEPT, Me.txtWorkDate, Me.txtStatus, Me.txtFileNo, Me.txtVoyNo, Me.chkDR, Me.chkPR, Me.chkCL, Me.chkSC, Me.chkCC, Me.chkAT, Me.CheckBox1, Me.chkConfirm2})
        Me.Detail.Height = 0.43!
        Me.Detail.Name = "Detail"
        '
        'chkApprove
        '
        Me.chkApprove.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkApprove.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkApprove.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkApprove.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkApprove.CheckAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkApprove.DataField = "FLAG"
        Me.chkApprove.Height = 0.217!
        Me.chkApprove.Left = 0.0!
        Me.chkApprove.Name = "chkApprove"
        Me.chkApprove.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; ddo-char-set: 0"
        Me.chkApprove.Text = ""
        Me.chkApprove.Top = 0.0!
        Me.chkApprove.Width = 0.197!
        '
        'txtICODE
        '
        Me.txtICODE.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtICODE.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtICODE.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtICODE.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Dash
        Me.txtICODE.DataField = "ITEM_CODE"
        Me.txtICODE.Height = 0.2165354!
        Me.txtICODE.Left = 0.1968509!
        Me.txtICODE.MultiLine = False
        Me.txtICODE.Name = "txtICODE"
        Me.txtICODE.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; vertical-align: m" & _
            "iddle; white-space: nowrap; ddo-char-set: 0"
        Me.txtICODE.Text = Nothing
        Me.txtICODE.Top = 0.2165351!
        Me.txtICODE.Width = 0.6299213!
        '
        'txtECODE
        '
        Me.txtECODE.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Dash
        Me.txtECODE.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECODE.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECODE.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtECODE.DataField = "EQUIP_CODE"
        Me.txtECODE.Height = 0.2165354!
        Me.txtECODE.Left = 0.1968504!
        Me.txtECODE.MultiLine = False
        Me.txtECODE.Name = "txtECODE"
        Me.txtECODE.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; vertical-align: m" & _
            "iddle; white-space: nowrap; ddo-char-set: 0"
        Me.txtECODE.Text = "XXXXXXXX"
        Me.txtECODE.Top = 0.0!
        Me.txtECODE.Width = 0.6299213!
        '
        'txtItemName
        '
        Me.txtItemName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtItemName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtItemName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtItemName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtItemName.CanGrow = False
        Me.txtItemName.DataField = "ITEM_NAME"
        Me.txtItemName.Height = 0.4330709!
        Me.txtItemName.Left = 0.8267716!
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: left; te" & _
            "xt-justify: auto; vertical-align: top; white-space: inherit; ddo-char-set: 0"
        Me.txtItemName.Text = "A" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A"
        Me.txtItemName.Top = 0.0!
        Me.txtItemName.Width = 2.677166!
        '
        'txtSMS
        '
        Me.txtSMS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.DataField = "SMS"
        Me.txtSMS.Height = 0.2165354!
        Me.txtSMS.Left = 3.503937!
        Me.txtSMS.MultiLine = False
        Me.txtSMS.Name = "txtSMS"
        Me.txtSMS.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtSMS.Text = "ABC"
        Me.txtSMS.Top = 0.2165354!
        Me.txtSMS.Width = 0.3937008!
        '
        'txtPIC
        '
        Me.txtPIC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPIC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPIC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPIC.DataField = "PIC"
        Me.txtPIC.Height = 0.2165354!
        Me.txtPIC.Left = 3.700788!
        Me.txtPIC.MultiLine = False
        Me.txtPIC.Name = "txtPIC"
        Me.txtPIC.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtPIC.Text = "1"
        Me.txtPIC.Top = 0.0!
        Me.txtPIC.Width = 0.1968504!
        '
        'txtDEPT
        '
        Me.txtDEPT.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDEPT.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDEPT.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Dash
        Me.txtDEPT.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDEPT.DataField = "DEPT"
        Me.txtDEPT.Height = 0.2165354!
        Me.txtDEPT.Left = 3.503937!
        Me.txtDEPT.MultiLine = False
        Me.txtDEPT.Name = "txtDEPT"
        Me.txtDEPT.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDEPT.Text = "D"
        Me.txtDEPT.Top = 2.980232E-08!
        Me.txtDEPT.Width = 0.1968504!
        '
        'txtWorkDate
        '
        Me.txtWorkDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtWorkDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtWorkDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtWorkDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtWorkDate.DataField = "WORK_DATE"
        Me.txtWorkDate.Height = 0.2165354!
        Me.txtWorkDate.Left = 3.897638!
        Me.txtWorkDate.MultiLine = False
        Me.txtWorkDate.Name = "txtWorkDate"
        Me.txtWorkDate.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtWorkDate.Text = "2010/12/25"
        Me.txtWorkDate.Top = 0.0!
        Me.txtWorkDate.Width = 0.7874016!
        '
        'txtStatus
        '
        Me.txtStatus.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtStatus.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtStatus.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtStatus.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtStatus.DataField = "REPORT_TYPE"
        Me.txtStatus.Height = 0.2165354!
        Me.txtStatus.Left = 3.897639!
        Me.txtStatus.MultiLine = False
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtStatus.Text = Nothing
        Me.txtStatus.Top = 0.2165354!
        Me.txtStatus.Width = 0.7874016!
        '
        'txtFileNo
        '
        Me.txtFileNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtFileNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtFileNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtFileNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtFileNo.CanGrow = False
        Me.txtFileNo.DataField = "FILE_NO"
        Me.txtFileNo.Height = 0.2165354!
        Me.txtFileNo.Left = 4.68504!
        Me.txtFileNo.Name = "txtFileNo"
        Me.txtFileNo.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: left; te" & _
            "xt-justify: auto; vertical-align: top; white-space: inherit; ddo-char-set: 0"
        Me.txtFileNo.Text = Nothing
        Me.txtFileNo.Top = 0.0!
        Me.txtFileNo.Width = 1.299212!
        '
        'txtVoyNo
        '
        Me.txtVoyNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtVoyNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtVoyNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtVoyNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtVoyNo.CanGrow = False
        Me.txtVoyNo.DataField = "VOY_NO"
        Me.txtVoyNo.Height = 0.2165354!
        Me.txtVoyNo.Left = 4.68504!
        Me.txtVoyNo.Name = "txtVoyNo"
        Me.txtVoyNo.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: left; te" & _
            "xt-justify: auto; vertical-align: top; white-space: inherit; ddo-char-set: 0"
        Me.txtVoyNo.Text = Nothing
        Me.txtVoyNo.Top = 0.2181102!
        Me.txtVoyNo.Width = 1.299212!
        '
        'chkDR
        '
        Me.chkDR.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkDR.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkDR.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkDR.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkDR.CheckAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkDR.DataField = "TEMP_REPAIR"
        Me.chkDR.Height = 0.4330709!
        Me.chkDR.Left = 5.984252!
        Me.chkDR.Name = "chkDR"
        Me.chkDR.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; ddo-char-set: 0"
        Me.chkDR.Text = ""
        Me.chkDR.Top = 0.0!
        Me.chkDR.Width = 0.2401573!
        '
        'chkPR
        '
        Me.chkPR.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkPR.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkPR.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkPR.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkPR.CheckAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkPR.DataField = "PENDING_REPAIR"
        Me.chkPR.Height = 0.4330709!
        Me.chkPR.Left = 6.224411!
        Me.chkPR.Name = "chkPR"
        Me.chkPR.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; ddo-char-set: 0"
        Me.chkPR.Text = ""
        Me.chkPR.Top = 0.0!
        Me.chkPR.Width = 0.2401572!
        '
        'chkCL
        '
        Me.chkCL.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkCL.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkCL.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkCL.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkCL.CheckAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkCL.DataField = "allPendingCleared"
        Me.chkCL.Height = 0.4330709!
        Me.chkCL.Left = 6.464568!
        Me.chkCL.Name = "chkCL"
        Me.chkCL.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; ddo-char-set: 0"
        Me.chkCL.Text = ""
        Me.chkCL.Top = 0.0!
        Me.chkCL.Width = 0.2401558!
        '
        'chkSC
        '
        Me.chkSC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkSC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkSC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkSC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkSC.CheckAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkSC.DataField = "SC"
        Me.chkSC.Height = 0.4330709!
        Me.chkSC.Left = 6.704727!
        Me.chkSC.Name = "chkSC"
        Me.chkSC.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; ddo-char-set: 0"
        Me.chkSC.Text = ""
        Me.chkSC.Top = 0.0!
        Me.chkSC.Width = 0.2401567!
        '
        'chkCC
        '
        Me.chkCC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkCC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkCC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkCC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkCC.CheckAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkCC.DataField = "CC"
        Me.chkCC.Height = 0.4330709!
        Me.chkCC.Left = 6.944883!
        Me.chkCC.Name = "chkCC"
        Me.chkCC.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; ddo-char-set: 0"
        Me.chkCC.Text = ""
        Me.chkCC.Top = 0.0!
        Me.chkCC.Width = 0.2401567!
        '
        'chkAT
        '
        Me.chkAT.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkAT.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkAT.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkAT.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkAT.CheckAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkAT.DataField = "AT"
        Me.chkAT.Height = 0.4330709!
        Me.chkAT.Left = 7.180315!
        Me.chkAT.Name = "chkAT"
        Me.chkAT.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; ddo-char-set: 0"
        Me.chkAT.Text = ""
        Me.chkAT.Top = 0.001574814!
        Me.chkAT.Width = 0.2401567!
        '
        'CheckBox1
        '
        Me.CheckBox1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.CheckBox1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.CheckBox1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.CheckBox1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.CheckBox1.CheckAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox1.DataField = "ATH"
        Me.CheckBox1.Height = 0.4330709!
        Me.CheckBox1.Left = 7.42126!
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; ddo-char-set: 0"
        Me.CheckBox1.Text = ""
        Me.CheckBox1.Top = 0.0!
        Me.CheckBox1.Width = 0.2401567!
        '
        'chkConfirm2
        '
        Me.chkConfirm2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkConfirm2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkConfirm2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkConfirm2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.chkConfirm2.CheckAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkConfirm2.DataField = "FLAG2"
        Me.chkConfirm2.Height = 0.217!
        Me.chkConfirm2.Left = 0.0!
        Me.chkConfirm2.Name = "chkConfirm2"
        Me.chkConfirm2.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; ddo-char-set: 0"
        Me.chkConfirm2.Text = ""
        Me.chkConfirm2.Top = 0.217!
        Me.chkConfirm2.Width = 0.197!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblLorrora, Me.lblPAGE, Me.Label1, Me.Label2})
        Me.PageFooter.Height = 0.2165354!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblLorrora
        '
        Me.lblLorrora.Height = 0.1968504!
        Me.lblLorrora.HyperLink = Nothing
        Me.lblLorrora.Left = 0.0!
        Me.lblLorrora.MultiLine = False
        Me.lblLorrora.Name = "lblLorrora"
        Me.lblLorrora.Style = "background-color: White; color: Silver; font-size: 9pt; font-style: italic; verti" & _
            "cal-align: middle; white-space: nowrap"
        Me.lblLorrora.Text = "LORRORA"
        Me.lblLorrora.Top = 0.0!
        Me.lblLorrora.Width = 3.149606!
        '
        'lblPAGE
        '
        Me.lblPAGE.Height = 0.1574804!
        Me.lblPAGE.HyperLink = Nothing
        Me.lblPAGE.Left = 3.661417!
        Me.lblPAGE.MultiLine = False
        Me.lblPAGE.Name = "lblPAGE"
        Me.lblPAGE.Style = "background-color: White; font-size: 9pt; text-align: center; text-justify: auto; ver" & _
            "tical-align: middle; white-space: nowrap"
        Me.lblPAGE.Text = "999999"
        Me.lblPAGE.Top = 0.03937008!
        Me.lblPAGE.Width = 0.5511808!
        '
        'Label1
        '
        Me.Label1.Height = 0.1574804!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 3.543307!
        Me.Label1.MultiLine = False
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; te" & _
            "xt-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label1.Text = "-"
        Me.Label1.Top = 0.03937008!
        Me.Label1.Width = 0.1181107!
        '
        'Label2
        '
        Me.Label2.Height = 0.1574803!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 4.212598!
        Me.Label2.MultiLine = False
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; te" & _
            "xt-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label2.Text = "-"
        Me.Label2.Top = 0.03937008!
        Me.Label2.Width = 0.1181102!
        '
        'arWorkHistory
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
        CType(Me.lblShipName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAPP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPIC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWorkDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFileNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkApproveT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVoyNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkApprove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtICODE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtECODE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtItemName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPIC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDEPT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWorkDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVoyNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkConfirm2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLorrora, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents lblShipName As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCompany As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPrintDate As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHeader As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAPP As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCode As DataDynamics.ActiveReports.Label
    Friend WithEvents lblItem As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPIC As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSMS As DataDynamics.ActiveReports.Label
    Friend WithEvents lblWorkDate As DataDynamics.ActiveReports.Label
    Friend WithEvents lblStatus As DataDynamics.ActiveReports.Label
    Friend WithEvents lblFileNo As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDR As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPR As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCL As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSC As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCC As DataDynamics.ActiveReports.Label
    Friend WithEvents chkApprove As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents txtICODE As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtECODE As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtItemName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSMS As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPIC As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDEPT As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtWorkDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtStatus As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFileNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents chkDR As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents chkPR As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents chkCL As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents chkSC As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents chkCC As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents lblLorrora As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPAGE As DataDynamics.ActiveReports.Label
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents chkApproveT As DataDynamics.ActiveReports.CheckBox
    Private WithEvents lblNote As DataDynamics.ActiveReports.Label
    Private WithEvents lblVoyNo As DataDynamics.ActiveReports.Label
    Private WithEvents txtVoyNo As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblAT As DataDynamics.ActiveReports.Label
    Private WithEvents chkAT As DataDynamics.ActiveReports.CheckBox
    Private WithEvents Label3 As DataDynamics.ActiveReports.Label
    Private WithEvents CheckBox1 As DataDynamics.ActiveReports.CheckBox
    Private WithEvents chkConfirm2 As DataDynamics.ActiveReports.CheckBox
End Class
