Option Explicit On
Imports System.Reflection
Imports log4net
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

''' <summary>
''' Shows the M_PIC rows (department code, PIC code, name) for the current company and ship, one
''' department at a time, and lets authorised users edit the names and save them back. Load decides
''' whether editing is offered and whether the third department option appears, then fills the grid
''' through Set_PIC, which every department switch and every cancel calls again. btnModify enters
''' edit mode and locks the department options and the close button, and btnSave or btnCancel leaves
''' it. The global glbSkipEvnt is raised in the constructor and cleared only at the end of Load, so
''' radio changes made during start-up do not reload the grid. While editing, Enter presses are
''' routed to sprPIC_KeyPress, which moves down the name column.
''' </summary>
Public Class dlgPIC
    '''''''''''''''''''''''''''''''''''''
    ' log4net Logger
    '''''''''''''''''''''''''''''''''''''
    Private Shared ReadOnly log As ILog = LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

    '''''''''''''''''''''''''''''''''''''
    ' メンバー変数定義
    '''''''''''''''''''''''''''''''''''''
    Private prv_KeyEventMapping As Boolean = False

#Region "コンストラクタ"
    ''/*=========================================================================================
    ''  機能： コンストラクタ
    ''  引数：
    ''    なし
    ''  戻値： なし
    ''=========================================================================================*/
    Public Sub New()
        ' glbSkipEvnt is raised before InitializeComponent so that CheckedChanged events fired by
        ' designer code, or by Load setting the default option, return early; Load fills the grid
        ' once instead.
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)

        '/*------------------------------------------------------------------*/
        '/*                                                                  */
        '/* デザイナにより要求される                                         */
        '/*                                                                  */
        '/*------------------------------------------------------------------*/
        glbSkipEvnt = True
        InitializeComponent()

        If glbAppInfo.LANG = 1 Then
            ' Each control is passed through this Object variable and then cast back into its
            ' field, so whatever setJText leaves in objDev is what the field holds afterwards.
            Dim objDev As Object

            objDev = Me
            Call setJText(objDev, "担当", True, 0)

            ' Only header cells 0 and 2 get Japanese captions here; column 1's header keeps its
            ' designer text.
            With sprPIC.Sheets(0).ColumnHeader
                objDev = .Cells(0, 0)
                Call setJText(objDev, "コード", True, 0.5)
                objDev = .Cells(0, 2)
                Call setJText(objDev, "名称", True, 0.5)
            End With

            objDev = optDEPT1
            Call setJText(objDev, "甲板部", True, 0)
            optDEPT1 = CType(objDev, RadioButton)

            objDev = optDEPT2
            Call setJText(objDev, "機関部", True, 0)
            optDEPT2 = CType(objDev, RadioButton)

            objDev = optDEPT3
            Call setJText(objDev, "通信部", True, 0)
            optDEPT3 = CType(objDev, RadioButton)

            objDev = btnModify
            Call setJText(objDev, "編集", True, 0)
            btnModify = CType(objDev, Button)

            objDev = btnSave
            Call setJText(objDev, "保存", True, 0)
            btnSave = CType(objDev, Button)

            objDev = btnCancel
            Call setJText(objDev, "キャンセル", True, 0)
            btnCancel = CType(objDev, Button)

            objDev = btnClose
            Call setJText(objDev, "閉じる", True, 0)
            btnClose = CType(objDev, Button)
        End If

        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub
#End Region

