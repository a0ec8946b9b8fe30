' Stand-in for FarPoint Spread written for this project: cell types (display formatting, parsing, read-only) and header renderers.
Imports FarPoint.Win

Namespace Global.FarPoint.Win.Spread.CellType

    ''' <summary>
    ''' This interface declares no members here, unlike Spread, whose cell-type interface carries
    ''' the members for drawing, editing and formatting a cell. In this stub that behaviour sits in
    ''' the Friend members of BaseCellType.
    ''' </summary>
    Public Interface ICellType
    End Interface

    Public Enum DateTimeFormat
        ShortDate = 0
        LongDate = 1
        TimeOnly = 2
        ShortDateWithTime = 3
        UserDefined = 4
    End Enum

    Public MustInherit Class BaseCellType
        Implements ICellType, ICloneable

        Friend Overridable ReadOnly Property IsReadOnly As Boolean
            Get
                Return False
            End Get
        End Property
        Friend Overridable Function FormatValue(ByVal value As Object) As String
            Return GeneralText(value)
        End Function
        Friend Overridable Function ParseText(ByVal text As String) As Object
            Return text
        End Function
        Public Function Clone() As Object Implements ICloneable.Clone
            Return MemberwiseClone()
        End Function

        Friend Shared Function IsEmptyValue(ByVal v As Object) As Boolean
            Return v Is Nothing OrElse TypeOf v Is DBNull
        End Function
        Friend Shared Function GeneralText(ByVal v As Object) As String
            If IsEmptyValue(v) Then Return ""
            If TypeOf v Is Date Then Return CStr(v)
            If TypeOf v Is Boolean Then Return If(CBool(v), "True", "False")
            Return Convert.ToString(v)
        End Function
        Friend Shared Function IsNumber(ByVal v As Object) As Boolean
            If IsEmptyValue(v) OrElse TypeOf v Is Boolean OrElse TypeOf v Is Date Then Return False
            If TypeOf v Is String Then
                Dim d As Double
                Return Double.TryParse(CStr(v), Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, d)
            End If
            Return TypeOf v Is IConvertible
        End Function
        ' A string is read with the display pattern first, so day-first texts keep their meaning.
        Friend Shared Function ToDateValue(ByVal v As Object, ByRef d As Date, Optional ByVal pattern As String = Nothing) As Boolean
            If TypeOf v Is Date Then d = CDate(v) : Return True
            If Not TypeOf v Is String Then Return False
            If pattern IsNot Nothing AndAlso pattern.Length > 1 AndAlso Date.TryParseExact(CStr(v), pattern, Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.AllowWhiteSpaces, d) Then Return True
            Return Date.TryParse(CStr(v), d)
        End Function
    End Class

    Public Class EditBaseCellType
        Inherits BaseCellType
        Public Property [ReadOnly] As Boolean
        Public Property MaxLength As Integer = 255
        Friend Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                Return [ReadOnly]
            End Get
        End Property
    End Class

    Public Class GeneralCellType
        Inherits EditBaseCellType
        Public Property FormatString As String
        Public Property IsDateFormat As Boolean
        Public Property NegativeRed As Boolean
        Public Property WordWrap As Boolean
        Public Property Multiline As Boolean
        Public Sub New()
        End Sub
        Public Sub New(ByVal source As GeneralCellType)
            If source IsNot Nothing Then
                FormatString = source.FormatString : IsDateFormat = source.IsDateFormat : NegativeRed = source.NegativeRed
                WordWrap = source.WordWrap : [ReadOnly] = source.ReadOnly : MaxLength = source.MaxLength
            End If
        End Sub
        Friend Overrides Function FormatValue(ByVal value As Object) As String
            If IsEmptyValue(value) Then Return ""
            If String.IsNullOrEmpty(FormatString) Then Return GeneralText(value)
            Dim d As Date
            Dim dateFmt = IsDateFormat OrElse FormatString.Contains("yy") OrElse FormatString.Contains("dd")
            If dateFmt Then
                If ToDateValue(value, d, FormatString) Then Return d.ToString(FormatString)
                Return GeneralText(value)
            End If
            If IsNumber(value) AndAlso Not (TypeOf value Is String AndAlso CStr(value).Trim() = "") Then
                Return Microsoft.VisualBasic.Strings.Format(Convert.ToDouble(value), FormatString)
            End If
            Return GeneralText(value)
        End Function
        ' Typed text keeps its string form unless it is a number or, with a date format, a date.
        Friend Overrides Function ParseText(ByVal text As String) As Object
            If String.IsNullOrEmpty(text) Then Return text
            Dim d As Date
            If (IsDateFormat OrElse (FormatString IsNot Nothing AndAlso FormatString.Contains("yy"))) AndAlso Date.TryParse(text, d) Then Return d
            Return text
        End Function
    End Class

    Public Class NumberCellType
        Inherits EditBaseCellType
        Public Property DecimalPlaces As Integer = -1
        Public Property MaximumValue As Double = 99999999999999.0
        Public Property MinimumValue As Double = -99999999999999.0
        Public Property SpinDecimalIncrement As Single = 1
        Public Property ShowSeparator As Boolean
        Public Property Separator As String
        Public Property FixedPoint As Boolean = True
        Public Sub New()
        End Sub
        Friend Overrides Function FormatValue(ByVal value As Object) As String
            If IsEmptyValue(value) Then Return ""
            If Not IsNumber(value) Then Return GeneralText(value)
            Dim v = Convert.ToDouble(value)
            ' The Separator property is never read. ShowSeparator uses the current culture's group
            ' separator through the N format, unlike Spread, which uses the Separator string when
            ' one is set.
            If DecimalPlaces < 0 Then Return If(ShowSeparator, v.ToString("#,##0.##########"), v.ToString())
            Return v.ToString(If(ShowSeparator, "N", "F") & DecimalPlaces)
        End Function
        Friend Overrides Function ParseText(ByVal text As String) As Object
            Dim d As Double
            If Double.TryParse(text, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, d) Then
                Return Math.Max(MinimumValue, Math.Min(MaximumValue, d))
            End If
            Return Nothing
        End Function
    End Class

    Public Class TextCellType
        Inherits EditBaseCellType
        Public Property Multiline As Boolean
        Public Property WordWrap As Boolean
        Public Property ScrollBars As ScrollBars
        Public Property StringTrim As StringTrimming
        Public Property CharacterCasing As CharacterCasing
        Public Property PasswordChar As Char
        Public Sub New()
        End Sub
        Public Sub New(ByVal source As TextCellType)
            If source IsNot Nothing Then
                Multiline = source.Multiline : WordWrap = source.WordWrap : ScrollBars = source.ScrollBars
                StringTrim = source.StringTrim : [ReadOnly] = source.ReadOnly : MaxLength = source.MaxLength
            End If
        End Sub
    End Class

    Public Class DateTimeCellType
        Inherits EditBaseCellType
        Public Property DateTimeFormat As DateTimeFormat
        Public Property UserDefinedFormat As String = ""
        Public Property Calendar As Globalization.Calendar
        Public Property CalendarSurroundingDaysColor As Color
        Public Property DateDefault As Date
        Public Property TimeDefault As Date
        Public Property MaximumTime As TimeSpan = TimeSpan.FromDays(1).Subtract(TimeSpan.FromTicks(1))
        Public Property MinimumTime As TimeSpan
        Public Property MaximumDate As Date = Date.MaxValue
        Public Property MinimumDate As Date = Date.MinValue
        Public Property [Static] As Boolean
        Public Property DropDownButton As Boolean
        Public Sub New()
        End Sub
        Public Sub New(ByVal source As DateTimeCellType)
            If source IsNot Nothing Then
                DateTimeFormat = source.DateTimeFormat : UserDefinedFormat = source.UserDefinedFormat : Calendar = source.Calendar
                CalendarSurroundingDaysColor = source.CalendarSurroundingDaysColor : DateDefault = source.DateDefault
                TimeDefault = source.TimeDefault : MaximumTime = source.MaximumTime : [Static] = source.Static
                [ReadOnly] = source.ReadOnly
            End If
        End Sub
        Friend Function Pattern() As String
            Select Case DateTimeFormat
                Case DateTimeFormat.UserDefined
                    If Not String.IsNullOrEmpty(UserDefinedFormat) Then Return UserDefinedFormat
                Case DateTimeFormat.LongDate : Return "D"
                Case DateTimeFormat.TimeOnly : Return "T"
                Case DateTimeFormat.ShortDateWithTime : Return "g"
            End Select
            Return "d"
        End Function
        Friend Overrides Function FormatValue(ByVal value As Object) As String
            Dim d As Date
            If IsEmptyValue(value) Then Return ""
            If ToDateValue(value, d, Pattern()) Then Return d.ToString(Pattern())
            Return GeneralText(value)
        End Function
        ''' <summary>
        ''' Parsed dates are not held to MinimumDate and MaximumDate here, unlike Spread, which
        ''' keeps a date cell within that range.
        ''' </summary>
        Friend Overrides Function ParseText(ByVal text As String) As Object
            Dim d As Date
            If String.IsNullOrEmpty(text) Then Return Nothing
            If Date.TryParseExact(text, Pattern(), Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.None, d) OrElse Date.TryParse(text, d) Then Return d
            Return Nothing
        End Function
    End Class

    Public Class ButtonCellType
        Inherits BaseCellType
        Public Property Text As String = ""
        Public Property TextDown As String
        Public Property ButtonColor As Color = SystemColors.Control
        Public Property ButtonColor2 As Color = SystemColors.ButtonFace
        Public Property LightColor As Color = SystemColors.ControlLightLight
        Public Property DarkColor As Color = SystemColors.ControlDark
        Public Property Picture As Image
        Public Property PictureDown As Image
        Public Property ShadowSize As Integer = 1
        Public Property TextAlign As ButtonTextAlign
        Public Property UseVisualStyleBackColor As Boolean
        Public Property TwoState As Boolean
        Public Sub New()
        End Sub
        Public Sub New(ByVal source As ButtonCellType)
            If source IsNot Nothing Then
                Text = source.Text : TextDown = source.TextDown : ButtonColor = source.ButtonColor : ButtonColor2 = source.ButtonColor2
                LightColor = source.LightColor : DarkColor = source.DarkColor : Picture = source.Picture : PictureDown = source.PictureDown
                ShadowSize = source.ShadowSize : TextAlign = source.TextAlign : UseVisualStyleBackColor = source.UseVisualStyleBackColor
            End If
        End Sub
        ''' <summary>
        ''' TwoState and TextDown are never read, so a pressed two-state button shows the same text
        ''' as an unpressed one, unlike Spread, which shows TextDown while the button is down.
        ''' </summary>
        Friend Overrides Function FormatValue(ByVal value As Object) As String
            If IsEmptyValue(value) Then Return Text
            Return GeneralText(value)
        End Function
    End Class

    Public Class CheckBoxCellType
        Inherits BaseCellType
        Public Property TextAlign As ButtonTextAlign
        Public Property TextTrue As String
        Public Property TextFalse As String
        Public Property ThreeState As Boolean
        Public Sub New()
        End Sub
        ''' <summary>
        ''' TextTrue and TextFalse are ignored, and ThreeState gives no third state: an empty value
        ''' reads False and other values read True or False. Spread instead shows the TextTrue or
        ''' TextFalse caption, and an indeterminate state in three-state cells.
        ''' </summary>
        Friend Overrides Function FormatValue(ByVal value As Object) As String
            If IsEmptyValue(value) Then Return "False"
            Try
                Return If(CBool(value), "True", "False")
            Catch ex As InvalidCastException
                Return GeneralText(value)
            End Try
        End Function
        Friend Overrides Function ParseText(ByVal text As String) As Object
            Dim b As Boolean
            If Boolean.TryParse(text, b) Then Return b
            Return text = "1"
        End Function
    End Class

    ' Header renderers: the designers cast them to Control and FpButton; kept, drawn plainly.
    Public Class ColumnHeaderRenderer
        Inherits FpButton
        Implements ICellType
    End Class
    Public Class RowHeaderRenderer
        Inherits FpButton
        Implements ICellType
    End Class
    Public Class EnhancedColumnHeaderRenderer
        Inherits ColumnHeaderRenderer
    End Class
    Public Class CornerRenderer
        Inherits FpButton
        Implements ICellType
    End Class

End Namespace
