''' <summary>
''' A modal month-calendar picker: the caller may preset the date with SetDate, and then either OK
''' or picking a date stores the start of the calendar's selection in SelectDate and closes with OK,
''' while Cancel closes without changing it.
''' </summary>
Public Class dlgCalendar

    ''' <summary>
    ''' Nothing here is Date.MinValue, kept when the dialog is cancelled.
    ''' </summary>
    Public Property SelectDate As Date = Nothing

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        If glbAppInfo.LANG = 1 Then
            setJText(Me, "カレンダー", True, 0)
            setJText(Cancel_Button, "キャンセル", True, 0)
        End If

    End Sub

    Public Sub SetDate(ByVal aDate As Date)
        calMonth.SetDate(aDate)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Only the start of the selection is kept, so a multi-day range loses its end date.
        Me.SelectDate = calMonth.SelectionStart
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub calMonth_DateSelected(sender As Object, e As DateRangeEventArgs) Handles calMonth.DateSelected
        ' A single date selection both chooses and closes the dialog, with no OK click needed.
        Me.SelectDate = e.Start
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
