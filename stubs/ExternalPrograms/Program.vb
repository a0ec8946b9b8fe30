' Stand-ins for the outside programs the main program starts: Excel (excel.exe <book>), Paint (mspaint.exe <picture>),
' the SPICS client (SPICSC.exe) and the LC-A program (REPORT_SYSTEM.exe, which also checks a check sheet:
' /check <sheet> <result>). The first argument names the role.
Imports System.IO
Imports NPOI.SS.UserModel

Namespace Global.ExternalPrograms

    Public Module Program

        Public Sub Main(ByVal args As String())
            Application.EnableVisualStyles()
            Dim role As String = If(args.Length > 0, args(0).ToLower(), "")
            ' The main program passes a path unquoted, so the words after the role make up one argument.
            Dim arg As String = String.Join(" ", args.Skip(1)).Trim().Trim(""""c)
            Select Case role
                Case "excel"
                    Application.Run(New ExcelForm(arg))
                Case "mspaint"
                    Application.Run(New PaintForm(arg))
                Case "spicsc"
                    Application.Run(InfoForm("SPICS Client", arg))
                Case "lca"
                    If args.Length > 3 AndAlso args(1).ToLower() = "/check" Then
                        CheckSheet(args(2), args(3))
                    Else
                        Application.Run(InfoForm("LC-A", arg))
                    End If
                Case Else
                    Application.Run(InfoForm("LC-A", arg))
            End Select
        End Sub

        ' LC-A's check of a filled check sheet: the result is the sheet with "No entry" in column 16 of each item row
        ' (from row 3) whose name (column 1) is given and whose entry cells (columns 2-15) are all empty.
        Private Sub CheckSheet(ByVal sendFile As String, ByVal resultFile As String)
            Dim book As IWorkbook
            Using fs As New FileStream(sendFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                book = WorkbookFactory.Create(fs)
            End Using
            Dim sheet As ISheet = book.GetSheetAt(0)
            Dim fmt As New DataFormatter()
            For r As Integer = 2 To sheet.LastRowNum
                Dim row As IRow = sheet.GetRow(r)
                If row Is Nothing OrElse fmt.FormatCellValue(row.GetCell(0)).Trim() = "" Then Continue For
                Dim filled As Boolean = False
                For c As Integer = 1 To 14
                    If fmt.FormatCellValue(row.GetCell(c)).Trim() <> "" Then filled = True
                Next
                If Not filled Then row.CreateCell(15).SetCellValue("No entry")
            Next
            Using fs As New FileStream(resultFile, FileMode.Create, FileAccess.Write)
                book.Write(fs)
            End Using
        End Sub

        ' A plain window telling what was started, with what and where.
        Private Function InfoForm(ByVal title As String, ByVal arg As String) As Form
            Dim f As New Form With {.Text = title, .Width = 420, .Height = 200}
            f.Controls.Add(New Label With {.Dock = DockStyle.Fill, .Text = title & vbCrLf & "Arguments: " & arg & vbCrLf & "Folder: " & Environment.CurrentDirectory})
            Dim b As New Button With {.Text = "Close", .Dock = DockStyle.Bottom}
            AddHandler b.Click, Sub() f.Close()
            f.Controls.Add(b)
            Return f
        End Function
    End Module

    ' Shows the first sheet of a workbook in a grid; Save writes the edited cells back into the same file.
    Public Class ExcelForm
        Inherits Form

        Private ReadOnly m_file As String
        Private ReadOnly m_book As IWorkbook
        Private ReadOnly m_grid As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False}

        ''' <summary>
        ''' Only the first sheet of the book is loaded, shown and saved, unlike Excel, which opens
        ''' every sheet of a workbook with a tab for each.
        ''' </summary>
        Public Sub New(ByVal file As String)
            m_file = file
            Text = Path.GetFileName(file) & " - Excel"
            Width = 900 : Height = 600
            Using fs As New FileStream(file, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                m_book = WorkbookFactory.Create(fs)
            End Using
            Dim sheet As ISheet = m_book.GetSheetAt(0)
            Dim cols As Integer = 1
            For r As Integer = 0 To sheet.LastRowNum
                If sheet.GetRow(r) IsNot Nothing Then cols = Math.Max(cols, sheet.GetRow(r).LastCellNum)
            Next
            For c As Integer = 0 To cols - 1
                m_grid.Columns.Add("C" & c, CellReferenceLetters(c))
            Next
            Dim fmt As New DataFormatter()
            For r As Integer = 0 To sheet.LastRowNum
                Dim i As Integer = m_grid.Rows.Add()
                m_grid.Rows(i).HeaderCell.Value = (r + 1).ToString()
                Dim row As IRow = sheet.GetRow(r)
                If row Is Nothing Then Continue For
                For c As Integer = 0 To cols - 1
                    Dim cell As ICell = row.GetCell(c)
                    If cell IsNot Nothing Then m_grid.Rows(i).Cells(c).Value = fmt.FormatCellValue(cell)
                Next
            Next
            Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 32}
            Dim save As New Button With {.Text = "Save"}
            Dim close As New Button With {.Text = "Close"}
            AddHandler save.Click, Sub() SaveBook()
            AddHandler close.Click, Sub() Me.Close()
            bar.Controls.AddRange({save, close})
            Controls.Add(m_grid)
            Controls.Add(bar)
        End Sub

        Private Shared Function CellReferenceLetters(ByVal c As Integer) As String
            Return NPOI.SS.Util.CellReference.ConvertNumToColString(c)
        End Function

        Private Sub SaveBook()
            Dim sheet As ISheet = m_book.GetSheetAt(0)
            Dim fmt As New DataFormatter()
            For Each gr As DataGridViewRow In m_grid.Rows
                For Each gc As DataGridViewCell In gr.Cells
                    Dim text As String = If(gc.Value Is Nothing, "", gc.Value.ToString())
                    Dim row As IRow = If(sheet.GetRow(gr.Index), sheet.CreateRow(gr.Index))
                    Dim cell As ICell = row.GetCell(gc.ColumnIndex)
                    If (If(cell Is Nothing, "", fmt.FormatCellValue(cell))) = text Then Continue For
                    If cell Is Nothing Then cell = row.CreateCell(gc.ColumnIndex)
                    Dim d As Double
                    ' Typed text is stored only as a blank, a number or a plain string; unlike
                    ' Excel, a text starting with = does not become a formula, and a typed date
                    ' stays a string instead of becoming a date value.
                    If text = "" Then
                        cell.SetBlank()
                    ElseIf Double.TryParse(text, d) Then
                        cell.SetCellValue(d)
                    Else
                        cell.SetCellValue(text)
                    End If
                Next
            Next
            Using fs As New FileStream(m_file, FileMode.Create, FileAccess.Write)
                m_book.Write(fs, True)
            End Using
        End Sub
    End Class

    ' Shows a picture file.
    Public Class PaintForm
        Inherits Form

        ''' <summary>
        ''' The picture is only displayed, with no drawing tools, editing or saving, unlike Paint,
        ''' which edits the file and can save it.
        ''' </summary>
        Public Sub New(ByVal file As String)
            Text = Path.GetFileName(file) & " - Paint"
            Width = 800 : Height = 600
            Dim pic As New PictureBox With {.Dock = DockStyle.Fill, .SizeMode = PictureBoxSizeMode.Zoom}
            Using img As Image = Image.FromFile(file)
                pic.Image = New Bitmap(img)
            End Using
            Controls.Add(pic)
        End Sub
    End Class

End Namespace
