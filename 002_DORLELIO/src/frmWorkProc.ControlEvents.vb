' These are the event handlers of the work-procedure form. They delete, hide or restore a work
' item in the long-term plan and mirror that in M_PLAN, M_REPORT and M_CODE_CONV inside one
' transaction. They also save or cancel edits, open manuals as PDFs, manage attachments, print and
' preview the report, filter keystrokes, and launch and poll an external process. Many handlers
' act on the active row of frmMain's grids, sprLTP or sprSTP, and glbWorkProcOpenMode picks which
' grid is meant. Edit state lives in EditMode and in btnSave.Visible, which other handlers check
' to block focus changes and double-clicks while editing.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.CalcEngine

Imports System.Management
Imports System.IO
Imports System.Runtime.InteropServices
Imports log4net

Partial Public Class frmWorkProc
    Inherits System.Windows.Forms.Form

    ' 履歴の編集可能ユーザー判定
    '---------------------------------------------------------------------------
    '   Member
    '---------------------------------------------------------------------------

    '幅調整用

    '--------------------------------------------------------------------------
    '   Log4Net Declaration
    '--------------------------------------------------------------------------

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Acts on the active row of sprLTP. Column 0 holds the row's flag, and columns 1 and 2 go
        ' to GetOrgCode for the codes. There are three outcomes: restore a hidden item, hide it
        ' with flag "D", or, when EditType is 1 or m_HQSJobEditable is set, delete it outright
        ' after a second confirmation. Each branch builds sql only after a Yes. If the user
        ' declines at any step, sql stays empty and no statement runs.
        Dim wkRow As Integer
        Dim sql As String
        Dim wkEquipCode As String
        Dim wkItemCode As String
        Dim fldKey As String
        Dim flgDelWork As String
        Dim cnn As Object
        Dim cmd As Object
        Dim tcn As Object

        '選択行の取得
        wkRow = frmMain.sprLTP.Sheets(0).ActiveRowIndex
        wkEquipCode = ""
        wkItemCode = ""

        Call GetOrgCode(frmMain.sprLTP.Sheets(0).GetValue(wkRow, 1), frmMain.sprLTP.Sheets(0).GetValue(wkRow, 2), wkEquipCode, wkItemCode)
        ' Quotes are doubled so the codes can sit inside single-quoted SQL literals; for example,
        ' A'B becomes A''B.
        wkEquipCode = Replace(wkEquipCode, "'", "''")
        wkItemCode = Replace(wkItemCode, "'", "''")

        cnn = Nothing
        cmd = Nothing
        tcn = Nothing

        sql = ""
        flgDelWork = ""

        ' A flag of "D" marks an item that is already hidden, so this press offers to undo the
        ' hide instead of deleting.
        fldKey = DECODE_Str(frmMain.sprLTP.Sheets(0).GetValue(wkRow, 0), 0)

        If fldKey = "D" Then

            '削除済みの項目を元に戻す
            glbMSG = setIfLangText("Are you sure cancel this deleted data?",
                                   "この削除したデータを元に戻しますか？")
            If gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                   CType(-1, MessageBoxDefaultButton)) = Windows.Forms.DialogResult.Yes Then
                ' Restoring clears the flag in M_PLAN, and the grid flag is cleared to match so a
                ' later press offers deletion again.
                sql = "UPDATE M_PLAN SET APPLICATION_FLAG='' "
                sql = sql & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                sql = sql & "AND EQUIP_CODE='" & wkEquipCode & "' AND ITEM_CODE='" & wkItemCode & "';"
                If glbAppInfo.INIT_DEPT = 0 Then
                    ' When INIT_DEPT is 0, DEPT_CODE='E' in the statement becomes DEPT_CODE<>'E', so the
                    ' same statement then targets every department except E. The same swap is
                    ' repeated for each M_PLAN and M_CODE_CONV statement below.
                    sql = Replace(sql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                End If
                frmMain.sprLTP.Sheets(0).SetValue(wkRow, 0, "")
            End If
        Else
            '項目リストに登録済みの場合、削除の場合
            glbMSG = setIfLangText("Are you sure to delete this item?",
                                   "この作業項目は削除されます。よろしいですか？")
            If gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                   CType(-1, MessageBoxDefaultButton)) = Windows.Forms.DialogResult.Yes Then
                ' Set after the first Yes and later written into M_CODE_CONV.APPLICATION_FLAG. The
                ' hard-delete path changes it to "CD" so M_CODE_CONV rows are deleted instead of
                ' flagged.
                flgDelWork = "D"
                If EditType = 1 Or m_HQSJobEditable Then
                    '新規追加の場合は消す
                    '船側で追加の場合は消す
                    glbMSG = setIfLangText("Are you sure to delete this item?",
                                           "本当に削除してもよいですか？")
                    If gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk,
                                           CType(-1, MessageBoxDefaultButton)) = Windows.Forms.DialogResult.Yes Then
                        sql = "DELETE FROM M_PLAN "
                        sql = sql & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                        sql = sql & "AND EQUIP_CODE='" & wkEquipCode & "' AND ITEM_CODE='" & wkItemCode & "';"
                        If glbAppInfo.INIT_DEPT = 0 Then
                            sql = Replace(sql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                        End If
                        flgDelWork = "CD"

                        ' The grid row is removed before the database work runs.
                        frmMain.sprLTP.Sheets(0).Rows(wkRow).Remove()
                    End If
                Else
                    'フラグをつけて隠す
                    sql = "UPDATE M_PLAN SET APPLICATION_FLAG='D' "
                    sql = sql & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                    sql = sql & "AND EQUIP_CODE='" & wkEquipCode & "' AND ITEM_CODE='" & wkItemCode & "';"
                    If glbAppInfo.INIT_DEPT = 0 Then
                        sql = Replace(sql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                    End If
                    ' Hiding keeps the row but marks column 0 with "D", so the next press on this
                    ' row takes the restore branch.
                    frmMain.sprLTP.Sheets(0).SetValue(wkRow, 0, "D")
                End If
            End If
        End If

        ' An empty sql means the user said No somewhere, and the database is left untouched.
        If sql <> "" Then
            cnn = openDatabase(glbCNN_SHPDB)
            setCommandObj(cmd, cnn, sql)
            Call log.InfoFormat("[DB] {0}", sql)
            ' The later statements reuse this command object and pass Nothing as the connection,
            ' so all three or four statements sit between this setTransaction and the Commit
            ' below.
            tcn = setTransaction(cnn, cmd)
            Try
                cmd.ExecuteNonQuery()

                '報告データの削除
                sql = "DELETE FROM M_REPORT "
                sql = sql & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                sql = sql & "AND EQUIP_CODE='" & wkEquipCode & "' AND ITEM_CODE='" & wkItemCode & "';"
                setCommandObj(cmd, Nothing, sql)
                Call log.InfoFormat("[DB] {0}", sql)
                cmd.ExecuteNonQuery()

                ' "CD" arises only from the hard delete. Otherwise the flag copied from M_PLAN's
                ' outcome is written: "" after a restore, or "D" after hiding.
                If flgDelWork = "CD" Then
                    'コードコンバートの項目が削除の場合
                    sql = "DELETE FROM M_CODE_CONV "
                    sql = sql & "WHERE COMPANY_ID=" & glbCompanyID & " And SHIP_ID = " & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                    sql = sql & "AND EQUIP_CODE='" & wkEquipCode & "' AND ITEM_CODE='" & wkItemCode & "';"
                    If glbAppInfo.INIT_DEPT = 0 Then
                        sql = Replace(sql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                    End If
                    setCommandObj(cmd, Nothing, sql)
                    Call log.InfoFormat("[DB] {0}", sql)
                    cmd.ExecuteNonQuery()
                Else
                    'コードコンバートの項目が削除以外の場合
                    sql = "UPDATE M_CODE_CONV SET APPLICATION_FLAG='" & flgDelWork & "' "
                    sql = sql & "WHERE COMPANY_ID=" & glbCompanyID & " And SHIP_ID = " & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                    sql = sql & "AND EQUIP_CODE='" & wkEquipCode & "' AND ITEM_CODE='" & wkItemCode & "';"
                    If glbAppInfo.INIT_DEPT = 0 Then
                        sql = Replace(sql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                    End If
                    setCommandObj(cmd, Nothing, sql)
                    Call log.InfoFormat("[DB] {0}", sql)
                    cmd.ExecuteNonQuery()
                End If

                tcn.Commit()
            Catch e1 As Exception
                Call log.ErrorFormat("[MESSAGE] An exception occurred and the transaction was rolled back.")
                Call log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", e1.Message)
                Call log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", e1.StackTrace)
                ' The exception is only logged, not rethrown. The grid edits made above happened
                ' before the database work, so the grid is reloaded after the rollback.
                tcn.Rollback()
                Call setLongTermPlan()
            End Try
        End If

        closeDatabase(cnn)

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Edit mode is left only when CheckAndSaveWorkProc reports success; on False the form
        ' stays editable so the user can correct input.
        If CheckAndSaveWorkProc() Then
            Call setNoEditMode()    '画面の編集モードを解除
            EditMode = 0
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' With no rows in the plan grid there is nothing to redisplay, so the form just closes.
        If frmMain.sprLTP.Sheets(0).RowCount <= 0 Then
            Call Me.Close()
            Exit Sub
        End If
        ' Both views are reloaded, which discards unsaved edits in the procedure and report tabs.
        Call Set_WorkProc_View()        '旧データに戻す
        Call Set_WorkRep_View()         '旧データに戻す
        EditMode = 0

        If glbAppInfo.SPICS_LINK Then
            Call set_Csmd_View(-1)
        End If

    End Sub


    ''' <summary>
    ''' One handler serves four buttons, and the kind code comes from the control name: btnMan 1,
    ''' btnOpe 2, btnCodeBK 3 and btnSrvice 4. A renamed button would fall to Case Else and do
    ''' nothing.
    ''' </summary>
    Private Sub btnMan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCodeBK.Click, btnSrvice.Click, btnOpe.Click, btnMan.Click
        Dim ctl As Button = CType(sender, Button)
        Dim kind As Byte = 0
        Dim clsPdf As New clsPDFLib
        Dim wkOrgCode As String = ""
        Dim wkEquipCode As String = ""
        Dim man As String

        Select Case ctl.Name
            Case "btnMan"
                kind = 1
            Case "btnOpe"
                kind = 2    '運用
            Case "btnSrvice"
                kind = 4    'サービス
            Case "btnCodeBK"
                kind = 3
            Case Else
                Exit Sub
        End Select

        man = ""
        ' OPTION_FLAG10 selects how the manual is found. "1" asks getDoc for one document path in
        ' man. "2" merges every file from getManualFname into man.pdf under glbINIPATH. Any other
        ' value shows nothing.
        Select Case getOptionValue("OPTION_FLAG10")
            Case "1"    'CCMCA版
                Call GetOrgCode(cmbEquipCode.SelectedValue, txtItemCode.Text, wkOrgCode, wkEquipCode)
                If getDoc(kind, wkOrgCode, wkEquipCode, Date.MinValue, man, 0) Then
                    Call clsPdf.dispPDF(man)
                End If

            Case "2"    '全部版
                Dim ar() As String = getManualFname(kind, cmbEquipCode.SelectedValue, txtItemCode.Text)

                man = glbINIPATH + "\man.pdf"
                ' Any earlier merged file is removed first, so a failed merge cannot display stale
                ' output.
                If File.Exists(man) Then File.Delete(man)
                If clsPdf.conbinePDF(ar, man) Then
                    Call clsPdf.dispPDF(man)
                Else
                    glbMSG = setIfLangText("There is a mistake in registration data.",
                                           "登録データに誤りがあります。")
                    gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation,
                                        CType(-1, MessageBoxDefaultButton))
                End If

        End Select
        clsPdf = Nothing

        ' Runs for both options, so whatever path man holds is deleted once the viewer call
        ' returns. With no matching option man stays "", and File.Exists returns False.
        If File.Exists(man) Then File.Delete(man)

    End Sub

    Private Sub btnAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttach.Click
        Dim sv As SheetView
        dlgAttachmentWP.ShowDialog(Me)
        ' After the dialog closes, the checkbox is re-derived from the stored attachments for the
        ' current equipment and item.
        If checkAttachmentWP(cmbEquipCode.SelectedValue, txtItemCode.Text) Then
            chkAttach.Checked = True
        Else
            chkAttach.Checked = False
        End If

        ' 添付ファイルアイコンの更新
        If glbWorkProcOpenMode = 0 Then
            ' Column 4 of the calling grid's active row shows the icon. It is True when either
            ' attachments exist or procedure text is present, and False only when both are absent.
            sv = frmMain.sprLTP.Sheets(0)

            If chkAttach.Checked = False And txtWorkProc.Text = "" Then
                sv.SetValue(sv.ActiveRowIndex, 4, False)
            Else
                sv.SetValue(sv.ActiveRowIndex, 4, True)
            End If

            sv = Nothing
        Else
            sv = frmMain.sprSTP.Sheets(0)
            If chkAttach.Checked = False And txtWorkProc.Text = "" Then
                sv.SetValue(sv.ActiveRowIndex, 4, False)
            Else
                sv.SetValue(sv.ActiveRowIndex, 4, True)
            End If
            sv = Nothing
        End If

    End Sub

    '印刷,帳票プレビュー ボタン処理
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim dlg As dlgReportViewer
        Dim targetRep As arWorkProc

        ' The print option dialog gets an open mode one above this form's, for example 0 becomes
        ' 1, through a global rather than a property.
        glbPrintOptOpenMode = glbWorkProcOpenMode + 1

        If dlgPrintOption.ShowDialog() = Windows.Forms.DialogResult.OK Then
            dlg = New dlgReportViewer
            targetRep = New arWorkProc
            dlg.p_targetReport = targetRep
            ' This path prints, while btnPreview_Click sets p_preview to True for an on-screen
            ' preview.
            dlg.p_preview = False
            dlg.ShowDialog()
            dlg.Dispose()
        End If

        targetRep = Nothing
        dlg = Nothing

    End Sub

    '帳票プレビュー(印刷ボタンから通常ではここに処理は来ない)ボタン処理
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim dlg As dlgReportViewer
        Dim targetRep As arWorkProc

        Select Case glbWorkProcOpenMode
            Case 0
                ' Start and end are both the active row of the grid that opened the form, so the
                ' preview covers exactly one item.
                glbStartNo = frmMain.sprLTP.Sheets(0).ActiveRowIndex
            Case Else
                glbStartNo = frmMain.sprSTP.Sheets(0).ActiveRowIndex
        End Select

        ' Start and end point at the same row, so the preview covers a single work item.
        glbEndNo = glbStartNo

        dlg = New dlgReportViewer
        targetRep = New arWorkProc
        dlg.p_targetReport = targetRep
        dlg.p_preview = True
        dlg.ShowDialog()
        dlg.Dispose()

        dlg = Nothing
        targetRep = Nothing

    End Sub

    ''' <summary>
    ''' Wired to txtItemCode, txtItemName and txtInterval. txtItemName matches no inner case, so
    ''' every character passes there.
    ''' </summary>
    Private Sub txtEquipCode_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtItemCode.KeyPress, txtItemName.KeyPress, txtInterval.KeyPress
        'ﾃｷｽﾄボックスの種類で入力を制限する
        ' 点検項目コード：英大文字、数字、編集キー
        ' 点検項目名称：全て
        Dim txt As TextBox = CType(sender, TextBox)
        Dim wkChar As Integer

        '編集キーは処理を行う
        wkChar = Asc(e.KeyChar)
        ' Character codes are compared with Keys values. Enter (13) becomes a Tab so focus moves
        ' on, while BackSpace (8) and Esc (27) pass unchanged.
        Select Case wkChar
            Case Keys.Enter
                e.Handled = True
                SendKeys.Send("{TAB}")
                Exit Sub
            Case Keys.Back              'BackSpace
            Case Keys.Escape            'Esc
            Case Else
                Select Case txt.Name
                    Case "txtEquipCode", "txtItemCode"
                        ' Upper-casing is used only for the test. A lowercase letter passes, but
                        ' it is inserted as typed because KeyChar is not changed.
                        wkChar = Asc(UCase(e.KeyChar))
                        '英大文字と数字以外は破棄
                        If (wkChar < Asc("A") OrElse Asc("Z") < wkChar) AndAlso (wkChar < Asc("0") OrElse Asc("9") < wkChar) Then
                            ' A rejected character is replaced by the null character, so nothing
                            ' is inserted.
                            e.KeyChar = Chr(0)
                        End If
                    Case "txtInterval"
                        wkChar = Asc(e.KeyChar)
                        '数字以外は破棄
                        If wkChar < Asc("0") OrElse Asc("9") < wkChar Then
                            e.KeyChar = Chr(0)
                        End If
                End Select

        End Select

    End Sub

    Private Sub cmbDEPT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbDEPT.KeyPress
        Dim wkChar As Integer

        ' Any letter, in either case, replaces the whole text with its upper-case form. Handled
        ' stops the default insertion, so the box always holds a single letter.
        wkChar = Asc(UCase(e.KeyChar))
        If Asc("A") <= wkChar AndAlso wkChar <= Asc("Z") Then
            'アスキーコードが A～Z なので、入力を許可する
            e.Handled = True
            cmbDEPT.Text = UCase(e.KeyChar)
            Exit Sub
        End If

        Select Case wkChar
            Case Keys.Delete            'Delete キー
            Case Keys.Back              'BackSpace
            Case Keys.Escape            'Esc
            Case Keys.Left              'Left-Arrow
            Case Keys.Right             'Right-Arrow
            Case Keys.Enter
                e.Handled = True
                SendKeys.Send("{TAB}")
            Case Else
                e.KeyChar = Chr(0)
        End Select

    End Sub

    Private Sub cmbPIC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPIC.KeyPress
        Dim wkChar As Integer

        wkChar = Asc(e.KeyChar)

        ' Digits are marked handled and leave at once, so the control does no default processing
        ' of them. Other keys not listed below are nulled.
        If Asc("0") <= wkChar AndAlso wkChar <= Asc("9") Then
            e.Handled = True
            Exit Sub
        End If

        Select Case wkChar
            Case Keys.Delete            'Delete キー
            Case Keys.Back              'BackSpace
            Case Keys.Escape            'Esc
            Case Keys.Left              'Left-Arrow
            Case Keys.Right             'Right-Arrow
            Case Keys.Enter
                e.Handled = True
                SendKeys.Send("{TAB}")
            Case Else
                e.KeyChar = Chr(0)
        End Select

    End Sub

    Private Sub cmb_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPIC.Enter, cmbDEPT.Enter, cmbUnit.Enter
        'コンボボックスにフォーカス移動禁止
        If Me.btnSave.Visible = False Then
            ' With the save button hidden the form is read-only, so focus is pushed to the tab
            ' control and the combo cannot be changed.
            Me.tabWorkProc.Focus()
        End If
    End Sub

    Private Sub cmbEquipCode_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cmbEquipCode.DrawItem
        Dim ctl As ComboBox = DirectCast(sender, ComboBox)
        ' Items are drawn by the shared cmb_DrawItemSub, with 2 and the width value haba3 passed
        ' for this combo.
        cmb_DrawItemSub(sender, e, 2, haba3)

    End Sub

    Private Sub cmbSMS_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cmbSMS3.DrawItem, cmbSMS2.DrawItem, cmbSMS1.DrawItem
        Dim ctl As ComboBox = DirectCast(sender, ComboBox)

        Select Case ctl.Name
            Case "cmbSMS1"
                ' cmbSMS1 uses haba1, and cmbSMS2 and cmbSMS3 share haba2.
                cmb_DrawItemSub(sender, e, 2, haba1)

            Case Else
                cmb_DrawItemSub(sender, e, 2, haba2)

        End Select

    End Sub

    Private Sub chk_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPH.Enter, chkSC.Enter, chkDD.Enter, chkPointedI.Enter

        ' Same read-only rule as cmb_Enter, applied to the check boxes.
        If Me.btnSave.Visible = False Then
            Me.tabWorkProc.Focus()
        End If
    End Sub

    Private Sub btnMakeParts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeParts.Click
        Dim SPICSC_Start As String
        Dim SPICS_Code As String
        Dim orgCode As String
        Dim EditEnable As Boolean
        Dim msCode As String
        Dim wmi As ManagementScope
        Dim oq As ObjectQuery
        Dim MBC As ManagementObjectCollection

        SPICSC_Start = ""

        ' chkSPICSFile fills SPICSC_Start with the command line to run. Nothing happens unless it
        ' returns True.
        If chkSPICSFile(SPICSC_Start, Nothing, True) Then

            ' INIT_DEPT 0 maps to "D", and any other value maps to "E".
            orgCode = IIf(glbAppInfo.INIT_DEPT = 0, "D", "E")
            EditEnable = IIf(sprCSP.Sheets(0).RowCount = 0, True, False)
            If sprCSP.Sheets(0).ActiveRowIndex < 0 Then
                ' With no active row in sprCSP, "0" is passed. Otherwise column 8 of the active
                ' row is used.
                msCode = "0"
            Else
                msCode = sprCSP.Sheets(0).GetValue(Me.sprCSP.Sheets(0).ActiveRowIndex, 8)
            End If

            setIniForSPICS(2, glbAppInfo.PASS, orgCode, "", glbAppOpt.strDATE_FMT, orgEquipCode, orgItemCode, txtItemName.Text, True, True, msCode)

            ' 稼動中をチェック、無ければshell実行
            SPICS_Code = "."
            ' "." addresses the local machine, so only processes on this computer are checked.
            wmi = New ManagementScope("\\" + SPICS_Code + "\root\cimv2")
            wmi.Connect()
            oq = New ObjectQuery("SELECT * FROM Win32_Process WHERE name='SPICSC.exe'")
            Dim query As New ManagementObjectSearcher(wmi, oq)
            MBC = query.Get()
            Dim retO(0) As Object

            Try
                ' For each running process of that name, GetOwner fills retO(0) with the owner's
                ' user name. A match with the current user ends the handler without launching, so
                ' each user gets at most one instance; other users' instances do not block.
                For Each mo As ManagementObject In MBC
                    Try
                        Call mo.InvokeMethod("GetOwner", retO)
                        If CType(retO(0), String) = Environment.UserName Then
                            ' インスタンスは、現在のユーザで起動中なのでShellは実行しない
                            Exit Sub
                        End If
                    Finally
                        ' Each process object is disposed even when Exit Sub leaves the loop
                        ' early, and the outer Finally always disposes the collection and
                        ' searcher.
                        mo.Dispose()
                    End Try
                Next
            Finally
                MBC.Dispose()
                query.Dispose()
            End Try

            ' Wait is False, so the form does not block while the process runs.
            Shell(SPICSC_Start, AppWinStyle.MinimizedFocus, False, -1)

        End If

    End Sub

    Private Sub sprWorkH_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprWorkH.EnterCell

        '履歴表の状態表示処理
        If glbAppInfo.SPICS_LINK Then
            Call set_Csmd_View(-1)
        End If
    End Sub

    ''' <summary>
    ''' 履歴の行ダブルクリックイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub sprWorkH_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprWorkH.CellDoubleClick

        ' Double-clicks are ignored while editing, when the save button is visible.
        If Me.btnSave.Visible = True Then
            Exit Sub
        End If

        glbWorkRepOpenMode = 5

        With sprWorkH.Sheets(0)
            Dim wRes = .Cells(.ActiveRowIndex, 1).Value
            ' An empty result, or Trouble or Postpone in either language, opens the report as type
            ' 0; any other result opens type 1. For example, a row showing Postpone gives type 0.
            If wRes = "" OrElse wRes = "Trouble" OrElse wRes = "Postpone" OrElse wRes = "故障修理" OrElse wRes = "延伸作業" Then
                glbWorkReportType = 0
            Else
                glbWorkReportType = 1
            End If
        End With

        ' The report form opens modally with open mode 5, set above, so it runs only after both
        ' globals are in place.
        Call frmWorkRep.ShowDialog(Me)

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        If glbAppInfo.SPICS_LINK Then
            ' The timer stops itself once set_Csmd_View returns False. Nothing in this file
            ' re-enables it.
            If set_Csmd_View(-1) = False Then             '状態表示
                Me.Timer1.Enabled = False
            End If
        End If
    End Sub

End Class
