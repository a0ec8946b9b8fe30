' Declares the designer half of a partial ActiveReports report class: page header, detail and page
' footer bands, a few labels, and twelve numbered groups of three text boxes. All of them are held
' WithEvents, so handlers in the class can bind with Handles clauses. The constructor calls
' InitializeComponent, and private counters and arrays keep working state for each report
' instance.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class arOutstandingRateH
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' The band fields are Private while the controls below are Friend, so other code in the
    ''' assembly can reach the labels and text boxes but not the sections themselves.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    Friend WithEvents lblPlanned As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPer As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The TC, TP and PE text boxes repeat as groups numbered 1 through 12, so code that fills them
    ''' must keep each group's three suffixes in step.
    ''' </summary>
    Friend WithEvents txtTC1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTP1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPE1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTC2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTP2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPE2 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTC3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTP3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPE3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTC4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTP4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPE4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTC5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTP5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPE5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTC6 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTP6 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPE6 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTC7 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTP7 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPE7 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTC8 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTP8 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPE8 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTC9 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTP9 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPE9 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTC10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTP10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPE10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTC11 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTP11 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPE11 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTC12 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTP12 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPE12 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblLorrora As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPAGE As DataDynamics.ActiveReports.Label
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label

    Private cDataCnt As Integer = 0
    Private cPage As Integer = 0
    Private arFCnt As Long

    ''' <summary>
    ''' Declared without bounds, arField stays Nothing until it is sized with ReDim or assigned, so
    ''' indexing it first would throw.
    ''' </summary>
    Private arField() As S_AFLD
    ''' <summary>
    ''' VB gives upper bounds, so w_DDate is 13 by 3 (indexes 0–12 and 0–2), and each Long array
    ''' below has 13 slots: index 0 plus one for each numbered group 1–12.
    ''' </summary>
    Private w_DDate(12, 2) As String
    Private w_TotalCnt(12) As Long
    Private w_TotalPln(12) As Long

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

End Class
