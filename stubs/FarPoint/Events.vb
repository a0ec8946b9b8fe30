' Stand-in for FarPoint Spread written for this project: event arguments, delegates and small helper types of FpSpread.
Imports FarPoint.Win.Spread.Model

Namespace Global.FarPoint.Win.Spread

    Public Delegate Sub CellClickEventHandler(ByVal sender As Object, ByVal e As CellClickEventArgs)
    Public Delegate Sub LeaveCellEventHandler(ByVal sender As Object, ByVal e As LeaveCellEventArgs)
    Public Delegate Sub EnterCellEventHandler(ByVal sender As Object, ByVal e As EnterCellEventArgs)
    Public Delegate Sub ChangeEventHandler(ByVal sender As Object, ByVal e As ChangeEventArgs)
    Public Delegate Sub EditorNotifyEventHandler(ByVal sender As Object, ByVal e As EditorNotifyEventArgs)
    Public Delegate Sub AutoSortingColumnEventHandler(ByVal sender As Object, ByVal e As AutoSortingColumnEventArgs)
    Public Delegate Sub AutoSortedColumnEventHandler(ByVal sender As Object, ByVal e As AutoSortedColumnEventArgs)
    Public Delegate Sub TextTipFetchEventHandler(ByVal sender As Object, ByVal e As TextTipFetchEventArgs)

    Public Class CellClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property X As Integer
        Public ReadOnly Property Y As Integer
        Public ReadOnly Property Button As MouseButtons
        Public ReadOnly Property ColumnHeader As Boolean
        Public ReadOnly Property RowHeader As Boolean
        Public Property Cancel As Boolean
        Public Sub New(ByVal view As SpreadView, ByVal row As Integer, ByVal column As Integer, ByVal x As Integer, ByVal y As Integer, ByVal button As MouseButtons, ByVal columnHeader As Boolean, ByVal rowHeader As Boolean)
            Me.View = view : Me.Row = row : Me.Column = column : Me.X = x : Me.Y = y
            Me.Button = button : Me.ColumnHeader = columnHeader : Me.RowHeader = rowHeader
        End Sub
    End Class

    Public Class LeaveCellEventArgs
        Inherits EventArgs
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property NewRow As Integer
        Public ReadOnly Property NewColumn As Integer
        Public Property Cancel As Boolean
        Public Sub New(ByVal view As SpreadView, ByVal row As Integer, ByVal column As Integer, ByVal newRow As Integer, ByVal newColumn As Integer)
            Me.View = view : Me.Row = row : Me.Column = column : Me.NewRow = newRow : Me.NewColumn = newColumn
        End Sub
    End Class

    Public Class EnterCellEventArgs
        Inherits EventArgs
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public Sub New(ByVal view As SpreadView, ByVal row As Integer, ByVal column As Integer)
            Me.View = view : Me.Row = row : Me.Column = column
        End Sub
    End Class

    Public Class ChangeEventArgs
        Inherits EventArgs
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public Sub New(ByVal view As SpreadView, ByVal row As Integer, ByVal column As Integer)
            Me.View = view : Me.Row = row : Me.Column = column
        End Sub
    End Class

    Public Class EditorNotifyEventArgs
        Inherits EventArgs
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property EditingControl As Control
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public Sub New(ByVal view As SpreadView, ByVal editingControl As Control, ByVal row As Integer, ByVal column As Integer)
            Me.View = view : Me.EditingControl = editingControl : Me.Row = row : Me.Column = column
        End Sub
    End Class

    Public Class AutoSortingColumnEventArgs
        Inherits System.ComponentModel.CancelEventArgs
        Public ReadOnly Property Sheet As SheetView
        Public ReadOnly Property Column As Integer
        Public Property Ascending As Boolean
        Public Property ShowSortIndicator As Boolean = True
        Public Sub New(ByVal sheet As SheetView, ByVal column As Integer, ByVal ascending As Boolean)
            Me.Sheet = sheet : Me.Column = column : Me.Ascending = ascending
        End Sub
    End Class

    Public Class AutoSortedColumnEventArgs
        Inherits EventArgs
        Public ReadOnly Property Sheet As SheetView
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property Ascending As Boolean
        Public ReadOnly Property ShowSortIndicator As Boolean
        Public Sub New(ByVal sheet As SheetView, ByVal column As Integer, ByVal ascending As Boolean, ByVal showSortIndicator As Boolean)
            Me.Sheet = sheet : Me.Column = column : Me.Ascending = ascending : Me.ShowSortIndicator = showSortIndicator
        End Sub
    End Class

    Public Class TextTipFetchEventArgs
        Inherits EventArgs
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property ColumnHeader As Boolean
        Public ReadOnly Property RowHeader As Boolean
        Public Property ShowTip As Boolean
        Public Property TipText As String
        Public Property TipWidth As Integer
        Public Sub New(ByVal view As SpreadView, ByVal row As Integer, ByVal column As Integer, ByVal columnHeader As Boolean, ByVal rowHeader As Boolean, ByVal tipText As String, ByVal showTip As Boolean)
            Me.View = view : Me.Row = row : Me.Column = column : Me.ColumnHeader = columnHeader : Me.RowHeader = rowHeader
            Me.TipText = tipText : Me.ShowTip = showTip
        End Sub
    End Class

    Public Class TipAppearance
        Public Property BackColor As Color = SystemColors.Info
        Public Property ForeColor As Color = SystemColors.InfoText
        Public Property Font As Font
    End Class

    ' The view of a spread that event handlers get (e.View).
    Public Class SpreadView
        Private ReadOnly spread As FpSpread
        Public Property TextTipAppearance As New TipAppearance
        Friend Sub New(ByVal owner As FpSpread)
            spread = owner
        End Sub
        Public ReadOnly Property Sheets As SheetViewCollection
            Get
                Return spread.Sheets
            End Get
        End Property
        Public ReadOnly Property Owner As FpSpread
            Get
                Return spread
            End Get
        End Property
        Public ReadOnly Property ActiveSheet As SheetView
            Get
                Return spread.ActiveSheet
            End Get
        End Property
    End Class

    Public Class SheetViewCollection
        Inherits System.Collections.ObjectModel.Collection(Of SheetView)
        Private ReadOnly owner As FpSpread
        Friend Sub New(ByVal owner As FpSpread)
            Me.owner = owner
        End Sub
        Public Sub AddRange(ByVal sheets As SheetView())
            For Each s In sheets
                Add(s)
            Next
        End Sub
        Public Overloads Function Add(ByVal name As String) As SheetView
            Dim s As New SheetView(name)
            Add(s)
            Return s
        End Function
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As SheetView)
            MyBase.InsertItem(index, item)
            item.Owner = owner
            owner.SheetChanged(item)
        End Sub
        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As SheetView)
            MyBase.SetItem(index, item)
            item.Owner = owner
        End Sub
        Default Public Overloads ReadOnly Property Item(ByVal name As String) As SheetView
            Get
                For Each s In Me
                    If s.SheetName = name Then Return s
                Next
                Return Nothing
            End Get
        End Property
    End Class

    Public Class Keystroke
        Public ReadOnly Property KeyCode As Keys
        Public ReadOnly Property Modifiers As Keys
        Public Sub New(ByVal keyCode As Keys, ByVal modifiers As Keys)
            Me.KeyCode = keyCode : Me.Modifiers = modifiers
        End Sub
        Public Overrides Function Equals(ByVal obj As Object) As Boolean
            Dim k = TryCast(obj, Keystroke)
            Return k IsNot Nothing AndAlso k.KeyCode = KeyCode AndAlso k.Modifiers = Modifiers
        End Function
        Public Overrides Function GetHashCode() As Integer
            Return KeyCode Or Modifiers
        End Function
    End Class

    ' Key to action map; an entry with SpreadActions.None switches that key's default action off.
    Public Class InputMap
        Private ReadOnly map As New Dictionary(Of Keystroke, Object)
        Public Sub Put(ByVal key As Keystroke, ByVal action As Object)
            map(key) = action
        End Sub
        Public Sub Remove(ByVal key As Keystroke)
            map.Remove(key)
        End Sub
        Public Function [Get](ByVal key As Keystroke) As Object
            Dim a As Object = Nothing
            If map.TryGetValue(key, a) Then Return a
            Return Nothing
        End Function
        Friend Function IsDisabled(ByVal keyData As Keys) As Boolean
            Dim a As Object = Nothing
            If map.TryGetValue(New Keystroke(keyData And Keys.KeyCode, keyData And Keys.Modifiers), a) Then
                Return TypeOf a Is SpreadActions AndAlso CType(a, SpreadActions) = SpreadActions.None
            End If
            Return False
        End Function
    End Class

    ' Designer-only look and feel, kept as set.
    Public Class TitleInfo
        Public Property BackColor As Color = SystemColors.Control
        Public Property ForeColor As Color = SystemColors.ControlText
        Public Property Text As String = ""
        Public Property Visible As Boolean
        Public Property Font As Font
        Public Property Height As Integer = 20
    End Class

    Public Class FpScrollBarButtonCollection
        ''' <summary>
        ''' The button list is kept as the raw string it is given and never parsed, whereas the
        ''' library's collection turns that string into individual scroll-bar buttons.
        ''' </summary>
        Public ReadOnly Property Buttons As String
        Public Sub New(ByVal buttons As String)
            Me.Buttons = buttons
        End Sub
    End Class

    Public Class ScrollBarSettings
        Public Property Buttons As FpScrollBarButtonCollection
        Public Property Name As String
        Public Property Renderer As Object
        Public Property TabIndex As Integer
    End Class

    ''' <summary>
    ''' This class and the next two renderer classes are empty placeholders with no drawing code,
    ''' unlike the library's renderers, which paint scroll bars, the focus indicator and the
    ''' selection.
    ''' </summary>
    Public Class DefaultScrollBarRenderer
    End Class
    Public Class DefaultFocusIndicatorRenderer
    End Class
    Public Class DefaultSelectionRenderer
    End Class

    Public Class DefaultSpreadSkins
        Public Shared ReadOnly Property Classic As SpreadSkin
            Get
                ' Each read builds a new skin that carries only its name, with every style and
                ' renderer left Nothing, whereas the library's Classic skin comes with its header,
                ' corner and cell styles filled in.
                Return New SpreadSkin With {.Name = "Classic"}
            End Get
        End Property
    End Class

    Public Class SpreadSkin
        Public Property Name As String
        Public Property DefaultStyle As StyleInfo
        Public Property ColumnHeaderDefaultStyle As StyleInfo
        Public Property RowHeaderDefaultStyle As StyleInfo
        Public Property CornerDefaultStyle As StyleInfo
        Public Property ColumnFooterDefaultStyle As StyleInfo
        Public Property FocusRenderer As Object
        Public Property ScrollBarRenderer As Object
        Public Property SelectionRenderer As Object
    End Class

    ' Sheet skin: the designers pass 27 values; the back colour and grid-line colour are used.
    Public Class SheetSkin
        Public ReadOnly Property Name As String
        Public ReadOnly Property BackColor As Color
        Public ReadOnly Property GridLineColor As Color
        Public ReadOnly Property Values As Object()
        Public Sub New(ByVal name As String, ByVal backColor As Color, ByVal cellBackColor As Color, ByVal cellForeColor As Color, ByVal gridLineColor As Color, ByVal gridLines As GridLines,
                       ByVal headerBackColor As Color, ByVal headerForeColor As Color, ByVal lockBackColor As Color, ByVal lockForeColor As Color,
                       ByVal selectionBackColor As Color, ByVal selectionForeColor As Color, ByVal gradientColor1 As Color, ByVal gradientColor2 As Color,
                       ByVal b1 As Boolean, ByVal b2 As Boolean, ByVal b3 As Boolean, ByVal b4 As Boolean, ByVal b5 As Boolean, ByVal b6 As Boolean, ByVal b7 As Boolean, ByVal b8 As Boolean,
                       ByVal s1 As String, ByVal s2 As String, ByVal s3 As String, ByVal s4 As String, ByVal s5 As String)
            Me.Name = name : Me.BackColor = backColor : Me.GridLineColor = gridLineColor
            ' Apart from name, back colour and grid-line colour, the arguments are only parked,
            ' uninterpreted, in Values in argument order; the library's SheetSkin exposes them as
            ' named properties such as the cell, header and selection colours.
            Values = New Object() {cellBackColor, cellForeColor, gridLines, headerBackColor, headerForeColor, lockBackColor, lockForeColor, selectionBackColor, selectionForeColor, gradientColor1, gradientColor2, b1, b2, b3, b4, b5, b6, b7, b8, s1, s2, s3, s4, s5}
        End Sub
    End Class

End Namespace
