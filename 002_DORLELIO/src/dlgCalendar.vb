Public Class dlgCalendar

    ''' <summary>
    ''' Nothing here is Date.MinValue, kept when the dialog closes without a pick.
    ''' </summary>
    Public Property SelectDate As Date = Nothing

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Public Sub SetDate(ByVal aDate As Date)
        ' Dates before 2000 or after 2100 fall outside MinDate/MaxDate and make SetDate throw.
        calMonth.SetDate(aDate)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub calMonth_DateSelected(sender As Object, e As DateRangeEventArgs) Handles calMonth.DateSelected
        ' MaxSelectionCount is 1, so Start is the single picked date.
        Me.SelectDate = e.Start
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
