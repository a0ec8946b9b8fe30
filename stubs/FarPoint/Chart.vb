' Stand-in for FarPoint Spread written for this project: chart model, sheet charts fed from cell ranges, and a plain line-chart image.
Imports FarPoint.Win.Spread

Namespace Global.FarPoint.Win.Chart

    Public Enum AxisLocation
        Near = 0
        Far = 1
    End Enum
    Public Enum AxisPosition
        Near = 0
        Far = 1
        Inside = 2
    End Enum
    Public Enum TextDirection
        Normal = 0
        Left = 1
        Right = 2
    End Enum

    Public Class Fill
        Public Overridable ReadOnly Property Color As Color
            Get
                Return Color.Empty
            End Get
        End Property
    End Class
    Public Class SolidFill
        Inherits Fill
        Private ReadOnly c As Color
        Public Sub New(ByVal color As Color)
            c = color
        End Sub
        Public Overrides ReadOnly Property Color As Color
            Get
                Return c
            End Get
        End Property
    End Class
    Public Class Line
    End Class
    Public Class SolidLine
        Inherits Line
        Public ReadOnly Property Color As Color
        Public ReadOnly Property Width As Single
        Public Sub New(ByVal color As Color)
            Me.New(color, 1)
        End Sub
        Public Sub New(ByVal color As Color, ByVal width As Single)
            Me.Color = color : Me.Width = width
        End Sub
    End Class
    Public Class PaddingF
        Public Property Left As Single
        Public Property Top As Single
        Public Property Right As Single
        Public Property Bottom As Single
        Public Sub New(ByVal left As Single, ByVal top As Single, ByVal right As Single, ByVal bottom As Single)
            Me.Left = left : Me.Top = top : Me.Right = right : Me.Bottom = bottom
        End Sub
    End Class
    Public Class Light
    End Class
    Public Class DirectionalLight
        Inherits Light
        Public Property AmbientColor As Color
        Public Property DiffuseColor As Color
        Public Property SpecularColor As Color
        Public Property DirectionX As Single
        Public Property DirectionY As Single
        Public Property DirectionZ As Single
    End Class
    Public Class Projection
    End Class
    Public Class OrthogonalProjection
        Inherits Projection
    End Class
    Public Class Wall
        Public Property Fill As Fill
        Public Property Visible As Boolean
    End Class

    Public Class ChartCollection(Of T)
        Inherits System.Collections.ObjectModel.Collection(Of T)
        Public Sub AddRange(ByVal items As T())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

    ' Values or category names of a series: own items, or read from a data source (a sheet range).
    Public Class ChartDataCollection
        Inherits ChartCollection(Of Object)
        Public Property DataSource As Object
        Public Property DataField As String
        Friend Function Items() As List(Of Object)
            Dim src = TryCast(DataSource, FarPoint.Win.Spread.Chart.SeriesDataField)
            If src IsNot Nothing Then Return src.ReadValues()
            Return Me.ToList()
        End Function
    End Class

    Public Class Axis
        Public Property LabelTextFont As Font
        Public Property Location As AxisLocation
        Public Property Position As AxisPosition
        Public Property Title As String
        Public Property TitleTextDirection As TextDirection
        Public Property TitleTextFill As Fill
        Public Property TitleTextFont As Font
        Public Property MajorGridVisible As Boolean
    End Class
    Public Class ValueAxis
        Inherits Axis
        Public Property AutoMajorUnit As Boolean = True
        Public Property AutoMaximum As Boolean = True
        Public Property AutoMinimum As Boolean = True
        Public Property AutoMinorUnit As Boolean = True
        Public Property MajorUnit As Double = 1
        Public Property MinorUnit As Double = 1
        Public Property Maximum As Double = 10
        Public Property Minimum As Double
    End Class
    Public Class IndexAxis
        Inherits Axis
        Public Property LabelFormatter As Object
        Public Property Reverse As Boolean
        Public Property TickBetween As Boolean = True
    End Class

    Public Class Series
        Public Property SeriesName As String
        Public Property SeriesNameDataSource As Object
        Friend Function DisplayName() As String
            Dim src = TryCast(SeriesNameDataSource, FarPoint.Win.Spread.Chart.SeriesDataField)
            If src IsNot Nothing Then
                Dim v = src.ReadValues()
                If v.Count > 0 AndAlso v(0) IsNot Nothing AndAlso Convert.ToString(v(0)) <> "" Then Return Convert.ToString(v(0))
            End If
            Return SeriesName
        End Function
    End Class
    Public Class LineSeries
        Inherits Series
        Public ReadOnly Property Values As New ChartDataCollection
        Public ReadOnly Property CategoryNames As New ChartDataCollection
        Public Property GapDepth As Single
        Public Property LineBorder As Line
    End Class

    Public Class PlotArea
        Public Property Location As PointF = New PointF(0.1F, 0.1F)
        Public Property Size As SizeF = New SizeF(0.8F, 0.8F)
    End Class
    Public Class YPlotArea
        Inherits PlotArea
        Public Property XAxis As New IndexAxis
        Public Property ZAxis As New IndexAxis
        Public ReadOnly Property YAxes As New ChartCollection(Of ValueAxis)
        Public ReadOnly Property Series As New ChartCollection(Of Series)
        Public ReadOnly Property Lights As New ChartCollection(Of Light)
        Public Property BackWall As Wall
        Public Property BottomWall As Wall
        Public Property SideWall As Wall
        Public Property Elevation As Single
        Public Property Rotation As Single
        Public Property Projection As Projection
        Public Property GlobalAmbientLight As Color
    End Class

    Public Class LegendArea
        Public Property AlignmentX As Single
        Public Property AlignmentY As Single
        Public Property Border As Line
        Public Property Fill As Fill
        Public Property Location As PointF = New PointF(0.85F, 0.1F)
        Public Property Padding As PaddingF
        Public Property TextFill As Fill
        Public Property TextFont As Font
    End Class

    Public Class ChartModel
        Public ReadOnly Property PlotAreas As New ChartCollection(Of PlotArea)
        Public ReadOnly Property LegendAreas As New ChartCollection(Of LegendArea)
        Public Property Fill As Fill
    End Class

