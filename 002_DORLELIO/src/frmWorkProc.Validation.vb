' Validates the work-procedure entry form and, when the input passes and anything differs from the
' loaded values, saves it and brings the main window's long-term plan grid back to the edited
' item. Checks run in a fixed order, and the first failure stores its text in the shared glbMSG
' and its control in ErrCtl before jumping to CplsChk. While checking, each field is compared with
' its Old* value to set IntervalChanged. Only that flag leads to saveWorkProc, setLongTermPlan and
' the grid re-selection.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports log4net

Partial Public Class frmWorkProc
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------
    ' ログ出力用宣言
    '-------------------------------------------------------------------------------

    '-------------------------------------------------------------------------------
    ' フォームデータ編集用
    '-------------------------------------------------------------------------------

    Private Function CheckAndSaveWorkProc() As Boolean

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodInfo.GetCurrentMethod().Name)

        Dim ErrCtl As Object
        Dim ret As Boolean
        Dim IntervalChanged As Boolean
        Dim strDept As String
        '-------------------------------------------------------------------------------
        ' Check input data.
        '-------------------------------------------------------------------------------
        IntervalChanged = False
        ErrCtl = Nothing
        ' glbMSG doubles as the error flag tested at CplsChk, so it must start empty or a message
        ' left over from an earlier call would block the save.
        glbMSG = ""
        If Trim(Me.cmbEquipCode.Text) = "" Then
            glbMSG = setIfLangText("Some of the input items are remaining as blank.", "機器コードが入力されていません。")
            ErrCtl = cmbEquipCode
        ElseIf Trim(txtItemCode.Text) = "" Then
            glbMSG = setIfLangText("Some of the input items are remaining as blank.", "作業項目コードが入力されていません。")
            ErrCtl = txtItemCode
        Else
            ' Item-code prefixes are checked against the HQ-job mode. When m_HQSJobEditable is
            ' true the code must start with "H". Otherwise codes starting with "H" or "F00" are
            ' refused, so "F001" fails and "H12" passes only in HQ-editable mode.
            If m_HQSJobEditable = True Then
                If VB.Left(Trim(txtItemCode.Text), 1) = "H" Then
                Else
                    glbMSG = setIfLangText("Please input 'H' on the first character of HQ job.", "本社作業の先頭文字には、'H'を付けてください。")
                    ErrCtl = txtItemCode
                    GoTo CplsChk
                End If
            Else
                If VB.Left(Trim(txtItemCode.Text), 1) = "H" Or VB.Left(Trim(txtItemCode.Text), 3) = "F00" Then
                    glbMSG = setIfLangText("""F00 , H"" of first character have been reserved for HQ job.", "先頭文字の""F00, H""は、本社作業用に予約されています。")
                    ErrCtl = txtItemCode
                    GoTo CplsChk
                End If
            End If
            ' The change flag is raised from the item code before the duplicate check, but any
            ' later failure still jumps to CplsChk, where the flag is ignored.
            If OldItemCode <> txtItemCode.Text Then IntervalChanged = True
            '2022/02/03 仕様変更 -B
            If (EditMode = 1 And OldItemCode <> txtItemCode.Text) Or EditMode = 2 Then
                '2022/02/03 仕様変更 -E
                Dim cnSHP As Object
                Dim cmd As Object
                Dim rs As Object
                Dim sql As String
                Dim bRecordExist As Boolean
                Dim strItemCode As String '2024/10/15 Add
                Dim strOrgItemCode As String '2024/10/15 Add

                bRecordExist = False
                strItemCode = "" '2024/10/15 Add
                strOrgItemCode = "" '2024/10/15 Add

                ' The connection opened here is closed in both branches below before any GoTo, so
                ' a failed duplicate check leaves no open connection.
                cnSHP = openDatabase(glbCNN_SHPDB)
                GetOrgEquipCode(cmbEquipCode.SelectedValue, orgEquipCode)           '2024/10/15 Add
                ' When ContainsKey reports the equipment, every item of that equipment is read,
                ' because some items are stored under a code that differs from the one the user
                ' types.
                If ContainsKey(orgEquipCode) Then
                    ' get All of ItemCode '2024/10/15 Add-sta
                    sql = "SELECT ITEM_CODE FROM M_PLAN "
                    sql = sql & "WHERE COMPANY_ID=" & glbCompanyID _
                                    & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                    ' Single quotes are doubled so the value stays inside its SQL string literal.
                    sql = sql & "AND EQUIP_CODE='" & Replace(orgEquipCode, "'", "''") & "';"
                    cmd = Nothing
                    setCommandObj(cmd, cnSHP, sql)
                    rs = setDataReader(cmd)

                    While rs.Read
                        ' Comparisons use txtItemCode.Text as typed, without Trim, so a trailing
                        ' space is not counted as a match.
                        If EditMode = 2 And txtItemCode.Text = rs("ITEM_CODE") Then
                            bRecordExist = True
                        End If
                        ' For mapped items the typed code is compared with strOrgItemCode from
                        ' GetCustomCode rather than with the stored ITEM_CODE. Unmapped items are
                        ' compared directly.
                        If ContainsKey(orgEquipCode, rs("ITEM_CODE")) Then
                            Call GetCustomCode(orgEquipCode, rs("ITEM_CODE"), strItemCode, strOrgItemCode)
                            If txtItemCode.Text = strOrgItemCode Then
                                bRecordExist = True
                            End If
                        Else
                            If txtItemCode.Text = rs("ITEM_CODE") Then
                                bRecordExist = True
                            End If
                        End If
                    End While
                    Call closeDataReader(rs)
                    Call closeDatabase(cnSHP)
                    Call subDispose(cmd)

                    '2022/02/03 仕様変更 -B
                    If bRecordExist = True Then
                        '2022/02/03 仕様変更 -E
                        glbMSG = setIfLangText("[" & cmbEquipCode.SelectedValue & "-" & txtItemCode.Text & "] is already registered.", "[" & cmbEquipCode.SelectedValue & "-" & txtItemCode.Text & "]は既に登録済みです。")
                        ErrCtl = txtItemCode
                        GoTo CplsChk
                    End If
                Else
                    ' get only 1 of ItemCode
                    sql = "SELECT Count(*) FROM M_PLAN "
                    sql = sql & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                    sql = sql & "AND EQUIP_CODE='" & Replace(CStr(cmbEquipCode.SelectedValue), "'", "''") & "' AND ITEM_CODE='" & Replace(txtItemCode.Text, "'", "''") & "';" '2024/10/15 Add-end
                    cmd = Nothing
                    setCommandObj(cmd, cnSHP, sql)
                    Dim nRec As Short
                    ' With Option Strict Off, the scalar count is converted implicitly into the
                    ' Short nRec.
                    nRec = cmd.ExecuteScalar
                    Call closeDatabase(cnSHP)
                    Call subDispose(cmd)

                    '2022/02/03 仕様変更 -B
                    If nRec > 0 Then
                        '2022/02/03 仕様変更 -E
                        glbMSG = setIfLangText("[" & cmbEquipCode.SelectedValue & "-" & txtItemCode.Text & "] is already registered.", "[" & cmbEquipCode.SelectedValue & "-" & txtItemCode.Text & "]は既に登録済みです。")
                        ErrCtl = txtItemCode
                        GoTo CplsChk
                    End If
                End If
            End If '2022/02/03 仕様変更
            ' A blank name sets the message without a GoTo. The rest of this branch is skipped,
            ' and control reaches CplsChk anyway.
            If Trim(txtItemName.Text) = "" Then
                glbMSG = setIfLangText("Some of the input items are remaining as blank.", "作業項目名が入力されていません。")
                ErrCtl = txtItemName
            Else
                If OldItemName <> txtItemName.Text Then IntervalChanged = True
                '2021/04/15 Add
                If m_HQSJobEditable = False Then
                    ' Outside HQ-editable mode an interval of "0" means no interval, so the
                    ' interval and its unit are both cleared.
                    If txtInterval.Text <> "" And txtInterval.Text = "0" Then
                        txtInterval.Text = ""
                        cmbUnit.Text = ""
                    End If
                End If
                ' A database null paired with an empty box counts as unchanged. Any other pairing
                ' is compared through NULLToZERO.
                If IsDBNull(OldInterval) And txtInterval.Text = "" Then '2021/04/15 Add
                Else
                    If OldInterval <> NULLToZERO(txtInterval.Text) Then IntervalChanged = True
                End If
                If txtInterval.Text <> "" Then
                    Select Case cmbUnit.Text
                        Case "H"
                            ' For unit "H", values are capped at 999999, and anything below 24 is
                            ' rejected while 24 itself passes. For example, 1000000 becomes 999999
                            ' and 12 fails. Units D, W and M are only capped at 9999, with no
                            ' lower bound.
                            If CLng(txtInterval.Text) > 999999 Then
                                txtInterval.Text = CStr(999999) '2021/04/23 Mod
                            End If
                            If CLng(txtInterval.Text) < 24 Then
                                glbMSG = setIfLangText("Interval should be larger than 24 H.", "作業間隔は、24H以上にしてください。")
                                ErrCtl = txtInterval
                                GoTo CplsChk
                            End If
                        Case "D"
                            If CLng(txtInterval.Text) > 9999 Then '2021/04/15 Add
                                txtInterval.Text = CStr(9999)
                            End If
                        Case "W"
                            If CLng(txtInterval.Text) > 9999 Then '2021/04/15 Add
                                txtInterval.Text = CStr(9999)
                            End If
                        Case "M"
                            If CLng(txtInterval.Text) > 9999 Then '2021/04/15 Add
                                txtInterval.Text = CStr(9999)
                            End If
                    End Select
                End If
                If OldUnit <> cmbUnit.Text Then IntervalChanged = True
                'add start
                strDept = Trim(cmbDEPT.Text)
                ' INIT_DEPT decides which department letters are allowed. "E" is refused when it
                ' is 0, "D" and "R" are refused when it is 1, and any other text, including blank,
                ' is reported as missing.
                Select Case strDept
                    Case "E"
                        If glbAppInfo.INIT_DEPT = 0 Then
                            glbMSG = setIfLangText("Please enter the correct department.", "正しい所掌を入力して下さい。")
                            ErrCtl = cmbDEPT
                            GoTo CplsChk
                        End If
                    Case "D", "R"
                        If glbAppInfo.INIT_DEPT = 1 Then
                            glbMSG = setIfLangText("Please enter the correct department.", "正しい所掌を入力して下さい。")
                            ErrCtl = cmbDEPT
                            GoTo CplsChk
                        End If
                    Case Else
                        glbMSG = setIfLangText("Some of the input items are remaining as blank.", "所掌が入力されていません。")
                        ErrCtl = cmbDEPT
                        GoTo CplsChk
                End Select
                'add end
                If OldDept <> cmbDEPT.Text Then IntervalChanged = True
                If OldPIC <> NULLToZERO(cmbPIC.Text) Then IntervalChanged = True
                If OldSMS1 <> cmbSMS1.SelectedValue Then IntervalChanged = True
                If OldSMS2 <> cmbSMS2.SelectedValue Then IntervalChanged = True
                If OldSMS3 <> cmbSMS3.SelectedValue Then IntervalChanged = True
                ' SMS3 is cleared when it repeats SMS2. This happens after the SMS comparisons
                ' above, so the clearing alone does not set IntervalChanged.
                If cmbSMS2.SelectedValue = cmbSMS3.SelectedValue Then cmbSMS3.SelectedValue = ""
                If OldProcedure <> txtWorkProc.Text Then IntervalChanged = True
                If OldDryDock <> chkDD.Checked Then IntervalChanged = True
                If OldShipsCrew <> chkSC.Checked Then IntervalChanged = True
                If OldPortHelper <> chkPH.Checked Then IntervalChanged = True
                If OldPointedInspector <> chkPointedI.Checked Then IntervalChanged = True '2021/11/09 ブレーカー対応 -E
                If OldDueDate <> dtpDueDate.Value Then IntervalChanged = True
            End If
        End If

' Reached both by GoTo and by falling through after all checks. The empty or non-empty glbMSG
' alone chooses the outcome.
CplsChk:
        If glbMSG <> "" Then
            ret = False
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            ' A TextBox gets its text selected, while a ComboBox only receives focus.
            If TypeOf ErrCtl Is TextBox Then
                CType(ErrCtl, TextBox).SelectAll()
            ElseIf TypeOf ErrCtl Is ComboBox Then
                CType(ErrCtl, ComboBox).Focus()
            End If
        Else
            ' True means only that validation passed. It stays True even when nothing changed or
            ' saveWorkProc fails.
            ret = True
            If IntervalChanged = True Then
                If saveWorkProc() = True Then
                    ' setOtherData runs only after a successful save, and only when OPTION_FLAG7
                    ' is "1" or HQ jobs are editable.
                    If getOptionValue("OPTION_FLAG7") = "1" Or m_HQSJobEditable = True Then
                        Call setOtherData()
                    End If
                End If
                Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                ' The long-term plan is rebuilt even when saveWorkProc returned False.
                Call setLongTermPlan()
                Dim nOldIndex As Integer, nRows As Integer, nIndex As Integer, nColumn As Integer
                nRows = frmMain.sprLTP.Sheets(0).Rows.Count()
                nOldIndex = frmMain.sprLTP.Sheets(0).ActiveRowIndex
                ' Searches column 3 of sheet 0, from row 0 to the last row, for the item name, and
                ' returns the found row in nIndex, which then becomes the active row.
                frmMain.sprLTP.Search(0, txtItemName.Text, True, True, False, False, False, False, 0, 3, nRows - 1, 3, nIndex, nColumn)
                frmMain.sprLTP.Sheets(0).ActiveRowIndex = nIndex
                frmMain.sprLTP.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Nearest, FarPoint.Win.Spread.HorizontalPosition.Left)
                ' The status text shows a 1-based position, so active row index 4 in a 10-row
                ' sheet reads "5 / 10".
                frmMain.stsDBSIZE.Text = (frmMain.sprLTP.Sheets(0).ActiveRowIndex + 1).ToString + " / " + frmMain.sprLTP.Sheets(0).RowCount.ToString
                Call frmMain.StatusStrip1.Refresh()
                ' The procedure and report views are rebuilt only when the active row moved. The
                ' extra view is rebuilt only when SPICS_LINK is on.
                If nOldIndex <> nIndex Then
                    Set_WorkProc_View()
                    Set_WorkRep_View()
                    If glbAppInfo.SPICS_LINK = True Then
                        set_Csmd_View(-1)
                    End If
                End If
                ' The cursor is reset only on this path, because the wait cursor is set only when
                ' something was saved.
                Cursor.Current = System.Windows.Forms.Cursors.Default
            End If
        End If

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodInfo.GetCurrentMethod().Name)

        Return ret

    End Function
End Class
