' Stand-in for ActiveReports written for this project: the produced document (pages of positioned
' items), plain drawing of a page, printing through System.Drawing.Printing, and CSS style sheets.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Namespace Global.DataDynamics.ActiveReports

    ''' <summary>
    ''' Imitates the ActiveReports document. A Page holds PageItems positioned in inches and draws
    ''' each one at a given number of device units per inch. StyleInfo turns a control's CSS-like
    ''' Style text into the item's font, alignment and colours. Document.Print sends the pages to a
    ''' printer through System.Drawing.Printing and sets each page's paper size from the page's own
    ''' size. The DDCssLib classes keep style rules by name.
    ''' </summary>
    Friend Enum ItemKind
        Text = 0
        Check = 1
        Picture = 2
        Shape = 3
    End Enum

    ''' <summary>One drawn thing on a page; position and size in inches.</summary>
    Friend Class PageItem
        Public Kind As ItemKind = ItemKind.Text
        Public X, Y, W, H As Single
        Public Text As String = ""
        Public FontName As String = "Arial"
        Public FontSize As Single = 10
        Public Bold, Italic, Underline, NoWrap, Checked As Boolean
        Public Align As StringAlignment = StringAlignment.Near
        Public VAlign As StringAlignment = StringAlignment.Near
        Public CheckAlign As ContentAlignment = ContentAlignment.MiddleLeft
        Public ForeColor As Color = Color.Black
        Public BackColor As Color = Color.Empty
        Public Border As Border
        Public Image As Image
        Public Radius As Single

        Private Shared sMeasure As Graphics
        Private Shared sFonts As New Dictionary(Of String, Font)

        ' Fonts at 96 units per inch, kept for measuring
        Public Function MeasureFont() As Font
            Dim key As String = FontName & "|" & FontSize & "|" & Bold & Italic & Underline
            Dim f As Font = Nothing
            If Not sFonts.TryGetValue(key, f) Then
                f = MakeFont(96)
                sFonts(key) = f
            End If
            Return f
        End Function

        Public Function MakeFont(ByVal scale As Single) As Font
            Dim st As FontStyle = If(Bold, FontStyle.Bold, 0) Or If(Italic, FontStyle.Italic, 0) Or If(Underline, FontStyle.Underline, 0)
            Return New Font(FontName, Math.Max(1.0!, FontSize / 72.0! * scale), st, GraphicsUnit.Pixel)
        End Function

        Public Function MakeFormat() As StringFormat
            Dim sf As New StringFormat
            sf.Alignment = Align
            sf.LineAlignment = VAlign
            If NoWrap Then sf.FormatFlags = StringFormatFlags.NoWrap
            Return sf
        End Function

        ''' <summary>Height in inches the text needs at the item's width.</summary>
        Public Shared Function MeasureHeight(ByVal it As PageItem) As Single
            Try
                If sMeasure Is Nothing Then sMeasure = Graphics.FromImage(New Bitmap(1, 1))
                Dim f As Font = it.MeasureFont()
                Using sf As StringFormat = it.MakeFormat()
                    Dim sz As SizeF = sMeasure.MeasureString(it.Text, f, CInt(Math.Max(1, it.W * 96)), sf)
                    Return sz.Height / 96.0! + 0.02!
                End Using
            Catch
                Return it.H
            End Try
        End Function

        Public Shared Function MeasureWidth(ByVal it As PageItem, ByVal s As String) As Single
            Try
                If sMeasure Is Nothing Then sMeasure = Graphics.FromImage(New Bitmap(1, 1))
                Return sMeasure.MeasureString(s, it.MeasureFont(), PointF.Empty, StringFormat.GenericTypographic).Width / 96.0!
            Catch
                Return s.Length * it.FontSize / 72.0! * 0.55!
            End Try
        End Function

        ''' <summary>Draws the item; scale is device units per inch, ox/oy the page origin in device units.</summary>
        Public Sub Draw(ByVal g As Graphics, ByVal scale As Single, ByVal ox As Single, ByVal oy As Single)
            Dim r As New RectangleF(ox + X * scale, oy + Y * scale, W * scale, H * scale)
            If Not BackColor.IsEmpty AndAlso BackColor.A > 0 Then
                Using b As New SolidBrush(BackColor)
                    g.FillRectangle(b, r)
                End Using
            End If
            Select Case Kind
                Case ItemKind.Picture
                    If Image IsNot Nothing Then g.DrawImage(Image, r)
                Case ItemKind.Shape
                    Using p As New Pen(ForeColor, Math.Max(1.0!, scale / 96.0!))
                        If Radius > 0 Then
                            Dim d As Single = Radius * scale * 2
                            Using gp As New GraphicsPath
                                gp.AddArc(r.X, r.Y, d, d, 180, 90)
                                gp.AddArc(r.Right - d, r.Y, d, d, 270, 90)
                                gp.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
                                gp.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
                                gp.CloseFigure()
                                g.DrawPath(p, gp)
                            End Using
                        Else
                            g.DrawRectangle(p, r.X, r.Y, r.Width, r.Height)
                        End If
                    End Using
                Case ItemKind.Check
                    Dim bs As Single = Math.Min(r.Height, 0.13! * scale)
                    Dim bx As Single = r.X
                    If CheckAlign.ToString().EndsWith("Center") Then bx = r.X + (r.Width - bs) / 2
                    If CheckAlign.ToString().EndsWith("Right") Then bx = r.Right - bs
                    Dim br As New RectangleF(bx, r.Y + (r.Height - bs) / 2, bs, bs)
                    Using p As New Pen(Color.Black, Math.Max(1.0!, scale / 96.0!))
                        g.DrawRectangle(p, br.X, br.Y, br.Width, br.Height)
                        If Checked Then
                            g.DrawLine(p, br.X + bs * 0.2!, br.Y + bs * 0.5!, br.X + bs * 0.45!, br.Bottom - bs * 0.2!)
                            g.DrawLine(p, br.X + bs * 0.45!, br.Bottom - bs * 0.2!, br.Right - bs * 0.15!, br.Y + bs * 0.15!)
                        End If
                    End Using
                    If Text <> "" Then DrawText(g, New RectangleF(br.Right + 2, r.Y, Math.Max(1, r.Right - br.Right - 2), r.Height), scale)
                Case Else
                    If Text <> "" Then DrawText(g, r, scale)
            End Select
            If Border IsNot Nothing Then
                DrawEdge(g, Border.TopStyle, r.Left, r.Top, r.Right, r.Top, scale)
                DrawEdge(g, Border.BottomStyle, r.Left, r.Bottom, r.Right, r.Bottom, scale)
                DrawEdge(g, Border.LeftStyle, r.Left, r.Top, r.Left, r.Bottom, scale)
                DrawEdge(g, Border.RightStyle, r.Right, r.Top, r.Right, r.Bottom, scale)
            End If
        End Sub

        Private Sub DrawText(ByVal g As Graphics, ByVal r As RectangleF, ByVal scale As Single)
            Using f As Font = MakeFont(scale), b As New SolidBrush(ForeColor), sf As StringFormat = MakeFormat()
                g.DrawString(Text, f, b, r, sf)
            End Using
        End Sub

        Private Sub DrawEdge(ByVal g As Graphics, ByVal st As BorderLineStyle, ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal scale As Single)
            If st = BorderLineStyle.None Then Exit Sub
            Dim w As Single = Math.Max(1.0!, scale / 96.0!)
            If st >= BorderLineStyle.ThickSolid Then w *= 2
            Using p As New Pen(If(Border.Color.IsEmpty, Color.Black, Border.Color), w)
                ' DashDot, DashDotDot and DoubleLine come out as a single solid line here, unlike
                ' ActiveReports, which draws those patterns.
                If st = BorderLineStyle.Dot OrElse st = BorderLineStyle.ThickDot Then p.DashStyle = DashStyle.Dot
                If st = BorderLineStyle.Dash OrElse st = BorderLineStyle.ThickDash Then p.DashStyle = DashStyle.Dash
                g.DrawLine(p, x1, y1, x2, y2)
            End Using
        End Sub
    End Class

    ''' <summary>Reads the CSS-like Style text of a control into an item.</summary>
    Friend Class StyleInfo
        Public Shared Sub Apply(ByVal style As String, ByVal it As PageItem)
            If String.IsNullOrEmpty(style) Then Exit Sub
            For Each part As String In style.Split(";"c)
                Dim i As Integer = part.IndexOf(":"c)
                If i < 0 Then Continue For
                Dim key As String = part.Substring(0, i).Trim().ToLower()
                Dim v As String = part.Substring(i + 1).Trim()
                Select Case key
                    Case "font-family" : it.FontName = v.Trim("'"c, """"c)
                    Case "font-size"
                        Dim n As Single
                        If Single.TryParse(v.ToLower().Replace("pt", ""), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, n) Then it.FontSize = n
                    Case "font-weight" : it.Bold = (v.ToLower() = "bold" OrElse v = "700" OrElse v = "800" OrElse v = "900")
                    Case "font-style" : it.Italic = (v.ToLower() = "italic")
                    Case "text-decoration" : it.Underline = v.ToLower().Contains("underline")
                    Case "text-align"
                        Select Case v.ToLower()
                            Case "center" : it.Align = StringAlignment.Center
                            Case "right" : it.Align = StringAlignment.Far
                            Case Else : it.Align = StringAlignment.Near
                        End Select
                    Case "vertical-align"
                        Select Case v.ToLower()
                            Case "middle" : it.VAlign = StringAlignment.Center
                            Case "bottom" : it.VAlign = StringAlignment.Far
                            Case Else : it.VAlign = StringAlignment.Near
                        End Select
                    Case "white-space" : it.NoWrap = (v.ToLower() = "nowrap")
                    Case "color" : it.ForeColor = ParseColor(v, it.ForeColor)
                    Case "background-color" : it.BackColor = ParseColor(v, it.BackColor)
                End Select
            Next
        End Sub

        Public Shared Function ParseColor(ByVal v As String, ByVal def As Color) As Color
            Try
                Dim c As Color = ColorTranslator.FromHtml(v)
                If c.IsEmpty Then Return def
                Return c
            Catch
                Return def
            End Try
        End Function
    End Class

End Namespace

Namespace Global.DataDynamics.ActiveReports.Document

    Public Enum PageOrientation
        [Default] = 0
        Portrait = 1
        Landscape = 2
    End Enum

    Public Class Page
        Friend Items As New List(Of Global.DataDynamics.ActiveReports.PageItem)
        Public Property Width As Single
        Public Property Height As Single

        Public Sub New(ByVal width As Single, ByVal height As Single)
            Me.Width = width : Me.Height = height
        End Sub

        ''' <summary>Draws the page at scale device units per inch with its corner at (ox, oy).</summary>
        Public Sub Draw(ByVal g As Graphics, ByVal scale As Single, ByVal ox As Single, ByVal oy As Single)
            For Each it As Global.DataDynamics.ActiveReports.PageItem In Items
                it.Draw(g, scale, ox, oy)
            Next
        End Sub
    End Class

    Public Class PagesCollection
        Inherits System.Collections.ObjectModel.Collection(Of Page)
    End Class

    Public Class Document
        Implements IDisposable

        Public Property Name As String = ""
        Public ReadOnly Property Pages As New PagesCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public Function Print() As Boolean
            Return Print(True, True)
        End Function

        Public Function Print(ByVal showPrintDialog As Boolean, ByVal showStatusDialog As Boolean) As Boolean
            Return Print(showPrintDialog, showStatusDialog, False)
        End Function

        ''' <summary>Prints the pages on a printer through System.Drawing.Printing.</summary>
        Public Function Print(ByVal showPrintDialog As Boolean, ByVal showStatusDialog As Boolean, ByVal usePrintingThread As Boolean) As Boolean
            ' usePrintingThread is ignored and printing runs on the calling thread, unlike
            ' ActiveReports, where True prints on a separate thread.
            If Pages.Count = 0 Then Return False
            Using pd As New PrintDocument
                pd.DocumentName = Name
                pd.PrinterSettings.MinimumPage = 1
                pd.PrinterSettings.MaximumPage = Pages.Count
                pd.PrinterSettings.FromPage = 1
                pd.PrinterSettings.ToPage = Pages.Count
                If showPrintDialog Then
                    Using dlg As New PrintDialog
                        dlg.Document = pd
                        dlg.AllowSomePages = True
                        dlg.UseEXDialog = True
                        If dlg.ShowDialog() <> DialogResult.OK Then Return False
                    End Using
                End If
                If Not showStatusDialog Then pd.PrintController = New StandardPrintController
                Dim idx As Integer = 0
                Dim last As Integer = Pages.Count - 1
                If pd.PrinterSettings.PrintRange = PrintRange.SomePages Then
                    idx = Math.Max(0, pd.PrinterSettings.FromPage - 1)
                    last = Math.Min(last, pd.PrinterSettings.ToPage - 1)
                End If
                Dim pageSetup As QueryPageSettingsEventHandler = Sub(s, e)
                                                     Dim p As Page = Pages(idx)
                                                     e.PageSettings.Landscape = p.Width > p.Height
                                                     Dim w As Integer = CInt(Math.Min(p.Width, p.Height) * 100), h As Integer = CInt(Math.Max(p.Width, p.Height) * 100)
                                                     If Math.Abs(e.PageSettings.PaperSize.Width - w) > 5 OrElse Math.Abs(e.PageSettings.PaperSize.Height - h) > 5 Then
                                                         e.PageSettings.PaperSize = New PaperSize("Report", w, h)
                                                     End If
                                                 End Sub
                AddHandler pd.QueryPageSettings, pageSetup
                ' Mono's printing takes orientation and paper only from the default page settings: set them from the first page
                pageSetup(pd, New QueryPageSettingsEventArgs(pd.DefaultPageSettings))
                AddHandler pd.PrintPage, Sub(s, e)
                                             ' in points: Mono's print surface places and sizes text wrongly (or drops it) in pixels
                                             e.Graphics.PageUnit = GraphicsUnit.Point
                                             Dim sc As Single = 72
                                             Dim hx As Single = e.PageSettings.HardMarginX / 100.0! * sc
                                             Dim hy As Single = e.PageSettings.HardMarginY / 100.0! * sc
                                             Pages(idx).Draw(e.Graphics, sc, -hx, -hy)
                                             idx += 1
                                             e.HasMorePages = idx <= last
                                         End Sub
                pd.Print()
            End Using
            Return True
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace

Namespace Global.DDCssLib

    Public Class StyleSheetRule
        Public Property Name As String
        Public Property Parent As String
        Public Property CssText As String
        Public Sub New(ByVal cssText As String, ByVal name As String)
            Me.New(cssText, name, "")
        End Sub
        Public Sub New(ByVal cssText As String, ByVal name As String, ByVal parent As String)
            Me.CssText = cssText : Me.Name = name : Me.Parent = parent
        End Sub
    End Class

    Public Class StyleSheet
        Inherits System.Collections.ObjectModel.KeyedCollection(Of String, StyleSheetRule)
        Public Sub New()
            MyBase.New(StringComparer.OrdinalIgnoreCase)
        End Sub
        Protected Overrides Function GetKeyForItem(ByVal item As StyleSheetRule) As String
            Return item.Name
        End Function
        Public Overloads Sub Add(ByVal rule As StyleSheetRule)
            If Contains(rule.Name) Then Remove(rule.Name)
            MyBase.Add(rule)
        End Sub
    End Class

End Namespace
