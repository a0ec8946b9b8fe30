Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread

'スプレッド共通関数
Module mdlCommonFarPoint

    'シートの操作モード設定
    Public Sub setOperationMode(ByVal p_sheet As SheetView, ByVal p_mode As OperationMode)
        p_sheet.OperationMode = p_mode
    End Sub

    '全行を2列(昇順)で並べ替える
    Public Sub SortRows(ByVal p_col1 As Integer, ByVal p_col2 As Integer, ByVal p_sheet As SheetView)
        If p_sheet.RowCount <= 0 Then Exit Sub
        ' An empty sheet is left alone. Otherwise every row is sorted ascending by p_col1, and
        ' ties are broken by p_col2.
        p_sheet.SortRows(0, p_sheet.RowCount, New SortInfo() {New SortInfo(p_col1, True), New SortInfo(p_col2, True)})
    End Sub

End Module
