' Stand-in for FarPoint Spread written for this project: plain GDI+ drawing of a sheet (screen and printer) and printing.
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Namespace Global.FarPoint.Win.Spread

    Friend Module GridPainter

        ' Draws headers and cells of a sheet into area from the given first scrollable row/column; returns the last row drawn.
        Public Function Draw(ByVal g As Graphics, ByVal spread As FpSpread, ByVal sh As SheetView, ByVal area As Rectangle, ByVal topRow As Integer, ByVal leftCol As Integer, ByVal screen As Boolean, ByVal focused As Boolean) As Integer
            Dim hh = FpSpread.HeaderHeight(sh), rw = FpSpread.RowHeaderWidth(sh)
            Dim cols = FpSpread.ColumnPositions(sh, area.X + rw, leftCol, area.Right)
            Dim rows = FpSpread.RowPositions(sh, area.Y + hh, topRow, area.Bottom)
            Dim baseFont = If(spread IsNot Nothing, spread.Font, Control.DefaultFont)
            Dim gridPen As New Pen(If(sh.HorizontalGridLine IsNot Nothing AndAlso sh.HorizontalGridLine.Type <> GridLineType.None, sh.HorizontalGridLine.Color, Color.Empty))
            Dim vGridPen As New Pen(If(sh.VerticalGridLine IsNot Nothing AndAlso sh.VerticalGridLine.Type <> GridLineType.None, sh.VerticalGridLine.Color, Color.Empty))
            Dim covered As New HashSet(Of Long)
            Dim lastRow = -1
            ' data cells
            For ri = 0 To rows.Count - 2
                Dim r = rows(ri).Key
                lastRow = r
                For ci = 0 To cols.Count - 2
                    Dim c = cols(ci).Key
                    If covered.Contains(CLng(r) << 20 Or c) Then Continue For
                    Dim cell = sh.Cells(r, c)
                    Dim cs = Math.Max(1, cell.ColumnSpan), rs = Math.Max(1, cell.RowSpan)
                    Dim ce = Math.Min(cols.Count - 1, ci + cs), re = Math.Min(rows.Count - 1, ri + rs)
                    For a = ri To re - 1
                        For b = ci To ce - 1
                            covered.Add(CLng(rows(a).Key) << 20 Or cols(b).Key)
                        Next
                    Next
                    Dim rect As New Rectangle(cols(ci).Value, rows(ri).Value, cols(ce).Value - cols(ci).Value, rows(re).Value - rows(ri).Value)
                    DrawCell(g, sh, sh.Data, r, c, rect, baseFont, screen, False)
                    If gridPen.Color <> Color.Empty Then g.DrawLine(gridPen, rect.Left, rect.Bottom - 1, rect.Right - 1, rect.Bottom - 1)
                    If vGridPen.Color <> Color.Empty Then g.DrawLine(vGridPen, rect.Right - 1, rect.Top, rect.Right - 1, rect.Bottom - 1)
                    Dim border = TryCast(cell.Border, ComplexBorder)
                    If border IsNot Nothing Then border.Draw(g, rect)
                    If screen AndAlso sh.IsCellSelected(r, c) AndAlso Not (r = sh.ActiveRowIndex AndAlso c = sh.ActiveColumnIndex AndAlso sh.OperationMode = OperationMode.Normal) Then
                        Using b As New SolidBrush(sh.SelectionBackColor)
                            g.FillRectangle(b, rect)
                        End Using
                    End If
                    If screen AndAlso r = sh.ActiveRowIndex AndAlso c = sh.ActiveColumnIndex AndAlso sh.OperationMode <> OperationMode.ReadOnly AndAlso focused Then
                        Using p As New Pen(Color.Black, 2)
                            g.DrawRectangle(p, rect.X + 1, rect.Y + 1, rect.Width - 3, rect.Height - 3)
                        End Using
                    End If
                Next
            Next
            ' column header
            If hh > 0 Then
                Dim y = area.Y
                Dim hcov As New HashSet(Of Long)
                For hr = 0 To sh.ColumnHeader.RowCount - 1
                    Dim h = CInt(sh.ColumnHeader.Rows(hr).Height)
                    For ci = 0 To cols.Count - 2
                        Dim c = cols(ci).Key
                        If hcov.Contains(CLng(hr) << 20 Or c) Then Continue For
                        Dim cell = sh.ColumnHeader.Cells(hr, c)
                        Dim cs = Math.Max(1, cell.ColumnSpan), rs = Math.Max(1, cell.RowSpan)
                        Dim ce = Math.Min(cols.Count - 1, ci + cs)
                        Dim hgt = 0
                        For a = hr To Math.Min(sh.ColumnHeader.RowCount - 1, hr + rs - 1)
                            hgt += CInt(sh.ColumnHeader.Rows(a).Height)
                            For b = ci To ce - 1
                                hcov.Add(CLng(a) << 20 Or cols(b).Key)
                            Next
                        Next
                        Dim rect As New Rectangle(cols(ci).Value, y, cols(ce).Value - cols(ci).Value, hgt)
                        DrawHeaderCell(g, sh, sh.ColumnHeader, hr, c, rect, baseFont, False)
                        If hr = sh.ColumnHeader.RowCount - 1 OrElse hr + rs >= sh.ColumnHeader.RowCount Then
                            Dim col = sh.Columns(c)
                            If col.ShowSortIndicator AndAlso col.SortIndicator <> SortIndicator.None Then DrawSortMark(g, rect, col.SortIndicator = SortIndicator.Ascending)
                        End If
                    Next
                    y += h
                Next
            End If
            ' row header and corner
            If rw > 0 Then
                For ri = 0 To rows.Count - 2
                    Dim rect As New Rectangle(area.X, rows(ri).Value, rw, rows(ri + 1).Value - rows(ri).Value)
                    DrawHeaderCell(g, sh, sh.RowHeader, rows(ri).Key, 0, rect, baseFont, True)
                Next
                If hh > 0 Then
                    Dim rect As New Rectangle(area.X, area.Y, rw, hh)
                    g.FillRectangle(SystemBrushes.Control, rect)
                    g.DrawRectangle(SystemPens.ControlDark, rect.X, rect.Y, rect.Width - 1, rect.Height - 1)
                End If
            End If
            gridPen.Dispose() : vGridPen.Dispose()
            Return lastRow
        End Function

        Private Sub DrawSortMark(ByVal g As Graphics, ByVal rect As Rectangle, ByVal ascending As Boolean)
            Dim x = rect.Right - 10, y = rect.Top + rect.Height \ 2
            Dim pts = If(ascending, {New Point(x - 4, y + 2), New Point(x + 4, y + 2), New Point(x, y - 3)}, {New Point(x - 4, y - 2), New Point(x + 4, y - 2), New Point(x, y + 3)})
            g.FillPolygon(Brushes.DimGray, pts)
        End Sub

        Private Sub DrawHeaderCell(ByVal g As Graphics, ByVal sh As SheetView, ByVal h As SheetHeader, ByVal r As Integer, ByVal c As Integer, ByVal rect As Rectangle, ByVal baseFont As Font, ByVal isRowHeader As Boolean)
            Dim d = h.Grid.GetData(r, c, False)
            Dim back = If(d IsNot Nothing AndAlso Not d.BackColor.IsEmpty, d.BackColor, SystemColors.Control)
            Using b As New SolidBrush(back)
                g.FillRectangle(b, rect)
            End Using
            g.DrawRectangle(SystemPens.ControlDark, rect.X, rect.Y, rect.Width - 1, rect.Height - 1)
            Dim text = sh.HeaderText(h, r, c, isRowHeader)
            Dim font = If(d IsNot Nothing AndAlso d.Font IsNot Nothing, d.Font, baseFont)
            Dim fore = If(d IsNot Nothing AndAlso Not d.ForeColor.IsEmpty, d.ForeColor, SystemColors.ControlText)
            Dim ha = If(d IsNot Nothing AndAlso d.HAlign.HasValue, d.HAlign.Value, CellHorizontalAlignment.Center)
            DrawText(g, text, font, fore, rect, ha, CellVerticalAlignment.Center, True)
        End Sub

        Friend Sub DrawCell(ByVal g As Graphics, ByVal sh As SheetView, ByVal grid As CellGrid, ByVal r As Integer, ByVal c As Integer, ByVal rect As Rectangle, ByVal baseFont As Font, ByVal screen As Boolean, ByVal forPrint As Boolean)
            Dim back = sh.EffectiveBackColor(grid, r, c)
            If back.IsEmpty Then back = sh.AlternatingRows.BackColorFor(r)
            If back.IsEmpty Then back = Color.White
            Using b As New SolidBrush(back)
                g.FillRectangle(b, rect)
            End Using
            Dim ct = sh.EffectiveCellType(grid, r, c)
            Dim fore = sh.EffectiveForeColor(grid, r, c)
            If fore.IsEmpty Then fore = Color.Black
            Dim font = sh.EffectiveFont(grid, r, c)
            If font Is Nothing Then font = baseFont
            Dim ha = sh.EffectiveHAlign(grid, r, c), va = sh.EffectiveVAlign(grid, r, c)
            Dim v = sh.GetValue(r, c)
            If TypeOf ct Is ButtonCellType Then
                Dim bt = DirectCast(ct, ButtonCellType)
                Dim br = Rectangle.Inflate(rect, -2, -2)
                Using b As New SolidBrush(If(bt.ButtonColor.IsEmpty, SystemColors.Control, bt.ButtonColor))
                    g.FillRectangle(b, br)
                End Using
                ControlPaint.DrawBorder3D(g, br, Border3DStyle.Raised)
                Dim text = If(BaseCellType.IsEmptyValue(v), bt.Text, BaseCellType.GeneralText(v))
                DrawText(g, text, font, fore, br, CellHorizontalAlignment.Center, CellVerticalAlignment.Center, True)
                Return
            End If
            If TypeOf ct Is CheckBoxCellType Then
                Dim isOn = False
                Try
                    isOn = Not BaseCellType.IsEmptyValue(v) AndAlso CBool(v)
                Catch ex As InvalidCastException
                End Try
                Dim sz = Math.Min(13, Math.Min(rect.Width, rect.Height) - 2)
                If sz > 3 Then ControlPaint.DrawCheckBox(g, rect.X + (rect.Width - sz) \ 2, rect.Y + (rect.Height - sz) \ 2, sz, sz, If(isOn, ButtonState.Checked Or ButtonState.Flat, ButtonState.Flat))
                Return
            End If
            Dim s = sh.FormatCell(grid, r, c)
            Dim gct = TryCast(ct, GeneralCellType)
            If gct IsNot Nothing AndAlso gct.NegativeRed AndAlso BaseCellType.IsNumber(v) AndAlso Convert.ToDouble(v) < 0 Then fore = Color.Red
            If ha = CellHorizontalAlignment.General Then ha = If(BaseCellType.IsNumber(v) AndAlso Not TypeOf v Is String, CellHorizontalAlignment.Right, CellHorizontalAlignment.Left)
            Dim wrap = (TypeOf ct Is TextCellType AndAlso (DirectCast(ct, TextCellType).WordWrap OrElse DirectCast(ct, TextCellType).Multiline)) OrElse (gct IsNot Nothing AndAlso gct.WordWrap)
            DrawText(g, s, font, fore, rect, ha, va, Not wrap)
            Dim cd = grid.GetData(r, c, False)
            If cd IsNot Nothing AndAlso Not String.IsNullOrEmpty(cd.Note) Then
                ' The note mark is always drawn in red here, and a style's NoteIndicatorColor is
                ' never read; Spread draws the indicator in that color.
                g.FillPolygon(Brushes.Red, {New Point(rect.Right - 6, rect.Top), New Point(rect.Right - 1, rect.Top), New Point(rect.Right - 1, rect.Top + 5)})
            End If
        End Sub

        Friend Sub DrawText(ByVal g As Graphics, ByVal s As String, ByVal font As Font, ByVal fore As Color, ByVal rect As Rectangle, ByVal ha As CellHorizontalAlignment, ByVal va As CellVerticalAlignment, ByVal singleLine As Boolean)
            If String.IsNullOrEmpty(s) Then Return
            Using sf As New StringFormat
                sf.Alignment = If(ha = CellHorizontalAlignment.Right, StringAlignment.Far, If(ha = CellHorizontalAlignment.Center, StringAlignment.Center, StringAlignment.Near))
                sf.LineAlignment = If(va = CellVerticalAlignment.Top, StringAlignment.Near, If(va = CellVerticalAlignment.Bottom, StringAlignment.Far, StringAlignment.Center))
                sf.Trimming = StringTrimming.Character
                If singleLine AndAlso Not s.Contains(vbLf) Then sf.FormatFlags = StringFormatFlags.NoWrap
                ' the printer draws in points scaled back to 1/100 inch (SheetPrinter): the font is enlarged to keep its size
                Dim f As Font = If(g.PageUnit = GraphicsUnit.Point, New Font(font.FontFamily, font.SizeInPoints / SheetPrinter.PointsPerUnit, font.Style, GraphicsUnit.Point), font)
                Using b As New SolidBrush(fore)
                    ' Text is inset by a fixed 2 pixels at the sides and 1 at the top and bottom,
                    ' and the cell's CellPadding is ignored; Spread insets cell content by
                    ' CellPadding.
                    g.DrawString(s, f, b, New RectangleF(rect.X + 2, rect.Y + 1, rect.Width - 4, rect.Height - 2), sf)
                End Using
                If f IsNot font Then f.Dispose()
            End Using
        End Sub
    End Module

    ' Prints a sheet page by page (rows that fit on a page, columns cut at the page width), through the preview dialog when PrintInfo.Preview is set and one was given.
    Friend Class SheetPrinter
        ' points in the 1/100 inch that the page layout is measured in
        Friend Const PointsPerUnit As Single = 0.72F
        Private ReadOnly spread As FpSpread
        Private ReadOnly sheet As SheetView
        Private nextRow As Integer

        Private Sub New(ByVal spread As FpSpread, ByVal sheet As SheetView)
            Me.spread = spread : Me.sheet = sheet
        End Sub

        Public Shared Sub Print(ByVal spread As FpSpread, ByVal sheet As SheetView)
            Dim p As New SheetPrinter(spread, sheet)
            Using doc As New System.Drawing.Printing.PrintDocument
                Dim pi = sheet.PrintInfo
                doc.DocumentName = If(String.IsNullOrEmpty(pi.JobName), sheet.SheetName, pi.JobName)
                If pi.Orientation = PrintOrientation.Landscape Then doc.DefaultPageSettings.Landscape = True
                If pi.PaperSize IsNot Nothing Then doc.DefaultPageSettings.PaperSize = pi.PaperSize
                ' Mono's preview waits forever without a printer, so fail as printing itself would.
                If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count = 0 Then Throw New System.Drawing.Printing.InvalidPrinterException(doc.PrinterSettings)
                AddHandler doc.BeginPrint, Sub() p.nextRow = 0
                AddHandler doc.PrintPage, AddressOf p.PrintPage
                If pi.Preview AndAlso spread.PreviewDialog IsNot Nothing Then
                    spread.PreviewDialog.Document = doc
                    spread.PreviewDialog.ShowDialog()
                ElseIf pi.ShowPrintDialog Then
                    Using dlg As New PrintDialog With {.Document = doc}
                        If dlg.ShowDialog() = DialogResult.OK Then doc.Print()
                    End Using
                Else
                    doc.Print()
                End If
            End Using
        End Sub

        Private Sub PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
            Dim pi = sheet.PrintInfo
            Dim st = e.Graphics.Save()
            Dim zoom = If(pi.ZoomFactor > 0, pi.ZoomFactor, 1.0F)
            ' in points scaled back to 1/100 inch: Mono's print surface drops or misplaces text in 1/100 inch (DrawText enlarges the fonts)
            e.Graphics.PageUnit = GraphicsUnit.Point
            e.Graphics.ScaleTransform(PointsPerUnit, PointsPerUnit)
            e.Graphics.TranslateTransform(e.MarginBounds.X, e.MarginBounds.Y)
            e.Graphics.ScaleTransform(zoom, zoom)
            ' Each page uses the margins from the print document's default page settings.
            ' PrintInfo.Margin, Header, Footer, Centering, PageOrder and PrintType are not
            ' applied, and columns wider than the page are cut off. Spread prints page headers and
            ' footers and carries wide sheets over onto further pages.
            Dim area As New Rectangle(0, 0, CInt(e.MarginBounds.Width / zoom), CInt(e.MarginBounds.Height / zoom))
            Dim saveCH = sheet.ColumnHeaderVisible, saveRH = sheet.RowHeaderVisible
            sheet.ColumnHeaderVisible = pi.ShowColumnHeader <> PrintHeader.Hide AndAlso saveCH
            ' PrintHeader.Inherit hides the row header, and Show cannot make a hidden column
            ' header print. In Spread, Inherit follows the sheet's own header visibility and Show
            ' prints the header.
            sheet.RowHeaderVisible = pi.ShowRowHeader = PrintHeader.Show
            Dim firstScroll = Math.Max(0, nextRow - sheet.FrozenRowCount)
            e.Graphics.SetClip(area)
            Dim last = GridPainter.Draw(e.Graphics, spread, sheet, area, firstScroll, 0, False, False)
            sheet.ColumnHeaderVisible = saveCH : sheet.RowHeaderVisible = saveRH
            e.Graphics.Restore(st)
            ' the last row may be cut at the bottom edge: start the next page with it unless it is the only one
            Dim rows = FpSpread.RowPositions(sheet, FpSpread.HeaderHeight(sheet), firstScroll, area.Bottom)
            If rows.Count >= 2 AndAlso rows(rows.Count - 1).Value > area.Bottom AndAlso rows.Count > 2 Then last = rows(rows.Count - 3).Key
            nextRow = Math.Max(nextRow + 1, last + 1)
            e.HasMorePages = last >= 0 AndAlso nextRow < sheet.RowCount
        End Sub
    End Class

End Namespace
