<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class arWorkRepSubTHistory
    Inherits DataDynamics.ActiveReports.ActiveReport

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

#Region "ActiveReport Designer generated code"
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arWorkRepSubTHistory))
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader()
        Me.lblInputDateHQS = New DataDynamics.ActiveReports.Label()
        Me.lblNextDueDateHQS = New DataDynamics.ActiveReports.Label()
        Me.lblDateHQS = New DataDynamics.ActiveReports.Label()
        Me.lblCommentHQS = New DataDynamics.ActiveReports.Label()
        Me.lblAttachmentSBS = New DataDynamics.ActiveReports.Label()
        Me.lblInputDateSBS = New DataDynamics.ActiveReports.Label()
        Me.lblWorkDateSBS = New DataDynamics.ActiveReports.Label()
        Me.lblDateSBS = New DataDynamics.ActiveReports.Label()
        Me.lblCommentSBS = New DataDynamics.ActiveReports.Label()
        Me.lblAttachmentHQS = New DataDynamics.ActiveReports.Label()
        Me.lblSBS = New DataDynamics.ActiveReports.Label()
        Me.lblHQS = New DataDynamics.ActiveReports.Label()
        Me.Detail = New DataDynamics.ActiveReports.Detail()
        Me.txtInputDateSBS = New DataDynamics.ActiveReports.TextBox()
        Me.txtWorkDateSBS = New DataDynamics.ActiveReports.TextBox()
        Me.txtCommentSBS = New DataDynamics.ActiveReports.TextBox()
        Me.txtAttachmentSBS = New DataDynamics.ActiveReports.TextBox()
        Me.txtAttachmentHQS = New DataDynamics.ActiveReports.TextBox()
        Me.txtNextDueDateHQS = New DataDynamics.ActiveReports.TextBox()
        Me.txtCommentHQS = New DataDynamics.ActiveReports.TextBox()
        Me.txtInputDateHQS = New DataDynamics.ActiveReports.TextBox()
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter()
        CType(Me.lblInputDateHQS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNextDueDateHQS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateHQS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommentHQS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAttachmentSBS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInputDateSBS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWorkDateSBS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateSBS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCommentSBS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAttachmentHQS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSBS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHQS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInputDateSBS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWorkDateSBS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCommentSBS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttachmentSBS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttachmentHQS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNextDueDateHQS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCommentHQS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInputDateHQS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblInputDateHQS, Me.lblNextDueDateHQS, Me.lblDateHQS, Me.lblCommentHQS, Me.lblAttachmentSBS, Me.lblInputDateSBS, Me.lblWorkDateSBS, Me.lblDateSBS, Me.lblCommentSBS, Me.lblAttachmentHQS, Me.lblSBS, Me.lblHQS})
        Me.GroupHeader1.Height = 1.058334!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'lblInputDateHQS
        '
        Me.lblInputDateHQS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblInputDateHQS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblInputDateHQS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblInputDateHQS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblInputDateHQS.Height = 0.3937007!
        Me.lblInputDateHQS.HyperLink = Nothing
        Me.lblInputDateHQS.Left = 5.411!
        Me.lblInputDateHQS.Name = "lblInputDateHQS"
        Me.lblInputDateHQS.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" &
    "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblInputDateHQS.Text = "Input"
        Me.lblInputDateHQS.Top = 0.6630006!
        Me.lblInputDateHQS.Width = 0.863!
        '
        'lblNextDueDateHQS
        '
        Me.lblNextDueDateHQS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNextDueDateHQS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNextDueDateHQS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNextDueDateHQS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNextDueDateHQS.Height = 0.3937007!
        Me.lblNextDueDateHQS.HyperLink = Nothing
        Me.lblNextDueDateHQS.Left = 6.274002!
        Me.lblNextDueDateHQS.Name = "lblNextDueDateHQS"
        Me.lblNextDueDateHQS.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" &
    "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblNextDueDateHQS.Text = "Next Due"
        Me.lblNextDueDateHQS.Top = 0.6630006!
        Me.lblNextDueDateHQS.Width = 0.863!
        '
        'lblDateHQS
        '
        Me.lblDateHQS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDateHQS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDateHQS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDateHQS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDateHQS.Height = 0.3270001!
        Me.lblDateHQS.HyperLink = Nothing
        Me.lblDateHQS.Left = 5.411!
        Me.lblDateHQS.Name = "lblDateHQS"
        Me.lblDateHQS.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" &
    "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblDateHQS.Text = "Date"
        Me.lblDateHQS.Top = 0.3360008!
        Me.lblDateHQS.Width = 1.726!
        '
        'lblCommentHQS
        '
        Me.lblCommentHQS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCommentHQS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCommentHQS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCommentHQS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCommentHQS.Height = 0.721!
        Me.lblCommentHQS.HyperLink = Nothing
        Me.lblCommentHQS.Left = 7.137002!
        Me.lblCommentHQS.Name = "lblCommentHQS"
        Me.lblCommentHQS.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" &
    "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblCommentHQS.Text = "Comment"
        Me.lblCommentHQS.Top = 0.3360008!
        Me.lblCommentHQS.Width = 2.582!
        '
        'lblAttachmentSBS
        '
        Me.lblAttachmentSBS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAttachmentSBS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAttachmentSBS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAttachmentSBS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAttachmentSBS.Height = 0.721!
        Me.lblAttachmentSBS.HyperLink = Nothing
        Me.lblAttachmentSBS.Left = 4.308002!
        Me.lblAttachmentSBS.Name = "lblAttachmentSBS"
        Me.lblAttachmentSBS.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" &
    "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblAttachmentSBS.Text = "Attachment"
        Me.lblAttachmentSBS.Top = 0.3340007!
        Me.lblAttachmentSBS.Width = 1.089!
        '
        'lblInputDateSBS
        '
        Me.lblInputDateSBS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblInputDateSBS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblInputDateSBS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblInputDateSBS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblInputDateSBS.Height = 0.3937007!
        Me.lblInputDateSBS.HyperLink = Nothing
        Me.lblInputDateSBS.Left = 9.536743E-07!
        Me.lblInputDateSBS.Name = "lblInputDateSBS"
        Me.lblInputDateSBS.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" &
    "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblInputDateSBS.Text = "Input"
        Me.lblInputDateSBS.Top = 0.6630006!
        Me.lblInputDateSBS.Width = 0.863!
        '
        'lblWorkDateSBS
        '
        Me.lblWorkDateSBS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkDateSBS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkDateSBS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkDateSBS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkDateSBS.Height = 0.3937007!
        Me.lblWorkDateSBS.HyperLink = Nothing
        Me.lblWorkDateSBS.Left = 0.8630014!
        Me.lblWorkDateSBS.Name = "lblWorkDateSBS"
        Me.lblWorkDateSBS.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" &
    "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblWorkDateSBS.Text = "Work"
        Me.lblWorkDateSBS.Top = 0.6630006!
        Me.lblWorkDateSBS.Width = 0.863!
        '
        'lblDateSBS
        '
        Me.lblDateSBS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDateSBS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDateSBS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDateSBS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDateSBS.Height = 0.3270001!
        Me.lblDateSBS.HyperLink = Nothing
        Me.lblDateSBS.Left = 9.536743E-07!
        Me.lblDateSBS.Name = "lblDateSBS"
        Me.lblDateSBS.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" &
    "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblDateSBS.Text = "Date"
        Me.lblDateSBS.Top = 0.3360004!
        Me.lblDateSBS.Width = 1.726!
        '
        'lblCommentSBS
        '
        Me.lblCommentSBS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCommentSBS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCommentSBS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCommentSBS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCommentSBS.Height = 0.779!
        Me.lblCommentSBS.HyperLink = Nothing
        Me.lblCommentSBS.Left = 1.726!
        Me.lblCommentSBS.Name = "lblCommentSBS"
        Me.lblCommentSBS.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" &
    "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblCommentSBS.Text = "Comment"
        Me.lblCommentSBS.Top = 0.2760005!
        Me.lblCommentSBS.Width = 2.582!
        '
        'lblAttachmentHQS
        '
        Me.lblAttachmentHQS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAttachmentHQS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAttachmentHQS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAttachmentHQS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblAttachmentHQS.Height = 0.721!
        Me.lblAttachmentHQS.HyperLink = Nothing
        Me.lblAttachmentHQS.Left = 9.719!
        Me.lblAttachmentHQS.Name = "lblAttachmentHQS"
        Me.lblAttachmentHQS.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" &
    "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblAttachmentHQS.Text = "Attachment"
        Me.lblAttachmentHQS.Top = 0.3360004!
        Me.lblAttachmentHQS.Width = 1.131!
        '
        'lblSBS
        '
        Me.lblSBS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSBS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSBS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSBS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSBS.Height = 0.3270001!
        Me.lblSBS.HyperLink = Nothing
        Me.lblSBS.Left = 9.536743E-07!
        Me.lblSBS.Name = "lblSBS"
        Me.lblSBS.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" &
    "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblSBS.Text = "Ship"
        Me.lblSBS.Top = 0.009000094!
        Me.lblSBS.Width = 5.397!
        '
        'lblHQS
        '
        Me.lblHQS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblHQS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblHQS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblHQS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblHQS.Height = 0.3270001!
        Me.lblHQS.HyperLink = Nothing
        Me.lblHQS.Left = 5.411!
        Me.lblHQS.Name = "lblHQS"
        Me.lblHQS.Style = "background-color: LightGrey; font-family: Arial; font-size: 9pt; text-align: cen" &
    "ter; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblHQS.Text = "Head Office"
        Me.lblHQS.Top = 0.007!
        Me.lblHQS.Width = 5.439!
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtInputDateSBS, Me.txtWorkDateSBS, Me.txtCommentSBS, Me.txtAttachmentSBS, Me.txtAttachmentHQS, Me.txtNextDueDateHQS, Me.txtCommentHQS, Me.txtInputDateHQS})
        Me.Detail.Height = 0.9106963!
        Me.Detail.Name = "Detail"
        '
        'txtInputDateSBS
        '
        Me.txtInputDateSBS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtInputDateSBS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtInputDateSBS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtInputDateSBS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtInputDateSBS.DataField = "SBSINPUTDATE"
        Me.txtInputDateSBS.Height = 0.9020001!
        Me.txtInputDateSBS.Left = 0!
        Me.txtInputDateSBS.Name = "txtInputDateSBS"
        Me.txtInputDateSBS.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center;" &
    " text-justify: auto; vertical-align: middle; white-space: inherit; ddo-char-set" &
    ": 0"
        Me.txtInputDateSBS.Top = 0!
        Me.txtInputDateSBS.Width = 0.863!
        '
        'txtWorkDateSBS
        '
        Me.txtWorkDateSBS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtWorkDateSBS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtWorkDateSBS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtWorkDateSBS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtWorkDateSBS.DataField = "SBSWORKDATE"
        Me.txtWorkDateSBS.Height = 0.9020001!
        Me.txtWorkDateSBS.Left = 0.863!
        Me.txtWorkDateSBS.Name = "txtWorkDateSBS"
        Me.txtWorkDateSBS.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center;" &
    " text-justify: auto; vertical-align: middle; white-space: inherit; ddo-char-set" &
    ": 0"
        Me.txtWorkDateSBS.Top = 0!
        Me.txtWorkDateSBS.Width = 0.863!
        '
        'txtCommentSBS
        '
        Me.txtCommentSBS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCommentSBS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCommentSBS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCommentSBS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCommentSBS.DataField = "SBSCOMMENT"
        Me.txtCommentSBS.Height = 0.9020001!
        Me.txtCommentSBS.Left = 1.726!
        Me.txtCommentSBS.Name = "txtCommentSBS"
        Me.txtCommentSBS.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: left; t" &
    "ext-justify: auto; vertical-align: top; white-space: inherit; ddo-char-set: 0"
        Me.txtCommentSBS.Text = Nothing
        Me.txtCommentSBS.Top = 0!
        Me.txtCommentSBS.Width = 2.582!
        '
        'txtAttachmentSBS
        '
        Me.txtAttachmentSBS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAttachmentSBS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAttachmentSBS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAttachmentSBS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAttachmentSBS.DataField = "SBSATTACHMENTS"
        Me.txtAttachmentSBS.Height = 0.9020001!
        Me.txtAttachmentSBS.Left = 4.308!
        Me.txtAttachmentSBS.Name = "txtAttachmentSBS"
        Me.txtAttachmentSBS.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: left; t" &
    "ext-justify: auto; vertical-align: top; white-space: inherit; ddo-char-set: 0"
        Me.txtAttachmentSBS.Text = Nothing
        Me.txtAttachmentSBS.Top = 0.0!
        Me.txtAttachmentSBS.Width = 1.089!
        '
        'txtAttachmentHQS
        '
        Me.txtAttachmentHQS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAttachmentHQS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAttachmentHQS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAttachmentHQS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtAttachmentHQS.DataField = "HQSATTACHMENTS"
        Me.txtAttachmentHQS.Height = 0.9020001!
        Me.txtAttachmentHQS.Left = 9.718998!
        Me.txtAttachmentHQS.Name = "txtAttachmentHQS"
        Me.txtAttachmentHQS.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: left; t" &
    "ext-justify: auto; vertical-align: top; white-space: inherit; ddo-char-set: 0"
        Me.txtAttachmentHQS.Text = Nothing
        Me.txtAttachmentHQS.Top = 0.0!
        Me.txtAttachmentHQS.Width = 1.131!
        '
        'txtNextDueDateHQS
        '
        Me.txtNextDueDateHQS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNextDueDateHQS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNextDueDateHQS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNextDueDateHQS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNextDueDateHQS.DataField = "HQSNEXTDUEDATE"
        Me.txtNextDueDateHQS.Height = 0.9020001!
        Me.txtNextDueDateHQS.Left = 6.274!
        Me.txtNextDueDateHQS.Name = "txtNextDueDateHQS"
        Me.txtNextDueDateHQS.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center;" &
    " text-justify: auto; vertical-align: middle; white-space: inherit; ddo-char-set" &
    ": 0"
        Me.txtNextDueDateHQS.Text = Nothing
        Me.txtNextDueDateHQS.Top = 0.0!
        Me.txtNextDueDateHQS.Width = 0.863!
        '
        'txtCommentHQS
        '
        Me.txtCommentHQS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCommentHQS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCommentHQS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCommentHQS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCommentHQS.DataField = "HQSCOMMENT"
        Me.txtCommentHQS.Height = 0.9020001!
        Me.txtCommentHQS.Left = 7.136999!
        Me.txtCommentHQS.Name = "txtCommentHQS"
        Me.txtCommentHQS.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: left; t" &
    "ext-justify: auto; vertical-align: top; white-space: inherit; ddo-char-set: 0"
        Me.txtCommentHQS.Text = Nothing
        Me.txtCommentHQS.Top = 0.0!
        Me.txtCommentHQS.Width = 2.582!
        '
        'txtInputDateHQS
        '
        Me.txtInputDateHQS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtInputDateHQS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtInputDateHQS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtInputDateHQS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtInputDateHQS.DataField = "HQSINPUTDATE"
        Me.txtInputDateHQS.Height = 0.9020001!
        Me.txtInputDateHQS.Left = 5.411!
        Me.txtInputDateHQS.Name = "txtInputDateHQS"
        Me.txtInputDateHQS.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center;" &
    " text-justify: auto; vertical-align: middle; white-space: inherit; ddo-char-set" &
    ": 0"
        Me.txtInputDateHQS.Text = Nothing
        Me.txtInputDateHQS.Top = 0!
        Me.txtInputDateHQS.Width = 0.8629999!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'arWorkRepSubTHistory
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 11.02362!
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size" &
            ": 10pt; color: Black; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblInputDateHQS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNextDueDateHQS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateHQS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommentHQS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAttachmentSBS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInputDateSBS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWorkDateSBS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateSBS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCommentSBS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAttachmentHQS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSBS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHQS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInputDateSBS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWorkDateSBS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCommentSBS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttachmentSBS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttachmentHQS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNextDueDateHQS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCommentHQS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInputDateHQS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents txtInputDateSBS As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtWorkDateSBS As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCommentSBS As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtAttachmentSBS As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtAttachmentHQS As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtNextDueDateHQS As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtCommentHQS As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtInputDateHQS As DataDynamics.ActiveReports.TextBox
    Public WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents lblInputDateHQS As DataDynamics.ActiveReports.Label
    Friend WithEvents lblNextDueDateHQS As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDateHQS As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCommentHQS As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAttachmentSBS As DataDynamics.ActiveReports.Label
    Friend WithEvents lblInputDateSBS As DataDynamics.ActiveReports.Label
    Friend WithEvents lblWorkDateSBS As DataDynamics.ActiveReports.Label
    Friend WithEvents lblDateSBS As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCommentSBS As DataDynamics.ActiveReports.Label
    Friend WithEvents lblAttachmentHQS As DataDynamics.ActiveReports.Label
    Friend WithEvents lblSBS As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHQS As DataDynamics.ActiveReports.Label
#End Region

End Class
