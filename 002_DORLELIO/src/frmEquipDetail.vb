Imports System.Reflection

''' <summary>
''' Shows, edits, adds and soft-deletes the equipment record for the row that is active in the main
''' form's equipment grid, frmMain.sprERH. The active grid row drives everything: setDetail reads
''' its code, resolves it into orgEquipCode and loads the record's fields from M_EQUIPMENT.
''' m_EditMode (0 view, 1 edit, 2 add, 3 read-only) is set by the buttons, applied to the controls
''' by setDispMode, and selects the branch in saveMaster. Previous and next move the grid's active
''' row, saving first when editing. Save, delete and cancel then refresh the combo, the grid and the
''' detail in a fixed order. Load must fill the combo before setting the mode and loading the
''' detail.
''' </summary>
Public Class frmEquipDetail
    Inherits System.Windows.Forms.Form
#Region "Declare Variables"
    '''<summary>ロガー</summary>
    Private Shared ReadOnly log As log4net.ILog = log4net.LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)
    ''' <summary>
    ''' Data table bound to cmbEquip as its DataSource; setEquipCombo fills it and clears it before
    ''' each refill, and it is disposed when the form closes.
    ''' </summary>
    Private cmbDT1 As DataTable
    ''' <summary>
    ''' Two measured column widths for the owner-drawn combo: index 0 fits 8 'W' characters and
    ''' index 1 fits 50 '#' characters, each plus 4. They are shared by the DrawItem handler and the
    ''' drop-down width calculation.
    ''' </summary>
    Dim haba1(1) As SizeF
    ''' <summary>
    ''' Current mode: 0 view, 1 edit, 2 add, 3 read-only view. setDispMode and saveMaster branch on
    ''' it, and previous/next save first whenever it is above 0.
    ''' </summary>
    Private m_EditMode As Short
    ''' <summary>
    ''' Raw code from the grid's active row at the last setDetail, or empty in add mode; saveMaster
    ''' treats txtCode differing from it as a request to change the code.
    ''' </summary>
    Private m_PreCode As String
    ''' <summary>
    ''' Resolved code of the shown record, produced by GetOrgEquipCode; it is the key for the UPDATE
    ''' statements in saveMaster and for the delete. It is empty until the first setDetail and after
    ''' entering add mode.
    ''' </summary>
    Private orgEquipCode As String = ""
    
#End Region

    Public Sub New()
        MyBase.New()

        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        InitializeComponent()
        ' 言語の設定
        If glbAppInfo.LANG = 1 Then
            Me.Text = "機器データ詳細"
            Call setJText(lblCode, "コード", True, 0.5F)
            Call setJText(lblName, "名称", True, 0.5F)
            Call setJText(lblType, "タイプ", True, 0.5F)
            Call setJText(lblModel, "モデル", True, 0.5F)
            Call setJText(lblMaker, "メーカ", True, 0.5F)
            Call setJText(btnPrev, "<< 前頁", True, 0.5F)
            Call setJText(btnNext, "次頁 >>", True, 0.5F)
            Call setJText(btnModify, "編集", True, 0.5F)
            Call setJText(btnAppend, "追加", True, 0.5F)
            Call setJText(btnDelete, "削除", True, 0.5F)
            Call setJText(btnSave, "保存", True, 0.5F)
            Call setJText(btnCancel, "キャンセル", True, 0.5F)
            Call setJText(btnClose, "閉じる", True, 0.5F)
        Else
            Me.Text = CStr("Detail Equipment Data")
            lblType.Text = CStr("Type")
            lblModel.Text = CStr("Model")
            lblMaker.Text = CStr("Maker")
        End If

        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub
#Region "イベント処理"
    ''' <summary>
    ''' フォームロード時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmMasterDetail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Make the add-mode combo and all fields visible first; setDispMode then hides either
        ' cmbEquip or txtCode according to the mode.
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        lblType.Visible = True
        txtType.Visible = True
        lblModel.Visible = True
        txtModel.Visible = True
        lblMaker.Visible = True
        txtMaker.Visible = True
        cmbEquip.Visible = True
        '桁数の設定
        txtName.MaxLength = 128
        txtType.MaxLength = 128
        txtModel.MaxLength = 128
        txtMaker.MaxLength = 128
        ' Order matters: setDetail assigns cmbEquip.SelectedValue, so the combo must be bound
        ' before that, and setDispMode must set the mode before setDetail decides whether to clear
        ' or load.
        Call setEquipCombo()
        Call setDispMode()
        Call setDetail()
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' フォームクローズ時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmEquipDetail_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Releases the combo's table and disposes the form, so this instance cannot be shown again
        ' after closing.
        Call subDispose(cmbDT1)
        Me.Dispose()
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' 前頁ボタンをクリックすると、機器マスタ一覧のレコードポインタが前にさがり
    ''' 新しいレコードが明細に表示される
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click

        Dim sprObj1 As FarPoint.Win.Spread.FpSpread

        ' In view mode the move is immediate. In edit mode it happens only if saveMaster returns
        ' True, so a failed validation keeps the row and the edits. After a successful save,
        ' m_EditMode stays 1, so the next record opens already editable.
        If m_EditMode <= 0 OrElse True = saveMaster() Then

            '機器マスタ一覧のレコードポインタを一つ前にさげて、新しいレコードを表示
            sprObj1 = frmMain.sprERH
            ' At the first row (index 0) nothing moves and the detail is left as is.
            If sprObj1.Sheets(0).ActiveRowIndex > 0 Then
                With sprObj1.Sheets(0)
                    .ActiveRowIndex -= 1
                End With
                sprObj1.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Left)
                ' Status text is one-based. For example, active index 4 in a 10-row grid shows "5
                ' / 10".
                frmMain.stsDBSIZE.Text = (sprObj1.Sheets(0).ActiveRowIndex + 1).ToString & " / " & sprObj1.Sheets(0).RowCount.ToString
                frmMain.StatusStrip1.Refresh()

                ' Reload the fields from the newly active row.
                Call setDetail()
            End If
        End If
    End Sub
    ''' <summary>
    ''' 次頁ボタンをクリックすると、機器マスタ一覧のレコードポインタが先に進み
    ''' 新しいレコードが明細に表示される
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click

        Dim sprObj1 As FarPoint.Win.Spread.FpSpread

        ' Same save-before-move rule as the previous button.
        If m_EditMode <= 0 OrElse True = saveMaster() Then
            sprObj1 = frmMain.sprERH
            '機器マスタ一覧のレコードポインタを一つ先に進めて、新しいレコードを表示
            If sprObj1.Sheets(0).ActiveRowIndex < sprObj1.Sheets(0).RowCount - 1 Then
                With sprObj1.Sheets(0)
                    .ActiveRowIndex += 1
                End With
                sprObj1.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Left)
                frmMain.stsDBSIZE.Text = (sprObj1.Sheets(0).ActiveRowIndex + 1).ToString & " / " & sprObj1.Sheets(0).RowCount.ToString
                frmMain.StatusStrip1.Refresh()

                Call setDetail()
            End If
        End If
    End Sub
    ''' <summary>
    ''' 編集ボタンをクリックすると、編集可能な状態にかわる
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnModify_Click(sender As Object, e As EventArgs) Handles btnModify.Click
        ' Edit mode makes every field editable, including the code; a changed code is validated
        ' and registered in saveMaster.
        m_EditMode = 1
        Call setDispMode()
    End Sub
    ''' <summary>
    ''' "追加"ボタンをクリックすると、Codeテキストボックスがリストボックスに置き換わり、
    ''' 選択した文字がCodeになる
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnAppend_Click(sender As Object, e As EventArgs) Handles btnAppend.Click
        ' Add mode: setDetail clears the fields, m_PreCode and orgEquipCode, so the user starts
        ' from an empty combo selection.
        m_EditMode = 2
        Call setDispMode()
        Call setDetail()
    End Sub
    ''' <summary>
    ''' 削除ボタンをクリック処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim sprObj1 As FarPoint.Win.Spread.FpSpread
        Dim delRow As Integer
        ' Asks for confirmation; a No leaves the database and the grid untouched.
        glbMSG = setIfLangText("Are you sure to delete this item?", "削除しますがよろしいですか?")
        log.WarnFormat("[MESSAGE] {0}", glbMSG)
        If gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Question, CType(-1, MessageBoxDefaultButton)) = System.Windows.Forms.DialogResult.No Then
            log.WarnFormat("[UI] Click No")
            Exit Sub
        End If
        log.WarnFormat("[UI] Click Yes")
        ' Deletes by orgEquipCode, the code resolved by the last setDetail, not by the raw text in
        ' the grid cell.
        Call deleteMasterDetail(orgEquipCode)

        sprObj1 = frmMain.sprERH
        delRow = sprObj1.Sheets(0).ActiveRowIndex
        ' The deleted row is added to the grid selection before setEquipRunHour is called with the
        ' main form's rbtnRunH2 state. The active row is then clamped against the grid's RowCount
        ' as it stands after that call.
        sprObj1.Sheets(0).AddSelection(delRow, 0, 1, sprObj1.Sheets(0).ColumnCount)
        Call setEquipRunHour(frmMain.rbtnRunH2.Checked, False)
        ' Steps back one row, then caps the result at the last row. For example, deleting row 5
        ' activates row 4, deleting row 0 keeps 0, and with only 3 rows left an index of 4 becomes
        ' 2.
        If delRow > 0 Then delRow -= 1
        If delRow > sprObj1.Sheets(0).RowCount - 1 Then
            delRow = sprObj1.Sheets(0).RowCount - 1
        End If
        sprObj1.Sheets(0).ActiveRowIndex = delRow

        ' The deleted code now has no active M_EQUIPMENT row, so rebuilding the combo makes it
        ' available to add again.
        Call setEquipCombo()
        Call setDetail()
    End Sub
    ''' <summary>
    ''' "保存"ボタンをクリックすると編集内容をを保存し、一覧のレコードポインタを保存したコードの行に移し
    ''' 新しいレコードが明細に表示される
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOKSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim labelRow As Integer, labelColumn As Integer
        Dim i As Integer, cnt As Integer
        Dim sprObj As FarPoint.Win.Spread.FpSpread
        Dim bef As Integer, aft As Integer

        ' The mode returns to view only after a successful save; on failure the form stays in edit
        ' or add mode with the user's input intact.
        If True = saveMaster() Then
            m_EditMode = 0
            ' Rebuild the combo first so a newly used code drops out of the add list, then refresh
            ' the grid and switch the controls to view mode.
            Call setEquipCombo()
            Call setEquipRunHour(frmMain.rbtnRunH2.Checked, False)
            Call setDispMode()
            sprObj = frmMain.sprERH
            cnt = sprObj.Sheets(0).Rows.Count
            bef = sprObj.Sheets(0).ActiveRowIndex
            ' Searches column 0 of every grid row for txtCode.Text. In add mode txtCode holds the
            ' combo's selected code, and in edit mode it holds the possibly changed code; the
            ' matching row is returned in labelRow.
            sprObj.Search(0, txtCode.Text, True, True, False, False, False, False, 0, 0, cnt - 1, 0, labelRow, labelColumn)
            sprObj.Sheets(0).ActiveRowIndex = labelRow
            sprObj.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Left)
            frmMain.stsDBSIZE.Text = (sprObj.Sheets(0).ActiveRowIndex + 1).ToString & " / " & sprObj.Sheets(0).RowCount.ToString
            frmMain.StatusStrip1.Refresh()
            aft = labelRow
            ' Reload the detail only when the active row moved; on the same row the text boxes
            ' already hold what was just saved.
            If bef <> aft Then
                Call setDetail()
            End If
        End If
    End Sub
    ''' <summary>
    ''' "Cancel"ボタンをクリックすると編集内容はクリアされ、初期表示に戻る
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCloseCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Cancel discards the input by reloading from the database; the mode is reset first so
        ' setDetail loads the active grid row instead of clearing the fields as it would in add
        ' mode.
        m_EditMode = 0
        Call setDispMode()
        Call setDetail()
    End Sub

    ''' <summary>
    ''' 追加モード時の一覧(cmbEquip)描画イベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub cmbEquip_DrawItem(ByVal sender As Object, ByVal e As DrawItemEventArgs) Handles cmbEquip.DrawItem
        ' Drawing is delegated to a shared routine with 2 columns and the widths measured in
        ' setEquipCombo.
        Call cmb_DrawItemSub(sender, e, 2, haba1)
    End Sub
    Private Sub cmbEquip_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbEquip.SelectedIndexChanged
        ' Only user choices in add mode matter; selection changes caused by rebinding the combo or
        ' by setDetail in other modes are ignored.
        If m_EditMode <> 2 Then Exit Sub
        ' The code comes from the bound EQUIP_CODE value and the name from the displayed
        ' EQUIP_NAME. getEquipData then fills type, model and maker from an existing M_EQUIPMENT
        ' row for that code, if there is one.
        txtCode.Text = cmbEquip.SelectedValue
        txtName.Text = cmbEquip.Text
        Call getEquipData(txtCode.Text)
    End Sub
    ''' <summary>
    ''' 名称以外のテキストボックスでエンターキーをタブに変換する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMaker.KeyPress, txtName.KeyPress, txtModel.KeyPress, txtType.KeyPress
        Dim frocusObj As TextBox
        frocusObj = CType(sender, TextBox)
        ' Enter is swallowed. On txtMaker it wraps focus back to txtType and selects its text; on
        ' the other boxes it moves on as a Tab key would.
        If Asc(e.KeyChar) = Keys.Enter Then
            e.Handled = True
            If sender.Equals(txtMaker) Then
                txtType.SelectAll()
                txtType.Focus()
            Else
                'タブ送り
                SendKeys.Send("{TAB}")
            End If
        End If
    End Sub
    Private Sub txt_ClickEnter(sender As Object, e As EventArgs) Handles txtName.Enter, txtCode.Click, txtName.Click, txtCode.Enter
    End Sub
#End Region

#Region "内部メソッド"
    ''' <summary>
    ''' モードによって、ボタンの表示・使用可否、フィールドの使用可否を設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setDispMode()
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        ' Sets panel colour, which of txtCode and cmbEquip is shown, read-only flags, button
        ' visibility and navigation for each mode; a value outside 0 to 3 changes nothing.
        Select Case m_EditMode
            Case 0
                pnlMain.BackColor = SystemColors.ButtonFace
                cmbEquip.Visible = False
                txtCode.Visible = True

                txtCode.ReadOnly = True
                txtName.ReadOnly = True
                txtType.ReadOnly = True
                txtModel.ReadOnly = True
                txtMaker.ReadOnly = True
                ' In view mode the edit, add and delete buttons are shown only when option
                ' OPTION_FLAG7 is "1" and glbAppInfo.AUTHOR is not 5.
                If getOptionValue("OPTION_FLAG7") = "1" Then
                    If glbAppInfo.AUTHOR = 5 Then
                        btnModify.Visible = False
                        btnAppend.Visible = False
                        btnDelete.Visible = False
                    Else
                        btnModify.Visible = True
                        btnAppend.Visible = True
                        btnDelete.Visible = True
                    End If
                Else
                    btnModify.Visible = False
                    btnAppend.Visible = False
                    btnDelete.Visible = False
                End If
                btnSave.Visible = False
                btnCancel.Visible = False

                btnClose.Enabled = True
                btnNext.Enabled = True
                btnPrev.Enabled = True
            ' Edit mode: Close is disabled so the user must save or cancel, while previous and
            ' next stay enabled because their handlers save before moving.
            Case 1
                pnlMain.BackColor = Color.PaleGreen
                cmbEquip.Visible = False

                txtCode.Visible = True
                txtCode.ReadOnly = False
                txtName.ReadOnly = False
                txtType.ReadOnly = False
                txtModel.ReadOnly = False
                txtMaker.ReadOnly = False

                btnModify.Visible = False
                btnAppend.Visible = False
                btnDelete.Visible = False
                btnSave.Visible = True
                btnCancel.Visible = True

                btnClose.Enabled = False
                btnNext.Enabled = True
                btnPrev.Enabled = True
                txtType.SelectAll()
                txtType.Focus()
            ' Add mode: the combo replaces the code box. The name is read-only because it comes
            ' from the combo text, and navigation is disabled so add mode ends only through save
            ' or cancel.
            Case 2
                pnlMain.BackColor = Color.PaleGreen
                cmbEquip.Visible = True

                txtCode.Visible = False
                txtCode.ReadOnly = False

                txtName.ReadOnly = True
                txtType.ReadOnly = False
                txtModel.ReadOnly = False
                txtMaker.ReadOnly = False


                btnModify.Visible = False
                btnAppend.Visible = False
                btnDelete.Visible = False
                btnSave.Visible = True
                btnCancel.Visible = True

                btnClose.Enabled = False
                btnNext.Enabled = False
                btnPrev.Enabled = False
                cmbEquip.Focus()
            ' Read-only mode: like view mode, but the edit, add and delete buttons stay hidden
            ' whatever the option setting, and focus goes to Close.
            Case 3
                pnlMain.BackColor = SystemColors.ButtonFace
                cmbEquip.Visible = False
                txtCode.Visible = True

                txtCode.ReadOnly = True
                txtName.ReadOnly = True
                txtType.ReadOnly = True
                txtModel.ReadOnly = True
                txtMaker.ReadOnly = True

                btnModify.Visible = False
                btnAppend.Visible = False
                btnDelete.Visible = False
                btnSave.Visible = False
                btnCancel.Visible = False

                btnClose.Enabled = True
                btnNext.Enabled = True
                btnPrev.Enabled = True
                btnClose.Focus()
        End Select
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub
    Private Sub setDetail()
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        Dim labelRow As Integer
        Dim sprObj As FarPoint.Win.Spread.FpSpread
        Dim cnn1 As Object = Nothing
        Dim cmm1 As Object = Nothing
        Dim dr1 As Object = Nothing
        Dim Sql As String
        Dim orgCode As String = ""

        ' In add mode there is no record to load: clear the fields and both stored codes and stop
        ' before touching the grid or the database.
        If m_EditMode = 2 Then
            cmbEquip.SelectedValue = ""
            txtCode.Text = ""
            txtName.Text = ""
            txtType.Text = ""
            txtModel.Text = ""
            txtMaker.Text = ""
            m_PreCode = ""
            orgEquipCode = ""

            log.DebugFormat("[TRACE] Return {0} : {1}", 1, MethodBase.GetCurrentMethod().Name)
            Exit Sub
        End If
        sprObj = frmMain.sprERH
        With sprObj.Sheets(0)
            labelRow = .ActiveRowIndex
        End With

        ' Resolve the grid cell value into orgEquipCode; the query below uses this resolved code,
        ' not the raw cell text.
        GetOrgEquipCode(sprObj.Sheets(0).GetValue(labelRow, 0), orgEquipCode)
        orgCode = orgEquipCode

        ' A "**" beyond position 5 means only the first 6 characters are matched, and one row is
        ' taken. For example, "AB12CD**" gives IndexOf 6 and matches Left(Equip_Code, 6)='AB12CD'.
        ' Without "**", IndexOf is -1 and the code must match exactly.
        If orgCode.IndexOf("**") > 5 Then
            Sql = "SELECT TOP 1 * FROM M_EQUIPMENT "
            Sql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
            Sql += "AND Left(Equip_Code, 6)='" & orgCode.Substring(0, 6) & "' AND DORLELIO_USE=TRUE;"
            ' For a non-zero DB_TYPE, the TOP 1 form is rewritten into a trailing LIMIT 1.
            If glbAppInfo.DB_TYPE <> 0 Then Sql = Replace(Replace(Sql, "TOP 1 ", ""), ";", " LIMIT 1;")
        Else
            Sql = "SELECT * FROM M_EQUIPMENT "
            Sql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
            Sql += "AND Equip_Code='" & orgCode & "' AND DORLELIO_USE=TRUE;"
        End If
        ' With INIT_DEPT 0, the department filter becomes every department except 'E'; the same
        ' replacement follows every query in this form.
        If glbAppInfo.INIT_DEPT = 0 Then
            Sql = Replace(Sql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        End If
        cnn1 = openDatabase(glbCNN_SYSDB)
        Call setCommandObj(cmm1, cnn1, Sql)
        dr1 = setDataReader(cmm1)
        Dim hasRow As Boolean = dr1.Read()
        ' If the grid value is not among the combo's items, SelectedValue ends up Nothing, so the
        ' resolved code is tried instead.
        cmbEquip.SelectedValue = sprObj.Sheets(0).GetValue(labelRow, 0)
        If cmbEquip.SelectedValue Is Nothing Then
            cmbEquip.SelectedValue = orgEquipCode
        End If
        ' txtCode and m_PreCode both hold the raw grid value, so saveMaster sees a code change
        ' only when the user edits txtCode.
        txtCode.Text = sprObj.Sheets(0).GetValue(labelRow, 0)
        m_PreCode = sprObj.Sheets(0).GetValue(labelRow, 0)
        ' When no row matches, the four text fields are blanked rather than left showing the
        ' previous record.
        If hasRow Then
            txtName.Text = DECODE_Str(dr1.Item("EQUIP_NAME"), 0)
            txtType.Text = DECODE_Str(dr1.Item("EQUIP_TYPE"), 0)
            txtModel.Text = DECODE_Str(dr1.Item("EQUIP_MODEL"), 0)
            txtMaker.Text = DECODE_Str(dr1.Item("Maker_Name"), 0)
        Else
            txtName.Text = ""
            txtType.Text = ""
            txtModel.Text = ""
            txtMaker.Text = ""
        End If
        closeDataReader(dr1)
        closeDatabase(cnn1)
        subDispose(cmm1)
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' 画面入力内容をDBに追加・更新する
    ''' </summary>
    ''' <returns>True: 成功, False: 失敗</returns>
    ''' <remarks></remarks>
    Private Function saveMaster() As Boolean
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        Dim cnn1 As Object = Nothing
        Dim cmm1 As Object = Nothing
        Dim trn1 As Object = Nothing
        Dim Sql As String
        Dim ret As Boolean = False
        Dim cascadeFlg As Boolean = False
        Dim errFlg As Boolean = False
        Dim dr1 As Object = Nothing
        Dim codeDup As Boolean = False
        Dim chkEquipCode As String = ""
        Dim chkSql As String

        ' Mode 1 updates the record keyed by orgEquipCode and optionally registers a new code.
        ' Mode 2 revives or inserts the selected code. Any other mode returns True with no
        ' database work.
        Select Case m_EditMode
            Case 1
                Sql = "UPDATE M_EQUIPMENT SET "
                Sql += "EQUIP_NAME='" & DECODE_Str(txtName.Text, 0) & "',"
                Sql += "Equip_Type='" & DECODE_Str(txtType.Text, 0) & "',"
                Sql += "Equip_Model='" & DECODE_Str(txtModel.Text, 0) & "',"
                Sql += "Maker_Name='" & DECODE_Str(txtMaker.Text, 0) & "',"
                ' Saving an edit always clears APPLICATION_FLAG.
                Sql += "APPLICATION_FLAG='' "
                Sql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                Sql += "AND Equip_Code='" & orgEquipCode & "' AND DORLELIO_USE=TRUE;"

                If glbAppInfo.INIT_DEPT = 0 Then
                    Sql = Replace(Sql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                End If

                ' The checks below run only when the code was edited. A duplicate sets errFlg
                ' without jumping to SAVE_END, so the field UPDATE still runs and the function
                ' returns True, but AddEquipCode is skipped.
                If m_PreCode <> txtCode.Text Then
                    ' 機器一覧のコードを変更する場合
                    If txtCode.Text.Length <> 8 Then
                        glbMSG = setIfLangText("Please enter 8 digits.", "8桁で入力してください。")
                        log.WarnFormat("[MESSAGE] {0}", glbMSG)
                        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
                        errFlg = True
                        cmbEquip.Focus()
                        GoTo SAVE_END
                    End If

                    ' "TEMPITEM" is compared untrimmed, while the leading-'Z' test is applied to
                    ' the trimmed text, so " Z123456" is also rejected.
                    If txtCode.Text = "TEMPITEM" OrElse Microsoft.VisualBasic.Left(Trim(txtCode.Text), 1) = "Z" Then
                        glbMSG = setIfLangText("'TEMPITEM' or 'Z' of first character is not available.", "'TEMPITEM'や開始文字が'Z'は使用できません。")
                        log.WarnFormat("[MESSAGE] {0}", glbMSG)
                        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
                        errFlg = True
                        cmbEquip.Focus()
                        GoTo SAVE_END
                    End If

                    cnn1 = openDatabase(glbCNN_SYSDB)

                    chkSql = "SELECT EQUIP_CODE FROM M_EQUIPMENT "
                    chkSql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"
                    If glbAppInfo.INIT_DEPT = 0 Then
                        chkSql = Replace(chkSql, "='E'", "<>'E'")
                    End If
                    Call setCommandObj(cmm1, cnn1, chkSql)
                    dr1 = setDataReader(cmm1)

                    ' Every code for this company, ship and department is checked, both after
                    ' mapping through GetEquipCode and as stored, and a match on either counts as
                    ' a duplicate.
                    Do While dr1.Read
                        Call GetEquipCode(dr1.Item("EQUIP_CODE"), chkEquipCode)
                        ' 重複コードチェック
                        If txtCode.Text = chkEquipCode Then
                            codeDup = True
                        End If

                        If txtCode.Text = dr1.Item("EQUIP_CODE") Then
                            codeDup = True
                        End If
                    Loop
                    closeDataReader(dr1)
                    closeDatabase(cnn1)
                    subDispose(cnn1)

                    If codeDup = True Then
                        ' 既に存在する場合
                        glbMSG = setIfLangText("[" & txtCode.Text & "] is already registered.", "[" & txtCode.Text & "]は既に登録済みです。")
                        log.WarnFormat("[MESSAGE] {0}", glbMSG)
                        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, CType(-1, MessageBoxDefaultButton))
                        errFlg = True
                    End If
                End If
            Case 2
                ' Saving in add mode requires a code chosen in the combo.
                If cmbEquip.SelectedValue = "" Then
                    glbMSG = setIfLangText("Input the Code.", "コードを入力してください。")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
                    cmbEquip.Focus()
                    GoTo SAVE_END
                End If

                If CheckDuplicate(cmbEquip.SelectedValue) Then
                    glbMSG = setIfLangText("[" & cmbEquip.SelectedValue & "] is already registered.", "[" & cmbEquip.SelectedValue & "]は既に登録済みです。")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
                    cmbEquip.Focus()
                    GoTo SAVE_END
                End If

                ' Resolve the chosen code into orgEquipCode, which keys the revive-or-insert
                ' decision and the SQL below.
                GetOrgEquipCode(cmbEquip.SelectedValue, orgEquipCode)

                ' With flag 1, chkCodeOverlap counts only rows with DORLELIO_USE=FALSE. If such a
                ' soft-deleted row exists, it is revived and overwritten; otherwise a new row is
                ' inserted.
                If chkCodeOverlap(orgEquipCode, 1) Then
                    Sql = "UPDATE M_EQUIPMENT SET "
                    Sql += "EQUIP_NAME='" & DECODE_Str(txtName.Text, 0) & "',"
                    Sql += "Equip_Type='" & DECODE_Str(txtType.Text, 0) & "',"
                    Sql += "Equip_Model='" & DECODE_Str(txtModel.Text, 0) & "',"
                    Sql += "Maker_Name='" & DECODE_Str(txtMaker.Text, 0) & "',"
                    Sql += "APPLICATION_FLAG='',"
                    Sql += "DORLELIO_USE=TRUE "
                    Sql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                    Sql += "AND Equip_Code='" & orgEquipCode & "' AND DORLELIO_USE=FALSE;"
                    If glbAppInfo.INIT_DEPT = 0 Then
                        Sql = Replace(Sql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                    End If
                Else
                    Sql = "INSERT INTO M_EQUIPMENT "
                    Sql += "(COMPANY_ID,SHIP_ID,DEPT_CODE,DORLELIO_USE,EQUIP_CODE,EQUIP_NAME,EQUIP_TYPE,EQUIP_MODEL,Maker_Name) "
                    Sql += "VALUES ("
                    Sql += glbCompanyID.ToString & ","
                    Sql += glbAppInfo.SHIP_ID.ToString & ","
                    ' New rows get department 'D' when INIT_DEPT is 0, otherwise 'E'.
                    Sql &= IIf(glbAppInfo.INIT_DEPT = 0, "'D'", "'E'") & ","
                    Sql += "TRUE,"
                    Sql += "'" & orgEquipCode & "',"
                    ' DECODE_Str with mode 2 is appended with no surrounding quotes, unlike the
                    ' mode 0 results that the UPDATEs wrap in quotes themselves.
                    Sql += DECODE_Str(txtName.Text, 2) & ", "
                    Sql += DECODE_Str(txtType.Text, 2) & ", "
                    Sql += DECODE_Str(txtModel.Text, 2) & ", "
                    Sql += DECODE_Str(txtMaker.Text, 2) & ");"
                    ' Only a fresh insert needs the follow-up statement that fills
                    ' EQUIPMENTS_Master_ID.
                    cascadeFlg = True
                End If

            Case Else
                ret = True
                GoTo SAVE_END
        End Select

        ' The main statement and the optional follow-up run in one transaction on the system
        ' database.
        cnn1 = openDatabase(glbCNN_SYSDB)
        Call setCommandObj(cmm1, cnn1, Sql)
        trn1 = setTransaction(cnn1, cmm1)

        Try
            log.InfoFormat("[DB] {0}", Sql)
            cmm1.ExecuteNonQuery()
            If cascadeFlg = True Then
                ' Rows still at EQUIPMENTS_Master_ID 0, including the one just inserted, get their
                ' own EQUIP_ID as master ID, inside the same transaction.
                Sql = "UPDATE M_EQUIPMENT SET EQUIPMENTS_Master_ID=EQUIP_ID "
                Sql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                Sql += "AND EQUIPMENTS_Master_ID=0;"
                If glbAppInfo.INIT_DEPT = 0 Then
                    Sql = Replace(Sql, "='E'", "<>'E'")
                End If
                Call setCommandObj(cmm1, Nothing, Sql)
                log.InfoFormat("[DB] {0}", Sql)
                cmm1.ExecuteNonQuery()
            End If
            trn1.Commit()
            ' After the commit: an edited code is registered through AddEquipCode only when no
            ' duplicate was found, and an added code is marked in use through ChangeUseFlg.
            Select Case m_EditMode
                Case 1
                    ' コードが変わっているか
                    If m_PreCode <> txtCode.Text Then
                        If errFlg = False Then
                            AddEquipCode(orgEquipCode, txtCode.Text)
                        End If
                    End If
                Case 2
                    ChangeUseFlg(orgEquipCode, True)
                Case Else
            End Select
            ret = True
        Catch ex As Exception
            log.ErrorFormat("[MESSAGE] An exception occurred and the transaction was rolled back.")
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
            Call WriteTraceLog(Me.Name & " : saveMaster()", ex)
            trn1.RollBack()
        End Try

        closeDatabase(cnn1)

' Validation failures jump here with ret False and nothing written, skipping closeDatabase; the
' command and connection are still disposed here.
SAVE_END:
        subDispose(cmm1)
        subDispose(cnn1)
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
        Return ret
    End Function
    ''' <summary>
    ''' DBデータを削除する
    ''' </summary>
    ''' <param name="p_ECODE">Equip_Code</param>
    ''' <remarks></remarks>
    Private Sub deleteMasterDetail(ByVal p_ECODE As String)

        ' Soft-deletes one code across two databases, each with its own transaction. Phase one, on
        ' the system database, marks M_EQUIPMENT and, when ContainsKey is true, M_EQUIP_CONV as
        ' unused. Phase two, on the ship database, flags plans and code conversions and deletes
        ' reports. A phase-one failure rolls back only the first transaction. A phase-two failure
        ' rolls back both. Both commit only after both phases succeed.
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        ''''Transaction start
        Dim cnn1 As Object = Nothing
        Dim cnn2 As Object = Nothing
        Dim cmm1 As Object = Nothing
        Dim cmm2 As Object = Nothing
        Dim trn1 As Object = Nothing
        Dim trn2 As Object = Nothing
        Dim Sql As String

        cnn1 = openDatabase(glbCNN_SYSDB)
        Call setCommandObj(cmm1, cnn1, "")
        trn1 = setTransaction(cnn1, cmm1)

        cnn2 = openDatabase(glbCNN_SHPDB)
        Call setCommandObj(cmm2, cnn2, "")
        trn2 = setTransaction(cnn2, cmm2)

        Try
            ' The equipment row is not removed: DORLELIO_USE=FALSE hides it from this form's
            ' queries and makes the code reusable, and saveMaster can revive it later.
            Sql = "UPDATE M_EQUIPMENT SET DORLELIO_USE=FALSE "
            Sql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
            Sql += "AND EQUIP_CODE='" & p_ECODE & "';"
            If glbAppInfo.INIT_DEPT = 0 Then
                Sql = Replace(Sql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
            End If
            Call setCommandObj(cmm1, Nothing, Sql)
            log.InfoFormat("[DB] {0}", Sql)
            cmm1.ExecuteNonQuery()

            ' The row is then flagged 'PD' with a separate statement in the same transaction.
            Sql = "UPDATE M_EQUIPMENT SET APPLICATION_FLAG='PD' "
            Sql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
            Sql += "AND EQUIP_CODE='" & p_ECODE & "';"
            If glbAppInfo.INIT_DEPT = 0 Then
                Sql = Replace(Sql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
            End If
            Call setCommandObj(cmm1, Nothing, Sql)
            log.InfoFormat("[DB] {0}", Sql)
            cmm1.ExecuteNonQuery()


            ' The conversion table is touched only for codes that ContainsKey reports.
            If ContainsKey(p_ECODE) = True Then
                Sql = "UPDATE M_EQUIP_CONV SET DORLELIO_USE=FALSE, APPLICATION_FLAG='PD' "
                Sql += "WHERE COMPANY_ID=" & glbCompanyID & " And SHIP_ID = " & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                Sql += "AND EQUIP_CODE='" & p_ECODE & "';"
                If glbAppInfo.INIT_DEPT = 0 Then
                    Sql = Replace(Sql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                End If
                Call setCommandObj(cmm1, Nothing, Sql)
                log.InfoFormat("[DB] SQL Write Command : {0}", Sql)
                cmm1.ExecuteNonQuery()
            End If

        Catch ex As Exception
            log.ErrorFormat("[MESSAGE] An exception occurred and the transaction was rolled back.")
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
            Call WriteTraceLog(Me.Name & " : deleteMasterDetail()-1", ex)

            trn1.Rollback()
            GoTo DELETE_END
        End Try

        Try
            ' Dependent rows in the ship database: plans are flagged 'D', reports are deleted
            ' outright and code conversions are flagged 'D'.
            Sql = "UPDATE M_PLAN SET APPLICATION_FLAG='D' "
            Sql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
            Sql += "AND EQUIP_CODE='" & p_ECODE & "';"
            If glbAppInfo.INIT_DEPT = 0 Then
                Sql = Replace(Sql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
            End If
            Call setCommandObj(cmm2, Nothing, Sql)
            log.InfoFormat("[DB] {0}", Sql)
            cmm2.ExecuteNonQuery()

            ' This DELETE has no DEPT_CODE condition, so the following Replace changes nothing and
            ' reports for the code are removed in every department.
            Sql = "DELETE FROM M_REPORT "
            Sql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
            Sql += "AND EQUIP_CODE='" & p_ECODE & "';"
            If glbAppInfo.INIT_DEPT = 0 Then
                Sql = Replace(Sql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
            End If
            Call setCommandObj(cmm2, Nothing, Sql)
            log.InfoFormat("[DB] {0}", Sql)
            cmm2.ExecuteNonQuery()

            Sql = "UPDATE M_CODE_CONV SET APPLICATION_FLAG='D' "
            Sql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
            Sql += "AND EQUIP_CODE='" & p_ECODE & "';"
            If glbAppInfo.INIT_DEPT = 0 Then
                Sql = Replace(Sql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
            End If
            Call setCommandObj(cmm2, Nothing, Sql)
            log.InfoFormat("[DB] {0}", Sql)
            cmm2.ExecuteNonQuery()
        Catch ex As Exception
            log.ErrorFormat("[MESSAGE] An exception occurred and the transaction was rolled back.")
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
            Call WriteTraceLog(Me.Name & " : deleteMasterDetail()-2", ex)

            trn1.Rollback()
            trn2.Rollback()
            GoTo DELETE_END
        End Try

        ' System database first, then ship database; both commits are reached only when neither
        ' phase threw.
        trn1.Commit()
        trn2.Commit()

DELETE_END:
        closeDatabase(cnn1)
        closeDatabase(cnn2)
        subDispose(cmm1)
        subDispose(cmm2)
        subDispose(cnn1)
        subDispose(cnn2)
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' コードの重複チェック
    ''' </summary>
    ''' <param name="p_Code">登録しようとしているコード</param>
    ''' <param name="p_Flag">チェック結果の取得対象としているデータ(0=DORLELIO_USE=TRUE)</param>
    ''' <returns>True:重複, False:重複なし</returns>
    ''' <remarks></remarks>
    Private Function chkCodeOverlap(ByVal p_Code As String, Optional ByVal p_Flag As Short = 0) As Boolean
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        Dim cnn1 As Object
        Dim cmm1 As Object = Nothing
        Dim cnt As Long
        Dim Sql As String

        Sql = ""
        Sql = "SELECT Count(*) FROM M_EQUIPMENT "
        ' p_Flag 0 counts active rows; any other value counts soft-deleted rows. The result is
        ' True when the count is above 0.
        If p_Flag = 0 Then
            Sql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' AND DORLELIO_USE=TRUE "
        Else
            Sql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' AND DORLELIO_USE=FALSE "
        End If
        Sql += "AND EQUIP_CODE='" & p_Code & "';"
        If glbAppInfo.INIT_DEPT = 0 Then
            Sql = Replace(Sql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        End If
        cnn1 = openDatabase(glbCNN_SYSDB)
        Call setCommandObj(cmm1, cnn1, Sql)
        ' A NULL scalar is turned into 0, which returns False.
        cnt = NULLToZERO(cmm1.ExecuteScalar())
        closeDatabase(cnn1)

        subDispose(cmm1)
        subDispose(cnn1)
        If cnt = 0 Then
            log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
            Return False
        Else
            log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
            Return True
        End If
    End Function
    ''' <summary>
    ''' Used in add mode when a code is picked, to prefill type, model and maker. There is no
    ''' DORLELIO_USE condition, so a soft-deleted row also supplies values. The name is not touched
    ''' because it comes from the combo, and when no row exists the fields keep their current text.
    ''' </summary>
    Private Sub getEquipData(ByVal p_Code As String)
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        Dim cnn As Object = Nothing
        Dim cmm As Object = Nothing
        Dim dr1 As Object = Nothing
        Dim Sql As String

        Sql = ""
        Sql = "SELECT * FROM M_EQUIPMENT "
        Sql += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID
        If glbAppInfo.INIT_DEPT = 0 Then
            Sql += " AND DEPT_CODE<>'E' "
        Else
            Sql += " AND DEPT_CODE='E' "
        End If
        Sql += "AND EQUIP_CODE='" & p_Code & "';"
        If glbAppInfo.INIT_DEPT = 0 Then
            Sql = Replace(Sql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        End If
        cnn = openDatabase(glbCNN_SYSDB)
        Call setCommandObj(cmm, cnn, Sql)
        dr1 = setDataReader(cmm)

        If dr1.Read = True Then
            txtType.Text = DECODE_Str(dr1.Item("Equip_Type"), 0)
            txtModel.Text = DECODE_Str(dr1.Item("Equip_Model"), 0)
            txtMaker.Text = DECODE_Str(dr1.Item("Maker_Name"), 0)
        End If
        closeDataReader(dr1)
        closeDatabase(cnn)
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' cmbEquipにデータをセット
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub setEquipCombo()
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        Dim cnn As Object
        Dim cmm As Object = Nothing
        Dim Sql As String
        ' Clear the existing table before refilling, so that repeated calls after save or delete
        ' do not stack duplicate rows.
        If IsNothing(cmbDT1) = False Then
            cmbDT1.Clear()
        End If

        ' Lists MM_EQUIPMENT codes (this company, department 'E', SEG=0) that have no active
        ' M_EQUIPMENT row for this ship. The LEFT JOIN on subquery Q1 with "Q1.EQUIP_CODE Is Null"
        ' keeps only unused codes, ordered by code.
        Sql = "SELECT MM_EQUIPMENT.EQUIP_CODE, MM_EQUIPMENT.EQUIP_NAME FROM MM_EQUIPMENT "
        Sql += "LEFT JOIN (SELECT MM_EQUIPMENT.EQUIP_CODE, MM_EQUIPMENT.EQUIP_NAME FROM MM_EQUIPMENT "

        Sql += "INNER JOIN M_EQUIPMENT ON (MM_EQUIPMENT.COMPANY_ID=M_EQUIPMENT.COMPANY_ID) "
        Sql += "AND (MM_EQUIPMENT.DEPT_CODE=M_EQUIPMENT.DEPT_CODE) "
        Sql += "AND (MM_EQUIPMENT.EQUIP_CODE=M_EQUIPMENT.Equip_Code) "

        Sql += "WHERE M_EQUIPMENT.COMPANY_ID=" & glbCompanyID & " AND M_EQUIPMENT.DEPT_CODE='E' AND M_EQUIPMENT.Ship_ID=" & glbAppInfo.SHIP_ID & " "
        Sql += "AND M_EQUIPMENT.DORLELIO_USE=True) AS Q1 "
        Sql += "ON MM_EQUIPMENT.EQUIP_CODE=Q1.EQUIP_CODE "
        Sql += "WHERE Q1.EQUIP_CODE Is Null AND MM_EQUIPMENT.COMPANY_ID=" & glbCompanyID & " AND MM_EQUIPMENT.DEPT_CODE='E' AND MM_EQUIPMENT.SEG=0 "
        Sql += "ORDER BY MM_EQUIPMENT.EQUIP_CODE;"
        ' With INIT_DEPT 0, every "='E'" in the statement, inside and outside the subquery,
        ' becomes "<>'E'".
        If glbAppInfo.INIT_DEPT = 0 Then
            Sql = Replace(Sql, "='E'", "<>'E'")
        End If
        cnn = openDatabase(glbCNN_SYSDB)
        Call setCommandObj(cmm, cnn, Sql)
        Call setDataAdapter(cmm, cmbDT1)
        ' Display and value members are set before the DataSource, so the bound items show names
        ' and yield codes.
        cmbEquip.DisplayMember = "EQUIP_NAME"
        cmbEquip.ValueMember = "EQUIP_CODE"
        cmbEquip.DataSource = cmbDT1
        ' Owner drawing makes cmbEquip_DrawItem paint each item in the two measured columns.
        cmbEquip.DrawMode = DrawMode.OwnerDrawFixed

        Using g As Graphics = Me.CreateGraphics()
            ' Widths are measured with the combo's font: 8 'W' characters for the code column and
            ' 50 '#' characters for the name column.
            haba1(0) = g.MeasureString(StrDup(8, "W"), cmbEquip.Font)
            haba1(1) = g.MeasureString(StrDup(50, "#"), cmbEquip.Font)
        End Using
        haba1(0).Width += 4
        haba1(1).Width += 4
        ' The drop-down is made wide enough for both columns as totalled by upGetHabaTotal.
        cmbEquip.DropDownWidth = upGetHabaTotal(2, haba1) ' ドロップダウンの幅

        closeDatabase(cnn)
        subDispose(cmm)
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub
#End Region

End Class
