' The designer-maintained part of a partial ActiveReports report class. It derives from
' ActiveReport and declares the report's label controls, plus a count and an array of S_AFLD, so
' the class's other partial declarations can read and set them. The DesignerGenerated attribute
' marks these declarations as belonging to the designer, which may overwrite hand edits when it
' regenerates them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class arShortTermPlan
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Every label is Friend WithEvents. Code in the same assembly can reach it, and Handles
    ''' clauses can bind to its events. Assigning a new control to the field moves those handlers
    ''' from the old control to the new one.
    ''' </summary>
    Friend WithEvents lblLorrora As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD13 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD14 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD15 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD16 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD17 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD18 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD19 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD20 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD21 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD22 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD23 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD24 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD25 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD26 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD27 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD28 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD29 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD30 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD31 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' These labels are declared from 45 down to 32, so the D series covers 13 to 45. Field order
    ''' has no meaning to the language.
    ''' </summary>
    Friend WithEvents lblD45 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD44 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD43 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD42 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD41 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD40 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD39 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD38 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD37 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD36 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD35 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD34 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD33 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblD32 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblOUTSR2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblOUTST2 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblOUTSR1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblOUTST1 As DataDynamics.ActiveReports.Label

    ''' <summary>
    ''' As a Long field it starts at 0 until code assigns it.
    ''' </summary>
    Private arFCnt As Long
    ''' <summary>
    ''' Dim at class level makes this Private. The array has no bounds until a ReDim or an
    ''' assignment, so it starts as Nothing, and indexing it before then throws
    ''' NullReferenceException.
    ''' </summary>
    Dim arField() As S_AFLD
End Class
