Option Strict Off
Option Explicit On

Imports System.Reflection
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Module mdlWHTab
    Private ReadOnly log As log4net.ILog = log4net.LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

    ' sprWH columns:
    '  0 approved (ship modes) / confirmed (HQS)  1 2nd confirm (HQS, OPTION_FLAG17)  2 EQUIP_CODE  3 ITEM_CODE
    '  4 ITEM_NAME (FREE_NAME for free reports)  5 DEPT  6 PIC  7 SMS  8 WORK_DATE  9 report type text
    '  10 FILE_NO  11 VOY_NO  12 DR  13 PR  14 CL  15 SC  16 CC  17 AT  18 attachment KB  19 HQS attachment
    '  20 HQS attachment KB  21 REPORT_ID  22 REPORT_TYPE code (sort key of column 9)
    Private Const WH_C_ID As Integer = 21
    ''' <summary>
    ''' Both hidden columns sit after the visible ones. Every row action reads REPORT_ID from
    ''' WH_C_ID and re-reads the flags from the database instead of trusting the grid.
    ''' </summary>
    Private Const WH_C_TYPE As Integer = 22

    ''' <summary>
    ''' The work history tab is prepared in this order: header label, role-based buttons, approve
    ''' mode switched off, then the grid is reloaded.
    ''' </summary>
    Public Sub setWHtab()
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        With frmMain
            .lblSHIP_WH.Text = makeShipTitle(1)
            ' Only AUTHOR 2 or 3 sees Approve, and AUTHOR 5 loses both Modify and Delete. Delete
            ' is also hidden in HQS mode (SYSMODE 1).
            .btnApprove_WH.Visible = (glbAppInfo.AUTHOR = 2 OrElse glbAppInfo.AUTHOR = 3)
            .btnModify_WH.Visible = (glbAppInfo.AUTHOR <> 5)
            .btnDelete_WH.Visible = (glbAppInfo.AUTHOR <> 5) AndAlso glbAppInfo.SYSMODE <> 1
            ' The category title is written to the column 7 header only if that header cell is a
            ' button cell. Otherwise the header is left as it is.
            Dim btnCell As ButtonCellType = TryCast(.sprWH.Sheets(0).ColumnHeader.Cells(0, 7).CellType, ButtonCellType)
            If btnCell IsNot Nothing Then btnCell.Text = glbAppOpt.strCatTitle
        End With
        setApproveConfirmModeWH(False)
        setWorkHistory()
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Sizes are summed in KB for the comma-separated names that exist in p_Folder. Blank or
    ''' missing files add nothing. For example, "a.pdf, b.pdf" with files of 2048 and 512 bytes
    ''' gives 2.5.
    ''' </summary>
    Private Function getAttachKB(ByVal p_List As Object, ByVal p_Folder As String) As Double
        Dim dblKB As Double = 0
        For Each strF As String In DECODE_Str(p_List, 0).Split(","c)
            If strF.Trim <> "" AndAlso System.IO.File.Exists(p_Folder & "\" & strF.Trim) Then
                dblKB += New System.IO.FileInfo(p_Folder & "\" & strF.Trim).Length / 1024
            End If
        Next
        Return dblKB
    End Function

    ''' <summary>
    ''' The tab's reports are loaded into a DataTable, copied row by row into sprWH, and the
    ''' previous row selection is restored.
    ''' </summary>
    Public Sub setWorkHistory()
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        Dim cn As Object = Nothing
        Dim cmd As Object = Nothing
        Dim dt As DataTable = Nothing
        Dim strSQL As String
        Dim strE As String = "", strI As String = ""
        Dim i As Integer

        strSQL = "SELECT M_REPORT.*, M_PLAN.ITEM_NAME, M_PLAN.DEPT_CODE, M_PLAN.PIC_CODE, M_PLAN.SMS_CODE, M_PLAN.SMS_CODE2, M_PLAN.SMS_CODE3 "
        strSQL &= "FROM M_REPORT INNER JOIN M_PLAN ON (M_REPORT.COMPANY_ID = M_PLAN.COMPANY_ID) AND (M_REPORT.SHIP_ID = M_PLAN.SHIP_ID) "
        strSQL &= "AND (M_REPORT.EQUIP_CODE = M_PLAN.EQUIP_CODE) AND (M_REPORT.ITEM_CODE = M_PLAN.ITEM_CODE) "
        strSQL &= "WHERE M_REPORT.COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND M_REPORT.SHIP_ID=" & sqlParamName("SHIP_ID") & " AND M_PLAN.DEPT_CODE='E' "
        ' Soft-deleted rows ('D') are hidden. NULL is tested separately because NULL<>'D' is not
        ' true in SQL.
        strSQL &= "AND (M_REPORT.APPLICATION_FLAG<>'D' OR M_REPORT.APPLICATION_FLAG IS NULL) "
        ' The filter is added as raw SQL text before ORDER BY.
        If glbFilter.Enable = True Then strSQL &= "AND " & glbFilter.StrWhere & " "
        ' Rows are grouped by equipment and item, with the newest work date first. REPORT_ID DESC
        ' orders reports that share a date.
        strSQL &= "ORDER BY M_REPORT.EQUIP_CODE, M_REPORT.ITEM_CODE, M_REPORT.WORK_DATE DESC, M_REPORT.REPORT_ID DESC;"
        ' With INIT_DEPT 0 the department test becomes <>'E', listing every department except E.
        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")

        cn = openDatabase(glbCNN_SHPDB)
        Call setCommandObj(cmd, cn, strSQL)
        Call addSqlParam(cmd, "COMPANY_ID", glbCompanyID)
        Call addSqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID)
        Call subDispose(setDataAdapter(cmd, dt))
        ' The connection is closed right after the fill, so the grid is built from the detached
        ' DataTable.
        Call closeDatabase(cn)

        With frmMain.sprWH
            .SuspendLayout()
            With .Sheets(0)
                ' This guarantees that the hidden ID and type columns exist before values are
                ' written to them.
                If .ColumnCount < WH_C_TYPE + 1 Then .ColumnCount = WH_C_TYPE + 1
                ' Old rows are cleared first. If no DataTable came back, the grid stays empty.
                .RowCount = 0
                If dt IsNot Nothing Then
                    .RowCount = dt.Rows.Count
                    For i = 0 To dt.Rows.Count - 1
                        Dim dr As DataRow = dt.Rows(i)
                        Dim strType As String = DECODE_Str(dr("REPORT_TYPE"), 0)
                        ' Column 0 shows CONFIRM_FLAG in HQS mode and APPROVE_FLAG otherwise.
                        ' setApproveConfirm toggles the same pairing.
                        If glbAppInfo.SYSMODE = 1 Then
                            .SetValue(i, 0, CBool(NULLToZERO(dr("CONFIRM_FLAG"))))
                        Else
                            .SetValue(i, 0, CBool(NULLToZERO(dr("APPROVE_FLAG"))))
                        End If
                        .SetValue(i, 1, CBool(NULLToZERO(dr("CONFIRM_FLAG2"))))
                        Call GetCustomCode(dr("EQUIP_CODE"), dr("ITEM_CODE"), strE, strI)
                        .SetValue(i, 2, strE)
                        .SetValue(i, 3, strI)
                        ' FREE_NAME replaces the plan's item name only for types beginning with
                        ' "F", such as "F" or "FT", and only when it is not empty.
                        If DECODE_Str(dr("FREE_NAME"), 0) <> "" AndAlso strType.StartsWith("F") Then
                            .SetValue(i, 4, DECODE_Str(dr("FREE_NAME"), 0))
                        Else
                            .SetValue(i, 4, DECODE_Str(dr("ITEM_NAME"), 0))
                        End If
                        .SetValue(i, 5, DECODE_Str(dr("DEPT_CODE"), 0))
                        .SetValue(i, 6, DECODE_Str(dr("PIC_CODE"), 0))
                        ' The three SMS codes are joined with no separator: "A1", "B" and "" give
                        ' "A1B".
                        .SetValue(i, 7, DECODE_Str(dr("SMS_CODE"), 0) & DECODE_Str(dr("SMS_CODE2"), 0) & DECODE_Str(dr("SMS_CODE3"), 0))
                        .SetValue(i, 8, IIf(IsDBNull(dr("WORK_DATE")), Nothing, dr("WORK_DATE")))
                        ' "R" shows an empty text, and any code not listed shows "Free". Column 22
                        ' keeps the raw code for sorting.
                        Select Case strType
                            Case "R" : .SetValue(i, 9, "")
                            Case "T" : .SetValue(i, 9, setIfLangText("Trouble", "故障修理"))
                            Case "P" : .SetValue(i, 9, setIfLangText("Postpone", "延伸作業"))
                            Case "FT" : .SetValue(i, 9, setIfLangText("Free(Trouble)", "フリー(故障)"))
                            Case Else : .SetValue(i, 9, setIfLangText("Free", "フリー"))
                        End Select
                        .SetValue(i, 10, DECODE_Str(dr("FILE_NO"), 0))
                        .SetValue(i, 11, DECODE_Str(dr("VOY_NO"), 0))
                        .SetValue(i, 12, CBool(NULLToZERO(dr("TEMP_REPAIR"))))
                        .SetValue(i, 13, CBool(NULLToZERO(dr("PENDING_REPAIR"))))
                        .SetValue(i, 14, CBool(NULLToZERO(dr("ALLPENDINGCLEARED"))))
                        .SetValue(i, 15, DECODE_Str(dr("SHIPS_COMMENT"), 0) <> "")
                        .SetValue(i, 16, DECODE_Str(dr("COMPANY_COMMENT"), 0) <> "")
                        ' An attachment list counts only if something remains after commas are
                        ' removed, so ",," shows no attachment.
                        .SetValue(i, 17, DECODE_Str(dr("ATTACHMENT"), 0).Replace(",", "") <> "")
                        .SetValue(i, 18, getAttachKB(dr("ATTACHMENT"), glbAttachPATH))
                        .SetValue(i, 19, DECODE_Str(dr("ATTACHMENT_HQS"), 0).Replace(",", "") <> "")
                        ' HQS attachments are measured in the HQS subfolder of the attachment
                        ' path.
                        .SetValue(i, 20, getAttachKB(dr("ATTACHMENT_HQS"), glbAttachPATH & "\HQS"))
                        .SetValue(i, WH_C_ID, CLng(dr("REPORT_ID")))
                        .SetValue(i, WH_C_TYPE, strType)
                    Next
                End If
                .Columns(WH_C_ID).Visible = False
                .Columns(WH_C_TYPE).Visible = False
            End With
            .ResumeLayout()
        End With

        With frmMain.sprWH.Sheets(0)
            ' The status bar shows "1 / n" for n rows, or "0 / 0" when the list is empty.
            frmMain.stsDBSIZE.Text = IIf(.RowCount = 0, "0 / 0", "1 / " & .RowCount.ToString)
            If .RowCount > 0 Then
                ' A saved row that is now out of range falls back to 0. For example, row 10 with
                ' only 4 rows selects row 0.
                If glbCurrRow < 0 OrElse glbCurrRow >= .RowCount Then glbCurrRow = 0
                .ActiveRowIndex = glbCurrRow
                .AddSelection(glbCurrRow, 0, 1, 1)
            End If
        End With

        Call subDispose(dt)
        Call subDispose(cmd)
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>Approve (ship modes) / confirm (HQS) mode of the work history.</summary>
    Public Sub setApproveConfirmModeWH(ByVal p_On As Boolean)
        ' p_On True shows the bulk approve tools and disables filter, sort, print, preview, menu
        ' and delete. False reverses this.
        With frmMain
            .btnQuit_WH.Visible = p_On
            .btnApproveAll_WH.Visible = p_On
            .lblApprovedBy_WH.Visible = p_On
            ' Confirm-2-all appears only in HQS mode when OPTION_FLAG17 is "1".
            .btnConfirm2All_WH.Visible = p_On AndAlso glbAppInfo.SYSMODE = 1 AndAlso getOptionValue("OPTION_FLAG17") = "1"
            ' The Approve button is the same role test as in setWHtab, shown only while the mode
            ' is off.
            .btnApprove_WH.Visible = (Not p_On) AndAlso (glbAppInfo.AUTHOR = 2 OrElse glbAppInfo.AUTHOR = 3)
            .btnFilter_WH.Enabled = Not p_On
            .btnSort_WH.Enabled = Not p_On
            .btnPrint_WH.Enabled = Not p_On
            .btnPreview_WH.Enabled = Not p_On
            .btnMenu_WH.Enabled = Not p_On
            .btnDelete_WH.Enabled = Not p_On
            ' Entering the mode sets glbBrinkMode to 3. Timer1 is started with a count of 20 only
            ' if it is not already running, so re-entering does not reset the count. Leaving the
            ' mode does not stop the timer here.
            If p_On Then
                glbBrinkMode = 3
                If Not .Timer1.Enabled Then
                    glbTimerCnt = 20
                    .Timer1.Enabled = True
                End If
            End If
        End With
    End Sub

    ''' <summary>Runs one UPDATE of M_REPORT flag/user columns for one report.</summary>
    Private Sub updateReportFlag(ByVal p_cmd As Object, ByVal p_FlagCol As String, ByVal p_UserCol As String, ByVal p_Flag As Boolean, ByVal p_ReportID As Long)
        ' Column names are joined into the SQL text, while all values are passed as parameters.
        Dim strSQL As String = "UPDATE M_REPORT SET " & p_FlagCol & "=" & sqlParamName("FLAG") & ", " & p_UserCol & "=" & sqlParamName("USR") & " "
        strSQL &= "WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " AND REPORT_ID=" & sqlParamName("REPORT_ID") & ";"
        ' Parameters are cleared before and after the update so a reused command carries none from
        ' a previous call.
        p_cmd.Parameters.Clear()
        Call setCommandObj(p_cmd, Nothing, strSQL)
        addSqlParam(p_cmd, "FLAG", p_Flag)
        ' Setting a flag records the current user. Clearing it stores an empty user.
        addSqlParam(p_cmd, "USR", IIf(p_Flag, glbAppInfo.USER, ""))
        addSqlParam(p_cmd, "COMPANY_ID", glbCompanyID)
        addSqlParam(p_cmd, "SHIP_ID", glbAppInfo.SHIP_ID)

        addSqlParam(p_cmd, "REPORT_ID", p_ReportID)
        log.InfoFormat("[DB] {0} ({1},{2})", strSQL, p_Flag, p_ReportID)
        p_cmd.ExecuteNonQuery()
        p_cmd.Parameters.Clear()
    End Sub

    ''' <summary>Reads the approve/confirm flags of one report: 0 APPROVE, 1 CONFIRM, 2 CONFIRM2.</summary>
    Private Function getReportFlags(ByVal p_ReportID As Long) As Boolean()
        ' ret has three elements (0 to 2). All three stay False when no report matches.
        Dim ret(2) As Boolean
        Dim cn As Object = openDatabase(glbCNN_SHPDB)
        Dim cmd As Object = Nothing
        ' The lookup is by REPORT_ID alone, with no company or ship condition.
        Call setCommandObj(cmd, cn, "SELECT APPROVE_FLAG, CONFIRM_FLAG, CONFIRM_FLAG2 FROM M_REPORT WHERE REPORT_ID=" & sqlParamName("REPORT_ID") & ";")
        addSqlParam(cmd, "REPORT_ID", p_ReportID)
        Dim rd As Object = setDataReader(cmd)
        If rd.Read Then
            ret(0) = CBool(NULLToZERO(rd("APPROVE_FLAG")))
            ret(1) = CBool(NULLToZERO(rd("CONFIRM_FLAG")))
            ret(2) = CBool(NULLToZERO(rd("CONFIRM_FLAG2")))
        End If
        Call closeDataReader(rd)
        Call closeDatabase(cn)
        Call subDispose(cmd)
        Return ret
    End Function

    ''' <summary>Toggles the approval (ship modes) or confirmation (HQS) of the report in p_Row and
    ''' shows it in column 0. Returns False so the grid does not toggle the cell a second time.</summary>
    Public Function setApproveConfirm(ByVal p_Row As Long) As Boolean
        Dim sv As SheetView = frmMain.sprWH.Sheets(0)
        ' A row outside the grid changes nothing.
        If p_Row < 0 OrElse p_Row >= sv.RowCount Then Return False
        Dim lngID As Long = CLng(sv.GetValue(p_Row, WH_C_ID))
        Dim flags() As Boolean = getReportFlags(lngID)
        Dim cn As Object = Nothing
        Dim cmd As Object = Nothing

        ' HQS may not toggle once the 2nd confirmation is set. Ship modes may not toggle once HQS
        ' has confirmed.
        If glbAppInfo.SYSMODE = 1 Then
            If flags(2) Then
                glbMSG = setIfLangText("This report has already been confirmed (2nd).", "この作業報告は確認(2nd)済みです。")
                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
        Else
            If flags(1) Then
                glbMSG = setIfLangText("This report has already been confirmed.", "この作業報告は確認済みです。")
                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
        End If

        cn = openDatabase(glbCNN_SHPDB)
        Call setCommandObj(cmd, cn, "")
        If glbAppInfo.SYSMODE = 1 Then
            ' The stored flag is inverted: False becomes True with the user name, and True becomes
            ' False with an empty user. The grid cell is set to match.
            Call updateReportFlag(cmd, "CONFIRM_FLAG", "CONFIRM_USER", Not flags(1), lngID)
            sv.SetValue(p_Row, 0, Not flags(1))
        Else
            Call updateReportFlag(cmd, "APPROVE_FLAG", "APPROVE_USER", Not flags(0), lngID)
            sv.SetValue(p_Row, 0, Not flags(0))
        End If
        Call closeDatabase(cn)
        Call subDispose(cmd)
        ' This always returns False, including after a successful toggle.
        Return False
    End Function

    ''' <summary>Toggles the 2nd confirmation (HQS) of the report in p_Row (column 1); needs the 1st.</summary>
    Public Function setConfirm2(ByVal p_Row As Long) As Boolean
        Dim sv As SheetView = frmMain.sprWH.Sheets(0)
        If p_Row < 0 OrElse p_Row >= sv.RowCount Then Return False
        ' Outside HQS mode, or with OPTION_FLAG17 not "1", this does nothing.
        If glbAppInfo.SYSMODE <> 1 OrElse getOptionValue("OPTION_FLAG17") <> "1" Then Return False
        Dim lngID As Long = CLng(sv.GetValue(p_Row, WH_C_ID))
        Dim flags() As Boolean = getReportFlags(lngID)
        ' The 1st confirmation must be stored before the 2nd can be set or cleared.
        If Not flags(1) Then
            glbMSG = setIfLangText("Please confirm (1st) this report first.", "先に確認(1st)を行ってください。")
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        Dim cn As Object = openDatabase(glbCNN_SHPDB)
        Dim cmd As Object = Nothing
        Call setCommandObj(cmd, cn, "")
        Call updateReportFlag(cmd, "CONFIRM_FLAG2", "CONFIRM_USER2", Not flags(2), lngID)
        sv.SetValue(p_Row, 1, Not flags(2))
        Call closeDatabase(cn)
        Call subDispose(cmd)
        Return False
    End Function

    ''' <summary>Sets one flag on every listed report that lacks it (and has p_NeedCol set, if given).</summary>
    Private Sub setFlagAll(ByVal p_Col As Integer, ByVal p_FlagCol As String, ByVal p_UserCol As String, ByVal p_NeedFlag As Integer)
        ' Flags are only ever set to True, never cleared. Rows already showing True in grid column
        ' p_Col are skipped, based on the grid value.
        Dim sv As SheetView = frmMain.sprWH.Sheets(0)
        If sv.RowCount = 0 Then Exit Sub
        glbMSG = setIfLangText("Are you sure to set all listed reports?", "表示中の全作業報告を一括処理しますか？")
        ' Any answer other than Yes cancels with no change.
        If gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub

        Dim cn As Object = openDatabase(glbCNN_SHPDB)
        Dim cmd As Object = Nothing
        Call setCommandObj(cmd, cn, "")
        For r As Integer = 0 To sv.RowCount - 1
            If Not CBool(NULLToZERO(sv.GetValue(r, p_Col))) Then
                Dim lngID As Long = CLng(sv.GetValue(r, WH_C_ID))
                ' p_NeedFlag -1 means there is no prerequisite. Otherwise it indexes
                ' getReportFlags, so 1 requires CONFIRM_FLAG. Each checked row opens its own
                ' connection through getReportFlags.
                If p_NeedFlag < 0 OrElse getReportFlags(lngID)(p_NeedFlag) Then
                    Call updateReportFlag(cmd, p_FlagCol, p_UserCol, True, lngID)
                    sv.SetValue(r, p_Col, True)
                End If
            End If
        Next
        Call closeDatabase(cn)
        Call subDispose(cmd)
    End Sub

    Public Sub reportApproveAll2()
        ' Both this and reportConfirmAll2 write grid column 0, matching the column 0 pairing used
        ' in setWorkHistory.
        Call setFlagAll(0, "APPROVE_FLAG", "APPROVE_USER", -1)
    End Sub

    Public Sub reportConfirmAll2()
        Call setFlagAll(0, "CONFIRM_FLAG", "CONFIRM_USER", -1)
    End Sub

    Public Sub reportConfirmAll2_2()
        ' The 2nd confirmation is set only on reports whose 1st confirmation (index 1) is already
        ' stored.
        Call setFlagAll(1, "CONFIRM_FLAG2", "CONFIRM_USER2", 1)
    End Sub

    ''' <summary>True when the report of p_Row may still be edited by the ship (not approved).</summary>
    Public Function checkApprovedWR(ByVal p_Row As Long) As Boolean
        Dim sv As SheetView = frmMain.sprWH.Sheets(0)
        If p_Row < 0 OrElse p_Row >= sv.RowCount Then Return False
        Dim flags() As Boolean = getReportFlags(CLng(sv.GetValue(p_Row, WH_C_ID)))
        ' The ship may edit only while the report is neither approved nor confirmed.
        If flags(0) OrElse flags(1) Then
            glbMSG = setIfLangText("The approved report cannot be modified.", "承認済みの作業報告は編集できません。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        Return True
    End Function

    ''' <summary>True when the report of p_Row may still be edited by HQS (not confirmed).</summary>
    Public Function checkConfirmedWR(ByVal p_Row As Long) As Boolean
        Dim sv As SheetView = frmMain.sprWH.Sheets(0)
        If p_Row < 0 OrElse p_Row >= sv.RowCount Then Return False
        Dim flags() As Boolean = getReportFlags(CLng(sv.GetValue(p_Row, WH_C_ID)))
        ' HQS editing is blocked only by CONFIRM_FLAG. Approval alone does not block it.
        If flags(1) Then
            glbMSG = setIfLangText("The confirmed report cannot be modified.", "確認済みの作業報告は編集できません。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        Return True
    End Function

End Module
