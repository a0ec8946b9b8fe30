<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class arWorkRepSubT
    Inherits DataDynamics.ActiveReports.ActiveReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    '注意: 次のプロシージャは、アクティブ レポート デザイナーに必要です。
    'Used by the DataDynamicsReportDesigner Report Designer 
    '変更するには、アクティブ レポート デザイナーを使用します。 
    'コード エディターを使用して変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arWorkRepSubT))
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
        Me.lblWorkDate = New DataDynamics.ActiveReports.Label
        Me.txtWorkDate = New DataDynamics.ActiveReports.TextBox
        Me.lblFileNo = New DataDynamics.ActiveReports.Label
        Me.txtFileNo = New DataDynamics.ActiveReports.TextBox
        Me.lblVoyNo = New DataDynamics.ActiveReports.Label
        Me.txtVoyNo = New DataDynamics.ActiveReports.TextBox
        Me.lblTotalRunH = New DataDynamics.ActiveReports.Label
        Me.txtTotalRunH = New DataDynamics.ActiveReports.TextBox
        Me.lblEQUIPXXL = New DataDynamics.ActiveReports.Label
        Me.lblEQUIPXX = New DataDynamics.ActiveReports.Label
        Me.lblEQUIPXXR = New DataDynamics.ActiveReports.Label
        Me.lblPlace = New DataDynamics.ActiveReports.Label
        Me.txtPlace = New DataDynamics.ActiveReports.TextBox
        Me.lblStopH = New DataDynamics.ActiveReports.Label
        Me.txtStopH = New DataDynamics.ActiveReports.TextBox
        Me.lblMachineryName = New DataDynamics.ActiveReports.Label
        Me.txtMachineryName = New DataDynamics.ActiveReports.TextBox
        Me.lblReductionH = New DataDynamics.ActiveReports.Label
        Me.txtReductionH = New DataDynamics.ActiveReports.TextBox
        Me.lblDelayH = New DataDynamics.ActiveReports.Label
        Me.txtDelayH = New DataDynamics.ActiveReports.TextBox
        Me.lblCargoDelayH = New DataDynamics.ActiveReports.Label
        Me.txtCargoDelayH = New DataDynamics.ActiveReports.TextBox
        Me.lblReason = New DataDynamics.ActiveReports.Label
        Me.txtReason = New DataDynamics.ActiveReports.TextBox
        Me.lblOutline = New DataDynamics.ActiveReports.Label
        Me.txtOutLine = New DataDynamics.ActiveReports.TextBox
        Me.lblPresumedCause = New DataDynamics.ActiveReports.Label
        Me.txtPresumedCause = New DataDynamics.ActiveReports.TextBox
        Me.lblCounterMeasure = New DataDynamics.ActiveReports.Label
        Me.txtCounterMeasure = New DataDynamics.ActiveReports.TextBox
        Me.lblShipsComment = New DataDynamics.ActiveReports.Label
        Me.txtShipsComment = New DataDynamics.ActiveReports.TextBox
        Me.lblShipsHandWH = New DataDynamics.ActiveReports.Label
        Me.txtShipsHandWH = New DataDynamics.ActiveReports.TextBox
        Me.lblShipsHandMem = New DataDynamics.ActiveReports.Label
        Me.txtShipsHandMem = New DataDynamics.ActiveReports.TextBox
        Me.chkPC = New DataDynamics.ActiveReports.CheckBox
        Me.chkDR = New DataDynamics.ActiveReports.CheckBox
        Me.chkPR = New DataDynamics.ActiveReports.CheckBox
        Me.lblCompanyComment = New DataDynamics.ActiveReports.Label
        Me.txtCompanyComment = New DataDynamics.ActiveReports.TextBox
        Me.chkSH = New DataDynamics.ActiveReports.CheckBox
        Me.chkSO = New DataDynamics.ActiveReports.CheckBox
        Me.lblNextDate = New DataDynamics.ActiveReports.Label
        Me.txtNextDate = New DataDynamics.ActiveReports.TextBox
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.lblHeader = New DataDynamics.ActiveReports.Label
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.lblWR = New DataDynamics.ActiveReports.Label
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox3 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox4 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox5 = New DataDynamics.ActiveReports.TextBox
        Me.lblFree = New DataDynamics.ActiveReports.Label
        Me.chkConfirmedBy2 = New DataDynamics.ActiveReports.CheckBox
        Me.lblConfirmedBy2 = New DataDynamics.ActiveReports.Label
        Me.txtConfirmedBy2 = New DataDynamics.ActiveReports.TextBox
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
        CType(Me.lblWorkDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWorkDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFileNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVoyNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVoyNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalRunH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalRunH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEQUIPXXL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEQUIPXX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEQUIPXXR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPlace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPlace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStopH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStopH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMachineryName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMachineryName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReductionH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReductionH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDelayH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDelayH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCargoDelayH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCargoDelayH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReason, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReason, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOutline, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOutLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPresumedCause, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPresumedCause, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCounterMeasure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCounterMeasure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShipsComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShipsComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShipsHandWH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShipsHandWH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShipsHandMem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShipsHandMem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCompanyComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompanyComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNextDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNextDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkConfirmedBy2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblConfirmedBy2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConfirmedBy2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblReportedBy, Me.txtReportedBy, Me.lblApprovedBy, Me.txtApprovedBy, Me.lblConfirmedBy, Me.txtConfirmedBy, Me.chkApprovedBy, Me.chkConfirmedBy, Me.lblCode, Me.txtCODE, Me.lblPIC, Me.txtPIC, Me.lblSMS, Me.txtSMS, Me.lblItem, Me.txtITEM, Me.lblReportedDate, Me.txtReportedDate, Me.lblWorkDate, Me.txtWorkDate, Me.lblFileNo, Me.txtFileNo, Me.lblVoyNo, Me.txtVoyNo, Me.lblTotalRunH, Me.txtTotalRunH, Me.lblEQUIPXXL, Me.lblEQUIPXX, Me.lblEQUIPXXR, Me.lblPlace, Me.txtPlace, Me.lblStopH, Me.txtStopH, Me.lblMachineryName, Me.txtMachineryName, Me.lblReductionH, Me.txtReductionH, Me.lblDelayH, Me.txtDelayH, Me.lblCargoDelayH, Me.txtCargoDelayH, Me.lblReason, Me.txtReason, Me.lblOutline, Me.txtOutLine, Me.lblPresumedCause, Me.txtPresumedCause, Me.lblCounterMeasure, Me.txtCounterMeasure, Me.lblShipsComment, Me.txtShipsComment, Me.lblShipsHandWH, Me.txtShipsHandWH, Me.lblShipsHandMem, Me.txtShipsHandMem, Me.chkPC, Me.chkDR, Me.chkPR, Me.lblCompanyComment, Me.txtCompanyComment, Me.chkSH, Me.chkSO, Me.lblNextDate, Me.txtNextDate, Me.lblWR, Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.chkConfirmedBy2, Me.lblConfirmedBy2, Me.txtConfirmedBy2})
        Me.Detail.Height = 6.448195!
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
        Me.lblReportedBy.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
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
        Me.txtReportedBy.Width = 1.487378!
        '
        'lblApprovedBy
        '
        Me.lblApprovedBy.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApprovedBy.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApprovedBy.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApprovedBy.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApprovedBy.Height = 0.1889764!
        Me.lblApprovedBy.HyperLink = Nothing
        Me.lblApprovedBy.Left = 2.964!
        Me.lblApprovedBy.LineSpacing = 1.0!
        Me.lblApprovedBy.MultiLine = False
        Me.lblApprovedBy.Name = "lblApprovedBy"
        Me.lblApprovedBy.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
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
        Me.txtApprovedBy.Left = 4.011003!
        Me.txtApprovedBy.MultiLine = False
        Me.txtApprovedBy.Name = "txtApprovedBy"
        Me.txtApprovedBy.Style = "background-color: White; font-family: Arial; font-size: 9pt; vertical-align: mid" & _
            "dle; white-space: nowrap; ddo-char-set: 0"
        Me.txtApprovedBy.Text = Nothing
        Me.txtApprovedBy.Top = 1.862645E-09!
        Me.txtApprovedBy.Width = 1.412!
        '
        'lblConfirmedBy
        '
        Me.lblConfirmedBy.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblConfirmedBy.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblConfirmedBy.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblConfirmedBy.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblConfirmedBy.Height = 0.1889764!
        Me.lblConfirmedBy.HyperLink = Nothing
        Me.lblConfirmedBy.Left = 5.839001!
        Me.lblConfirmedBy.LineSpacing = 1.0!
        Me.lblConfirmedBy.MultiLine = False
        Me.lblConfirmedBy.Name = "lblConfirmedBy"
        Me.lblConfirmedBy.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblConfirmedBy.Text = "Confirmd(1st) By"
        Me.lblConfirmedBy.Top = 0.0!
        Me.lblConfirmedBy.Width = 1.251!
        '
        'txtConfirmedBy
        '
        Me.txtConfirmedBy.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy.DataField = "CONFIRM_USER"
        Me.txtConfirmedBy.Height = 0.1889764!
        Me.txtConfirmedBy.Left = 7.163001!
        Me.txtConfirmedBy.MultiLine = False
        Me.txtConfirmedBy.Name = "txtConfirmedBy"
        Me.txtConfirmedBy.Style = "background-color: White; font-family: Arial; font-size: 9pt; vertical-align: mid" & _
            "dle; white-space: nowrap; ddo-char-set: 0"
        Me.txtConfirmedBy.Text = Nothing
        Me.txtConfirmedBy.Top = 0.0!
        Me.txtConfirmedBy.Width = 1.155!
        '
        'chkApprovedBy
        '
        Me.chkApprovedBy.DataField = "A_FLAG"
        Me.chkApprovedBy.Height = 0.125!
        Me.chkApprovedBy.Left = 2.76!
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
        Me.chkConfirmedBy.Left = 5.636!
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
        Me.lblCode.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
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
        Me.txtCODE.Text = "CODE"
        Me.txtCODE.Top = 0.2362205!
        Me.txtCODE.Width = 0.9842521!
        '
        'lblPIC
        '
        Me.lblPIC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Height = 0.1889764!
        Me.lblPIC.HyperLink = Nothing
        Me.lblPIC.Left = 1.929134!
        Me.lblPIC.LineSpacing = 1.0!
        Me.lblPIC.MultiLine = False
        Me.lblPIC.Name = "lblPIC"
        Me.lblPIC.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align: m" & _
            "iddle; white-space: nowrap"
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
        Me.txtPIC.Left = 2.755906!
        Me.txtPIC.MultiLine = False
        Me.txtPIC.Name = "txtPIC"
        Me.txtPIC.Style = "background-color: White; font-size: 9pt; vertical-align: middle; white-space: now" & _
            "rap"
        Me.txtPIC.Text = "DEPTPIC"
        Me.txtPIC.Top = 0.2362205!
        Me.txtPIC.Width = 0.3543302!
        '
        'lblSMS
        '
        Me.lblSMS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Height = 0.1889764!
        Me.lblSMS.HyperLink = Nothing
        Me.lblSMS.Left = 3.188977!
        Me.lblSMS.LineSpacing = 1.0!
        Me.lblSMS.MultiLine = False
        Me.lblSMS.Name = "lblSMS"
        Me.lblSMS.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align: m" & _
            "iddle; white-space: nowrap"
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
        Me.txtSMS.Left = 4.005511!
        Me.txtSMS.MultiLine = False
        Me.txtSMS.Name = "txtSMS"
        Me.txtSMS.Style = "background-color: White; font-size: 9pt; vertical-align: middle; white-space: now" & _
            "rap"
        Me.txtSMS.Text = "SMS"
        Me.txtSMS.Top = 0.2362205!
        Me.txtSMS.Width = 0.3645679!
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
        Me.lblItem.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align: m" & _
            "iddle; white-space: nowrap"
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
        Me.lblReportedDate.Left = 4.645671!
        Me.lblReportedDate.LineSpacing = 1.0!
        Me.lblReportedDate.MultiLine = False
        Me.lblReportedDate.Name = "lblReportedDate"
        Me.lblReportedDate.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align" & _
            ": middle; white-space: nowrap"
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
        Me.txtReportedDate.Left = 5.669292!
        Me.txtReportedDate.MultiLine = False
        Me.txtReportedDate.Name = "txtReportedDate"
        Me.txtReportedDate.Style = "background-color: White; font-size: 9pt; text-align: center; vertical-align: mid" & _
            "dle; white-space: nowrap"
        Me.txtReportedDate.Text = "2010/06/02"
        Me.txtReportedDate.Top = 0.2362205!
        Me.txtReportedDate.Width = 0.9842521!
        '
        'lblWorkDate
        '
        Me.lblWorkDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkDate.Height = 0.1889764!
        Me.lblWorkDate.HyperLink = Nothing
        Me.lblWorkDate.Left = 6.732284!
        Me.lblWorkDate.LineSpacing = 1.0!
        Me.lblWorkDate.MultiLine = False
        Me.lblWorkDate.Name = "lblWorkDate"
        Me.lblWorkDate.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align: " & _
            "middle; white-space: nowrap"
        Me.lblWorkDate.Text = "Work Date"
        Me.lblWorkDate.Top = 0.2362205!
        Me.lblWorkDate.Width = 0.9842521!
        '
        'txtWorkDate
        '
        Me.txtWorkDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtWorkDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtWorkDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtWorkDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtWorkDate.DataField = "WORK_DATE"
        Me.txtWorkDate.Height = 0.1889764!
        Me.txtWorkDate.Left = 7.755912!
        Me.txtWorkDate.MultiLine = False
        Me.txtWorkDate.Name = "txtWorkDate"
        Me.txtWorkDate.Style = "background-color: White; font-size: 9pt; text-align: center; vertical-align: mid" & _
            "dle; white-space: nowrap"
        Me.txtWorkDate.Text = "2010/10/12"
        Me.txtWorkDate.Top = 0.2362205!
        Me.txtWorkDate.Width = 0.9842521!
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
        Me.lblFileNo.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cente" & _
            "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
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
        Me.txtFileNo.Style = "background-color: White; font-family: Arial; font-size: 9pt; white-space: inherit" & _
            "; ddo-char-set: 0"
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
        Me.txtVoyNo.Style = "background-color: White; font-family: Arial; font-size: 9pt; white-space: inherit" & _
            "; ddo-char-set: 0"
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
        Me.lblTotalRunH.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblTotalRunH.Text = "Total Run Hrs"
        Me.lblTotalRunH.Top = 0.7086618!
        Me.lblTotalRunH.Width = 1.771654!
        '
        'txtTotalRunH
        '
        Me.txtTotalRunH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalRunH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalRunH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalRunH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalRunH.DataField = "TOTAL_RUN_HOURS_REP"
        Me.txtTotalRunH.Height = 0.1889764!
        Me.txtTotalRunH.Left = 8.818898!
        Me.txtTotalRunH.MultiLine = False
        Me.txtTotalRunH.Name = "txtTotalRunH"
        Me.txtTotalRunH.OutputFormat = resources.GetString("txtTotalRunH.OutputFormat")
        Me.txtTotalRunH.Style = "background-color: White; font-size: 9pt; text-align: right; vertical-align: midd" & _
            "le; white-space: nowrap"
        Me.txtTotalRunH.Text = "1,000"
        Me.txtTotalRunH.Top = 0.7086615!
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
        Me.lblEQUIPXXL.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: left; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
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
        Me.lblEQUIPXX.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: left; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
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
        'lblPlace
        '
        Me.lblPlace.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPlace.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPlace.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPlace.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPlace.Height = 0.3149611!
        Me.lblPlace.HyperLink = Nothing
        Me.lblPlace.Left = 0.0!
        Me.lblPlace.LineSpacing = 1.0!
        Me.lblPlace.MultiLine = False
        Me.lblPlace.Name = "lblPlace"
        Me.lblPlace.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblPlace.Text = "Place"
        Me.lblPlace.Top = 1.181102!
        Me.lblPlace.Width = 0.7874014!
        '
        'txtPlace
        '
        Me.txtPlace.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPlace.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPlace.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPlace.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPlace.CanGrow = False
        Me.txtPlace.DataField = "PLACE"
        Me.txtPlace.Height = 0.3149611!
        Me.txtPlace.Left = 0.8267716!
        Me.txtPlace.Name = "txtPlace"
        Me.txtPlace.Style = "background-color: White; font-family: Arial; font-size: 9pt; white-space: inherit" & _
            "; ddo-char-set: 0"
        Me.txtPlace.Text = "1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3"
        Me.txtPlace.Top = 1.181102!
        Me.txtPlace.Width = 5.787402!
        '
        'lblStopH
        '
        Me.lblStopH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblStopH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblStopH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblStopH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblStopH.Height = 0.1889764!
        Me.lblStopH.HyperLink = Nothing
        Me.lblStopH.Left = 7.007874!
        Me.lblStopH.LineSpacing = 1.0!
        Me.lblStopH.Name = "lblStopH"
        Me.lblStopH.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblStopH.Text = "M/E Stop Hours"
        Me.lblStopH.Top = 1.181102!
        Me.lblStopH.Width = 1.771653!
        '
        'txtStopH
        '
        Me.txtStopH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtStopH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtStopH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtStopH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtStopH.DataField = "ME_STOP_HOURS"
        Me.txtStopH.Height = 0.1889764!
        Me.txtStopH.Left = 8.818898!
        Me.txtStopH.Name = "txtStopH"
        Me.txtStopH.OutputFormat = resources.GetString("txtStopH.OutputFormat")
        Me.txtStopH.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; " & _
            "white-space: inherit; ddo-char-set: 0"
        Me.txtStopH.Text = "0"
        Me.txtStopH.Top = 1.181102!
        Me.txtStopH.Width = 0.7874016!
        '
        'lblMachineryName
        '
        Me.lblMachineryName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblMachineryName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblMachineryName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblMachineryName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblMachineryName.Height = 0.3149606!
        Me.lblMachineryName.HyperLink = Nothing
        Me.lblMachineryName.Left = 0.0!
        Me.lblMachineryName.LineSpacing = 1.0!
        Me.lblMachineryName.Name = "lblMachineryName"
        Me.lblMachineryName.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblMachineryName.Text = "Machinery Name"
        Me.lblMachineryName.Top = 1.535433!
        Me.lblMachineryName.Width = 0.7874016!
        '
        'txtMachineryName
        '
        Me.txtMachineryName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtMachineryName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtMachineryName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtMachineryName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtMachineryName.CanGrow = False
        Me.txtMachineryName.DataField = "MACHINARY"
        Me.txtMachineryName.Height = 0.3149606!
        Me.txtMachineryName.Left = 0.8267716!
        Me.txtMachineryName.Name = "txtMachineryName"
        Me.txtMachineryName.Style = "background-color: White; font-family: Arial; font-size: 9pt; white-space: inher" & _
            "it; ddo-char-set: 0"
        Me.txtMachineryName.Text = "Machinery Name"
        Me.txtMachineryName.Top = 1.535433!
        Me.txtMachineryName.Width = 5.787402!
        '
        'lblReductionH
        '
        Me.lblReductionH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblReductionH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblReductionH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblReductionH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblReductionH.Height = 0.1889764!
        Me.lblReductionH.HyperLink = Nothing
        Me.lblReductionH.Left = 7.007874!
        Me.lblReductionH.LineSpacing = 1.0!
        Me.lblReductionH.MultiLine = False
        Me.lblReductionH.Name = "lblReductionH"
        Me.lblReductionH.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblReductionH.Text = "M/E Speed Reduction Hours"
        Me.lblReductionH.Top = 1.417323!
        Me.lblReductionH.Width = 1.771654!
        '
        'txtReductionH
        '
        Me.txtReductionH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtReductionH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtReductionH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtReductionH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtReductionH.DataField = "ME_REDUC_HOUR"
        Me.txtReductionH.Height = 0.1889764!
        Me.txtReductionH.Left = 8.818898!
        Me.txtReductionH.Name = "txtReductionH"
        Me.txtReductionH.OutputFormat = resources.GetString("txtReductionH.OutputFormat")
        Me.txtReductionH.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; " & _
            "white-space: inherit; ddo-char-set: 0"
        Me.txtReductionH.Text = "0"
        Me.txtReductionH.Top = 1.417323!
        Me.txtReductionH.Width = 0.7874016!
        '
        'lblDelayH
        '
        Me.lblDelayH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDelayH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDelayH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDelayH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDelayH.Height = 0.1889764!
        Me.lblDelayH.HyperLink = Nothing
        Me.lblDelayH.Left = 7.007874!
        Me.lblDelayH.LineSpacing = 1.0!
        Me.lblDelayH.MultiLine = False
        Me.lblDelayH.Name = "lblDelayH"
        Me.lblDelayH.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblDelayH.Text = "Delay Hours for Repair"
        Me.lblDelayH.Top = 1.653543!
        Me.lblDelayH.Width = 1.771653!
        '
        'txtDelayH
        '
        Me.txtDelayH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDelayH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDelayH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDelayH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDelayH.DataField = "DELAY_HOUR"
        Me.txtDelayH.Height = 0.1889764!
        Me.txtDelayH.Left = 8.818895!
        Me.txtDelayH.Name = "txtDelayH"
        Me.txtDelayH.OutputFormat = resources.GetString("txtDelayH.OutputFormat")
        Me.txtDelayH.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; " & _
            "white-space: inherit; ddo-char-set: 0"
        Me.txtDelayH.Text = "0"
        Me.txtDelayH.Top = 1.653543!
        Me.txtDelayH.Width = 0.7874014!
        '
        'lblCargoDelayH
        '
        Me.lblCargoDelayH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCargoDelayH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCargoDelayH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCargoDelayH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCargoDelayH.Height = 0.1889764!
        Me.lblCargoDelayH.HyperLink = Nothing
        Me.lblCargoDelayH.Left = 7.007874!
        Me.lblCargoDelayH.LineSpacing = 1.0!
        Me.lblCargoDelayH.MultiLine = False
        Me.lblCargoDelayH.Name = "lblCargoDelayH"
        Me.lblCargoDelayH.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblCargoDelayH.Text = "Cargo Work Delay Hours"
        Me.lblCargoDelayH.Top = 1.889764!
        Me.lblCargoDelayH.Width = 1.771653!
        '
        'txtCargoDelayH
        '
        Me.txtCargoDelayH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCargoDelayH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCargoDelayH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCargoDelayH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCargoDelayH.DataField = "CARGO_DELAY_HOUR"
        Me.txtCargoDelayH.Height = 0.1889764!
        Me.txtCargoDelayH.Left = 8.818895!
        Me.txtCargoDelayH.Name = "txtCargoDelayH"
        Me.txtCargoDelayH.OutputFormat = resources.GetString("txtCargoDelayH.OutputFormat")
        Me.txtCargoDelayH.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; " & _
            "white-space: inherit; ddo-char-set: 0"
        Me.txtCargoDelayH.Text = "0"
        Me.txtCargoDelayH.Top = 1.889763!
        Me.txtCargoDelayH.Width = 0.7874014!
        '
        'lblReason
        '
        Me.lblReason.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblReason.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblReason.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblReason.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblReason.Height = 0.3149606!
        Me.lblReason.HyperLink = Nothing
        Me.lblReason.Left = 0.0!
        Me.lblReason.LineSpacing = 1.0!
        Me.lblReason.Name = "lblReason"
        Me.lblReason.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblReason.Text = "Reason"
        Me.lblReason.Top = 1.889764!
        Me.lblReason.Width = 0.7874014!
        '
        'txtReason
        '
        Me.txtReason.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtReason.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtReason.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtReason.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtReason.CanGrow = False
        Me.txtReason.DataField = "REASON"
        Me.txtReason.Height = 0.3149606!
        Me.txtReason.Left = 0.8267716!
        Me.txtReason.Name = "txtReason"
        Me.txtReason.Style = "background-color: White; font-family: Arial; font-size: 9pt; white-space: inherit" & _
            "; ddo-char-set: 0"
        Me.txtReason.Text = Nothing
        Me.txtReason.Top = 1.889764!
        Me.txtReason.Width = 5.787402!
        '
        'lblOutline
        '
        Me.lblOutline.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOutline.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOutline.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOutline.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOutline.Height = 0.1889764!
        Me.lblOutline.HyperLink = Nothing
        Me.lblOutline.Left = 0.0!
        Me.lblOutline.LineSpacing = 1.0!
        Me.lblOutline.Name = "lblOutline"
        Me.lblOutline.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblOutline.Text = "Outline of Trouble"
        Me.lblOutline.Top = 2.254331!
        Me.lblOutline.Width = 2.362205!
        '
        'txtOutLine
        '
        Me.txtOutLine.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOutLine.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOutLine.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOutLine.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOutLine.DataField = "OUTLINE_TROUBLE"
        Me.txtOutLine.Height = 0.4724409!
        Me.txtOutLine.Left = 0.0!
        Me.txtOutLine.Name = "txtOutLine"
        Me.txtOutLine.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; white-space: inh" & _
            "erit; ddo-char-set: 0"
        Me.txtOutLine.Text = "1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtOutLine.Top = 2.480315!
        Me.txtOutLine.Width = 10.82677!
        '
        'lblPresumedCause
        '
        Me.lblPresumedCause.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPresumedCause.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPresumedCause.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPresumedCause.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPresumedCause.Height = 0.1889764!
        Me.lblPresumedCause.HyperLink = Nothing
        Me.lblPresumedCause.Left = 0.0!
        Me.lblPresumedCause.LineSpacing = 1.0!
        Me.lblPresumedCause.Name = "lblPresumedCause"
        Me.lblPresumedCause.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblPresumedCause.Text = "Presumed Cause"
        Me.lblPresumedCause.Top = 3.002362!
        Me.lblPresumedCause.Width = 2.362205!
        '
        'txtPresumedCause
        '
        Me.txtPresumedCause.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPresumedCause.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPresumedCause.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPresumedCause.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPresumedCause.DataField = "PRESUMED_CAUSE"
        Me.txtPresumedCause.Height = 0.4724409!
        Me.txtPresumedCause.Left = 0.0!
        Me.txtPresumedCause.Name = "txtPresumedCause"
        Me.txtPresumedCause.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; white-space: inh" & _
            "erit; ddo-char-set: 0"
        Me.txtPresumedCause.Text = "1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtPresumedCause.Top = 3.209449!
        Me.txtPresumedCause.Width = 10.82677!
        '
        'lblCounterMeasure
        '
        Me.lblCounterMeasure.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCounterMeasure.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCounterMeasure.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCounterMeasure.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCounterMeasure.Height = 0.1889764!
        Me.lblCounterMeasure.HyperLink = Nothing
        Me.lblCounterMeasure.Left = 0.0!
        Me.lblCounterMeasure.LineSpacing = 1.0!
        Me.lblCounterMeasure.Name = "lblCounterMeasure"
        Me.lblCounterMeasure.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblCounterMeasure.Text = "Countermeasures & Disposal"
        Me.lblCounterMeasure.Top = 3.720473!
        Me.lblCounterMeasure.Width = 2.362205!
        '
        'txtCounterMeasure
        '
        Me.txtCounterMeasure.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCounterMeasure.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCounterMeasure.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCounterMeasure.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCounterMeasure.DataField = "COUNTERMEASURES"
        Me.txtCounterMeasure.Height = 0.4724409!
        Me.txtCounterMeasure.Left = 0.0!
        Me.txtCounterMeasure.Name = "txtCounterMeasure"
        Me.txtCounterMeasure.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; white-space: inh" & _
            "erit; ddo-char-set: 0"
        Me.txtCounterMeasure.Text = "1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtCounterMeasure.Top = 3.927559!
        Me.txtCounterMeasure.Width = 10.82677!
        '
        'lblShipsComment
        '
        Me.lblShipsComment.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShipsComment.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShipsComment.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShipsComment.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShipsComment.Height = 0.1968504!
        Me.lblShipsComment.HyperLink = Nothing
        Me.lblShipsComment.Left = 0.0!
        Me.lblShipsComment.LineSpacing = 1.0!
        Me.lblShipsComment.Name = "lblShipsComment"
        Me.lblShipsComment.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblShipsComment.Text = "Ship's Comment & Desired Articles"
        Me.lblShipsComment.Top = 4.440158!
        Me.lblShipsComment.Width = 2.362205!
        '
        'txtShipsComment
        '
        Me.txtShipsComment.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtShipsComment.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtShipsComment.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtShipsComment.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtShipsComment.DataField = "SHIPS_COMMENT"
        Me.txtShipsComment.Height = 0.472441!
        Me.txtShipsComment.Left = 0.0!
        Me.txtShipsComment.Name = "txtShipsComment"
        Me.txtShipsComment.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; white-space: inh" & _
            "erit; ddo-char-set: 0"
        Me.txtShipsComment.Text = "1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6"
        Me.txtShipsComment.Top = 4.666142!
        Me.txtShipsComment.Width = 10.82677!
        '
        'lblShipsHandWH
        '
        Me.lblShipsHandWH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShipsHandWH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShipsHandWH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShipsHandWH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShipsHandWH.Height = 0.1889764!
        Me.lblShipsHandWH.HyperLink = Nothing
        Me.lblShipsHandWH.Left = 3.622047!
        Me.lblShipsHandWH.LineSpacing = 1.0!
        Me.lblShipsHandWH.MultiLine = False
        Me.lblShipsHandWH.Name = "lblShipsHandWH"
        Me.lblShipsHandWH.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblShipsHandWH.Text = "Ship's Hand Working Hours"
        Me.lblShipsHandWH.Top = 5.177953!
        Me.lblShipsHandWH.Width = 2.165354!
        '
        'txtShipsHandWH
        '
        Me.txtShipsHandWH.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtShipsHandWH.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtShipsHandWH.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtShipsHandWH.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtShipsHandWH.DataField = "WORKING_HOURS"
        Me.txtShipsHandWH.Height = 0.1889764!
        Me.txtShipsHandWH.Left = 5.826773!
        Me.txtShipsHandWH.MultiLine = False
        Me.txtShipsHandWH.Name = "txtShipsHandWH"
        Me.txtShipsHandWH.OutputFormat = resources.GetString("txtShipsHandWH.OutputFormat")
        Me.txtShipsHandWH.Style = "background-color: White; font-size: 9pt; text-align: right; vertical-align: midd" & _
            "le; white-space: nowrap"
        Me.txtShipsHandWH.Text = "1,000"
        Me.txtShipsHandWH.Top = 5.177953!
        Me.txtShipsHandWH.Width = 0.7874014!
        '
        'lblShipsHandMem
        '
        Me.lblShipsHandMem.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShipsHandMem.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShipsHandMem.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShipsHandMem.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShipsHandMem.Height = 0.1889764!
        Me.lblShipsHandMem.HyperLink = Nothing
        Me.lblShipsHandMem.Left = 3.622047!
        Me.lblShipsHandMem.LineSpacing = 1.0!
        Me.lblShipsHandMem.MultiLine = False
        Me.lblShipsHandMem.Name = "lblShipsHandMem"
        Me.lblShipsHandMem.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblShipsHandMem.Text = "Ship's Hand Nos Working Member"
        Me.lblShipsHandMem.Top = 5.414174!
        Me.lblShipsHandMem.Width = 2.165354!
        '
        'txtShipsHandMem
        '
        Me.txtShipsHandMem.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtShipsHandMem.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtShipsHandMem.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtShipsHandMem.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtShipsHandMem.DataField = "WORKING_MEMBERS"
        Me.txtShipsHandMem.Height = 0.1889764!
        Me.txtShipsHandMem.Left = 5.826773!
        Me.txtShipsHandMem.MultiLine = False
        Me.txtShipsHandMem.Name = "txtShipsHandMem"
        Me.txtShipsHandMem.OutputFormat = resources.GetString("txtShipsHandMem.OutputFormat")
        Me.txtShipsHandMem.Style = "background-color: White; font-size: 9pt; text-align: right; vertical-align: midd" & _
            "le; white-space: nowrap"
        Me.txtShipsHandMem.Text = "0"
        Me.txtShipsHandMem.Top = 5.414174!
        Me.txtShipsHandMem.Width = 0.7874014!
        '
        'chkPC
        '
        Me.chkPC.DataField = "ALL_PENDING_CLEARED_FLAG"
        Me.chkPC.Height = 0.1889764!
        Me.chkPC.Left = 8.582678!
        Me.chkPC.Name = "chkPC"
        Me.chkPC.Style = ""
        Me.chkPC.Text = "All Pending Cleared"
        Me.chkPC.Top = 5.177953!
        Me.chkPC.Width = 1.771654!
        '
        'chkDR
        '
        Me.chkDR.DataField = "TEMP_REPAIR_FLAG"
        Me.chkDR.Height = 0.1889764!
        Me.chkDR.Left = 8.582678!
        Me.chkDR.Name = "chkDR"
        Me.chkDR.Style = ""
        Me.chkDR.Text = "Docking Repair"
        Me.chkDR.Top = 5.414173!
        Me.chkDR.Width = 1.771653!
        '
        'chkPR
        '
        Me.chkPR.DataField = "PENDING_REPAIR_FLAG"
        Me.chkPR.Height = 0.1889764!
        Me.chkPR.Left = 8.582678!
        Me.chkPR.Name = "chkPR"
        Me.chkPR.Style = ""
        Me.chkPR.Text = "Pending Repair"
        Me.chkPR.Top = 5.650393!
        Me.chkPR.Width = 1.771653!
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
        Me.lblCompanyComment.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblCompanyComment.Text = "Company's Comment"
        Me.lblCompanyComment.Top = 5.689764!
        Me.lblCompanyComment.Width = 2.362205!
        '
        'txtCompanyComment
        '
        Me.txtCompanyComment.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCompanyComment.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCompanyComment.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCompanyComment.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCompanyComment.DataField = "COMPANY_COMMENT"
        Me.txtCompanyComment.Height = 0.472441!
        Me.txtCompanyComment.Left = 0.0!
        Me.txtCompanyComment.Name = "txtCompanyComment"
        Me.txtCompanyComment.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; white-space: inh" & _
            "erit; ddo-char-set: 0"
        Me.txtCompanyComment.Text = "1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtCompanyComment.Top = 5.905512!
        Me.txtCompanyComment.Width = 10.82677!
        '
        'chkSH
        '
        Me.chkSH.DataField = "REPAIR_SHIPSHAND_FLAG"
        Me.chkSH.Height = 0.1889764!
        Me.chkSH.Left = 6.771654!
        Me.chkSH.Name = "chkSH"
        Me.chkSH.Style = ""
        Me.chkSH.Text = "Repair by Ship's Hand"
        Me.chkSH.Top = 5.177166!
        Me.chkSH.Width = 1.771654!
        '
        'chkSO
        '
        Me.chkSO.DataField = "REPAIR_SHORE_FLAG"
        Me.chkSO.Height = 0.1889764!
        Me.chkSO.Left = 6.771654!
        Me.chkSO.Name = "chkSO"
        Me.chkSO.Style = ""
        Me.chkSO.Text = "Repair by Shore"
        Me.chkSO.Top = 5.413386!
        Me.chkSO.Width = 1.771653!
        '
        'lblNextDate
        '
        Me.lblNextDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNextDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNextDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNextDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNextDate.Height = 0.1889764!
        Me.lblNextDate.HyperLink = Nothing
        Me.lblNextDate.Left = 8.818898!
        Me.lblNextDate.LineSpacing = 1.0!
        Me.lblNextDate.MultiLine = False
        Me.lblNextDate.Name = "lblNextDate"
        Me.lblNextDate.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align: " & _
            "middle; white-space: nowrap"
        Me.lblNextDate.Text = "Next Due Date"
        Me.lblNextDate.Top = 0.2362205!
        Me.lblNextDate.Width = 0.9842521!
        '
        'txtNextDate
        '
        Me.txtNextDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNextDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNextDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNextDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNextDate.DataField = "next_due_date"
        Me.txtNextDate.Height = 0.1889764!
        Me.txtNextDate.Left = 9.842515!
        Me.txtNextDate.MultiLine = False
        Me.txtNextDate.Name = "txtNextDate"
        Me.txtNextDate.Style = "background-color: White; font-size: 9pt; text-align: center; vertical-align: midd" & _
            "le; white-space: nowrap"
        Me.txtNextDate.Text = "2010/10/12"
        Me.txtNextDate.Top = 0.2362205!
        Me.txtNextDate.Width = 0.9842521!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblHeader, Me.lblFree})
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
        Me.lblHeader.Width = 3.740158!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'lblWR
        '
        Me.lblWR.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWR.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWR.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWR.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWR.Height = 0.1889764!
        Me.lblWR.HyperLink = Nothing
        Me.lblWR.Left = 7.007874!
        Me.lblWR.LineSpacing = 1.0!
        Me.lblWR.MultiLine = False
        Me.lblWR.Name = "lblWR"
        Me.lblWR.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblWR.Text = "Work Result"
        Me.lblWR.Top = 2.214961!
        Me.lblWR.Width = 0.9842521!
        '
        'TextBox1
        '
        Me.TextBox1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.DataField = "WK_CODE"
        Me.TextBox1.Height = 0.1889764!
        Me.TextBox1.Left = 8.012599!
        Me.TextBox1.MultiLine = False
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = resources.GetString("TextBox1.OutputFormat")
        Me.TextBox1.Style = "background-color: White; font-size: 9pt; text-align: left; vertical-align: middle" & _
            "; white-space: nowrap"
        Me.TextBox1.Text = "01 : OK"
        Me.TextBox1.Top = 2.218898!
        Me.TextBox1.Width = 0.5905511!
        '
        'TextBox2
        '
        Me.TextBox2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.DataField = "NK_TRCODE"
        Me.TextBox2.Height = 0.1889764!
        Me.TextBox2.Left = 2.427166!
        Me.TextBox2.MultiLine = False
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.OutputFormat = resources.GetString("TextBox2.OutputFormat")
        Me.TextBox2.Style = "background-color: White; font-size: 9pt; text-align: left; vertical-align: middle" & _
            "; white-space: nowrap"
        Me.TextBox2.Text = "01 : OK"
        Me.TextBox2.Top = 2.254331!
        Me.TextBox2.Width = 2.715354!
        '
        'TextBox3
        '
        Me.TextBox3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.DataField = "NK_CSCODE"
        Me.TextBox3.Height = 0.1889764!
        Me.TextBox3.Left = 2.427166!
        Me.TextBox3.MultiLine = False
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.OutputFormat = resources.GetString("TextBox3.OutputFormat")
        Me.TextBox3.Style = "background-color: White; font-size: 9pt; text-align: left; vertical-align: middle" & _
            "; white-space: nowrap"
        Me.TextBox3.Text = "01 : OK"
        Me.TextBox3.Top = 3.0!
        Me.TextBox3.Width = 2.715354!
        '
        'TextBox4
        '
        Me.TextBox4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.DataField = "NK_DPCODE"
        Me.TextBox4.Height = 0.1889764!
        Me.TextBox4.Left = 2.427166!
        Me.TextBox4.MultiLine = False
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.OutputFormat = resources.GetString("TextBox4.OutputFormat")
        Me.TextBox4.Style = "background-color: White; font-size: 9pt; text-align: left; vertical-align: middle" & _
            "; white-space: nowrap"
        Me.TextBox4.Text = "01 : OK"
        Me.TextBox4.Top = 3.718111!
        Me.TextBox4.Width = 2.715354!
        '
        'TextBox5
        '
        Me.TextBox5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.DataField = "NK_WRCODE"
        Me.TextBox5.Height = 0.1889764!
        Me.TextBox5.Left = 2.427166!
        Me.TextBox5.MultiLine = False
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.OutputFormat = resources.GetString("TextBox5.OutputFormat")
        Me.TextBox5.Style = "background-color: White; font-size: 9pt; text-align: left; vertical-align: middle" & _
            "; white-space: nowrap"
        Me.TextBox5.Text = "01 : OK"
        Me.TextBox5.Top = 4.448032!
        Me.TextBox5.Width = 2.715354!
        '
        'lblFree
        '
        Me.lblFree.Height = 0.2594489!
        Me.lblFree.HyperLink = Nothing
        Me.lblFree.Left = 3.937008!
        Me.lblFree.MultiLine = False
        Me.lblFree.Name = "lblFree"
        Me.lblFree.Style = "background-color: White; font-size: 14.25pt; vertical-align: middle; white-space:" & _
            " nowrap"
        Me.lblFree.Text = "(Free Report)"
        Me.lblFree.Top = 0.0!
        Me.lblFree.Visible = False
        Me.lblFree.Width = 3.956693!
        '
        'chkConfirmedBy2
        '
        Me.chkConfirmedBy2.DataField = "C_FLAG2"
        Me.chkConfirmedBy2.Height = 0.125!
        Me.chkConfirmedBy2.Left = 8.463!
        Me.chkConfirmedBy2.Name = "chkConfirmedBy2"
        Me.chkConfirmedBy2.Style = ""
        Me.chkConfirmedBy2.Text = ""
        Me.chkConfirmedBy2.Top = 0.039!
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
        Me.lblConfirmedBy2.Left = 8.660001!
        Me.lblConfirmedBy2.LineSpacing = 1.0!
        Me.lblConfirmedBy2.MultiLine = False
        Me.lblConfirmedBy2.Name = "lblConfirmedBy2"
        Me.lblConfirmedBy2.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblConfirmedBy2.Text = "Confirmd(2nd) By"
        Me.lblConfirmedBy2.Top = 0.0!
        Me.lblConfirmedBy2.Width = 1.063!
        '
        'txtConfirmedBy2
        '
        Me.txtConfirmedBy2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy2.DataField = "CONFIRM_USER2"
        Me.txtConfirmedBy2.Height = 0.1889764!
        Me.txtConfirmedBy2.Left = 9.803!
        Me.txtConfirmedBy2.MultiLine = False
        Me.txtConfirmedBy2.Name = "txtConfirmedBy2"
        Me.txtConfirmedBy2.Style = "background-color: White; font-family: Arial; font-size: 9pt; vertical-align: mid" & _
            "dle; white-space: nowrap; ddo-char-set: 0"
        Me.txtConfirmedBy2.Text = Nothing
        Me.txtConfirmedBy2.Top = 0.0!
        Me.txtConfirmedBy2.Width = 1.024!
        '
        'arWorkRepSubT
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.827!
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; font-" & _
                    "family: ""Arial""; ddo-char-set: 204", "Normal"))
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
        CType(Me.lblWorkDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWorkDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFileNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVoyNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVoyNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalRunH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalRunH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEQUIPXXL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEQUIPXX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEQUIPXXR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPlace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPlace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStopH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStopH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMachineryName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMachineryName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReductionH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReductionH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDelayH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDelayH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCargoDelayH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCargoDelayH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReason, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReason, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOutline, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOutLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPresumedCause, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPresumedCause, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCounterMeasure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCounterMeasure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShipsComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShipsComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShipsHandWH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShipsHandWH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShipsHandMem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShipsHandMem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCompanyComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompanyComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNextDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNextDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkConfirmedBy2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblConfirmedBy2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConfirmedBy2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFree, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents lblWorkDate As DataDynamics.ActiveReports.Label
    Friend WithEvents txtWorkDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblFileNo As DataDynamics.ActiveReports.Label
    Friend WithEvents txtFileNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblVoyNo As DataDynamics.ActiveReports.Label
    Friend WithEvents txtVoyNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblTotalRunH As DataDynamics.ActiveReports.Label
    Friend WithEvents txtTotalRunH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblEQUIPXXL As DataDynamics.ActiveReports.Label
    Friend WithEvents lblEQUIPXX As DataDynamics.ActiveReports.Label
    Friend WithEvents lblEQUIPXXR As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPlace As DataDynamics.ActiveReports.Label
    Friend WithEvents txtPlace As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblStopH As DataDynamics.ActiveReports.Label
    Friend WithEvents txtStopH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblMachineryName As DataDynamics.ActiveReports.Label
    Friend WithEvents txtMachineryName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblReductionH As DataDynamics.ActiveReports.Label
    Friend WithEvents txtReductionH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblDelayH As DataDynamics.ActiveReports.Label
    Friend WithEvents txtDelayH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblCargoDelayH As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCargoDelayH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblReason As DataDynamics.ActiveReports.Label
    Friend WithEvents txtReason As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblOutline As DataDynamics.ActiveReports.Label
    Friend WithEvents txtOutLine As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblPresumedCause As DataDynamics.ActiveReports.Label
    Friend WithEvents txtPresumedCause As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblCounterMeasure As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCounterMeasure As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblShipsComment As DataDynamics.ActiveReports.Label
    Friend WithEvents txtShipsComment As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblShipsHandWH As DataDynamics.ActiveReports.Label
    Friend WithEvents txtShipsHandWH As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblShipsHandMem As DataDynamics.ActiveReports.Label
    Friend WithEvents txtShipsHandMem As DataDynamics.ActiveReports.TextBox
    Friend WithEvents chkPC As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents chkDR As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents chkPR As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents lblCompanyComment As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCompanyComment As DataDynamics.ActiveReports.TextBox
    Friend WithEvents chkSH As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents chkSO As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents lblNextDate As DataDynamics.ActiveReports.Label
    Friend WithEvents txtNextDate As DataDynamics.ActiveReports.TextBox
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents lblHeader As DataDynamics.ActiveReports.Label
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents lblWR As DataDynamics.ActiveReports.Label
    Private WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox2 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox3 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox4 As DataDynamics.ActiveReports.TextBox
    Private WithEvents TextBox5 As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblFree As DataDynamics.ActiveReports.Label
    Private WithEvents chkConfirmedBy2 As DataDynamics.ActiveReports.CheckBox
    Private WithEvents lblConfirmedBy2 As DataDynamics.ActiveReports.Label
    Private WithEvents txtConfirmedBy2 As DataDynamics.ActiveReports.TextBox
End Class
