Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports log4net

''' <summary>
''' Dialog holding one spreadsheet. Set_SMS loads it from M_CRITICAL and then M_SMS. It opens in a
''' read-only row-select view. Modify switches it to cell editing, and Save or Cancel switches it
''' back.
''' </summary>
Public Class dlgSMS

    ''' <summary>
    ''' True while sprSMS_KeyPress is attached to the editing control's KeyPress. EditModeOn uses it
    ''' to attach at most once, and EditModeOff uses it to detach only when attached.
    ''' </summary>
    Private prv_KeyEventMapping As Boolean = False

    Private Shared ReadOnly log As ILog _
                    = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' Sets the caption from the catalog title. Only when LANG is 1 does it replace the header and
    ''' control texts with Japanese; any other value keeps the designer texts.
    ''' </summary>
    Public Sub New()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        ' この呼び出しは、Windows フォーム デザイナで必要です。   
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。    

        Me.Text = glbAppOpt.strCatTitle

        '言語設定
        If (glbAppInfo.LANG = 1) Then
            ' Only headers of columns 0 and 1 are relabelled here; the notice column headers keep
            ' their designer text.
            With sprSMS.Sheets(0)
                With .ColumnHeader
                    setJText(.Cells(0, 0), "コード", True, 0.5)             'Code
                    setJText(.Cells(0, 1), "名称", True, 0.5)            'Category
                End With
            End With

            setJText(btnModify, "編集")                                      'Modify
            setJText(btnSave, "保存")                                        'Save
            setJText(btnCancel, "キャンセル")                                  'Cancel
            setJText(btnClose, "閉じる")                                     'Close
            ' Chr(13) & Chr(10) is a carriage return plus line feed, which splits the notice into
            ' two lines.
            setJText(lblNote, """Notice""欄で指定された準備期間に近づくと「準備通知」画面に表示されます。" & Chr(13) & Chr(10) & _
                     "項目は本社システムでのみ編集することが可能です。")         '"Notice"欄で指定された準備期間に近づくと「準備通知」画面に表示されます。
                                                                          '項目は本社システムでのみ編集することが可能です。
        End If


        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    ''' <summary>
    ''' Modify is shown only when SYSMODE is 1 and AUTHOR is 2 or 3. That button is the only path
    ''' into edit mode, so for every other combination the dialog stays read-only.
    ''' </summary>
    Private Sub dlgSMS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        btnModify.Visible = False
        Select Case (glbAppInfo.SYSMODE)
            Case 1
                If glbAppInfo.AUTHOR = 2 Or glbAppInfo.AUTHOR = 3 Then
                    btnModify.Visible = True
                End If
        End Select

        'WaitCursorの表示
        Cursor.Current = Cursors.WaitCursor

        'SMSの再設定
        Call Set_SMS()

        'WaitCursorの消去
        Cursor.Current = Cursors.Default

        '配列位置
        setOperationMode(sprSMS.Sheets(0), OperationMode.RowMode)
        ' Selects cell (0,0) so that, in row mode, the first row starts highlighted.
        sprSMS.Sheets(0).AddSelection(0, 0, 1, 1)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Enters edit mode. Close is disabled while Save and Cancel are shown, so the dialog can only
    ''' leave edit mode through one of those two buttons.
    ''' </summary>
    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        btnModify.Enabled = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Enabled = False

        'Set flags in R1 and C0 to unlock and permit cell editing.
        sprSMS.Sheets(0).Columns(0).Locked = True
        ' The CType cast requires column 1's cell type to be a GeneralCellType. If it is not,
        ' CType throws InvalidCastException; Set_SMS and both restore paths make the same cast.
        CType(sprSMS.Sheets(0).Columns(1).CellType, GeneralCellType).ReadOnly = False
        ' Rows 0 and 1 and column 0 stay locked. Editing, saving and Enter navigation all work
        ' from row 2 onward.
        sprSMS.Sheets(0).Rows(0).Locked = True
        sprSMS.Sheets(0).Rows(1).Locked = True
        setOperationMode(sprSMS.Sheets(0), OperationMode.Normal)
        sprSMS.EditModePermanent = True
        sprSMS.EditModeReplace = True

        ' Row 2, column 1 is where Save's loop and the Enter wrap-around both begin.
        sprSMS.Sheets(0).ActiveRowIndex = 2
        sprSMS.Sheets(0).ActiveColumnIndex = 1
        sprSMS.Focus()
        sprSMS.StartCellEditing(e, False)

    End Sub

    ''' <summary>
    ''' Writes rows 2 through the last row back to M_SMS inside one transaction. It issues one
    ''' UPDATE per row, keyed on the company id and the row's code in column 0.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Dim cnn As Object = Nothing
        Dim cmd As Object = Nothing
        Dim Trans As Object = Nothing
        Dim strSQL As String

        Dim intR As Integer

        '現在のセルの状態を保護する
        sprSMS.StopCellEditing()

        'トランザクション開始()
        cnn = openDatabase(glbCNN_SYSDB)
        setCommandObj(cmd, cnn)
        Trans = setTransaction(cnn, cmd)

        Try
            'SMS設定
            For intR = 2 To sprSMS.Sheets(0).RowCount - 1
                strSQL = "UPDATE M_SMS SET "
                ' DECODE_Str supplies the category part of the statement from column 1.
                strSQL = strSQL & "SMS_CATEGORY=" & DECODE_Str(sprSMS.Sheets(0).GetValue(intR, 1), 2) & ","
                ' The two branches differ only in identifier quoting: brackets when DB_TYPE is 0,
                ' backticks for any other value.
                If glbAppInfo.DB_TYPE = 0 Then
                    '2015/10/06 MOD START
                    strSQL = strSQL & "[1st_Notice]=" & IIf(sprSMS.Sheets(0).Cells(intR, 2).Text = "", "NULL", sprSMS.Sheets(0).GetValue(intR, 2)) & ","
                    strSQL = strSQL & "[2nd_Notice]=" & IIf(sprSMS.Sheets(0).Cells(intR, 3).Text = "", "NULL", sprSMS.Sheets(0).GetValue(intR, 3)) & " "
                Else
                    strSQL = strSQL & "`1st_Notice`=" & IIf(sprSMS.Sheets(0).Cells(intR, 2).Text = "", "NULL", sprSMS.Sheets(0).GetValue(intR, 2)) & ","
                    strSQL = strSQL & "`2nd_Notice`=" & IIf(sprSMS.Sheets(0).Cells(intR, 3).Text = "", "NULL", sprSMS.Sheets(0).GetValue(intR, 3)) & " "
                    '2015/10/06 MOD END
                End If
                strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " "
                strSQL = strSQL & "AND SMS_CODE='" & sprSMS.Sheets(0).GetValue(intR, 0) & "';"
                ' The same command object is reused for every row, with only its SQL text
                ' replaced.
                Call setCommandObj(cmd, , strSQL)
                log.InfoFormat("[DB] {0}", strSQL)
                cmd.ExecuteNonQuery()
            Next
            Trans.Commit()

        Catch ex As Exception
            log.ErrorFormat("[MESSAGE] An exception occurred and the transaction was rolled back.")

            'Rollback.
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
            ' cmd.CommandText holds the statement that was running when the exception occurred, so
            ' the trace log records which row failed.
            WriteTraceLog(Me.Name & " : btnSave_Click()" & Chr(13) & Chr(10) & cmd.CommandText, ex)

            Trans.Rollback()

            Call closeDatabase(cnn)
            Call subDispose(cmd)
            gclsMessageBox.Show(ex.Message, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        End Try


        'トランザクション終了()
        Call closeDatabase(cnn)
        ' The remaining steps restore view mode, mirroring btnCancel_Click. Column 0 is unlocked
        ' again and column 1 returns to read-only.
        Call subDispose(cmd)

        'もとに戻す
        btnModify.Enabled = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Enabled = True

        sprSMS.Sheets(0).Columns(0).Locked = False
        CType(sprSMS.Sheets(0).Columns(1).CellType, GeneralCellType).ReadOnly = True
        sprSMS.Sheets(0).Rows(0).Locked = True
        sprSMS.Sheets(0).Rows(1).Locked = True

        setOperationMode(sprSMS.Sheets(0), OperationMode.RowMode)
        ' Re-highlights the row the user was on, anchored at column 0.
        sprSMS.Sheets(0).AddSelection(sprSMS.Sheets(0).ActiveRowIndex, 0, 1, 1)
        sprSMS.EditModePermanent = False
        sprSMS.EditModeReplace = False
    End Sub

    ''' <summary>
    ''' Discards edits by reloading everything from the database, then restores view mode with the
    ''' selection where it was.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Dim intRow As Integer
        Dim intColumn As Integer

        ' Captured before Set_SMS, because the reload clears and rebuilds all rows.
        intRow = sprSMS.Sheets(0).ActiveRowIndex
        intColumn = sprSMS.Sheets(0).ActiveColumnIndex

        '現在のセルの状態を保護する
        sprSMS.StopCellEditing()

        '変更を取り消し
        Call Set_SMS()

        'もとに戻す
        btnModify.Enabled = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Enabled = True

        sprSMS.Sheets(0).Columns(0).Locked = False
        CType(sprSMS.Sheets(0).Columns(1).CellType, GeneralCellType).ReadOnly = True
        sprSMS.Sheets(0).Rows(0).Locked = True
        sprSMS.Sheets(0).Rows(1).Locked = True

        setOperationMode(sprSMS.Sheets(0), OperationMode.RowMode)

        sprSMS.Sheets(0).ActiveRowIndex = intRow
        sprSMS.Sheets(0).AddSelection(intRow, intColumn, 1, 1)
        sprSMS.EditModePermanent = False
        sprSMS.EditModeReplace = False
    End Sub

    ''' <summary>
    ''' Attaching to EditingControl makes Enter reach sprSMS_KeyPress while a cell editor has focus.
    ''' This happens only in permanent edit mode.
    ''' </summary>
    Private Sub sprSMS_EditModeOn(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprSMS.EditModeOn

        If (sprSMS.EditModePermanent = True AndAlso Not (prv_KeyEventMapping)) Then
            'add key press
            Dim keyDelegate As New KeyPressEventHandler(AddressOf sprSMS_KeyPress)
            AddHandler sprSMS.EditingControl.KeyPress, keyDelegate
            prv_KeyEventMapping = True
        End If

    End Sub

    Private Sub sprSMS_EditModeOff(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprSMS.EditModeOff

        If (sprSMS.EditModePermanent = True AndAlso prv_KeyEventMapping = True) Then
            'remove key press
            Dim keyDelegate As New KeyPressEventHandler(AddressOf sprSMS_KeyPress)
            ' A new delegate for the same method on the same instance compares equal to the
            ' attached one, so RemoveHandler detaches it.
            RemoveHandler sprSMS.EditingControl.KeyPress, keyDelegate
            prv_KeyEventMapping = False
        End If

    End Sub

    ''' <summary>
    ''' In edit mode Enter moves right from column 1 to 2 to 3. From column 3 it goes to column 1 of
    ''' the next row, and from the last row it wraps to row 2. For example, with RowCount 6, Enter
    ''' at row 5, column 3 lands on row 2, column 1. Enter in any other column does nothing.
    ''' </summary>
    Private Sub sprSMS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles sprSMS.KeyPress
        If (sprSMS.EditModePermanent) Then
            Dim charCode As Integer = Asc(e.KeyChar)
            ' Keys.Enter is 13, the character code of a carriage return.
            If (charCode = Keys.Enter) Then
                ' Marking the key handled stops the editor from processing Enter itself.
                e.Handled = True
                Select Case (sprSMS.Sheets(0).ActiveColumnIndex)
                    Case 1
                        sprSMS.Sheets(0).ActiveColumnIndex += 1
                    Case 2
                        sprSMS.Sheets(0).ActiveColumnIndex += 1
                    Case 3
                        If (sprSMS.Sheets(0).ActiveRowIndex = sprSMS.Sheets(0).RowCount - 1) Then
                            sprSMS.Sheets(0).ActiveRowIndex = 2
                        Else
                            sprSMS.Sheets(0).ActiveRowIndex += 1
                        End If
                        sprSMS.Sheets(0).ActiveColumnIndex = 1
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch. Each M_CRITICAL record becomes a row with its code and a
    ''' name chosen by LANG. Each M_SMS record for the company follows, with code, category and both
    ''' notice values. A single counter, i, spans both loops, so M_SMS rows come after M_CRITICAL
    ''' rows.
    ''' </summary>
    Private Sub Set_SMS()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim cnn As Object = Nothing
        Dim strSQL As String
        Dim cmd As Object = Nothing
        Dim rd As Object = Nothing

        Dim i As Long

        'オブジェクト初期化
        cnn = openDatabase(glbCNN_SYSDB)

        'スプレッドシートの表示停止
        sprSMS.SuspendLayout()

        With sprSMS.Sheets(0)

            'レコードカウントセット
            strSQL = "SELECT * FROM M_CRITICAL "
            strSQL = strSQL & "ORDER BY CRITICAL_CODE;"
            setCommandObj(cmd, cnn, strSQL)
            rd = setDataReader(cmd)

            ' Clearing the rows first keeps a reload from Cancel from appending duplicates.
            .RowCount = 0
            i = 0

            'Loop
            While (rd.Read)

                '表示行追加
                .RowCount = i + 1

                'データをスプレッドシートに書き込み
                .SetValue(i, 0, rd.Item("CRITICAL_CODE"))
                ' LANG 0 shows the English name; any other value shows the Japanese name.
                If glbAppInfo.LANG = 0 Then
                    .SetValue(i, 1, DECODE_Str(rd.Item("CRITICAL_NAME_E")))         'Category
                Else
                    .SetValue(i, 1, DECODE_Str(rd.Item("CRITICAL_NAME_J")))         'Category
                End If
                i = i + 1

            End While

            'クローズ
            closeDataReader(rd)


            'レコードカウントセット
            strSQL = "SELECT * FROM M_SMS "
            strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " "
            strSQL = strSQL & "ORDER BY SMS_CODE;"
            setCommandObj(cmd, cnn, strSQL)
            rd = setDataReader(cmd)

            'Loop
            While (rd.Read)

                '表示行追加
                .RowCount = i + 1

                'データをスプレッドシートに書き込み
                .SetValue(i, 0, rd.Item("SMS_CODE"))
                .SetValue(i, 1, DECODE_Str(rd.Item("SMS_CATEGORY")))         'Category
                ' Only M_SMS rows fill columns 2 and 3; M_CRITICAL rows leave them empty.
                .SetValue(i, 2, (rd.Item("1st_Notice")))                    '1st Notice
                .SetValue(i, 3, (rd.Item("2nd_Notice")))                    '2nd Notice
                i = i + 1

            End While

            'クローズ
            closeDataReader(rd)


            'Code
            .Columns(0).CanFocus = False

            'Category
            CType(.Columns(1).CellType, GeneralCellType).ReadOnly = True
            If glbAppInfo.LANG = 1 Then
                .Columns(1).Font = New System.Drawing.Font(.Columns(1).Font.FontFamily, .Columns(1).Font.Size, .Columns(1).Font.Style, .Columns(1).Font.Unit, CType(128, Byte))
            End If
        End With

        'クローズ
        closeDatabase(cnn)
        ' The reader and command are disposed only after both queries, because each query reuses
        ' the same variables.
        subDispose(rd)
        subDispose(cmd)

        'EditModeの停止
        sprSMS.EditModePermanent = False
        sprSMS.EditModeReplace = False

        'ボタン設定を無効にする
        Dim im As InputMap = New InputMap()
        ' Maps a plain Return key to no action for the focused grid. This keeps the spreadsheet's
        ' own Enter handling from moving the active cell, and leaves Enter navigation to
        ' sprSMS_KeyPress.
        sprSMS.GetInputMap(InputMapMode.WhenAncestorOfFocused).Put(New Keystroke(Keys.Return, Keys.None), SpreadActions.None)

        ' Paired with SuspendLayout above; the grid is laid out once after all rows are written.
        sprSMS.ResumeLayout(True)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

End Class
