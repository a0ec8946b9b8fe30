<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Class arWorkRepSubR
    Inherits DataDynamics.ActiveReports.ActiveReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Friend WithEvents lblReportedBy As DataDynamics.ActiveReports.Label
    Friend WithEvents txtReportedBy As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblApprovedBy As DataDynamics.ActiveReports.Label
    Friend WithEvents txtApprovedBy As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblConfirmedBy As DataDynamics.ActiveReports.Label
    Friend WithEvents txtConfirmedBy As DataDynamics.ActiveReports.TextBox
    Private WithEvents chkApprovedBy As DataDynamics.ActiveReports.CheckBox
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
    Friend WithEvents lblTroubleParts As DataDynamics.ActiveReports.Label
    Friend WithEvents txtTroubleParts As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblMachineryName As DataDynamics.ActiveReports.Label
    Friend WithEvents txtMachineryName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblTroublePoint As DataDynamics.ActiveReports.Label
    Friend WithEvents txtTroublePoint As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblOutline As DataDynamics.ActiveReports.Label
    Friend WithEvents txtOutLine As DataDynamics.ActiveReports.TextBox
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
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents lblHeader As DataDynamics.ActiveReports.Label
    Private WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Private WithEvents lblWR As DataDynamics.ActiveReports.Label
    Private WithEvents lblFree As DataDynamics.ActiveReports.Label
    Private WithEvents chkConfirmedBy2 As DataDynamics.ActiveReports.CheckBox
    Private WithEvents lblConfirmedBy2 As DataDynamics.ActiveReports.Label
    Private WithEvents txtConfirmedBy2 As DataDynamics.ActiveReports.TextBox

    Private Shared ReadOnly log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    'Initialize
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Overried dispose method
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arWorkRepSubR))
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
        Me.lblTroubleParts = New DataDynamics.ActiveReports.Label
        Me.txtTroubleParts = New DataDynamics.ActiveReports.TextBox
        Me.lblMachineryName = New DataDynamics.ActiveReports.Label
        Me.txtMachineryName = New DataDynamics.ActiveReports.TextBox
        Me.lblTroublePoint = New DataDynamics.ActiveReports.Label
        Me.txtTroublePoint = New DataDynamics.ActiveReports.TextBox
        Me.lblOutline = New DataDynamics.ActiveReports.Label
        Me.txtOutLine = New DataDynamics.ActiveReports.TextBox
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
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.lblWR = New DataDynamics.ActiveReports.Label
        Me.chkConfirmedBy2 = New DataDynamics.ActiveReports.CheckBox
        Me.lblConfirmedBy2 = New DataDynamics.ActiveReports.Label
        Me.txtConfirmedBy2 = New DataDynamics.ActiveReports.TextBox
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.lblHeader = New DataDynamics.ActiveReports.Label
        Me.lblFree = New DataDynamics.ActiveReports.Label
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
        CType(Me.lblTroubleParts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTroubleParts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMachineryName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMachineryName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTroublePoint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTroublePoint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOutline, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOutLine, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkConfirmedBy2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblConfirmedBy2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtConfirmedBy2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblReportedBy, Me.txtReportedBy, Me.lblApprovedBy, Me.txtApprovedBy, Me.lblConfirmedBy, Me.txtConfirmedBy, Me.chkApprovedBy, Me.chkConfirmedBy, Me.lblCode, Me.txtCODE, Me.lblPIC, Me.txtPIC, Me.lblSMS, Me.txtSMS, Me.lblItem, Me.txtITEM, Me.lblReportedDate, Me.txtReportedDate, Me.lblWorkDate, Me.txtWorkDate, Me.lblFileNo, Me.txtFileNo, Me.lblVoyNo, Me.txtVoyNo, Me.lblTotalRunH, Me.txtTotalRunH, Me.lblEQUIPXXL, Me.lblEQUIPXX, Me.lblEQUIPXXR, Me.lblPlace, Me.txtPlace, Me.lblTroubleParts, Me.txtTroubleParts, Me.lblMachineryName, Me.txtMachineryName, Me.lblTroublePoint, Me.txtTroublePoint, Me.lblOutline, Me.txtOutLine, Me.lblShipsComment, Me.txtShipsComment, Me.lblShipsHandWH, Me.txtShipsHandWH, Me.lblShipsHandMem, Me.txtShipsHandMem, Me.chkPC, Me.chkDR, Me.chkPR, Me.lblCompanyComment, Me.txtCompanyComment, Me.TextBox1, Me.lblWR, Me.chkConfirmedBy2, Me.lblConfirmedBy2, Me.txtConfirmedBy2})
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
        Me.lblReportedBy.Left = 0!
        Me.lblReportedBy.LineSpacing = 1.0!
        Me.lblReportedBy.MultiLine = False
        Me.lblReportedBy.Name = "lblReportedBy"
        Me.lblReportedBy.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblReportedBy.Text = "Reported By"
        Me.lblReportedBy.Top = 0!
        Me.lblReportedBy.Width = 0.984252!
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
        Me.txtReportedBy.Top = 0!
        Me.txtReportedBy.Width = 1.574378!
        '
        'lblApprovedBy
        '
        Me.lblApprovedBy.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApprovedBy.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApprovedBy.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApprovedBy.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApprovedBy.Height = 0.1889764!
        Me.lblApprovedBy.HyperLink = Nothing
        Me.lblApprovedBy.Left = 3.107851!
        Me.lblApprovedBy.LineSpacing = 1.0!
        Me.lblApprovedBy.MultiLine = False
        Me.lblApprovedBy.Name = "lblApprovedBy"
        Me.lblApprovedBy.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblApprovedBy.Text = "Approved By"
        Me.lblApprovedBy.Top = 0!
        Me.lblApprovedBy.Width = 0.984252!
        '
        'txtApprovedBy
        '
        Me.txtApprovedBy.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtApprovedBy.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtApprovedBy.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtApprovedBy.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtApprovedBy.DataField = "APPROVE_USER"
        Me.txtApprovedBy.Height = 0.1889764!
        Me.txtApprovedBy.Left = 4.131478!
        Me.txtApprovedBy.MultiLine = False
        Me.txtApprovedBy.Name = "txtApprovedBy"
        Me.txtApprovedBy.Style = "background-color: White; font-family: Arial; font-size: 9pt; vertical-align: mid" & _
            "dle; white-space: nowrap; ddo-char-set: 0"
        Me.txtApprovedBy.Text = Nothing
        Me.txtApprovedBy.Top = 0!
        Me.txtApprovedBy.Width = 1.119377!
        '
        'lblConfirmedBy
        '
        Me.lblConfirmedBy.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblConfirmedBy.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblConfirmedBy.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblConfirmedBy.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblConfirmedBy.Height = 0.1889764!
        Me.lblConfirmedBy.HyperLink = Nothing
        Me.lblConfirmedBy.Left = 5.774852!
        Me.lblConfirmedBy.LineSpacing = 1.0!
        Me.lblConfirmedBy.MultiLine = False
        Me.lblConfirmedBy.Name = "lblConfirmedBy"
        Me.lblConfirmedBy.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblConfirmedBy.Text = "Confirmd(1st) By"
        Me.lblConfirmedBy.Top = 0.0!
        Me.lblConfirmedBy.Width = 1.088148!
        '
        'txtConfirmedBy
        '
        Me.txtConfirmedBy.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy.DataField = "CONFIRM_USER"
        Me.txtConfirmedBy.Height = 0.1889764!
        Me.txtConfirmedBy.Left = 6.992!
        Me.txtConfirmedBy.MultiLine = False
        Me.txtConfirmedBy.Name = "txtConfirmedBy"
        Me.txtConfirmedBy.Style = "background-color: White; font-family: Arial; font-size: 9pt; vertical-align: mid" & _
            "dle; white-space: nowrap; ddo-char-set: 0"
        Me.txtConfirmedBy.Text = Nothing
        Me.txtConfirmedBy.Top = 0.0!
        Me.txtConfirmedBy.Width = 1.142001!
        '
        'chkApprovedBy
        '
        Me.chkApprovedBy.DataField = "A_FLAG"
        Me.chkApprovedBy.Height = 0.125!
        Me.chkApprovedBy.Left = 2.911!
        Me.chkApprovedBy.Name = "chkApprovedBy"
        Me.chkApprovedBy.Style = ""
        Me.chkApprovedBy.Text = ""
        Me.chkApprovedBy.Top = 0.03110236!
        Me.chkApprovedBy.Width = 0.1451774!
        '
        'chkConfirmedBy
        '
        Me.chkConfirmedBy.DataField = "C_FLAG"
        Me.chkConfirmedBy.Height = 0.125!
        Me.chkConfirmedBy.Left = 5.578!
        Me.chkConfirmedBy.Name = "chkConfirmedBy"
        Me.chkConfirmedBy.Style = ""
        Me.chkConfirmedBy.Text = ""
        Me.chkConfirmedBy.Top = 0.03937008!
        Me.chkConfirmedBy.Width = 0.2490735!
        '
        'lblCode
        '
        Me.lblCode.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Height = 0.1889764!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0!
        Me.lblCode.LineSpacing = 1.0!
        Me.lblCode.MultiLine = False
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 0.2362205!
        Me.lblCode.Width = 0.7874016!
        '
        'txtCODE
        '
        Me.txtCODE.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCODE.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCODE.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCODE.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCODE.DataField = "CODE"
        Me.txtCODE.Height = 0.1889764!
        Me.txtCODE.Left = 0.8267717!
        Me.txtCODE.MultiLine = False
        Me.txtCODE.Name = "txtCODE"
        Me.txtCODE.Style = "background-color: White; font-family: Arial; font-size: 9pt; white-space: nowrap;" & _
            " ddo-char-set: 0"
        Me.txtCODE.Text = "CODE"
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
        Me.lblPIC.Left = 2.165354!
        Me.lblPIC.LineSpacing = 1.0!
        Me.lblPIC.MultiLine = False
        Me.lblPIC.Name = "lblPIC"
        Me.lblPIC.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align: m" & _
            "iddle; white-space: nowrap"
        Me.lblPIC.Text = "PIC"
        Me.lblPIC.Top = 0.2362205!
        Me.lblPIC.Width = 0.7874016!
        '
        'txtPIC
        '
        Me.txtPIC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPIC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPIC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPIC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPIC.DataField = "DEPTPIC"
        Me.txtPIC.Height = 0.1889764!
        Me.txtPIC.Left = 2.992126!
        Me.txtPIC.MultiLine = False
        Me.txtPIC.Name = "txtPIC"
        Me.txtPIC.Style = "background-color: White; font-size: 9pt; vertical-align: middle; white-space: now" & _
            "rap"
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
        Me.lblSMS.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align: m" & _
            "iddle; white-space: nowrap"
        Me.lblSMS.Text = "SMS"
        Me.lblSMS.Top = 0.2362205!
        Me.lblSMS.Width = 0.7874016!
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
        Me.txtSMS.Style = "background-color: White; font-size: 9pt; vertical-align: middle; white-space: now" & _
            "rap"
        Me.txtSMS.Text = "SMS"
        Me.txtSMS.Top = 0.2362205!
        Me.txtSMS.Width = 0.7874016!
        '
        'lblItem
        '
        Me.lblItem.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblItem.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblItem.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblItem.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblItem.Height = 0.1889764!
        Me.lblItem.HyperLink = Nothing
        Me.lblItem.Left = 0!
        Me.lblItem.LineSpacing = 1.0!
        Me.lblItem.MultiLine = False
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align: m" & _
            "iddle; white-space: nowrap"
        Me.lblItem.Text = "Item"
        Me.lblItem.Top = 0.472441!
        Me.lblItem.Width = 0.7874016!
        '
        'txtITEM
        '
        Me.txtITEM.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtITEM.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtITEM.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtITEM.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtITEM.DataField = "ITEM_NAME"
        Me.txtITEM.Height = 0.1875!
        Me.txtITEM.Left = 0.8267717!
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
        Me.lblReportedDate.Width = 0.984252!
        '
        'txtReportedDate
        '
        Me.txtReportedDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtReportedDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtReportedDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtReportedDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtReportedDate.DataField = "REPORT_DATE"
        Me.txtReportedDate.Height = 0.1889764!
        Me.txtReportedDate.Left = 7.716536!
        Me.txtReportedDate.MultiLine = False
        Me.txtReportedDate.Name = "txtReportedDate"
        Me.txtReportedDate.Style = "background-color: White; font-size: 9pt; text-align: center; vertical-align: mid" & _
            "dle; white-space: nowrap"
        Me.txtReportedDate.Text = "2010/06/02"
        Me.txtReportedDate.Top = 0.2362205!
        Me.txtReportedDate.Width = 0.984252!
        '
        'lblWorkDate
        '
        Me.lblWorkDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkDate.Height = 0.1889764!
        Me.lblWorkDate.HyperLink = Nothing
        Me.lblWorkDate.Left = 8.818898!
        Me.lblWorkDate.LineSpacing = 1.0!
        Me.lblWorkDate.MultiLine = False
        Me.lblWorkDate.Name = "lblWorkDate"
        Me.lblWorkDate.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align:" & _
            " middle; white-space: nowrap"
        Me.lblWorkDate.Text = "Work Date"
        Me.lblWorkDate.Top = 0.2362205!
        Me.lblWorkDate.Width = 0.984252!
        '
        'txtWorkDate
        '
        Me.txtWorkDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtWorkDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtWorkDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtWorkDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtWorkDate.DataField = "WORK_DATE"
        Me.txtWorkDate.Height = 0.1889764!
        Me.txtWorkDate.Left = 9.842517!
        Me.txtWorkDate.MultiLine = False
        Me.txtWorkDate.Name = "txtWorkDate"
        Me.txtWorkDate.Style = "background-color: White; font-size: 9pt; text-align: center; vertical-align: mid" & _
            "dle; white-space: nowrap"
        Me.txtWorkDate.Text = "2010/10/12"
        Me.txtWorkDate.Top = 0.2362205!
        Me.txtWorkDate.Width = 0.984252!
        '
        'lblFileNo
        '
        Me.lblFileNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblFileNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblFileNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblFileNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblFileNo.Height = 0.3779528!
        Me.lblFileNo.HyperLink = Nothing
        Me.lblFileNo.Left = 0!
        Me.lblFileNo.LineSpacing = 1.0!
        Me.lblFileNo.MultiLine = False
        Me.lblFileNo.Name = "lblFileNo"
        Me.lblFileNo.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblFileNo.Text = "File No."
        Me.lblFileNo.Top = 0.7086615!
        Me.lblFileNo.Width = 0.7874016!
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
        Me.txtFileNo.Left = 0.8267717!
        Me.txtFileNo.Name = "txtFileNo"
        Me.txtFileNo.Style = "background-color: White; font-family: Arial; font-size: 9pt; white-space: inherit" & _
            "; ddo-char-set: 0"
        Me.txtFileNo.Text = "FileNo"
        Me.txtFileNo.Top = 0.7086615!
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
        Me.lblVoyNo.Top = 0.7086615!
        Me.lblVoyNo.Width = 0.7874016!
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
        Me.txtVoyNo.Top = 0.7086615!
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
        Me.lblTotalRunH.Left = 7.007874!
        Me.lblTotalRunH.LineSpacing = 1.0!
        Me.lblTotalRunH.MultiLine = False
        Me.lblTotalRunH.Name = "lblTotalRunH"
        Me.lblTotalRunH.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblTotalRunH.Text = "Total Run Hrs"
        Me.lblTotalRunH.Top = 0.7086615!
        Me.lblTotalRunH.Width = 0.984252!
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
        Me.txtTotalRunH.Top = 0.7086615!
        Me.txtTotalRunH.Width = 0.7874014!
        '
        'lblEQUIPXXL
        '
        Me.lblEQUIPXXL.Height = 0.1889764!
        Me.lblEQUIPXXL.HyperLink = Nothing
        Me.lblEQUIPXXL.Left = 7.007874!
        Me.lblEQUIPXXL.LineSpacing = 1.0!
        Me.lblEQUIPXXL.MultiLine = False
        Me.lblEQUIPXXL.Name = "lblEQUIPXXL"
        Me.lblEQUIPXXL.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: left; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblEQUIPXXL.Text = "("
        Me.lblEQUIPXXL.Top = 0.9244095!
        Me.lblEQUIPXXL.Width = 0.1181102!
        '
        'lblEQUIPXX
        '
        Me.lblEQUIPXX.Height = 0.1889764!
        Me.lblEQUIPXX.HyperLink = Nothing
        Me.lblEQUIPXX.Left = 7.125985!
        Me.lblEQUIPXX.LineSpacing = 1.0!
        Me.lblEQUIPXX.MultiLine = False
        Me.lblEQUIPXX.Name = "lblEQUIPXX"
        Me.lblEQUIPXX.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: left; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblEQUIPXX.Text = ""
        Me.lblEQUIPXX.Top = 0.9244095!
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
        Me.lblEQUIPXXR.Top = 0.9259843!
        Me.lblEQUIPXXR.Width = 0.1181102!
        '
        'lblPlace
        '
        Me.lblPlace.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPlace.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPlace.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPlace.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPlace.Height = 0.3779528!
        Me.lblPlace.HyperLink = Nothing
        Me.lblPlace.Left = 0!
        Me.lblPlace.LineSpacing = 1.0!
        Me.lblPlace.MultiLine = False
        Me.lblPlace.Name = "lblPlace"
        Me.lblPlace.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblPlace.Text = "Place"
        Me.lblPlace.Top = 1.181102!
        Me.lblPlace.Width = 0.7874016!
        '
        'txtPlace
        '
        Me.txtPlace.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPlace.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPlace.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPlace.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPlace.CanGrow = False
        Me.txtPlace.DataField = "PLACE"
        Me.txtPlace.Height = 0.3779528!
        Me.txtPlace.Left = 0.8267717!
        Me.txtPlace.Name = "txtPlace"
        Me.txtPlace.Style = "background-color: White; font-family: Arial; font-size: 9pt; white-space: inherit" & _
            "; ddo-char-set: 0"
        Me.txtPlace.Text = "Place"
        Me.txtPlace.Top = 1.181102!
        Me.txtPlace.Width = 5.787402!
        '
        'lblTroubleParts
        '
        Me.lblTroubleParts.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTroubleParts.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTroubleParts.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTroubleParts.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTroubleParts.Height = 0.3779528!
        Me.lblTroubleParts.HyperLink = Nothing
        Me.lblTroubleParts.Left = 6.692914!
        Me.lblTroubleParts.LineSpacing = 1.0!
        Me.lblTroubleParts.Name = "lblTroubleParts"
        Me.lblTroubleParts.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblTroubleParts.Text = "Trouble Parts" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Maker/Model)"
        Me.lblTroubleParts.Top = 1.181102!
        Me.lblTroubleParts.Width = 0.984252!
        '
        'txtTroubleParts
        '
        Me.txtTroubleParts.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTroubleParts.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTroubleParts.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTroubleParts.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTroubleParts.CanGrow = False
        Me.txtTroubleParts.DataField = "TROUBLE_PARTS"
        Me.txtTroubleParts.Height = 0.3779528!
        Me.txtTroubleParts.Left = 7.716536!
        Me.txtTroubleParts.Name = "txtTroubleParts"
        Me.txtTroubleParts.Style = "background-color: White; font-family: Arial; font-size: 9pt; white-space: inherit" & _
            "; ddo-char-set: 0"
        Me.txtTroubleParts.Text = "Trouble Parts"
        Me.txtTroubleParts.Top = 1.181102!
        Me.txtTroubleParts.Width = 3.110236!
        '
        'lblMachineryName
        '
        Me.lblMachineryName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblMachineryName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblMachineryName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblMachineryName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblMachineryName.Height = 0.3779528!
        Me.lblMachineryName.HyperLink = Nothing
        Me.lblMachineryName.Left = 0!
        Me.lblMachineryName.LineSpacing = 1.0!
        Me.lblMachineryName.Name = "lblMachineryName"
        Me.lblMachineryName.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblMachineryName.Text = "Machinery Name"
        Me.lblMachineryName.Top = 1.614173!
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
        Me.txtMachineryName.Height = 0.3779528!
        Me.txtMachineryName.Left = 0.8267717!
        Me.txtMachineryName.Name = "txtMachineryName"
        Me.txtMachineryName.Style = "background-color: White; font-family: Arial; font-size: 9pt; white-space: inherit" & _
            "; ddo-char-set: 0"
        Me.txtMachineryName.Text = "Machinery Name"
        Me.txtMachineryName.Top = 1.614173!
        Me.txtMachineryName.Width = 5.787402!
        '
        'lblTroublePoint
        '
        Me.lblTroublePoint.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTroublePoint.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTroublePoint.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTroublePoint.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblTroublePoint.Height = 0.3779528!
        Me.lblTroublePoint.HyperLink = Nothing
        Me.lblTroublePoint.Left = 6.692914!
        Me.lblTroublePoint.LineSpacing = 1.0!
        Me.lblTroublePoint.MultiLine = False
        Me.lblTroublePoint.Name = "lblTroublePoint"
        Me.lblTroublePoint.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblTroublePoint.Text = "Trouble Point"
        Me.lblTroublePoint.Top = 1.614173!
        Me.lblTroublePoint.Width = 0.984252!
        '
        'txtTroublePoint
        '
        Me.txtTroublePoint.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTroublePoint.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTroublePoint.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTroublePoint.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtTroublePoint.CanGrow = False
        Me.txtTroublePoint.DataField = "TROUBLE_POINT"
        Me.txtTroublePoint.Height = 0.3779528!
        Me.txtTroublePoint.Left = 7.716537!
        Me.txtTroublePoint.Name = "txtTroublePoint"
        Me.txtTroublePoint.Style = "background-color: White; font-family: Arial; font-size: 9pt; white-space: inherit" & _
            "; ddo-char-set: 0"
        Me.txtTroublePoint.Text = "Trouble Point"
        Me.txtTroublePoint.Top = 1.614173!
        Me.txtTroublePoint.Width = 3.110236!
        '
        'lblOutline
        '
        Me.lblOutline.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOutline.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOutline.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOutline.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOutline.Height = 0.1889764!
        Me.lblOutline.HyperLink = Nothing
        Me.lblOutline.Left = 0!
        Me.lblOutline.LineSpacing = 1.0!
        Me.lblOutline.Name = "lblOutline"
        Me.lblOutline.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cent" & _
            "er; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblOutline.Text = "Outline of Repair & Maintenance"
        Me.lblOutline.Top = 2.057481!
        Me.lblOutline.Width = 2.598425!
        '
        'txtOutLine
        '
        Me.txtOutLine.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOutLine.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOutLine.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOutLine.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOutLine.DataField = "OUTLINE_TROUBLE"
        Me.txtOutLine.Height = 0.9055119!
        Me.txtOutLine.Left = 0!
        Me.txtOutLine.Name = "txtOutLine"
        Me.txtOutLine.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; white-space: inh" & _
            "erit; ddo-char-set: 0"
        Me.txtOutLine.Text = "1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4" & Global.Microsoft.VisualBasic.ChrW(13) & _
            Global.Microsoft.VisualBasic.ChrW(10) & "5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6"
        Me.txtOutLine.Top = 2.246457!
        Me.txtOutLine.Width = 10.82677!
        '
        'lblShipsComment
        '
        Me.lblShipsComment.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShipsComment.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShipsComment.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShipsComment.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblShipsComment.Height = 0.1889764!
        Me.lblShipsComment.HyperLink = Nothing
        Me.lblShipsComment.Left = 0!
        Me.lblShipsComment.LineSpacing = 1.0!
        Me.lblShipsComment.Name = "lblShipsComment"
        Me.lblShipsComment.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblShipsComment.Text = "Ship's Comment & Desired Articles"
        Me.lblShipsComment.Top = 3.248819!
        Me.lblShipsComment.Width = 2.598426!
        '
        'txtShipsComment
        '
        Me.txtShipsComment.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtShipsComment.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtShipsComment.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtShipsComment.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtShipsComment.DataField = "SHIPS_COMMENT"
        Me.txtShipsComment.Height = 0.9055121!
        Me.txtShipsComment.Left = 0!
        Me.txtShipsComment.Name = "txtShipsComment"
        Me.txtShipsComment.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; white-space: inh" & _
            "erit; ddo-char-set: 0"
        Me.txtShipsComment.Text = "1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4" & Global.Microsoft.VisualBasic.ChrW(13) & _
            Global.Microsoft.VisualBasic.ChrW(10) & "5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6"
        Me.txtShipsComment.Top = 3.464567!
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
        Me.lblShipsHandWH.Top = 4.409449!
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
        Me.txtShipsHandWH.Left = 5.826772!
        Me.txtShipsHandWH.MultiLine = False
        Me.txtShipsHandWH.Name = "txtShipsHandWH"
        Me.txtShipsHandWH.OutputFormat = resources.GetString("txtShipsHandWH.OutputFormat")
        Me.txtShipsHandWH.Style = "background-color: White; font-size: 9pt; text-align: right; vertical-align: midd" & _
            "le; white-space: nowrap"
        Me.txtShipsHandWH.Text = "1,000"
        Me.txtShipsHandWH.Top = 4.409449!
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
        Me.lblShipsHandMem.Top = 4.64567!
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
        Me.txtShipsHandMem.Left = 5.826772!
        Me.txtShipsHandMem.MultiLine = False
        Me.txtShipsHandMem.Name = "txtShipsHandMem"
        Me.txtShipsHandMem.OutputFormat = resources.GetString("txtShipsHandMem.OutputFormat")
        Me.txtShipsHandMem.Style = "background-color: White; font-size: 9pt; text-align: right; vertical-align: midd" & _
            "le; white-space: nowrap"
        Me.txtShipsHandMem.Text = "0"
        Me.txtShipsHandMem.Top = 4.64567!
        Me.txtShipsHandMem.Width = 0.7874014!
        '
        'chkPC
        '
        Me.chkPC.DataField = "ALL_PENDING_CLEARED_FLAG"
        Me.chkPC.Height = 0.1889764!
        Me.chkPC.Left = 6.811024!
        Me.chkPC.Name = "chkPC"
        Me.chkPC.Style = ""
        Me.chkPC.Text = "All Pending Cleared"
        Me.chkPC.Top = 4.409449!
        Me.chkPC.Width = 1.771654!
        '
        'chkDR
        '
        Me.chkDR.DataField = "TEMP_REPAIR_FLAG"
        Me.chkDR.Height = 0.1889764!
        Me.chkDR.Left = 6.811024!
        Me.chkDR.Name = "chkDR"
        Me.chkDR.Style = ""
        Me.chkDR.Text = "Docking Repair"
        Me.chkDR.Top = 4.645669!
        Me.chkDR.Width = 1.771653!
        '
        'chkPR
        '
        Me.chkPR.DataField = "PENDING_REPAIR_FLAG"
        Me.chkPR.Height = 0.1889764!
        Me.chkPR.Left = 8.680316!
        Me.chkPR.Name = "chkPR"
        Me.chkPR.Style = ""
        Me.chkPR.Text = "Pending Repair"
        Me.chkPR.Top = 4.415748!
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
        Me.lblCompanyComment.Left = 0!
        Me.lblCompanyComment.LineSpacing = 1.0!
        Me.lblCompanyComment.Name = "lblCompanyComment"
        Me.lblCompanyComment.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: inherit; ddo-char-set: 0"
        Me.lblCompanyComment.Text = "Company's Comment"
        Me.lblCompanyComment.Top = 4.931497!
        Me.lblCompanyComment.Width = 2.598426!
        '
        'txtCompanyComment
        '
        Me.txtCompanyComment.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCompanyComment.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCompanyComment.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCompanyComment.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCompanyComment.DataField = "COMPANY_COMMENT"
        Me.txtCompanyComment.Height = 0.9055113!
        Me.txtCompanyComment.Left = 0!
        Me.txtCompanyComment.Name = "txtCompanyComment"
        Me.txtCompanyComment.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; white-space: inh" & _
            "erit; ddo-char-set: 0"
        Me.txtCompanyComment.Text = "1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4" & Global.Microsoft.VisualBasic.ChrW(13) & _
            Global.Microsoft.VisualBasic.ChrW(10) & "5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & ""
        Me.txtCompanyComment.Top = 5.157481!
        Me.txtCompanyComment.Width = 10.82677!
        '
        'TextBox1
        '
        Me.TextBox1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.DataField = "WK_CODE"
        Me.TextBox1.Height = 0.1889764!
        Me.TextBox1.Left = 6.031497!
        Me.TextBox1.MultiLine = False
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = resources.GetString("TextBox1.OutputFormat")
        Me.TextBox1.Style = "background-color: White; font-size: 9pt; text-align: left; vertical-align: middl" & _
            "e; white-space: nowrap"
        Me.TextBox1.Text = "01 : OK"
        Me.TextBox1.Top = 2.016536!
        Me.TextBox1.Width = 0.5905512!
        '
        'lblWR
        '
        Me.lblWR.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWR.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWR.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWR.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWR.Height = 0.1889764!
        Me.lblWR.HyperLink = Nothing
        Me.lblWR.Left = 5.026772!
        Me.lblWR.LineSpacing = 1.0!
        Me.lblWR.MultiLine = False
        Me.lblWR.Name = "lblWR"
        Me.lblWR.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cente" & _
            "r; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblWR.Text = "Work Result"
        Me.lblWR.Top = 2.022835!
        Me.lblWR.Width = 0.9842521!
        '
        'chkConfirmedBy2
        '
        Me.chkConfirmedBy2.DataField = "C_FLAG2"
        Me.chkConfirmedBy2.Height = 0.125!
        Me.chkConfirmedBy2.Left = 8.204!
        Me.chkConfirmedBy2.Name = "chkConfirmedBy2"
        Me.chkConfirmedBy2.Style = ""
        Me.chkConfirmedBy2.Text = ""
        Me.chkConfirmedBy2.Top = 0.043!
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
        Me.lblConfirmedBy2.Left = 8.400848!
        Me.lblConfirmedBy2.LineSpacing = 1.0!
        Me.lblConfirmedBy2.MultiLine = False
        Me.lblConfirmedBy2.Name = "lblConfirmedBy2"
        Me.lblConfirmedBy2.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" & _
            "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblConfirmedBy2.Text = "Confirmd(2nd) By"
        Me.lblConfirmedBy2.Top = 0.003629941!
        Me.lblConfirmedBy2.Width = 1.067152!
        '
        'txtConfirmedBy2
        '
        Me.txtConfirmedBy2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtConfirmedBy2.DataField = "CONFIRM_USER2"
        Me.txtConfirmedBy2.Height = 0.1889764!
        Me.txtConfirmedBy2.Left = 9.516001!
        Me.txtConfirmedBy2.MultiLine = False
        Me.txtConfirmedBy2.Name = "txtConfirmedBy2"
        Me.txtConfirmedBy2.Style = "background-color: White; font-family: Arial; font-size: 9pt; vertical-align: mid" & _
            "dle; white-space: nowrap; ddo-char-set: 0"
        Me.txtConfirmedBy2.Text = Nothing
        Me.txtConfirmedBy2.Top = 0.003629941!
        Me.txtConfirmedBy2.Width = 1.286769!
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
        Me.lblHeader.Left = 0!
        Me.lblHeader.MultiLine = False
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Style = "background-color: White; font-size: 14.25pt; vertical-align: middle; white-space:" & _
            " nowrap"
        Me.lblHeader.Text = "lblHeader"
        Me.lblHeader.Top = 0!
        Me.lblHeader.Width = 3.956693!
        '
        'lblFree
        '
        Me.lblFree.Height = 0.2594489!
        Me.lblFree.HyperLink = Nothing
        Me.lblFree.Left = 3.937008!
        Me.lblFree.MultiLine = False
        Me.lblFree.Name = "lblFree"
        Me.lblFree.Style = "background-color: White; font-size: 14.25pt; vertical-align: middle; white-space: " & _
            "nowrap"
        Me.lblFree.Text = "(Free Report)"
        Me.lblFree.Top = 0!
        Me.lblFree.Visible = False
        Me.lblFree.Width = 3.956693!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'arWorkRepSubR
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.82677!
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; color: Black; font-" & _
                    "family: ""Arial""; ddo-char-set: 204; font-size: 9pt", "Normal"))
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
        CType(Me.lblTroubleParts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTroubleParts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMachineryName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMachineryName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTroublePoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTroublePoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOutline, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOutLine, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkConfirmedBy2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblConfirmedBy2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtConfirmedBy2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub


    Dim cDataCnt As Integer = 0 'Dataカウント

    'データのフィールド
    Private Structure S_AFLD
        Dim Code As String
        Dim Item As String
        Dim DeptPic As String
        Dim SMS As String
        Dim RepUser As String
        Dim A_Flag As Boolean
        Dim ApproveUser As String
        Dim C_Flag As Boolean
        Dim ConfirmUser As String
        Dim C_Flag2 As Boolean
        Dim ConfirmUser2 As String
        Dim ReportDate As Date
        Dim WorkDate As Date
        Dim FileNo As String
        Dim VoyNo As String
        Dim Place As String
        Dim Machinary As String
        Dim TotalRunHRep As Double
        Dim TroubleParts As String
        Dim TroublePoint As String
        Dim OutlineTrouble As String
        Dim ShipsComment As String
        Dim WorkingHours As Double
        Dim WorkingMember As Double
        Dim CompanyComment As String
        Dim AllPC As Boolean
        Dim TR As Boolean
        Dim PR As Boolean
        Dim WK_CODE As String
    End Structure
    Dim arField As S_AFLD

    '-------------------------------------------------------------------------------
    ' Report_FetchData : レポートデータ取得処理
    '-------------------------------------------------------------------------------

    Private Sub arWorkRepSubR_DataInitialize(ByVal sender As Object, _
                                                ByVal e As System.EventArgs) Handles MyBase.DataInitialize

        Me.Fields.Add("CODE")
        Me.Fields.Add("DEPTPIC")
        Me.Fields.Add("SMS")
        Me.Fields.Add("ITEM_NAME")
        Me.Fields.Add("REPORT_USER")
        Me.Fields.Add("A_FLAG")
        Me.Fields.Add("APPROVE_USER")
        Me.Fields.Add("C_FLAG")
        Me.Fields.Add("CONFIRM_USER")
        If CDbl(getOptionValue("OPTION_FLAG17")) = 1 Then
            Me.Fields.Add("C_FLAG2")
            Me.Fields.Add("CONFIRM_USER2")
        End If
        Me.Fields.Add("REPORT_DATE")
        Me.Fields.Add("WORK_DATE")
        Me.Fields.Add("FILE_NO")
        Me.Fields.Add("VOY_NO")
        Me.Fields.Add("PLACE")
        Me.Fields.Add("MACHINARY")
        Me.Fields.Add("TOTAL_RUN_HOURS_REP")
        Me.Fields.Add("TROUBLE_PARTS")
        Me.Fields.Add("TROUBLE_POINT")
        Me.Fields.Add("OUTLINE_TROUBLE")
        Me.Fields.Add("SHIPS_COMMENT")
        Me.Fields.Add("WORKING_HOURS")
        Me.Fields.Add("WORKING_MEMBERS")
        Me.Fields.Add("COMPANY_COMMENT")
        Me.Fields.Add("ALL_PENDING_CLEARED_FLAG")
        Me.Fields.Add("TEMP_REPAIR_FLAG")
        Me.Fields.Add("PENDING_REPAIR_FLAG")
        Me.Fields.Add("WK_CODE")

    End Sub

    Private arFCnt As Long
    Private Sub arWorkRepSubR_FetchData(ByVal sender As Object, _
                                    ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles MyBase.FetchData

        If cDataCnt >= arFCnt Then
            '最終データの場合
            eArgs.EOF = True
            Exit Sub
        End If

        Me.Fields.Item("CODE").Value = arField.Code
        Me.Fields.Item("DEPTPIC").Value = arField.DeptPic
        Me.Fields.Item("SMS").Value = arField.SMS
        Me.Fields.Item("ITEM_NAME").Value = arField.Item
        Me.Fields.Item("REPORT_USER").Value = arField.RepUser
        Me.Fields.Item("A_FLAG").Value = arField.A_Flag
        Me.Fields.Item("APPROVE_USER").Value = arField.ApproveUser
        Me.Fields.Item("C_FLAG").Value = arField.C_Flag
        Me.Fields.Item("CONFIRM_USER").Value = arField.ConfirmUser
        If CDbl(getOptionValue("OPTION_FLAG17")) = 1 Then
            Me.Fields.Item("C_FLAG2").Value = arField.C_Flag2
            Me.Fields.Item("CONFIRM_USER2").Value = arField.ConfirmUser2
        End If
        Me.Fields.Item("REPORT_DATE").Value = arField.ReportDate
        Me.Fields.Item("WORK_DATE").Value = arField.WorkDate
        Me.Fields.Item("FILE_NO").Value = arField.FileNo
        Me.Fields.Item("VOY_NO").Value = arField.VoyNo
        Me.Fields.Item("PLACE").Value = arField.Place
        Me.Fields.Item("MACHINARY").Value = arField.Machinary
        Me.Fields.Item("TOTAL_RUN_HOURS_REP").Value = arField.TotalRunHRep
        Me.Fields.Item("TROUBLE_PARTS").Value = arField.TroubleParts
        Me.Fields.Item("TROUBLE_POINT").Value = arField.TroublePoint
        Me.Fields.Item("OUTLINE_TROUBLE").Value = arField.OutlineTrouble
        Me.Fields.Item("SHIPS_COMMENT").Value = arField.ShipsComment
        Me.Fields.Item("WORKING_HOURS").Value = arField.WorkingHours
        Me.Fields.Item("WORKING_MEMBERS").Value = arField.WorkingMember
        Me.Fields.Item("COMPANY_COMMENT").Value = arField.CompanyComment
        Me.Fields.Item("ALL_PENDING_CLEARED_FLAG").Value = arField.AllPC
        Me.Fields.Item("TEMP_REPAIR_FLAG").Value = arField.TR
        Me.Fields.Item("PENDING_REPAIR_FLAG").Value = arField.PR
        Me.Fields.Item("WK_CODE").Value = arField.WK_CODE

        cDataCnt += 1

        eArgs.EOF = False

    End Sub

    Private Sub arWorkRepSubR_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PageStart

        If Microsoft.VisualBasic.Right(arField.Code, 3) = "F00" Then
            lblFree.Visible = True
        Else
            lblFree.Visible = False
        End If

    End Sub


    Private Sub arWorkRepSubR_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        '日本語可
        If glbAppInfo.LANG = 1 Then

            Call setJText(lblHeader, "作業報告書 (定期整備)", True)

            Call setJText(lblFree, "(フリー" & ChrW(&H3000) & "レポート)", True)

            'ラベル
            Call setJText(lblReportedBy, "報告者", True)
            Call setJText(lblApprovedBy, "承認者", True)

            If CDbl(getOptionValue("OPTION_FLAG17")) = 1 Then
                Call setJText(lblConfirmedBy, "確認者(1st)", True)
                Call setJText(lblConfirmedBy2, "確認者(2nd)", True)
            Else
                Call setJText(lblConfirmedBy, "確認者", True)
            End If


            Call setJText(lblCode, "コード", True)
            Call setJText(lblPIC, "担当", True)
            Call setJText(lblReportedDate, "報告日", True)
            Call setJText(lblWorkDate, "作業日", True)
            Call setJText(lblItem, "作業項目", True)
            Call setJText(lblFileNo, "ファイルNo", True)
            Call setJText(lblVoyNo, "航海No", True)
            Call setJText(lblTotalRunH, "機器運転時間", True)
            Call setJText(lblPlace, "場所", True)
            Call setJText(lblMachineryName, "機器名", True)
            Call setJText(lblWR, "作業結果", True)
            Call setJText(lblTroubleParts, "不具合部品" & vbCrLf & "(メーカー/モデル)", True)
            Call setJText(lblTroublePoint, "不具合箇所", True)
            Call setJText(lblOutline, "定期整備の概要", True)
            Call setJText(lblShipsComment, "本船コメント及び要望", True)
            Call setJText(lblShipsHandWH, "本船作業時間", True)
            Call setJText(lblShipsHandMem, "本船作業人数", True)
            Call setJText(chkPC, "解決済項目", True)
            Call setJText(chkDR, "入渠修理", True)
            Call setJText(chkPR, "未解決項目", True)
            Call setJText(lblCompanyComment, "会社からのコメント", True)

            'データフィールド
            Call setJText(txtReportedBy, "", True)

            Call setJText(txtApprovedBy, "", True)

            Call setJText(txtConfirmedBy, "", True)
            If CDbl(getOptionValue("OPTION_FLAG17")) = 1 Then
                Call setJText(txtConfirmedBy2, "", True)
            End If

            Call setJText(txtITEM, "", True)

            Call setJText(txtFileNo, "", True)
            Call setJText(txtVoyNo, "", True)
            Call setJText(txtPlace, "", True)
            Call setJText(txtMachineryName, "", True)
            Call setJText(txtTroubleParts, "", True)
            Call setJText(txtTroublePoint, "", True)
            Call setJText(txtOutLine, "", True)
            Call setJText(txtShipsComment, "", True)
            Call setJText(txtCompanyComment, "", True)
            Call setJText(lblEQUIPXX, getEquipName(glbEquipCode), True)

        Else

            lblHeader.Text = "Work Report (Repair & Maintenance)"

            chkDR.Text = "Docking Repair"

            'ラベル
            If CDbl(getOptionValue("OPTION_FLAG17")) = 1 Then
                Call setJText(lblConfirmedBy, "Confirmed(1st) By", True)
                Call setJText(lblConfirmedBy2, "Confirmed(2nd) By", True)
            Else
                Call setJText(lblConfirmedBy, "Confirmed By", True)
            End If

            lblEQUIPXX.Text = getEquipName(glbEquipCode)


        End If


        If CDbl(getOptionValue("OPTION_FLAG17")) = 1 Then
            chkConfirmedBy2.Visible = True
            lblConfirmedBy2.Visible = True
            txtConfirmedBy2.Visible = True
        Else
            chkConfirmedBy2.Visible = False
            lblConfirmedBy2.Visible = False
            txtConfirmedBy2.Visible = False
        End If

        lblSMS.Text = glbAppOpt.strCatTitle

        txtReportedDate.OutputFormat = glbAppOpt.strDATE_FMT
        txtWorkDate.OutputFormat = glbAppOpt.strDATE_FMT

        Call MakeUnBoundData()

    End Sub

    Private Sub MakeUnBoundData()
        Dim varCnn As Object = Nothing
        Dim varCmd As Object = Nothing
        Dim varDtr As Object = Nothing
        Dim tblWork As DataTable = Nothing
        Dim strSQL As String
        Dim varEQCD As String = ""
        Dim varITCD As String = ""

        varCnn = openDatabase(glbCNN_SHPDB)  'CHG 2009/10/22 () OPEN
        Try

        Call setCommandObj(varCmd, varCnn, "")

        'M_PLANから機器コード等を取得
        ' CHG 2011/10/11 データフィールドDEPTPICとSMSをここで更新
        strSQL = "SELECT EQUIP_CODE & ITEM_CODE As CODE, DEPT_CODE & PIC_CODE As DEPTPIC," & _
                              "SMS_CODE, SMS_CODE2, SMS_CODE3, ITEM_NAME, EQUIP_CODE, ITEM_CODE " & _
                 "FROM M_PLAN "
        strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID &
                  " AND DEPT_CODE='" & "E" & "' " &
                  "AND EQUIP_CODE='" & Replace(glbEquipCode, "'", "''") & "' AND ITEM_CODE='" & Replace(glbItemCode, "'", "''") & "';"

        If glbAppInfo.INIT_DEPT = 0 Then
            strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        End If

        Call setCommandObj(varCmd, Nothing, strSQL)
        log.InfoFormat("[DB] {0}", strSQL)

        varDtr = setDataAdapter(varCmd, tblWork)

        Call GetCustomCode(glbEquipCode, glbItemCode, varEQCD, varITCD)  'CHG 2013/10/07 () glbEquipcode=6桁,varEQCD=4桁対応,ﾚｲｱｳﾄによりOCEANではﾃﾞｰﾀｸﾘｱ
        arField.Code = varEQCD & varITCD
        ' CHG 2011/10/11 データフィールドDEPTPICとSMSをここで更新 ------START
        arField.DeptPic = CStr(tblWork.Rows(0).Item("DEPTPIC"))
        arField.SMS = DECODE_Str(tblWork.Rows(0).Item("SMS_CODE"), 0) & DECODE_Str(tblWork.Rows(0).Item("SMS_CODE2"), 0) & DECODE_Str(tblWork.Rows(0).Item("SMS_CODE3"), 0)
        ' CHG 2011/10/11 データフィールドDEPTPICとSMSをここで更新 ------E N D 
        arField.Item = tblWork.Rows(0).Item("ITEM_NAME")

        'M_REPORTから作業報告データを取得
        strSQL = "SELECT * FROM M_REPORT "
        strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " " &
                  "AND EQUIP_CODE='" & Replace(glbEquipCode, "'", "''") & "' AND ITEM_CODE='" & Replace(glbItemCode, "'", "''") & "' AND REPORT_ID=" & glbSerial & ";"
        Call setCommandObj(varCmd, Nothing, strSQL)
        varDtr = setDataAdapter(varCmd, tblWork)

        If tblWork.Rows(0).Item("REPORT_TYPE") = "FR" Then
            arField.Item = CStr(tblWork.Rows(0).Item("FREE_NAME"))
        End If
        arField.RepUser = DECODE_Str(tblWork.Rows(0).Item("REPORT_USER"), 0)
        arField.A_Flag = CBool(tblWork.Rows(0).Item("APPROVE_FLAG"))
        arField.ApproveUser = DECODE_Str(tblWork.Rows(0).Item("APPROVE_USER"), 0)
        arField.C_Flag = CBool(tblWork.Rows(0).Item("CONFIRM_FLAG"))
        arField.ConfirmUser = DECODE_Str(tblWork.Rows(0).Item("CONFIRM_USER"), 0)
        If CDbl(getOptionValue("OPTION_FLAG17")) = 1 Then
            arField.C_Flag2 = CBool(tblWork.Rows(0).Item("CONFIRM_FLAG2"))
            arField.ConfirmUser2 = DECODE_Str(tblWork.Rows(0).Item("CONFIRM_USER2"), 0)
        End If

        arField.ReportDate = CDate(tblWork.Rows(0).Item("REPORT_DATE"))
        arField.WorkDate = CDate(tblWork.Rows(0).Item("WORK_DATE"))
        arField.FileNo = DECODE_Str(tblWork.Rows(0).Item("FILE_NO"), 0)
        arField.VoyNo = DECODE_Str(tblWork.Rows(0).Item("VOY_NO"), 0)
        arField.Place = DECODE_Str(tblWork.Rows(0).Item("PLACE"), 0)
        arField.Machinary = DECODE_Str(tblWork.Rows(0).Item("MACHINARY"), 0)
        arField.TotalRunHRep = CDbl(tblWork.Rows(0).Item("TOTAL_RUN_HOURS_REP"))
        arField.TroubleParts = DECODE_Str(tblWork.Rows(0).Item("TROUBLE_PARTS"), 0)
        arField.TroublePoint = DECODE_Str(tblWork.Rows(0).Item("TROUBLE_POINT"), 0)
        arField.OutlineTrouble = DECODE_Str(tblWork.Rows(0).Item("OUTLINE_TROUBLE"), 0)
        arField.ShipsComment = DECODE_Str(tblWork.Rows(0).Item("SHIPS_COMMENT"), 0)
        arField.WorkingHours = CDbl(tblWork.Rows(0).Item("WORKING_HOURS"))
        arField.WorkingMember = CDbl(tblWork.Rows(0).Item("WORKING_MEMBERS"))
        arField.CompanyComment = DECODE_Str(tblWork.Rows(0).Item("COMPANY_COMMENT"), 0)
        arField.AllPC = CBool(tblWork.Rows(0).Item("allPendingCleared"))
        arField.TR = CBool(tblWork.Rows(0).Item("TEMP_REPAIR"))
        arField.PR = CBool(tblWork.Rows(0).Item("PENDING_REPAIR"))
        arField.WK_CODE = getNKCODE(1, tblWork.Rows(0).Item("WORK_RESULT_CODE"))

        Finally
        'DBクローズ
        closeDatabase(varCnn)       'ADD 2009/10/22 () CLOSE

        '処理後解放
        Call subDispose(tblWork)
        Call subDispose(varDtr)
        Call subDispose(varCmd)
        End Try

        arFCnt = 1
    End Sub

End Class
