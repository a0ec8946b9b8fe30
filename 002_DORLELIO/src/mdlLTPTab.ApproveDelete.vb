' Approves the newest T_LTP_IMP_EXP_HISTORY entry, and deletes or restores the plan items selected
' in the sprLTP grid, using the database opened from glbCNN_SHPDB. LTP_Approve asks once for
' confirmation and looks up the latest history serial for the current company, ship and department
' group. It then stamps the approval date and user on that entry inside a short transaction.
' deleteWorkProc opens one transaction for the whole grid selection and asks about each row. It
' then restores, logically deletes or physically deletes the item, and records the result as a
' marker in column 0 of the grid. After the commit, rows marked "X" are removed from the grid; on
' failure the transaction is rolled back and setLongTermPlan is called.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Math

Partial Module mdlLTPTab

    '------------------------------------------------------------------------------------------
    ' [ID:0000841] 2013/10/04 対応Mod -START-
    '------------------------------------------------------------------------------------------
    Function LTP_Approve() As Boolean
        log.DebugFormat("[TRACE] BEGIN : {0}", Reflection.MethodBase.GetCurrentMethod().Name)

        ' cnn, cmd and tran are late-bound Objects, so their members (ExecuteScalar, Commit,
        ' Rollback) are resolved at run time, which Option Strict Off permits.
        Dim cnn As Object = Nothing ' 1.2.3.0 50 ２号機修正
        Dim cmd As Object = Nothing ' 1.2.3.0 50 ２号機修正
        Dim tran As Object = Nothing ' 1.2.3.0 50 ２号機修正

        Dim strSQL As String
        ' Holds the SERIAL found by the lookup query; it is reused as the key of the UPDATE.
        Dim intRow As Long

        ' DBをオープンする
        mdlCommonTable.glbMSG = setIfLangText("Are you sure to approve 'Original Plan'?", "'作業計画'の承認を行います。よろしいですか？")   '　日本語対応
        ' 1.2.4.0 u LOG表示対応
        log.WarnFormat("[MESSAGE] {0}", mdlCommonTable.glbMSG)
        ' Answering No returns False before any database work. cnn and cmd then stay Nothing, so
        ' only the final subDispose(cmd) and the END trace run.
        If mdlCommonTable.gclsMessageBox.Show(mdlCommonTable.glbMSG, glbAppInfo.TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Question, CType(-1, MessageBoxDefaultButton)) = System.Windows.Forms.DialogResult.No Then
            log.WarnFormat("[UI] Click No")
            LTP_Approve = False
        Else

            log.WarnFormat("[UI] Click Yes")

            cnn = openDatabase(glbCNN_SHPDB)
            ' The outer Try covers the lookup and the update, so a failure anywhere after the
            ' connection opens still closes it before the exception is rethrown.
            Try
            Call setCommandObj(cmd, cnn, "")

            '------------------------------------------------------------------------------------------
            ' [ID:0000955] 2013/10/28 対応 -START-
            '------------------------------------------------------------------------------------------
            strSQL = "SELECT SERIAL FROM T_LTP_IMP_EXP_HISTORY "
            ' 1.2.0.1 u LTP インポート・エクスポート日本語対応
            strSQL = strSQL & "WHERE COMPANY_ID=" & CStr(glbCompanyID) & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
            ' The subquery takes the largest UPDATE_DATE for the same company, ship and
            ' department, so the outer query returns the SERIAL of the most recent history row.
            strSQL = strSQL & "AND UPDATE_DATE=(SELECT Max(UPDATE_DATE) As MX FROM T_LTP_IMP_EXP_HISTORY "
            ' 1.2.0.1 u LTP インポート・エクスポート日本語対応
            strSQL = strSQL & "WHERE COMPANY_ID=" & CStr(glbCompanyID) & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E');"
            ' 1.2.6.0 部門別対応
            If glbAppInfo.INIT_DEPT = 0 Then
                ' Replace changes every occurrence, in both the outer WHERE and the subquery. For
                ' example, "DEPT_CODE='E' " becomes "DEPT_CODE<>'E' ", so the lookup covers all
                ' departments other than E when INIT_DEPT is 0.
                strSQL = Replace(strSQL, "='E'", "<>'E'")
            End If
            Call setCommandObj(cmd, Nothing, strSQL)

            ' The scalar goes through NULLToZERO before CLng, so a lookup that yields no serial
            ' ends up as 0.
            intRow = CLng(NULLToZERO(cmd.ExecuteScalar()))
            ' Only a positive serial leads to an update; zero or below falls through to return
            ' False with nothing written.
            If intRow > 0 Then
                ' The approve date comes from DECODE_Date(Now, 8). Single quotes in the user name
                ' are doubled so the string literal stays closed; for example, a'b is written as
                ' a''b.
                strSQL = "UPDATE T_LTP_IMP_EXP_HISTORY SET "
                ' 1.2.5.5 u ディレクトリ接続設定対応
                strSQL = strSQL & "APPROVE_DATE=" & DECODE_Date(Now, 8) & ","
                ' 1.2.0.1 u LTP インポート・エクスポート日本語対応
                strSQL = strSQL & "APPROVE_USER='" & Replace(glbAppInfo.USER, "'", "''") & "' "


                '------------------------------------------------------------------------------------------
                ' [ID:0000955] 2013/10/28 追加 -START-
                '------------------------------------------------------------------------------------------
                ' 1.2.6.0 部門別対応
                If glbAppInfo.SYSMODE = 1 AndAlso CBool(frmMain.sprSHIP_HQS.Sheets(0).GetValue(frmMain.sprSHIP_HQS.Sheets(0).ActiveRowIndex, 8)) = True Then
                    ' The leading comma continues the SET list after APPROVE_USER. The flags are
                    ' added only when SYSMODE is 1 and column 8 of the active row on the first
                    ' sheet of sprSHIP_HQS converts to True.
                    strSQL = strSQL & ",IMPORT_FLAG=TRUE,EXPORT_FLAG=TRUE "
                End If
                ' The WHERE clause limits the update to the single row found by the lookup.
                strSQL = strSQL & "WHERE SERIAL=" & CStr(intRow) & ";"
                '------------------------------------------------------------------------------------------
                ' [ID:0000955] 2013/10/28 追加 -END-
                '------------------------------------------------------------------------------------------

                Try
                    'トランザクションの開始
                    tran = setTransaction(cnn, cmd)

                    ' The transaction is started before the command is reloaded, so the UPDATE
                    ' runs inside it.
                    Call setCommandObj(cmd, Nothing, strSQL)
                    log.InfoFormat("[DB] {0}", strSQL)
                    cmd.ExecuteNonQuery()
                    ' 1.2.3.0 50 ２号機修正
                    tran.Commit()

                    ' True is returned only after the commit succeeds.
                    LTP_Approve = True
                Catch ex As Exception
                    ' 1.2.4.0 u LOG表示対応
                    log.ErrorFormat("[MESSAGE] An exception occurred and the transaction was rolled back.")
                    log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                    log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)

                    WriteTraceLog("mdlLTPTab : LTP_Approve()", ex) ' 1.2.3.0 57 ２号機修正
                    ' This inner handler rolls back and returns False without rethrowing. An
                    ' update failure is therefore reported to the caller only through the return
                    ' value, while lookup failures reach the outer handler.
                    tran.Rollback()
                    LTP_Approve = False
                End Try

            Else
                ' No matching history row: nothing is updated, and the caller gets False.
                LTP_Approve = False
            End If
            '------------------------------------------------------------------------------------------
            ' [ID:0000955] 2013/10/28 対応 -END-
            '------------------------------------------------------------------------------------------
            Catch ex As Exception
                ' The outer handler releases the connection and command itself because the Throw
                ' skips the normal cleanup below; the caller sees the original exception.
                Call closeDatabase(cnn)
                Call subDispose(cmd)
                Throw
            End Try
            ' Normal Yes path: the connection is closed here, and cmd is disposed below for both
            ' the Yes and No paths.
            Call closeDatabase(cnn)
        End If

        Call subDispose(cmd)
        log.DebugFormat("[TRACE] END : {0}", Reflection.MethodBase.GetCurrentMethod().Name)
    End Function
    '------------------------------------------------------------------------------------------
    ' [ID:0000841] 2013/10/04 対応 -End-
    '------------------------------------------------------------------------------------------

    Sub deleteWorkProc()
        log.DebugFormat("[TRACE] BEGIN : {0}", Reflection.MethodBase.GetCurrentMethod().Name)
        ' Same late-bound connection, command and transaction objects as in LTP_Approve.
        Dim cnn As Object = Nothing ' 1.2.3.0 50 ２号機修正
        Dim cmd As Object = Nothing ' 1.2.3.0 50 ２号機修正
        Dim tran As Object = Nothing ' 1.2.3.0 50 ２号機修正

        Dim strSQL As String

        Dim intRow As Integer
        Dim objCells() As CellRange
        Dim strEquip_Code As String = ""
        Dim strItem_Code As String = ""

        Dim i, j As Integer
        Dim blnOrgCode As Boolean = False ' 1.2.0.1 B 原因・改善中間対応
        ' Becomes True once any row is physically deleted; it triggers the grid row removal after
        ' the commit.
        Dim blnRemoveRows As Boolean = False

        ' 1.2.3.0 50 ２号機修正
        Dim strStatusFlag As String = ""
        Dim strPDCA_Code As String = "" ' 1.2.5.8 a ソートキー2桁対応

        'DBをオープンする
        cnn = openDatabase(glbCNN_SHPDB)
        ' The connection and a single transaction are opened before the loop, so every row's
        ' statements share one commit or one rollback.
        Call setCommandObj(cmd, cnn, "")

        'トランザクションの開始
        tran = setTransaction(cnn, cmd)


        Try

            ' Each selection range gives a start Row and a RowCount, and the inner loop visits
            ' each row in that span. For example, Row=4 with RowCount=3 processes rows 4, 5 and 6.
            objCells = frmMain.sprLTP.Sheets(0).GetSelections
            For i = 0 To objCells.Count - 1
                intRow = objCells(i).Row
                For j = 0 To objCells(i).RowCount - 1

                    ' Column 1 holds the status flag and column 2 the PDCA code; both also head
                    ' the confirmation message.
                    strStatusFlag = CStr(frmMain.sprLTP.Sheets(0).GetValue(intRow + j, 1)) ' 1.2.3.0 50 ２号機修正
                    strPDCA_Code = CStr(frmMain.sprLTP.Sheets(0).GetValue(intRow + j, 2)) ' 1.2.5.8 a ソートキー2桁対応

                    ' GetOrgCode receives the two grid codes together with strEquip_Code and
                    ' strItem_Code. The values those two variables hold afterwards key every SQL
                    ' statement for this row. The blnOrgCode test that follows is False for an
                    ' empty item code and True only when it starts with "H".
                    Call GetOrgCode(strStatusFlag, strPDCA_Code, strEquip_Code, strItem_Code) ' 1.2.5.8 c ソートキー2桁対応

                    '------------------------------------------------------------------------------------------
                    ' [ID:0000740] 2013/10/10 対応 -START-
                    '------------------------------------------------------------------------------------------
                    '現在選択されている行のレコードを削除ユーザーを設定して論理削除を行う
                    '論理削除されたレコードは物理キャンセルをして復活できるようにする
                    glbMSG = "[Code] : " + strStatusFlag + " " + strPDCA_Code + vbCrLf + vbCrLf

                    '------------------------------------------------------------------------------------------
                    ' [ID:0000740] 2013/10/10 対応 -End-
                    '------------------------------------------------------------------------------------------


                    ' 1.2.0.1 B 原因・改善中間対応
                    blnOrgCode = (Not String.IsNullOrEmpty(strItem_Code) AndAlso strItem_Code(0) = "H")

                    ' Column 0 is the row marker: "D" means logically deleted and "X" means
                    ' physically deleted. A "D" row is offered a restore; any other value is
                    ' offered a delete.
                    If DECODE_Str(frmMain.sprLTP.Sheets(0).GetValue(intRow + j, 0), 0) = "D" Then

                        '------------------------------------------------------------------------------------------
                        ' [ID:0000740] 2013/10/10 対応 -START-
                        '------------------------------------------------------------------------------------------
                        glbMSG = glbMSG + setIfLangText("Are you sure cancel this deleted data?", "この削除したデータを元に戻しますか？")   '　日本語対応
                        ' 1.2.4.0 u LOG表示対応
                        log.WarnFormat("[MESSAGE] {0}", glbMSG)
                        ' Only Yes restores the row. glbMSG was rebuilt for this row, so each
                        ' prompt shows only the current codes.
                        If gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Question, CType(-1, MessageBoxDefaultButton)) = System.Windows.Forms.DialogResult.Yes Then
                            log.WarnFormat("[UI] Click Yes")
                            '------------------------------------------------------------------------------------------
                            ' [ID:0000740] 2013/10/10 対応 -END-
                            '------------------------------------------------------------------------------------------

                            '------------------------------------------------------------------------------------------
                            ' [ID:0000740] 2013/10/10 対応 -START-
                            '------------------------------------------------------------------------------------------
                            '削除したファイルを元に戻す
                            strSQL = "UPDATE M_PLAN SET APPLICATION_FLAG='' "
                            ' 1.2.0.1 u LTP インポート・エクスポート日本語対応
                            strSQL = strSQL & "WHERE COMPANY_ID=" & CStr(glbCompanyID) & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                            ' The restore clears APPLICATION_FLAG on the M_PLAN row matched by
                            ' company, ship, department and the equipment and item codes, with
                            ' quotes in the codes doubled.
                            strSQL = strSQL & "AND EQUIP_CODE='" & Replace(strEquip_Code, "'", "''") & "' And ITEM_CODE='" & Replace(strItem_Code, "'", "''") & "';"
                            ' 1.2.6.0 部門別対応
                            If glbAppInfo.INIT_DEPT = 0 Then
                                ' The whole text "DEPT_CODE='E'" is replaced rather than just
                                ' "='E'", so the same switch also fits the M_CODE_CONV statements,
                                ' whose spacing differs.
                                strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                            End If
                            Call setCommandObj(cmd, Nothing, strSQL)
                            log.InfoFormat("[DB] {0}", strSQL)
                            cmd.ExecuteNonQuery()

                            ' M_CODE_CONV is updated with the same keys so its flag stays in step
                            ' with M_PLAN.
                            strSQL = "UPDATE M_CODE_CONV SET APPLICATION_FLAG='' "
                            ' 1.2.0.1 u LTP インポート・エクスポート日本語対応
                            strSQL = strSQL & "WHERE COMPANY_ID=" & CStr(glbCompanyID) & " And SHIP_ID = " & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E'  "
                            strSQL = strSQL & "AND EQUIP_CODE='" & Replace(strEquip_Code, "'", "''") & "' AND ITEM_CODE='" & Replace(strItem_Code, "'", "''") & "';"
                            ' 1.2.6.0 部門別対応
                            If glbAppInfo.INIT_DEPT = 0 Then
                                strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                            End If
                            Call setCommandObj(cmd, Nothing, strSQL)
                            cmd.ExecuteNonQuery()

                            ' Clearing the marker makes the row count as live again. This grid
                            ' change takes effect at once and is not part of the database
                            ' transaction.
                            frmMain.sprLTP.Sheets(0).SetValue(intRow + j, 0, "")
                            '------------------------------------------------------------------------------------------
                            ' [ID:0000740] 2013/10/10 対応 -END-
                            '------------------------------------------------------------------------------------------
                        Else
                            ' Declining leaves this row unchanged, and the loop moves on to the
                            ' next row.
                            log.WarnFormat("[UI] Click No")
                        End If
                        '------------------------------------------------------------------------------------------
                        ' [ID:0000740] 2013/10/10 対応 -START-
                        '------------------------------------------------------------------------------------------
                        ' 1.2.0.1 B 原因・改善中間対応
                    Else
                        ' Any row not marked "D", including a blank one, is offered a delete.
                        glbMSG = glbMSG + setIfLangText("Are you sure to delete this item?", "この作業項目は削除されます。よろしいですか？")

                        ' 1.2.4.0 u LOG表示対応
                        log.WarnFormat("[MESSAGE] {0}", glbMSG)
                        If gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Question, CType(-1, MessageBoxDefaultButton)) = System.Windows.Forms.DialogResult.Yes Then
                            log.WarnFormat("[UI] Click Yes")
                            '------------------------------------------------------------------------------------------
                            ' [ID:0000740] 2013/10/10 対応 -END-
                            '------------------------------------------------------------------------------------------

                            '------------------------------------------------------------------------------------------
                            ' [ID:0000740] 2013/10/10 対応 -START-
                            '------------------------------------------------------------------------------------------
                            If getSystemFlag("SYSTEM_FLAG10") Or blnOrgCode Then ' 1.2.0.1 B 原因・改善中間対応
                                ' A physical delete needs a second confirmation. This branch is
                                ' taken when SYSTEM_FLAG10 is set or the item code starts with
                                ' "H"; otherwise the row is only flagged.
                                glbMSG = setIfLangText("Are you sure to delete this item?", "本当に削除してもよいですか？")

                                ' 1.2.4.0 u LOG表示対応
                                log.WarnFormat("[MESSAGE] {0}", glbMSG)
                                If gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Information, CType(-1, MessageBoxDefaultButton)) = System.Windows.Forms.DialogResult.Yes Then
                                    log.WarnFormat("[UI] Click Yes")
                                    ' The physical delete removes the M_PLAN row outright, so the
                                    ' restore branch cannot bring it back.
                                    strSQL = "DELETE FROM M_PLAN "
                                    ' 1.2.0.1 u LTP インポート・エクスポート日本語対応
                                    strSQL = strSQL & "WHERE COMPANY_ID=" & CStr(glbCompanyID) & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                                    strSQL = strSQL & "AND EQUIP_CODE='" & Replace(strEquip_Code, "'", "''") & "' AND ITEM_CODE='" & Replace(strItem_Code, "'", "''") & "';"
                                    ' 1.2.6.0 部門別対応
                                    If glbAppInfo.INIT_DEPT = 0 Then
                                        strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                                    End If
                                    Call setCommandObj(cmd, Nothing, strSQL)
                                    log.InfoFormat("[DB] {0}", strSQL)
                                    cmd.ExecuteNonQuery()

                                    ' The matching M_CODE_CONV row is removed with the same keys
                                    ' and department filter.
                                    strSQL = "DELETE FROM M_CODE_CONV "
                                    ' 1.2.0.1 u LTP インポート・エクスポート日本語対応
                                    strSQL = strSQL & "WHERE COMPANY_ID=" & CStr(glbCompanyID) & " And SHIP_ID = " & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                                    strSQL = strSQL & "AND EQUIP_CODE='" & Replace(strEquip_Code, "'", "''") & "' AND ITEM_CODE='" & Replace(strItem_Code, "'", "''") & "';"
                                    ' 1.2.6.0 部門別対応
                                    If glbAppInfo.INIT_DEPT = 0 Then
                                        strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                                    End If
                                    Call setCommandObj(cmd, Nothing, strSQL)
                                    log.InfoFormat("[DB] {0}", strSQL)
                                    cmd.ExecuteNonQuery()

                                    ' "X" marks the row for removal from the grid after the
                                    ' commit, so indices stay stable while the selection is still
                                    ' being walked.
                                    frmMain.sprLTP.Sheets(0).SetValue(intRow + j, 0, "X")
                                    blnRemoveRows = True
                                Else
                                    ' Declining the second prompt skips both DELETE statements,
                                    ' but the M_REPORT delete below still runs, because it sits
                                    ' after this whole If.
                                    log.WarnFormat("[UI] Click No")
                                End If
                            Else
                                ' The logical delete sets APPLICATION_FLAG to 'D' in M_PLAN, which
                                ' the restore branch later clears back to ''.
                                strSQL = "UPDATE M_PLAN SET APPLICATION_FLAG='D' "
                                ' 1.2.0.1 u LTP インポート・エクスポート日本語対応
                                strSQL = strSQL & "WHERE COMPANY_ID=" & CStr(glbCompanyID) & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                                strSQL = strSQL & "AND EQUIP_CODE='" & Replace(strEquip_Code, "'", "''") & "' And ITEM_CODE='" & Replace(strItem_Code, "'", "''") & "';"
                                ' 1.2.6.0 部門別対応
                                If glbAppInfo.INIT_DEPT = 0 Then
                                    strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                                End If
                                Call setCommandObj(cmd, Nothing, strSQL)
                                log.InfoFormat("[DB] {0}", strSQL)
                                cmd.ExecuteNonQuery()

                                ' M_CODE_CONV receives the same 'D' flag so both tables agree.
                                strSQL = "UPDATE M_CODE_CONV SET APPLICATION_FLAG='D' "
                                ' 1.2.0.1 u LTP インポート・エクスポート日本語対応
                                strSQL = strSQL & "WHERE COMPANY_ID=" & CStr(glbCompanyID) & " And SHIP_ID = " & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                                strSQL = strSQL & "AND EQUIP_CODE='" & Replace(strEquip_Code, "'", "''") & "' AND ITEM_CODE='" & Replace(strItem_Code, "'", "''") & "';"
                                ' 1.2.6.0 部門別対応
                                If glbAppInfo.INIT_DEPT = 0 Then
                                    strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                                End If
                                Call setCommandObj(cmd, Nothing, strSQL)
                                cmd.ExecuteNonQuery()

                                ' The "D" marker routes this row to the restore prompt the next
                                ' time it is selected.
                                frmMain.sprLTP.Sheets(0).SetValue(intRow + j, 0, "D")
                            End If

                            ' M_REPORT rows for the item are deleted on both delete paths. This
                            ' WHERE has no DEPT_CODE condition, so the INIT_DEPT switch does not
                            ' apply here.
                            strSQL = "DELETE FROM M_REPORT "
                            ' 1.2.0.1 u LTP インポート・エクスポート日本語対応
                            strSQL = strSQL & "WHERE COMPANY_ID=" & CStr(glbCompanyID) & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                            strSQL = strSQL & "AND EQUIP_CODE='" & Replace(strEquip_Code, "'", "''") & "' And ITEM_CODE='" & Replace(strItem_Code, "'", "''") & "';"
                            Call setCommandObj(cmd, Nothing, strSQL)
                            log.InfoFormat("[DB] {0}", strSQL)
                            cmd.ExecuteNonQuery()
                        Else
                            log.WarnFormat("[UI] Click No")
                            '------------------------------------------------------------------------------------------
                            ' [ID:0000740] 2013/10/10 対応 -END-
                            '------------------------------------------------------------------------------------------
                        End If
                    End If
                Next
            Next

            ' There is one commit for the whole selection: either every confirmed change across
            ' all rows is saved, or an exception rolls all of them back.
            tran.Commit()

            ' The selection is cleared before any rows are removed from the grid.
            frmMain.sprLTP.Sheets(0).ClearSelection()

            ' 1.2.0.1 B 原因・改善中間対応
            If getSystemFlag("SYSTEM_FLAG10") Or blnRemoveRows Then
                ' Loop文を後ろから処理することで消えた行が 2重選択されないようにする
                i = frmMain.sprLTP.Sheets(0).RowCount - 1
                ' Walking from the last row to the first keeps the indices of unvisited rows
                ' valid. For example, with rows 2 and 3 marked "X", removing row 3 first leaves
                ' row 2 at index 2; a forward walk would shift row 3 into the index just checked.
                While (i >= 0)
                    ' 1.2.4.0 u 行削除処理修正
                    If frmMain.sprLTP.Sheets(0).GetValue(i, 0) = "X" Then
                        ' Removal runs after the commit, so only rows whose DELETEs were saved
                        ' disappear from the grid. When SYSTEM_FLAG10 is set, the scan runs even
                        ' if nothing was marked.
                        frmMain.sprLTP.Sheets(0).Rows(i).Remove()
                    End If
                    i = i - 1
                End While
            End If
        Catch ex As Exception
            ' 1.2.4.0 u LOG表示対応
            log.ErrorFormat("[MESSAGE] An exception occurred and the transaction was rolled back.")
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)

            WriteTraceLog("mdlLTPTab : deleteWorkProc()", ex) ' 1.2.3.0 57 ２号機修正

            ' The rollback undoes the database changes, but not the column 0 markers already
            ' written to the grid. setLongTermPlan is then called, and the exception is not
            ' rethrown.
            tran.Rollback()

            setLongTermPlan()
        End Try

        ' Reached after both success and a handled failure, so the connection is closed and the
        ' command disposed either way.
        Call closeDatabase(cnn)
        Call subDispose(cmd)
        log.DebugFormat("[TRACE] END : {0}", Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub


End Module
