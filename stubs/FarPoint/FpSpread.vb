' Stand-in for FarPoint Spread written for this project: FpSpread, the grid control (painting, mouse, keys, editing, events).
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Namespace Global.FarPoint.Win.Spread

    ''' <summary>
    ''' Imitates the Spread grid control: it paints the active sheet through GridPainter, turns
    ''' mouse and key input into active-cell moves, selections and a single TextBox editor, and
    ''' raises the Spread events along the way. Its state is the scroll offsets topRow and leftCol,
    ''' counted past the frozen rows and columns, the editor with its editSheet, editRow and
    ''' editCol, and a layoutSuspended counter. RefreshView only marks the scroll bars dirty and
    ''' invalidates, so OnPaint brings them up to date before drawing.
    ''' </summary>
    Public Class FpSpread
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Event CellClick As CellClickEventHandler
        Public Event CellDoubleClick As CellClickEventHandler
        Public Event LeaveCell As LeaveCellEventHandler
        Public Event EnterCell As EnterCellEventHandler
        Public Event Change As ChangeEventHandler
        Public Event ButtonClicked As EditorNotifyEventHandler
        Public Event EditModeOn As EventHandler
        Public Event EditModeOff As EventHandler
        Public Event AutoSortingColumn As AutoSortingColumnEventHandler
        Public Event AutoSortedColumn As AutoSortedColumnEventHandler
        Public Event TextTipFetch As TextTipFetchEventHandler

        Private ReadOnly sheetList As SheetViewCollection
        Private activeIndex As Integer
        Private ReadOnly viewObj As SpreadView
        Private ReadOnly vScroll As New VScrollBar
        Private ReadOnly hScroll As New HScrollBar
        Private ReadOnly tip As New ToolTip
        Private editor As TextBox
        Private editRow, editCol As Integer
        Private editSheet As SheetView
        Private topRow, leftCol As Integer
        Private layoutSuspended As Integer
        Private ReadOnly inputMaps As New Dictionary(Of InputMapMode, InputMap)
        Private lastTipCell As Point = New Point(-2, -2)
        Friend PreviewDialog As PrintPreviewDialog

        Public Property AllowCellOverflow As Boolean
        ''' <summary>
        ''' AllowUndo, AllowUserZoom and AutoClipboard are stored but never read in this class, so
        ''' Ctrl+Z, Ctrl+wheel zoom and the clipboard keys do nothing here, unlike FarPoint Spread,
        ''' which handles them when these are on.
        ''' </summary>
        Public Property AllowUndo As Boolean = True
        Public Property AllowUserZoom As Boolean = True
        Public Property AutoClipboard As Boolean = True
        Public Property AutoImeMode As Boolean = True
        Public Property BorderCollapse As BorderCollapse
        Public Property ButtonDrawMode As ButtonDrawModes
        Public Property ClipboardOptions As ClipboardOptions
        Public Property ColumnSplitBoxPolicy As SplitBoxPolicy
        Public Property RowSplitBoxPolicy As SplitBoxPolicy
        Public Property EditModePermanent As Boolean
        Public Property EditModeReplace As Boolean
        Public Property FocusRenderer As Object
        Public Property MoveActiveOnFocus As Boolean = True
        Public Property SelectionBlockOptions As SelectionBlockOptions = SelectionBlockOptions.Cells Or SelectionBlockOptions.Rows Or SelectionBlockOptions.Columns
        Public Property Skin As SpreadSkin
        Public Property TabStripPolicy As TabStripPolicy
        Public Property TabStripRatio As Double = 0.5
        Public Property VisualStyles As VisualStyles
        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
        Public Property VerticalScrollBarPolicy As ScrollBarPolicy
        Public ReadOnly Property HorizontalScrollBar As New ScrollBarSettings
        Public ReadOnly Property VerticalScrollBar As New ScrollBarSettings
        Public Property TitleInfo As New TitleInfo
        Public Property NamedStyles As New NamedStyleCollection
        Public Property ScrollBarTrackPolicy As Integer

        Public Sub New()
            sheetList = New SheetViewCollection(Me)
            viewObj = New SpreadView(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.Selectable Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            BackColor = SystemColors.Control
            vScroll.Dock = DockStyle.Right
            hScroll.Dock = DockStyle.Bottom
            Controls.Add(vScroll)
            Controls.Add(hScroll)
            AddHandler vScroll.ValueChanged, Sub() SetTopRowInternal(vScroll.Value)
            AddHandler hScroll.ValueChanged, Sub() SetLeftColInternal(hScroll.Value)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
            layoutSuspended += 1
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            layoutSuspended = Math.Max(0, layoutSuspended - 1)
            RefreshView()
        End Sub

        Public ReadOnly Property Sheets As SheetViewCollection
            Get
                Return sheetList
            End Get
        End Property
        Public Property ActiveSheetIndex As Integer
            Get
                Return activeIndex
            End Get
            Set(ByVal value As Integer)
                If value <> activeIndex Then StopCellEditing()
                activeIndex = value
                topRow = 0 : leftCol = 0
                RefreshView()
            End Set
        End Property
        Public Property ActiveSheet As SheetView
            Get
                If activeIndex >= 0 AndAlso activeIndex < sheetList.Count Then Return sheetList(activeIndex)
                Return Nothing
            End Get
            Set(ByVal value As SheetView)
                Dim i = sheetList.IndexOf(value)
                If i >= 0 Then ActiveSheetIndex = i
            End Set
        End Property
        ''' <summary>
        ''' Always gives the plain TextBox editor, or Nothing when no cell is being edited, unlike
        ''' FarPoint Spread, where the editing control comes from the edited cell's type.
        ''' </summary>
        Public ReadOnly Property EditingControl As Control
            Get
                Return editor
            End Get
        End Property

        Public Function GetInputMap(ByVal mode As InputMapMode) As InputMap
            If Not inputMaps.ContainsKey(mode) Then inputMaps(mode) = New InputMap
            Return inputMaps(mode)
        End Function
        Private Function KeyDisabled(ByVal keyData As Keys) As Boolean
            For Each m In inputMaps.Values
                If m.IsDisabled(keyData) Then Return True
            Next
            Return False
        End Function

        ' ---- layout ----
        Friend Sub SheetChanged(ByVal sheet As SheetView)
            If sheet Is editSheet AndAlso editRow >= sheet.RowCount Then CancelCellEditing()   ' the edited row is gone with its editor
            If sheet Is ActiveSheet Then RefreshView()
        End Sub
        Public Shadows Sub SuspendLayout()
            layoutSuspended += 1
            MyBase.SuspendLayout()
        End Sub
        Public Shadows Sub ResumeLayout()
            ResumeLayout(True)
        End Sub
        Public Shadows Sub ResumeLayout(ByVal performLayout As Boolean)
            layoutSuspended = Math.Max(0, layoutSuspended - 1)
            MyBase.ResumeLayout(performLayout)
            RefreshView()
        End Sub
        ' Scroll bars are brought up to date at the next paint, so filling many cells stays cheap.
        Private Sub RefreshView()
            If layoutSuspended > 0 Then Return
            scrollDirty = True
            Invalidate()
        End Sub
        Private scrollDirty As Boolean
        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            UpdateScrollBars()
        End Sub

        Private Function ShowTabs() As Boolean
            If TabStripPolicy = TabStripPolicy.Never Then Return False
            Return TabStripPolicy = TabStripPolicy.Always OrElse sheetList.Count > 1
        End Function
        Private Const TabHeight As Integer = 20

        Private Sub UpdateScrollBars()
            Dim sh = ActiveSheet
            If sh Is Nothing Then Return
            vScroll.Visible = VerticalScrollBarPolicy <> ScrollBarPolicy.Never
            hScroll.Visible = HorizontalScrollBarPolicy <> ScrollBarPolicy.Never OrElse ShowTabs()
            vScroll.Minimum = 0 : hScroll.Minimum = 0
            vScroll.Maximum = Math.Max(0, sh.RowCount - 1) : vScroll.LargeChange = Math.Max(1, VisibleRowCapacity())
            hScroll.Maximum = Math.Max(0, sh.ColumnCount - 1) : hScroll.LargeChange = 1
            If topRow > vScroll.Maximum Then topRow = vScroll.Maximum
            If leftCol > hScroll.Maximum Then leftCol = hScroll.Maximum
            vScroll.Value = Math.Max(0, Math.Min(topRow, vScroll.Maximum))
            hScroll.Value = Math.Max(0, Math.Min(leftCol, hScroll.Maximum))
            If ShowTabs() Then
                hScroll.Dock = DockStyle.None
                Dim tw = CInt(DataWidth() * Math.Max(0.1, Math.Min(0.9, TabStripRatio)))
                hScroll.Bounds = New Rectangle(tw, ClientSize.Height - TabHeight, DataWidth() - tw, TabHeight)
            Else
                hScroll.Dock = DockStyle.Bottom
            End If
        End Sub
        Private Function DataWidth() As Integer
            Return ClientSize.Width - If(VerticalScrollBarPolicy <> ScrollBarPolicy.Never, vScroll.Width, 0)
        End Function
        Private Function DataBottom() As Integer
            Return ClientSize.Height - If(HorizontalScrollBarPolicy <> ScrollBarPolicy.Never OrElse ShowTabs(), Math.Max(hScroll.Height, If(ShowTabs(), TabHeight, 0)), 0)
        End Function
        Private Function VisibleRowCapacity() As Integer
            Dim sh = ActiveSheet
            If sh Is Nothing Then Return 1
            Return Math.Max(1, CInt((DataBottom() - HeaderHeight(sh)) / Math.Max(1.0F, sh.Rows.DefaultHeight)))
        End Function
        Private Sub SetTopRowInternal(ByVal v As Integer)
            If v <> topRow Then topRow = v : Invalidate()
        End Sub
        Private Sub SetLeftColInternal(ByVal v As Integer)
            If v <> leftCol Then leftCol = v : Invalidate()
        End Sub

        Friend Shared Function HeaderHeight(ByVal sh As SheetView) As Integer
            If Not sh.ColumnHeaderVisible OrElse Not sh.ColumnHeader.Visible Then Return 0
            Dim h = 0
            For i = 0 To sh.ColumnHeader.RowCount - 1
                h += CInt(sh.ColumnHeader.Rows(i).Height)
            Next
            Return h
        End Function
        Friend Shared Function RowHeaderWidth(ByVal sh As SheetView) As Integer
            If Not sh.RowHeaderVisible OrElse Not sh.RowHeader.Visible Then Return 0
            Dim w = 0
            For i = 0 To sh.RowHeader.Columns.Count - 1
                If sh.RowHeader.Columns(i).Visible Then w += CInt(sh.RowHeader.Columns(i).Width)
            Next
            Return w
        End Function

        ' Visible columns/rows with their pixel start, frozen ones first.
        Friend Shared Function ColumnPositions(ByVal sh As SheetView, ByVal x0 As Integer, ByVal firstCol As Integer, ByVal maxX As Integer) As List(Of KeyValuePair(Of Integer, Integer))
            Dim res As New List(Of KeyValuePair(Of Integer, Integer))
            Dim x = x0
            Dim c = 0
            Do While c < sh.ColumnCount AndAlso x < maxX
                If c >= sh.FrozenColumnCount AndAlso c < sh.FrozenColumnCount + firstCol Then c = sh.FrozenColumnCount + firstCol : Continue Do
                Dim col = sh.Columns(c)
                If col.Visible AndAlso col.Width > 0 Then
                    res.Add(New KeyValuePair(Of Integer, Integer)(c, x))
                    x += CInt(col.Width)
                End If
                c += 1
            Loop
            res.Add(New KeyValuePair(Of Integer, Integer)(-1, x))
            Return res
        End Function
        Friend Shared Function RowPositions(ByVal sh As SheetView, ByVal y0 As Integer, ByVal firstRow As Integer, ByVal maxY As Integer) As List(Of KeyValuePair(Of Integer, Integer))
            Dim res As New List(Of KeyValuePair(Of Integer, Integer))
            Dim y = y0
            Dim r = 0
            Do While r < sh.RowCount AndAlso y < maxY
                If r >= sh.FrozenRowCount AndAlso r < sh.FrozenRowCount + firstRow Then r = sh.FrozenRowCount + firstRow : Continue Do
                Dim row = sh.Rows(r)
                Dim h = If(row.HeightValue < 0, sh.Rows.DefaultHeight, row.Height)
                If row.Visible AndAlso h > 0 Then
                    res.Add(New KeyValuePair(Of Integer, Integer)(r, y))
                    y += CInt(h)
                End If
                r += 1
            Loop
            res.Add(New KeyValuePair(Of Integer, Integer)(-1, y))
            Return res
        End Function

        ' ---- painting ----
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If scrollDirty Then scrollDirty = False : UpdateScrollBars()
            Dim sh = ActiveSheet
            Dim g = e.Graphics
            g.Clear(If(BackColor = Color.Transparent, SystemColors.Control, BackColor))
            If sh Is Nothing Then Return
            Dim area As New Rectangle(0, 0, DataWidth(), DataBottom())
            Dim st = g.Save()
            g.SetClip(area)
            GridPainter.Draw(g, Me, sh, area, topRow, leftCol, True, Focused OrElse editor IsNot Nothing)
            g.Restore(st)
            If ShowTabs() Then DrawTabs(g)
        End Sub

        Private Function TabRects() As List(Of Rectangle)
            Dim res As New List(Of Rectangle)
            Dim x = 2
            Dim y = ClientSize.Height - TabHeight
            For Each s In sheetList
                Dim w = If(s.Visible, TextRenderer.MeasureText(s.SheetName, Font).Width + 12, 0)
                res.Add(New Rectangle(x, y, w, TabHeight - 2))
                x += w
            Next
            Return res
        End Function
        Private Sub DrawTabs(ByVal g As Graphics)
            Dim rects = TabRects()
            For i = 0 To rects.Count - 1
                If Not sheetList(i).Visible Then Continue For
                Dim r = rects(i)
                g.FillRectangle(If(i = activeIndex, Brushes.White, SystemBrushes.Control), r)
                g.DrawRectangle(Pens.Gray, r)
                TextRenderer.DrawText(g, sheetList(i).SheetName, Font, r, Color.Black, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            Next
        End Sub

        ' ---- hit testing ----
        Friend Enum HitArea
            None
            Cell
            ColumnHeader
            RowHeader
            Corner
            Tab
        End Enum
        Private Function HitTest(ByVal p As Point, ByRef row As Integer, ByRef col As Integer) As HitArea
            row = -1 : col = -1
            Dim sh = ActiveSheet
            If sh Is Nothing Then Return HitArea.None
            If ShowTabs() AndAlso p.Y >= ClientSize.Height - TabHeight Then
                Dim rects = TabRects()
                For i = 0 To rects.Count - 1
                    If rects(i).Contains(p) Then col = i : Return HitArea.Tab
                Next
                Return HitArea.None
            End If
            If p.X >= DataWidth() OrElse p.Y >= DataBottom() Then Return HitArea.None
            Dim hh = HeaderHeight(sh), rw = RowHeaderWidth(sh)
            Dim cols = ColumnPositions(sh, rw, leftCol, DataWidth())
            For i = 0 To cols.Count - 2
                If p.X >= cols(i).Value AndAlso p.X < cols(i + 1).Value Then col = cols(i).Key
            Next
            If p.Y < hh Then
                Dim y = 0
                For i = 0 To sh.ColumnHeader.RowCount - 1
                    y += CInt(sh.ColumnHeader.Rows(i).Height)
                    If p.Y < y Then row = i : Exit For
                Next
                Return If(p.X < rw, HitArea.Corner, If(col >= 0, HitArea.ColumnHeader, HitArea.None))
            End If
            Dim rows = RowPositions(sh, hh, topRow, DataBottom())
            For i = 0 To rows.Count - 2
                If p.Y >= rows(i).Value AndAlso p.Y < rows(i + 1).Value Then row = rows(i).Key
            Next
            If row < 0 Then Return HitArea.None
            If p.X < rw Then Return HitArea.RowHeader
            ' a click anywhere in a span hits the span's anchor cell, as the painter draws it
            Dim r0 = row, c0 = col, hr = rows.FindIndex(Function(k) k.Key = r0), hc = cols.FindIndex(Function(k) k.Key = c0)
            For a = 0 To hr
                For b = 0 To hc
                    Dim cell = sh.Cells(rows(a).Key, cols(b).Key)
                    If a + cell.RowSpan > hr AndAlso b + cell.ColumnSpan > hc Then row = rows(a).Key : col = cols(b).Key : Return HitArea.Cell
                Next
            Next
            Return If(col >= 0, HitArea.Cell, HitArea.None)
        End Function

        Friend Function CellBounds(ByVal row As Integer, ByVal col As Integer) As Rectangle
            Dim sh = ActiveSheet
            Dim hh = HeaderHeight(sh), rw = RowHeaderWidth(sh)
            Dim cols = ColumnPositions(sh, rw, leftCol, DataWidth())
            Dim rows = RowPositions(sh, hh, topRow, DataBottom())
            Dim ci = cols.FindIndex(Function(k) k.Key = col), ri = rows.FindIndex(Function(k) k.Key = row)
            If ci < 0 OrElse ri < 0 Then Return Rectangle.Empty
            Dim cell = sh.Cells(row, col)
            Dim ce = Math.Min(cols.Count - 1, ci + Math.Max(1, cell.ColumnSpan)), re = Math.Min(rows.Count - 1, ri + Math.Max(1, cell.RowSpan))
            Return New Rectangle(cols(ci).Value, rows(ri).Value, cols(ce).Value - cols(ci).Value, rows(re).Value - rows(ri).Value)
        End Function

        ' ---- mouse ----
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If Not Focused AndAlso editor Is Nothing Then Focus()
            Dim r, c As Integer
            Dim hit = HitTest(e.Location, r, c)
            Dim sh = ActiveSheet
            Select Case hit
                Case HitArea.Tab
                    ActiveSheetIndex = c
                Case HitArea.ColumnHeader
                    StopCellEditing()
                    Dim ce As New CellClickEventArgs(viewObj, r, c, e.X, e.Y, e.Button, True, False)
                    RaiseEvent CellClick(Me, ce)
                    If Not ce.Cancel AndAlso e.Button = MouseButtons.Left AndAlso sh.Columns(c).AllowAutoSort Then
                        AutoSort(sh, c)
                    ElseIf Not ce.Cancel AndAlso e.Button = MouseButtons.Left AndAlso (SelectionBlockOptions And SelectionBlockOptions.Columns) <> 0 AndAlso sh.OperationMode = OperationMode.Normal Then
                        sh.Selections.Clear()
                        sh.Selections.Add(New CellRange(-1, c, -1, 1))
                        Invalidate()
                    End If
                Case HitArea.RowHeader, HitArea.Cell
                    StopCellEditing()
                    Dim ce As New CellClickEventArgs(viewObj, r, c, e.X, e.Y, e.Button, False, hit = HitArea.RowHeader)
                    RaiseEvent CellClick(Me, ce)
                    If ce.Cancel Then Return
                    If hit = HitArea.RowHeader Then c = Math.Max(0, Math.Min(sh.ActiveColumnIndex, sh.ColumnCount - 1))
                    If Not MoveActiveCell(r, c) Then Return
                    SelectForClick(sh, r, c, hit = HitArea.RowHeader)
                    If hit = HitArea.Cell AndAlso e.Button = MouseButtons.Left Then
                        CellAction(sh, r, c)
                        If EditModePermanent Then StartCellEditing(Nothing, False)
                    End If
            End Select
        End Sub

        ' The clicked cell (or its row) becomes the selection; Ctrl adds a range, Shift extends from the anchor.
        Private Sub SelectForClick(ByVal sh As SheetView, ByVal r As Integer, ByVal c As Integer, ByVal wholeRow As Boolean)
            Dim canMulti = sh.SelectionPolicy <> SelectionPolicy.Single AndAlso sh.OperationMode <> OperationMode.SingleSelect AndAlso sh.OperationMode <> OperationMode.RowMode
            Dim ctrl = canMulti AndAlso sh.SelectionPolicy = SelectionPolicy.MultiRange AndAlso (ModifierKeys And Keys.Control) <> 0
            Dim shift = canMulti AndAlso (ModifierKeys And Keys.Shift) <> 0 AndAlso anchorRow >= 0
            Dim rows = wholeRow OrElse sh.OperationMode <> OperationMode.Normal OrElse sh.SelectionUnit = SelectionUnit.Row
            If shift AndAlso sh.Selections.Count > 0 Then sh.Selections.RemoveAt(sh.Selections.Count - 1) Else If Not ctrl Then sh.Selections.Clear()
            If Not shift Then anchorRow = r : anchorCol = c
            Dim r1 = Math.Min(anchorRow, r), c1 = Math.Min(anchorCol, c)
            If Not shift Then r1 = r : c1 = c
            Dim rc = If(shift, Math.Abs(anchorRow - r) + 1, 1), cc = If(shift, Math.Abs(anchorCol - c) + 1, 1)
            sh.Selections.Add(If(rows, New CellRange(r1, -1, rc, -1), New CellRange(r1, c1, rc, cc)))
            Invalidate()
        End Sub
        Private anchorRow As Integer = -1, anchorCol As Integer = -1

        ' Button cells raise ButtonClicked; check boxes toggle and raise ButtonClicked and Change.
        Private Sub CellAction(ByVal sh As SheetView, ByVal r As Integer, ByVal c As Integer)
            Dim ct = sh.EffectiveCellType(sh.Data, r, c)
            If TypeOf ct Is ButtonCellType Then
                If sh.Protect AndAlso sh.EffectiveLocked(sh.Data, r, c) Then Return
                RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(viewObj, Nothing, r, c))
            ElseIf TypeOf ct Is CheckBoxCellType Then
                If sh.IsReadOnlyCell(r, c) Then Return
                Dim v = sh.GetValue(r, c)
                Dim b As Boolean
                Try
                    b = CBool(If(v, False))
                Catch ex As InvalidCastException
                    b = False
                End Try
                sh.SetValue(r, c, Not b)
                RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs(viewObj, Nothing, r, c))
                RaiseEvent Change(Me, New ChangeEventArgs(viewObj, r, c))
            End If
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            Dim r, c As Integer
            Dim hit = HitTest(e.Location, r, c)
            If hit <> HitArea.Cell AndAlso hit <> HitArea.ColumnHeader AndAlso hit <> HitArea.RowHeader Then Return
            Dim ce As New CellClickEventArgs(viewObj, r, c, e.X, e.Y, e.Button, hit = HitArea.ColumnHeader, hit = HitArea.RowHeader)
            RaiseEvent CellDoubleClick(Me, ce)
            If ce.Cancel OrElse hit <> HitArea.Cell Then Return
            Dim ct = ActiveSheet.EffectiveCellType(ActiveSheet.Data, r, c)
            If Not (TypeOf ct Is ButtonCellType OrElse TypeOf ct Is CheckBoxCellType) Then StartCellEditing(Nothing, False)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim r, c As Integer
            Dim hit = HitTest(e.Location, r, c)
            Dim p = New Point(c, If(hit = HitArea.Cell OrElse hit = HitArea.ColumnHeader, r, -2))
            If hit = HitArea.ColumnHeader Then p.Y = -1 - r - 10
            If p = lastTipCell Then Return
            lastTipCell = p
            tip.Hide(Me)
            If hit <> HitArea.Cell AndAlso hit <> HitArea.ColumnHeader Then Return
            Dim sh = ActiveSheet
            Dim text = If(hit = HitArea.Cell, sh.GetText(r, c), sh.HeaderText(sh.ColumnHeader, r, c, False))
            Dim bounds = If(hit = HitArea.Cell, CellBounds(r, c), Rectangle.Empty)
            Dim overflow = hit = HitArea.Cell AndAlso text <> "" AndAlso TextRenderer.MeasureText(text, sh.EffectiveFont(sh.Data, r, c)).Width > bounds.Width
            Dim te As New TextTipFetchEventArgs(viewObj, r, c, hit = HitArea.ColumnHeader, False, text, overflow)
            RaiseEvent TextTipFetch(Me, te)
            If te.ShowTip AndAlso Not String.IsNullOrEmpty(te.TipText) Then
                tip.ForeColor = viewObj.TextTipAppearance.ForeColor
                tip.BackColor = viewObj.TextTipAppearance.BackColor
                tip.Show(te.TipText, Me, e.X + 12, e.Y + 16, 5000)
            ElseIf hit = HitArea.Cell AndAlso Not String.IsNullOrEmpty(sh.Cells(r, c).Note) Then
                tip.Show(sh.Cells(r, c).Note, Me, bounds.Right, bounds.Top, 5000)
            End If
        End Sub

        ' ---- active cell ----
        ' Moves the active cell, raising LeaveCell (which may cancel) and EnterCell.
        Friend Function MoveActiveCell(ByVal r As Integer, ByVal c As Integer) As Boolean
            Dim sh = ActiveSheet
            If sh Is Nothing Then Return False
            If r = sh.ActiveRowIndex AndAlso c = sh.ActiveColumnIndex Then Return True
            If Not sh.Columns(c).CanFocus OrElse Not sh.Cells(r, c).CanFocus Then
                If sh.OperationMode = OperationMode.Normal Then Return False
                c = sh.ActiveColumnIndex
            End If
            StopCellEditing()
            Dim le As New LeaveCellEventArgs(viewObj, sh.ActiveRowIndex, sh.ActiveColumnIndex, r, c)
            RaiseEvent LeaveCell(Me, le)
            If le.Cancel Then Return False
            sh.SetActiveCell(r, c)
            ShowActiveCell(VerticalPosition.Nearest, HorizontalPosition.Nearest)
            RaiseEvent EnterCell(Me, New EnterCellEventArgs(viewObj, r, c))
            Return True
        End Function

        Public Sub ShowActiveCell(ByVal vertical As VerticalPosition, ByVal horizontal As HorizontalPosition)
            Dim sh = ActiveSheet
            If sh Is Nothing Then Return
            Dim r = sh.ActiveRowIndex - sh.FrozenRowCount
            Dim cap = VisibleRowCapacity() - sh.FrozenRowCount - 1
            If r >= 0 Then
                If vertical = VerticalPosition.Top OrElse r < topRow Then
                    topRow = r
                ElseIf r > topRow + cap Then
                    topRow = Math.Max(0, r - cap)
                End If
            End If
            Dim c = sh.ActiveColumnIndex - sh.FrozenColumnCount
            If c >= 0 Then
                If horizontal = HorizontalPosition.Left OrElse c < leftCol Then
                    leftCol = c
                Else
                    Do While leftCol < c
                        Dim cols = ColumnPositions(sh, RowHeaderWidth(sh), leftCol, DataWidth() + 20000)
                        Dim i = cols.FindIndex(Function(k) k.Key = sh.ActiveColumnIndex)
                        If i < 0 OrElse cols(i + 1).Value <= DataWidth() Then Exit Do
                        leftCol += 1
                    Loop
                End If
            End If
            RefreshView()
        End Sub
        ''' <summary>
        ''' The viewport argument is ignored here because this stub keeps a single topRow, unlike
        ''' FarPoint Spread, which tracks a top row for each split viewport.
        ''' </summary>
        Public Function GetViewportTopRow(ByVal viewport As Integer) As Integer
            Return topRow + If(ActiveSheet Is Nothing, 0, ActiveSheet.FrozenRowCount)
        End Function
        Public Sub SetViewportTopRow(ByVal viewport As Integer, ByVal row As Integer)
            topRow = Math.Max(0, row - If(ActiveSheet Is Nothing, 0, ActiveSheet.FrozenRowCount))
            RefreshView()
        End Sub
        Public Sub SetViewportTopRow(ByVal rowViewport As Integer, ByVal columnViewport As Integer, ByVal row As Integer)
            SetViewportTopRow(rowViewport, row)
        End Sub
        Public Sub SetViewportLeftColumn(ByVal viewport As Integer, ByVal column As Integer)
            leftCol = Math.Max(0, column - If(ActiveSheet Is Nothing, 0, ActiveSheet.FrozenColumnCount))
            RefreshView()
        End Sub
        Public Sub SetViewportLeftColumn(ByVal rowViewport As Integer, ByVal columnViewport As Integer, ByVal column As Integer)
            SetViewportLeftColumn(columnViewport, column)
        End Sub
        ''' <summary>
        ''' Empty body in this stub, unlike FarPoint Spread, which makes the given viewport the
        ''' active one.
        ''' </summary>
        Public Sub SetActiveViewport(ByVal sheet As Integer, ByVal rowViewport As Integer, ByVal columnViewport As Integer)
        End Sub

        ' ---- sorting ----
        Private Sub AutoSort(ByVal sh As SheetView, ByVal c As Integer)
            Dim asc = sh.Columns(c).SortIndicator <> SortIndicator.Ascending
            Dim se As New AutoSortingColumnEventArgs(sh, c, asc)
            RaiseEvent AutoSortingColumn(Me, se)
            If se.Cancel Then Invalidate() : Return
            sh.SortRows(0, sh.RowCount, {New SortInfo(c, se.Ascending)})
            For Each col In sh.Columns.List
                col.SortIndicator = SortIndicator.None
            Next
            If se.ShowSortIndicator Then sh.Columns(c).SortIndicator = If(se.Ascending, SortIndicator.Ascending, SortIndicator.Descending)
            RaiseEvent AutoSortedColumn(Me, New AutoSortedColumnEventArgs(sh, c, se.Ascending, se.ShowSortIndicator))
            Invalidate()
        End Sub

        ' ---- editing ----
        Public Sub StartCellEditing(ByVal e As EventArgs, ByVal selectAll As Boolean)
            Dim sh = ActiveSheet
            If sh Is Nothing OrElse editor IsNot Nothing Then Return
            Dim r = sh.ActiveRowIndex, c = sh.ActiveColumnIndex
            If r < 0 OrElse r >= sh.RowCount OrElse c < 0 OrElse c >= sh.ColumnCount Then Return
            If sh.IsReadOnlyCell(r, c) Then Return
            Dim ct = sh.EffectiveCellType(sh.Data, r, c)
            If TypeOf ct Is ButtonCellType OrElse TypeOf ct Is CheckBoxCellType Then Return
            ShowActiveCell(VerticalPosition.Nearest, HorizontalPosition.Nearest)
            Dim b = CellBounds(r, c)
            If b.IsEmpty Then Return
            ' Every editable cell type gets a plain TextBox here, unlike FarPoint Spread, where
            ' cell types such as combo boxes supply their own editor control.
            editor = New TextBox With {.BorderStyle = BorderStyle.None, .Font = sh.EffectiveFont(sh.Data, r, c)}
            Dim tct = TryCast(ct, TextCellType)
            If tct IsNot Nothing Then editor.Multiline = tct.Multiline : editor.WordWrap = tct.WordWrap
            Dim ect = TryCast(ct, EditBaseCellType)
            If ect IsNot Nothing AndAlso ect.MaxLength > 0 Then editor.MaxLength = ect.MaxLength
            editor.Bounds = New Rectangle(b.X + 1, b.Y + 1, Math.Max(4, b.Width - 2), Math.Max(4, b.Height - 2))
            editor.Text = If(TypeOf ct Is NumberCellType AndAlso sh.GetValue(r, c) IsNot Nothing, Convert.ToString(sh.GetValue(r, c)), sh.GetText(r, c))
            editRow = r : editCol = c : editSheet = sh
            AddHandler editor.KeyDown, AddressOf EditorKeyDown
            AddHandler editor.Leave, Sub() If editor IsNot Nothing AndAlso Not ContainsFocus Then StopCellEditing()
            Controls.Add(editor)
            editor.Focus()
            If selectAll OrElse EditModeReplace Then editor.SelectAll() Else editor.SelectionStart = editor.TextLength
            RaiseEvent EditModeOn(Me, EventArgs.Empty)
        End Sub

        ' Commits the editor's text through the cell type, raises Change when the value changed, then EditModeOff.
        Public Function StopCellEditing() As Boolean
            If editor Is Nothing Then Return False
            Dim ed = editor
            Dim sh = editSheet
            Dim oldText = sh.GetText(editRow, editCol)
            If ed.Text <> oldText Then
                sh.Cells(editRow, editCol).Text = ed.Text
            End If
            RaiseEvent EditModeOff(Me, EventArgs.Empty)
            editor = Nothing
            Controls.Remove(ed)
            ed.Dispose()
            If ed.Text <> oldText Then RaiseEvent Change(Me, New ChangeEventArgs(viewObj, editRow, editCol))
            Invalidate()
            If Not Focused Then Focus()
            Return True
        End Function
        Private Sub CancelCellEditing()
            If editor Is Nothing Then Return
            Dim ed = editor
            RaiseEvent EditModeOff(Me, EventArgs.Empty)
            editor = Nothing
            Controls.Remove(ed)
            ed.Dispose()
            Invalidate()
        End Sub

        Private Sub EditorKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            Select Case e.KeyCode
                Case Keys.Escape
                    e.Handled = True : CancelCellEditing()
                Case Keys.Enter, Keys.Return
                    If KeyDisabled(e.KeyData) Then Return
                    If editor IsNot Nothing AndAlso editor.Multiline AndAlso e.Alt Then Return
                    e.Handled = True : e.SuppressKeyPress = True
                    StopCellEditing()
                    MoveBy(1, 0)
                Case Keys.Tab
                    e.Handled = True : StopCellEditing() : MoveBy(0, If(e.Shift, -1, 1))
                Case Keys.Up, Keys.Down
                    If editor IsNot Nothing AndAlso editor.Multiline Then Return
                    e.Handled = True : StopCellEditing() : MoveBy(If(e.KeyCode = Keys.Up, -1, 1), 0)
            End Select
        End Sub

        ' ---- keyboard ----
        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Enter, Keys.Tab, Keys.Home, Keys.End, Keys.PageUp, Keys.PageDown
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled OrElse KeyDisabled(e.KeyData) Then Return
            Dim sh = ActiveSheet
            If sh Is Nothing Then Return
            Select Case e.KeyCode
                Case Keys.Up : MoveBy(-1, 0)
                Case Keys.Down, Keys.Enter : MoveBy(1, 0)
                Case Keys.Left : MoveBy(0, -1)
                Case Keys.Right, Keys.Tab : MoveBy(0, If(e.Shift, -1, 1))
                Case Keys.PageDown : MoveBy(VisibleRowCapacity(), 0)
                Case Keys.PageUp : MoveBy(-VisibleRowCapacity(), 0)
                Case Keys.Home : MoveTo(If(e.Control, 0, sh.ActiveRowIndex), 0)
                Case Keys.End : MoveTo(If(e.Control, sh.RowCount - 1, sh.ActiveRowIndex), sh.ColumnCount - 1)
                Case Keys.F2 : StartCellEditing(Nothing, False)
                Case Keys.Space
                    CellAction(sh, sh.ActiveRowIndex, sh.ActiveColumnIndex)
                Case Keys.Delete
                    If Not sh.IsReadOnlyCell(sh.ActiveRowIndex, sh.ActiveColumnIndex) AndAlso sh.GetValue(sh.ActiveRowIndex, sh.ActiveColumnIndex) IsNot Nothing Then
                        sh.SetValue(sh.ActiveRowIndex, sh.ActiveColumnIndex, Nothing)
                        RaiseEvent Change(Me, New ChangeEventArgs(viewObj, sh.ActiveRowIndex, sh.ActiveColumnIndex))
                    End If
                Case Else
                    Return
            End Select
            e.Handled = True
        End Sub

        ' A typed character starts editing with that character (replacing the text).
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse editor IsNot Nothing OrElse Char.IsControl(e.KeyChar) Then Return
            StartCellEditing(Nothing, True)
            If editor IsNot Nothing Then
                editor.SelectedText = e.KeyChar
                e.Handled = True
            End If
        End Sub

        Private Sub MoveBy(ByVal dr As Integer, ByVal dc As Integer)
            Dim sh = ActiveSheet
            If sh Is Nothing OrElse sh.RowCount = 0 OrElse sh.ColumnCount = 0 Then Return
            Dim r = sh.ActiveRowIndex, c = sh.ActiveColumnIndex
            If dr <> 0 Then
                Dim stepR = Math.Sign(dr)
                For i = 1 To Math.Abs(dr)
                    Dim nr = r + stepR
                    Do While nr >= 0 AndAlso nr < sh.RowCount AndAlso Not sh.Rows(nr).Visible : nr += stepR : Loop
                    If nr < 0 OrElse nr >= sh.RowCount Then Exit For
                    r = nr
                Next
            End If
            If dc <> 0 Then
                Dim nc = c + dc
                Do While nc >= 0 AndAlso nc < sh.ColumnCount AndAlso (Not sh.Columns(nc).Visible OrElse Not sh.Columns(nc).CanFocus) : nc += dc : Loop
                If nc >= 0 AndAlso nc < sh.ColumnCount Then c = nc
            End If
            MoveTo(r, c)
        End Sub
        Private Sub MoveTo(ByVal r As Integer, ByVal c As Integer)
            Dim sh = ActiveSheet
            r = Math.Max(0, Math.Min(r, sh.RowCount - 1)) : c = Math.Max(0, Math.Min(c, sh.ColumnCount - 1))
            If MoveActiveCell(r, c) Then
                SelectForClick(sh, r, c, False)
                If EditModePermanent Then StartCellEditing(Nothing, False)
            End If
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub
        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub
        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            Dim sh = ActiveSheet
            If sh Is Nothing Then Return
            topRow = Math.Max(0, Math.Min(Math.Max(0, sh.RowCount - 1), topRow - Math.Sign(e.Delta) * 3))
            RefreshView()
        End Sub

        ' ---- search ----
        ' Looks through the cell texts (and notes/tags when asked) of a block, row by row; found row/column are -1 on a miss.
        Public Function Search(ByVal sheetIndex As Integer, ByVal searchString As String, ByVal matchCase As Boolean, ByVal exactMatch As Boolean, ByVal useRegex As Boolean, ByVal useWildcards As Boolean, ByVal searchNotes As Boolean, ByVal searchTags As Boolean,
                               ByVal rowStart As Integer, ByVal columnStart As Integer, ByVal rowEnd As Integer, ByVal columnEnd As Integer, ByRef rowFound As Integer, ByRef columnFound As Integer) As SearchFoundFlags
            rowFound = -1 : columnFound = -1
            If sheetIndex < 0 OrElse sheetIndex >= sheetList.Count Then Return SearchFoundFlags.None
            Dim sh = sheetList(sheetIndex)
            Dim test = Function(s As String) As Boolean
                           If s Is Nothing Then Return False
                           If useRegex Then Return System.Text.RegularExpressions.Regex.IsMatch(s, searchString, If(matchCase, System.Text.RegularExpressions.RegexOptions.None, System.Text.RegularExpressions.RegexOptions.IgnoreCase))
                           If useWildcards Then Return If(matchCase, s Like searchString, s.ToUpperInvariant() Like searchString.ToUpperInvariant())
                           Dim cmp = If(matchCase, StringComparison.CurrentCulture, StringComparison.CurrentCultureIgnoreCase)
                           Return If(exactMatch, String.Equals(s, searchString, cmp), s.IndexOf(searchString, cmp) >= 0)
                       End Function
            For r = Math.Max(0, rowStart) To Math.Min(rowEnd, sh.RowCount - 1)
                For c = Math.Max(0, columnStart) To Math.Min(columnEnd, sh.ColumnCount - 1)
                    Dim flags = SearchFoundFlags.None
                    If test(sh.GetText(r, c)) Then flags = flags Or SearchFoundFlags.CellText
                    If searchNotes AndAlso test(sh.Cells(r, c).Note) Then flags = flags Or SearchFoundFlags.CellNote
                    If searchTags AndAlso test(Convert.ToString(sh.Data.GetData(r, c, False)?.Tag)) Then flags = flags Or SearchFoundFlags.CellTag
                    If flags <> SearchFoundFlags.None Then
                        rowFound = r : columnFound = c
                        Return flags
                    End If
                Next
            Next
            Return SearchFoundFlags.None
        End Function

        ' ---- printing and export ----
        Public Sub SetPrintPreview(ByVal dialog As PrintPreviewDialog)
            PreviewDialog = dialog
        End Sub
        Public Sub PrintSheet(ByVal sheetIndex As Integer)
            If sheetIndex < 0 OrElse sheetIndex >= sheetList.Count Then Return
            SheetPrinter.Print(Me, sheetList(sheetIndex))
        End Sub

        ''' <summary>
        ''' The flags argument is ignored and True comes back whatever ExcelWriter does, unlike
        ''' FarPoint Spread, which applies the save flags and reports a failed save with False.
        ''' </summary>
        Public Function SaveExcel(ByVal stream As IO.Stream, ByVal flags As FarPoint.Excel.ExcelSaveFlags) As Boolean
            FarPoint.Excel.ExcelWriter.Write(Me, stream)
            Return True
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then tip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