#Region "イベントプロシージャ"
    ''/*=========================================================================================
    ''  機能：画面ロード
    ''  引数：
    ''    Byval  1. sender：イベントソース
    ''    Byval  2. e : イベント
    ''  戻値：なし
    ''=========================================================================================*/
    Private Sub dlgPIC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)

        Dim sql As String
        Dim cnDB As Object
        Dim cmd As Object

        '/*------------------------------------------------------------------*/
        '/*  Init                                                            */
        '/*------------------------------------------------------------------*/

        '//初期モードが船のとき
        btnModify.Visible = False
        ' Editing is offered only when SYSMODE is 0 or 2 and AUTHOR is 2 or 3; in every other case
        ' btnModify stays hidden, and since it is the only way into edit mode, the grid stays
        ' read-only.
        Select Case glbAppInfo.SYSMODE
            Case 0, 2
                If glbAppInfo.AUTHOR = 2 Or glbAppInfo.AUTHOR = 3 Then
                    btnModify.Visible = True
                End If
        End Select

        'オプションボタンの初期化
        If glbAppInfo.INIT_DEPT = 0 Then
            ' INIT_DEPT 0 selects the first option (department D); any other value selects the
            ' second (E). No reload happens here because glbSkipEvnt is still set.
            optDEPT1.Checked = True
        Else
            optDEPT2.Checked = True
        End If

        '通信部
        cnDB = Nothing
        cmd = Nothing
        cnDB = openDatabase(glbCNN_SHPDB)
        ' Counts this ship's rows for department R, with the company and ship IDs concatenated
        ' directly into the SQL; if the count is zero the third option is hidden, so users can
        ' only pick departments that have rows.
        sql = "SELECT Count(*) FROM M_PIC WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='R';"
        Call setCommandObj(cmd, cnDB, sql)
        If cmd.executeScalar <= 0 Then
            optDEPT3.Visible = False
        End If

        ' This connection is closed before Set_PIC, which opens its own.
        Call closeDatabase(cnDB)
        Call subDispose(cmd)

        '/*------------------------------------------------------------------*/
        '/*  画面初期化                                                      */
        '/*------------------------------------------------------------------*/
        Cursor.Current = Cursors.WaitCursor
        ' Set_PIC reads the checked option, so it must run after the default option is chosen
        ' above.
        Call Set_PIC()
        Cursor.Current = Cursors.Default

        '//シートアクティブ
        Call setOperationMode(sprPIC.Sheets(0), OperationMode.RowMode)
        ' In RowMode, selecting cell (0,0) highlights the whole first row.
        sprPIC.Sheets(0).AddSelection(0, 0, 1, 1)

        ' From here on, department changes reload the grid.
        glbSkipEvnt = False

        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

    ''/*=========================================================================================
    ''  機能：フォームが閉じられたときに発生する
    ''  引数：
    ''    Byval  1. sender：イベントソース
    ''    Byval  2. e : イベント
    ''  戻値：なし
    ''=========================================================================================*/
    Private Sub dlgPIC_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Disposing on close also releases the form when it was shown with ShowDialog, which does
        ' not dispose it by itself.
        Me.Dispose()
    End Sub

    ''/*=========================================================================================
    ''  機能： [閉じる] ボタン押下
    ''  引数：
    ''    Byval  1. sender：イベントソース
    ''    Byval  2. e : イベント
    ''  戻値：なし
    ''=========================================================================================*/
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''/*=========================================================================================
    ''  機能：ラジオボタン(部署)
    ''  引数：
    ''    Byval  1. sender：イベントソース
    ''    Byval  2. e : イベント
    ''  戻値：なし
    ''=========================================================================================*/
    Private Sub optDEPT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDEPT1.CheckedChanged, optDEPT2.CheckedChanged, optDEPT3.CheckedChanged
        Dim radio As RadioButton
        radio = CType(sender, RadioButton)
        ' Ignores changes made while the dialog is still initialising.
        If glbSkipEvnt = True Then
            Exit Sub
        End If
        ' Switching options raises CheckedChanged on both the button being cleared and the one
        ' being checked; only the checked one reloads, so each switch runs a single query.
        If radio.Checked = False Then
            Exit Sub
        End If

        Call Set_PIC()
        sprPIC.Sheets(0).AddSelection(0, 0, 1, 1)

    End Sub

    '//編集
    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        ' Entering edit mode disables the department options and Close, so the rows being edited
        ' cannot be replaced and the dialog cannot be closed until Save or Cancel runs.
        btnModify.Enabled = False
        btnSave.Visible = True
        btnCancel.Visible = True
        btnClose.Enabled = False
        optDEPT1.Enabled = False
        optDEPT2.Enabled = False
        optDEPT3.Enabled = False

        ' Only column 2 (the name) becomes writable; the code columns stay read-only and cannot
        ' take focus.
        With CType(sprPIC.Sheets(0).Columns(2).CellType, GeneralCellType)
            .ReadOnly = False
        End With

        Call setOperationMode(sprPIC.Sheets(0), OperationMode.Normal)

        ' EditModePermanent keeps cells in edit mode as the active cell moves, and it is also the
        ' flag that the EditModeOn/Off and KeyPress handlers check.
        sprPIC.EditModePermanent = True
        sprPIC.EditModeReplace = True
        sprPIC.Sheets(0).ActiveColumnIndex = 2
        sprPIC.Focus()
        ' Starts editing in column 2 of the current active row.
        sprPIC.StartCellEditing(e, False)
    End Sub

    '//保存
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim sql As String
        Dim Row As Integer
        Dim cnDB As Object = Nothing
        Dim cmd As Object = Nothing
        Dim tran As Object = Nothing

        ' Ends the current edit so that the value still being typed is in the sheet before rows
        ' are read.
        sprPIC.StopCellEditing()

        '//MDB側処理
        '/*------------------------------------------------------------------*/
        '/*  Database Open                                                   */
        '/*------------------------------------------------------------------*/
        cnDB = openDatabase(glbCNN_SHPDB)
        ' The command is created with empty SQL so that setTransaction can bind it to a
        ' transaction before any statement is set.
        Call setCommandObj(cmd, cnDB, "")

        tran = setTransaction(cnDB, cmd)

        Try
            ' Every row of the shown department is updated, changed or not, keyed by company,
            ' ship, DEPT_CODE (column 0) and PIC_CODE (column 1); zero rows means no statements
            ' run.
            For Row = 0 To sprPIC.Sheets(0).RowCount - 1
                sql = "UPDATE M_PIC SET "
                ' The name goes through DECODE_Str with 2 (loading uses 0), and unlike the codes,
                ' no quotes are added around it here.
                sql = sql & "PIC_NAME=" & DECODE_Str(sprPIC.Sheets(0).GetValue(Row, 2), 2) & " "
                sql = sql & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                sql = sql & "AND DEPT_CODE='" & sprPIC.Sheets(0).GetValue(Row, 0) & "' "
                sql = sql & "AND PIC_CODE='" & sprPIC.Sheets(0).GetValue(Row, 1) & "';"
                ' Passing Nothing for the connection changes only the SQL text of the same
                ' command, so each update runs on the command that was given the transaction.
                Call setCommandObj(cmd, Nothing, sql)

                log.InfoFormat("[DB] {0}", sql)

                'Update
                cmd.ExecuteNonQuery()
            Next

            ' Commit runs only after every row has updated; any exception skips it and rolls back
            ' all the rows, so a save is all or nothing.
            tran.Commit()

        Catch ex As Exception
            '例外が発生した時の処理
            log.ErrorFormat("[MESSAGE] An exception occurred and the transaction was rolled back.")
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)

            WriteTraceLog(Me.Name & " : btnSave_Click()", ex)

            ' On failure, the method returns with edit mode still active and the edited values
            ' still in the grid, so the user can retry Save or choose Cancel.
            tran.Rollback()

            gclsMessageBox.Show(ex.Message, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Call closeDatabase(cnDB)
            Call subDispose(cmd)
            Exit Sub

        End Try

        '/*------------------------------------------------------------------*/
        '/*  Database Close                                                  */
        '/*------------------------------------------------------------------*/
        Call closeDatabase(cnDB)
        Call subDispose(cmd)

        ' Leaving edit mode mirrors btnCancel, except that the grid keeps the saved values and is
        ' not reloaded.
        btnModify.Enabled = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Enabled = True
        optDEPT1.Enabled = True
        optDEPT2.Enabled = True
        optDEPT3.Enabled = True

        With CType(sprPIC.Sheets(0).Columns(2).CellType, GeneralCellType)
            .ReadOnly = True
        End With

        Call setOperationMode(sprPIC.Sheets(0), OperationMode.RowMode)

        ' Reselects the row that was active, column 0, now that the sheet is back in RowMode.
        sprPIC.Sheets(0).AddSelection(sprPIC.Sheets(0).ActiveRowIndex, 0, 1, 1)

        sprPIC.EditModePermanent = False
        sprPIC.EditModeReplace = False
    End Sub

    '//取消
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The active position is saved first because Set_PIC rebuilds all rows; it is reapplied
        ' afterwards.
        Dim RowOld As Integer
        Dim ColOld As Integer

        RowOld = sprPIC.Sheets(0).ActiveRowIndex
        ColOld = sprPIC.Sheets(0).ActiveColumnIndex

        sprPIC.StopCellEditing()
        ' Cancel discards the edits by reloading the department's rows from the database.
        Call Set_PIC()
        btnModify.Enabled = True
        btnSave.Visible = False
        btnCancel.Visible = False
        btnClose.Enabled = True
        optDEPT1.Enabled = True
        optDEPT2.Enabled = True
        optDEPT3.Enabled = True

        With CType(sprPIC.Sheets(0).Columns(2).CellType, GeneralCellType)
            .ReadOnly = True
        End With

        Call setOperationMode(sprPIC.Sheets(0), OperationMode.RowMode)

        sprPIC.Sheets(0).ActiveRowIndex = RowOld
        sprPIC.Sheets(0).AddSelection(RowOld, ColOld, 1, 1)

        sprPIC.EditModePermanent = False
        sprPIC.EditModeReplace = False
    End Sub

    '//キー
    Private Sub sprPIC_EditModeOn(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprPIC.EditModeOn
        ' The KeyPress handler is attached to the cell editing control only while
        ' EditModePermanent is on, and prv_KeyEventMapping guards against attaching it twice or
        ' removing it when it was never attached.
        Dim _KeyPress As KeyPressEventHandler

        If sprPIC.EditModePermanent = True Then
            If prv_KeyEventMapping = False Then
                _KeyPress = AddressOf Me.sprPIC_KeyPress
                AddHandler sprPIC.EditingControl.KeyPress, _KeyPress
                prv_KeyEventMapping = True
            End If
        End If
    End Sub

    Private Sub sprPIC_EditModeOff(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprPIC.EditModeOff
        Dim _KeyPress As KeyPressEventHandler

        If sprPIC.EditModePermanent = True Then
            If prv_KeyEventMapping = True Then
                _KeyPress = AddressOf Me.sprPIC_KeyPress
                ' RemoveHandler works with a newly made AddressOf delegate because delegates to
                ' the same method and instance compare equal.
                RemoveHandler sprPIC.EditingControl.KeyPress, _KeyPress
                prv_KeyEventMapping = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' This handler listens to the grid's own KeyPress and, during editing, to the editing
    ''' control's KeyPress as well.
    ''' </summary>
    Private Sub sprPIC_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles sprPIC.KeyPress
        '/*------------------------------------------------------------------*/
        '/*  ENTERキー押下時の処理                                           */
        '/*------------------------------------------------------------------*/
        Dim KeyAscii As Integer

        If sprPIC.EditModePermanent = True Then
            KeyAscii = Asc(e.KeyChar)
            ' Enter (13) is marked handled in any column, but it moves only in column 2: down one
            ' row, wrapping from the last row to row 0. For example, with 5 rows and row 4 active,
            ' the next row is 0.
            If KeyAscii = 13 Then
                e.Handled = True

                Select Case sprPIC.Sheets(0).ActiveColumnIndex
                    Case 2
                        If sprPIC.Sheets(0).ActiveRowIndex = sprPIC.Sheets(0).RowCount - 1 Then
                            sprPIC.Sheets(0).ActiveRowIndex = 0
                        Else
                            sprPIC.Sheets(0).ActiveRowIndex += 1
                        End If
                End Select
            End If
        End If
    End Sub

    ''/*=========================================================================================
    ''  機能：明細データ設定
    ''  引数：なし
    ''  戻値：なし
    ''=========================================================================================*/
    Private Sub Set_PIC()
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)

        Dim sql As String
        Dim cnDB As Object
        Dim cmd As Object
        Dim rs As Object

        cnDB = Nothing
        cmd = Nothing
        rs = Nothing

        '明細
        sql = "SELECT * FROM M_PIC "
        ' The query is built for department E, and Replace swaps in 'D' or 'R' for the first or
        ' third option; the second option keeps E. Rows come back in PIC_CODE order.
        sql = sql & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        sql = sql & "ORDER BY PIC_CODE ASC"

        If optDEPT1.Checked = True Then
            sql = Replace(sql, "'E'", "'D'")
        ElseIf optDEPT3.Checked = True Then
            sql = Replace(sql, "'E'", "'R'")
        End If

        cnDB = openDatabase(glbCNN_SHPDB)
        Call setCommandObj(cmd, cnDB, sql)

        '担当データを取得
        rs = setDataReader(cmd)
        With sprPIC
            ' 一時的にリドローとレイアウトイベントを停止
            .SuspendLayout()

            With .Sheets(0)
                Dim lngRow As Long

                ' Setting RowCount to 0 clears the previous department's rows; the sheet then
                ' grows one row per record, so an empty result leaves an empty grid.
                .RowCount = 0

                'レコードセットを行毎に読み込み
                lngRow = 0
                Do While rs.Read()
                    .RowCount = lngRow + 1
                    .SetValue(lngRow, 0, rs.Item("DEPT_CODE"))
                    .SetValue(lngRow, 1, rs.Item("PIC_CODE"))
                    ' The name is read back through DECODE_Str with 0, the counterpart of the 2
                    ' used when saving.
                    .SetValue(lngRow, 2, DECODE_Str(rs.Item("PIC_NAME"), 0))
                    lngRow = lngRow + 1
                Loop

                ' Columns 0 and 1 cannot take focus, so the cursor only reaches the name column.
                .Columns(0).CanFocus = False
                .Columns(1).CanFocus = False

                ' The name column is reset to read-only on every load, which also ends editability
                ' after a cancel.
                CType(.Columns(2).CellType, GeneralCellType).ReadOnly = True

                If glbAppInfo.LANG = 1 Then
                    ' In LANG 1, column 2's font is rebuilt with character set 128, keeping its
                    ' family, size, style and unit.
                    .Columns(2).Font = New Font(.Columns(2).Font.FontFamily, .Columns(2).Font.Size, .Columns(2).Font.Style, .Columns(2).Font.Unit, CType(128, Byte))
                End If
            End With
        End With

        '/*------------------------------------------------------------------*/
        '/*  Database Close                                                  */
        '/*------------------------------------------------------------------*/
        Call closeDataReader(rs)
        ' The reader is closed before its connection, and the reader and command are disposed
        ' after it.
        Call closeDatabase(cnDB)
        Call subDispose(rs)
        Call subDispose(cmd)

        '//キー操作を無効
        Dim objNewMap As FarPoint.Win.Spread.InputMap = New FarPoint.Win.Spread.InputMap
        ' Enter is mapped to no action in the WhenAncestorOfFocused input map, so the grid does
        ' nothing with Enter on its own; row movement on Enter comes only from sprPIC_KeyPress.
        sprPIC.GetInputMap(FarPoint.Win.Spread.InputMapMode.WhenAncestorOfFocused).Put(New FarPoint.Win.Spread.Keystroke(Keys.Enter, Keys.None), FarPoint.Win.Spread.SpreadActions.None)

        ' リドローとレイアウトイベントを再開
        sprPIC.ResumeLayout(True)

        ' ResumeLayout(True) pairs with the SuspendLayout call above and lays out the rebuilt grid
        ' at once.
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub
#End Region

End Class
