''' <summary>
''' Lets the user choose which rows of one of three grids on frmMain to print, and passes the choice
''' back through shared globals: glbPrintMode (1 single row, 2 range, 3 all) plus zero-based
''' glbStartNo and glbEndNo. glbPrintOptOpenMode must be set before the form loads, and it picks the
''' grid: 2 is sprSTP, 3 is sprWH, and any other value is sprLTP. Load fills in the range boxes. The
''' radio handler turns the range panel on and off, and the key filter limits the boxes to digits.
''' OK or Cancel sets DialogResult and closes the form, which also disposes it.
''' </summary>
Public Class dlgPrintOption
    Private Shared ReadOnly log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Public Sub New()

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        InitializeComponent()

        ' When LANG is 1 the captions are replaced with Japanese text; with any other value the
        ' designer texts stay.
        If glbAppInfo.LANG = 1 Then
            setJText(Me, "印刷オプション")
            setJText(Me.lblGuide, "印刷範囲を選択してください。")
            setJText(Me.opt1, "現在のページ")
            setJText(Me.opt2, "ページ指定")
            setJText(Me.opt3, "全て")
            setJText(Me.btnCancel, "キャンセル")

        End If

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub


    '********************************************************************************
    ' 機能     : フォームロード
    '********************************************************************************
    Private Sub dlgPrintMode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        'すべてのボタンのねん期化（1ページ印刷にする）
        opt1.Checked = True
        ' The panel is disabled here as well because CheckedChanged only fires if opt1 was not
        ' already checked in the designer.
        pnlPage.Enabled = False
        ' The default range runs from 1 to the selected grid's row count, so switching to page
        ' range without typing anything covers every row.
        txtStartNo.Text = 1

        Select Case glbPrintOptOpenMode
            Case 2
                txtEndNo.Text = frmMain.sprSTP.Sheets(0).RowCount.ToString
            Case 3
                txtEndNo.Text = frmMain.sprWH.Sheets(0).RowCount.ToString
            Case Else
                txtEndNo.Text = frmMain.sprLTP.Sheets(0).RowCount.ToString
        End Select

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    Private Sub dlgPrintOption_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        ' Disposing on close means each showing needs a new instance; callers read the result from
        ' ShowDialog and the globals.
        Me.Dispose()

    End Sub

    '********************************************************************************
    ' 機能     : OKボタン処理
    '********************************************************************************
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Each branch sets the mode and a zero-based start and end row.
        If opt1.Checked Then
            '1ページのみ

            glbPrintMode = 1

            Select Case glbPrintOptOpenMode
                Case 2
                    ' ActiveRowIndex is already zero-based, so single-row mode covers only the
                    ' grid's current row.
                    glbStartNo = frmMain.sprSTP.Sheets(0).ActiveRowIndex
                Case 3
                    glbStartNo = frmMain.sprWH.Sheets(0).ActiveRowIndex
                Case Else
                    glbStartNo = frmMain.sprLTP.Sheets(0).ActiveRowIndex
            End Select

            glbEndNo = glbStartNo

        ElseIf opt2.Checked Then
            'ページ指定

            If Not IsNumeric(txtStartNo.Text) OrElse Not IsNumeric(txtEndNo.Text) Then
                ' Returning without setting DialogResult keeps the dialog open and leaves the
                ' globals untouched, so the user can correct the text.
                Exit Sub
            End If

            glbPrintMode = 2
            ' The boxes are one-based and the globals are zero-based, so entering 5 stores 4. The
            ' text must parse as a number.
            glbStartNo = CDbl(txtStartNo.Text) - 1


            ' The start is clamped to the last row before the end is read. Then the start is
            ' lowered to the end, and the end is clamped last. With 10 rows, entering 20 and 3
            ' gives start 19, clamped to 9, then end 2, so start drops to 2. Entering 5 and 50
            ' gives 4 to 9.
            Select Case glbPrintOptOpenMode
                Case 2
                    If glbStartNo > frmMain.sprSTP.Sheets(0).RowCount - 1 Then
                        glbStartNo = frmMain.sprSTP.Sheets(0).RowCount - 1
                    End If

                Case 3
                    If glbStartNo > frmMain.sprWH.Sheets(0).RowCount - 1 Then
                        glbStartNo = frmMain.sprWH.Sheets(0).RowCount - 1
                    End If
                Case Else
                    If glbStartNo > frmMain.sprLTP.Sheets(0).RowCount - 1 Then
                        glbStartNo = frmMain.sprLTP.Sheets(0).RowCount - 1
                    End If

            End Select

            glbEndNo = CDbl(txtEndNo.Text) - 1

            If glbStartNo > glbEndNo Then
                glbStartNo = glbEndNo
            End If

            Select Case glbPrintOptOpenMode
                Case 2
                    If glbEndNo > frmMain.sprSTP.Sheets(0).RowCount - 1 Then
                        glbEndNo = frmMain.sprSTP.Sheets(0).RowCount - 1
                    End If
                Case 3
                    If glbEndNo > frmMain.sprWH.Sheets(0).RowCount - 1 Then
                        glbEndNo = frmMain.sprWH.Sheets(0).RowCount - 1
                    End If
                Case Else
                    If glbEndNo > frmMain.sprLTP.Sheets(0).RowCount - 1 Then
                        glbEndNo = frmMain.sprLTP.Sheets(0).RowCount - 1
                    End If
            End Select

        ElseIf opt3.Checked Then
            '全て
            glbPrintMode = 3
            glbStartNo = 0
            Select Case glbPrintOptOpenMode
                Case 2
                    glbEndNo = frmMain.sprSTP.Sheets(0).RowCount - 1
                Case 3
                    glbEndNo = frmMain.sprWH.Sheets(0).RowCount - 1
                Case Else
                    glbEndNo = frmMain.sprLTP.Sheets(0).RowCount - 1
            End Select
        End If

        ' Every path that gets this far reports OK. If no option is checked, the mode and rows
        ' keep their earlier values.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    '********************************************************************************
    ' 機能　　： キャンセルボタン処理
    '********************************************************************************
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel resets the mode to single row but leaves glbStartNo and glbEndNo as they were.
        glbPrintMode = 1

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    '********************************************************************************
    ' 機能　　： 印刷方式選択処理
    '********************************************************************************
    Private Sub opt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt1.CheckedChanged, _
        opt2.CheckedChanged, opt3.CheckedChanged
        Dim myRadio As RadioButton
        myRadio = CType(sender, RadioButton)

        ' The event fires both for the radio losing its check and for the one gaining it. Only the
        ' checked one acts, so the panel is enabled only while range mode is selected.
        Select Case myRadio.Name
            Case "opt1", "opt3"
                If myRadio.Checked = True Then
                    pnlPage.Enabled = False
                End If
            Case "opt2"
                If myRadio.Checked = True Then
                    pnlPage.Enabled = True
                End If
        End Select
    End Sub

    Private Sub txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
                        Handles txtStartNo.KeyDown, txtEndNo.KeyDown
        Dim txt As TextBox
        txt = CType(sender, TextBox)

        ' Enter, Delete, Backspace, Escape, the left and right arrows, and the digits on the top
        ' row and keypad pass through. Any other key is suppressed, so no character reaches the
        ' box.
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Delete
            Case Keys.Back, Keys.Escape, Keys.Left, Keys.Right

            Case Keys.D0 To Keys.D9, Keys.NumPad0 To Keys.NumPad9

            Case Else
                e.SuppressKeyPress = True

        End Select
    End Sub
End Class
