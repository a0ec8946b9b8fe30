Imports System.ComponentModel
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports DataDynamics.ActiveReports.Toc
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class arImpExpHistoryLTP
    Inherits ActiveReport

    ''' <summary>
    ''' Band printed once per record; its seven bordered boxes read the Fields filled in FetchData.
    ''' </summary>
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail

    ''' <summary>
    ''' The layout is built here, so every control exists before ReportStart moves or hides any of
    ''' them.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Does nothing beyond passing disposal to the base report.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arImpExpHistoryLTP))
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtNo = New DataDynamics.ActiveReports.TextBox
        Me.txtExp = New DataDynamics.ActiveReports.TextBox
        Me.txtImp = New DataDynamics.ActiveReports.TextBox
        Me.txtUpdateOn = New DataDynamics.ActiveReports.TextBox
        Me.txtUpdateBy = New DataDynamics.ActiveReports.TextBox
        Me.txtApproveOn = New DataDynamics.ActiveReports.TextBox
        Me.txtApproveBy = New DataDynamics.ActiveReports.TextBox
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.lblHeader = New DataDynamics.ActiveReports.Label
        Me.lblNo = New DataDynamics.ActiveReports.Label
        Me.lblImp = New DataDynamics.ActiveReports.Label
        Me.lblExp = New DataDynamics.ActiveReports.Label
        Me.lblUpdateOn = New DataDynamics.ActiveReports.Label
        Me.lblUpdateBy = New DataDynamics.ActiveReports.Label
        Me.lblApproveOn = New DataDynamics.ActiveReports.Label
        Me.lblApproveBy = New DataDynamics.ActiveReports.Label
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.txtNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtImp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUpdateOn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUpdateBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtApproveOn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtApproveBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblImp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUpdateOn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUpdateBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblApproveOn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblApproveBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtNo, Me.txtExp, Me.txtImp, Me.txtUpdateOn, Me.txtUpdateBy, Me.txtApproveOn, Me.txtApproveBy})
        Me.Detail.Height = 0.1968504!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtNo
        '
        Me.txtNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNo.DataField = "No"
        Me.txtNo.Height = 0.1968504!
        Me.txtNo.Left = 0.0!
        Me.txtNo.MultiLine = False
        Me.txtNo.Name = "txtNo"
        Me.txtNo.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; " & _
            "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtNo.Text = "No"
        Me.txtNo.Top = 0.0!
        Me.txtNo.Width = 0.3937007!
        '
        'txtExp
        '
        Me.txtExp.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtExp.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtExp.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtExp.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtExp.DataField = "IMPORT_DATE"
        Me.txtExp.Height = 0.1968504!
        Me.txtExp.Left = 0.3937007!
        Me.txtExp.MultiLine = False
        Me.txtExp.Name = "txtExp"
        Me.txtExp.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtExp.Text = Nothing
        Me.txtExp.Top = 0.0!
        Me.txtExp.Width = 0.9842521!
        '
        'txtImp
        '
        Me.txtImp.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtImp.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtImp.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtImp.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtImp.DataField = "EXPORT_DATE"
        Me.txtImp.Height = 0.1968504!
        Me.txtImp.Left = 1.377953!
        Me.txtImp.MultiLine = False
        Me.txtImp.Name = "txtImp"
        Me.txtImp.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtImp.Text = Nothing
        Me.txtImp.Top = 0.0!
        Me.txtImp.Width = 0.9842521!
        '
        'txtUpdateOn
        '
        Me.txtUpdateOn.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtUpdateOn.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtUpdateOn.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtUpdateOn.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtUpdateOn.DataField = "UPDATE_DATE"
        Me.txtUpdateOn.Height = 0.1968504!
        Me.txtUpdateOn.Left = 2.362205!
        Me.txtUpdateOn.MultiLine = False
        Me.txtUpdateOn.Name = "txtUpdateOn"
        Me.txtUpdateOn.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtUpdateOn.Text = "2001/10/25"
        Me.txtUpdateOn.Top = 0.0!
        Me.txtUpdateOn.Width = 0.984252!
        '
        'txtUpdateBy
        '
        Me.txtUpdateBy.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtUpdateBy.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtUpdateBy.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtUpdateBy.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtUpdateBy.DataField = "UPDATE_BY"
        Me.txtUpdateBy.Height = 0.1968504!
        Me.txtUpdateBy.Left = 3.346457!
        Me.txtUpdateBy.MultiLine = False
        Me.txtUpdateBy.Name = "txtUpdateBy"
        Me.txtUpdateBy.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: left; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtUpdateBy.Text = Nothing
        Me.txtUpdateBy.Top = 0.0!
        Me.txtUpdateBy.Width = 1.574803!
        '
        'txtApproveOn
        '
        Me.txtApproveOn.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtApproveOn.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtApproveOn.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtApproveOn.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtApproveOn.DataField = "APPROVE_DATE"
        Me.txtApproveOn.Height = 0.1968504!
        Me.txtApproveOn.Left = 4.92126!
        Me.txtApproveOn.MultiLine = False
        Me.txtApproveOn.Name = "txtApproveOn"
        Me.txtApproveOn.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtApproveOn.Text = "2001/10/25"
        Me.txtApproveOn.Top = 0.0!
        Me.txtApproveOn.Width = 0.9842521!
        '
        'txtApproveBy
        '
        Me.txtApproveBy.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtApproveBy.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtApproveBy.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtApproveBy.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtApproveBy.DataField = "APPROVE_BY"
        Me.txtApproveBy.Height = 0.1968504!
        Me.txtApproveBy.Left = 5.905512!
        Me.txtApproveBy.MultiLine = False
        Me.txtApproveBy.Name = "txtApproveBy"
        Me.txtApproveBy.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: left; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtApproveBy.Text = Nothing
        Me.txtApproveBy.Top = 0.0!
        Me.txtApproveBy.Width = 1.574803!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblHeader, Me.lblNo, Me.lblImp, Me.lblExp, Me.lblUpdateOn, Me.lblUpdateBy, Me.lblApproveOn, Me.lblApproveBy, Me.Shape1})
        Me.GroupHeader1.Height = 0.472441!
        Me.GroupHeader1.KeepTogether = True
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'lblHeader
        '
        Me.lblHeader.Height = 0.2362205!
        Me.lblHeader.HyperLink = Nothing
        Me.lblHeader.Left = 0.0!
        Me.lblHeader.MultiLine = False
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: center; vertic" & _
            "al-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblHeader.Text = "Original Plan"
        Me.lblHeader.Top = 0.0!
        Me.lblHeader.Width = 1.968504!
        '
        'lblNo
        '
        Me.lblNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNo.Height = 0.1968504!
        Me.lblNo.HyperLink = Nothing
        Me.lblNo.Left = 0.0!
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblNo.Text = "No"
        Me.lblNo.Top = 0.2755905!
        Me.lblNo.Width = 0.3937007!
        '
        'lblImp
        '
        Me.lblImp.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblImp.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblImp.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblImp.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblImp.Height = 0.1968504!
        Me.lblImp.HyperLink = Nothing
        Me.lblImp.Left = 0.3937007!
        Me.lblImp.Name = "lblImp"
        Me.lblImp.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblImp.Text = "Import"
        Me.lblImp.Top = 0.2748033!
        Me.lblImp.Width = 0.984252!
        '
        'lblExp
        '
        Me.lblExp.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExp.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExp.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExp.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExp.Height = 0.1968504!
        Me.lblExp.HyperLink = Nothing
        Me.lblExp.Left = 1.377953!
        Me.lblExp.Name = "lblExp"
        Me.lblExp.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblExp.Text = "Export"
        Me.lblExp.Top = 0.2755905!
        Me.lblExp.Width = 0.984252!
        '
        'lblUpdateOn
        '
        Me.lblUpdateOn.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblUpdateOn.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblUpdateOn.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblUpdateOn.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblUpdateOn.Height = 0.1968504!
        Me.lblUpdateOn.HyperLink = Nothing
        Me.lblUpdateOn.Left = 2.362205!
        Me.lblUpdateOn.Name = "lblUpdateOn"
        Me.lblUpdateOn.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblUpdateOn.Text = "Updated On"
        Me.lblUpdateOn.Top = 0.2748032!
        Me.lblUpdateOn.Width = 0.984252!
        '
        'lblUpdateBy
        '
        Me.lblUpdateBy.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblUpdateBy.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblUpdateBy.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblUpdateBy.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblUpdateBy.Height = 0.1968504!
        Me.lblUpdateBy.HyperLink = Nothing
        Me.lblUpdateBy.Left = 3.346457!
        Me.lblUpdateBy.MultiLine = False
        Me.lblUpdateBy.Name = "lblUpdateBy"
        Me.lblUpdateBy.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblUpdateBy.Text = "Updated By"
        Me.lblUpdateBy.Top = 0.2755905!
        Me.lblUpdateBy.Width = 1.574803!
        '
        'lblApproveOn
        '
        Me.lblApproveOn.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApproveOn.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApproveOn.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApproveOn.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApproveOn.Height = 0.1968504!
        Me.lblApproveOn.HyperLink = Nothing
        Me.lblApproveOn.Left = 4.92126!
        Me.lblApproveOn.Name = "lblApproveOn"
        Me.lblApproveOn.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblApproveOn.Text = "Approved On"
        Me.lblApproveOn.Top = 0.2755906!
        Me.lblApproveOn.Width = 0.984252!
        '
        'lblApproveBy
        '
        Me.lblApproveBy.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApproveBy.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApproveBy.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApproveBy.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblApproveBy.Height = 0.1968504!
        Me.lblApproveBy.HyperLink = Nothing
        Me.lblApproveBy.Left = 5.905512!
        Me.lblApproveBy.Name = "lblApproveBy"
        Me.lblApproveBy.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblApproveBy.Text = "Approved By"
        Me.lblApproveBy.Top = 0.2755905!
        Me.lblApproveBy.Width = 1.574803!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.2291667!
        Me.Shape1.Left = 0.0!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = 30.0!
        Me.Shape1.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
        Me.Shape1.Top = 0.0!
        Me.Shape1.Width = 1.968504!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.09842519!
        Me.GroupFooter1.KeepTogether = True
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'arImpExpHistoryLTP
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.480316!
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Bl" & _
                    "ack; font-family: ""Arial""; ddo-char-set: 0", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtImp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUpdateOn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUpdateBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtApproveOn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtApproveBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblImp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUpdateOn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUpdateBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblApproveOn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblApproveBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' Header band holding the title and the silver column headings; its KeepTogether setting keeps
    ''' the band on one page.
    ''' </summary>
    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents lblHeader As DataDynamics.ActiveReports.Label
    Private WithEvents lblNo As DataDynamics.ActiveReports.Label
    Private WithEvents lblImp As DataDynamics.ActiveReports.Label
    Private WithEvents lblExp As DataDynamics.ActiveReports.Label
    Private WithEvents lblUpdateOn As DataDynamics.ActiveReports.Label
    Private WithEvents lblUpdateBy As DataDynamics.ActiveReports.Label
    Private WithEvents lblApproveOn As DataDynamics.ActiveReports.Label
    Private WithEvents lblApproveBy As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Column widths in inches are 0.3937007 + 0.9842521 × 4 + 1.574803 × 2 = 7.480316, the same as
    ''' PrintWidth, so the full table fills the printable width.
    ''' </summary>
    Private WithEvents txtNo As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Bound to IMPORT_DATE and placed at 0.3937007, the same Left as lblImp, so it prints under
    ''' the Import heading.
    ''' </summary>
    Private WithEvents txtExp As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Bound to EXPORT_DATE and placed at 1.377953, under lblExp.
    ''' </summary>
    Private WithEvents txtImp As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtUpdateOn As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtUpdateBy As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtApproveOn As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtApproveBy As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' Rounded frame drawn behind lblHeader, with the same 1.968504 width and Left 0.
    ''' </summary>
    Private WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    ''' <summary>
    ''' Index of the next arField row to hand out; only FetchData advances it.
    ''' </summary>
    Private cDataCnt As Integer = 0

    ''' <summary>
    ''' Holds one grid row for the unbound data feed.
    ''' </summary>
    Private Structure S_AFLD
        Dim No As Integer
        ''' <summary>
        ''' Dates are held as Object so that whatever DECODE_Date returns is passed to the report
        ''' unchanged.
        ''' </summary>
        Dim Imp As Object
        Dim Exp As Object
        Dim Update As Object
        Dim UpdateBy As String
        Dim Approve As Object
        Dim ApproveBy As String
    End Structure

    'Declare AFLD as a array of S_AFLD structure
    Private arField() As S_AFLD
    'Declare variable to save the number of the faktor..
    Private arFCnt As Long

    ''' <summary>
    ''' These names must match the DataField of each detail text box, or the box prints blank.
    ''' </summary>
    Private Sub arImpExpHistoryLTP_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        Fields.Add("No")
        Fields.Add("IMPORT_DATE")
        Fields.Add("EXPORT_DATE")
        Fields.Add("UPDATE_DATE")
        Fields.Add("UPDATE_BY")
        Fields.Add("APPROVE_DATE")
        Fields.Add("APPROVE_BY")
    End Sub
    ''' <summary>
    ''' The engine calls this once per record; each call copies one arField entry into Fields, or
    ''' sets EOF to end the detail band.
    ''' </summary>
    Private Sub arImpExpHistoryLTP_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData

        ' ReportStart fills arFCnt before the first FetchData call, so that order must hold. An
        ' empty grid gives arFCnt 0, and the report then prints only the heading rows.
        If cDataCnt >= arFCnt Then
            ' Setting EOF here stops further calls, so no Detail band is printed for this call.
            eArgs.EOF = True
        Else
            With arField(cDataCnt)
                Fields("No").Value = .No
                Fields("IMPORT_DATE").Value = .Imp
                Fields("EXPORT_DATE").Value = .Exp
                Fields("UPDATE_DATE").Value = .Update
                Fields("UPDATE_BY").Value = .UpdateBy
                Fields("APPROVE_DATE").Value = .Approve
                Fields("APPROVE_BY").Value = .ApproveBy
                ' Move the cursor only after a row is handed over, so no row is skipped.
                cDataCnt += 1
                ' EOF False makes the engine print a Detail band with the values just set.
                eArgs.EOF = False
            End With
        End If
    End Sub
    ''' <summary>
    ''' Sets the heading language and column layout, then loads the rows, so the data is ready
    ''' before the first FetchData call.
    ''' </summary>
    Private Sub arImpExpHistoryLTP_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim ctlLeft As Double

        ' LANG 1 swaps in Japanese headings. Any other value keeps the English designer text.
        Select Case glbAppInfo.LANG
            Case 1
                setJText(lblHeader, "作業計画", True, 0.5)
                setJText(lblImp, "インポート", True, 0.5)
                setJText(lblExp, "エクスポート", True, 0.5)
                setJText(lblUpdateOn, "更新日", True, 0.5)
                setJText(lblUpdateBy, "更新者", True, 0.5)
                setJText(lblApproveOn, "承認日", True, 0.5)
                setJText(lblApproveBy, "承認者", True, 0.5)
            Case Else
                ' Writes the same text the designer already set, so the English title stays fixed
                ' whatever is set at design time.
                lblHeader.Text = "Original Plan"
        End Select

        ' Any mode not listed here, such as PERSONAL_MODE, keeps all seven columns at their
        ' designer positions.
        Select Case glbAppInfo.SYSMODE
            Case VslMode.HEAD_QUATER_MODE

                ' In head-office mode the columns are hidden only when column 8 of the ship grid's
                ' active row is true. Otherwise the full layout prints.
                If CBool(frmMain.sprSHIP_HQS.Sheets(0).Cells(frmMain.sprSHIP_HQS.Sheets(0).ActiveRowIndex, 8).Value) = True Then
                    'Suppress some columns.
                    lblImp.Visible = False
                    lblExp.Visible = False
                    txtImp.Visible = False
                    txtExp.Visible = False

                    ' Work out the shift before any Left changes, because lblUpdateOn moves next.
                    ' For example, 2.362205 - 0.3937007 = 1.968504, the width of the two hidden
                    ' 0.984252 columns, so Updated On lands at 0.3937007, right after No.
                    ctlLeft = lblUpdateOn.Left - lblImp.Left
                    lblUpdateOn.Left = lblUpdateOn.Left - ctlLeft
                    lblUpdateBy.Left = lblUpdateBy.Left - ctlLeft
                    lblApproveOn.Left = lblApproveOn.Left - ctlLeft
                    lblApproveBy.Left = lblApproveBy.Left - ctlLeft

                    ' The detail boxes get the same shift as their labels so each value stays
                    ' under its heading.
                    txtUpdateOn.Left = txtUpdateOn.Left - ctlLeft
                    txtUpdateBy.Left = txtUpdateBy.Left - ctlLeft
                    txtApproveOn.Left = txtApproveOn.Left - ctlLeft
                    txtApproveBy.Left = txtApproveBy.Left - ctlLeft
                End If

            ' In this mode the Import and Export columns are hidden without checking any grid
            ' value.
            Case VslMode.PICS_MODE
                'Suppress some columns.
                lblImp.Visible = False
                lblExp.Visible = False
                txtImp.Visible = False
                txtExp.Visible = False


                ' Same shift as in head-office mode: 1.968504, taken while lblUpdateOn still has
                ' its designer Left.
                ctlLeft = lblUpdateOn.Left - lblImp.Left
                lblUpdateOn.Left = lblUpdateOn.Left - ctlLeft
                lblUpdateBy.Left = lblUpdateBy.Left - ctlLeft
                lblApproveOn.Left = lblApproveOn.Left - ctlLeft
                lblApproveBy.Left = lblApproveBy.Left - ctlLeft

                ' Text boxes follow their labels so values stay aligned.
                txtUpdateOn.Left = txtUpdateOn.Left - ctlLeft
                txtUpdateBy.Left = txtUpdateBy.Left - ctlLeft
                txtApproveOn.Left = txtApproveOn.Left - ctlLeft
                txtApproveBy.Left = txtApproveBy.Left - ctlLeft

        End Select

        ' Must stay after the layout code above; it fills arField and arFCnt, which FetchData
        ' reads.
        MakeUnBoundData()

    End Sub

    ''' <summary>
    ''' Picks the history grid that matches the system mode and copies its rows, up to 20, into
    ''' arField.
    ''' </summary>
    Private Sub MakeUnBoundData()

        Dim wkSheetView As FarPoint.Win.Spread.SheetView = Nothing

        ' Each mode has its own grid on frmMain, and every grid is read with the same column
        ' order.
        Select Case glbAppInfo.SYSMODE
            Case VslMode.PERSONAL_MODE
                wkSheetView = frmMain.sprIEHLTP_SBS.Sheets(0)
            Case VslMode.HEAD_QUATER_MODE
                wkSheetView = frmMain.sprIEHLTP_HQS.Sheets(0)
            Case VslMode.PICS_MODE
                wkSheetView = frmMain.sprIEHLTP_PICS.Sheets(0)
        End Select

        ' ReDim gives RowCount + 1 slots (0 to RowCount), so there is always room for every row
        ' copied.
        ReDim arField(wkSheetView.RowCount)

        ' Rows are copied in grid order, so the report lists them as the grid shows them.
        For wkRow As Integer = 0 To wkSheetView.RowCount - 1

            ' Grid columns 0 to 6 map in order to No, import, export, update date, updater,
            ' approve date and approver.
            arField(wkRow).No = wkSheetView.GetValue(wkRow, 0)
            arField(wkRow).Imp = DECODE_Date(wkSheetView.GetValue(wkRow, 1), 6)
            arField(wkRow).Exp = DECODE_Date(wkSheetView.GetValue(wkRow, 2), 6)
            arField(wkRow).Update = DECODE_Date(wkSheetView.GetValue(wkRow, 3), 6)
            arField(wkRow).UpdateBy = DECODE_Str(wkSheetView.GetValue(wkRow, 4), 0)
            arField(wkRow).Approve = DECODE_Date(wkSheetView.GetValue(wkRow, 5), 6)
            arField(wkRow).ApproveBy = DECODE_Str(wkSheetView.GetValue(wkRow, 6), 0)

            ' The counter is raised once per copied row, so it equals the number of filled arField
            ' slots.
            arFCnt += 1

            ' At most 20 rows are copied. arFCnt counts the rows taken, and FetchData reads only
            ' that many.
            If arFCnt >= 20 Then
                ' For example, a grid of 35 rows stops after row index 19, with arFCnt at 20, and
                ' rows 20 to 34 are not printed.
                Exit For
            End If


        Next

    End Sub

End Class