End Namespace

Namespace Global.FarPoint.Win.Spread.DrawingSpace
    Public Class PSObject
        Public ReadOnly Property ContainedObjects As New FarPoint.Win.Chart.ChartCollection(Of Object)
        Public Property FlipHorizontal As Boolean
        Public Property FlipVertical As Boolean
        Public Property IgnoreUpdateShapeLocation As Boolean
        Public Property Name As String
    End Class
End Namespace

Namespace Global.FarPoint.Win.Spread.Chart
    Public Enum EmptyValueStyle
        Gaps = 0
        Empty = 1
        ZeroValue = 2
    End Enum
    Public Enum SegmentDataType
        DataPoints = 0
        [String] = 1
    End Enum

    Public Class ChartDataSetting
        Public ReadOnly Property EmptyValueStyle As EmptyValueStyle
        Public ReadOnly Property ShowHiddenData As Boolean
        Public Sub New(ByVal emptyValueStyle As EmptyValueStyle, ByVal showHiddenData As Boolean)
            Me.EmptyValueStyle = emptyValueStyle : Me.ShowHiddenData = showHiddenData
        End Sub
    End Class

    ' A range of a spread such as 'Sheet name'!$B$6:$B$17, read when the chart is drawn.
    Public Class SeriesDataField
        Public ReadOnly Property Spread As FpSpread
        Public ReadOnly Property Name As String
        Public ReadOnly Property Formula As String
        Public ReadOnly Property DataType As SegmentDataType
        Public ReadOnly Property DataSetting As ChartDataSetting
        Public Sub New(ByVal spread As FpSpread, ByVal name As String, ByVal formula As String, ByVal dataType As SegmentDataType, ByVal setting As ChartDataSetting)
            Me.Spread = spread : Me.Name = name : Me.Formula = formula : Me.DataType = dataType : Me.DataSetting = setting
        End Sub
        Public Sub New(ByVal spread As FpSpread, ByVal name As String, ByVal formula As String, ByVal dataType As SegmentDataType)
            Me.New(spread, name, formula, dataType, Nothing)
        End Sub

        Friend Function ReadValues() As List(Of Object)
            Dim res As New List(Of Object)
            If Spread Is Nothing OrElse String.IsNullOrEmpty(Formula) Then Return res
            Dim f = Formula, sheetName As String = Nothing
            Dim bang = f.LastIndexOf("!"c)
            If bang >= 0 Then
                sheetName = f.Substring(0, bang)
                If sheetName.StartsWith("'") AndAlso sheetName.EndsWith("'") Then sheetName = sheetName.Substring(1, sheetName.Length - 2).Replace("''", "'")
                f = f.Substring(bang + 1)
            End If
            Dim sh = If(sheetName Is Nothing, Spread.ActiveSheet, Spread.Sheets(sheetName))
            If sh Is Nothing Then Return res
            Dim parts = f.Replace("$", "").Split(":"c)
            Dim r1, c1, r2, c2 As Integer
            If Not ParseRef(parts(0), r1, c1) Then Return res
            If parts.Length < 2 OrElse Not ParseRef(parts(1), r2, c2) Then r2 = r1 : c2 = c1
            For r = r1 To r2
                For c = c1 To c2
                    Dim v = sh.GetValue(r, c)
                    If DataType = SegmentDataType.String Then
                        res.Add(sh.GetText(r, c))
                    ElseIf v Is Nothing OrElse TypeOf v Is DBNull OrElse (TypeOf v Is String AndAlso Not IsNumeric(v)) Then
                        res.Add(Nothing)
                    Else
                        res.Add(Convert.ToDouble(v))
                    End If
                Next
            Next
            Return res
        End Function
        Private Shared Function ParseRef(ByVal s As String, ByRef row As Integer, ByRef col As Integer) As Boolean
            Dim m = System.Text.RegularExpressions.Regex.Match(s.Trim().ToUpperInvariant(), "^([A-Z]+)([0-9]+)$")
            If Not m.Success Then Return False
            col = 0
            For Each ch In m.Groups(1).Value
                col = col * 26 + (AscW(ch) - 64)
            Next
            col -= 1
            row = CInt(m.Groups(2).Value) - 1
            Return True
        End Function
    End Class

    Public Class ChartShape
        Public Property Rectangle As Rectangle = New Rectangle(0, 0, 400, 250)
        Public Property Locked As Boolean
        Public Property Name As String
        Public Property ContextMenuStrip As ContextMenuStrip
        Public Property IgnoreChanged As Boolean
        Public Property IgnoreDestroyInDesignMode As Boolean
        Public Property IgnoreUpdateShapeLocation As Boolean
        ''' <summary>
        ''' This gives a blank bitmap of the shape's size, at least 1 by 1 pixel, unlike Spread,
        ''' which draws the shape's content.
        ''' </summary>
        Public Overridable Function RenderImage() As Image
            Return New Bitmap(Math.Max(1, Rectangle.Width), Math.Max(1, Rectangle.Height))
        End Function
    End Class

    Public Class SpreadChart
        Inherits ChartShape
        Private ReadOnly initialSeries As FarPoint.Win.Chart.Series
        Public Property ChartName As String
        Public Property SheetName As String
        Public Property Model As New FarPoint.Win.Chart.ChartModel
        Public Property DataSetting As ChartDataSetting
        Public Property LastSwitchStatus As Boolean
        Public Property ShouldUseLastSwitchStatus As Boolean

        Public Sub New()
        End Sub
        Public Sub New(ByVal series As FarPoint.Win.Chart.Series, ByVal name As String)
            initialSeries = series : ChartName = name
        End Sub

        ' Draws the line series of the plot areas, the value axis with its grid, category labels and the legend.
        Public Overrides Function RenderImage() As Image
            Dim w = Math.Max(50, Rectangle.Width), h = Math.Max(50, Rectangle.Height)
            Dim bmp As New Bitmap(w, h)
            Using g = Graphics.FromImage(bmp)
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                g.Clear(If(Model.Fill Is Nothing OrElse Model.Fill.Color.IsEmpty, Color.White, Model.Fill.Color))
                Dim areas = Model.PlotAreas.OfType(Of FarPoint.Win.Chart.YPlotArea)().ToList()
                If areas.Count = 0 Then
                    Dim a As New FarPoint.Win.Chart.YPlotArea
                    If initialSeries IsNot Nothing Then a.Series.Add(initialSeries)
                    areas.Add(a)
                End If
                Dim palette = {Color.RoyalBlue, Color.OrangeRed, Color.ForestGreen, Color.Goldenrod, Color.MediumPurple, Color.Teal, Color.Brown, Color.DeepPink}
                Dim pi = 0
                Dim legend As New List(Of KeyValuePair(Of String, Color))
                For Each area In areas
                    Dim pr As New RectangleF(area.Location.X * w, area.Location.Y * h, area.Size.Width * w, area.Size.Height * h)
                    If area.BackWall IsNot Nothing AndAlso area.BackWall.Fill IsNot Nothing AndAlso Not area.BackWall.Fill.Color.IsEmpty Then
                        Using b As New SolidBrush(area.BackWall.Fill.Color)
                            g.FillRectangle(b, pr)
                        End Using
                    End If
                    ' Only LineSeries are drawn, and other series types in a plot area are
                    ' skipped, unlike Spread, which draws every series type. Elevation, rotation,
                    ' projection, lights and every wall but the back wall are stored but not used.
                    Dim lines = area.Series.OfType(Of FarPoint.Win.Chart.LineSeries)().ToList()
                    Dim data = lines.Select(Function(s) s.Values.Items()).ToList()
                    Dim cats As List(Of Object) = If(lines.Count > 0, lines(0).CategoryNames.Items(), New List(Of Object))
                    Dim n = Math.Max(cats.Count, If(data.Count = 0, 0, data.Max(Function(d) d.Count)))
                    Dim ax = If(area.YAxes.Count > 0, area.YAxes(0), New FarPoint.Win.Chart.ValueAxis)
                    ' An automatic minimum is fixed at 0 here, so negative values fall below the
                    ' plot area, unlike Spread, whose automatic scale is taken from the data. With
                    ' automatic maximum and unit, values 3 and 7.5 give a top of 7.5 and a step of
                    ' (7.5 - 0) / 5 = 1.5.
                    Dim maxV = ax.Maximum, minV = If(ax.AutoMinimum, 0.0, ax.Minimum)
                    If ax.AutoMaximum Then
                        maxV = 0
                        For Each d In data
                            For Each v In d
                                If v IsNot Nothing Then maxV = Math.Max(maxV, CDbl(v))
                            Next
                        Next
                        If maxV <= minV Then maxV = minV + 1
                    End If
                    Dim unit = If(ax.AutoMajorUnit OrElse ax.MajorUnit <= 0, (maxV - minV) / 5, ax.MajorUnit)
                    Dim font = If(ax.LabelTextFont, SystemFonts.DefaultFont)
                    Dim v0 = minV
                    Do While v0 <= maxV + unit / 1000
                        Dim y = pr.Bottom - CSng((v0 - minV) / (maxV - minV)) * pr.Height
                        ' Grid lines are drawn at each major step whatever MajorGridVisible holds,
                        ' unlike Spread, which draws them only when it is set.
                        g.DrawLine(Pens.LightGray, pr.Left, y, pr.Right, y)
                        g.DrawString(v0.ToString("0.##"), font, Brushes.Black, pr.Left - g.MeasureString(v0.ToString("0.##"), font).Width - 2, y - font.Height / 2.0F)
                        v0 += unit
                    Loop
                    If Not String.IsNullOrEmpty(ax.Title) Then g.DrawString(ax.Title, If(ax.TitleTextFont, font), Brushes.Black, 2, pr.Top - font.Height - 2)
                    g.DrawRectangle(Pens.Gray, pr.X, pr.Y, pr.Width, pr.Height)
                    Dim rev = area.XAxis IsNot Nothing AndAlso area.XAxis.Reverse
                    Dim xAt = Function(i As Integer) As Single
                                  Dim k = If(rev, n - 1 - i, i)
                                  ' Points sit in the middle of equal slots whatever TickBetween
                                  ' holds. For example, 4 categories over a 400-pixel plot
                                  ' starting at 0 fall at 50, 150, 250 and 350. Spread puts them
                                  ' on the tick marks when TickBetween is false.
                                  Return pr.Left + If(n <= 1, pr.Width / 2, (k + 0.5F) * pr.Width / n)
                              End Function
                    Dim xFont = If(area.XAxis IsNot Nothing AndAlso area.XAxis.LabelTextFont IsNot Nothing, area.XAxis.LabelTextFont, font)
                    For i = 0 To cats.Count - 1
                        Dim s = Convert.ToString(cats(i))
                        Dim sz = g.MeasureString(s, xFont)
                        g.DrawString(s, xFont, Brushes.Black, xAt(i) - sz.Width / 2, pr.Bottom + 2)
                    Next
                    For si = 0 To lines.Count - 1
                        Dim col = palette(pi Mod palette.Length) : pi += 1
                        legend.Add(New KeyValuePair(Of String, Color)(lines(si).DisplayName(), col))
                        Using p As New Pen(col, 2)
                            Dim prev As PointF? = Nothing
                            For i = 0 To data(si).Count - 1
                                ' An empty or non-numeric value breaks the line whatever
                                ' EmptyValueStyle says, unlike Spread, which can instead join
                                ' across it or plot it as zero. ShowHiddenData is not read either,
                                ' so values in hidden rows are drawn.
                                If data(si)(i) Is Nothing Then prev = Nothing : Continue For
                                Dim pt As New PointF(xAt(i), pr.Bottom - CSng((CDbl(data(si)(i)) - minV) / (maxV - minV)) * pr.Height)
                                If prev.HasValue Then g.DrawLine(p, prev.Value, pt)
                                g.FillEllipse(New SolidBrush(col), pt.X - 2.5F, pt.Y - 2.5F, 5, 5)
                                prev = pt
                            Next
                        End Using
                    Next
                Next
                ' Only the first legend area is used, and its border, fill and padding are not
                ' drawn, unlike Spread, which draws the legend box with those settings.
                Dim la = If(Model.LegendAreas.Count > 0, Model.LegendAreas(0), New FarPoint.Win.Chart.LegendArea)
                Dim lf = If(la.TextFont, SystemFonts.DefaultFont)
                Dim lx = la.Location.X * w, ly = la.Location.Y * h
                For Each item In legend
                    Using b As New SolidBrush(item.Value)
                        g.FillRectangle(b, lx, ly + 3, 12, 6)
                    End Using
                    g.DrawString(item.Key, lf, Brushes.Black, lx + 16, ly - 2)
                    ly += lf.Height + 2
                Next
            End Using
            Return bmp
        End Function
    End Class

    ' The sheet's charts: the SpreadChart objects placed in its drawing container.
    Public Class SpreadChartCollection
        Private ReadOnly sheet As SheetView
        Friend Sub New(ByVal sheet As SheetView)
            Me.sheet = sheet
        End Sub
        Private Function List() As List(Of SpreadChart)
            Return CType(sheet.DrawingContainer, DrawingSpace.PSObject).ContainedObjects.OfType(Of SpreadChart)().ToList()
        End Function
        Default Public ReadOnly Property Item(ByVal index As Integer) As SpreadChart
            Get
                Return List()(index)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return List().Count
            End Get
        End Property
        Public Sub Add(ByVal chart As SpreadChart)
            CType(sheet.DrawingContainer, DrawingSpace.PSObject).ContainedObjects.Add(chart)
        End Sub
    End Class
End Namespace
