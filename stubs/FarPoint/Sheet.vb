' Stand-in for FarPoint Spread written for this project: the sheet data (cells, rows, columns, headers, styles).
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Namespace Global.FarPoint.Win.Spread

    ' Per-cell storage; unset style values stay Nothing/Empty so the column or named style applies.
    Friend Class CellData
        Public Value As Object
        Public Note As String
        Public Tag As Object
        Public CellType As ICellType
        Public BackColor As Color = Color.Empty
        Public ForeColor As Color = Color.Empty
        Public Font As Font
        Public HAlign As CellHorizontalAlignment?
        Public VAlign As CellVerticalAlignment?
        Public Locked As Boolean?
        Public CanFocus As Boolean?
        Public TabStop As Boolean?
        Public Border As Object
        Public ColumnSpan As Integer = 1
        Public RowSpan As Integer = 1
        Public StyleName As String
        Public NoteStyle As NoteStyle
        Public ParseFormatString As String
        Public CellPadding As Inset
        Public VisualStyles As VisualStyles
        Public Function Clone() As CellData
            Return DirectCast(MemberwiseClone(), CellData)
        End Function
    End Class

    Public Class Inset
        Public Property Top As Integer
        Public Property Left As Integer
        Public Property Bottom As Integer
        Public Property Right As Integer
    End Class

    ' A block of rows (data area or a header area) sharing the owner's columns.
    Friend Class CellGrid
        Public ReadOnly Sheet As SheetView
        Public ReadOnly RowList As New List(Of Row)
        Public ColumnSource As Columns
        Public Sub New(ByVal sheet As SheetView)
            Me.Sheet = sheet
        End Sub
        Public Property Count As Integer
            Get
                Return RowList.Count
            End Get
            Set(ByVal value As Integer)
                If value < 0 Then value = 0
                Do While RowList.Count > value : RowList.RemoveAt(RowList.Count - 1) : Loop
                Do While RowList.Count < value : RowList.Add(New Row(Me)) : Loop
            End Set
        End Property
        Public ReadOnly Property ColumnCount As Integer
            Get
                Return ColumnSource.Count
            End Get
        End Property
        Public Function GetData(ByVal r As Integer, ByVal c As Integer, ByVal create As Boolean) As CellData
            If r < 0 OrElse r >= RowList.Count OrElse c < 0 Then Return Nothing
            Dim d As CellData = Nothing
            Dim cells = RowList(r).CellMap
            If Not cells.TryGetValue(c, d) AndAlso create Then
                d = New CellData
                cells(c) = d
            End If
            Return d
        End Function
        Public Sub Changed()
            Sheet.NotifyChanged()
        End Sub
    End Class

    Public Class StyleInfo
        Public Property NoteIndicatorColor As Color = Color.Red
        Public Property Parent As String
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property Font As Font
        Public Property Border As Object
        Public Property CellType As ICellType
        Public Property Renderer As Object
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment
        Public Property Locked As Boolean
        Friend LockedSet As Boolean
    End Class

    Public Class NamedStyle
        Inherits StyleInfo
        Public Property Name As String
        Public Sub New()
        End Sub
        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
        Public Sub New(ByVal name As String, ByVal parent As String)
            Me.Name = name : Me.Parent = parent
        End Sub
        Public Shadows Property Locked As Boolean
            Get
                Return MyBase.Locked
            End Get
            Set(ByVal value As Boolean)
                MyBase.Locked = value : LockedSet = True
            End Set
        End Property
    End Class

    Public Class NamedStyleCollection
        Inherits System.Collections.ObjectModel.Collection(Of NamedStyle)
        Public Sub AddRange(ByVal styles As NamedStyle())
            For Each s In styles
                If s IsNot Nothing Then Add(s)
            Next
        End Sub
        Default Public Overloads ReadOnly Property Item(ByVal name As String) As NamedStyle
            Get
                For Each s In Me
                    If s.Name = name Then Return s
                Next
                Return Nothing
            End Get
        End Property
    End Class

    Public Class GridLine
        Public Property Type As GridLineType
        Public Property Color As Color
        Public Sub New(ByVal type As GridLineType)
            Me.Type = type : Me.Color = Color.Gray
        End Sub
        Public Sub New(ByVal type As GridLineType, ByVal color As Color)
            Me.Type = type : Me.Color = color
        End Sub
    End Class

    ' One cell or a block of cells (Cells(r,c) or Cells(r,c,r2,c2)); reads come from the first cell, writes go to all.
    Public Class Cell
        Friend ReadOnly Grid As CellGrid
        Friend ReadOnly R1, C1, R2, C2 As Integer
        Friend Sub New(ByVal grid As CellGrid, ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer)
            Me.Grid = grid : Me.R1 = r1 : Me.C1 = c1 : Me.R2 = r2 : Me.C2 = c2
        End Sub
        Private Function D() As CellData
            Return Grid.GetData(R1, C1, False)
        End Function
        Private Sub SetAll(ByVal act As Action(Of CellData))
            For r = R1 To R2
                For c = C1 To C2
                    Dim cd = Grid.GetData(r, c, True)
                    If cd IsNot Nothing Then act(cd)
                Next
            Next
            Grid.Changed()
        End Sub
        Public Property Value As Object
            Get
                Dim cd = D()
                Return If(cd Is Nothing, Nothing, cd.Value)
            End Get
            Set(ByVal v As Object)
                If TypeOf v Is DBNull Then v = Nothing
                SetAll(Sub(cd) cd.Value = v)
            End Set
        End Property
        Public Property Text As String
            Get
                Return Grid.Sheet.FormatCell(Grid, R1, C1)
            End Get
            Set(ByVal v As String)
                For r = R1 To R2
                    For c = C1 To C2
                        Dim cd = Grid.GetData(r, c, True)
                        If cd IsNot Nothing Then cd.Value = Grid.Sheet.ParseCell(Grid, r, c, v)
                    Next
                Next
                Grid.Changed()
            End Set
        End Property
        Public Property CellType As ICellType
            Get
                Return Grid.Sheet.EffectiveCellType(Grid, R1, C1)
            End Get
            Set(ByVal v As ICellType)
                SetAll(Sub(cd) cd.CellType = v)
            End Set
        End Property
        Public Property Note As String
            Get
                Dim cd = D()
                Return If(cd Is Nothing, "", cd.Note)
            End Get
            Set(ByVal v As String)
                SetAll(Sub(cd) cd.Note = v)
            End Set
        End Property
        Public Property BackColor As Color
            Get
                Return Grid.Sheet.EffectiveBackColor(Grid, R1, C1)
            End Get
            Set(ByVal v As Color)
                SetAll(Sub(cd) cd.BackColor = v)
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return Grid.Sheet.EffectiveForeColor(Grid, R1, C1)
            End Get
            Set(ByVal v As Color)
                SetAll(Sub(cd) cd.ForeColor = v)
            End Set
        End Property
        Public Property Font As Font
            Get
                Return Grid.Sheet.EffectiveFont(Grid, R1, C1)
            End Get
            Set(ByVal v As Font)
                SetAll(Sub(cd) cd.Font = v)
            End Set
        End Property
        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return Grid.Sheet.EffectiveHAlign(Grid, R1, C1)
            End Get
            Set(ByVal v As CellHorizontalAlignment)
                SetAll(Sub(cd) cd.HAlign = v)
            End Set
        End Property
        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return Grid.Sheet.EffectiveVAlign(Grid, R1, C1)
            End Get
            Set(ByVal v As CellVerticalAlignment)
                SetAll(Sub(cd) cd.VAlign = v)
            End Set
        End Property
        Public Property Locked As Boolean
            Get
                Return Grid.Sheet.EffectiveLocked(Grid, R1, C1)
            End Get
            Set(ByVal v As Boolean)
                SetAll(Sub(cd) cd.Locked = v)
            End Set
        End Property
        Public Property CanFocus As Boolean
            Get
                Dim cd = D()
                If cd IsNot Nothing AndAlso cd.CanFocus.HasValue Then Return cd.CanFocus.Value
                If Grid.ColumnSource IsNot Nothing AndAlso C1 >= 0 AndAlso C1 < Grid.ColumnCount Then Return Grid.ColumnSource(C1).CanFocus
                Return True
            End Get
            Set(ByVal v As Boolean)
                SetAll(Sub(cd) cd.CanFocus = v)
            End Set
        End Property
        Public Property TabStop As Boolean
            Get
                Dim cd = D()
                Return cd Is Nothing OrElse Not cd.TabStop.HasValue OrElse cd.TabStop.Value
            End Get
            Set(ByVal v As Boolean)
                SetAll(Sub(cd) cd.TabStop = v)
            End Set
        End Property
        Public Property Border As Object
            Get
                Dim cd = D()
                Return If(cd Is Nothing, Nothing, cd.Border)
            End Get
            Set(ByVal v As Object)
                SetAll(Sub(cd) cd.Border = v)
            End Set
        End Property
        Public Property ColumnSpan As Integer
            Get
                Dim cd = D()
                Return If(cd Is Nothing, 1, cd.ColumnSpan)
            End Get
            Set(ByVal v As Integer)
                Dim cd = Grid.GetData(R1, C1, True)
                If cd IsNot Nothing Then cd.ColumnSpan = Math.Max(1, v)
                Grid.Changed()
            End Set
        End Property
        Public Property RowSpan As Integer
            Get
                Dim cd = D()
                Return If(cd Is Nothing, 1, cd.RowSpan)
            End Get
            Set(ByVal v As Integer)
                Dim cd = Grid.GetData(R1, C1, True)
                If cd IsNot Nothing Then cd.RowSpan = Math.Max(1, v)
                Grid.Changed()
            End Set
        End Property
        Public Property StyleName As String
            Get
                Dim cd = D()
                Return If(cd Is Nothing, Nothing, cd.StyleName)
            End Get
            Set(ByVal v As String)
                SetAll(Sub(cd) cd.StyleName = v)
            End Set
        End Property
        Public Property NoteStyle As NoteStyle
            Get
                Dim cd = D()
                Return If(cd Is Nothing, NoteStyle.PopupNote, cd.NoteStyle)
            End Get
            Set(ByVal v As NoteStyle)
                SetAll(Sub(cd) cd.NoteStyle = v)
            End Set
        End Property
        Public Property ParseFormatString As String
            Get
                Dim cd = D()
                Return If(cd Is Nothing, Nothing, cd.ParseFormatString)
            End Get
            Set(ByVal v As String)
                SetAll(Sub(cd) cd.ParseFormatString = v)
            End Set
        End Property
        Public Property VisualStyles As VisualStyles
            Get
                Dim cd = D()
                Return If(cd Is Nothing, VisualStyles.Auto, cd.VisualStyles)
            End Get
            Set(ByVal v As VisualStyles)
                SetAll(Sub(cd) cd.VisualStyles = v)
            End Set
        End Property
        Public ReadOnly Property CellPadding As Inset
            Get
                Dim cd = Grid.GetData(R1, C1, True)
                If cd Is Nothing Then Return New Inset
                If cd.CellPadding Is Nothing Then cd.CellPadding = New Inset
                Return cd.CellPadding
            End Get
        End Property
    End Class

    Public Class Cells
        Private ReadOnly grid As CellGrid
        Friend Sub New(ByVal grid As CellGrid)
            Me.grid = grid
        End Sub
        Default Public ReadOnly Property Item(ByVal row As Integer, ByVal column As Integer) As Cell
            Get
                Return New Cell(grid, row, column, row, column)
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal row As Integer, ByVal column As Integer, ByVal row2 As Integer, ByVal column2 As Integer) As Cell
            Get
                Return New Cell(grid, row, column, row2, column2)
            End Get
        End Property
        Public Function [Get](ByVal row As Integer, ByVal column As Integer) As Cell
            Return Item(row, column)
        End Function
        Public Function [Get](ByVal row As Integer, ByVal column As Integer, ByVal row2 As Integer, ByVal column2 As Integer) As Cell
            Return Item(row, column, row2, column2)
        End Function
    End Class

    Public Class Row
        Friend ReadOnly Grid As CellGrid
        Friend ReadOnly CellMap As New Dictionary(Of Integer, CellData)
        Friend HeightValue As Single = -1
        Friend LockedValue As Boolean?
        Public Property Resizable As Boolean = True
        Public Property Tag As Object
        Public Property VisualStyles As VisualStyles
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Friend VisibleValue As Boolean = True
        Friend Sub New(ByVal grid As CellGrid)
            Me.Grid = grid
        End Sub
        Friend ReadOnly Property Index As Integer
            Get
                Return If(Grid Is Nothing, -1, Grid.RowList.IndexOf(Me))
            End Get
        End Property
        Public Property Height As Single
            Get
                Return If(HeightValue < 0, 20.0F, HeightValue)
            End Get
            Set(ByVal value As Single)
                HeightValue = value
                If Grid IsNot Nothing Then Grid.Changed()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return VisibleValue
            End Get
            Set(ByVal value As Boolean)
                VisibleValue = value
                If Grid IsNot Nothing Then Grid.Changed()
            End Set
        End Property
        Public Property Locked As Boolean
            Get
                Return LockedValue.HasValue AndAlso LockedValue.Value
            End Get
            Set(ByVal value As Boolean)
                LockedValue = value
            End Set
        End Property
        Public Property Selected As Boolean
            Get
                Dim i = Index
                Return i >= 0 AndAlso Grid.Sheet.IsRowSelected(i)
            End Get
            Set(ByVal value As Boolean)
                Dim i = Index
                If i >= 0 AndAlso value Then Grid.Sheet.AddSelection(i, -1, 1, -1)
            End Set
        End Property
        Public Sub Remove()
            Dim i = Index
            If i >= 0 Then Grid.Sheet.RemoveRows(i, 1)
        End Sub
    End Class

    Public Class Rows
        Private ReadOnly grid As CellGrid
        Private ReadOnly defaultRow As New Row(Nothing)
        Friend Sub New(ByVal grid As CellGrid)
            Me.grid = grid
        End Sub
        Default Public ReadOnly Property Item(ByVal index As Integer) As Row
            Get
                If index >= 0 AndAlso index < grid.RowList.Count Then Return grid.RowList(index)
                Return New Row(Nothing)
            End Get
        End Property
        Public Function [Get](ByVal index As Integer) As Row
            Return Item(index)
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return grid.RowList.Count
            End Get
        End Property
        Public ReadOnly Property [Default] As Row
            Get
                Return defaultRow
            End Get
        End Property
        Friend ReadOnly Property DefaultHeight As Single
            Get
                Return If(defaultRow.HeightValue < 0, 20.0F, defaultRow.HeightValue)
            End Get
        End Property
    End Class

    Public Class Column
        Friend ReadOnly Owner As Columns
        Friend WidthValue As Single = -1
        Friend LockedValue As Boolean?
        Friend HAlign As CellHorizontalAlignment?
        Friend VAlign As CellVerticalAlignment?
        Public Property Visible As Boolean = True
        Public Property Resizable As Boolean = True
        Public Property AllowAutoSort As Boolean
        Public Property StyleName As String
        Public Property TabStop As Boolean = True
        Public Property ForeColor As Color = Color.Empty
        Public Property BackColor As Color = Color.Empty
        Public Property VisualStyles As VisualStyles
        Public Property CellType As ICellType
        Public Property Font As Font
        Public Property CanFocus As Boolean = True
        Public Property ShowSortIndicator As Boolean = True
        Public Property SortIndicator As SortIndicator
        Friend Sub New(ByVal owner As Columns)
            Me.Owner = owner
        End Sub
        Friend ReadOnly Property Index As Integer
            Get
                Return If(Owner Is Nothing, -1, Owner.List.IndexOf(Me))
            End Get
        End Property
        Public Property Width As Single
            Get
                If WidthValue >= 0 Then Return WidthValue
                If Owner IsNot Nothing AndAlso Owner.DefaultColumn IsNot Me Then Return Owner.DefaultColumn.Width
                Return 60.0F
            End Get
            Set(ByVal value As Single)
                WidthValue = value
            End Set
        End Property
        Public Property Locked As Boolean
            Get
                Return LockedValue.HasValue AndAlso LockedValue.Value
            End Get
            Set(ByVal value As Boolean)
                LockedValue = value
            End Set
        End Property
        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return If(HAlign.HasValue, HAlign.Value, CellHorizontalAlignment.General)
            End Get
            Set(ByVal value As CellHorizontalAlignment)
                HAlign = value
            End Set
        End Property
        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return If(VAlign.HasValue, VAlign.Value, CellVerticalAlignment.General)
            End Get
            Set(ByVal value As CellVerticalAlignment)
                VAlign = value
            End Set
        End Property
        ' Caption in the bottom row of the column header.
        Public Property Label As String
            Get
                Dim sh = If(Owner Is Nothing, Nothing, Owner.Sheet)
                Dim i = Index
                If sh Is Nothing OrElse i < 0 OrElse sh.ColumnHeader.RowCount = 0 Then Return ""
                Return sh.ColumnHeader.Cells(sh.ColumnHeader.RowCount - 1, i).Text
            End Get
            Set(ByVal value As String)
                Dim sh = If(Owner Is Nothing, Nothing, Owner.Sheet)
                Dim i = Index
                If sh Is Nothing OrElse i < 0 OrElse sh.ColumnHeader.RowCount = 0 Then Return
                sh.ColumnHeader.Cells(sh.ColumnHeader.RowCount - 1, i).Value = value
            End Set
        End Property
    End Class

    Public Class Columns
        Friend ReadOnly Sheet As SheetView
        Friend ReadOnly List As New List(Of Column)
        Friend ReadOnly DefaultColumn As Column
        Friend Sub New(ByVal sheet As SheetView)
            Me.Sheet = sheet
            DefaultColumn = New Column(Me)
        End Sub
        Default Public ReadOnly Property Item(ByVal index As Integer) As Column
            Get
                If index >= 0 AndAlso index < List.Count Then Return List(index)
                Return New Column(Nothing)
            End Get
        End Property
        Public Function [Get](ByVal index As Integer) As Column
            Return Item(index)
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
        Public ReadOnly Property [Default] As Column
            Get
                Return DefaultColumn
            End Get
        End Property
        Friend Sub SetCount(ByVal n As Integer)
            If n < 0 Then n = 0
            Do While List.Count > n : List.RemoveAt(List.Count - 1) : Loop
            Do While List.Count < n : List.Add(New Column(Me)) : Loop
        End Sub
    End Class

    ' Column header, row header and column footer areas.
    Public Class SheetHeader
        Friend ReadOnly Grid As CellGrid
        Private ReadOnly sheet As SheetView
        Private ReadOnly cols As Columns
        Private ReadOnly rowsObj As Rows
        Public Property AutoText As HeaderAutoText
        Public Property Visible As Boolean = True
        Public Property DefaultStyle As New StyleInfo
        Public Property HorizontalGridLine As GridLine
        Public Property VerticalGridLine As GridLine
        Friend Sub New(ByVal sheet As SheetView, ByVal cols As Columns, ByVal rowCount As Integer, ByVal auto As HeaderAutoText)
            Me.sheet = sheet
            Me.cols = cols
            Grid = New CellGrid(sheet)
            Grid.ColumnSource = cols
            Grid.Count = rowCount
            rowsObj = New Rows(Grid)
            AutoText = auto
        End Sub
        Public ReadOnly Property Cells As Cells
            Get
                Return New Cells(Grid)
            End Get
        End Property
        Public ReadOnly Property Columns As Columns
            Get
                Return cols
            End Get
        End Property
        Public ReadOnly Property Rows As Rows
            Get
                Return rowsObj
            End Get
        End Property
        Public Property RowCount As Integer
            Get
                Return Grid.Count
            End Get
            Set(ByVal value As Integer)
                Grid.Count = value
                sheet.NotifyChanged()
            End Set
        End Property
        Public Property ColumnCount As Integer
            Get
                Return cols.Count
            End Get
            Set(ByVal value As Integer)
                If cols IsNot sheet.Columns Then cols.SetCount(value)
            End Set
        End Property
    End Class

    Public Class ColumnHeader
        Inherits SheetHeader
        Friend Sub New(ByVal sheet As SheetView, ByVal cols As Columns)
            MyBase.New(sheet, cols, 1, HeaderAutoText.Letters)
        End Sub
    End Class
    Public Class RowHeader
        Inherits SheetHeader
        Friend Sub New(ByVal sheet As SheetView, ByVal cols As Columns)
            MyBase.New(sheet, cols, 0, HeaderAutoText.Numbers)
        End Sub
    End Class
    Public Class ColumnFooter
        Inherits SheetHeader
        Friend Sub New(ByVal sheet As SheetView, ByVal cols As Columns)
            MyBase.New(sheet, cols, 1, HeaderAutoText.Blank)
            Visible = False
        End Sub
    End Class

    Public Class AlternatingRow
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property VerticalAlignment As CellVerticalAlignment
        Public Property HorizontalAlignment As CellHorizontalAlignment
    End Class

    Public Class AlternatingRows
        Private ReadOnly list As New List(Of AlternatingRow)
        Default Public ReadOnly Property Item(ByVal index As Integer) As AlternatingRow
            Get
                Do While list.Count <= index : list.Add(New AlternatingRow) : Loop
                Return list(index)
            End Get
        End Property
        Public Function [Get](ByVal index As Integer) As AlternatingRow
            Return Item(index)
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return Math.Max(list.Count, 1)
            End Get
        End Property
        Friend Function BackColorFor(ByVal row As Integer) As Color
            If list.Count = 0 Then Return Color.Empty
            Return list(row Mod list.Count).BackColor
        End Function
    End Class

    Public Class SortInfo
        Public Property Index As Integer
        Public Property Ascending As Boolean
        Public Sub New(ByVal index As Integer, ByVal ascending As Boolean)
            Me.Index = index : Me.Ascending = ascending
        End Sub
    End Class

    Public Class PrintMargin
        Public Property Top As Integer
        Public Property Bottom As Integer
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Header As Integer
        Public Property Footer As Integer
    End Class

    Public Class PrintInfo
        Implements ICloneable
        Public Property JobName As String = ""
        Public Property Orientation As PrintOrientation
        Public Property PageOrder As PrintPageOrder
        Public Property PaperSize As System.Drawing.Printing.PaperSize
        Public Property Preview As Boolean
        Public Property PrintShapes As Boolean = True
        Public Property PrintType As PrintType
        Public Property Centering As Centering
        Public Property ShowBorder As Boolean = True
        Public Property ShowColor As Boolean = True
        Public Property ShowColumnHeader As PrintHeader
        Public Property ShowRowHeader As PrintHeader
        Public Property ShowGrid As Boolean = True
        Public Property ShowPrintDialog As Boolean
        Public Property UseMax As Boolean = True
        Public Property UseSmartPrint As Boolean
        Public Property ZoomFactor As Single = 1.0F
        Public Property Margin As New PrintMargin
        Public Property Header As String = ""
        Public Property Footer As String = ""
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim p = DirectCast(MemberwiseClone(), PrintInfo)
            p.Margin = New PrintMargin With {.Top = Margin.Top, .Bottom = Margin.Bottom, .Left = Margin.Left, .Right = Margin.Right, .Header = Margin.Header, .Footer = Margin.Footer}
            Return p
        End Function
    End Class

    Public Class SheetModels
        Private ReadOnly sheet As SheetView
        Friend Sub New(ByVal sheet As SheetView)
            Me.sheet = sheet
        End Sub
        Public ReadOnly Property Data As DefaultSheetDataModel
            Get
                Return New DefaultSheetDataModel(sheet)
            End Get
        End Property
        Public ReadOnly Property Style As DefaultSheetStyleModel
            Get
                Return New DefaultSheetStyleModel(sheet)
            End Get
        End Property
        Public ReadOnly Property RowAxis As DefaultSheetAxisModel
            Get
                Return New DefaultSheetAxisModel(sheet)
            End Get
        End Property
    End Class

