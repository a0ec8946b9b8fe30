' Shared event handlers for the main form's Spread grids, plus a blink timer and a cell-value
' check for hour entry. A header click on a grid's key column cancels the built-in sort, sorts the
' rows itself by one or two keys, and then calls the sorted handler directly to gray out repeated
' key values. Other handlers focus a grid when the mouse enters it and show the current row
' position in the status bar. Timer1_Tick blinks one control picked by glbBrinkMode for
' glbTimerCnt ticks and also runs a pending LTP refresh flagged by glbLTP_UP. cellRunHcal clamps
' the active cell's value to a per-column limit, updates dependent cells, and moves the active
' cell on.
Imports System.Reflection
Imports System.Math
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared logger for the declaring type, used by the TRACE BEGIN, END and Return lines below.
    ''' </summary>
    Private Shared ReadOnly log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    '********************************************************************************************
    '* 機能 : SpreadのSORTINGイベント
    '********************************************************************************************
    Private Sub spr_AutoSortingColumn(sender As Object, _
                                      e As AutoSortingColumnEventArgs) Handles _
        sprSTP.AutoSortingColumn, sprWH.AutoSortingColumn, sprNotice.AutoSortingColumn, _
        sprERH.AutoSortingColumn, sprLTP.AutoSortingColumn

        'TRACEログ
        log.DebugFormat("[TRACE] BEGIN : {0}", _
                        MethodInfo.GetCurrentMethod.Name)

        'オブジェクト初期化
        Dim pObjSender As FpSpread = DirectCast(sender, FpSpread)
        ' Read before any indicator is changed, so it holds the state from the previous click and
        ' drives the toggle below.
        Dim pSortIndctr As SortIndicator = pObjSender.ActiveSheet.Columns(e.Column).SortIndicator

        ' Upper bound 1 gives two sort keys; in the single-key case for sprWH column 9, only
        ' element 0 is assigned.
        Dim pObjSorting(1) As SortInfo
        ' pColumn(0) is the only column whose header click triggers the custom sort; pColumn(1) is
        ' the secondary key.
        Dim pColumn(1) As Short
        ' Set to 1 only for sprWH column 9, which selects a single-key sort on column 22 instead
        ' of the two-key sort.
        Dim pMultiBy As Short = 0

        'カラムのインデックスを初期化する
        Select Case pObjSender.Name
            ' sprLTP, sprSTP and sprNotice all sort on column 1, then column 2.
            Case "sprLTP"
                pColumn(0) = 1
                pColumn(1) = 2
            Case "sprSTP"
                pColumn(0) = 1
                pColumn(1) = 2
            Case "sprWH"
                ' add start 20140407
                If e.Column = 9 Then
                    ' Clicking column 9 sorts the rows by column 22, while the arrow is shown on
                    ' column 9.
                    pColumn(0) = 9
                    pColumn(1) = 22
                    pMultiBy = 1
                Else
                    ' add end 20140407
                    pColumn(0) = 2
                    pColumn(1) = 3
                End If
            Case "sprERH"
                ' sprERH returns without setting e.Cancel, so the grid's default sort runs
                ' unchanged.
                log.DebugFormat("[TRACE] Return {0} : {1}", _
                                1, _
                                MethodInfo.GetCurrentMethod.Name)
                Exit Sub
            Case "sprNotice"
                pColumn(0) = 1
                pColumn(1) = 2
            ' Any grid name not listed here also falls back to the default sort.
            Case Else
                log.DebugFormat("[TRACE] Return {0} : {1}", _
                                2, _
                                MethodInfo.GetCurrentMethod.Name)
                Exit Sub
        End Select

        'CurrentColumnがSort対象の場合
        If e.Column = pColumn(0) Then

            ' Cancelling prevents the built-in single-column sort, so the rows are ordered only by
            ' the SortRows call below.
            e.Cancel = True     'Sort処理をキャンセル

            'Sort対象のカラム以外のSort指示削除
            For ii As Integer = 0 To pObjSender.Sheets(0).ColumnCount - 1
                If ii <> pColumn(0) Then
                    If pObjSender.Sheets(0).Columns(ii).ShowSortIndicator = True _
                    Then
                        pObjSender.Sheets(0).Columns(ii).SortIndicator = SortIndicator.None

                    End If
                End If
            Next

            'Sortの指示
            If pMultiBy = 1 Then

                ' The toggle works like this. For a first click on sprLTP column 1, the indicator
                ' is None, so it becomes Descending and the keys are (1,True),(2,True). On the
                ' next click it is Descending, so it becomes Ascending and the keys are
                ' (1,False),(2,False).
                If (pSortIndctr = SortIndicator.None Or pSortIndctr = SortIndicator.Ascending) Then
                    pObjSender.ActiveSheet.Columns(e.Column).SortIndicator = SortIndicator.Descending

                    '複数キーSort
                    pObjSorting(0) = New SortInfo(22, True)

                Else
                    pObjSender.ActiveSheet.Columns(e.Column).SortIndicator = SortIndicator.Ascending

                    '複数キーSort
                    pObjSorting(0) = New SortInfo(22, False)

                End If


            Else

                ' Same toggle as above, but it builds both the primary and the secondary key.
                If (pSortIndctr = SortIndicator.None Or pSortIndctr = SortIndicator.Ascending) Then
                    pObjSender.ActiveSheet.Columns(e.Column).SortIndicator = SortIndicator.Descending

                    '複数キーSort
                    pObjSorting(0) = New SortInfo(pColumn(0), True)
                    pObjSorting(1) = New SortInfo(pColumn(1), True)

                Else
                    pObjSender.ActiveSheet.Columns(e.Column).SortIndicator = SortIndicator.Ascending

                    '複数キーSort
                    pObjSorting(0) = New SortInfo(pColumn(0), False)
                    pObjSorting(1) = New SortInfo(pColumn(1), False)
                End If

            End If

            ' Sorts every row, from row 0 for RowCount rows, by the keys built above.
            pObjSender.ActiveSheet.SortRows(0, _
                                            pObjSender.ActiveSheet.RowCount, _
                                            pObjSorting)

            '結果の表示
            Dim ee As New AutoSortedColumnEventArgs(pObjSender.ActiveSheet, _
                                                    pColumn(0), _
                                                    pObjSorting(0).Ascending, _
                                                    True)
            ' Calls the sorted handler directly to re-gray repeated values after the custom sort.
            ' This also covers sprSTP, whose AutoSortedColumn event is not wired to that handler.
            spr_AutoSortedColumn(sender, ee)

        Else
            'CURRENTカラムがSortカラムでない場合
            '古いテーブルのSort指示が残っているので、それを削除
            pObjSender.Sheets(0).ColumnHeader.Columns(pColumn(0)).SortIndicator = SortIndicator.None
        End If

        'TRACEログ
        log.DebugFormat("[TRACE] END : {0}", _
                        MethodInfo.GetCurrentMethod.Name)

    End Sub

    '********************************************************************************************
    '* 機能 : SpreadのSORTEDイベント
    '********************************************************************************************
    Private Sub spr_AutoSortedColumn(sender As Object, _
                                     e As AutoSortedColumnEventArgs) Handles _
        sprWH.AutoSortedColumn, sprNotice.AutoSortedColumn, _
        sprERH.AutoSortedColumn, sprLTP.AutoSortedColumn

        'TRACEログ
        log.DebugFormat("[TRACE] BEGIN : {0}", _
                        MethodInfo.GetCurrentMethod.Name)

        'オブジェクト初期化
        Dim pObjSender As FpSpread = DirectCast(sender, FpSpread)
        ' Column whose repeated values are grayed; it matches the primary sort column of each
        ' grid, except sprWH column 9 sorts, which still gray column 2.
        Dim pColumn As Short
        Dim pOldValue As String

        'カラムのインデックスを初期化する
        Select Case pObjSender.Name
            Case "sprLTP"
                pColumn = 1
            Case "sprSTP"
                pColumn = 1
            Case "sprWH"
                pColumn = 2
            Case "sprERH"
                log.DebugFormat("[TRACE] Return {0} : {1}", _
                                1, _
                                MethodInfo.GetCurrentMethod.Name)
                Exit Sub
            Case "sprNotice"
                pColumn = 1
            Case Else
                log.DebugFormat("[TRACE] Return {0} : {1}", _
                                2, _
                                MethodInfo.GetCurrentMethod.Name)
                Exit Sub
        End Select

        ' Tracks the last distinct value seen while walking down the rows.
        pOldValue = ""
        'SuspendLayoutをコール
        pObjSender.SuspendLayout()

        ' Walks the rows in their new order. A value equal to the one above it is drawn gray, and
        ' a new value is drawn in the normal text color. For example, the values A, A, B give
        ' black, gray, black.
        For ii As Integer = 0 To pObjSender.Sheets(0).RowCount - 1
            If pOldValue = pObjSender.Sheets(0).Cells(ii, pColumn).Value Then
                pObjSender.Sheets(0).Cells(ii, pColumn).ForeColor = Color.Gray
            Else
                pObjSender.Sheets(0).Cells(ii, pColumn).ForeColor = SystemColors.ControlText
                ' Updated only when the value changes, so a run of duplicates is compared against
                ' its first row.
                pOldValue = pObjSender.Sheets(0).Cells(ii, pColumn).Value
            End If
        Next

        'SuspendLayoutのRESET
        pObjSender.ResumeLayout(True)

        'TRACEログ
        log.DebugFormat("[TRACE] END : {0}", _
                        MethodInfo.GetCurrentMethod.Name)

    End Sub

    'マウスが入ったらフォーカス設定
    Private Sub spr_MouseEnter(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles _
        sprSTP.MouseEnter, sprERH.MouseEnter, sprLTP.MouseEnter, sprWH.MouseEnter, _
        sprNotice.MouseEnter

        Dim pObjSpread As FpSpread = DirectCast(sender, FpSpread)

        '編集中でない場合はフォーカスを設定する
        If pObjSpread.EditingControl Is Nothing Then
            ' Skipped while an editing control exists, so that a cell edit in progress does not
            ' lose focus.
            pObjSpread.Focus()
        End If
    End Sub

    'ステータスバーに行数を表示
    Private Sub sp_LeaveCell(ByVal sender As System.Object, _
                             ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles _
        sprSTP.LeaveCell, sprLTP.LeaveCell, sprNotice.LeaveCell, sprWH.LeaveCell

        'オブジェクト初期化
        Dim pObjSpread As FpSpread = DirectCast(sender, FpSpread)

        '正常な場合に限り行数を表示
        If e.NewRow < 0 Or e.NewRow >= pObjSpread.Sheets(0).RowCount Then Exit Sub

        ' Shows a 1-based position; for example, NewRow 4 of 20 rows displays "5 / 20". The guard
        ' above skips negative or out-of-range rows, such as when leaving the grid.
        stsDBSIZE.Text = (e.NewRow + 1).ToString & " / " & pObjSpread.Sheets(0).RowCount.ToString
        ' Forces the status strip to repaint at once rather than on the next paint cycle.
        StatusStrip1.Refresh()
    End Sub

    'タイマー処理
    Private Sub Timer1_Tick(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles Timer1.Tick

        '点滅対象のオブジェクトを設定
        Dim pObject1 As Object
        Dim pObject2 As Object = Nothing
        ' glbBrinkMode picks the control to blink, and modes 1 and 4 both use the LTP update
        ' button. Any other value, including the 0 set when blinking ends, returns at once, so the
        ' pending LTP refresh below is not checked either.
        Select Case glbBrinkMode
            Case 1
                pObject1 = btnUpdatePlan_LTP
                Exit Select
            Case 2          'STP画面
                pObject1 = lblReportInput_STP
                Exit Select
            Case 3          'WH画面
                pObject1 = lblApprovedBy_WH
                Exit Select
            Case 4          'LTP画面
                pObject1 = btnUpdatePlan_LTP
                Exit Select
            Case 5          'STP画面
                pObject1 = btnPeriod_STP
                Exit Select
            Case 6          'WH画面
                pObject1 = btnModify_WH
                Exit Select
            Case Else
                Exit Sub
        End Select

        ' 追加 INSERT START 2008.03.18
        '-------------------------------------------------------------------------------
        ' (1) LTPテーブルの画面更新処理が発生している場合
        If glbLTP_UP = 1 Then
            ' (1)-1 LTPテーブルの更新をセットする
            glbLTP_UP = 0
            ' The flag is cleared before the update, so one request runs once; the tab is rebuilt
            ' only when LTP_Update returns True.
            If LTP_Update() = True Then
                ' (1)-2 LTPテーブル設定処理
                setLTPTab()
            End If
        End If
        ' 追加 INSERT END 2008.03.18

        '点滅オブジェクトを点滅
        If CType(pObject1.ForeColor, Color) = Color.Black Then
            ' pObject1 is typed Object, so ForeColor is accessed late-bound. Each tick swaps Black
            ' to Red; any other color is set to Black.
            pObject1.ForeColor = Color.Red
        Else
            pObject1.ForeColor = Color.Black
        End If

        If Not pObject2 Is Nothing Then
            If CType(pObject2.ForeColor, Color) = Color.Black Then
                pObject2.ForeColor = Color.Red
            Else
                pObject2.ForeColor = Color.Black
            End If
        End If

        ' glbTimerCnt counts the remaining ticks; for example, a value of 6 gives six toggles
        ' before the final state is applied.
        glbTimerCnt -= 1

        If glbTimerCnt <= 0 Then

            'オブジェクトの状態を戻す
            Select Case glbBrinkMode
                ' When blinking ends, the labels in modes 2 and 3 are left Red, and every other
                ' mode's control is left Black.
                Case 2, 3
                    pObject1.ForeColor = Color.Red
                Case Else
                    pObject1.ForeColor = Color.Black
            End Select

            If Not pObject2 Is Nothing Then
                pObject2.ForeColor = Color.Black
            End If

            'タイマー処理を完了させる
            Timer1.Enabled = False

            'ブリンクモードを初期状態に
            glbBrinkMode = 0
        End If

    End Sub

    '********************************************************************************************
    '* 機能 : Spread時間計算共通処理
    '********************************************************************************************
    Private Sub cellRunHcal(ByRef pObj As SheetView, _
                            ByVal pCol As Integer, _
                            ByVal pFlag As Integer)

        'TRACEログ
        log.DebugFormat("[TRACE] BEGIN : {0}", _
                        MethodInfo.GetCurrentMethod.Name)

        ' Upper limit for the hour columns: 732 when OPTION_FLAG4 is "0", and 744 otherwise. The
        ' option is read again on every call.
        Dim min44 As Double
        Dim min10 As Double = 0

        Dim pOptionFlag4 As String
        pOptionFlag4 = getOptionValue("OPTION_FLAG4")
        If pOptionFlag4 = "0" Then
            min44 = 732
        Else
            min44 = 744
        End If

        '値を算出
        Dim row_span As Short = pObj.ActiveCell.RowSpan

        ' pCol picks the rule for the column just edited; every column applies the same pattern of
        ' setting non-numeric input to 0 and clamping values that are too high.
        Select Case pCol
            Case 2
                '入力チェック
                If IsNumeric(pObj.ActiveCell.Value) = False Then
                    pObj.ActiveCell.Value = 0
                ElseIf pObj.ActiveCell.Value > min44 Then
                    pObj.ActiveCell.Value = min44
                End If

                If pOptionFlag4 <> "0" Then
                    ' With OPTION_FLAG4 not "0", column 3 becomes column 2 plus column 8, and
                    ' column 5 copies column 2. For example, an input of 800 is clamped to 744;
                    ' with 10 in column 8, column 3 becomes 754 and column 5 becomes 744.
                    pObj.Cells(pObj.ActiveRowIndex, 3).Value = _
                        pObj.ActiveCell.Value + pObj.Cells(pObj.ActiveRowIndex, 8).Value
                    pObj.Cells(pObj.ActiveRowIndex, 5).Value = pObj.ActiveCell.Value
                End If

                ' pFlag 1 requests focus movement after the value is applied; here focus moves to
                ' column 5 of the same row.
                If pFlag = 1 Then
                    pObj.SetActiveCell(pObj.ActiveRowIndex, 5)
                End If

            Case 3
                '入力チェック
                If IsNumeric(pObj.ActiveCell.Value) = False Then
                    pObj.ActiveCell.Value = 0
                ElseIf pObj.ActiveCell.Value > 9999999 Then
                    ' Column 3 is clamped to 9999999 rather than to min44.
                    pObj.ActiveCell.Value = 9999999
                End If

                If chkRate.Checked = False Then
                    ' The equipment run-hour recalculation runs only when the rate checkbox is
                    ' off; when it is on, column 7 drives column 6 instead.
                    calcEquipRunHour(pObj.ActiveRowIndex)
                End If

                If pFlag = 1 Then
                    Select Case pOptionFlag4
                        Case "1"
                            ' Moves down by the active cell's RowSpan, as read before any change,
                            ' and wraps to row 0 past the end. For example, with 10 rows, active
                            ' row 8 and a span of 2, 8+2 is greater than 9, so the cell moves to
                            ' (0,3).
                            If pObj.ActiveRowIndex = pObj.Rows.Count - 1 _
                            OrElse pObj.ActiveRowIndex + row_span > pObj.Rows.Count - 1 Then
                                pObj.SetActiveCell(0, 3)
                            Else
                                pObj.SetActiveCell(pObj.ActiveRowIndex + row_span, 3)
                            End If

                            Exit Select
                        Case "2"
                            If pObj.ActiveRowIndex = pObj.Rows.Count - 1 _
                            OrElse pObj.ActiveRowIndex + row_span > pObj.Rows.Count - 1 Then
                                pObj.SetActiveCell(0, 3)
                            Else
                                pObj.SetActiveCell(pObj.ActiveRowIndex + row_span, 3)
                            End If

                            Exit Select
                        Case Else
                            ' For any other OPTION_FLAG4 value, focus moves to column 5 of the
                            ' same row instead of moving down.
                            pObj.SetActiveCell(pObj.ActiveRowIndex, 5)
                            Exit Select
                    End Select
                End If
            Case 5, 6
                '入力チェック
                If IsNumeric(pObj.ActiveCell.Value) = False Then
                    pObj.ActiveCell.Value = 0
                ElseIf pObj.ActiveCell.Value > min44 Then
                    pObj.ActiveCell.Value = min44
                End If

                If pFlag = 1 Then
                    ' After column 5 or 6, the next row's column 2 is the target if that column
                    ' can take focus; otherwise column 3 is used, with the same wrap to row 0.
                    If pObj.Columns(2).CanFocus = True Then
                        If pObj.ActiveRowIndex = pObj.RowCount - 1 _
                        OrElse pObj.ActiveRowIndex + row_span > pObj.Rows.Count - 1 Then
                            pObj.SetActiveCell(0, 2)
                        Else
                            pObj.SetActiveCell(pObj.ActiveRowIndex + row_span, 2)
                        End If
                    Else
                        If pObj.ActiveRowIndex = pObj.RowCount - 1 _
                        OrElse pObj.ActiveRowIndex + row_span > pObj.Rows.Count - 1 Then
                            pObj.SetActiveCell(0, 3)
                        Else
                            pObj.SetActiveCell(pObj.ActiveRowIndex + row_span, 3)
                        End If
                    End If
                End If
            Case 7   ' 発生率
                '発生率チェックがあるか？
                If chkRate.Checked = False Then
                    'TRACEログ
                    log.DebugFormat("[TRACE] Return {0} : {1}", _
                                    1, _
                                    MethodInfo.GetCurrentMethod.Name)
                    ' Column 7 input is ignored unless the rate checkbox is checked.
                    Exit Sub
                End If

                If IsNumeric(pObj.ActiveCell.Value) = False Then
                    pObj.ActiveCell.Value = 0
                ElseIf pObj.ActiveCell.Value > 100 Then
                    pObj.ActiveCell.Value = 100
                End If

                ' Column 6 gets min44 times the percentage in column 7; for example, 744 and 25
                ' give 186. Clamping to 100 keeps column 6 at or below min44.
                min10 = min44 * (pObj.ActiveCell.Value / 100)
                pObj.Cells(pObj.ActiveRowIndex, 6).Value = min10

                'フォーカス制御
                If pFlag = 1 Then
                    ' Focus stays in column 7 of the same row.
                    pObj.SetActiveCell(pObj.ActiveRowIndex, 7)
                End If

            Case Else
                'TRACEログ
                log.DebugFormat("[TRACE] Return {0} : {1}", _
                                2, _
                                MethodInfo.GetCurrentMethod.Name)
                ' Columns without a rule leave the sheet unchanged.
                Exit Sub

        End Select

        'TRACEログ
        log.DebugFormat("[TRACE] END : {0}", _
                        MethodInfo.GetCurrentMethod.Name)

    End Sub

End Class
