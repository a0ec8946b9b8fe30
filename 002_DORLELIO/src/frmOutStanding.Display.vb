' Fills one of the two sheets of sprOutStandg with a twelve-month report: sheet 1 when Critical is
' set, sheet 0 otherwise. Header and month columns come from w_DDate, the total rows from
' w_TotalCnt and w_TotalPln, and two rows per record come from the first arFCnt entries of
' arField. Each month takes a pair of columns holding the count and the plan. All of these fields
' must be filled before DisplayOutStanding runs. The progress bar advances once per record.
Option Strict Off
Option Explicit On

Imports DORLELIO.clsMessageBox
Imports log4net
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread

Partial Public Class frmOutStanding
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One record of the report; Cnt and Pln are read by month index 0 to 11, so each needs at
    ''' least twelve elements.
    ''' </summary>
    Private Structure S_AFLD
        ' Value
        Dim ECode As String
        Dim ICode As String
        Dim Item As String
        Dim Interval As String
        Dim Unit As String
        Dim Dept As String
        Dim Pic As String
        Dim SMS As String
        Dim WorkProc As Boolean
        Dim WorkerD As Boolean
        Dim WorkerS As Boolean
        Dim WorkerL As Boolean
        Dim Cnt() As String
        Dim Pln() As String
    End Structure

    Private Sub DisplayOutStanding(ByVal Critical As Boolean)
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim a As Integer
        Dim i As Integer
        Dim Sheet As SheetView

        If Critical = True Then
            Sheet = sprOutStandg.Sheets(1)
        Else
            Sheet = sprOutStandg.Sheets(0)
        End If

        ' 33 columns are 9 fixed columns plus 12 months times two.
        Sheet.ColumnCount = 33

        Sheet.SetValue(0, 0, makeShipTitle(1))
        Sheet.SetText(0, 9, "Date:" & Format(Now, glbAppOpt.strDATE_FMT))
        Sheet.SetText(1, 9, GetCompanyName)

        Dim checkYear As String = ""
        ' The month header is skipped when the first date is Nothing. Otherwise w_DDate(a, 0) must
        ' hold the year in characters 0-3 and the month number in characters 5-6.
        If Not w_DDate(0, 0) Is Nothing Then
            For a = 0 To 11
                'row:3
                If Not checkYear = w_DDate(a, 0).Substring(0, 4) Then
                    checkYear = w_DDate(a, 0).Substring(0, 4)
                    Sheet.SetValue(3, (9 + a * 2), checkYear)
                End If
                'row:4
                Dim tmpCell001 As Object
                If glbAppInfo.LANG = LANG_TYPE.JPN Then
                    tmpCell001 = Sheet.Cells(4, (9 + a * 2))
                    setJText(tmpCell001, "", True, 0.5)
                End If
                Sheet.SetValue(4, (9 + a * 2), setIfLangMonthName(CInt(w_DDate(a, 0).Substring(5, 2))))
                Sheet.SetValue(8, (9 + a * 2), w_TotalCnt(a))
                Sheet.SetValue(8, (9 + a * 2) + 1, w_TotalPln(a))
                ' A zero plan writes 0 instead of dividing by zero; otherwise count 3 and plan 4
                ' give 75.
                If w_TotalPln(a) = 0 Then
                    Sheet.SetValue(10, (9 + a * 2), 0)
                Else
                    Sheet.SetValue(10, (9 + a * 2), (w_TotalCnt(a) / w_TotalPln(a)) * 100)
                End If
            Next
        End If

        ProgressBar1.Value = 0
        ProgressBar1.Maximum = arFCnt

        If (arFCnt > 1) Then
            ' The totals were already written, so inserting rows at 7 pushes them down with the
            ' rest of the sheet. With arFCnt = 3, four rows are added and the totals in row 8 move
            ' to row 12.
            Sheet.AddRows(7, (arFCnt - 1) * 2)
        End If

        For a = 0 To arFCnt - 1
            If a > 0 Then
                ' Each extra record reuses the two template rows 5-6 as its starting content,
                ' placed at 5 + a*2.
                Sheet.CopyRange(5, 0, 5 + a * 2, 0, 2, Sheet.ColumnCount, False)
            End If

            ' The back color of both rows of the record is reset to white across every column.
            Sheet.Cells(5 + a * 2, 0, 6 + a * 2, Sheet.ColumnCount - 1).BackColor = Color.White
            Sheet.SetText(5 + a * 2, 0, arField(a).ECode)
            Sheet.SetText(6 + a * 2, 0, arField(a).ICode)
            Sheet.SetText(5 + a * 2, 1, arField(a).Item)
            If arField(a).WorkProc Then
                Sheet.SetText(5 + a * 2, 2, "ü")
            Else
                Sheet.SetText(5 + a * 2, 2, "")
            End If
            Sheet.SetText(5 + a * 2, 4, arField(a).Dept)
            Sheet.SetText(5 + a * 2, 5, arField(a).Pic)
            Sheet.SetText(6 + a * 2, 4, arField(a).SMS)
            If arField(a).WorkerD Then
                Sheet.SetText(5 + a * 2, 6, "ü")
            Else
                Sheet.SetText(5 + a * 2, 6, "")
            End If
            If arField(a).WorkerS Then
                Sheet.SetText(5 + a * 2, 7, "ü")
            Else
                Sheet.SetText(5 + a * 2, 7, "")
            End If
            If arField(a).WorkerL Then
                Sheet.SetText(5 + a * 2, 8, "ü")
            Else
                Sheet.SetText(5 + a * 2, 8, "")
            End If
            Sheet.SetValue(6 + a * 2, 6, arField(a).Interval)
            Sheet.SetText(6 + a * 2, 8, arField(a).Unit)
            ' Month i goes to column 9 + 2i for the count and 10 + 2i for the plan. Month 11
            ' therefore lands in columns 31 and 32, the last two of the 33 columns.
            For i = 0 To 11
                Sheet.SetValue(5 + a * 2, (9 + i * 2), arField(a).Cnt(i))
                Sheet.SetValue(5 + a * 2, (9 + i * 2) + 1, arField(a).Pln(i))
            Next

            ProgressBar1.Value += 1
            ProgressBar1.Refresh()
        Next

        ' The cursor is placed on the first record row.
        Sheet.ActiveColumnIndex = 0
        Sheet.ActiveRowIndex = 5

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
End Class
