Option Strict Off
Option Explicit On

Imports System.Reflection
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Module mdlEquipRunHTab
    ''' <summary>
    ''' Logger named after this module's type. setERHTab, setEquipRunHour and saveEquipRunHour write
    ''' BEGIN and END trace lines through it at debug level.
    ''' </summary>
    Private ReadOnly log As log4net.ILog = log4net.LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

    ' sprERH columns:
    '  0 EQUIP_CODE (customer code)  1 EQUIP_NAME  2 ACTUAL_RUN_HOURS (monthly average, or previous month when
    '  OPTION_FLAG4 <> "0")  3 TOTAL_RUN_HOURS  4 total minus the latest work report's total  5 EXPECTED_HOURS
    '  6 next-month forecast hours (OPTION_FLAG4 = "2")  7 forecast rate %  8 stored total before this entry (hidden)
    '  9 RUN_HOURS_UPDATE (hidden)  10 latest work report total (hidden)  11 original EQUIP_CODE (hidden)
    Private Const ERH_C_BASE As Integer = 8
    Private Const ERH_C_UPD As Integer = 9
    Private Const ERH_C_REP As Integer = 10
    ''' <summary>
    ''' ERH_C_ORG is the last column, so the loader widens the sheet to ERH_C_ORG + 1 = 12 columns
    ''' and hides columns 8 to 11.
    ''' </summary>
    Private Const ERH_C_ORG As Integer = 11

    ''' <summary>Values of each row as loaded, to save only the rows that were changed.</summary>
    Private m_Loaded As New List(Of String)

    ''' <summary>
    ''' Monthly ceiling in hours: 732 when OPTION_FLAG4 is "0", otherwise 744. calcEquipRunHour
    ''' clamps column 2 to it, and setEquipRunHour divides by it for the rate in column 7. For
    ''' example, 366 expected hours with "0" give Round(366 / 732 * 100) = 50.
    ''' </summary>
    Private Function hourCap() As Double
        Return IIf(getOptionValue("OPTION_FLAG4") = "0", 732, 744)
    End Function

    ''' <summary>
    ''' Change key of a row: columns 2, 3, 5 and 6 as text joined by "|". For example, 120, 5300,
    ''' 120 and 120 give "120|5300|120|120". Derived columns 4 and 7 and the hidden columns are left
    ''' out.
    ''' </summary>
    Private Function rowKey(ByVal sv As SheetView, ByVal r As Integer) As String
        Return String.Join("|", New String() {DECODE_Str(sv.GetValue(r, 2), 0), DECODE_Str(sv.GetValue(r, 3), 0),
                                              DECODE_Str(sv.GetValue(r, 5), 0), DECODE_Str(sv.GetValue(r, 6), 0)})
    End Function

    ''' <summary>
    ''' Prepares the tab and reloads the grid in view mode, without Sea-Navi. glbSkipEvnt is raised
    ''' for the whole setup and the caller's value is restored at the end. With rbtnRunH2 checked,
    ''' only equipment with hour-based plans is listed.
    ''' </summary>
    Public Sub setERHTab()
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        Dim bolSkip As Boolean = glbSkipEvnt
        glbSkipEvnt = True
        With frmMain
            .lblSHIP_ERH.Text = makeShipTitle(1)
            .btnUpdate_ERH.Visible = (glbAppInfo.AUTHOR <> 5) AndAlso glbAppInfo.SYSMODE <> 1
            .btnSN2Link.Visible = False
            .dtpUpdateon_ERH.MinDate = GetMinDate()
            ' DateTimePicker throws when Value is set below MinDate, so today is only taken when
            ' it is not earlier. Otherwise the picker keeps its current value.
            If Today >= .dtpUpdateon_ERH.MinDate Then .dtpUpdateon_ERH.Value = Today
            .dtptUpdateon_ERH.Text = convDateStr(.dtpUpdateon_ERH.Value)
            .chkRate.Visible = (getOptionValue("OPTION_FLAG4") = "2")
            ' Makes sure one radio button is set before setEquipRunHour reads rbtnRunH2 below.
            If Not .rbtnRunH1.Checked AndAlso Not .rbtnRunH2.Checked Then .rbtnRunH1.Checked = True
        End With
        setEditMode_ERH(False)
        setEquipRunHour(frmMain.rbtnRunH2.Checked, False)
        glbSkipEvnt = bolSkip
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>Lists the equipment of the ship/department (M_EQUIPMENT) with their run hours; with
    ''' p_RunHourOnly only equipment with hour-based plans; with p_SeaNavi the totals come from Sea-Navi.</summary>
    Public Sub setEquipRunHour(ByVal p_RunHourOnly As Boolean, ByVal p_SeaNavi As Boolean)
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        Dim cnS As Object = Nothing, cnP As Object = Nothing
        Dim cmd As Object = Nothing, cmdP As Object = Nothing
        Dim dtE As DataTable = Nothing, dtH As DataTable = Nothing, dtR As DataTable = Nothing
        Dim strSQL As String
        Dim strCode As String = ""
        Dim hourEquip As New List(Of String)
        Dim repTotal As New Dictionary(Of String, Double)
        Dim sv As SheetView = frmMain.sprERH.Sheets(0)
        Dim r As Integer
        Dim bolSkip As Boolean = glbSkipEvnt

        ' Reads the equipment list from the system DB. When INIT_DEPT is 0, the Replace turns the
        ' engine filter into "DEPT_CODE is not 'E'". The same switch is repeated for the M_PLAN
        ' query below.
        strSQL = "SELECT * FROM M_EQUIPMENT "
        strSQL &= "WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " AND DEPT_CODE='E' AND DORLELIO_USE=TRUE "
        strSQL &= "ORDER BY EQUIP_CODE;"
        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")
        cnS = openDatabase(glbCNN_SYSDB)
        Call setCommandObj(cmd, cnS, strSQL)
        Call addSqlParam(cmd, "COMPANY_ID", glbCompanyID)
        Call addSqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID)
        Call subDispose(setDataAdapter(cmd, dtE))
        Call closeDatabase(cnS)
        ' A missing result becomes an empty table, so the grid is cleared and shows "0 / 0".
        If dtE Is Nothing Then dtE = New DataTable

        cnP = openDatabase(glbCNN_SHPDB)
        ' Gets the equipment codes that have at least one hour-unit plan not marked 'D'. They are
        ' consulted only when p_RunHourOnly is set.
        strSQL = "SELECT DISTINCT EQUIP_CODE FROM M_PLAN "
        strSQL &= "WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " AND DEPT_CODE='E' "
        strSQL &= "AND UNIT='H' AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL);"
        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")
        Call setCommandObj(cmdP, cnP, strSQL)
        Call addSqlParam(cmdP, "COMPANY_ID", glbCompanyID)
        Call addSqlParam(cmdP, "SHIP_ID", glbAppInfo.SHIP_ID)
        Call subDispose(setDataAdapter(cmdP, dtH))
        If dtH Is Nothing Then dtH = New DataTable
        For Each dr As DataRow In dtH.Rows
            hourEquip.Add(CStr(dr("EQUIP_CODE")))
        Next

        ' The latest work report per equipment (by work date) gives the total of column 10.
        strSQL = "SELECT EQUIP_CODE, TOTAL_RUN_HOURS_REP FROM M_REPORT "
        strSQL &= "WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " "
        strSQL &= "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) AND TOTAL_RUN_HOURS_REP>0 "
        strSQL &= "ORDER BY WORK_DATE, REPORT_ID;"
        ' cmdP is reused while cnP is still open; cnP is closed only after this query. Its
        ' parameters are cleared because the two from the M_PLAN query are still attached. This
        ' query has no DEPT_CODE condition, and its results are looked up only by the codes of the
        ' listed equipment.
        Call setCommandObj(cmdP, Nothing, strSQL)
        cmdP.Parameters.Clear()
        Call addSqlParam(cmdP, "COMPANY_ID", glbCompanyID)
        Call addSqlParam(cmdP, "SHIP_ID", glbAppInfo.SHIP_ID)
        Call subDispose(setDataAdapter(cmdP, dtR))
        Call closeDatabase(cnP)
        If dtR Is Nothing Then dtR = New DataTable
        For Each dr As DataRow In dtR.Rows
            ' Rows arrive oldest first by WORK_DATE, then REPORT_ID, and each assignment
            ' overwrites the previous one. The entry left is therefore the last report, and on
            ' equal dates the higher REPORT_ID wins. Reports with a zero or missing total never
            ' reach this loop.
            repTotal(CStr(dr("EQUIP_CODE"))) = NULLToZERO(dr("TOTAL_RUN_HOURS_REP"))
        Next

        glbSkipEvnt = True
        ' Cleared together with the grid so its indexes stay aligned with the rows added below.
        m_Loaded.Clear()
        With frmMain.sprERH
            .SuspendLayout()
            If sv.ColumnCount < ERH_C_ORG + 1 Then sv.ColumnCount = ERH_C_ORG + 1
            sv.RowCount = 0
            For Each dr As DataRow In dtE.Rows
                Dim strOrg As String = CStr(dr("EQUIP_CODE"))
                ' The filter is applied here, after the query, so the EQUIP_CODE order is kept.
                If p_RunHourOnly AndAlso Not hourEquip.Contains(strOrg) Then Continue For
                r = sv.RowCount
                sv.RowCount = r + 1
                ' Column 0 shows the customer code from GetEquipCode, or the stored code when
                ' strCode is empty. ERH_C_ORG always keeps the stored code, which saving and the
                ' Sea-Navi lookup use.
                Call GetEquipCode(strOrg, strCode)
                Dim dblTotal As Double = NULLToZERO(dr("TOTAL_RUN_HOURS"))
                Dim dblExp As Double = NULLToZERO(dr("EXPECTED_HOURS"))
                Dim dblRep As Double = If(repTotal.ContainsKey(strOrg), repTotal(strOrg), 0)
                sv.SetValue(r, 0, IIf(strCode = "", strOrg, strCode))
                sv.SetValue(r, 1, DECODE_Str(dr("EQUIP_NAME"), 0))
                sv.SetValue(r, 2, NULLToZERO(dr("ACTUAL_RUN_HOURS")))
                sv.SetValue(r, 3, dblTotal)
                ' Hours since the latest report: total 5200 and report total 5000 give 200. The
                ' value is 0 when the equipment has no report.
                sv.SetValue(r, 4, IIf(dblRep > 0, dblTotal - dblRep, 0))
                sv.SetValue(r, 5, dblExp)
                ' Columns 5 and 6 both start from EXPECTED_HOURS, so either can serve as the
                ' edited expected value, and an untouched row still matches its m_Loaded key.
                sv.SetValue(r, 6, dblExp)
                sv.SetValue(r, 7, Math.Round(dblExp / hourCap() * 100, 0))
                sv.SetValue(r, ERH_C_BASE, dblTotal)
                ' DBNull is stored as Nothing, which calcEquipRunHour treats as having no previous
                ' update date.
                sv.SetValue(r, ERH_C_UPD, IIf(IsDBNull(dr("RUN_HOURS_UPDATE")), Nothing, dr("RUN_HOURS_UPDATE")))
                sv.SetValue(r, ERH_C_REP, dblRep)
                sv.SetValue(r, ERH_C_ORG, strOrg)
                m_Loaded.Add(rowKey(sv, r))
            Next
            ' r is reused here as a column index.
            For r = ERH_C_BASE To ERH_C_ORG
                sv.Columns(r).Visible = False
            Next
            sv.Columns(6).Visible = (getOptionValue("OPTION_FLAG4") = "2")
            sv.Columns(7).Visible = (getOptionValue("OPTION_FLAG4") = "2")
            .ResumeLayout()
        End With

        ' Sea-Navi totals of the update date replace column 3 (the edit mode stays on).
        If p_SeaNavi AndAlso sv.RowCount > 0 Then
            ' The rows are read only when LoadLinkDataFromSN2 returns 0. Rows for which
            ' GetRunHoursFromSN2 returns a negative value keep the stored total.
            If LoadLinkDataFromSN2(New DateTimeOffset(frmMain.dtpUpdateon_ERH.Value.Date, glbUtcOffset)) = 0 Then
                For r = 0 To sv.RowCount - 1
                    Dim lngH As Long = GetRunHoursFromSN2(CStr(sv.GetValue(r, ERH_C_ORG)))
                    If lngH >= 0 Then
                        sv.SetValue(r, 3, lngH)
                        ' Recalculates columns 2, 4 and 5 from the new total. A row changed this
                        ' way no longer matches its m_Loaded key and will be saved.
                        Call calcEquipRunHour(r)
                    End If
                Next
            End If
        End If
        glbSkipEvnt = bolSkip

        ' Status text, for example "1 / 14", or "0 / 0" for an empty list.
        frmMain.stsDBSIZE.Text = IIf(sv.RowCount = 0, "0 / 0", "1 / " & sv.RowCount.ToString)
        Call subDispose(dtE)
        Call subDispose(dtH)
        Call subDispose(dtR)
        Call subDispose(cmd)
        Call subDispose(cmdP)
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>Recalculates a row after its total (column 3) changed: the hours since the stored
    ''' total give column 2 (per month, or the month itself when OPTION_FLAG4 is not "0"),
    ''' column 5 follows column 2, and column 4 is the gap to the latest work report.</summary>
    Public Sub calcEquipRunHour(ByVal p_Row As Long)
        Dim sv As SheetView = frmMain.sprERH.Sheets(0)
        If p_Row < 0 OrElse p_Row >= sv.RowCount Then Exit Sub
        Dim dblTotal As Double = NULLToZERO(sv.GetValue(p_Row, 3))
        Dim dblBase As Double = NULLToZERO(sv.GetValue(p_Row, ERH_C_BASE))
        Dim dblRep As Double = NULLToZERO(sv.GetValue(p_Row, ERH_C_REP))
        ' Worked case with OPTION_FLAG4 "0": a stored total of 5000, a new total of 5300 and a
        ' last update 60 days before the picked date give 300 * 30 / 60 = 150 per month. With
        ' other flag values the 300 hours are used as they are.
        Dim dblHours As Double = dblTotal - dblBase
        Dim dblMonth As Double
        Dim objUpd As Object = sv.GetValue(p_Row, ERH_C_UPD)

        ' A total typed below the stored total counts as 0 hours rather than a negative figure.
        If dblHours < 0 Then dblHours = 0
        If getOptionValue("OPTION_FLAG4") = "0" AndAlso objUpd IsNot Nothing AndAlso IsDate(objUpd) Then
            Dim lngDays As Long = DateDiff(DateInterval.Day, convDate(objUpd, 1), convDate(frmMain.dtpUpdateon_ERH.Value, 1))
            If lngDays > 0 Then
                dblMonth = Math.Round(dblHours * 30 / lngDays, 0)
            Else
                dblMonth = NULLToZERO(sv.GetValue(p_Row, 2))
            End If
        Else
            dblMonth = dblHours
        End If
        ' For example, 900 hours become 732 or 744, depending on OPTION_FLAG4.
        If dblMonth > hourCap() Then dblMonth = hourCap()
        Dim bolSkip As Boolean = glbSkipEvnt
        ' glbSkipEvnt is raised for these writes and the caller's value is restored right after.
        glbSkipEvnt = True
        sv.SetValue(p_Row, 2, dblMonth)
        sv.SetValue(p_Row, 5, dblMonth)
        sv.SetValue(p_Row, 4, IIf(dblRep > 0, dblTotal - dblRep, 0))
        glbSkipEvnt = bolSkip
    End Sub

    ''' <summary>Run-hour edit mode: Update stays visible but disabled, Save/Cancel appear and the
    ''' input columns open (3 and 5 for OPTION_FLAG4 "0"; 2 and 5 for "1"; 2 and 6 or 7 for "2").</summary>
    Public Sub setEditMode_ERH(ByVal p_On As Boolean)
        Dim strFlag4 As String = getOptionValue("OPTION_FLAG4")
        With frmMain
            .btnUpdate_ERH.Enabled = Not p_On
            .btnSave_ERH.Visible = p_On
            .btnCancel_ERH.Visible = p_On
            .btnDetail_ERH.Enabled = Not p_On
            .btnPrint_ERH.Enabled = Not p_On
            .btnPreview_ERH.Enabled = Not p_On
            .btnMenu_ERH.Enabled = Not p_On
            .rbtnRunH1.Enabled = Not p_On
            .rbtnRunH2.Enabled = Not p_On
            .dtpUpdateon_ERH.Enabled = p_On
            .dtptUpdateon_ERH.Enabled = p_On
            .chkRate.Enabled = p_On
            If Not p_On Then .btnSN2Link.Visible = False
            .lblState_ERH.Text = IIf(p_On, setIfLangText("Editing", "編集中"), "")
            .sprERH.EditModePermanent = p_On
            With .sprERH.Sheets(0)
                ' Only display columns 0 to 7 are set; hidden columns 8 to 11 keep their state. In
                ' edit mode only the input columns take focus; outside it every column is locked
                ' and focusable. For example, OPTION_FLAG4 "2" with chkRate checked opens columns
                ' 2 and 7.
                For c As Integer = 0 To 7
                    Dim bolEdit As Boolean = False
                    If p_On Then
                        Select Case strFlag4
                            Case "0" : bolEdit = (c = 3 OrElse c = 5)
                            Case "2" : bolEdit = (c = 2 OrElse c = IIf(frmMain.chkRate.Checked, 7, 6))
                            Case Else : bolEdit = (c = 2 OrElse c = 5)
                        End Select
                    End If
                    ' Column 3 stays writable; frmMain opens it by its header button (OPTION_FLAG4 not "0").
                    .Columns(c).Locked = Not (bolEdit OrElse (p_On AndAlso c = 3))
                    .Columns(c).CanFocus = bolEdit OrElse Not p_On
                Next
                ' The cursor starts on the first row, in column 3 when OPTION_FLAG4 is "0" and in
                ' column 2 otherwise, which is the first input column.
                If p_On AndAlso .RowCount > 0 Then .SetActiveCell(0, IIf(strFlag4 = "0", 3, 2))
            End With
        End With
    End Sub

    ''' <summary>Saves the changed rows to M_EQUIPMENT (system DB) and to the plans of the same
    ''' equipment in M_PLAN (ship DB), dated with the update date.</summary>
    Public Sub saveEquipRunHour()
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        Dim sv As SheetView = frmMain.sprERH.Sheets(0)
        Dim cnS As Object = Nothing, cnP As Object = Nothing
        Dim cmdS As Object = Nothing, cmdP As Object = Nothing
        Dim trnS As Object = Nothing, trnP As Object = Nothing
        Dim dteUpd As Date = convDate(frmMain.dtpUpdateon_ERH.Value, 1)
        Dim strSet As String
        Dim strSQL As String

        ' Ends any open cell edit first, so the value being typed is in the sheet when keys are
        ' compared and parameters are read.
        frmMain.sprERH.StopCellEditing()
        strSet = "ACTUAL_RUN_HOURS=" & sqlParamName("ACT") & ", TOTAL_RUN_HOURS=" & sqlParamName("TOTAL") & ", "
        strSet &= "EXPECTED_HOURS=" & sqlParamName("EXP") & ", RUN_HOURS_UPDATE=" & sqlParamName("UPD") & " "

        ' Each database has its own connection and transaction. Both commit only after every
        ' changed row has updated both tables, and an exception from any UPDATE rolls both back.
        ' The method returns normally either way, with the error only logged.
        cnS = openDatabase(glbCNN_SYSDB)
        Call setCommandObj(cmdS, cnS, "")
        trnS = setTransaction(cnS, cmdS)
        cnP = openDatabase(glbCNN_SHPDB)
        Call setCommandObj(cmdP, cnP, "")
        trnP = setTransaction(cnP, cmdP)
        Try
            For r As Integer = 0 To sv.RowCount - 1
                If r < m_Loaded.Count AndAlso m_Loaded(r) = rowKey(sv, r) Then Continue For
                ' Expected hours come from column 6 (the forecast) when OPTION_FLAG4 is "2", and
                ' from column 5 otherwise.
                Dim dblExp As Double = NULLToZERO(sv.GetValue(r, IIf(getOptionValue("OPTION_FLAG4") = "2", 6, 5)))
                ' When k = 0, the row updates M_EQUIPMENT through the system transaction. When k =
                ' 1, it updates every plan of the same equipment in M_PLAN through the ship
                ' transaction.
                For k As Integer = 0 To 1
                    Dim cmd As Object = IIf(k = 0, cmdS, cmdP)
                    strSQL = "UPDATE " & IIf(k = 0, "M_EQUIPMENT", "M_PLAN") & " SET " & strSet
                    ' Only M_EQUIPMENT gets RUN_RATE. It is inserted just before RUN_HOURS_UPDATE,
                    ' so the parameter order below follows the statement. It receives a Boolean
                    ' that is True when column 2 is non-zero: 150 gives True and 0 gives False.
                    If k = 0 Then strSQL = Replace(strSQL, "RUN_HOURS_UPDATE=", "RUN_RATE=" & sqlParamName("RATE") & ", RUN_HOURS_UPDATE=")
                    strSQL &= "WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " AND DEPT_CODE='E' "
                    strSQL &= "AND EQUIP_CODE=" & sqlParamName("EQUIP_CODE") & ";"
                    If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")
                    ' The command is reused for every row and table, so old parameters are dropped
                    ' first. The new ones are added in the order their names appear in the
                    ' statement.
                    cmd.Parameters.Clear()
                    Call setCommandObj(cmd, Nothing, strSQL)
                    addSqlParam(cmd, "ACT", NULLToZERO(sv.GetValue(r, 2)))
                    addSqlParam(cmd, "TOTAL", NULLToZERO(sv.GetValue(r, 3)))
                    addSqlParam(cmd, "EXP", dblExp)
                    If k = 0 Then addSqlParam(cmd, "RATE", NULLToZERO(sv.GetValue(r, 2)) <> 0)
                    addSqlParam(cmd, "UPD", dteUpd)
                    addSqlParam(cmd, "COMPANY_ID", glbCompanyID)
                    addSqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID)

                    ' Rows are selected by the hidden stored code, not by the customer code shown
                    ' in column 0.
                    addSqlParam(cmd, "EQUIP_CODE", CStr(sv.GetValue(r, ERH_C_ORG)))
                    log.InfoFormat("[DB] {0}", strSQL)
                    cmd.ExecuteNonQuery()
                Next
            Next
            trnS.Commit()
            trnP.Commit()
        Catch ex As Exception
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            WriteTraceLog("mdlEquipRunHTab : saveEquipRunHour()", ex)
            trnS.Rollback()
            trnP.Rollback()
        End Try
        Call closeDatabase(cnS)
        Call closeDatabase(cnP)
        Call subDispose(cmdS)
        Call subDispose(cmdP)
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

End Module
