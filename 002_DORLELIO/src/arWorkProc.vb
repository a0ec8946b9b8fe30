' ***************************************************************
' **
' ** 作業手順 ActiveReports操作モジュール
' ***************************************************************
Option Strict Off
Option Explicit On

Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

''' <summary>
''' Builds a landscape A4 report with one page per work-procedure item, taken from a range of rows
''' on a spreadsheet of the main form. ReportStart sets the page layout and the language of the
''' labels, then calls MakeUnBoundData. MakeUnBoundData runs one M_PLAN query per sheet row and
''' stores each result in the arField array. DataInitialize registers the field names that the
''' detail controls bind to. FetchData then passes one stored entry per call until arFCnt entries
''' are used, and PageStart numbers each page. The counters cDataCnt, cPage and arFCnt are shared by
''' these handlers and are only ever increased.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class arWorkProc
    Inherits DataDynamics.ActiveReports.ActiveReport
    ' *******************************************************************************
    '   Group#  : Integrated Ship Maintenance System  
    '   System  : Project Management Support Program
    '   Unit ID : arWorkProc.rpt
    '   Name    : 作業手順 ActiveReports操作モジュール
    ' *******************************************************************************
    '   Source language : MS Visual Basic
    ' *******************************************************************************

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Friend WithEvents lblShipName As DataDynamics.ActiveReports.Label
    Friend WithEvents lblHeader As DataDynamics.ActiveReports.Label
    Private WithEvents lblCompany As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPrintDate As DataDynamics.ActiveReports.Label
    Private WithEvents lblWorkProc As DataDynamics.ActiveReports.Label
    Private WithEvents txtCODE As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblItem As DataDynamics.ActiveReports.Label
    Friend WithEvents txtITEM As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblInterval As DataDynamics.ActiveReports.Label
    Friend WithEvents txtInterval As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblPIC As DataDynamics.ActiveReports.Label
    Friend WithEvents txtDEPTPIC As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblSMS As DataDynamics.ActiveReports.Label
    Friend WithEvents txtSMS As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblWorkwer As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The three worker boxes bind to Worker_D, Worker_S and Worker_L in that order, so chkPH shows
    ''' the Worker_L flag.
    ''' </summary>
    Private WithEvents chkDD As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents chkSC As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents chkPH As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents lblCode As DataDynamics.ActiveReports.Label
    Friend WithEvents txtWorkProc As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblLorrora As DataDynamics.ActiveReports.Label
    Private WithEvents lblPAGE As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Label1 and Label2 print a "-" on each side of lblPAGE in the footer, so page 3 reads as "- 3
    ''' -".
    ''' </summary>
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents chkAttach As DataDynamics.ActiveReports.CheckBox
    Private WithEvents chkPointedI As DataDynamics.ActiveReports.CheckBox

    ''' <summary>
    ''' cDataCnt is the index of the next entry handed to FetchData, and cPage is the running page
    ''' number.
    ''' </summary>
    Private cDataCnt As Integer = 0
    Private cPage As Integer = 0
    ''' <summary>
    ''' arFCnt counts the entries MakeUnBoundData has completed, and FetchData reads entries below
    ''' this count only.
    ''' </summary>
    Private arFCnt As Long
    ''' <summary>
    ''' ReDim arField(n) gives indexes 0 to n, one slot more than the number of rows. For rows 3 to
    ''' 5 that is four slots with three filled, and the spare slot is never fetched.
    ''' </summary>
    Private arField() As S_AFLD

    ''' <summary>
    ''' This holds one entry per printed item, in sheet order.
    ''' </summary>
    Private Structure S_AFLD
        Dim Code As String
        Dim Item As String
        Dim Interval As String
        Dim DeptPic As String
        Dim SMS As String
        ''' <summary>
        ''' The Boolean members become the values of the check box fields, and the String members
        ''' become text box values.
        ''' </summary>
        Dim WorkerD As Boolean
        Dim WorkerS As Boolean
        Dim WorkerL As Boolean
        Dim PointedI As Boolean
        Dim Attach As Boolean
        Dim WorkProc As String
    End Structure

    ''' <summary>
    ''' No code here resets cDataCnt or cPage, so each instance serves a single run of the report.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arWorkProc))
        Me.lblShipName = New DataDynamics.ActiveReports.Label
        Me.lblHeader = New DataDynamics.ActiveReports.Label
        Me.lblCompany = New DataDynamics.ActiveReports.Label
        Me.lblPrintDate = New DataDynamics.ActiveReports.Label
        Me.lblWorkProc = New DataDynamics.ActiveReports.Label
        Me.txtCODE = New DataDynamics.ActiveReports.TextBox
        Me.lblItem = New DataDynamics.ActiveReports.Label
        Me.txtITEM = New DataDynamics.ActiveReports.TextBox
        Me.lblInterval = New DataDynamics.ActiveReports.Label
        Me.txtInterval = New DataDynamics.ActiveReports.TextBox
        Me.lblPIC = New DataDynamics.ActiveReports.Label
        Me.txtDEPTPIC = New DataDynamics.ActiveReports.TextBox
        Me.lblSMS = New DataDynamics.ActiveReports.Label
        Me.txtSMS = New DataDynamics.ActiveReports.TextBox
        Me.lblWorkwer = New DataDynamics.ActiveReports.Label
        Me.chkDD = New DataDynamics.ActiveReports.CheckBox
        Me.chkSC = New DataDynamics.ActiveReports.CheckBox
        Me.chkPH = New DataDynamics.ActiveReports.CheckBox
        Me.lblCode = New DataDynamics.ActiveReports.Label
        Me.txtWorkProc = New DataDynamics.ActiveReports.TextBox
        Me.lblLorrora = New DataDynamics.ActiveReports.Label
        Me.lblPAGE = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.chkAttach = New DataDynamics.ActiveReports.CheckBox
        Me.chkPointedI = New DataDynamics.ActiveReports.CheckBox
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        CType(Me.lblShipName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWorkProc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCODE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtITEM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPIC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDEPTPIC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWorkwer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWorkProc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLorrora, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAttach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPointedI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'lblShipName
        '
        Me.lblShipName.Height = 0.1877953!
        Me.lblShipName.HyperLink = Nothing
        Me.lblShipName.Left = 0.0!
        Me.lblShipName.MultiLine = False
        Me.lblShipName.Name = "lblShipName"
        Me.lblShipName.Style = "background-color: White; font-size: 9.75pt; vertical-align: middle; white-space: " & _
            "nowrap"
        Me.lblShipName.Text = "lblShipName"
        Me.lblShipName.Top = 0.0!
        Me.lblShipName.Width = 5.072917!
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
        Me.lblHeader.Top = 0.3314961!
        Me.lblHeader.Width = 5.072917!
        '
        'lblCompany
        '
        Me.lblCompany.Height = 0.15625!
        Me.lblCompany.HyperLink = Nothing
        Me.lblCompany.Left = 7.019685!
        Me.lblCompany.MultiLine = False
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Style = "background-color: White; font-size: 9pt; text-align: right; vertical-align: midd" & _
            "le; white-space: nowrap"
        Me.lblCompany.Text = "lblCompany"
        Me.lblCompany.Top = 0.0!
        Me.lblCompany.Width = 3.979331!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.15625!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 7.020867!
        Me.lblPrintDate.MultiLine = False
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "background-color: White; font-size: 9pt; text-align: right; vertical-align: midd" & _
            "le; white-space: nowrap"
        Me.lblPrintDate.Text = "lblPrintDate"
        Me.lblPrintDate.Top = 0.1751969!
        Me.lblPrintDate.Width = 3.979331!
        '
        'lblWorkProc
        '
        Me.lblWorkProc.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkProc.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkProc.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkProc.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkProc.Height = 0.1889764!
        Me.lblWorkProc.HyperLink = Nothing
        Me.lblWorkProc.Left = 0.06220473!
        Me.lblWorkProc.LineSpacing = 1.0!
        Me.lblWorkProc.MultiLine = False
        Me.lblWorkProc.Name = "lblWorkProc"
        Me.lblWorkProc.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align:" & _
            " middle; white-space: nowrap"
        Me.lblWorkProc.Text = "Work Procedure"
        Me.lblWorkProc.Top = 0.7622048!
        Me.lblWorkProc.Width = 1.042913!
        '
        'txtCODE
        '
        Me.txtCODE.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCODE.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCODE.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCODE.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCODE.DataField = "CODE"
        Me.txtCODE.Height = 0.1875!
        Me.txtCODE.Left = 0.7874016!
        Me.txtCODE.MultiLine = False
        Me.txtCODE.Name = "txtCODE"
        Me.txtCODE.Style = "background-color: White; font-size: 9pt; white-space: nowrap"
        Me.txtCODE.Text = "CODE"
        Me.txtCODE.Top = 0.07874016!
        Me.txtCODE.Width = 0.9476379!
        '
        'lblItem
        '
        Me.lblItem.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblItem.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblItem.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblItem.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblItem.Height = 0.1889764!
        Me.lblItem.HyperLink = Nothing
        Me.lblItem.Left = 1.874016!
        Me.lblItem.LineSpacing = 1.0!
        Me.lblItem.MultiLine = False
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align: " & _
            "middle; white-space: nowrap"
        Me.lblItem.Text = "Item"
        Me.lblItem.Top = 0.07480315!
        Me.lblItem.Width = 0.6889763!
        '
        'txtITEM
        '
        Me.txtITEM.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtITEM.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtITEM.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtITEM.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtITEM.DataField = "ITEM_NAME"
        Me.txtITEM.Height = 0.1875!
        Me.txtITEM.Left = 2.615355!
        Me.txtITEM.MultiLine = False
        Me.txtITEM.Name = "txtITEM"
        Me.txtITEM.Style = "background-color: White; font-size: 9pt; white-space: nowrap"
        Me.txtITEM.Text = "ITEM_NAME"
        Me.txtITEM.Top = 0.07637796!
        Me.txtITEM.Width = 8.353544!
        '
        'lblInterval
        '
        Me.lblInterval.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblInterval.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblInterval.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblInterval.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblInterval.Height = 0.1889764!
        Me.lblInterval.HyperLink = Nothing
        Me.lblInterval.Left = 0.06220473!
        Me.lblInterval.LineSpacing = 1.0!
        Me.lblInterval.MultiLine = False
        Me.lblInterval.Name = "lblInterval"
        Me.lblInterval.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align:" & _
            " middle; white-space: nowrap"
        Me.lblInterval.Text = "Interval"
        Me.lblInterval.Top = 0.4181103!
        Me.lblInterval.Width = 0.6889763!
        '
        'txtInterval
        '
        Me.txtInterval.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtInterval.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtInterval.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtInterval.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtInterval.DataField = "INTERVALUNIT"
        Me.txtInterval.Height = 0.1875!
        Me.txtInterval.Left = 0.7925197!
        Me.txtInterval.MultiLine = False
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.Style = "background-color: White; font-size: 9pt; white-space: nowrap"
        Me.txtInterval.Text = "INTERVALUNIT"
        Me.txtInterval.Top = 0.4181103!
        Me.txtInterval.Width = 0.9476382!
        '
        'lblPIC
        '
        Me.lblPIC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPIC.Height = 0.1889764!
        Me.lblPIC.HyperLink = Nothing
        Me.lblPIC.Left = 1.874016!
        Me.lblPIC.LineSpacing = 1.0!
        Me.lblPIC.MultiLine = False
        Me.lblPIC.Name = "lblPIC"
        Me.lblPIC.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align: " & _
            "middle; white-space: nowrap"
        Me.lblPIC.Text = "PIC"
        Me.lblPIC.Top = 0.4173228!
        Me.lblPIC.Width = 0.6889763!
        '
        'txtDEPTPIC
        '
        Me.txtDEPTPIC.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDEPTPIC.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDEPTPIC.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDEPTPIC.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDEPTPIC.DataField = "DEPTPIC"
        Me.txtDEPTPIC.Height = 0.1875!
        Me.txtDEPTPIC.Left = 2.614173!
        Me.txtDEPTPIC.MultiLine = False
        Me.txtDEPTPIC.Name = "txtDEPTPIC"
        Me.txtDEPTPIC.Style = "background-color: White; font-size: 9pt; white-space: nowrap"
        Me.txtDEPTPIC.Text = "DEPTPIC"
        Me.txtDEPTPIC.Top = 0.4173228!
        Me.txtDEPTPIC.Width = 0.9476382!
        '
        'lblSMS
        '
        Me.lblSMS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblSMS.Height = 0.1889764!
        Me.lblSMS.HyperLink = Nothing
        Me.lblSMS.Left = 3.716535!
        Me.lblSMS.LineSpacing = 1.0!
        Me.lblSMS.MultiLine = False
        Me.lblSMS.Name = "lblSMS"
        Me.lblSMS.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align: " & _
            "middle; white-space: nowrap"
        Me.lblSMS.Text = "SMS"
        Me.lblSMS.Top = 0.4173228!
        Me.lblSMS.Width = 0.6889763!
        '
        'txtSMS
        '
        Me.txtSMS.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtSMS.DataField = "SMS"
        Me.txtSMS.Height = 0.1875!
        Me.txtSMS.Left = 4.456693!
        Me.txtSMS.MultiLine = False
        Me.txtSMS.Name = "txtSMS"
        Me.txtSMS.Style = "background-color: White; font-size: 9pt; white-space: nowrap"
        Me.txtSMS.Text = "SMS"
        Me.txtSMS.Top = 0.4173228!
        Me.txtSMS.Width = 0.9476382!
        '
        'lblWorkwer
        '
        Me.lblWorkwer.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkwer.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkwer.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkwer.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblWorkwer.Height = 0.1889764!
        Me.lblWorkwer.HyperLink = Nothing
        Me.lblWorkwer.Left = 5.58189!
        Me.lblWorkwer.LineSpacing = 1.0!
        Me.lblWorkwer.MultiLine = False
        Me.lblWorkwer.Name = "lblWorkwer"
        Me.lblWorkwer.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align: " & _
            "middle; white-space: nowrap"
        Me.lblWorkwer.Text = "Worker"
        Me.lblWorkwer.Top = 0.4173229!
        Me.lblWorkwer.Width = 0.6889763!
        '
        'chkDD
        '
        Me.chkDD.DataField = "Worker_D"
        Me.chkDD.Height = 0.1889764!
        Me.chkDD.Left = 6.330709!
        Me.chkDD.Name = "chkDD"
        Me.chkDD.Style = "background-color: White; font-size: 9pt; white-space: nowrap"
        Me.chkDD.Text = "Dry Dock"
        Me.chkDD.Top = 0.4173228!
        Me.chkDD.Width = 1.165354!
        '
        'chkSC
        '
        Me.chkSC.DataField = "Worker_S"
        Me.chkSC.Height = 0.1889764!
        Me.chkSC.Left = 7.519685!
        Me.chkSC.Name = "chkSC"
        Me.chkSC.Style = "background-color: White; font-size: 9pt; white-space: nowrap"
        Me.chkSC.Text = "Ship's Crew"
        Me.chkSC.Top = 0.4173228!
        Me.chkSC.Width = 1.165354!
        '
        'chkPH
        '
        Me.chkPH.DataField = "Worker_L"
        Me.chkPH.Height = 0.1889764!
        Me.chkPH.Left = 8.696851!
        Me.chkPH.Name = "chkPH"
        Me.chkPH.Style = "background-color: White; font-size: 9pt; white-space: nowrap"
        Me.chkPH.Text = "Port Helper"
        Me.chkPH.Top = 0.4173228!
        Me.chkPH.Width = 1.165354!
        '
        'lblCode
        '
        Me.lblCode.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Height = 0.1889764!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.05826772!
        Me.lblCode.LineSpacing = 1.0!
        Me.lblCode.MultiLine = False
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "background-color: LightGrey; font-size: 9pt; text-align: center; vertical-align: " & _
            "middle; white-space: nowrap"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 0.07874016!
        Me.lblCode.Width = 0.6897638!
        '
        'txtWorkProc
        '
        Me.txtWorkProc.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtWorkProc.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtWorkProc.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtWorkProc.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtWorkProc.DataField = "WORK_PROCEDURE"
        Me.txtWorkProc.Height = 5.009449!
        Me.txtWorkProc.Left = 0.07874016!
        Me.txtWorkProc.Name = "txtWorkProc"
        Me.txtWorkProc.Style = "background-color: White; font-size: 9pt; white-space: inherit"
        Me.txtWorkProc.Text = "WORK_PROCEDURE"
        Me.txtWorkProc.Top = 1.023622!
        Me.txtWorkProc.Width = 10.89725!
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
        Me.lblLorrora.Width = 3.937008!
        '
        'lblPAGE
        '
        Me.lblPAGE.Height = 0.15625!
        Me.lblPAGE.HyperLink = Nothing
        Me.lblPAGE.Left = 5.255906!
        Me.lblPAGE.MultiLine = False
        Me.lblPAGE.Name = "lblPAGE"
        Me.lblPAGE.Style = "background-color: White; font-size: 9pt; text-align: center; text-justify: auto; v" & _
            "ertical-align: middle; white-space: nowrap"
        Me.lblPAGE.Text = "999999"
        Me.lblPAGE.Top = 0.03937008!
        Me.lblPAGE.Width = 0.5338581!
        '
        'Label1
        '
        Me.Label1.Height = 0.15625!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 5.146457!
        Me.Label1.MultiLine = False
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; t" & _
            "ext-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label1.Text = "-"
        Me.Label1.Top = 0.03937008!
        Me.Label1.Width = 0.0968504!
        '
        'Label2
        '
        Me.Label2.Height = 0.15625!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 5.80315!
        Me.Label2.MultiLine = False
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; t" & _
            "ext-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label2.Text = "-"
        Me.Label2.Top = 0.04094489!
        Me.Label2.Width = 0.09685042!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblShipName, Me.lblHeader, Me.lblCompany, Me.lblPrintDate})
        Me.PageHeader.Height = 0.5905512!
        Me.PageHeader.Name = "PageHeader"
        '
        'Detail
        '
        Me.Detail.BackColor = System.Drawing.Color.White
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblWorkProc, Me.txtCODE, Me.lblItem, Me.txtITEM, Me.lblInterval, Me.txtInterval, Me.lblPIC, Me.txtDEPTPIC, Me.lblSMS, Me.txtSMS, Me.lblWorkwer, Me.chkDD, Me.chkSC, Me.chkPH, Me.lblCode, Me.txtWorkProc, Me.chkAttach, Me.chkPointedI})
        Me.Detail.Height = 6.102362!
        Me.Detail.Name = "Detail"
        Me.Detail.NewPage = DataDynamics.ActiveReports.NewPage.After
        '
        'chkAttach
        '
        Me.chkAttach.DataField = "Attach"
        Me.chkAttach.Height = 0.1889764!
        Me.chkAttach.Left = 10.05906!
        Me.chkAttach.Name = "chkAttach"
        Me.chkAttach.Style = "background-color: White; font-size: 9pt; white-space: nowrap"
        Me.chkAttach.Text = "Attachment"
        Me.chkAttach.Top = 0.7677166!
        Me.chkAttach.Width = 0.9055121!
        '
        'chkPointedI
        '
        Me.chkPointedI.DataField = "PointedI"
        Me.chkPointedI.Height = 0.1889764!
        Me.chkPointedI.Left = 7.519686!
        Me.chkPointedI.Name = "chkPointedI"
        Me.chkPointedI.Style = "background-color: White; font-size: 9pt; white-space: nowrap"
        Me.chkPointedI.Text = " Issues Pointed out by inspector"
        Me.chkPointedI.Top = 0.7677166!
        Me.chkPointedI.Width = 2.366142!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblLorrora, Me.lblPAGE, Me.Label1, Me.Label2})
        Me.PageFooter.Height = 0.1968504!
        Me.PageFooter.Name = "PageFooter"
        '
        'arWorkProc
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Left = 0.3149606!
        Me.PageSettings.Margins.Right = 0.3149606!
        Me.PageSettings.Margins.Top = 0.1574803!
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 11.02362!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; f" & _
                    "ont-family: ""Arial""; ddo-char-set: 0", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ddo-char-set: 204", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; ddo-char-set: 204", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ddo-char-set: 204", "Heading3", "Normal"))
        CType(Me.lblShipName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWorkProc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCODE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtITEM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPIC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDEPTPIC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWorkwer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWorkProc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLorrora, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAttach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPointedI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' These names must match both the DataField of each detail control and the keys that FetchData
    ''' assigns, or the value will not reach its control.
    ''' </summary>
    Private Sub arWorkProc_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize

        Me.Fields.Add("CODE")
        Me.Fields.Add("ITEM_NAME")
        Me.Fields.Add("INTERVALUNIT")
        Me.Fields.Add("DEPTPIC")
        Me.Fields.Add("SMS")
        Me.Fields.Add("Worker_D")       '入渠修理
        Me.Fields.Add("Worker_S")       '乗組員作業
        Me.Fields.Add("Worker_L")
        Me.Fields.Add("PointedI")
        Me.Fields.Add("Attach")
        Me.Fields.Add("WORK_PROCEDURE")
        Me.Fields.Add("PAGE")
    End Sub

    Private Sub arWorkProc_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData

        ' Each call supplies the next filled entry, and EOF ends the report once all of them are
        ' used.
        If cDataCnt >= arFCnt Then
            eArgs.EOF = True
            Exit Sub
        End If

        ' Each entry fills one Detail section. Because Detail starts a new page after itself, one
        ' entry fills one page.
        Me.Fields("CODE").Value = arField(cDataCnt).Code
        Me.Fields("ITEM_NAME").Value = arField(cDataCnt).Item
        Me.Fields("INTERVALUNIT").Value = arField(cDataCnt).Interval
        Me.Fields("DEPTPIC").Value = arField(cDataCnt).DeptPic
        Me.Fields("SMS").Value = arField(cDataCnt).SMS
        Me.Fields("Worker_D").Value = arField(cDataCnt).WorkerD
        Me.Fields("Worker_S").Value = arField(cDataCnt).WorkerS
        Me.Fields("Worker_L").Value = arField(cDataCnt).WorkerL
        Me.Fields("PointedI").Value = arField(cDataCnt).PointedI
        Me.Fields("Attach").Value = arField(cDataCnt).Attach
        Me.Fields("WORK_PROCEDURE").Value = arField(cDataCnt).WorkProc

        ' The index moves forward only after every field is copied, so the next call reads the
        ' next entry.
        cDataCnt += 1
        eArgs.EOF = False
    End Sub

    Private Sub arWorkProc_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageStart
        ' The page number is counted here. Detail starts a new page after each item, so each item
        ' begins on its own page.
        cPage += 1
        ' lblPAGE is a footer control, so the number counted here prints at the bottom of the same
        ' page.
        Me.lblPAGE.Text = cPage.ToString
    End Sub

    Private Sub arWorkProc_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        '用紙方向の設定
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        ' These lines set paper size and orientation again at run time, on top of the designer
        ' settings.
        Me.PageSettings.Orientation = PageOrientation.Landscape

        ' These settings replace the designer margins, e.g. a top margin of 1.5 cm is about 0.59
        ' in.
        Me.PageSettings.Margins.Top = DataDynamics.ActiveReports.ActiveReport.CmToInch(1.5!)
        ' The other margins convert the same way, for example 0.75 cm is about 0.30 in and 0.5 cm
        ' is about 0.20 in.
        Me.PageSettings.Margins.Left = DataDynamics.ActiveReports.ActiveReport.CmToInch(0.75!)
        Me.PageSettings.Margins.Right = DataDynamics.ActiveReports.ActiveReport.CmToInch(0.5!)
        Me.PageSettings.Margins.Bottom = DataDynamics.ActiveReports.ActiveReport.CmToInch(0.5!)

        ' LANG 1 swaps in Japanese headings. Otherwise the labels keep their designer English
        ' text, and only the title, date, ship and company are set.
        If glbAppInfo.LANG = 1 Then
            ' 日本語の場合
            setJText(Me.lblPrintDate, "作成日:" & convDateStr(Now), True, 0.5!)
            setJText(Me.lblCode, "コード", True, 0.5!)
            setJText(Me.lblItem, "作業項目", True, 0.5!)
            setJText(Me.lblInterval, "作業間隔", True, 0.5!)
            setJText(Me.lblPIC, "担当", True, 0.5!)
            setJText(Me.lblWorkwer, "作業区分", True, 0.5!)
            setJText(Me.chkDD, "入渠修理", True, 0.5!)
            setJText(Me.chkSC, "乗組員作業", True, 0.5!)
            setJText(Me.chkPH, "修理業者", True, 0.5!)
            setJText(Me.lblWorkProc, "作業手順", True, 0.5!)
            setJText(Me.chkPointedI, "検査官からの指摘項目", True, 0.5!)
            setJText(Me.chkAttach, "添付ファイル", True, 0.5!)
            setJText(Me.lblHeader, "作業手順", True, 0.5!)
            setJText(Me.lblShipName, makeShipTitle(1), True, 0.5!)
            setJText(Me.lblCompany, GetCompanyName(), True, 0.5!)
            ' The two data text boxes also go through setJText with empty text. The values they
            ' print still come from their bound fields.
            setJText(Me.txtITEM, "", True, 0.5!)
            setJText(Me.txtWorkProc, "", True, 0.5!)
        Else
            ' This branch changes only four labels, and the column headings keep the English text
            ' set in the designer.
            Me.lblPrintDate.Text = "Date:" & convDateStr(Now)
            Me.lblHeader.Text = "Work Procedure"
            Me.lblShipName.Text = makeShipTitle(1)
            Me.lblCompany.Text = GetCompanyName()
        End If

        ' The document name is built after lblHeader is set, so it follows the chosen language.
        Me.Document.Name = glbAppInfo.TITLE_L2 & " " & Me.lblHeader.Text
        Me.lblLorrora.Text = glbAppInfo.TITLE_L2
        ' lblSMS takes its heading from the options in both languages, overwriting any designer or
        ' Japanese text.
        Me.lblSMS.Text = glbAppOpt.strCatTitle

        ' This must run in ReportStart so that arField is filled before the first FetchData.
        MakeUnBoundData()

    End Sub

    Private Sub MakeUnBoundData()
        ' ds, cmd and da are typed Object because the helper routines create them. The Finally
        ' block releases them.
        Dim ds As Object = Nothing
        Dim cmd As Object = Nothing
        Dim da As Object = Nothing
        Dim dt As DataTable = Nothing
        Dim cSQL As String
        Dim i As Integer
        Dim sCode As String = ""
        Dim sItem As String = ""
        Dim objSheet As FarPoint.Win.Spread.SheetView
        ' Mode 1 reads the sprSTP sheet and any other mode reads sprLTP. Row indexes refer to that
        ' sheet.
        If glbWorkProcOpenMode = 1 Then
            ' The sheet chosen here is also the sheet whose columns 1 and 2 supply the printed
            ' code.
            objSheet = frmMain.sprSTP.Sheets(0)
        Else
            objSheet = frmMain.sprLTP.Sheets(0)
        End If

        ' One connection and one command serve every query in the loop. Only the SQL text changes
        ' per row.
        ds = openDatabase(glbCNN_SHPDB)
        ' The Try starts after openDatabase, so if the connection cannot be opened, the Finally
        ' cleanup does not run for it.
        Try
        setCommandObj(cmd, ds, "")

        ' The sheet rows glbStartNo to glbEndNo are inclusive, e.g. 3 to 5 gives three items.
        ' arFCnt counts the entries actually filled and is the limit FetchData reads to.
        ReDim arField(glbEndNo - glbStartNo + 1)
        arFCnt = 0
        For i = glbStartNo To glbEndNo
            ' The query uses the codes GetOrgCode writes into sCode and sItem.
            GetOrgCode(CStr(objSheet.GetValue(i, 1)), CStr(objSheet.GetValue(i, 2)), sCode, sItem)

            ' Single quotes in the codes are doubled so they stay inside their SQL literals.
            ' INTERVALUNIT joins the grouped interval and its unit, e.g. INTERV 1500 with UNIT "H"
            ' gives "1,500H".
            cSQL = "SELECT EQUIP_CODE & ITEM_CODE As CODE, " _
                 & "ITEM_NAME, " _
                 & "Format(INTERV, '#,##0') & UNIT AS INTERVALUNIT," _
                 & "DEPT_CODE & PIC_CODE As DEPTPIC, " _
                 & "SMS_CODE, " _
                 & "SMS_CODE2, " _
                 & "SMS_CODE3, " _
                 & "WORKER_D, " _
                 & "WORKER_S, " _
                 & "WORKER_L, " _
                 & "WORK_PROCEDURE, " _
                 & "ATTACHMENT , " _
                 & "EXT_JOB_TYPE," _
                 & "POINTED_INSPECTOR " _
                 & "FROM M_PLAN WHERE COMPANY_ID=" & glbCompanyID _
                 & " AND SHIP_ID=" & glbAppInfo.SHIP_ID _
                 & " AND DEPT_CODE='E'" _
                 & " AND EQUIP_CODE='" & Replace(sCode, "'", "''") & "'" _
                 & " AND ITEM_CODE='" & Replace(sItem, "'", "''") & "';"
            ' Replace targets the whole DEPT_CODE condition, so the code conditions stay as they
            ' are. With INIT_DEPT 0 the query then selects every department
            ' except 'E'.
            If glbAppInfo.INIT_DEPT = 0 Then
                cSQL = Replace(cSQL, " AND DEPT_CODE='E'", " AND DEPT_CODE<>'E'")
            End If
            ' DB_TYPE 0 joins text with "&" and formats with Format; other database types use CONCAT and FORMAT(x, 0).
            If glbAppInfo.DB_TYPE <> 0 Then
                cSQL = cSQL.Replace("EQUIP_CODE & ITEM_CODE", "CONCAT(EQUIP_CODE, ITEM_CODE)").Replace("Format(INTERV, '#,##0') & UNIT", "CONCAT(FORMAT(INTERV, 0), UNIT)").Replace("DEPT_CODE & PIC_CODE", "CONCAT(DEPT_CODE, PIC_CODE)")
            End If

            ' The same command object is reused. Nothing is passed for the connection, and only
            ' the new SQL text is set.
            setCommandObj(cmd, Nothing, cSQL)

            ' dt is read straight after this call, so setDataAdapter must leave dt holding the
            ' result of this row's query.
            da = setDataAdapter(cmd, dt)

            ' The printed code is the sheet's two cells joined together, not the CODE column
            ' returned by the query.
            arField(arFCnt).Code = CStr(objSheet.GetValue(i, 1) & objSheet.GetValue(i, 2))
            ' Only the first returned row is read, so each selected sheet row needs a matching
            ' M_PLAN record.
            arField(arFCnt).Item = CStr(dt.Rows(0)("ITEM_NAME"))
            ' DECODE_Str is used for the columns that may be empty. ITEM_NAME and DEPTPIC go
            ' through CStr, which throws on DBNull, so those two columns must hold values.
            arField(arFCnt).Interval = DECODE_Str(dt.Rows(0)("INTERVALUNIT"), 0)
            arField(arFCnt).DeptPic = CStr(dt.Rows(0)("DEPTPIC"))
            ' The three category codes are joined with no separator.
            arField(arFCnt).SMS = DECODE_Str(dt.Rows(0)("SMS_CODE"), 0) & DECODE_Str(dt.Rows(0)("SMS_CODE2"), 0) & DECODE_Str(dt.Rows(0)("SMS_CODE3"), 0)
            ' CBool cannot convert DBNull, so these flag columns must hold values.
            arField(arFCnt).WorkerD = CBool(dt.Rows(0)("WORKER_D"))
            arField(arFCnt).WorkerS = CBool(dt.Rows(0)("WORKER_S"))
            arField(arFCnt).WorkerL = CBool(dt.Rows(0)("WORKER_L"))
            arField(arFCnt).PointedI = CBool(dt.Rows(0)("POINTED_INSPECTOR"))
            ' The attachment box is ticked whenever ATTACHMENT decodes to non-empty text.
            If DECODE_Str(dt.Rows(0)("ATTACHMENT"), 0) <> vbNullString Then
                arField(arFCnt).Attach = True
            Else
                arField(arFCnt).Attach = False
            End If
            arField(arFCnt).WorkProc = DECODE_Str(dt.Rows(0)("WORK_PROCEDURE"), 0)
            ' The count goes up only after an entry is complete. If a row throws partway, the
            ' entries before it stay valid and the Finally block still runs.
            arFCnt += 1
        Next i

        Finally
        ' The Finally block closes the connection and then disposes each object. It runs even when
        ' a query returns no rows and dt.Rows(0) throws.
        closeDatabase(ds)

        subDispose(dt)
        subDispose(da)
        subDispose(cmd)
        subDispose(ds)
        End Try
    End Sub

End Class
