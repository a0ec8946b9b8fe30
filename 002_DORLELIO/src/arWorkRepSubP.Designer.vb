<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class arWorkRepSubP

    Inherits DataDynamics.ActiveReports.ActiveReport

    'Component は ActiveReport デザイナーで必要です。
    'ActiveReport デザイナーを使用して変更できます。
    'コード エディタを使って変更しないでください。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)

    End Sub
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arWorkRepSubP))
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.lblReportedBy = New DataDynamics.ActiveReports.Label
        Me.txtReportedBy = New DataDynamics.ActiveReports.TextBox
        Me.lblApprovedBy = New DataDynamics.ActiveReports.Label
        Me.txtApprovedBy = New DataDynamics.ActiveReports.TextBox
        Me.lblConfirmedBy = New DataDynamics.ActiveReports.Label
        Me.txtConfirmedBy = New DataDynamics.ActiveReports.TextBox
        Me.chkApprovedBy = New DataDynamics.ActiveReports.CheckBox
        Me.chkConfirmedBy = New DataDynamics.ActiveReports.CheckBox
        Me.lblCode = New DataDynamics.ActiveReports.Label
        Me.txtCODE = New DataDynamics.ActiveReports.TextBox
        Me.lblPIC = New DataDynamics.ActiveReports.Label
        Me.txtPIC = New DataDynamics.ActiveReports.TextBox
        Me.lblSMS = New DataDynamics.ActiveReports.Label
        Me.txtSMS = New DataDynamics.ActiveReports.TextBox
        Me.lblItem = New DataDynamics.ActiveReports.Label
        Me.txtITEM = New DataDynamics.ActiveReports.TextBox
        Me.lblReportedDate = New DataDynamics.ActiveReports.Label
        Me.txtReportedDate = New DataDynamics.ActiveReports.TextBox
        Me.lblOrgDueDate = New DataDynamics.ActiveReports.Label
        Me.txtOrgDueDate = New DataDynamics.ActiveReports.TextBox
        Me.lblFileNo = New DataDynamics.ActiveReports.Label
        Me.txtFileNo = New DataDynamics.ActiveReports.TextBox
        Me.lblVoyNo = New DataDynamics.ActiveReports.Label
        Me.txtVoyNo = New DataDynamics.ActiveReports.TextBox
        Me.lblTotalRunH = New DataDynamics.ActiveReports.Label
        Me.txtTotalRunH = New DataDynamics.ActiveReports.TextBox
        Me.lblEQUIPXXL = New DataDynamics.ActiveReports.Label
        Me.lblEQUIPXX = New DataDynamics.ActiveReports.Label
        Me.lblEQUIPXXR = New DataDynamics.ActiveReports.Label
        Me.lblPostpone = New DataDynamics.ActiveReports.Label
        Me.txtPostpone = New DataDynamics.ActiveReports.TextBox
        Me.lblShipsComment = New DataDynamics.ActiveReports.Label
        Me.txtShipsComment = New DataDynamics.ActiveReports.TextBox
        Me.lblCompanyComment = New DataDynamics.ActiveReports.Label
        Me.txtCompanyComment = New DataDynamics.ActiveReports.TextBox
        Me.chkConfirmedBy2 = New DataDynamics.ActiveReports.CheckBox
        Me.lblConfirmedBy2 = New DataDynamics.ActiveReports.Label
        Me.txtConfirmedBy2 = New DataDynamics.ActiveReports.TextBox
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.lblHeader = New DataDynamics.ActiveReports.Label
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.lblReportedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblApprovedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtApprovedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblConfirmedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConfirmedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkApprovedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkConfirmedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCODE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPIC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPIC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtITEM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReportedDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportedDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOrgDueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrgDueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFileNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVoyNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVoyNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalRunH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalRunH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEQUIPXXL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEQUIPXX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEQUIPXXR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPostpone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPostpone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShipsComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShipsComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCompanyComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompanyComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkConfirmedBy2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblConfirmedBy2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConfirmedBy2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblReportedBy, Me.txtReportedBy, Me.lblApprovedBy, Me.txtApprovedBy, Me.lblConfirmedBy, Me.txtConfirmedBy, Me.chkApprovedBy, Me.chkConfirmedBy, Me.lblCode, Me.txtCODE, Me.lblPIC, Me.txtPIC, Me.lblSMS, Me.txtSMS, Me.lblItem, Me.txtITEM, Me.lblReportedDate, Me.txtReportedDate, Me.lblOrgDueDate, Me.txtOrgDueDate, Me.lblFileNo, Me.txtFileNo, Me.lblVoyNo, Me.txtVoyNo, Me.lblTotalRunH, Me.txtTotalRunH, Me.lblEQUIPXXL, Me.lblEQUIPXX, Me.lblEQUIPXXR, Me.lblPostpone, Me.txtPostpone, Me.lblShipsComment, Me.txtShipsComment, Me.lblCompanyComment, Me.txtCompanyComment, Me.chkConfirmedBy2, Me.lblConfirmedBy2, Me.txtConfirmedBy2})
        Me.Detail.Height = 6.102362!
        Me.Detail.Name = "Detail"
        '
        'lblReportedBy
        '
        Me.lblReportedBy.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblReportedBy.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblReportedBy.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblReportedBy.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblReportedBy.Height = 0.1889764!
        Me.lblReportedBy.HyperLink = Nothing
        Me.lblReportedBy.Left = 0.0!
        Me.lblReportedBy.LineSpacing = 1.0!
        Me.lblReportedBy.MultiLine = False
        Me.lblReportedBy.Name = "lblReportedBy"
        Me.lblReportedBy.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblReportedBy.Text = "Reported By"
        Me.lblReportedBy.Top = 0.0!
        Me.lblReportedBy.Width = 0.9842521!
        '
        'txtReportedBy
        '
        Me.txtReportedBy.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtReportedBy.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtReportedBy.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtReportedBy.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtReportedBy.DataField = "REPORT_USER"
        Me.txtReportedBy.Height = 0.1889764!
        Me.txtReportedBy.Left = 1.023622!
        Me.txtReportedBy.MultiLine = False
        Me.txtReportedBy.Name = "txtReportedBy"
        Me.txtReportedBy.Style = "background-color: White; font-family: Arial; font-size: 9pt; vertical-align: mid" & _
            "dle; white-space: nowrap; ddo-char-set: 0"
        Me.txtReportedBy.Text = Nothing
        Me.txtReportedBy.Top = 0.0!
        Me.txtReportedBy.Width = 1.520378!
        '
        'lblApprovedBy
        '
        Me.lblApprovedBy.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApprovedBy.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApprovedBy.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApprovedBy.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApprovedBy.Height = 0.1889764!
        Me.lblApprovedBy.HyperLink = Nothing
        Me.lblApprovedBy.Left = 3.06!
        Me.lblApprovedBy.LineSpacing = 1.0!
        Me.lblApprovedBy.MultiLine = False
        Me.lblApprovedBy.Name = "lblApprovedBy"
        Me.lblApprovedBy.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblApprovedBy.Text = "Approved By"
        Me.lblApprovedBy.Top = 1.862645E-09!
        Me.lblApprovedBy.Width = 0.9842521!
        '
        'txtApprovedBy
        '
        Me.txtApprovedBy.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtApprovedBy.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtApprovedBy.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtApprovedBy.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtApprovedBy.DataField = "APPROVE_USER"
        Me.txtApprovedBy.Height = 0.1889764!
        Me.txtApprovedBy.Left = 4.116003!
        Me.txtApprovedBy.MultiLine = False
        Me.txtApprovedBy.Name = "txtApprovedBy"
        Me.txtApprovedBy.Style = "background-color: White; font-family: Arial; font-size: 9pt; vertical-align: mid" & _
            "dle; white-space: nowrap; ddo-char-set: 0"
        Me.txtApprovedBy.Text = Nothing
        Me.txtApprovedBy.Top = 1.862645E-09!
        Me.txtApprovedBy.Width = 1.236589!
        '
        'lblConfirmedBy
        '
        Me.lblConfirmedBy.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblConfirmedBy.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblConfirmedBy.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblConfirmedBy.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblConfirmedBy.Height = 0.1889764!
        Me.lblConfirmedBy.HyperLink = Nothing
        Me.lblConfirmedBy.Left = 5.840999!
        Me.lblConfirmedBy.LineSpacing = 1.0!
        Me.lblConfirmedBy.MultiLine = False
        Me.lblConfirmedBy.Name = "lblConfirmedBy"
        Me.lblConfirmedBy.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblConfirmedBy.Text = "Confirmd(1st) By"
        Me.lblConfirmedBy.Top = 0.0!
        Me.lblConfirmedBy.Width = 1.167001!
        '
        'txtConfirmedBy
        '
        Me.txtConfirmedBy.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy.DataField = "CONFIRM_USER"
        Me.txtConfirmedBy.Height = 0.1889764!
        Me.txtConfirmedBy.Left = 7.126!
        Me.txtConfirmedBy.MultiLine = False
        Me.txtConfirmedBy.Name = "txtConfirmedBy"
        Me.txtConfirmedBy.Style = "background-color: White; font-family: Arial; font-size: 9pt; vertical-align: mid" & _
            "dle; white-space: nowrap; ddo-char-set: 0"
        Me.txtConfirmedBy.Text = Nothing
        Me.txtConfirmedBy.Top = 0.0!
        Me.txtConfirmedBy.Width = 1.227999!
        '
        'chkApprovedBy
        '
        Me.chkApprovedBy.DataField = "A_FLAG"
        Me.chkApprovedBy.Height = 0.125!
        Me.chkApprovedBy.Left = 2.864!
        Me.chkApprovedBy.Name = "chkApprovedBy"
        Me.chkApprovedBy.Style = ""
        Me.chkApprovedBy.Text = ""
        Me.chkApprovedBy.Top = 0.031!
        Me.chkApprovedBy.Width = 0.1451774!
        '
        'chkConfirmedBy
        '
        Me.chkConfirmedBy.DataField = "C_FLAG"
        Me.chkConfirmedBy.Height = 0.125!
        Me.chkConfirmedBy.Left = 5.628!
        Me.chkConfirmedBy.Name = "chkConfirmedBy"
        Me.chkConfirmedBy.Style = ""
        Me.chkConfirmedBy.Text = ""
        Me.chkConfirmedBy.Top = 0.039!
        Me.chkConfirmedBy.Width = 0.1451774!
        '
        'lblCode
        '
        Me.lblCode.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Height = 0.1889764!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.0!
        Me.lblCode.LineSpacing = 1.0!
        Me.lblCode.MultiLine = False
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 0.2362205!
        Me.lblCode.Width = 0.7874014!
        '
        'txtCODE
        '
        Me.txtCODE.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCODE.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCODE.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCODE.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCODE.DataField = "CODE"
        Me.txtCODE.Height = 0.1889764!
        Me.txtCODE.Left = 0.8267716!
        Me.txtCODE.MultiLine = False
        Me.txtCODE.Name = "txtCODE"
        Me.txtCODE.Style = "background-color: White; font-family: Arial; font-size: 9pt; white-space: nowrap;" & _
            " ddo-char-set: 0"
        Me.txtCODE.Text = "EXXXXXXXXXXX"
        Me.txtCODE.Top = 0.2362205!
        Me.txtCODE.Width = 1.102362!
        '
        'lblPIC
        '
        Me.lblPIC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Height = 0.1889764!
        Me.lblPIC.HyperLink = Nothing
        Me.lblPIC.Left = 2.164567!
        Me.lblPIC.LineSpacing = 1.0!
        Me.lblPIC.MultiLine = False
        Me.lblPIC.Name = "lblPIC"
        Me.lblPIC.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align: mi" & _
            "ddle; white-space: nowrap"
        Me.lblPIC.Text = "PIC"
        Me.lblPIC.Top = 0.2362205!
        Me.lblPIC.Width = 0.7874014!
        '
        'txtPIC
        '
        Me.txtPIC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPIC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPIC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPIC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPIC.DataField = "DEPTPIC"
        Me.txtPIC.Height = 0.1889764!
        Me.txtPIC.Left = 2.991339!
        Me.txtPIC.MultiLine = False
        Me.txtPIC.Name = "txtPIC"
        Me.txtPIC.Style = "background-color: White; font-size: 9pt; vertical-align: middle; white-space: no" & _
            "wrap"
        Me.txtPIC.Text = "DEPTPIC"
        Me.txtPIC.Top = 0.2362205!
        Me.txtPIC.Width = 0.3937008!
        '
        'lblSMS
        '
        Me.lblSMS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Height = 0.1889764!
        Me.lblSMS.HyperLink = Nothing
        Me.lblSMS.Left = 3.700788!
        Me.lblSMS.LineSpacing = 1.0!
        Me.lblSMS.MultiLine = False
        Me.lblSMS.Name = "lblSMS"
        Me.lblSMS.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align: mi" & _
            "ddle; white-space: nowrap"
        Me.lblSMS.Text = "SMS"
        Me.lblSMS.Top = 0.2362205!
        Me.lblSMS.Width = 0.7874014!
        '
        'txtSMS
        '
        Me.txtSMS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.DataField = "SMS"
        Me.txtSMS.Height = 0.1889764!
        Me.txtSMS.Left = 4.517323!
        Me.txtSMS.MultiLine = False
        Me.txtSMS.Name = "txtSMS"
        Me.txtSMS.Style = "background-color: White; font-size: 9pt; vertical-align: middle; white-space: no" & _
            "wrap"
        Me.txtSMS.Text = "SMS"
        Me.txtSMS.Top = 0.2362205!
        Me.txtSMS.Width = 0.7874014!
        '
        'lblItem
        '
        Me.lblItem.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblItem.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblItem.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblItem.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblItem.Height = 0.1889764!
        Me.lblItem.HyperLink = Nothing
        Me.lblItem.Left = 0.0!
        Me.lblItem.LineSpacing = 1.0!
        Me.lblItem.MultiLine = False
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align: mi" & _
            "ddle; white-space: nowrap"
        Me.lblItem.Text = "Item"
        Me.lblItem.Top = 0.472441!
        Me.lblItem.Width = 0.7874014!
        '
        'txtITEM
        '
        Me.txtITEM.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtITEM.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtITEM.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtITEM.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtITEM.DataField = "ITEM_NAME"
        Me.txtITEM.Height = 0.1875!
        Me.txtITEM.Left = 0.8267716!
        Me.txtITEM.MultiLine = False
        Me.txtITEM.Name = "txtITEM"
        Me.txtITEM.Style = "background-color: White; font-size: 9pt; white-space: nowrap"
        Me.txtITEM.Text = "ITEM_NAME"
        Me.txtITEM.Top = 0.472441!
        Me.txtITEM.Width = 10.0!
        '
        'lblReportedDate
        '
        Me.lblReportedDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblReportedDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblReportedDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblReportedDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblReportedDate.Height = 0.1889764!
        Me.lblReportedDate.HyperLink = Nothing
        Me.lblReportedDate.Left = 6.692914!
        Me.lblReportedDate.LineSpacing = 1.0!
        Me.lblReportedDate.MultiLine = False
        Me.lblReportedDate.Name = "lblReportedDate"
        Me.lblReportedDate.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align:" & _
            " middle; white-space: nowrap"
        Me.lblReportedDate.Text = "Reported Date"
        Me.lblReportedDate.Top = 0.2362205!
        Me.lblReportedDate.Width = 0.9842521!
        '
        'txtReportedDate
        '
        Me.txtReportedDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtReportedDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtReportedDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtReportedDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtReportedDate.DataField = "REPORT_DATE"
        Me.txtReportedDate.Height = 0.1889764!
        Me.txtReportedDate.Left = 7.716535!
        Me.txtReportedDate.MultiLine = False
        Me.txtReportedDate.Name = "txtReportedDate"
        Me.txtReportedDate.Style = "background-color: White; font-size: 9pt; text-align: center; vertical-align: mid" & _
            "dle; white-space: nowrap"
        Me.txtReportedDate.Text = "2010/06/02"
        Me.txtReportedDate.Top = 0.2362205!
        Me.txtReportedDate.Width = 0.9842521!
        '
        'lblOrgDueDate
        '
        Me.lblOrgDueDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOrgDueDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOrgDueDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOrgDueDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOrgDueDate.Height = 0.1889764!
        Me.lblOrgDueDate.HyperLink = Nothing
        Me.lblOrgDueDate.Left = 6.614174!
        Me.lblOrgDueDate.LineSpacing = 1.0!
        Me.lblOrgDueDate.MultiLine = False
        Me.lblOrgDueDate.Name = "lblOrgDueDate"
        Me.lblOrgDueDate.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align:" & _
            " middle; white-space: nowrap"
        Me.lblOrgDueDate.Text = "Original Due Date"
        Me.lblOrgDueDate.Top = 1.181102!
        Me.lblOrgDueDate.Width = 1.377957!
        '
        'txtOrgDueDate
        '
        Me.txtOrgDueDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOrgDueDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOrgDueDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOrgDueDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOrgDueDate.DataField = "original_due_date"
        Me.txtOrgDueDate.Height = 0.1889764!
        Me.txtOrgDueDate.Left = 8.031498!
        Me.txtOrgDueDate.MultiLine = False
        Me.txtOrgDueDate.Name = "txtOrgDueDate"
        Me.txtOrgDueDate.Style = "background-color: White; font-size: 9pt; text-align: center; vertical-align: mid" & _
            "dle; white-space: nowrap"
        Me.txtOrgDueDate.Text = "2010/10/12"
        Me.txtOrgDueDate.Top = 1.181102!
        Me.txtOrgDueDate.Width = 0.9842521!
        '
        'lblFileNo
        '
        Me.lblFileNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblFileNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblFileNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblFileNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblFileNo.Height = 0.3779528!
        Me.lblFileNo.HyperLink = Nothing
        Me.lblFileNo.Left = 0.0!
        Me.lblFileNo.LineSpacing = 1.0!
        Me.lblFileNo.MultiLine = False
        Me.lblFileNo.Name = "lblFileNo"
        Me.lblFileNo.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblFileNo.Text = "File No."
        Me.lblFileNo.Top = 0.7086618!
        Me.lblFileNo.Width = 0.7874014!
        '
        'txtFileNo
        '
        Me.txtFileNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtFileNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtFileNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtFileNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtFileNo.CanGrow = False
        Me.txtFileNo.DataField = "FILE_NO"
        Me.txtFileNo.Height = 0.3779528!
        Me.txtFileNo.Left = 0.8267716!
        Me.txtFileNo.Name = "txtFileNo"
        Me.txtFileNo.Style = "background-color: White; font-family: Arial; font-size: 9pt; white-space: inheri" & _
            "t; ddo-char-set: 0"
        Me.txtFileNo.Text = "FileNo"
        Me.txtFileNo.Top = 0.7086618!
        Me.txtFileNo.Width = 2.559055!
        '
        'lblVoyNo
        '
        Me.lblVoyNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblVoyNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblVoyNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblVoyNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblVoyNo.Height = 0.3779528!
        Me.lblVoyNo.HyperLink = Nothing
        Me.lblVoyNo.Left = 3.503937!
        Me.lblVoyNo.LineSpacing = 1.0!
        Me.lblVoyNo.MultiLine = False
        Me.lblVoyNo.Name = "lblVoyNo"
        Me.lblVoyNo.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblVoyNo.Text = "Voy. No."
        Me.lblVoyNo.Top = 0.7086618!
        Me.lblVoyNo.Width = 0.7874014!
        '
        'txtVoyNo
        '
        Me.txtVoyNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtVoyNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtVoyNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtVoyNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtVoyNo.CanGrow = False
        Me.txtVoyNo.DataField = "VOY_NO"
        Me.txtVoyNo.Height = 0.3779528!
        Me.txtVoyNo.Left = 4.330709!
        Me.txtVoyNo.Name = "txtVoyNo"
        Me.txtVoyNo.Style = "background-color: White; font-family: Arial; font-size: 9pt; white-space: inheri" & _
            "t; ddo-char-set: 0"
        Me.txtVoyNo.Text = "VoyNo"
        Me.txtVoyNo.Top = 0.7086618!
        Me.txtVoyNo.Width = 2.559055!
        '
        'lblTotalRunH
        '
        Me.lblTotalRunH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalRunH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalRunH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalRunH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalRunH.Height = 0.1889764!
        Me.lblTotalRunH.HyperLink = Nothing
        Me.lblTotalRunH.Left = 7.007875!
        Me.lblTotalRunH.LineSpacing = 1.0!
        Me.lblTotalRunH.MultiLine = False
        Me.lblTotalRunH.Name = "lblTotalRunH"
        Me.lblTotalRunH.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblTotalRunH.Text = "Total Run Hrs"
        Me.lblTotalRunH.Top = 0.7086618!
        Me.lblTotalRunH.Width = 0.9842521!
        '
        'txtTotalRunH
        '
        Me.txtTotalRunH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalRunH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalRunH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalRunH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalRunH.DataField = "TOTAL_RUN_HOURS_REP"
        Me.txtTotalRunH.Height = 0.1889764!
        Me.txtTotalRunH.Left = 8.0315!
        Me.txtTotalRunH.MultiLine = False
        Me.txtTotalRunH.Name = "txtTotalRunH"
        Me.txtTotalRunH.OutputFormat = resources.GetString("txtTotalRunH.OutputFormat")
        Me.txtTotalRunH.Style = "background-color: White; font-size: 9pt; text-align: right; vertical-align: midd" & _
            "le; white-space: nowrap"
        Me.txtTotalRunH.Text = "1,000"
        Me.txtTotalRunH.Top = 0.7086618!
        Me.txtTotalRunH.Width = 0.7874014!
        '
        'lblEQUIPXXL
        '
        Me.lblEQUIPXXL.Height = 0.1889764!
        Me.lblEQUIPXXL.HyperLink = Nothing
        Me.lblEQUIPXXL.Left = 7.007875!
        Me.lblEQUIPXXL.LineSpacing = 1.0!
        Me.lblEQUIPXXL.MultiLine = False
        Me.lblEQUIPXXL.Name = "lblEQUIPXXL"
        Me.lblEQUIPXXL.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: left; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblEQUIPXXL.Text = "("
        Me.lblEQUIPXXL.Top = 0.9244097!
        Me.lblEQUIPXXL.Width = 0.1181102!
        '
        'lblEQUIPXX
        '
        Me.lblEQUIPXX.Height = 0.1889764!
        Me.lblEQUIPXX.HyperLink = Nothing
        Me.lblEQUIPXX.Left = 7.125986!
        Me.lblEQUIPXX.LineSpacing = 1.0!
        Me.lblEQUIPXX.MultiLine = False
        Me.lblEQUIPXX.Name = "lblEQUIPXX"
        Me.lblEQUIPXX.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: left; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblEQUIPXX.Text = ""
        Me.lblEQUIPXX.Top = 0.9244097!
        Me.lblEQUIPXX.Width = 3.582677!
        '
        'lblEQUIPXXR
        '
        Me.lblEQUIPXXR.Height = 0.1866141!
        Me.lblEQUIPXXR.HyperLink = Nothing
        Me.lblEQUIPXXR.Left = 10.70866!
        Me.lblEQUIPXXR.LineSpacing = 1.0!
        Me.lblEQUIPXXR.MultiLine = False
        Me.lblEQUIPXXR.Name = "lblEQUIPXXR"
        Me.lblEQUIPXXR.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblEQUIPXXR.Text = ")"
        Me.lblEQUIPXXR.Top = 0.925984!
        Me.lblEQUIPXXR.Width = 0.1181102!
        '
        'lblPostpone
        '
        Me.lblPostpone.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPostpone.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPostpone.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPostpone.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPostpone.Height = 0.1889764!
        Me.lblPostpone.HyperLink = Nothing
        Me.lblPostpone.Left = 6.614174!
        Me.lblPostpone.LineSpacing = 1.0!
        Me.lblPostpone.MultiLine = False
        Me.lblPostpone.Name = "lblPostpone"
        Me.lblPostpone.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align:" & _
            " middle; white-space: nowrap"
        Me.lblPostpone.Text = "Postpone"
        Me.lblPostpone.Top = 1.417323!
        Me.lblPostpone.Width = 1.377953!
        '
        'txtPostpone
        '
        Me.txtPostpone.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPostpone.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPostpone.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPostpone.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPostpone.DataField = "postpone"
        Me.txtPostpone.Height = 0.1889764!
        Me.txtPostpone.Left = 8.0315!
        Me.txtPostpone.MultiLine = False
        Me.txtPostpone.Name = "txtPostpone"
        Me.txtPostpone.Style = "background-color: White; font-size: 9pt; text-align: center; vertical-align: mid" & _
            "dle; white-space: nowrap"
        Me.txtPostpone.Text = "2010/10/12"
        Me.txtPostpone.Top = 1.417323!
        Me.txtPostpone.Width = 0.9842521!
        '
        'lblShipsComment
        '
        Me.lblShipsComment.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShipsComment.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShipsComment.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShipsComment.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShipsComment.Height = 0.1889764!
        Me.lblShipsComment.HyperLink = Nothing
        Me.lblShipsComment.Left = 0.0!
        Me.lblShipsComment.LineSpacing = 1.0!
        Me.lblShipsComment.Name = "lblShipsComment"
        Me.lblShipsComment.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblShipsComment.Text = "Ship's Comment & Desired Articles"
        Me.lblShipsComment.Top = 1.574803!
        Me.lblShipsComment.Width = 2.598425!
        '
        'txtShipsComment
        '
        Me.txtShipsComment.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtShipsComment.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtShipsComment.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtShipsComment.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtShipsComment.DataField = "OUTLINE_TROUBLE"
        Me.txtShipsComment.Height = 0.9055118!
        Me.txtShipsComment.Left = 0.0!
        Me.txtShipsComment.Name = "txtShipsComment"
        Me.txtShipsComment.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; white-space: inh" & _
            "erit; ddo-char-set: 0"
        Me.txtShipsComment.Text = "1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6"
        Me.txtShipsComment.Top = 1.811024!
        Me.txtShipsComment.Width = 10.82677!
        '
        'lblCompanyComment
        '
        Me.lblCompanyComment.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCompanyComment.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCompanyComment.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCompanyComment.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCompanyComment.Height = 0.1968504!
        Me.lblCompanyComment.HyperLink = Nothing
        Me.lblCompanyComment.Left = 0.0!
        Me.lblCompanyComment.LineSpacing = 1.0!
        Me.lblCompanyComment.Name = "lblCompanyComment"
        Me.lblCompanyComment.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblCompanyComment.Text = "Company's Comment"
        Me.lblCompanyComment.Top = 2.795276!
        Me.lblCompanyComment.Width = 2.598426!
        '
        'txtCompanyComment
        '
        Me.txtCompanyComment.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCompanyComment.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCompanyComment.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCompanyComment.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCompanyComment.DataField = "COMPANY_COMMENT"
        Me.txtCompanyComment.Height = 0.9055111!
        Me.txtCompanyComment.Left = 0.0!
        Me.txtCompanyComment.Name = "txtCompanyComment"
        Me.txtCompanyComment.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; white-space: inh" & _
            "erit; ddo-char-set: 0"
        Me.txtCompanyComment.Text = "1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtCompanyComment.Top = 3.031497!
        Me.txtCompanyComment.Width = 10.82677!
        '
        'chkConfirmedBy2
        '
        Me.chkConfirmedBy2.DataField = "C_FLAG2"
        Me.chkConfirmedBy2.Height = 0.125!
        Me.chkConfirmedBy2.Left = 8.448!
        Me.chkConfirmedBy2.Name = "chkConfirmedBy2"
        Me.chkConfirmedBy2.Style = ""
        Me.chkConfirmedBy2.Text = ""
        Me.chkConfirmedBy2.Top = 0.03937007!
        Me.chkConfirmedBy2.Width = 0.1451774!
        '
        'lblConfirmedBy2
        '
        Me.lblConfirmedBy2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblConfirmedBy2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblConfirmedBy2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblConfirmedBy2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblConfirmedBy2.Height = 0.1889764!
        Me.lblConfirmedBy2.HyperLink = Nothing
        Me.lblConfirmedBy2.Left = 8.644839!
        Me.lblConfirmedBy2.LineSpacing = 1.0!
        Me.lblConfirmedBy2.MultiLine = False
        Me.lblConfirmedBy2.Name = "lblConfirmedBy2"
        Me.lblConfirmedBy2.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblConfirmedBy2.Text = "Confirmd(2nd) By"
        Me.lblConfirmedBy2.Top = 0.0!
        Me.lblConfirmedBy2.Width = 0.9842521!
        '
        'txtConfirmedBy2
        '
        Me.txtConfirmedBy2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy2.DataField = "CONFIRM_USER2"
        Me.txtConfirmedBy2.Height = 0.1889764!
        Me.txtConfirmedBy2.Left = 9.703!
        Me.txtConfirmedBy2.MultiLine = False
        Me.txtConfirmedBy2.Name = "txtConfirmedBy2"
        Me.txtConfirmedBy2.Style = "background-color: White; font-family: Arial; font-size: 9pt; vertical-align: mid" & _
            "dle; white-space: nowrap; ddo-char-set: 0"
        Me.txtConfirmedBy2.Text = Nothing
        Me.txtConfirmedBy2.Top = 0.0!
        Me.txtConfirmedBy2.Width = 1.069634!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblHeader})
        Me.GroupHeader1.Height = 0.2952756!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'lblHeader
        '
        Me.lblHeader.Height = 0.2594489!
        Me.lblHeader.HyperLink = Nothing
        Me.lblHeader.Left = 0.0!
        Me.lblHeader.MultiLine = False
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Style = "background-color: White; font-size: 14.25pt; vertical-align: middle; white-space:" & _
            " nowrap"
        Me.lblHeader.Text = "lblHeader"
        Me.lblHeader.Top = 0.0!
        Me.lblHeader.Width = 6.338583!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'arWorkRepSubP
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.82677!
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; c" & _
                    "olor: Black; font-family: ""Arial""; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblReportedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblApprovedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtApprovedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblConfirmedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConfirmedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkApprovedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkConfirmedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCODE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPIC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPIC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtITEM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReportedDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportedDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOrgDueDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrgDueDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFileNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVoyNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVoyNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalRunH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalRunH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEQUIPXXL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEQUIPXX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEQUIPXXR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPostpone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPostpone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShipsComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShipsComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCompanyComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompanyComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkConfirmedBy2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblConfirmedBy2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConfirmedBy2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
	Friend WithEvents lblReportedBy As DataDynamics.ActiveReports.Label
	Friend WithEvents txtReportedBy As DataDynamics.ActiveReports.TextBox
	Friend WithEvents lblApprovedBy As DataDynamics.ActiveReports.Label
	Friend WithEvents txtApprovedBy As DataDynamics.ActiveReports.TextBox
	Friend WithEvents lblConfirmedBy As DataDynamics.ActiveReports.Label
	Friend WithEvents txtConfirmedBy As DataDynamics.ActiveReports.TextBox
	Friend WithEvents chkApprovedBy As DataDynamics.ActiveReports.CheckBox
	Friend WithEvents chkConfirmedBy As DataDynamics.ActiveReports.CheckBox
	Friend WithEvents lblCode As DataDynamics.ActiveReports.Label
	Friend WithEvents txtCODE As DataDynamics.ActiveReports.TextBox
	Friend WithEvents lblPIC As DataDynamics.ActiveReports.Label
	Friend WithEvents txtPIC As DataDynamics.ActiveReports.TextBox
	Friend WithEvents lblSMS As DataDynamics.ActiveReports.Label
	Friend WithEvents txtSMS As DataDynamics.ActiveReports.TextBox
	Friend WithEvents lblItem As DataDynamics.ActiveReports.Label
	Friend WithEvents txtITEM As DataDynamics.ActiveReports.TextBox
	Friend WithEvents lblReportedDate As DataDynamics.ActiveReports.Label
	Friend WithEvents txtReportedDate As DataDynamics.ActiveReports.TextBox
	Friend WithEvents lblOrgDueDate As DataDynamics.ActiveReports.Label
	Friend WithEvents txtOrgDueDate As DataDynamics.ActiveReports.TextBox
	Friend WithEvents lblFileNo As DataDynamics.ActiveReports.Label
	Friend WithEvents txtFileNo As DataDynamics.ActiveReports.TextBox
	Friend WithEvents lblVoyNo As DataDynamics.ActiveReports.Label
	Friend WithEvents txtVoyNo As DataDynamics.ActiveReports.TextBox
	Friend WithEvents lblTotalRunH As DataDynamics.ActiveReports.Label
	Friend WithEvents txtTotalRunH As DataDynamics.ActiveReports.TextBox
	Friend WithEvents lblEQUIPXXL As DataDynamics.ActiveReports.Label
	Friend WithEvents lblEQUIPXX As DataDynamics.ActiveReports.Label
	Friend WithEvents lblEQUIPXXR As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPostpone As DataDynamics.ActiveReports.Label
    Friend WithEvents txtPostpone As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblShipsComment As DataDynamics.ActiveReports.Label
    Friend WithEvents txtShipsComment As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblCompanyComment As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCompanyComment As DataDynamics.ActiveReports.TextBox
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
	Friend WithEvents lblHeader As DataDynamics.ActiveReports.Label
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
	Private WithEvents chkConfirmedBy2 As DataDynamics.ActiveReports.CheckBox
	Private WithEvents lblConfirmedBy2 As DataDynamics.ActiveReports.Label
	Private WithEvents txtConfirmedBy2 As DataDynamics.ActiveReports.TextBox
End Class
