Option Strict Off
Option Explicit On

Imports System.Reflection
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Module mdlNoticeTab
    Private ReadOnly log As log4net.ILog = log4net.LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

    ' sprNotice columns:
    '  0 acknowledged (NOTICE_FLAG 'A')  1 EQUIP_CODE  2 ITEM_CODE  3 ITEM_NAME  4 WP  5 DEPT  6 PIC  7 SMS
    '  8-10 WORKER_D/S/L  11 INTERV  12 UNIT  13 LAST_DATE_L  14 DUE_DATE_L  15 overdue mark

    Public Sub setNoticeTab()
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        With frmMain
            .lblSHIP_Notice.Text = makeShipTitle(1)
            ' Column header cell 7 is the SMS column. It takes the title from
            ' glbAppOpt.strCatTitle, which getControlOption sets and defaults to "SMS". If that
            ' header cell is not a button cell, it keeps its text.
            Dim btnCell As ButtonCellType = TryCast(.sprNotice.Sheets(0).ColumnHeader.Cells(0, 7).CellType, ButtonCellType)
            If btnCell IsNot Nothing Then btnCell.Text = glbAppOpt.strCatTitle
        End With
        ' Each time the tab is set up, it leaves acknowledge mode before the list is reloaded.
        setAcknowlegedMode(False)
        setPreparationNotice()
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>Lists the plans flagged for preparation notice (M_PLAN.NOTICE_FLAG 'N' or 'A').</summary>
    Public Sub setPreparationNotice()
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        Dim cn As Object = Nothing
        Dim cmd As Object = Nothing
        Dim dt As DataTable = Nothing
        Dim rd As Object
        Dim strSQL As String
        Dim strE As String = "", strI As String = ""
        ' dteMark is the reference day for the overdue mark. It stays Today when there is no
        ' history row or the latest UPDATE_DATE is NULL.
        Dim dteMark As Date = Today
        Dim i As Integer

        cn = openDatabase(glbCNN_SHPDB)
        strSQL = "SELECT UPDATE_DATE FROM T_LTP_IMP_EXP_HISTORY "
        strSQL &= "WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " AND DEPT_CODE='E' "
        strSQL &= "ORDER BY UPDATE_DATE DESC;"
        ' The only "='E'" in this query is the department filter, so the Replace touches nothing
        ' else.
        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")
        Call setCommandObj(cmd, cn, strSQL)
        Call addSqlParam(cmd, "COMPANY_ID", glbCompanyID)
        Call addSqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID)
        rd = setDataReader(cmd)
        frmMain.lblUpdatedOn_Notice.Text = ""
        ' The rows are sorted newest first, so reading only the first row gives the latest update.
        If rd.Read AndAlso Not IsDBNull(rd("UPDATE_DATE")) Then
            frmMain.lblUpdatedOn_Notice.Text = convDateStr(rd("UPDATE_DATE"))
            dteMark = convDate(rd("UPDATE_DATE"), 1)
        End If
        Call closeDataReader(rd)

        strSQL = "SELECT M_PLAN.* FROM M_PLAN "
        ' Only M_PLAN columns are selected. Because the join is a LEFT JOIN, plans without a
        ' conversion row are still listed.
        strSQL &= "LEFT JOIN M_CODE_CONV ON (M_PLAN.COMPANY_ID = M_CODE_CONV.COMPANY_ID) AND (M_PLAN.SHIP_ID = M_CODE_CONV.SHIP_ID) AND (M_PLAN.DEPT_CODE = M_CODE_CONV.DEPT_CODE) AND (M_PLAN.EQUIP_CODE = M_CODE_CONV.EQUIP_CODE) AND (M_PLAN.ITEM_CODE = M_CODE_CONV.ITEM_CODE) "
        strSQL &= "WHERE M_PLAN.COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND M_PLAN.SHIP_ID=" & sqlParamName("SHIP_ID") & " AND M_PLAN.DEPT_CODE='E' "
        strSQL &= "AND M_PLAN.ITEM_CODE<>'F00' AND (M_PLAN.APPLICATION_FLAG<>'D' OR M_PLAN.APPLICATION_FLAG IS NULL) "
        strSQL &= "AND (M_PLAN.NOTICE_FLAG='N' OR M_PLAN.NOTICE_FLAG='A') "
        ' The filter text is added before the department Replace below. Any "M_PLAN.DEPT_CODE='E'"
        ' inside it is therefore switched as well.
        If glbFilter.Enable = True Then strSQL &= "AND " & glbFilter.StrWhere & " "
        strSQL &= "ORDER BY M_PLAN.EQUIP_CODE, M_PLAN.ITEM_CODE;"
        ' The narrower pattern leaves the other literals alone, such as ITEM_CODE<>'F00' and the
        ' NOTICE_FLAG values.
        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "M_PLAN.DEPT_CODE='E'", "M_PLAN.DEPT_CODE<>'E'")
        Call setCommandObj(cmd, Nothing, strSQL)
        ' cmd still carries the parameters from the history query. Clearing them stops COMPANY_ID
        ' and SHIP_ID from being added a second time.
        cmd.Parameters.Clear()
        Call addSqlParam(cmd, "COMPANY_ID", glbCompanyID)
        Call addSqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID)
        Call subDispose(setDataAdapter(cmd, dt))
        ' The connection can close here because dt already holds every row in memory.
        Call closeDatabase(cn)

        With frmMain.sprNotice
            .SuspendLayout()
            With .Sheets(0)
                If .ColumnCount < 16 Then .ColumnCount = 16
                ' Old rows are cleared first, so a failed fill (dt Nothing) leaves an empty grid.
                .RowCount = 0
                If dt IsNot Nothing Then
                    .RowCount = dt.Rows.Count
                    For i = 0 To dt.Rows.Count - 1
                        Dim dr As DataRow = dt.Rows(i)
                        .SetValue(i, 0, DECODE_Str(dr("NOTICE_FLAG"), 0) = "A")
                        ' Columns 1 and 2 show the converted codes. setAcknowleged maps them back
                        ' with GetOrgCode before it updates M_PLAN.
                        Call GetCustomCode(dr("EQUIP_CODE"), dr("ITEM_CODE"), strE, strI)
                        .SetValue(i, 1, strE)
                        .SetValue(i, 2, strI)
                        .SetValue(i, 3, DECODE_Str(dr("ITEM_NAME"), 0))
                        ' WP is ticked when either WORK_PROCEDURE or ATTACHMENT is non-empty.
                        .SetValue(i, 4, Not (DECODE_Str(dr("WORK_PROCEDURE"), 0) = "" And DECODE_Str(dr("ATTACHMENT"), 0) = ""))
                        .SetValue(i, 5, DECODE_Str(dr("DEPT_CODE"), 0))
                        .SetValue(i, 6, DECODE_Str(dr("PIC_CODE"), 0))
                        ' The three SMS codes are joined without a separator: "A", "B" and NULL
                        ' give "AB".
                        .SetValue(i, 7, DECODE_Str(dr("SMS_CODE"), 0) & DECODE_Str(dr("SMS_CODE2"), 0) & DECODE_Str(dr("SMS_CODE3"), 0))
                        ' A NULL worker flag becomes 0, so its box is unticked.
                        .SetValue(i, 8, CBool(NULLToZERO(dr("WORKER_D"))))
                        .SetValue(i, 9, CBool(NULLToZERO(dr("WORKER_S"))))
                        .SetValue(i, 10, CBool(NULLToZERO(dr("WORKER_L"))))
                        .SetValue(i, 11, NULLToZERO(dr("INTERV")))
                        .SetValue(i, 12, DECODE_Str(dr("UNIT"), 0))
                        .SetValue(i, 13, IIf(IsDBNull(dr("LAST_DATE_L")), Nothing, dr("LAST_DATE_L")))
                        .SetValue(i, 14, IIf(IsDBNull(dr("DUE_DATE_L")), Nothing, dr("DUE_DATE_L")))
                        ' A row is marked overdue only when DUE_DATE_L is not NULL, lies after the
                        ' whole day of 1 Jan 1900, and, after convDate with mode 1, falls before
                        ' dteMark. Dates on the 1900 minimum day (GetMinDate) are never marked.
                        If Not IsDBNull(dr("DUE_DATE_L")) AndAlso CDate(dr("DUE_DATE_L")) > #1/1/1900 11:59:59 PM# AndAlso convDate(dr("DUE_DATE_L"), 1) < dteMark Then
                            .SetValue(i, 15, frmMain.lblMarkOD_Notice.Text)
                        Else
                            .SetValue(i, 15, "")
                        End If
                        ' The colour is set on every row, so a mark shows in red whichever row it
                        ' appears on.
                        .Cells(i, 15).ForeColor = Color.Red
                    Next
                End If
            End With
            .ResumeLayout()
        End With
        ' The SQL order uses the stored codes. The rows are sorted again on columns 1 and 2, which
        ' hold the converted codes.
        Call SortRows(1, 2, frmMain.sprNotice.Sheets(0))
        ' With 25 rows the status reads "1 / 25". An empty list reads "0 / 0".
        frmMain.stsDBSIZE.Text = IIf(frmMain.sprNotice.Sheets(0).RowCount = 0, "0 / 0", "1 / " & frmMain.sprNotice.Sheets(0).RowCount.ToString)

        Call subDispose(dt)
        Call subDispose(cmd)
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>Acknowledge mode: column 0 clicks set/clear the acknowledgement.</summary>
    Public Sub setAcknowlegedMode(ByVal p_On As Boolean)
        With frmMain
            ' The enter button is hidden while in the mode and is never shown when AUTHOR is 5.
            .btnAcknowledged.Visible = (Not p_On) AndAlso glbAppInfo.AUTHOR <> 5
            .btnAcknowledgedQuit.Visible = p_On
            ' Filter, print, preview and menu are disabled while acknowledgements are being
            ' edited.
            .btnFilter_Notice.Enabled = Not p_On
            .btnPrint_Notice.Enabled = Not p_On
            .btnPreview_Notice.Enabled = Not p_On
            .btnMenu_Notice.Enabled = Not p_On
        End With
    End Sub

    ''' <summary>Toggles the acknowledgement (NOTICE_FLAG 'N' to 'A' and back) of the plan in p_Row and
    ''' shows it in column 0. Returns False so the grid does not toggle the cell a second time.</summary>
    Public Function setAcknowleged(ByVal p_Row As Long) As Boolean
        Dim sv As SheetView = frmMain.sprNotice.Sheets(0)
        ' A row index outside the grid returns without touching the database.
        If p_Row < 0 OrElse p_Row >= sv.RowCount Then Return False
        Dim strE As String = "", strI As String = ""
        ' The new state is the opposite of what column 0 shows now.
        Dim bolAck As Boolean = Not CBool(NULLToZERO(sv.GetValue(p_Row, 0)))
        Dim cn As Object = Nothing
        Dim cmd As Object = Nothing
        Dim strSQL As String

        Call GetOrgCode(CStr(sv.GetValue(p_Row, 1)), CStr(sv.GetValue(p_Row, 2)), strE, strI)
        strSQL = "UPDATE M_PLAN SET NOTICE_FLAG=" & sqlParamName("FLAG") & " "
        strSQL &= "WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " AND DEPT_CODE='E' "
        strSQL &= "AND EQUIP_CODE=" & sqlParamName("EQUIP_CODE") & " AND ITEM_CODE=" & sqlParamName("ITEM_CODE") & ";"
        ' Only the department literal matches "='E'". The other values are all parameters.
        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")
        cn = openDatabase(glbCNN_SHPDB)
        Call setCommandObj(cmd, cn, strSQL)
        addSqlParam(cmd, "FLAG", IIf(bolAck, "A", "N"))
        addSqlParam(cmd, "COMPANY_ID", glbCompanyID)
        addSqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID)

        addSqlParam(cmd, "EQUIP_CODE", strE)
        addSqlParam(cmd, "ITEM_CODE", strI)
        log.InfoFormat("[DB] {0}", strSQL)
        cmd.ExecuteNonQuery()
        Call closeDatabase(cn)
        Call subDispose(cmd)
        ' The cell is changed only after ExecuteNonQuery has returned, so the grid shows what was
        ' written.
        sv.SetValue(p_Row, 0, bolAck)
        Return False
    End Function

End Module
