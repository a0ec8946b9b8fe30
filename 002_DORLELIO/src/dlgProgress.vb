''' <summary>
''' Shows a wait message while frmMain's tab control is disabled. The caller sets the public MsgNo
''' before the form loads. Load then picks a title and message for values 1 to 4, and closes at once
''' for any other value. Whenever the form closes, whether the caller or Load closes it, the tab
''' control is re-enabled and the form is disposed.
''' </summary>
Public Class dlgProgress
    Private Shared ReadOnly log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' Selects the message: 1 calculation, 2 import, 3 export, 4 update. It must be set before Load
    ''' runs; if left at 0, the dialog closes immediately.
    ''' </summary>
    Public MsgNo As Integer

    Public Sub New()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        If glbAppInfo.LANG = 1 Then
            ' The texts are only blanked here; Load fills them in for either language.
            setJText(Me, "")
            setJText(Me.lblWait, "")
        End If

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    Private Sub dlgProgress_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        frmMain.tabMain.Enabled = False

        ProgressBar1.Visible = True
        ' The bar stays at 0 of 1, and nothing in this form moves it.
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = 1
        ProgressBar1.Value = 0

        Select Case MsgNo
            Case 1
                Me.Text = setIfLangText("Calculation", "計算")
                Me.lblWait.Text = setIfLangText("Now calculating. ................. Please wait for a while.",
                                                  "計算中です。 ......... しばらくお待ちください。")
            Case 2
                Me.Text = setIfLangText("Data Import", "データのインポート")
                Me.lblWait.Text = setIfLangText("Now Importing. .................... Please wait for a while.",
                                                  "インポート中です。 ......... しばらくお待ちください。")
            Case 3
                Me.Text = setIfLangText("Data Export", "データのエクスポート")
                Me.lblWait.Text = setIfLangText("Now Exporting. .................... Please wait for a while.",
                                                  "エクスポート中です。 ......... しばらくお待ちください。")

                ' Export is the only case that hides the bar.
                ProgressBar1.Visible = False

            Case 4
                Me.Text = setIfLangText("Update", "更新")
                Me.lblWait.Text = setIfLangText("Now updating. .................... Please wait for a while.",
                                                  "更新中です。 ......... しばらくお待ちください。")

            Case Else
                ' The tab control is re-enabled here and again by FormClosed, so it is never left
                ' disabled.
                frmMain.tabMain.Enabled = True
                Me.Close()

                log.DebugFormat("[TRACE] Return {0} : {1}", 1, System.Reflection.MethodBase.GetCurrentMethod().Name)

                Exit Sub
        End Select

        ' Refresh paints the new captions right away rather than waiting for the next paint
        ' message.
        Me.Refresh()

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    Private Sub dlgProgress_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        frmMain.tabMain.Enabled = True
        Me.Dispose()

    End Sub
End Class
