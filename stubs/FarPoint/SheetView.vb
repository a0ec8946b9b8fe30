' Stand-in for FarPoint Spread written for this project: SheetView, one sheet of a grid.
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Namespace Global.FarPoint.Win.Spread

    Public Class SheetView
        Implements System.ComponentModel.ISupportInitialize

        Friend Owner As FpSpread
        Friend ReadOnly Data As CellGrid
        Private colsObj As Columns
        Private rowsObj As Rows
        Private colHeader As ColumnHeader
        Private rowHeaderObj As RowHeader
        Private colFooter As ColumnFooter
        Private altRows As AlternatingRows
        Private curRow, curCol As Integer
        Friend ReadOnly Selections As New List(Of CellRange)
        Private chartList As Chart.SpreadChartCollection
        Private drawing As DrawingSpace.PSObject

        Public Property SheetName As String = "Sheet1"
        Public Property Visible As Boolean = True
        Public Property Protect As Boolean = True
        Public Property OperationMode As OperationMode
        Public Property SelectionPolicy As SelectionPolicy = SelectionPolicy.MultiRange
        Public Property SelectionUnit As SelectionUnit
        Public Property SelectionStyle As SelectionStyles = SelectionStyles.Both
        Public Property ColumnHeaderVisible As Boolean = True
        Public Property RowHeaderVisible As Boolean = True
        Public Property FrozenColumnCount As Integer
        Public Property FrozenRowCount As Integer
        Public Property FrozenTrailingRowCount As Integer
        Public Property ShowRowSelector As Boolean
        Public Property ReferenceStyle As ReferenceStyle
        Public Property AutoCalculation As Boolean = True
        Public Property AutoGenerateColumns As Boolean = True
        Public Property MaximumIterations As Integer = 1
        Public Property ActiveSkin As Object
        Public Property HorizontalGridLine As New GridLine(GridLineType.Flat, Color.LightGray)
        Public Property VerticalGridLine As New GridLine(GridLineType.Flat, Color.LightGray)
        Public Property SheetCornerHorizontalGridLine As GridLine
        Public Property SheetCornerVerticalGridLine As GridLine
        Public Property ColumnFooterSheetCornerHorizontalGridLine As GridLine
        Public Property ColumnFooterSheetCornerVerticalGridLine As GridLine
        Public Property SheetCornerStyle As New StyleInfo
        Public Property ColumnFooterSheetCornerStyle As New StyleInfo
        Public Property DefaultStyle As New StyleInfo
        Public Property PrintInfo As New PrintInfo
        Public Property NamedStyles As New NamedStyleCollection
        Friend Property SelectionBackColor As Color = Color.FromArgb(90, 51, 153, 255)

        Public Sub New()
            Data = New CellGrid(Me)
            Reset()
        End Sub

        Public Sub New(ByVal name As String)
            Me.New()
            SheetName = name
        End Sub

        ' Back to an empty 500 x 500 sheet as a new one.
        Public Sub Reset()
            colsObj = New Columns(Me)
            Data.ColumnSource = colsObj
            Data.RowList.Clear()
            rowsObj = New Rows(Data)
            colHeader = New ColumnHeader(Me, colsObj)
            Dim rhCols As New Columns(Me)
            rhCols.SetCount(1)
            rhCols.DefaultColumn.Width = 35
            rowHeaderObj = New RowHeader(Me, rhCols)
            colFooter = New ColumnFooter(Me, colsObj)
            altRows = New AlternatingRows
            Selections.Clear()
            curRow = 0 : curCol = 0
            RowCount = 500
            ColumnCount = 500
        End Sub

        Friend Sub NotifyChanged()
            If Owner IsNot Nothing Then Owner.SheetChanged(Me)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            NotifyChanged()
        End Sub

        Public ReadOnly Property FpSpread As FpSpread
            Get
                Return Owner
            End Get
        End Property

        Public Property RowCount As Integer
            Get
                Return Data.Count
            End Get
            Set(ByVal value As Integer)
                Data.Count = value
                rowHeaderObj.Grid.Count = Math.Max(0, value)
                If curRow >= value Then curRow = Math.Max(0, value - 1)
                Selections.RemoveAll(Function(s) s.Row >= value)
                NotifyChanged()
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return colsObj.Count
            End Get
            Set(ByVal value As Integer)
                colsObj.SetCount(value)
                For Each g In {Data, colHeader.Grid, colFooter.Grid}
                    For Each r In g.RowList
                        For Each k In r.CellMap.Keys.Where(Function(c) c >= value).ToList()
                            r.CellMap.Remove(k)
                        Next
                    Next
                Next
                If curCol >= value Then curCol = Math.Max(0, value - 1)
                NotifyChanged()
            End Set
        End Property

        Public ReadOnly Property Cells As Cells
            Get
                Return New Cells(Data)
            End Get
        End Property
        Public ReadOnly Property Columns As Columns
            Get
                Return colsObj
            End Get
        End Property
        Public ReadOnly Property Rows As Rows
            Get
                Return rowsObj
            End Get
        End Property
        Public ReadOnly Property ColumnHeader As ColumnHeader
            Get
                Return colHeader
            End Get
        End Property
        Public ReadOnly Property RowHeader As RowHeader
            Get
                Return rowHeaderObj
            End Get
        End Property
        Public ReadOnly Property ColumnFooter As ColumnFooter
            Get
                Return colFooter
            End Get
        End Property
        Public ReadOnly Property AlternatingRows As AlternatingRows
            Get
                Return altRows
            End Get
        End Property
        Public ReadOnly Property Models As SheetModels
            Get
                Return New SheetModels(Me)
            End Get
        End Property
        Public ReadOnly Property Charts As Chart.SpreadChartCollection
            Get
                If chartList Is Nothing Then chartList = New Chart.SpreadChartCollection(Me)
                Return chartList
            End Get
        End Property
        Public ReadOnly Property DrawingContainer As Object
            Get
                If drawing Is Nothing Then drawing = New DrawingSpace.PSObject
                Return drawing
            End Get
        End Property

        ' ---- values ----
        Public Function GetValue(ByVal row As Integer, ByVal column As Integer) As Object
            Dim d = Data.GetData(row, column, False)
            Return If(d Is Nothing, Nothing, d.Value)
        End Function
        Public Sub SetValue(ByVal row As Integer, ByVal column As Integer, ByVal value As Object)
            Dim d = Data.GetData(row, column, True)
            If TypeOf value Is DBNull Then value = Nothing
            If d IsNot Nothing Then d.Value = value : NotifyChanged()
        End Sub
        ''' <summary>
        ''' GetText is Friend in this stub, so code outside this assembly cannot call it, unlike
        ''' Spread, where SheetView.GetText is public; here it returns the cell value formatted
        ''' through the cell's effective cell type.
        ''' </summary>
        Friend Function GetText(ByVal row As Integer, ByVal column As Integer) As String
            Return FormatCell(Data, row, column)
        End Function
        Public Sub SetText(ByVal row As Integer, ByVal column As Integer, ByVal value As String)
            Cells(row, column).Text = value
        End Sub
        Public Sub SetNote(ByVal row As Integer, ByVal column As Integer, ByVal value As String)
            Cells(row, column).Note = value
        End Sub

        ' ---- rows ----
        Public Sub AddRows(ByVal row As Integer, ByVal count As Integer)
            row = Math.Max(0, Math.Min(row, Data.Count))
            For i = 1 To count
                Data.RowList.Insert(row, New Row(Data))
                rowHeaderObj.Grid.RowList.Insert(Math.Min(row, rowHeaderObj.Grid.RowList.Count), New Row(rowHeaderObj.Grid))
            Next
            NotifyChanged()
        End Sub
        Public Sub RemoveRows(ByVal row As Integer, ByVal count As Integer)
            For i = 1 To count
                If row < 0 OrElse row >= Data.Count Then Exit For
                Data.RowList.RemoveAt(row)
                If row < rowHeaderObj.Grid.RowList.Count Then rowHeaderObj.Grid.RowList.RemoveAt(row)
            Next
            If curRow >= Data.Count Then curRow = Math.Max(0, Data.Count - 1)
            Selections.Clear()
            NotifyChanged()
        End Sub

        ' Copies values (and styles) of a block to another place; styles go with it like a template row.
        Public Sub CopyRange(ByVal fromRow As Integer, ByVal fromColumn As Integer, ByVal toRow As Integer, ByVal toColumn As Integer, ByVal rowCount As Integer, ByVal columnCount As Integer, ByVal dataOnly As Boolean)
            CopyBlock(fromRow, fromColumn, toRow, toColumn, rowCount, columnCount, True, Not dataOnly)
            If Not dataOnly Then
                For i = 0 To rowCount - 1
                    If fromRow + i < Data.Count AndAlso toRow + i < Data.Count Then
                        Dim s = Data.RowList(fromRow + i), d = Data.RowList(toRow + i)
                        d.HeightValue = s.HeightValue : d.LockedValue = s.LockedValue : d.VisibleValue = s.VisibleValue
                    End If
                Next
            End If
        End Sub

        Friend Sub CopyBlock(ByVal fromRow As Integer, ByVal fromColumn As Integer, ByVal toRow As Integer, ByVal toColumn As Integer, ByVal rowCount As Integer, ByVal columnCount As Integer, ByVal values As Boolean, ByVal styles As Boolean)
            Dim buf(rowCount - 1, columnCount - 1) As CellData
            For r = 0 To rowCount - 1
                For c = 0 To columnCount - 1
                    Dim d = Data.GetData(fromRow + r, fromColumn + c, False)
                    buf(r, c) = If(d Is Nothing, Nothing, d.Clone())
                Next
            Next
            For r = 0 To rowCount - 1
                For c = 0 To columnCount - 1
                    Dim src = buf(r, c)
                    Dim dst = Data.GetData(toRow + r, toColumn + c, src IsNot Nothing)
                    If dst Is Nothing Then
                        Continue For
                    ElseIf src Is Nothing Then
                        src = New CellData
                    End If
                    If styles Then
                        Dim keepValue = dst.Value, keepNote = dst.Note, keepTag = dst.Tag
                        Data.RowList(toRow + r).CellMap(toColumn + c) = src.Clone()
                        dst = Data.RowList(toRow + r).CellMap(toColumn + c)
                        dst.Value = keepValue : dst.Note = keepNote : dst.Tag = keepTag
                    End If
                    If values Then dst.Value = src.Value : dst.Note = src.Note : dst.Tag = src.Tag
                Next
            Next
            NotifyChanged()
        End Sub

        ' Stable sort of rows by the keys; empty values go last.
        Public Sub SortRows(ByVal row As Integer, ByVal count As Integer, ByVal sortInfo As SortInfo())
            row = Math.Max(0, row)
            count = Math.Min(count, Data.Count - row)
            If count <= 1 OrElse sortInfo Is Nothing Then Return
            Dim keys = sortInfo.Where(Function(k) k IsNot Nothing).ToArray()
            Dim part = Data.RowList.GetRange(row, count)
            Dim order = Enumerable.Range(0, count).ToList()
            order.Sort(Function(a, b)
                           For Each k In keys
                               Dim x = CompareValues(GetValueOf(part(a), k.Index), GetValueOf(part(b), k.Index))
                               If x <> 0 Then Return If(k.Ascending, x, -x)
                           Next
                           Return a.CompareTo(b)
                       End Function)
            For i = 0 To count - 1
                Data.RowList(row + i) = part(order(i))
            Next
            NotifyChanged()
        End Sub
        Private Shared Function GetValueOf(ByVal r As Row, ByVal c As Integer) As Object
            Dim d As CellData = Nothing
            If r.CellMap.TryGetValue(c, d) Then Return d.Value
            Return Nothing
        End Function
        Friend Shared Function CompareValues(ByVal a As Object, ByVal b As Object) As Integer
            Dim ea = a Is Nothing OrElse TypeOf a Is DBNull OrElse (TypeOf a Is String AndAlso CStr(a) = "")
            Dim eb = b Is Nothing OrElse TypeOf b Is DBNull OrElse (TypeOf b Is String AndAlso CStr(b) = "")
            If ea OrElse eb Then Return If(ea AndAlso eb, 0, If(ea, 1, -1))
            If IsNumericValue(a) AndAlso IsNumericValue(b) Then Return Convert.ToDouble(a).CompareTo(Convert.ToDouble(b))
            If TypeOf a Is Date AndAlso TypeOf b Is Date Then Return CDate(a).CompareTo(CDate(b))
            Return String.Compare(Convert.ToString(a), Convert.ToString(b), StringComparison.CurrentCulture)
        End Function
        Private Shared Function IsNumericValue(ByVal v As Object) As Boolean
            Return TypeOf v Is Integer OrElse TypeOf v Is Double OrElse TypeOf v Is Decimal OrElse TypeOf v Is Single OrElse TypeOf v Is Long OrElse TypeOf v Is Short OrElse TypeOf v Is Byte
        End Function

        ' ---- active cell and selection ----
        Public Property ActiveRowIndex As Integer
            Get
                Return curRow
            End Get
            Set(ByVal value As Integer)
                curRow = value
                NotifyChanged()
            End Set
        End Property
        Public Property ActiveColumnIndex As Integer
            Get
                Return curCol
            End Get
            Set(ByVal value As Integer)
                curCol = value
                NotifyChanged()
            End Set
        End Property
        Public ReadOnly Property ActiveCell As Cell
            Get
                Return Cells(curRow, curCol)
            End Get
        End Property
        Public Sub SetActiveCell(ByVal row As Integer, ByVal column As Integer)
            curRow = row : curCol = column
            NotifyChanged()
        End Sub
        ' A -1 row or column stands for whole columns or rows, as the real control does.
        Public Sub AddSelection(ByVal row As Integer, ByVal column As Integer, ByVal rowCount As Integer, ByVal columnCount As Integer)
            If SelectionPolicy = SelectionPolicy.Single Then Selections.Clear()
            Selections.Add(New CellRange(row, column, rowCount, columnCount))
            NotifyChanged()
        End Sub
        Public Sub ClearSelection()
            Selections.Clear()
            NotifyChanged()
        End Sub
        Public Function GetSelections() As CellRange()
            Return Selections.ToArray()
        End Function
        Friend Function IsRowSelected(ByVal r As Integer) As Boolean
            For Each s In Selections
                If s.Row = -1 OrElse (r >= s.Row AndAlso r < s.Row + s.RowCount) Then
                    If s.Column = -1 OrElse s.ColumnCount = -1 OrElse s.ColumnCount >= ColumnCount Then Return True
                End If
            Next
            Return False
        End Function
        Friend Function IsCellSelected(ByVal r As Integer, ByVal c As Integer) As Boolean
            For Each s In Selections
                Dim inRow = s.Row = -1 OrElse (r >= s.Row AndAlso r < s.Row + s.RowCount)
                Dim inCol = s.Column = -1 OrElse (c >= s.Column AndAlso c < s.Column + s.ColumnCount)
                If inRow AndAlso inCol Then Return True
            Next
            Return False
        End Function

        ' ---- style resolution: cell, row, column, named style, sheet default ----
        Private Function Named(ByVal name As String) As NamedStyle
            If String.IsNullOrEmpty(name) Then Return Nothing
            Dim s = NamedStyles(name)
            If s Is Nothing AndAlso Owner IsNot Nothing Then s = Owner.NamedStyles(name)
            Return s
        End Function
        Private Function ColOf(ByVal g As CellGrid, ByVal c As Integer) As Column
            If g.ColumnSource Is Nothing OrElse c < 0 OrElse c >= g.ColumnSource.Count Then Return Nothing
            Return g.ColumnSource(c)
        End Function
        Friend Function EffectiveCellType(ByVal g As CellGrid, ByVal r As Integer, ByVal c As Integer) As ICellType
            Dim d = g.GetData(r, c, False)
            If d IsNot Nothing Then
                If d.CellType IsNot Nothing Then Return d.CellType
                Dim ns = Named(d.StyleName)
                If ns IsNot Nothing AndAlso ns.CellType IsNot Nothing Then Return ns.CellType
            End If
            If g IsNot Data Then Return Nothing
            Dim col = ColOf(g, c)
            If col IsNot Nothing Then
                If col.CellType IsNot Nothing Then Return col.CellType
                Dim ns = Named(col.StyleName)
                If ns IsNot Nothing AndAlso ns.CellType IsNot Nothing Then Return ns.CellType
            End If
            Return DefaultStyle.CellType
        End Function
        Friend Function EffectiveBackColor(ByVal g As CellGrid, ByVal r As Integer, ByVal c As Integer) As Color
            Dim d = g.GetData(r, c, False)
            If d IsNot Nothing Then
                If Not d.BackColor.IsEmpty Then Return d.BackColor
                Dim ns = Named(d.StyleName)
                If ns IsNot Nothing AndAlso Not ns.BackColor.IsEmpty Then Return ns.BackColor
            End If
            If g Is Data AndAlso r >= 0 AndAlso r < g.Count AndAlso Not g.RowList(r).BackColor.IsEmpty Then Return g.RowList(r).BackColor
            Dim col = ColOf(g, c)
            If g Is Data AndAlso col IsNot Nothing Then
                If Not col.BackColor.IsEmpty Then Return col.BackColor
                Dim ns = Named(col.StyleName)
                If ns IsNot Nothing AndAlso Not ns.BackColor.IsEmpty Then Return ns.BackColor
            End If
            Return Color.Empty
        End Function
        Friend Function EffectiveForeColor(ByVal g As CellGrid, ByVal r As Integer, ByVal c As Integer) As Color
            Dim d = g.GetData(r, c, False)
            If d IsNot Nothing Then
                If Not d.ForeColor.IsEmpty Then Return d.ForeColor
                Dim ns = Named(d.StyleName)
                If ns IsNot Nothing AndAlso Not ns.ForeColor.IsEmpty Then Return ns.ForeColor
            End If
            If g Is Data AndAlso r >= 0 AndAlso r < g.Count AndAlso Not g.RowList(r).ForeColor.IsEmpty Then Return g.RowList(r).ForeColor
            Dim col = ColOf(g, c)
            If g Is Data AndAlso col IsNot Nothing Then
                If Not col.ForeColor.IsEmpty Then Return col.ForeColor
                Dim ns = Named(col.StyleName)
                If ns IsNot Nothing AndAlso Not ns.ForeColor.IsEmpty Then Return ns.ForeColor
            End If
            Return Color.Empty
        End Function
        Friend Function EffectiveFont(ByVal g As CellGrid, ByVal r As Integer, ByVal c As Integer) As Font
            Dim d = g.GetData(r, c, False)
            If d IsNot Nothing Then
                If d.Font IsNot Nothing Then Return d.Font
                Dim ns = Named(d.StyleName)
                If ns IsNot Nothing AndAlso ns.Font IsNot Nothing Then Return ns.Font
            End If
            Dim col = ColOf(g, c)
            If g Is Data AndAlso col IsNot Nothing Then
                If col.Font IsNot Nothing Then Return col.Font
                Dim ns = Named(col.StyleName)
                If ns IsNot Nothing AndAlso ns.Font IsNot Nothing Then Return ns.Font
            End If
            If Owner IsNot Nothing Then Return Owner.Font
            Return Control.DefaultFont
        End Function
        Friend Function EffectiveHAlign(ByVal g As CellGrid, ByVal r As Integer, ByVal c As Integer) As CellHorizontalAlignment
            Dim d = g.GetData(r, c, False)
            If d IsNot Nothing Then
                If d.HAlign.HasValue Then Return d.HAlign.Value
                Dim ns = Named(d.StyleName)
                If ns IsNot Nothing Then Return ns.HorizontalAlignment
            End If
            Dim col = ColOf(g, c)
            If g Is Data AndAlso col IsNot Nothing Then
                If col.HAlign.HasValue Then Return col.HAlign.Value
                Dim ns = Named(col.StyleName)
                If ns IsNot Nothing Then Return ns.HorizontalAlignment
            End If
            Return If(g Is Data, CellHorizontalAlignment.General, CellHorizontalAlignment.Center)
        End Function
        Friend Function EffectiveVAlign(ByVal g As CellGrid, ByVal r As Integer, ByVal c As Integer) As CellVerticalAlignment
            Dim d = g.GetData(r, c, False)
            If d IsNot Nothing Then
                If d.VAlign.HasValue Then Return d.VAlign.Value
                Dim ns = Named(d.StyleName)
                If ns IsNot Nothing Then Return ns.VerticalAlignment
            End If
            Dim col = ColOf(g, c)
            If g Is Data AndAlso col IsNot Nothing Then
                If col.VAlign.HasValue Then Return col.VAlign.Value
                Dim ns = Named(col.StyleName)
                If ns IsNot Nothing Then Return ns.VerticalAlignment
            End If
            Return CellVerticalAlignment.Center
        End Function
        Friend Function EffectiveLocked(ByVal g As CellGrid, ByVal r As Integer, ByVal c As Integer) As Boolean
            Dim d = g.GetData(r, c, False)
            If d IsNot Nothing Then
                If d.Locked.HasValue Then Return d.Locked.Value
                Dim ns = Named(d.StyleName)
                If ns IsNot Nothing AndAlso ns.LockedSet Then Return ns.Locked
            End If
            If r >= 0 AndAlso r < g.Count AndAlso g.RowList(r).LockedValue.HasValue Then Return g.RowList(r).LockedValue.Value
            Dim col = ColOf(g, c)
            If g Is Data AndAlso col IsNot Nothing Then
                If col.LockedValue.HasValue Then Return col.LockedValue.Value
                Dim ns = Named(col.StyleName)
                If ns IsNot Nothing AndAlso ns.LockedSet Then Return ns.Locked
            End If
            Return False
        End Function

        ' True when the user may not change the cell (locked with Protect on, read-only mode, or a read-only cell type).
        Friend Function IsReadOnlyCell(ByVal r As Integer, ByVal c As Integer) As Boolean
            If OperationMode <> OperationMode.Normal AndAlso OperationMode <> OperationMode.RowMode Then Return True
            If Protect AndAlso EffectiveLocked(Data, r, c) Then Return True
            Dim ct = TryCast(EffectiveCellType(Data, r, c), BaseCellType)
            Return ct IsNot Nothing AndAlso ct.IsReadOnly
        End Function

        Friend Function FormatCell(ByVal g As CellGrid, ByVal r As Integer, ByVal c As Integer) As String
            Dim d = g.GetData(r, c, False)
            Dim v = If(d Is Nothing, Nothing, d.Value)
            Dim ct = TryCast(EffectiveCellType(g, r, c), BaseCellType)
            If ct IsNot Nothing Then Return ct.FormatValue(v)
            Return BaseCellType.GeneralText(v)
        End Function
        Friend Function ParseCell(ByVal g As CellGrid, ByVal r As Integer, ByVal c As Integer, ByVal text As String) As Object
            Dim ct = TryCast(EffectiveCellType(g, r, c), BaseCellType)
            If ct IsNot Nothing Then Return ct.ParseText(text)
            Return text
        End Function

        ' Header caption shown for a column header cell.
        Friend Function HeaderText(ByVal h As SheetHeader, ByVal r As Integer, ByVal c As Integer, ByVal isRowHeader As Boolean) As String
            Dim d = h.Grid.GetData(r, c, False)
            If d IsNot Nothing AndAlso d.Value IsNot Nothing Then Return FormatCell(h.Grid, r, c)
            Select Case h.AutoText
                Case HeaderAutoText.Numbers
                    Return CStr(If(isRowHeader, r, c) + 1)
                Case HeaderAutoText.Letters
                    If isRowHeader Then Return CStr(r + 1)
                    Return ColumnLetters(c)
            End Select
            Return ""
        End Function
        Friend Shared Function ColumnLetters(ByVal c As Integer) As String
            Dim s = ""
            c += 1
            Do While c > 0
                Dim m = (c - 1) Mod 26
                s = ChrW(65 + m) & s
                c = (c - 1) \ 26
            Loop
            Return s
        End Function
    End Class

End Namespace
