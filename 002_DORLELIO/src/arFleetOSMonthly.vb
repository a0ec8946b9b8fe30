' Defines an ActiveReports report whose page header, detail and page footer sections are held in
' WithEvents fields so their events can be handled. It also holds text boxes for rows numbered 9
' through 12, each with Deck, Engine and AVE boxes plus C-suffixed counterparts, and a total row
' with the same six columns. The constructor runs the base report setup and then
' InitializeComponent.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class arFleetOSMonthly
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    ''' <summary>
    ''' Row 9 declares only its six value boxes, while rows 10 to 12 each add a txtName box in front
    ''' of theirs.
    ''' </summary>
    Friend WithEvents txtDeck9 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtEngine9 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAVE9 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDeckC9 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtEngineC9 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAVEC9 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtName10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDeck10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtEngine10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAVE10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDeckC10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtEngineC10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAVEC10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtName11 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDeck11 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtEngine11 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAVE11 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDeckC11 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtEngineC11 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAVEC11 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtName12 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDeck12 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtEngine12 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAVE12 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDeckC12 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtEngineC12 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAVEC12 As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' In the total row, txtTotal takes the place of the name box, and the six columns that follow
    ''' carry a T suffix.
    ''' </summary>
    Friend WithEvents txtTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDeckT As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtEngineT As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAVET As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDeckCT As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtEngineCT As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAVECT As DataDynamics.ActiveReports.TextBox


    ''' <summary>
    ''' This is an instance field, so every new report object starts its page count at zero.
    ''' </summary>
    Dim cPage As Integer = 0


    ''' <summary>
    ''' InitializeComponent runs after the base constructor, so the sections and text boxes are
    ''' assigned before the report is configured or run.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Only the base disposal runs here, and it receives the same disposing flag.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
End Class
