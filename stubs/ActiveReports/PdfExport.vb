' Stand-in for ActiveReports written for this project: writes the document's pages as a plain PDF
' (text at its positions, fills and border lines). Latin text uses Helvetica; other text uses a
' non-embedded Japanese CID font (UniJIS-UCS2-H), so no font file is needed.
Imports System.IO
Imports System.Text
Imports System.Globalization
Imports DataDynamics.ActiveReports

Namespace Global.DataDynamics.ActiveReports.Export.Pdf

    Public Class PdfExport
        Implements IDisposable

        Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

        Public Sub Export(ByVal document As Global.DataDynamics.ActiveReports.Document.Document, ByVal filePath As String)
            Using fs As New FileStream(filePath, FileMode.Create, FileAccess.Write)
                Export(document, fs)
            End Using
        End Sub

        Public Sub Export(ByVal document As Global.DataDynamics.ActiveReports.Document.Document, ByVal stream As Stream)
            Dim objs As New List(Of Byte())
            Dim pageCount As Integer = document.Pages.Count
            ' 1 catalog, 2 pages, 3-5 fonts, 6 CID font, 7 info, then page + content per page
            objs.Add(Enc("<< /Type /Catalog /Pages 2 0 R >>"))
            Dim kids As New StringBuilder
            For i As Integer = 0 To pageCount - 1
                kids.Append(8 + i * 2).Append(" 0 R ")
            Next
            objs.Add(Enc("<< /Type /Pages /Kids [" & kids.ToString() & "] /Count " & pageCount & " >>"))
            objs.Add(Enc("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>"))
            objs.Add(Enc("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica-Bold /Encoding /WinAnsiEncoding >>"))
            objs.Add(Enc("<< /Type /Font /Subtype /Type0 /BaseFont /HeiseiKakuGo-W5 /Encoding /UniJIS-UCS2-H /DescendantFonts [6 0 R] >>"))
            objs.Add(Enc("<< /Type /Font /Subtype /CIDFontType0 /BaseFont /HeiseiKakuGo-W5 /CIDSystemInfo << /Registry (Adobe) /Ordering (Japan1) /Supplement 2 >> /FontDescriptor << /Type /FontDescriptor /FontName /HeiseiKakuGo-W5 /Flags 4 /FontBBox [-92 -250 1010 922] /ItalicAngle 0 /Ascent 880 /Descent -120 /CapHeight 737 /StemV 114 >> /DW 1000 /W [231 632 500] >>"))
            objs.Add(Enc("<< /Title " & Utf16Hex(document.Name) & " /Producer (report stand-in) >>"))
            For Each p As Global.DataDynamics.ActiveReports.Document.Page In document.Pages
                Dim content As Byte() = Enc(PageContent(p))
                objs.Add(Enc(String.Format(Inv, "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 {0:0.##} {1:0.##}] /Resources << /Font << /F1 3 0 R /F2 4 0 R /F3 5 0 R >> >> /Contents {2} 0 R >>",
                                           p.Width * 72, p.Height * 72, objs.Count + 2)))
                Dim ms As New MemoryStream
                Dim head As Byte() = Enc("<< /Length " & content.Length & " >>" & vbLf & "stream" & vbLf)
                ms.Write(head, 0, head.Length)
                ms.Write(content, 0, content.Length)
                Dim tail As Byte() = Enc(vbLf & "endstream")
                ms.Write(tail, 0, tail.Length)
                objs.Add(ms.ToArray())
            Next

            Dim outp As New MemoryStream
            Dim offsets As New List(Of Long)
            WriteS(outp, "%PDF-1.4" & vbLf & "%" & ChrW(226) & ChrW(227) & ChrW(207) & ChrW(211) & vbLf)
            For i As Integer = 0 To objs.Count - 1
                offsets.Add(outp.Position)
                WriteS(outp, (i + 1) & " 0 obj" & vbLf)
                outp.Write(objs(i), 0, objs(i).Length)
                WriteS(outp, vbLf & "endobj" & vbLf)
            Next
            Dim xref As Long = outp.Position
            WriteS(outp, "xref" & vbLf & "0 " & (objs.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
            For Each o As Long In offsets
                WriteS(outp, o.ToString("0000000000") & " 00000 n " & vbLf)
            Next
            WriteS(outp, "trailer" & vbLf & "<< /Size " & (objs.Count + 1) & " /Root 1 0 R /Info 7 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            outp.WriteTo(stream)
        End Sub

        Private Shared Function Enc(ByVal s As String) As Byte()
            Return Encoding.GetEncoding(28591).GetBytes(s)
        End Function

        Private Shared Sub WriteS(ByVal st As Stream, ByVal s As String)
            Dim b As Byte() = Enc(s)
            st.Write(b, 0, b.Length)
        End Sub

        Private Shared Function N(ByVal v As Single) As String
            Return v.ToString("0.###", Inv)
        End Function

        Private Shared Function Rgb(ByVal c As Color) As String
            Return N(c.R / 255.0!) & " " & N(c.G / 255.0!) & " " & N(c.B / 255.0!)
        End Function

        Private Shared Function Utf16Hex(ByVal s As String) As String
            Dim sb As New StringBuilder("<FEFF")
            For Each ch As Char In If(s, "")
                sb.Append(AscW(ch).ToString("X4"))
            Next
            Return sb.Append(">").ToString()
        End Function

        ''' <summary>The page's drawing operators; PDF units are points from the bottom-left corner.</summary>
        Private Function PageContent(ByVal p As Global.DataDynamics.ActiveReports.Document.Page) As String
            Dim sb As New StringBuilder
            Dim ph As Single = p.Height * 72
            For Each it As PageItem In p.Items
                Dim x As Single = it.X * 72, y As Single = ph - (it.Y + it.H) * 72, w As Single = it.W * 72, h As Single = it.H * 72
                If Not it.BackColor.IsEmpty AndAlso it.BackColor.A > 0 AndAlso it.BackColor.ToArgb() <> Color.White.ToArgb() Then
                    sb.Append(Rgb(it.BackColor)).Append(" rg ").Append(N(x)).Append(" "c).Append(N(y)).Append(" "c).Append(N(w)).Append(" "c).Append(N(h)).Append(" re f" & vbLf)
                End If
                Select Case it.Kind
                    Case ItemKind.Shape
                        sb.Append("0.5 w ").Append(Rgb(it.ForeColor)).Append(" RG ").Append(N(x)).Append(" "c).Append(N(y)).Append(" "c).Append(N(w)).Append(" "c).Append(N(h)).Append(" re S" & vbLf)
                    Case ItemKind.Check
                        Dim bs As Single = Math.Min(h, 9)
                        Dim bx As Single = x
                        If it.CheckAlign.ToString().EndsWith("Center") Then bx = x + (w - bs) / 2
                        If it.CheckAlign.ToString().EndsWith("Right") Then bx = x + w - bs
                        Dim by As Single = y + (h - bs) / 2
                        sb.Append("0.5 w 0 0 0 RG ").Append(N(bx)).Append(" "c).Append(N(by)).Append(" "c).Append(N(bs)).Append(" "c).Append(N(bs)).Append(" re S" & vbLf)
                        If it.Checked Then
                            sb.Append(N(bx + bs * 0.2!)).Append(" "c).Append(N(by + bs * 0.5!)).Append(" m ").Append(N(bx + bs * 0.45!)).Append(" "c).Append(N(by + bs * 0.2!)).Append(" l ")
                            sb.Append(N(bx + bs * 0.85!)).Append(" "c).Append(N(by + bs * 0.85!)).Append(" l S" & vbLf)
                        End If
                        If it.Text <> "" Then TextOps(sb, it, bx + bs + 2, y, Math.Max(1, x + w - bx - bs - 2), h)
                    Case ItemKind.Text
                        If it.Text <> "" Then TextOps(sb, it, x, y, w, h)
                End Select
                If it.Border IsNot Nothing Then
                    Edge(sb, it.Border.TopStyle, x, y + h, x + w, y + h)
                    Edge(sb, it.Border.BottomStyle, x, y, x + w, y)
                    Edge(sb, it.Border.LeftStyle, x, y, x, y + h)
                    Edge(sb, it.Border.RightStyle, x + w, y, x + w, y + h)
                End If
            Next
            Return sb.ToString()
        End Function

        Private Shared Sub Edge(ByVal sb As StringBuilder, ByVal st As BorderLineStyle, ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
            If st = BorderLineStyle.None Then Exit Sub
            sb.Append(If(st >= BorderLineStyle.ThickSolid, "1.5 w ", "0.5 w "))
            Select Case st
                Case BorderLineStyle.Dot, BorderLineStyle.ThickDot : sb.Append("[1 2] 0 d ")
                Case BorderLineStyle.Dash, BorderLineStyle.ThickDash : sb.Append("[4 2] 0 d ")
            End Select
            ' Every border side is stroked in black and only its line style is read, whereas
            ' ActiveReports draws each border side in that side's own colour.
            sb.Append("0 0 0 RG ").Append(N(x1)).Append(" "c).Append(N(y1)).Append(" m ").Append(N(x2)).Append(" "c).Append(N(y2)).Append(" l S [] 0 d" & vbLf)
        End Sub

        ''' <summary>Text lines inside the box (wrapped at its width unless no-wrap), clipped to it.</summary>
        Private Shared Sub TextOps(ByVal sb As StringBuilder, ByVal it As PageItem, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)
            Dim fs As Single = it.FontSize
            Dim lines As New List(Of String)
            ' Wrapping here breaks the line at whichever character would pass the box width, even
            ' in the middle of a word, whereas ActiveReports wraps Latin text between words.
            For Each para As String In it.Text.Replace(vbCrLf, vbLf).Split(ChrW(10))
                If it.NoWrap Then lines.Add(para) : Continue For
                Dim cur As String = ""
                For Each ch As Char In para
                    If cur <> "" AndAlso PageItem.MeasureWidth(it, cur & ch) * 72 > w - 2 Then lines.Add(cur) : cur = ""
                    cur &= ch
                Next
                lines.Add(cur)
            Next
            Dim lh As Single = fs * 1.15!
            Dim total As Single = lh * lines.Count
            Dim top As Single = y + h - 1
            If it.VAlign = StringAlignment.Center Then top = y + (h + total) / 2
            If it.VAlign = StringAlignment.Far Then top = y + total + 1
            sb.Append("q ").Append(N(x)).Append(" "c).Append(N(y)).Append(" "c).Append(N(w)).Append(" "c).Append(N(h)).Append(" re W n ")
            sb.Append(Rgb(it.ForeColor)).Append(" rg" & vbLf)
            Dim ly As Single = top - fs * 0.9!
            For Each ln As String In lines
                If ln <> "" Then
                    Dim tw As Single = PageItem.MeasureWidth(it, ln) * 72
                    Dim lx As Single = x + 1
                    If it.Align = StringAlignment.Center Then lx = x + (w - tw) / 2
                    If it.Align = StringAlignment.Far Then lx = x + w - tw - 1
                    Dim latin As Boolean = ln.All(Function(c) AscW(c) < 256)
                    ' The font depends only on the line's characters and the item's boldness.
                    ' Latin lines use Helvetica or Helvetica-Bold, and any other line uses the one
                    ' Japanese Gothic face, whatever font family the item has. ActiveReports's PDF
                    ' export renders the item's own font instead.
                    sb.Append("BT /").Append(If(Not latin, "F3", If(it.Bold, "F2", "F1"))).Append(" "c).Append(N(fs)).Append(" Tf ")
                    sb.Append(N(lx)).Append(" "c).Append(N(ly)).Append(" Td ")
                    If latin Then
                        sb.Append("("c).Append(ln.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")).Append(") Tj ET" & vbLf)
                    Else
                        sb.Append(Utf16Hex(ln).Replace("<FEFF", "<")).Append(" Tj ET" & vbLf)
                    End If
                End If
                ly -= lh
            Next
            sb.Append("Q" & vbLf)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
