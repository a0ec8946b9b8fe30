' Fills the work-report history grid for the selected plan item and puts the form into read-only
' list mode. Set_WorkRep_View opens the ship database and builds one of two SQL dialects, chosen
' by DB_TYPE. The query is filtered by company, ship, department, equipment code and item code,
' and each row not marked "D" is written into sheet 0 of sprWorkH. setNoEditMode works out which
' edit buttons to show from the open mode, the authority level, the option flags, SYSMODE and
' m_HQSJobEditable. It then copies the current field values into the Old* fields and locks the
' editors.
Imports System.Data.Odbc
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports System
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms

Partial Public Class frmWorkProc
    Inherits System.Windows.Forms.Form

    ''******************************************************************************
    ''       機能:作業報告一覧の内容をセット
    ''
    ''       返り:なし
    ''
    ''       機能:
    ''
    ''       備考:
    ''******************************************************************************
    Public Sub Set_WorkRep_View()

        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)

        Dim sqlstr As String
        Dim dbCon As Object
        Dim dbCmd As Object
        Dim dbRead As Object
        Dim rows As Long

        ' The connection opened here stays open through the read loop and is closed near the end,
        ' after the grid has been laid out.
        dbCon = openDatabase(glbCNN_SHPDB)

        ' The command is bound to the connection with empty text; the SQL is supplied by the
        ' second setCommandObj call, after the department filter may have been rewritten.
        Call setCommandObj(dbCmd, dbCon, "")

        '一覧をクリア
        sprWorkH.SuspendLayout()
        ' Setting RowCount to zero drops every existing row, so each call rebuilds the list from
        ' scratch; SuspendLayout above is paired with ResumeLayout further down.
        sprWorkH.Sheets(0).RowCount = 0

        ' DB_TYPE 0 uses Access-style SQL (IIf, bracketed aliases, FORMAT); any other value uses
        ' MySQL-style IF and DATE_FORMAT, and both branches return the same column names.
        If (glbAppInfo.DB_TYPE = 0) Then
            sqlstr = "SELECT M_REPORT.REPORT_ID, M_REPORT.SHIP_ID, M_REPORT.EQUIP_CODE, M_REPORT.ITEM_CODE, M_PLAN.ITEM_NAME,"
            sqlstr = sqlstr & "M_PLAN.DEPT_CODE, M_PLAN.PIC_CODE, M_PLAN.SMS_CODE, M_PLAN.SMS_CODE2, M_PLAN.SMS_CODE3, M_REPORT.WORK_DATE, M_REPORT.FILE_NO, M_REPORT.VOY_NO,"
            sqlstr = sqlstr & "M_PLAN.WORKER_D, M_PLAN.WORKER_S, M_PLAN.WORKER_L, M_REPORT.REPORT_TYPE, M_REPORT.PENDING_REPAIR,"
            sqlstr = sqlstr & "M_REPORT.APPROVE_FLAG, M_REPORT.CONFIRM_FLAG,"

            ' CONFIRM_FLAG2 joins the select list only when OPTION_FLAG17 is 1; the loop below
            ' never reads it.
            If CDbl(getOptionValue("OPTION_FLAG17")) = 1 Then '非公開添付データの設定有効である場合
                sqlstr = sqlstr & "M_REPORT.CONFIRM_FLAG2,"
            End If

            sqlstr = sqlstr & "M_REPORT.TEMP_REPAIR, M_REPORT.allPendingCleared,"
            ' CC, SC, AT and ATH come back true only when the text column is non-empty; a NULL
            ' column makes the comparison NULL, and IIf/IF then takes the False branch.
            sqlstr = sqlstr & "M_REPORT.COMPANY_COMMENT, IIf(M_REPORT.COMPANY_COMMENT<>'',True,False) AS [CC], M_REPORT.SHIPS_COMMENT,"
            sqlstr = sqlstr & "IIf(M_REPORT.SHIPS_COMMENT<>'',True,False) AS [SC],"
            sqlstr = sqlstr & "IIf(M_REPORT.ATTACHMENT<>'', True, False) AS [AT], "
            sqlstr = sqlstr & "IIf(M_REPORT.ATTACHMENT_HQS<>'', True, False) AS [ATH], "
            ' APPF_REP is aliased so the loop can skip reports whose application flag is "D".
            sqlstr = sqlstr & "(M_REPORT.APPLICATION_FLAG) AS [APPF_REP] "
            sqlstr = sqlstr & "FROM M_PLAN INNER JOIN M_REPORT ON (M_PLAN.ITEM_CODE=M_REPORT.ITEM_CODE) AND (M_PLAN.EQUIP_CODE=M_REPORT.EQUIP_CODE) "
            sqlstr = sqlstr & "AND (M_PLAN.COMPANY_ID=M_REPORT.COMPANY_ID) AND (M_PLAN.SHIP_ID=M_REPORT.SHIP_ID) "
            ' Company and ship IDs are joined in as bare numbers; the literal DEPT_CODE='E' is the
            ' exact text the INIT_DEPT rewrite below searches for.
            sqlstr = sqlstr & "WHERE M_PLAN.COMPANY_ID=" & glbCompanyID & " AND M_PLAN.SHIP_ID=" & glbAppInfo.SHIP_ID & " AND M_PLAN.DEPT_CODE='E' "
            ' Doubling single quotes keeps an equipment or item code that contains an apostrophe
            ' inside its SQL string literal.
            sqlstr = sqlstr & "AND M_PLAN.EQUIP_CODE='" & Replace(orgEquipCode, "'", "''") & "' AND M_PLAN.ITEM_CODE='" & Replace(orgItemCode, "'", "''") & "' "
            ' Sorting on the zero-padded yyyy/MM/dd text matches date order (2021/03/05 sorts
            ' above 2021/02/28), newest first; the time of day is dropped, so reports from the
            ' same day have no defined order.
            sqlstr = sqlstr & "ORDER BY FORMAT(M_REPORT.WORK_DATE, 'yyyy/MM/dd') DESC"
        Else
            sqlstr = "SELECT M_REPORT.REPORT_ID, M_REPORT.SHIP_ID, M_REPORT.EQUIP_CODE, M_REPORT.ITEM_CODE, M_PLAN.ITEM_NAME,"
            sqlstr = sqlstr & "M_PLAN.DEPT_CODE, M_PLAN.PIC_CODE, M_PLAN.SMS_CODE, M_PLAN.SMS_CODE2, M_PLAN.SMS_CODE3, M_REPORT.WORK_DATE, M_REPORT.FILE_NO, M_REPORT.VOY_NO,"
            sqlstr = sqlstr & "M_PLAN.WORKER_D, M_PLAN.WORKER_S, M_PLAN.WORKER_L, M_REPORT.REPORT_TYPE, M_REPORT.PENDING_REPAIR,"
            sqlstr = sqlstr & "M_REPORT.APPROVE_FLAG, M_REPORT.CONFIRM_FLAG,"

            If CDbl(getOptionValue("OPTION_FLAG17")) = 1 Then '非公開添付データの設定有効である場合
                    sqlstr = sqlstr & "M_REPORT.CONFIRM_FLAG2,"
            End If

            sqlstr = sqlstr & "M_REPORT.TEMP_REPAIR, M_REPORT.allPendingCleared,"
            sqlstr = sqlstr & "M_REPORT.COMPANY_COMMENT, IF(M_REPORT.COMPANY_COMMENT<>'',True,False) AS CC, M_REPORT.SHIPS_COMMENT,"
            sqlstr = sqlstr & "IF(M_REPORT.SHIPS_COMMENT<>'',True,False) AS SC,"
            sqlstr = sqlstr & "IF(M_REPORT.ATTACHMENT<>'', True, False) AS AT, "
            sqlstr = sqlstr & "IF(M_REPORT.ATTACHMENT_HQS<>'', True, False) AS ATH,"
            sqlstr = sqlstr & "(M_REPORT.APPLICATION_FLAG) AS APPF_REP "
            sqlstr = sqlstr & "FROM M_PLAN INNER JOIN M_REPORT ON (M_PLAN.ITEM_CODE=M_REPORT.ITEM_CODE) AND (M_PLAN.EQUIP_CODE=M_REPORT.EQUIP_CODE) "
            sqlstr = sqlstr & "AND (M_PLAN.COMPANY_ID=M_REPORT.COMPANY_ID) AND (M_PLAN.SHIP_ID=M_REPORT.SHIP_ID) "
            sqlstr = sqlstr & "WHERE M_PLAN.COMPANY_ID=" & glbCompanyID & " AND M_PLAN.SHIP_ID=" & glbAppInfo.SHIP_ID & " AND M_PLAN.DEPT_CODE='E' "
            sqlstr = sqlstr & "AND M_PLAN.EQUIP_CODE='" & Replace(orgEquipCode, "'", "''") & "' AND M_PLAN.ITEM_CODE='" & Replace(orgItemCode, "'", "''") & "' "
            ' Same ordering as the Access branch, using MySQL format codes.
            sqlstr = sqlstr & "ORDER BY DATE_FORMAT(M_REPORT.WORK_DATE, '%Y/%m/%d') DESC"
        End If

        ' Only the WHERE test is rewritten, because the select list names M_PLAN.DEPT_CODE without
        ' ='E'.
        If glbAppInfo.INIT_DEPT = 0 Then
            ' Setting INIT_DEPT to 0 turns the department filter into "everything except E". This
            ' works by text replacement of the DEPT_CODE test, so it must keep that spelling.
            sqlstr = Replace(sqlstr, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        End If

        Call setCommandObj(dbCmd, Nothing, sqlstr)

        dbRead = setDataReader(dbCmd)

        ' rows counts only the rows shown in the grid; skipped "D" reports do not advance it, so
        ' the sheet has no gaps.
        rows = 0
        While dbRead.Read
            '追加
            If DECODE_Str(dbRead("APPF_REP"), 0) <> "D" Then
                ' The sheet grows by one row before its cells are written, so SetValue always
                ' targets an existing row.
                sprWorkH.Sheets(0).RowCount = rows + 1
                sprWorkH.Sheets(0).SetValue(rows, 0, dbRead("WORK_DATE"))
                ' REPORT_TYPE "T" and "P" map to bilingual labels; any other code, including an
                ' empty one, gets an empty label.
                Select Case DECODE_Str(dbRead("REPORT_TYPE"), 0)
                    Case "T"
                        sprWorkH.Sheets(0).SetValue(rows, 1, setIfLangText("Trouble", "故障修理"))
                    Case "P"
                        sprWorkH.Sheets(0).SetValue(rows, 1, setIfLangText("Postpone", "延伸作業"))
                    Case Else
                        sprWorkH.Sheets(0).SetValue(rows, 1, setIfLangText("", ""))
                End Select
                sprWorkH.Sheets(0).SetValue(rows, 2, dbRead("FILE_NO"))
                sprWorkH.Sheets(0).SetValue(rows, 3, dbRead("VOY_NO"))
                ' Columns 4 to 10 take the repair flags and the comment/attachment booleans
                ' straight from the reader, with no conversion.
                sprWorkH.Sheets(0).SetValue(rows, 4, dbRead("TEMP_REPAIR"))
                sprWorkH.Sheets(0).SetValue(rows, 5, dbRead("PENDING_REPAIR"))
                sprWorkH.Sheets(0).SetValue(rows, 6, dbRead("allPendingCleared"))
                sprWorkH.Sheets(0).SetValue(rows, 7, dbRead("SC"))
                sprWorkH.Sheets(0).SetValue(rows, 8, dbRead("CC"))
                sprWorkH.Sheets(0).SetValue(rows, 9, dbRead("AT")) 'VER1.9.8で追加
                sprWorkH.Sheets(0).SetValue(rows, 10, dbRead("ATH"))
                ' REPORT_ID goes in column 11, which is hidden below, so each visible row still
                ' carries its report key.
                sprWorkH.Sheets(0).SetValue(rows, 11, dbRead("REPORT_ID"))
                rows += 1
            End If

        End While
        ' The reader is closed before the column formatting, leaving the connection free for
        ' closeDatabase.
        closeDataReader(dbRead)

        ' The cast requires column 0 to already have a GeneralCellType; any other cell type, or
        ' none, makes this line throw.
        CType(sprWorkH.Sheets(0).Columns(0).CellType, GeneralCellType).FormatString = glbAppOpt.strDATE_FMT '2020.09.04

        sprWorkH.Sheets(0).Columns(11).Visible = False

        sprWorkH.ResumeLayout(True)

        Call closeDatabase(dbCon)

        subDispose(dbRead)
        subDispose(dbCmd)

        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)

    End Sub

    ''******************************************************************************
    ''       機能:作業機能項目の設定(「一覧」モードへ移行)
    ''
    ''       返り:なし
    ''
    ''       機能:作業機能項目の設定(「一覧」モードへ移行)
    ''
    ''       備考:なし
    ''******************************************************************************
    Private Sub setNoEditMode()

        ' Trace entry mirrors the END log at the bottom of the method.
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)

        TabPageWP.BackColor = SystemColors.ButtonFace

        ' Open mode 0 is normal mode, where permissions decide; any other value is review mode,
        ' which hides all three edit buttons.
        Select Case glbWorkProcOpenMode

            Case 0  '通常モード 
                '権限チェック
                If (glbAppInfo.AUTHOR = 5) Then
                    ' Authority level 5 never sees Modify, Append or Delete in normal mode.
                    btnModify.Visible = False
                    btnAppend.Visible = False
                    btnDelete.Visible = False
                Else
                    '2020.09.02 シップマネージャー権限のボタン制御追記
                    Dim m_isGroupManager = False

                    ' Levels 2, 3 and 4 count as group manager; any other level leaves the flag
                    ' False, and Case 5 cannot be reached here because level 5 was handled above.
                    Select Case glbAppInfo.AUTHOR
                        Case 2, 3
                            m_isGroupManager = True
                        Case 4
                            m_isGroupManager = True
                        Case 5
                            m_isGroupManager = False
                    End Select

                    ' OPTION_FLAG7 is checked first, so when it is "1" OPTION_FLAG13 has no
                    ' effect.
                    If getOptionValue("OPTION_FLAG7") = "1" Then
                        '経理承認
                        btnModify.Visible = True
                        btnAppend.Visible = True
                        btnDelete.Visible = True
                        ' With OPTION_FLAG7, only SYSMODE 0 with m_HQSJobEditable hides the
                        ' buttons; every other combination keeps all three visible.
                        Select Case glbAppInfo.SYSMODE
                            Case 0
                                If m_HQSJobEditable Then
                                    btnModify.Visible = False
                                    btnAppend.Visible = False
                                    btnDelete.Visible = False
                                End If

                        End Select
                    ElseIf getOptionValue("OPTION_FLAG13") = "1" Then
                        '機関士承認(2020.10.08)
                        Select Case glbAppInfo.SYSMODE
                            ' In SYSMODE 0 or 2 only Modify can appear, and only when the job is
                            ' not HQS-editable.
                            Case 0, 2
                                If m_HQSJobEditable Then
                                    btnModify.Visible = False
                                Else
                                    btnModify.Visible = True
                                End If
                                btnAppend.Visible = False
                                btnDelete.Visible = False
                            ' In other modes group managers get all three buttons on HQS-editable
                            ' jobs but only Modify otherwise.
                            Case Else
                                If m_HQSJobEditable Then
                                    btnModify.Visible = m_isGroupManager
                                    btnAppend.Visible = m_isGroupManager
                                    btnDelete.Visible = m_isGroupManager
                                Else
                                    btnModify.Visible = m_isGroupManager
                                    btnAppend.Visible = False
                                    btnDelete.Visible = False
                                End If
                        End Select
                    Else
                        ' Same as the OPTION_FLAG13 branch except for non-editable jobs outside
                        ' SYSMODE 0/2: there all buttons are hidden. Example: authority 3, SYSMODE
                        ' 1, not editable gives Modify under flag 13 and nothing here.
                        Select Case glbAppInfo.SYSMODE
                            Case 0, 2
                                If m_HQSJobEditable Then
                                    btnModify.Visible = False
                                Else
                                    btnModify.Visible = True
                                End If
                                btnAppend.Visible = False
                                btnDelete.Visible = False
                            Case Else
                                If m_HQSJobEditable Then
                                    btnModify.Visible = m_isGroupManager
                                    btnAppend.Visible = m_isGroupManager
                                    btnDelete.Visible = m_isGroupManager
                                Else
                                    btnModify.Visible = False
                                    btnAppend.Visible = False
                                    btnDelete.Visible = False
                                End If
                        End Select

                    End If

                End If

            Case Else  '審査モード
                btnModify.Visible = False
                btnAppend.Visible = False
                btnDelete.Visible = False

        End Select

        ' List mode never shows Save or Cancel, while print, preview and close are always usable.
        btnSave.Visible = False
        btnCancel.Visible = False

        btnPrint.Enabled = True
        btnPreview.Enabled = True
        btnClose.Enabled = True

        '値を避難
        OldItemName = txtItemName.Text
        ' An empty interval or PIC is stored as Nothing rather than an empty string.
        OldInterval = IIf(txtInterval.Text = "", Nothing, txtInterval.Text)
        OldUnit = cmbUnit.Text
        OldDept = cmbDEPT.Text
        OldPIC = IIf(cmbPIC.Text = "", Nothing, cmbPIC.Text)
        ' SelectedValue is Nothing when a combo has no selection, so the saved SMS values can be
        ' Nothing.
        OldSMS1 = cmbSMS1.SelectedValue
        OldSMS2 = cmbSMS2.SelectedValue
        OldSMS3 = cmbSMS3.SelectedValue
        OldProcedure = txtWorkProc.Text
        OldDryDock = chkDD.Checked
        OldShipsCrew = chkSC.Checked
        OldPortHelper = chkPH.Checked
        ' The due date is saved before its picker is disabled, and the picker stays locked in list
        ' mode.
        OldDueDate = dtpDueDate.Value
        dtpDueDate.Enabled = False
        OldPointedInspector = chkPointedI.Checked

        '読み取り専用に設定
        cmbEquipCode.Enabled = False
        txtItemCode.ReadOnly = True
        txtItemName.ReadOnly = True
        txtInterval.ReadOnly = True
        cmbUnit.Enabled = False
        cmbDEPT.Enabled = False
        cmbPIC.Enabled = False
        cmbSMS1.Enabled = False
        cmbSMS2.Enabled = False
        cmbSMS3.Enabled = False
        txtWorkProc.ReadOnly = True
        ' With AutoCheck False the check boxes still show their state, but clicks no longer toggle
        ' them.
        chkDD.AutoCheck = False
        chkSC.AutoCheck = False
        chkPH.AutoCheck = False

        ' chkPointedI is locked the same way as the other check boxes, which matches the
        ' OldPointedInspector value saved above.
        chkPointedI.AutoCheck = False

        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)

    End Sub

End Class
