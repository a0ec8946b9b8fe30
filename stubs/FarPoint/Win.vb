' Stand-in for FarPoint Spread written for this project: FarPoint.Win look-and-feel types (borders, button base).
Namespace Global.FarPoint.Win

    Public Enum VisualStyles
        Auto = 0
        [On] = 1
        [Off] = 2
    End Enum

    Public Enum ButtonTextAlign
        TextBottomPictureTop = 0
        TextTopPictureBottom = 1
        TextLeftPictureRight = 2
        TextRightPictureLeft = 3
        Left = 4
    End Enum

    ' Flag-like values: the designers combine them with Or and CType(n, ...).
    <Flags()> Public Enum ComplexBorderSideStyle
        None = 0
        Empty = 1
        ThinLine = 2
        SolidLine = 4
        Thin = 8
        Medium = 16
        MediumResize = 32
        ThickLine = 64
        DoubleThinLine = 128
        [Double] = 256
        DarkLine = 512
        BorderNone = 1024
    End Enum

    Public Class ComplexBorderSide
        Public Property Style As ComplexBorderSideStyle
        Public Property Color As Color = Color.Black
        Public Sub New(ByVal style As ComplexBorderSideStyle)
            Me.Style = style
        End Sub
        Public Sub New(ByVal style As ComplexBorderSideStyle, ByVal color As Color)
            Me.Style = style : Me.Color = color
        End Sub
        Public Function Visible() As Boolean
            Return Style <> ComplexBorderSideStyle.None AndAlso Style <> ComplexBorderSideStyle.Empty AndAlso Style <> ComplexBorderSideStyle.BorderNone
        End Function
        Public Function Width() As Integer
            If (Style And (ComplexBorderSideStyle.Medium Or ComplexBorderSideStyle.MediumResize Or ComplexBorderSideStyle.ThickLine Or ComplexBorderSideStyle.Double Or ComplexBorderSideStyle.DoubleThinLine)) <> 0 Then Return 2
            Return 1
        End Function
    End Class

    Public Class ComplexBorder
        Public Property Left As ComplexBorderSide
        Public Property Top As ComplexBorderSide
        Public Property Right As ComplexBorderSide
        Public Property Bottom As ComplexBorderSide
        Public Sub New(ByVal side As ComplexBorderSide)
            Left = side : Top = side : Right = side : Bottom = side
        End Sub
        Public Sub New(ByVal left As ComplexBorderSide, ByVal top As ComplexBorderSide, ByVal right As ComplexBorderSide, ByVal bottom As ComplexBorderSide)
            Me.Left = left : Me.Top = top : Me.Right = right : Me.Bottom = bottom
        End Sub
        Friend Sub Draw(ByVal g As Graphics, ByVal r As Rectangle)
            DrawSide(g, Left, r.Left, r.Top, r.Left, r.Bottom - 1)
            DrawSide(g, Top, r.Left, r.Top, r.Right - 1, r.Top)
            DrawSide(g, Right, r.Right - 1, r.Top, r.Right - 1, r.Bottom - 1)
            DrawSide(g, Bottom, r.Left, r.Bottom - 1, r.Right - 1, r.Bottom - 1)
        End Sub
        Private Shared Sub DrawSide(ByVal g As Graphics, ByVal s As ComplexBorderSide, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer)
            If s Is Nothing OrElse Not s.Visible() Then Return
            Using p As New Pen(s.Color, s.Width())
                g.DrawLine(p, x1, y1, x2, y2)
            End Using
        End Sub
    End Class

    ' Button-like renderer base; the designers cast header renderers to Control and FpButton.
    Public Class FpButton
        Inherits Control
        Public Property TextRotationAngle As Double
    End Class

End Namespace
