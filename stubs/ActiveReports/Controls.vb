' Stand-in for ActiveReports written for this project: report controls, sections and their collections.
' Positions and sizes are in inches; styles are kept as CSS text and drawn plainly.
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Namespace Global.DataDynamics.ActiveReports

    ''' <summary>
    ''' Imitates the ActiveReports controls and sections. Each Section lays its visible controls
    ''' into a Band of PageItems through the controls' Render methods. The band grows when a CanGrow
    ''' section has a control that needs more height. TextBox summary boxes are added to the
    ''' report's SummaryItems together with their page item.
    ''' </summary>
    Public Enum BorderLineStyle
        None = 0
        Solid = 1
        Dash = 2
        Dot = 3
        DashDot = 4
        DashDotDot = 5
        DoubleLine = 6
        ThickSolid = 7
        ThickDash = 8
        ThickDot = 9
    End Enum

    Public Enum SummaryType
        None = 0
        GrandTotal = 1
        SubTotal = 2
        PageTotal = 3
        PageCount = 4
    End Enum

    Public Enum SummaryFunc
        Sum = 0
        Avg = 1
        Count = 2
        Min = 3
        Max = 4
    End Enum

    Public Enum NewPage
        None = 0
        Before = 1
        After = 2
        BeforeAfter = 3
    End Enum

    Public Enum ShapeType
        Rectangle = 0
        Ellipse = 1
        RoundRect = 2
    End Enum

    Public Enum SizeModes
        Clip = 0
        Stretch = 1
        Zoom = 2
    End Enum

    Public Class Border
        Public Property TopStyle As BorderLineStyle
        Public Property LeftStyle As BorderLineStyle
        Public Property RightStyle As BorderLineStyle
        Public Property BottomStyle As BorderLineStyle
        Public Property Color As Color = Color.Black
    End Class

    Public Class PaddingEx
        Public Property Left As Integer
        Public Property Top As Integer
        Public Property Right As Integer
        Public Property Bottom As Integer
        Public Sub New()
        End Sub
        Public Sub New(ByVal left As Integer, ByVal top As Integer, ByVal right As Integer, ByVal bottom As Integer)
            Me.Left = left : Me.Top = top : Me.Right = right : Me.Bottom = bottom
        End Sub
    End Class

    ''' <summary>Base of every report control.</summary>
    Public MustInherit Class ARControl
        Implements ISupportInitialize

        Public Property Name As String = ""
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property Visible As Boolean = True
        Public Property Style As String = ""
        Public Property Border As New Border
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property Tag As Object

        Private mFont As Font
        ''' <summary>Font of the text; read from Style until set, and then it overrides Style.</summary>
        Public Property Font As Font
            Get
                If mFont IsNot Nothing Then Return mFont
                Dim it As New PageItem
                StyleInfo.Apply(Style, it)
                Return New Font(it.FontName, it.FontSize, If(it.Bold, FontStyle.Bold, FontStyle.Regular) Or If(it.Italic, FontStyle.Italic, FontStyle.Regular), GraphicsUnit.Point)
            End Get
            Set(ByVal v As Font)
                mFont = v
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>Adds what the control shows to a band (positions relative to the section).</summary>
        Friend Overridable Function Render(ByVal band As Band, ByVal report As ActiveReport) As Single
            Dim it As PageItem = NewItem()
            band.Items.Add(it)
            Return Height
        End Function

        Friend Function NewItem() As PageItem
            Dim it As New PageItem
            it.X = Left : it.Y = Top : it.W = Width : it.H = Height
            it.Border = Border
            StyleInfo.Apply(Style, it)
            If mFont IsNot Nothing Then
                it.FontName = mFont.Name : it.FontSize = mFont.SizeInPoints : it.Bold = mFont.Bold : it.Italic = mFont.Italic : it.Underline = mFont.Underline
            End If
            If Not BackColor.IsEmpty Then it.BackColor = BackColor
            If Not ForeColor.IsEmpty Then it.ForeColor = ForeColor
            Return it
        End Function
    End Class

    Public MustInherit Class FieldControl
        Inherits ARControl
        Public Property DataField As String = ""
        Friend MustOverride Sub Bind(ByVal value As Object)
    End Class

    Public Class TextBox
        Inherits FieldControl

        Private mText As String
        Private mValue As Object

        Public Property OutputFormat As String
        Public Property SummaryType As SummaryType = SummaryType.None
        Public Property SummaryFunc As SummaryFunc = SummaryFunc.Sum
        Public Property SummaryGroup As String = ""
        Public Property CanGrow As Boolean = True
        Public Property CanShrink As Boolean
        Public Property MultiLine As Boolean = True
        Public Property HyperLink As String
        Public Property Padding As New PaddingEx

        ' Running values of a summary box
        Friend SumCount As Integer
        Friend SumValue As Double
        Friend SumMin As Double = Double.MaxValue
        Friend SumMax As Double = Double.MinValue

        Public Property Text As String
            Get
                Return If(mText, "")
            End Get
            Set(ByVal v As String)
                mText = v
                mValue = v
            End Set
        End Property

        Public Property Value As Object
            Get
                Return mValue
            End Get
            Set(ByVal v As Object)
                mValue = v
                mText = FormatValue(v, OutputFormat)
            End Set
        End Property

        Friend Shared Function FormatValue(ByVal v As Object, ByVal fmt As String) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If String.IsNullOrEmpty(fmt) Then Return CStr(v)
            Try
                If TypeOf v Is Date Then Return Format(CDate(v), fmt)
                If TypeOf v Is String Then
                    If Not IsNumeric(v) Then Return CStr(v)
                    Return Format(CDbl(v), fmt)
                End If
                If IsNumeric(v) Then Return Format(CDbl(v), fmt)
            Catch
            End Try
            Return CStr(v)
        End Function

        Friend Overrides Sub Bind(ByVal v As Object)
            Value = v
        End Sub

        Friend Sub AddSummary(ByVal v As Object)
            If v Is Nothing OrElse IsDBNull(v) Then Exit Sub
            If SummaryFunc <> SummaryFunc.Count AndAlso Not IsNumeric(v) Then Exit Sub
            SumCount += 1
            If IsNumeric(v) Then
                Dim d As Double = CDbl(v)
                SumValue += d
                SumMin = Math.Min(SumMin, d)
                SumMax = Math.Max(SumMax, d)
            End If
        End Sub

        Friend Function SummaryValue() As Object
            Select Case SummaryFunc
                Case SummaryFunc.Count : Return SumCount
                Case SummaryFunc.Avg : If SumCount = 0 Then Return Nothing Else Return SumValue / SumCount
                Case SummaryFunc.Min : If SumCount = 0 Then Return Nothing Else Return SumMin
                Case SummaryFunc.Max : If SumCount = 0 Then Return Nothing Else Return SumMax
                Case Else : Return SumValue
            End Select
        End Function

        Friend Overrides Function Render(ByVal band As Band, ByVal report As ActiveReport) As Single
            ' Padding and HyperLink are not read when rendering, unlike ActiveReports, which
            ' insets the text by the padding.
            Dim it As PageItem = NewItem()
            it.Text = Text
            If Not MultiLine Then it.NoWrap = True
            If CanGrow AndAlso it.Text <> "" Then
                Dim mh As Single = PageItem.MeasureHeight(it)
                ' This only grows the box. A CanShrink box keeps its designed height, unlike
                ' ActiveReports, where CanShrink lets the box get smaller to fit shorter text.
                If mh > it.H + 0.05! Then it.H = mh
            End If
            If SummaryType <> SummaryType.None Then report.SummaryItems.Add(New KeyValuePair(Of PageItem, TextBox)(it, Me))
            band.Items.Add(it)
            Return it.H
        End Function
    End Class

    Public Class Label
        Inherits ARControl
        Public Property Text As String = ""
        Public Property HyperLink As String
        Public Property LineSpacing As Single
        Public Property MultiLine As Boolean = True
        Public Property Padding As New PaddingEx

        Friend Overrides Function Render(ByVal band As Band, ByVal report As ActiveReport) As Single
            ' LineSpacing and Padding have no effect on the drawn text here, unlike ActiveReports,
            ' which spaces the lines and insets the text by them.
            Dim it As PageItem = NewItem()
            it.Text = If(Text, "")
            If Not MultiLine Then it.NoWrap = True
            band.Items.Add(it)
            Return it.H
        End Function
    End Class

    Public Class CheckBox
        Inherits FieldControl
        Public Property Checked As Boolean
        Public Property Text As String = ""
        Public Property CheckAlignment As ContentAlignment = ContentAlignment.MiddleLeft

        Friend Overrides Sub Bind(ByVal v As Object)
            If v Is Nothing OrElse IsDBNull(v) Then
                Checked = False
            ElseIf TypeOf v Is Boolean Then
                Checked = CBool(v)
            ElseIf IsNumeric(v) Then
                Checked = CDbl(v) <> 0
            Else
                Dim s As String = CStr(v).Trim().ToLower()
                Checked = (s = "true" OrElse s = "yes" OrElse s = "on")
            End If
        End Sub

        Friend Overrides Function Render(ByVal band As Band, ByVal report As ActiveReport) As Single
            Dim it As PageItem = NewItem()
            it.Kind = ItemKind.Check
            it.Checked = Checked
            it.Text = If(Text, "")
            it.CheckAlign = CheckAlignment
            band.Items.Add(it)
            Return Height
        End Function
    End Class

    Public Class Picture
        Inherits ARControl
        Public Property Image As Image
        Public Property SizeMode As SizeModes = SizeModes.Clip
        Public Property ImageData As System.IO.Stream
            Get
                If Image Is Nothing Then Return Nothing
                Dim ms As New System.IO.MemoryStream
                Image.Save(ms, Imaging.ImageFormat.Png)
                ms.Position = 0
                Return ms
            End Get
            Set(ByVal v As System.IO.Stream)
                If v Is Nothing Then Image = Nothing Else Image = Image.FromStream(v)
            End Set
        End Property

        Friend Overrides Function Render(ByVal band As Band, ByVal report As ActiveReport) As Single
            Dim it As PageItem = NewItem()
            it.Kind = ItemKind.Picture
            ' SizeMode is not passed on, so the image is always stretched to fill the control when
            ' drawn. In ActiveReports, Clip shows the image at its own size and Zoom keeps its
            ' proportions.
            it.Image = Image
            band.Items.Add(it)
            Return Height
        End Function
    End Class

    Public Class Shape
        Inherits ARControl
        Public Shadows Property Style As ShapeType = ShapeType.Rectangle
        Public Property RoundingRadius As Single

        Friend Overrides Function Render(ByVal band As Band, ByVal report As ActiveReport) As Single
            Dim it As PageItem = NewItem()
            it.Kind = ItemKind.Shape
            ' An Ellipse gets a zero radius and is drawn as a plain rectangle, unlike
            ' ActiveReports, which draws an ellipse.
            it.Radius = If(Style = ShapeType.RoundRect, Math.Min(Width, Height) * RoundingRadius / 200.0!, 0.0!)
            band.Items.Add(it)
            Return Height
        End Function
    End Class

    ''' <summary>Holds a child report that runs inside the parent's section.</summary>
    Public Class SubReport
        Inherits ARControl
        Implements IDisposable
        Public Property Report As ActiveReport
        Public Property ReportName As String = ""
        Public Property CloseBorder As Boolean
        Public Property CanShrink As Boolean = True
        Public Property CanGrow As Boolean = True

        Friend Overrides Function Render(ByVal band As Band, ByVal report As ActiveReport) As Single
            If Me.Report Is Nothing Then Return Height
            Dim y As Single = Top
            For Each b As Band In Me.Report.RunAsChild()
                For Each it As PageItem In b.Items
                    it.X += Left
                    it.Y += y
                    band.Items.Add(it)
                Next
                y += b.Height
            Next
            ' The result never drops below the designed Height, so CanShrink has no effect here,
            ' unlike ActiveReports, where a CanShrink subreport shrinks to its content.
            Return If(CanGrow, Math.Max(Height, y - Top), Height)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If Report IsNot Nothing Then Report.Dispose()
            Report = Nothing
        End Sub
    End Class

    Public Class ControlCollection
        Inherits Collection(Of ARControl)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ARControl
            Get
                For Each c As ARControl In Me
                    If String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Return Nothing
            End Get
        End Property

        Public Sub AddRange(ByVal controls As ARControl())
            For Each c As ARControl In controls
                Add(c)
            Next
        End Sub
    End Class

    ''' <summary>Base of the report sections.</summary>
    Public MustInherit Class Section
        Implements ISupportInitialize

        Public Property Name As String = ""
        Public Property Height As Single
        Public Property Visible As Boolean = True
        Public Property CanGrow As Boolean = True
        Public Property CanShrink As Boolean
        Public Property KeepTogether As Boolean
        Public Property BackColor As Color = Color.Empty
        Public Property NewPage As NewPage = NewPage.None
        Public ReadOnly Property Controls As New ControlCollection

        Public Event Format As EventHandler
        Public Event BeforePrint As EventHandler
        Public Event AfterPrint As EventHandler

        Friend Sub RaiseFormat()
            RaiseEvent Format(Me, EventArgs.Empty)
        End Sub
        Friend Sub RaiseBeforePrint()
            RaiseEvent BeforePrint(Me, EventArgs.Empty)
        End Sub
        Friend Sub RaiseAfterPrint()
            RaiseEvent AfterPrint(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>Lays the visible controls out into a band; CanGrow controls may make it taller.</summary>
        Friend Function Render(ByVal report As ActiveReport) As Band
            Dim b As New Band
            b.Height = Height
            b.NewPageAfter = (NewPage = NewPage.After OrElse NewPage = NewPage.BeforeAfter)
            If Not BackColor.IsEmpty Then
                Dim bg As New PageItem
                bg.W = report.PrintWidth : bg.H = Height : bg.BackColor = BackColor
                b.Items.Add(bg)
            End If
            For Each c As ARControl In Controls
                If Not c.Visible Then Continue For
                Dim h As Single = c.Render(b, report)
                ' A section only grows to fit its controls. CanShrink is not read here, unlike
                ' ActiveReports, where a CanShrink section shrinks to fit its controls.
                If CanGrow AndAlso c.Top + h > b.Height Then b.Height = c.Top + h
            Next
            Return b
        End Function
    End Class

    Public Class Detail
        Inherits Section
        Public Property ColumnSpacing As Single
        Public Property ColumnCount As Integer = 1
    End Class

    Public Class PageHeader
        Inherits Section
    End Class

    Public Class PageFooter
        Inherits Section
    End Class

    Public Class GroupHeader
        Inherits Section
        Public Property DataField As String = ""
    End Class

    Public Class GroupFooter
        Inherits Section
    End Class

    Public Class ReportHeader
        Inherits Section
    End Class

    Public Class ReportFooter
        Inherits Section
    End Class

    Public Class SectionCollection
        Inherits Collection(Of Section)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As Section
            Get
                For Each s As Section In Me
                    If String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase) Then Return s
                Next
                Return Nothing
            End Get
        End Property
    End Class

End Namespace
