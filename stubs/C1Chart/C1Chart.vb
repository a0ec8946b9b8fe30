' Stand-in for the C1.Win.C1Chart chart control (outside vendor library, not served by any registry):
' only the members the program calls; draws each data series as a line with a legend.
Namespace Global.C1.Win.C1Chart

    Public Class C1Chart
        Inherits Control

        Private ReadOnly m_groups As ChartGroups
        Private ReadOnly m_legend As Legend

        Public Sub New()
            m_groups = New ChartGroups(Me)
            ' The legend starts out visible in this stub, unlike C1Chart, where Legend.Visible is
            ' False until the program sets it.
            m_legend = New Legend(Me)
            Me.DoubleBuffered = True
            Me.BackColor = Color.White
        End Sub

        Public ReadOnly Property ChartGroups As ChartGroups
            Get
                Return m_groups
            End Get
        End Property

        Public ReadOnly Property Legend As Legend
            Get
                Return m_legend
            End Get
        End Property

        ' The chart as a picture (a report prints it).
        Public Function GetImage() As Image
            Dim bmp As New Bitmap(Math.Max(1, Width), Math.Max(1, Height))
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(BackColor)
                OnPaint(New PaintEventArgs(g, New Rectangle(0, 0, bmp.Width, bmp.Height)))
            End Using
            Return bmp
        End Function

        Private Shared ReadOnly SeriesColors As Color() = {Color.Blue, Color.Red, Color.Green, Color.Orange, Color.Purple, Color.Brown}

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim series As List(Of ChartDataSeries) = m_groups.Group0.ChartData.SeriesList.Items
            Dim fnt As Font = If(m_legend.Style.Font, Me.Font)

            ' Legend on the right: one line per series carrying a label.
            Dim legendW As Integer = 0
            If m_legend.Visible Then
                For Each s As ChartDataSeries In series
                    If s.Label <> "" Then legendW = Math.Max(legendW, CInt(g.MeasureString(s.Label, fnt).Width) + 30)
                Next
            End If
            Dim plot As New Rectangle(40, 10, Math.Max(1, Me.ClientSize.Width - 50 - legendW), Math.Max(1, Me.ClientSize.Height - 35))

            ' Value range over every point of every series.
            Dim xMin, xMax, yMin, yMax As Double
            Dim first As Boolean = True
            For Each s As ChartDataSeries In series
                For i As Integer = 0 To Math.Min(s.X.Count, s.Y.Count) - 1
                    Dim x As Double = s.X.ValueAt(i), y As Double = s.Y.ValueAt(i)
                    If first Then
                        xMin = x : xMax = x : yMin = Math.Min(0, y) : yMax = y : first = False
                    Else
                        xMin = Math.Min(xMin, x) : xMax = Math.Max(xMax, x)
                        yMin = Math.Min(yMin, y) : yMax = Math.Max(yMax, y)
                    End If
                Next
            Next
            If first Then xMin = 0 : xMax = 1 : yMin = 0 : yMax = 1
            If xMax = xMin Then xMax = xMin + 1
            If yMax = yMin Then yMax = yMin + 1

            g.DrawRectangle(Pens.Black, plot)
            ' Only the minimum and maximum of each axis are written as text, with no tick marks,
            ' gridlines or annotations in between, unlike C1Chart, which annotates its axes along
            ' their length.
            g.DrawString(yMax.ToString("0.##"), Me.Font, Brushes.Black, 2, plot.Top)
            g.DrawString(yMin.ToString("0.##"), Me.Font, Brushes.Black, 2, plot.Bottom - 12)
            g.DrawString(xMin.ToString("0.##"), Me.Font, Brushes.Black, plot.Left, plot.Bottom + 2)
            g.DrawString(xMax.ToString("0.##"), Me.Font, Brushes.Black, plot.Right - 20, plot.Bottom + 2)

            For k As Integer = 0 To series.Count - 1
                Dim s As ChartDataSeries = series(k)
                Dim n As Integer = Math.Min(s.X.Count, s.Y.Count)
                If n = 0 Then Continue For
                Dim pts(n - 1) As PointF
                For i As Integer = 0 To n - 1
                    pts(i) = New PointF(CSng(plot.Left + (s.X.ValueAt(i) - xMin) / (xMax - xMin) * plot.Width),
                                        CSng(plot.Bottom - (s.Y.ValueAt(i) - yMin) / (yMax - yMin) * plot.Height))
                Next
                Using p As New Pen(SeriesColors(k Mod SeriesColors.Length), 2)
                    If n > 1 Then g.DrawLines(p, pts)
                    For Each pt As PointF In pts
                        g.FillRectangle(p.Brush, pt.X - 2, pt.Y - 2, 4, 4)
                    Next
                    If legendW > 0 AndAlso s.Label <> "" Then
                        Dim ly As Integer = plot.Top + 5 + k * (fnt.Height + 4)
                        g.DrawLine(p, plot.Right + 8, ly + fnt.Height \ 2, plot.Right + 24, ly + fnt.Height \ 2)
                        g.DrawString(s.Label, fnt, Brushes.Black, plot.Right + 26, ly)
                    End If
                End Using
            Next
        End Sub
    End Class

    Public Class ChartGroups
        Private ReadOnly m_list As New List(Of ChartGroup)

        Friend Sub New(ByVal owner As C1Chart)
            m_list.Add(New ChartGroup(owner))
            m_list.Add(New ChartGroup(owner))
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As ChartGroup
            Get
                Return m_list(index)
            End Get
        End Property

        Public ReadOnly Property Group0 As ChartGroup
            Get
                Return m_list(0)
            End Get
        End Property

        Public ReadOnly Property Group1 As ChartGroup
            Get
                Return m_list(1)
            End Get
        End Property
    End Class

    Public Class ChartGroup
        Private ReadOnly m_data As ChartData

        Friend Sub New(ByVal owner As C1Chart)
            m_data = New ChartData(owner)
        End Sub

        Public ReadOnly Property ChartData As ChartData
            Get
                Return m_data
            End Get
        End Property
    End Class

    Public Class ChartData
        Private ReadOnly m_series As ChartDataSeriesCollection

        Friend Sub New(ByVal owner As C1Chart)
            m_series = New ChartDataSeriesCollection(owner)
        End Sub

        Public ReadOnly Property SeriesList As ChartDataSeriesCollection
            Get
                Return m_series
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ChartDataSeries
            Get
                Return m_series(index)
            End Get
        End Property
    End Class

    Public Class ChartDataSeriesCollection
        Private ReadOnly m_owner As C1Chart
        Friend ReadOnly Items As New List(Of ChartDataSeries)

        Friend Sub New(ByVal owner As C1Chart)
            m_owner = owner
        End Sub

        ' A series is made on first use of its index (the program's forms expect their series to exist).
        Default Public ReadOnly Property Item(ByVal index As Integer) As ChartDataSeries
            Get
                ' Reading an index past the end adds empty series up to that index here, unlike
                ' C1Chart, where series are added with AddNewSeries and an index past the end
                ' throws.
                While Items.Count <= index
                    Items.Add(New ChartDataSeries(m_owner))
                End While
                Return Items(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property
    End Class

    Public Class ChartDataSeries
        Private ReadOnly m_owner As C1Chart
        Private m_label As String = ""

        Friend Sub New(ByVal owner As C1Chart)
            m_owner = owner
            X = New ChartDataArray(owner)
            Y = New ChartDataArray(owner)
        End Sub

        Public ReadOnly Property X As ChartDataArray
        Public ReadOnly Property Y As ChartDataArray

        Public Property Label As String
            Get
                Return m_label
            End Get
            Set(ByVal value As String)
                m_label = value
                m_owner.Invalidate()
            End Set
        End Property
    End Class

    Public Class ChartDataArray
        Private ReadOnly m_owner As C1Chart
        Private ReadOnly m_values As New List(Of Object)

        Friend Sub New(ByVal owner As C1Chart)
            m_owner = owner
        End Sub

        Public Function Add(ByVal value As Object) As Integer
            m_values.Add(value)
            m_owner.Invalidate()
            Return m_values.Count - 1
        End Function

        Public Sub Clear()
            m_values.Clear()
            m_owner.Invalidate()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return m_values.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Object
            Get
                Return m_values(index)
            End Get
        End Property

        Friend Function ValueAt(ByVal index As Integer) As Double
            Dim v As Object = m_values(index)
            If TypeOf v Is Date Then Return CDate(v).ToOADate()
            Return CDbl(v)
        End Function
    End Class

    Public Class Legend
        Private ReadOnly m_owner As C1Chart
        Private m_visible As Boolean = True

        Friend Sub New(ByVal owner As C1Chart)
            m_owner = owner
            Style = New Style(owner)
        End Sub

        Public ReadOnly Property Style As Style

        Public Property Visible As Boolean
            Get
                Return m_visible
            End Get
            Set(ByVal value As Boolean)
                m_visible = value
                m_owner.Invalidate()
            End Set
        End Property
    End Class

    Public Class Style
        Private ReadOnly m_owner As C1Chart
        Private m_font As Font

        Friend Sub New(ByVal owner As C1Chart)
            m_owner = owner
        End Sub

        Public Property Text As String = ""

        Public Property Font As Font
            Get
                Return m_font
            End Get
            Set(ByVal value As Font)
                m_font = value
                m_owner.Invalidate()
            End Set
        End Property
    End Class

End Namespace
