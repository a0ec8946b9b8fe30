Option Strict Off
Option Explicit On

Imports System.Reflection
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

''' <summary>
''' Builds and refreshes the short-term plan grid (sprSTP) on frmMain. setShortTermPlan reads the
''' period, the plans, the postpone reports and the monthly totals over one connection, and
''' fillSTPRow writes each plan row. setShortTermReport then puts the report marks into the day
''' columns. The period fields are set only by getSTPPeriod, so setShortTermPlan must run before
''' setShortTermReport, setDayMark or the CSV export can place days correctly.
''' </summary>
Module mdlSTPTab
    ''' <summary>
    ''' Logger for the TRACE begin/end lines and the CSV completion message.
    ''' </summary>
    Private ReadOnly log As log4net.ILog = log4net.LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

    ' sprSTP columns (SS_STP_COL: CHK = REP_ICON = 0, ROW_TYPE = REP_TYPE = 1, PLAN_ID = 2, PIC = 5, REP_CAT = 7):
    '  0 report entered on the work date (report input mode only; the click target)  1 EQUIP_CODE  2 ITEM_CODE
    '  3 ITEM_NAME  4 WP  5 DEPT  6 PIC  7 SMS  8-10 WORKER_D/S/L  11 INTERV  12 UNIT  13 LAST_DATE_S
    '  14 DUE_DATE_S  15 outstanding of the month "out/planned" (pln_00, cnt_00)  16 overdue mark (red), or the
    '  postpone mark (blue)  17-61 days 1-45 of the M_PERIOD period (header row 0 month, row 1 day when 2 rows)
    Private Const STP_C_CHK As Integer = SS_STP_COL.CHK
    ''' <summary>
    ''' Column that holds the "out/planned" text built from PLN_00 and CNT_00.
    ''' </summary>
    Private Const STP_C_OS As Integer = 15
    ''' <summary>
    ''' Column that holds either the overdue mark (red) or the postpone mark (blue); the CSV export
    ''' tells the two apart by this cell's fore color.
    ''' </summary>
    Private Const STP_C_OD As Integer = 16
    ''' <summary>
    ''' First day column: day i of the period (0-based) is column 17 + i, so the last possible day
    ''' column is 61.
    ''' </summary>
    Private Const STP_C_DAY1 As Integer = 17
    ''' <summary>
    ''' Maximum number of period days the grid can show; a longer period is cut to its first 45 days
    ''' in the headers, the marks and the CSV.
    ''' </summary>
    Private Const STP_DAYS As Integer = 45

    ''' <summary>
    ''' Shared by the header loop, setShortTermReport, setDayMark and the CSV export; only
    ''' getSTPPeriod assigns these two fields.
    ''' </summary>
    Private m_PeriodFrom As Date
    Private m_PeriodTo As Date

    ''' <summary>
    ''' Sets up the tab when it is shown, then loads the grid and leaves report input mode off.
    ''' </summary>
    Public Sub setSTPTab()
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        ' glbSkipEvnt is forced True for the whole setup and then restored to its earlier value,
        ' not to False, so a caller that had already set it keeps its setting.
        Dim bolSkip As Boolean = glbSkipEvnt
        glbSkipEvnt = True
        With frmMain
            .lblSHIP_STP.Text = makeShipTitle(1)
            .btnReportInput_STP.Visible = (glbAppInfo.AUTHOR <> 5)
            .btnFreeReport_STP.Visible = (glbAppInfo.AUTHOR <> 5)
            If glbAppInfo.AUTHOR = 5 Then .btnReportRegist_STP.Visible = False
            ' Today is assigned only when it is not earlier than MinDate, because a DateTimePicker
            ' throws when given a value below its MinDate.
            .dtpWorkDate_STP.MinDate = GetMinDate()
            If Today >= .dtpWorkDate_STP.MinDate Then .dtpWorkDate_STP.Value = Today

            ' glbIndicateClick is a one-shot request: it is cleared here, so only the next opening
            ' of the tab starts on the indicated filter.
            If glbIndicateClick Then
                glbIndicateClick = False
                .optIndicated_STP.Checked = True
            Else
                ' The INI value maps "2", "3" and "4" to overdue, monthly and outstanding; a
                ' missing or unknown value falls back to all items. The postpone option is never
                ' preselected here.
                Select Case GetINIValue("CONTROL", "ShortTermInitial", "")
                    Case "2" : .OptOverDue_STP.Checked = True
                    Case "3" : .optManthlyPlan_STP.Checked = True
                    Case "4" : .optOutStanding_STP.Checked = True
                    Case Else : .optAllItem_STP.Checked = True
                End Select
            End If

            ' The header text of column 7 is replaced only when that header cell is a button cell;
            ' any other cell type is left unchanged.
            Dim btnCell As ButtonCellType = TryCast(.sprSTP.Sheets(0).ColumnHeader.Cells(0, 7).CellType, ButtonCellType)
            If btnCell IsNot Nothing Then btnCell.Text = glbAppOpt.strCatTitle
        End With

        ' The plan is loaded first, so the period fields are set before input mode is turned off
        ' and the check column is hidden.
        setShortTermPlan()
        setWorkReportInputModeSTP(False)
        glbSkipEvnt = bolSkip
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>Reads the M_PERIOD period of the ship/department (default: this month) and shows it.</summary>
    Private Sub getSTPPeriod(ByVal p_cmd As Object)
        ' With no M_PERIOD row, or with NULL columns, the current calendar month is used. Only the
        ' first row returned is read.
        Dim rd As Object
        Dim strSQL As String = "SELECT PERIOD_FROM, PERIOD_TO FROM M_PERIOD "
        strSQL &= "WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " AND DEPT_CODE='E';"
        ' INIT_DEPT 0 flips the department test from ='E' to <>'E'; the same replacement is made
        ' in every plan query in this module.
        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")
        Call setCommandObj(p_cmd, Nothing, strSQL)
        p_cmd.Parameters.Clear()
        addSqlParam(p_cmd, "COMPANY_ID", glbCompanyID)
        addSqlParam(p_cmd, "SHIP_ID", glbAppInfo.SHIP_ID)
        m_PeriodFrom = DateSerial(Year(Today), Month(Today), 1)
        ' Last day of the month: move one month past the 1st and step back one day. For a 30-day
        ' month this gives the 1st to the 30th.
        m_PeriodTo = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, m_PeriodFrom))
        rd = setDataReader(p_cmd)
        If rd.Read Then
            If Not IsDBNull(rd("PERIOD_FROM")) Then m_PeriodFrom = convDate(rd("PERIOD_FROM"), 1)
            If Not IsDBNull(rd("PERIOD_TO")) Then m_PeriodTo = convDate(rd("PERIOD_TO"), 1)
        End If
        Call closeDataReader(rd)
        ' An end before the start is clamped to the start, so the period is at least one day and
        ' the header loop shows at least column 17.
        If m_PeriodTo < m_PeriodFrom Then m_PeriodTo = m_PeriodFrom
        frmMain.lblPeriodFrom_STP.Text = convDateStr(m_PeriodFrom)
        frmMain.lblPeriodTo_STP.Text = convDateStr(m_PeriodTo)
    End Sub

    ''' <summary>
    ''' Rebuilds the whole grid for the selected filter option, the global filters and the current
    ''' period, then restores the saved row and scroll position.
    ''' </summary>
    Public Sub setShortTermPlan()
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        Dim cn As Object = Nothing
        Dim cmd As Object = Nothing
        Dim da As Object = Nothing
        Dim dt As DataTable = Nothing
        Dim daP As Object = Nothing
        Dim dtPost As DataTable = Nothing
        Dim strSQL As String
        Dim i As Integer

        ' One connection serves the period read, the plan query, the postpone reports and the
        ' monthly totals. It is closed before the grid is filled, which happens only from the
        ' DataTables.
        cn = openDatabase(glbCNN_SHPDB)
        Call setCommandObj(cmd, cn, "")
        Call getSTPPeriod(cmd)

        strSQL = "SELECT M_PLAN.* FROM M_PLAN "
        strSQL &= "LEFT JOIN M_CODE_CONV ON (M_PLAN.COMPANY_ID = M_CODE_CONV.COMPANY_ID) AND (M_PLAN.SHIP_ID = M_CODE_CONV.SHIP_ID) AND (M_PLAN.DEPT_CODE = M_CODE_CONV.DEPT_CODE) AND (M_PLAN.EQUIP_CODE = M_CODE_CONV.EQUIP_CODE) AND (M_PLAN.ITEM_CODE = M_CODE_CONV.ITEM_CODE) "
        strSQL &= "WHERE M_PLAN.COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND M_PLAN.SHIP_ID=" & sqlParamName("SHIP_ID") & " AND M_PLAN.DEPT_CODE='E' "
        ' Item code F00 and rows flagged D in APPLICATION_FLAG are always excluded. A NULL flag
        ' must be tested separately, because NULL<>'D' is not true in SQL.
        strSQL &= "AND M_PLAN.ITEM_CODE<>'F00' AND (M_PLAN.APPLICATION_FLAG<>'D' OR M_PLAN.APPLICATION_FLAG IS NULL) "
        cmd.Parameters.Clear()
        addSqlParam(cmd, "COMPANY_ID", glbCompanyID)
        addSqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID)
        With frmMain
            ' Overdue keeps plans with a due date after the no-date value and before today.
            ' Outstanding keeps every real due date up to the period end, so past overdue plans
            ' are included. Monthly keeps only due dates inside the period.
            If .OptOverDue_STP.Checked Then
                strSQL &= "AND M_PLAN.DUE_DATE_S>" & sqlParamName("NODATE") & " AND M_PLAN.DUE_DATE_S<" & sqlParamName("TODAY") & " "
                ' Due dates at or before this value count as empty, as validDate also treats them,
                ' so plans without a due date never show as overdue or outstanding.
                addSqlParam(cmd, "NODATE", #1/1/1900 11:59:59 PM#)
                addSqlParam(cmd, "TODAY", Today)
            ElseIf .optManthlyPlan_STP.Checked Then
                strSQL &= "AND M_PLAN.DUE_DATE_S BETWEEN " & sqlParamName("PFROM") & " AND " & sqlParamName("PTO") & " "
                addSqlParam(cmd, "PFROM", m_PeriodFrom)
                addSqlParam(cmd, "PTO", convDate(m_PeriodTo, 3))
            ElseIf .optOutStanding_STP.Checked Then
                strSQL &= "AND M_PLAN.DUE_DATE_S>" & sqlParamName("NODATE") & " AND M_PLAN.DUE_DATE_S<=" & sqlParamName("PTO") & " "
                addSqlParam(cmd, "NODATE", #1/1/1900 11:59:59 PM#)
                addSqlParam(cmd, "PTO", convDate(m_PeriodTo, 3))
            ElseIf .optPostpone_STP.Checked Then
                ' A plan counts as postponed when an undeleted type P report exists for the same
                ' ship, equipment and item whose DUE_DATE equals the plan's current DUE_DATE_S.
                strSQL &= "AND EXISTS (SELECT R.REPORT_ID FROM M_REPORT AS R WHERE R.COMPANY_ID=M_PLAN.COMPANY_ID AND R.SHIP_ID=M_PLAN.SHIP_ID "
                strSQL &= "AND R.EQUIP_CODE=M_PLAN.EQUIP_CODE AND R.ITEM_CODE=M_PLAN.ITEM_CODE AND R.REPORT_TYPE='P' "
                strSQL &= "AND (R.APPLICATION_FLAG<>'D' OR R.APPLICATION_FLAG IS NULL) AND R.DUE_DATE=M_PLAN.DUE_DATE_S) "
            ElseIf .optIndicated_STP.Checked Then
                strSQL &= "AND M_PLAN.POINTED_INSPECTOR=TRUE "
            End If
        End With
        ' The global and PIC filters add their own WHERE text after the option filter; with no
        ' option matched (all items) only they narrow the list.
        If glbFilter.Enable = True Then strSQL &= "AND " & glbFilter.StrWhere & " "
        If glbPICFilter.Enable = True Then strSQL &= "AND " & glbPICFilter.StrWhere & " "
        strSQL &= "ORDER BY M_PLAN.EQUIP_CODE, M_PLAN.ITEM_CODE;"
        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")
        Call setCommandObj(cmd, Nothing, strSQL)
        da = setDataAdapter(cmd, dt)
        ' Empty codes load every postpone report of the ship, and fillSTPRow matches them row by
        ' row.
        dtPost = getPostponeTable(cmd, "", "")
        Call setOutstandingSTP(cmd)
        Call closeDatabase(cn)

        With frmMain.sprSTP
            .SuspendLayout()
            With .Sheets(0)
                ' The sheet is widened to at least 62 columns (17 fixed plus 45 days) and is never
                ' narrowed.
                If .ColumnCount < STP_C_DAY1 + STP_DAYS Then .ColumnCount = STP_C_DAY1 + STP_DAYS
                ' Setting RowCount to 0 first clears the cells of an earlier load before the new
                ' row count is applied.
                .RowCount = 0
                If dt IsNot Nothing Then
                    .RowCount = dt.Rows.Count
                    For i = 0 To dt.Rows.Count - 1
                        Call fillSTPRow(frmMain.sprSTP.Sheets(0), i, dt.Rows(i), dtPost)
                    Next
                End If
                ' Day headers of the period; days past the end of the period are hidden.
                Dim dteDay As Date
                ' Example: a period that starts on the 25th of a 30-day month gives a month name
                ' above the first column, the next month's name above the column for day 1, and
                ' hides every column past the period end.
                For i = 0 To STP_DAYS - 1
                    dteDay = DateAdd(DateInterval.Day, i, m_PeriodFrom)
                    .Columns(STP_C_DAY1 + i).Visible = (dteDay <= m_PeriodTo)
                    Dim strMonth As String = IIf(i = 0 OrElse dteDay.Day = 1, setIfLangMonthName(dteDay.Month), "")
                    ' With a two-row header, the month and the day go in separate rows; otherwise
                    ' they share one cell with a line break.
                    If .ColumnHeader.RowCount > 1 Then
                        .ColumnHeader.Cells(0, STP_C_DAY1 + i).Text = strMonth
                        .ColumnHeader.Cells(1, STP_C_DAY1 + i).Text = dteDay.Day.ToString
                    Else
                        .ColumnHeader.Cells(0, STP_C_DAY1 + i).Text = strMonth & vbNewLine & dteDay.Day.ToString
                    End If
                Next
                For i = STP_C_DAY1 + STP_DAYS To .ColumnCount - 1
                    .Columns(i).Visible = False
                Next
                ' The check column follows the quit button, which setWorkReportInputModeSTP shows
                ' only in report input mode.
                .Columns(STP_C_CHK).Visible = frmMain.btnQuit_STP.Visible
                .Columns(1).AllowAutoSort = True
                .Columns(2).AllowAutoSort = True
            End With
            .ResumeLayout()
        End With

        ' fillSTPRow leaves the day columns blank, so the report and due-date marks for all rows
        ' are added here. Sorting by columns 1 and 2 comes afterwards, and the marks move with
        ' their rows.
        Call setShortTermReport(-1)
        Call SortRows(1, 2, frmMain.sprSTP.Sheets(0))

        With frmMain.sprSTP.Sheets(0)
            ' The status text shows "1 / N" for N rows, or "0 / 0" when the list is empty.
            frmMain.stsDBSIZE.Text = IIf(.RowCount = 0, "0 / 0", "1 / " & .RowCount.ToString)
            If .RowCount > 0 Then
                ' A saved row past the new row count, for example after a stricter filter, falls
                ' back to the first row.
                If glbCurrRow < 0 OrElse glbCurrRow >= .RowCount Then glbCurrRow = 0
                .ActiveRowIndex = glbCurrRow
                .AddSelection(glbCurrRow, 0, 1, 1)
                frmMain.sprSTP.SetViewportTopRow(0, glbCurrTopRow)
            End If
        End With

        Call subDispose(dt)
        Call subDispose(dtPost)
        Call subDispose(da)
        Call subDispose(cmd)
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>Postpone reports (REPORT_TYPE 'P', not deleted), optionally of one item.</summary>
    Private Function getPostponeTable(ByVal p_cmd As Object, ByVal p_ECode As String, ByVal p_ICode As String) As DataTable
        ' Empty p_ECode returns every postpone report of the ship; p_ICode is used only when
        ' p_ECode is given. The parameters are cleared afterwards, so the next query on the shared
        ' command starts clean.
        Dim dtP As DataTable = Nothing
        Dim strSQL As String = "SELECT EQUIP_CODE, ITEM_CODE, DUE_DATE FROM M_REPORT "
        strSQL &= "WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " AND REPORT_TYPE='P' "
        strSQL &= "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
        p_cmd.Parameters.Clear()
        addSqlParam(p_cmd, "COMPANY_ID", glbCompanyID)
        addSqlParam(p_cmd, "SHIP_ID", glbAppInfo.SHIP_ID)
        If p_ECode <> "" Then
            strSQL &= "AND EQUIP_CODE=" & sqlParamName("EQUIP_CODE") & " AND ITEM_CODE=" & sqlParamName("ITEM_CODE") & " "
            addSqlParam(p_cmd, "EQUIP_CODE", p_ECode)
            addSqlParam(p_cmd, "ITEM_CODE", p_ICode)
        End If
        Call setCommandObj(p_cmd, Nothing, strSQL)
        Call subDispose(setDataAdapter(p_cmd, dtP))
        p_cmd.Parameters.Clear()
        Return dtP
    End Function

    Private Function validDate(ByVal p_Value As Object) As Object
        ' Returns Nothing for DBNull, Nothing, non-date values and dates at or before the no-date
        ' value; any other value goes through convDate mode 1. Callers then test only for Nothing.
        If IsDBNull(p_Value) OrElse p_Value Is Nothing OrElse Not IsDate(p_Value) Then Return Nothing
        If CDate(p_Value) <= #1/1/1900 11:59:59 PM# Then Return Nothing
        Return convDate(p_Value, 1)
    End Function

    ''' <summary>Writes one plan (M_PLAN row) into grid row p_Row, with its due/overdue/postpone marks.</summary>
    Private Sub fillSTPRow(ByVal sv As SheetView, ByVal p_Row As Integer, ByVal dr As DataRow, ByVal dtPost As DataTable)
        ' The grid shows the custom codes from GetCustomCode, while the postpone match below
        ' compares the raw M_PLAN codes. Other methods convert grid codes back with GetOrgCode
        ' before they query.
        Dim strE As String = "", strI As String = ""
        Dim objDue As Object = validDate(dr("DUE_DATE_S"))
        Dim bolPost As Boolean = False
        Dim i As Integer

        Call GetCustomCode(dr("EQUIP_CODE"), dr("ITEM_CODE"), strE, strI)
        sv.SetValue(p_Row, 1, strE)
        sv.SetValue(p_Row, 2, strI)
        sv.SetValue(p_Row, 3, DECODE_Str(dr("ITEM_NAME"), 0))
        ' Column 4 is checked when either the work procedure or the attachment is non-empty.
        sv.SetValue(p_Row, 4, Not (DECODE_Str(dr("WORK_PROCEDURE"), 0) = "" And DECODE_Str(dr("ATTACHMENT"), 0) = ""))
        sv.SetValue(p_Row, 5, DECODE_Str(dr("DEPT_CODE"), 0))
        sv.SetValue(p_Row, 6, DECODE_Str(dr("PIC_CODE"), 0))
        ' The three SMS codes are joined with no separator into one cell.
        sv.SetValue(p_Row, 7, DECODE_Str(dr("SMS_CODE"), 0) & DECODE_Str(dr("SMS_CODE2"), 0) & DECODE_Str(dr("SMS_CODE3"), 0))
        sv.SetValue(p_Row, 8, CBool(NULLToZERO(dr("WORKER_D"))))
        sv.SetValue(p_Row, 9, CBool(NULLToZERO(dr("WORKER_S"))))
        sv.SetValue(p_Row, 10, CBool(NULLToZERO(dr("WORKER_L"))))
        sv.SetValue(p_Row, 11, NULLToZERO(dr("INTERV")))
        sv.SetValue(p_Row, 12, DECODE_Str(dr("UNIT"), 0))
        sv.SetValue(p_Row, 13, validDate(dr("LAST_DATE_S")))
        sv.SetValue(p_Row, 14, objDue)

        ' A row is postponed when any postpone report has the same raw equipment and item codes
        ' and the same due date as this plan. A plan with no due date can never be postponed.
        If objDue IsNot Nothing AndAlso dtPost IsNot Nothing Then
            For Each rp As DataRow In dtPost.Rows
                If CStr(rp("EQUIP_CODE")) = CStr(dr("EQUIP_CODE")) AndAlso CStr(rp("ITEM_CODE")) = CStr(dr("ITEM_CODE")) _
                   AndAlso Not IsDBNull(rp("DUE_DATE")) AndAlso convDate(rp("DUE_DATE"), 1) = objDue Then
                    bolPost = True
                End If
            Next
        End If
        Dim lngPln As Long = NULLToZERO(dr("PLN_00"))
        Dim lngOut As Long = NULLToZERO(dr("CNT_00"))
        ' With COUNT_METHOD 1 the first number is plan minus count. For example, PLN_00 10 and
        ' CNT_00 4 show "6/10"; with any other method they show "4/10".
        If glbAppOpt.valCOUNT_METHOD = 1 Then lngOut = lngPln - lngOut
        ' The cell stays empty when the month's plan count is zero or negative.
        sv.SetValue(p_Row, STP_C_OS, IIf(lngPln > 0, lngOut & "/" & lngPln, ""))
        If bolPost Then
            sv.SetValue(p_Row, STP_C_OD, frmMain.lblMarkPOST_STP.Text)
            sv.Cells(p_Row, STP_C_OD).ForeColor = Color.Blue
        Else
            ' Postponed rows get only the blue mark, never the overdue mark. Otherwise the mark
            ' appears when the due date is before today, and the red color is set even when the
            ' cell is left empty.
            sv.SetValue(p_Row, STP_C_OD, IIf(objDue IsNot Nothing AndAlso objDue < Today, frmMain.lblMarkOD_STP.Text, ""))
            sv.Cells(p_Row, STP_C_OD).ForeColor = Color.Red
        End If
        ' The check and day cells are reset here because RedispTargetSTP refills existing rows;
        ' setShortTermReport fills them again afterwards.
        sv.SetValue(p_Row, STP_C_CHK, False)
        For i = 0 To STP_DAYS - 1
            sv.SetValue(p_Row, STP_C_DAY1 + i, "")
        Next
    End Sub

    ''' <summary>Plan/outstanding counts of the month (M_PLAN pln_00/cnt_00) into sprOuts_STP.</summary>
    Private Sub setOutstandingSTP(ByVal p_cmd As Object)
        ' Totals are summed over all undeleted plans of the department for this ship, regardless
        ' of the filter options and global filters used for the grid.
        Dim strSQL As String
        Dim strCrit As String = getCriticalCode()
        Dim lngPln(1) As Long, lngOut(1) As Long
        Dim k As Integer
        ' Pass 0 sums the plans whose SMS_CODE differs from getCriticalCode() or is NULL; pass 1
        ' sums the plans equal to it. The two passes together cover every plan.
        For k = 0 To 1
            strSQL = "SELECT SUM(pln_00), SUM(cnt_00) FROM M_PLAN "
            strSQL &= "WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " AND DEPT_CODE='E' "
            strSQL &= "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
            If k = 0 Then
                strSQL &= "AND (SMS_CODE<>" & sqlParamName("SMS") & " OR SMS_CODE IS NULL);"
            Else
                strSQL &= "AND SMS_CODE=" & sqlParamName("SMS") & ";"
            End If
            If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")
            p_cmd.Parameters.Clear()
            Call setCommandObj(p_cmd, Nothing, strSQL)
            addSqlParam(p_cmd, "COMPANY_ID", glbCompanyID)
            addSqlParam(p_cmd, "SHIP_ID", glbAppInfo.SHIP_ID)
            addSqlParam(p_cmd, "SMS", strCrit)
            Dim rd As Object = setDataReader(p_cmd)
            If rd.Read Then
                lngPln(k) = NULLToZERO(rd(0))
                lngOut(k) = NULLToZERO(rd(1))
            End If
            Call closeDataReader(rd)
            ' The same COUNT_METHOD rule as in fillSTPRow, applied to the sums.
            If glbAppOpt.valCOUNT_METHOD = 1 Then lngOut(k) = lngPln(k) - lngOut(k)
        Next
        p_cmd.Parameters.Clear()

        frmMain.lblOutStdg_STP.Text = setIfLangText("Outstanding : " & Format(Today, "MMM yyyy"), "未実施作業 : " & Format(Today, "yyyy年MM月"))
        With frmMain.sprOuts_STP.Sheets(0)
            ' A single data row is created on first use. Pass k writes to columns k*3 to k*3+2, so
            ' columns 0-2 hold the first group and 3-5 the second.
            If .RowCount = 0 Then .RowCount = 1
            For k = 0 To 1
                .SetValue(0, k * 3, lngOut(k))
                .SetValue(0, k * 3 + 1, lngPln(k))
                ' The percentage is out divided by plan times 100 with two decimals; for example,
                ' 3 out of 12 gives "25.00". A zero plan gives "0.00" instead of dividing by zero.
                .SetValue(0, k * 3 + 2, IIf(lngPln(k) = 0, "0.00", String.Format("{0:0.00}", lngOut(k) / lngPln(k) * 100)))
            Next
        End With
    End Sub

    ''' <summary>Marks the work dates of the reports in the day columns and the report check of the
    ''' work date, for one grid row or all rows (-1).</summary>
    Public Sub setShortTermReport(ByVal pRow As Long)
        ' pRow -1 refreshes every row with one query. A row index refreshes only that row, with
        ' the query narrowed to its equipment and item. An empty grid or an index past the last
        ' row changes nothing.
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        Dim sv As SheetView = frmMain.sprSTP.Sheets(0)
        If sv.RowCount = 0 OrElse pRow >= sv.RowCount Then Exit Sub
        Dim cn As Object = Nothing
        Dim cmd As Object = Nothing
        Dim dt As DataTable = Nothing
        Dim strSQL As String
        Dim strE As String = "", strI As String = ""
        Dim dteWork As Date = convDate(frmMain.dtpWorkDate_STP.Value, 1)
        ' The report window is widened to take in the work date picker's day, so the report check
        ' still works when that day lies outside the period. Marks are still placed only inside
        ' the period by setDayMark.
        Dim dteFrom As Date = IIf(dteWork < m_PeriodFrom, dteWork, m_PeriodFrom)
        Dim dteTo As Date = IIf(dteWork > m_PeriodTo, dteWork, m_PeriodTo)
        Dim r As Integer, i As Integer, rFirst As Integer, rLast As Integer

        strSQL = "SELECT EQUIP_CODE, ITEM_CODE, WORK_DATE, REPORT_TYPE FROM M_REPORT "
        strSQL &= "WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " "
        strSQL &= "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
        strSQL &= "AND WORK_DATE BETWEEN " & sqlParamName("WFROM") & " AND " & sqlParamName("WTO") & " "
        If pRow >= 0 Then
            ' The grid holds custom codes, so they are converted back to original codes before
            ' being used as query parameters and before the match below.
            Call GetOrgCode(CStr(sv.GetValue(pRow, 1)), CStr(sv.GetValue(pRow, 2)), strE, strI)
            strSQL &= "AND EQUIP_CODE=" & sqlParamName("EQUIP_CODE") & " AND ITEM_CODE=" & sqlParamName("ITEM_CODE") & " "
        End If
        strSQL &= "ORDER BY WORK_DATE;"
        cn = openDatabase(glbCNN_SHPDB)
        Call setCommandObj(cmd, cn, strSQL)
        addSqlParam(cmd, "COMPANY_ID", glbCompanyID)
        addSqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID)
        addSqlParam(cmd, "WFROM", dteFrom)
        addSqlParam(cmd, "WTO", convDate(dteTo, 3))
        If pRow >= 0 Then
            addSqlParam(cmd, "EQUIP_CODE", strE)
            addSqlParam(cmd, "ITEM_CODE", strI)
        End If
        Call subDispose(setDataAdapter(cmd, dt))
        Call closeDatabase(cn)

        ' rFirst and rLast give either a single row or the whole sheet, so one loop covers both
        ' cases.
        rFirst = IIf(pRow >= 0, pRow, 0)
        rLast = IIf(pRow >= 0, pRow, sv.RowCount - 1)
        frmMain.sprSTP.SuspendLayout()
        For r = rFirst To rLast
            Call GetOrgCode(CStr(sv.GetValue(r, 1)), CStr(sv.GetValue(r, 2)), strE, strI)
            For i = 0 To STP_DAYS - 1
                sv.SetValue(r, STP_C_DAY1 + i, "")
            Next
            ' The due-date mark is placed first. A report on the same day overwrites it, and
            ' because the reports come ordered by WORK_DATE, the last report of a day decides that
            ' day's mark.
            Call setDayMark(sv, r, sv.GetValue(r, 14), frmMain.lblMarkDD_STP.Text, Color.Black)
            sv.SetValue(r, STP_C_CHK, False)
            If dt Is Nothing Then Continue For
            For Each rr As DataRow In dt.Rows
                If CStr(rr("EQUIP_CODE")) = strE AndAlso CStr(rr("ITEM_CODE")) = strI AndAlso Not IsDBNull(rr("WORK_DATE")) Then
                    ' Postpone reports put the blue postpone mark on their work date and never set
                    ' the check. Any other report type puts the black done mark and sets the check
                    ' when its day equals the work date picker's day.
                    If DECODE_Str(rr("REPORT_TYPE"), 0) = "P" Then
                        Call setDayMark(sv, r, rr("WORK_DATE"), frmMain.lblMarkPOST_STP.Text, Color.Blue)
                    Else
                        Call setDayMark(sv, r, rr("WORK_DATE"), frmMain.lblMarkWCD_STP.Text, Color.Black)
                        If convDate(rr("WORK_DATE"), 1) = dteWork Then sv.SetValue(r, STP_C_CHK, True)
                    End If
                End If
            Next
        Next
        frmMain.sprSTP.ResumeLayout()

        Call subDispose(dt)
        Call subDispose(cmd)
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Converts a date to its day column and writes the mark. Dates that are empty, not dates, or
    ''' outside the period are ignored.
    ''' </summary>
    Private Sub setDayMark(ByVal sv As SheetView, ByVal p_Row As Integer, ByVal p_Date As Object, ByVal p_Mark As String, ByVal p_Color As Color)
        If p_Date Is Nothing OrElse IsDBNull(p_Date) OrElse Not IsDate(p_Date) Then Exit Sub
        Dim dteDay As Date = convDate(p_Date, 1)
        If dteDay < m_PeriodFrom OrElse dteDay > m_PeriodTo Then Exit Sub
        ' Example: a date three days after m_PeriodFrom gives offset 3 and column 20.
        Dim i As Long = DateDiff(DateInterval.Day, m_PeriodFrom, dteDay)
        ' Needed when the period is longer than 45 days: days after the 45th are inside the period
        ' but have no column.
        If i < 0 OrElse i >= STP_DAYS Then Exit Sub
        sv.SetValue(p_Row, STP_C_DAY1 + i, p_Mark)
        sv.Cells(p_Row, STP_C_DAY1 + i).ForeColor = p_Color
    End Sub

    ''' <summary>Report input mode: work date, report check column, quit button.</summary>
    Public Sub setWorkReportInputModeSTP(ByVal p_On As Boolean)
        ' Shows or hides the report input controls and disables printing, export, filter and menu
        ' while input is on. Leaving the mode only restores the controls and does not clear the
        ' marks.
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        With frmMain
            .btnQuit_STP.Visible = p_On
            .lblReportInput_STP.Visible = p_On
            .dtpWorkDate_STP.Visible = p_On
            .btnReportInput_STP.Visible = (Not p_On) AndAlso glbAppInfo.AUTHOR <> 5
            .btnFilter_STP.Enabled = Not p_On
            .btnPrint_STP.Enabled = Not p_On
            .btnPreview_STP.Enabled = Not p_On
            .btnPDF_STP.Enabled = Not p_On
            .btnCSV_STP.Enabled = Not p_On
            .btnMenu_STP.Enabled = Not p_On
            .sprSTP.Sheets(0).Columns(STP_C_CHK).Visible = p_On
            ' Turning the mode on refreshes all rows so the check column matches the current work
            ' date. It also sets glbBrinkMode to 2 and starts Timer1 with glbTimerCnt 20, unless
            ' the timer is already running.
            If p_On Then
                Call setShortTermReport(-1)
                glbBrinkMode = 2
                If Not .Timer1.Enabled Then
                    glbTimerCnt = 20
                    .Timer1.Enabled = True
                End If
            End If
        End With
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>Re-reads one plan item (original codes) after a report was added, changed or
    ''' deleted, and refreshes its grid row.</summary>
    Public Sub RedispTargetSTP(ByRef p_conn As Object, ByVal p_ECode As String, ByVal p_ICode As String,
                               ByVal p_FromDate As Date, ByVal p_ToDate As Date, ByVal p_RepType As String, ByVal p_Mode As String)
        ' p_ECode and p_ICode are original codes, compared with the GetOrgCode form of each grid
        ' row. Every matching row is refilled from the first M_PLAN row found. If no plan row is
        ' found, the grid is left as it is.
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        Dim sv As SheetView = frmMain.sprSTP.Sheets(0)
        Dim cn As Object = Nothing
        Dim cmd As Object = Nothing
        Dim dt As DataTable = Nothing
        Dim dtPost As DataTable = Nothing
        Dim strSQL As String
        Dim strE As String = "", strI As String = ""
        Dim r As Integer

        ' The caller's connection may still hold an open reader, so a connection of its own is used.
        cn = openDatabase(glbCNN_SHPDB)
        strSQL = "SELECT * FROM M_PLAN "
        strSQL &= "WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " AND DEPT_CODE='E' "
        strSQL &= "AND EQUIP_CODE=" & sqlParamName("EQUIP_CODE") & " AND ITEM_CODE=" & sqlParamName("ITEM_CODE") & ";"
        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")
        Call setCommandObj(cmd, cn, strSQL)
        addSqlParam(cmd, "COMPANY_ID", glbCompanyID)
        addSqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID)
        addSqlParam(cmd, "EQUIP_CODE", p_ECode)
        addSqlParam(cmd, "ITEM_CODE", p_ICode)
        Call subDispose(setDataAdapter(cmd, dt))

        ' Only the postpone reports of this one item are loaded, which is all fillSTPRow needs for
        ' these rows. The monthly totals are recomputed too, because the report may have changed
        ' CNT_00.
        dtPost = getPostponeTable(cmd, p_ECode, p_ICode)
        Call setOutstandingSTP(cmd)
        Call closeDatabase(cn)

        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            For r = 0 To sv.RowCount - 1
                Call GetOrgCode(CStr(sv.GetValue(r, 1)), CStr(sv.GetValue(r, 2)), strE, strI)
                If strE = p_ECode AndAlso strI = p_ICode Then
                    Call fillSTPRow(sv, r, dt.Rows(0), dtPost)
                    ' Refreshing one row runs its own narrowed report query and re-places the
                    ' marks that fillSTPRow has just cleared.
                    Call setShortTermReport(r)
                End If
            Next
        End If

        Call subDispose(dt)
        Call subDispose(dtPost)
        Call subDispose(cmd)
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>Writes the rows shown on the short-term plan to a CSV file (after outputCSV_PLAN_LTP).</summary>
    Public Sub outputCSV_PLAN_STP()
        ' Writes the rows in their current grid order; an empty grid exits before any dialog is
        ' shown.
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        Dim sv As SheetView = frmMain.sprSTP.Sheets(0)
        If sv.RowCount = 0 Then Exit Sub

        ' The folder comes from INI PATH/CSV, or the Documents folder if it is empty. The chosen
        ' folder is saved back, so the next export starts there.
        Dim strPath As String = GetINIValue("PATH", "CSV", "")
        If strPath = "" Then strPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Dim FileName As String = "Short_Term_Plan_(" & glbAppInfo.SHIP_CODE & "_Engine_" & Today.ToString("yyyyMMdd") & ").csv"
        ' INIT_DEPT 0 changes "Engine" to "Deck" in the file name, in the same way the queries
        ' flip the department test.
        If glbAppInfo.INIT_DEPT = 0 Then FileName = Replace(FileName, "Engine", "Deck")

        Dim oSaveFileDialog As New SaveFileDialog
        oSaveFileDialog.Filter = "CSV Files (*.csv)|*.csv"
        oSaveFileDialog.InitialDirectory = strPath
        oSaveFileDialog.AddExtension = True
        oSaveFileDialog.FileName = FileName
        If oSaveFileDialog.ShowDialog(frmMain) = DialogResult.Cancel Then Exit Sub
        strPath = System.IO.Path.GetDirectoryName(oSaveFileDialog.FileName)
        Call SetINIValue("PATH", "CSV", strPath)

        Dim strLine As String
        Dim i As Integer, r As Integer
        Dim FileNo As Integer = FreeFile()
        FileOpen(FileNo, oSaveFileDialog.FileName, OpenMode.Output)
        strLine = "EQUIP_CODE,ITEM_CODE,ITEM_NAME,WORK_PROCEDURE,DEPT_CODE,PIC_CODE,SMS_CODE,Dock,Ship,Land,INTERVAL,UNIT,LAST_DATE,DUE_DATE,outstanding,overdue,postponed"
        ' Only the days that fall inside the period get a header, matching the visible day
        ' columns. The same test in the row loop keeps each line the same width as the header.
        For i = 0 To STP_DAYS - 1
            If DateAdd(DateInterval.Day, i, m_PeriodFrom) <= m_PeriodTo Then
                strLine &= "," & DateAdd(DateInterval.Day, i, m_PeriodFrom).ToString("yyyy/MM/dd")
            End If
        Next
        PrintLine(FileNo, strLine)
        For r = 0 To sv.RowCount - 1
            strLine = DECODE_Str(sv.GetValue(r, 1), 4) & "," & DECODE_Str(sv.GetValue(r, 2), 4) & "," & DECODE_Str(sv.GetValue(r, 3), 4)
            ' Boolean columns are written as "v" when true and left empty otherwise.
            strLine &= "," & IIf(CBool(NULLToZERO(sv.GetValue(r, 4))), "v", "")
            strLine &= "," & DECODE_Str(sv.GetValue(r, 5), 4) & "," & DECODE_Str(sv.GetValue(r, 6), 4) & "," & DECODE_Str(sv.GetValue(r, 7), 4)
            For i = 8 To 10
                strLine &= "," & IIf(CBool(NULLToZERO(sv.GetValue(r, i))), "v", "")
            Next
            strLine &= "," & DECODE_Str(sv.GetValue(r, 11), 0) & "," & DECODE_Str(sv.GetValue(r, 12), 4)
            strLine &= "," & DECODE_Date(sv.GetValue(r, 13), 6) & "," & DECODE_Date(sv.GetValue(r, 14), 6)
            strLine &= "," & DECODE_Str(sv.GetValue(r, STP_C_OS), 0)
            ' The shared mark column is split into two CSV fields using the fore color set by
            ' fillSTPRow: a blue cell is postponed, any other non-empty cell is overdue.
            Dim bolPost As Boolean = (sv.Cells(r, STP_C_OD).ForeColor = Color.Blue)
            strLine &= "," & IIf(Not bolPost AndAlso DECODE_Str(sv.GetValue(r, STP_C_OD), 0) <> "", "v", "")
            strLine &= "," & IIf(bolPost AndAlso DECODE_Str(sv.GetValue(r, STP_C_OD), 0) <> "", "v", "")
            For i = 0 To STP_DAYS - 1
                If DateAdd(DateInterval.Day, i, m_PeriodFrom) <= m_PeriodTo Then
                    strLine &= "," & DECODE_Str(sv.GetValue(r, STP_C_DAY1 + i), 4)
                End If
            Next
            PrintLine(FileNo, strLine)
        Next
        FileClose(FileNo)

        glbMSG = setIfLangText("CSV Out was completed.", "CSVは正常に出力されました。")
        log.WarnFormat("[MESSAGE] {0}", glbMSG)
        gclsMessageBox.Show(glbMSG, "CSV Out", MessageBoxButtons.OK, MessageBoxIcon.Information)
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

End Module