End Namespace

Namespace Global.FarPoint.Win.Spread.Model

    Public Class CellRange
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property RowCount As Integer
        Public ReadOnly Property ColumnCount As Integer
        Public Sub New(ByVal row As Integer, ByVal column As Integer, ByVal rowCount As Integer, ByVal columnCount As Integer)
            Me.Row = row : Me.Column = column : Me.RowCount = rowCount : Me.ColumnCount = columnCount
        End Sub
    End Class

    ' Views on a sheet's values, styles and row sizes; Copy duplicates a block inside the sheet.
    Public Class DefaultSheetDataModel
        Friend sheet As SheetView
        Public Sub New()
            sheet = New SheetView
        End Sub
        Public Sub New(ByVal rowCount As Integer, ByVal columnCount As Integer)
            sheet = New SheetView
            sheet.RowCount = rowCount : sheet.ColumnCount = columnCount
        End Sub
        Friend Sub New(ByVal sheet As SheetView)
            Me.sheet = sheet
        End Sub
        Public Property RowCount As Integer
            Get
                Return sheet.RowCount
            End Get
            Set(ByVal value As Integer)
                sheet.RowCount = value
            End Set
        End Property
        Public Property ColumnCount As Integer
            Get
                Return sheet.ColumnCount
            End Get
            Set(ByVal value As Integer)
                sheet.ColumnCount = value
            End Set
        End Property
        Public Function GetValue(ByVal row As Integer, ByVal column As Integer) As Object
            Return sheet.GetValue(row, column)
        End Function
        Public Sub SetValue(ByVal row As Integer, ByVal column As Integer, ByVal value As Object)
            sheet.SetValue(row, column, value)
        End Sub
        Public Sub Copy(ByVal fromRow As Integer, ByVal fromColumn As Integer, ByVal toRow As Integer, ByVal toColumn As Integer, ByVal rowCount As Integer, ByVal columnCount As Integer)
            sheet.CopyBlock(fromRow, fromColumn, toRow, toColumn, rowCount, columnCount, True, False)
        End Sub
    End Class

    Public Class DefaultSheetStyleModel
        Friend sheet As SheetView
        Public Sub New()
        End Sub
        Friend Sub New(ByVal sheet As SheetView)
            Me.sheet = sheet
        End Sub
        ''' <summary>
        ''' A model made with the parameterless constructor has no sheet, so this Copy does nothing
        ''' and the model holds no styles. Spread's style model keeps its own style store.
        ''' </summary>
        Public Sub Copy(ByVal fromRow As Integer, ByVal fromColumn As Integer, ByVal toRow As Integer, ByVal toColumn As Integer, ByVal rowCount As Integer, ByVal columnCount As Integer)
            If sheet IsNot Nothing Then sheet.CopyBlock(fromRow, fromColumn, toRow, toColumn, rowCount, columnCount, False, True)
        End Sub
    End Class

    Public Class DefaultSheetAxisModel
        Friend sheet As SheetView
        Public Sub New()
        End Sub
        Friend Sub New(ByVal sheet As SheetView)
            Me.sheet = sheet
        End Sub
        ' Copies row sizes, visibility, locking and tags.
        Public Sub Copy(ByVal fromIndex As Integer, ByVal toIndex As Integer, ByVal count As Integer)
            ' Only rows are copied, even though Spread's axis model can also be oriented to
            ' columns. Copying stops at the first source or target index that lies past RowCount.
            If sheet Is Nothing Then Return
            For i = 0 To count - 1
                If fromIndex + i >= sheet.RowCount OrElse toIndex + i >= sheet.RowCount Then Exit For
                Dim s = sheet.Rows(fromIndex + i), d = sheet.Rows(toIndex + i)
                d.HeightValue = s.HeightValue : d.VisibleValue = s.VisibleValue : d.LockedValue = s.LockedValue
                d.Resizable = s.Resizable : d.Tag = s.Tag
            Next
            sheet.NotifyChanged()
        End Sub
    End Class

    Public Class GeneralFormatter
        Public Property FormatString As String
        Public Property IsDateFormat As Boolean
        Public Property IsGeneralFormat As Boolean
        Public Property DateTimeFormat As System.Globalization.DateTimeFormatInfo
        Public Property NumberFormat As System.Globalization.NumberFormatInfo
        Public Sub New()
        End Sub
        Public Sub New(ByVal format As String, ByVal isDate As Boolean, ByVal isGeneral As Boolean)
            FormatString = format : IsDateFormat = isDate : IsGeneralFormat = isGeneral
        End Sub
        Public Function Format(ByVal value As Object) As String
            If value Is Nothing Then Return ""
            ' IsDateFormat, IsGeneralFormat, DateTimeFormat and NumberFormat are stored but never
            ' used. The format string goes to Visual Basic's Strings.Format, which reads Visual
            ' Basic and .NET patterns rather than the Excel-style number codes that Spread's
            ' formatter parses.
            If String.IsNullOrEmpty(FormatString) Then Return Convert.ToString(value)
            Return Microsoft.VisualBasic.Strings.Format(value, FormatString)
        End Function
    End Class

End Namespace
