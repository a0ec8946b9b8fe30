' Stand-in for FarPoint Spread written for this project: SaveExcel writes the sheets as an .xls workbook through NPOI.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace Global.FarPoint.Excel

    Friend Module ExcelWriter

        ' One worksheet per sheet: cell values with their type and display format, spans, column widths, row heights,
        ' back colours, bold fonts and alignment. Headers are not written (as with no save flags); the caller closes the stream.
        Public Sub Write(ByVal spread As FpSpread, ByVal stream As IO.Stream)
            Dim wb As New HSSFWorkbook
            Dim names As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Dim styles As New Dictionary(Of String, ICellStyle)
            Dim fmt = wb.CreateDataFormat()
            For Each sh In spread.Sheets
                Dim name = SafeName(sh.SheetName, names)
                Dim ws = wb.CreateSheet(name)
                For c = 0 To sh.ColumnCount - 1
                    Dim col = sh.Columns(c)
                    If col.Visible Then ws.SetColumnWidth(c, Math.Min(255 * 256, CInt(col.Width / 7.0 * 256))) Else ws.SetColumnHidden(c, True)
                Next
                Dim lastRow = LastUsedRow(sh)
                For r = 0 To lastRow
                    Dim xr = ws.CreateRow(r)
                    Dim rowObj = sh.Rows(r)
                    If rowObj.HeightValue >= 0 Then xr.HeightInPoints = rowObj.HeightValue * 0.75F
                    If Not rowObj.Visible Then xr.ZeroHeight = True
                    For Each kv In rowObj.CellMap
                        Dim c = kv.Key
                        If c >= sh.ColumnCount Then Continue For
                        Dim d = kv.Value
                        Dim xc = xr.CreateCell(c)
                        Dim ct = sh.EffectiveCellType(sh.Data, r, c)
                        Dim v = d.Value
                        Dim numFmt As String = Nothing
                        If TypeOf ct Is ButtonCellType Then
                            xc.SetCellValue(sh.GetText(r, c))
                        ElseIf TypeOf v Is Boolean Then
                            xc.SetCellValue(CBool(v))
                        ElseIf TypeOf v Is Date Then
                            xc.SetCellValue(CDate(v))
                            numFmt = DateFormat(ct)
                        ElseIf v IsNot Nothing AndAlso Not TypeOf v Is String AndAlso Not TypeOf v Is DBNull AndAlso BaseCellType.IsNumber(v) Then
                            xc.SetCellValue(Convert.ToDouble(v))
                            numFmt = NumberFormat(ct)
                        ElseIf v IsNot Nothing AndAlso Not TypeOf v Is DBNull Then
                            xc.SetCellValue(sh.GetText(r, c))
                        End If
                        Dim back = sh.EffectiveBackColor(sh.Data, r, c)
                        Dim font = sh.EffectiveFont(sh.Data, r, c)
                        Dim bold = font IsNot Nothing AndAlso font.Bold
                        Dim ha = sh.EffectiveHAlign(sh.Data, r, c)
                        Dim key = String.Join("|", numFmt, back.ToArgb(), bold, CInt(ha), d.Border IsNot Nothing)
                        Dim style As ICellStyle = Nothing
                        If Not styles.TryGetValue(key, style) Then
                            style = wb.CreateCellStyle()
                            If numFmt IsNot Nothing Then style.DataFormat = fmt.GetFormat(numFmt)
                            If Not back.IsEmpty AndAlso back.ToArgb() <> Color.White.ToArgb() Then
                                Dim pc = wb.GetCustomPalette().FindSimilarColor(back.R, back.G, back.B)
                                If pc IsNot Nothing Then
                                    style.FillForegroundColor = pc.Indexed
                                    style.FillPattern = FillPattern.SolidForeground
                                End If
                            End If
                            ' Of the cell font only boldness reaches the workbook, on a new font
                            ' in Excel's default face and size; the library's export keeps the
                            ' font's face, size and other attributes.
                            If bold Then
                                Dim f = wb.CreateFont()
                                f.IsBold = True
                                style.SetFont(f)
                            End If
                            Select Case ha
                                Case CellHorizontalAlignment.Left : style.Alignment = HorizontalAlignment.Left
                                Case CellHorizontalAlignment.Center : style.Alignment = HorizontalAlignment.Center
                                Case CellHorizontalAlignment.Right : style.Alignment = HorizontalAlignment.Right
                            End Select
                            ' Any border object, whatever its kind or sides, becomes a thin line
                            ' on all four sides; the library's export keeps the border's own line
                            ' style, colour and sides.
                            If d.Border IsNot Nothing Then
                                style.BorderLeft = BorderStyle.Thin : style.BorderTop = BorderStyle.Thin
                                style.BorderRight = BorderStyle.Thin : style.BorderBottom = BorderStyle.Thin
                            End If
                            styles(key) = style
                        End If
                        xc.CellStyle = style
                        If d.ColumnSpan > 1 OrElse d.RowSpan > 1 Then
                            ws.AddMergedRegion(New NPOI.SS.Util.CellRangeAddress(r, r + d.RowSpan - 1, c, c + d.ColumnSpan - 1))
                        End If
                    Next
                Next
                If sh.Protect Then ws.ProtectSheet("")
            Next
            If spread.Sheets.Count = 0 Then wb.CreateSheet("Sheet1")
            Using ms As New IO.MemoryStream
                wb.Write(ms)
                ms.Position = 0
                ms.CopyTo(stream)
            End Using
            stream.Flush()
        End Sub

        Private Function LastUsedRow(ByVal sh As SheetView) As Integer
            For r = sh.RowCount - 1 To 0 Step -1
                If sh.Rows(r).CellMap.Count > 0 Then Return r
            Next
            Return -1
        End Function

        Private Function SafeName(ByVal name As String, ByVal used As HashSet(Of String)) As String
            Dim s = If(String.IsNullOrEmpty(name), "Sheet", name)
            For Each ch In "[]:*?/\"
                s = s.Replace(ch, "_"c)
            Next
            If s.Length > 31 Then s = s.Substring(0, 31)
            Dim baseName = s, i = 1
            Do While used.Contains(s)
                i += 1
                s = Left(baseName, 28) & "(" & i & ")"
            Loop
            used.Add(s)
            Return s
        End Function

        Private Function DateFormat(ByVal ct As ICellType) As String
            Dim dt = TryCast(ct, DateTimeCellType)
            If dt IsNot Nothing AndAlso dt.DateTimeFormat = DateTimeFormat.UserDefined AndAlso Not String.IsNullOrEmpty(dt.UserDefinedFormat) Then Return dt.UserDefinedFormat
            Dim g = TryCast(ct, GeneralCellType)
            If g IsNot Nothing AndAlso Not String.IsNullOrEmpty(g.FormatString) Then Return g.FormatString
            Return "yyyy/mm/dd"
        End Function

        Private Function NumberFormat(ByVal ct As ICellType) As String
            Dim n = TryCast(ct, NumberCellType)
            If n IsNot Nothing AndAlso n.DecimalPlaces >= 0 Then Return If(n.ShowSeparator, "#,##0", "0") & If(n.DecimalPlaces > 0, "." & New String("0"c, n.DecimalPlaces), "")
            Dim g = TryCast(ct, GeneralCellType)
            If g IsNot Nothing AndAlso Not String.IsNullOrEmpty(g.FormatString) AndAlso g.FormatString.Length > 1 AndAlso Not g.IsDateFormat Then Return g.FormatString
            Return Nothing
        End Function
    End Module

End Namespace
