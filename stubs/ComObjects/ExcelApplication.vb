' Stand-in for the Excel automation object that CreateObject("Excel.Application") returns: opens real .xls/.xlsx
' workbooks read-only through NPOI and hands out sheets and cell values (Workbooks.Open, Sheets, Cells, Close, Quit).
Imports System.IO
Imports System.Runtime.InteropServices
Imports NPOI.SS.UserModel

Namespace Global.ComObjects

    <ProgId("Excel.Application")>
    Public Class ExcelApplication
        Public ReadOnly Property Workbooks As New ExcelWorkbooks()

        Public Sub Quit()
            For Each b As ExcelWorkbook In Workbooks.Items.ToArray()
                b.Close()
            Next
        End Sub
    End Class

    Public Class ExcelWorkbooks
        Friend ReadOnly Items As New List(Of ExcelWorkbook)

        Public Function Open(ByVal fileName As String) As ExcelWorkbook
            Dim book As IWorkbook
            ' The file is opened read-only in this stub, unlike Excel's Workbooks.Open, which
            ' opens a workbook for editing unless told otherwise.
            Using fs As New FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                book = WorkbookFactory.Create(fs)
            End Using
            Dim wb As New ExcelWorkbook(Me, book)
            Items.Add(wb)
            Return wb
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property
    End Class

    Public Class ExcelWorkbook
        Private ReadOnly m_owner As ExcelWorkbooks
        Friend ReadOnly Book As IWorkbook

        Friend Sub New(ByVal owner As ExcelWorkbooks, ByVal book As IWorkbook)
            m_owner = owner
            Me.Book = book
        End Sub

        ' Sheets(n) is 1-based, or by sheet name.
        Public ReadOnly Property Sheets(ByVal index As Object) As ExcelWorksheet
            Get
                ' A sheet name that does not exist gives a worksheet wrapping Nothing here, which
                ' fails only when a cell is read, unlike Excel, which raises an error at once.
                If TypeOf index Is String Then Return New ExcelWorksheet(Book.GetSheet(CStr(index)))
                Return New ExcelWorksheet(Book.GetSheetAt(CInt(index) - 1))
            End Get
        End Property

        Public Sub Close()
            m_owner.Items.Remove(Me)
            Book.Close()
        End Sub
    End Class

    Public Class ExcelWorksheet
        Private ReadOnly m_sheet As ISheet

        Friend Sub New(ByVal sheet As ISheet)
            m_sheet = sheet
        End Sub

        Public Sub [Select]()
            m_sheet.Workbook.SetActiveSheet(m_sheet.Workbook.GetSheetIndex(m_sheet))
        End Sub

        ' Cells(row, column) is 1-based like the automation object.
        Public ReadOnly Property Cells(ByVal row As Integer, ByVal column As Integer) As ExcelRange
            Get
                Dim r As IRow = m_sheet.GetRow(row - 1)
                Return New ExcelRange(If(r Is Nothing, Nothing, r.GetCell(column - 1)))
            End Get
        End Property
    End Class

    Public Class ExcelRange
        Private ReadOnly m_cell As ICell

        Friend Sub New(ByVal cell As ICell)
            m_cell = cell
        End Sub

        ' Nothing for an empty cell; Double, String, Boolean or Date otherwise (formulas give their cached result).
        Public ReadOnly Property Value As Object
            Get
                If m_cell Is Nothing Then Return Nothing
                Dim t As CellType = m_cell.CellType
                If t = CellType.Formula Then t = m_cell.CachedFormulaResultType
                Select Case t
                    Case CellType.Numeric
                        If DateUtil.IsCellDateFormatted(m_cell) Then Return m_cell.DateCellValue
                        Return m_cell.NumericCellValue
                    Case CellType.String
                        Dim s As String = m_cell.StringCellValue
                        Return If(s = "", Nothing, s)
                    Case CellType.Boolean
                        Return m_cell.BooleanCellValue
                    Case CellType.Error
                        Return CInt(m_cell.ErrorCellValue)
                    Case Else
                        Return Nothing
                End Select
            End Get
        End Property
    End Class

End Namespace
