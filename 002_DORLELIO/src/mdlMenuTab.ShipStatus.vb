' Fills the ship status grid and the import/export history grids on the main form. Each routine
' first picks the spreadsheet control for the current system mode (admin, HQ or ship), suspends
' its layout, writes cells, then resumes layout. The three mark routines walk every ship row and
' set a mark column either to the text of lblMarkOD_LTP or to an empty string. SetOverDueMark and
' SetAlertmark open that ship's database for each row: a per-ship Access file when DB_TYPE is
' Access, otherwise the shared ship connection filtered by SHIP_ID. The two history routines run
' one query on the shared connection and rebuild their grid from scratch. Throughout, INIT_DEPT =
' 0 turns the department test from equal to E into not equal to E by text replacement in the SQL.
Imports System.IO
Imports DORLELIO.clsComD
Imports FarPoint.Win.Spread

Partial Module mdlMenuTab

    ''' <summary>
    ''' For each ship row, counts live M_PLAN rows with the critical SMS code whose DUE_DATE_S falls
    ''' on or before a cutoff date, and marks the row when the count is above zero. In HQ mode the
    ''' cutoff comes from the import/export history. In every other mode it is today.
    ''' </summary>
    Public Sub SetOverDueMark()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        Dim sOverDueMark = frmMain.lblMarkOD_LTP.Text

        Dim spdShip As FpSpread = Nothing
        Dim tabShip As SheetView

        Dim cnn As Object = Nothing
        Dim cmd As Object = Nothing
        Dim drd As Object = Nothing
        Dim sSQL As String

        Dim sDateWhere As String = ""

        Dim lngOD_LTP_YMD As Date
        Dim nowDate As Date = Now()

        Dim i As Integer
        Dim lngSHIP_ID As Long
        Dim strCNN As String

        ' SYSMODE must be one of these three modes, because spdShip stays Nothing otherwise and
        ' SuspendLayout is called on it next.
        Select Case glbAppInfo.SYSMODE
            Case MODE.ADMIN_MODE
                spdShip = frmMain.sprSHIP_SBS
            Case MODE.HQ_MODE
                spdShip = frmMain.sprSHIP_HQS
            Case MODE.SHIP_MODE
                spdShip = frmMain.sprSHIP_PICS
        End Select
        spdShip.SuspendLayout()
        tabShip = spdShip.Sheets(0)

        ' The critical code is fetched once and reused in the filter for every row.
        Dim criticalCode = getCriticalCode()
        sDateWhere = "SMS_CODE='" & criticalCode & "'"

        For i = 0 To tabShip.RowCount - 1 Step 1
            If glbAppInfo.DB_TYPE = CONNECT_TYPE.CONNECT_ACCESS Then
                ' The Access file name is built from the row's SHIP_NO. For example, ship number
                ' 123 gives DB_PATH & "PMSC_DB_123.mdb".
                strCNN = glbAppInfo.DB_PATH & "PMSC_DB_" & tabShip.GetValue(i, COLUMNS_TAB_SHIP.SHIP_NO) & ".mdb"
                ' A ship without a database file is skipped, so its mark cell keeps whatever it
                ' held before.
                If File.Exists(strCNN) = False Then Continue For
                strCNN = "Provider=Microsoft.Jet.OLEDB.4.0;" &
                         "Data Source=" & strCNN & ";" &
                         "Jet OLEDB:Database Password=<DB_PASSWORD>;"
            Else
                ' With the shared connection, the only thing that separates one ship from another
                ' is the SHIP_ID filter in each query.
                strCNN = glbCNN_SHPDB
            End If

            lngSHIP_ID = CType(tabShip.GetValue(i, COLUMNS_TAB_SHIP.SHIP_ID), Long)

            ' A new connection is opened for each row and closed at the end of that row, so cmd
            ' and drd are rebound to it on every pass.
            cnn = openDatabase(strCNN)

            Select Case glbAppInfo.SYSMODE
                ' The HQ cutoff starts from the row's LTP_DATE cell. It is replaced by the latest
                ' TO_DATE in the history when one exists, and is then capped at today. Example: if
                ' the latest TO_DATE is tomorrow, the cutoff becomes today; if it was last week,
                ' last week stays.
                Case MODE.HQ_MODE
                    ' =============================================================================
                    ' 機関一部処理 START
                    ' =============================================================================
                    lngOD_LTP_YMD = tabShip.GetValue(i, COLUMNS_TAB_SHIP.LTP_DATE)
                    '----------------------------------------------------------------
                    ' LTP発行日を取得
                    '----------------------------------------------------------------
                    sSQL = "SELECT Max(TO_DATE) As MX FROM T_WR_IMP_EXP_HISTORY "
                    sSQL += "WHERE DEPT_CODE='E' AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & lngSHIP_ID & ";"
                    ' Only the DEPT_CODE test contains ='E' in this statement, so only that test
                    ' is flipped.
                    If glbAppInfo.INIT_DEPT = 0 Then
                        sSQL = Replace(sSQL, "='E'", "<>'E'")
                    End If
                    setCommandObj(cmd, cnn, sSQL)
                    drd = setDataReader(cmd)
                    ' If the query returns no row or a null maximum, the grid's LTP date stays as
                    ' the starting value.
                    If drd.Read = True Then
                        If Not IsDBNull(drd.Item("MX")) Then
                            lngOD_LTP_YMD = drd.Item("MX")
                        End If
                    End If
                    ' The reader is closed before the same connection runs the count query below.
                    closeDataReader(drd)
                    ' どちらか小さい日付
                    If nowDate < lngOD_LTP_YMD Then
                        lngOD_LTP_YMD = nowDate
                    End If
                    ' =============================================================================
                    ' 機関一部処理 END
                    ' =============================================================================
                Case Else
                    ' =============================================================================
                    ' それ以外処理 START
                    ' =============================================================================
                    '----------------------------------------------------------------
                    ' システム日付を取得
                    '----------------------------------------------------------------
                    lngOD_LTP_YMD = nowDate
            End Select

            '----------------------------------------------------------------
            ' 該当データ件数を取得
            '----------------------------------------------------------------'
            sSQL = "SELECT Count(*) FROM M_PLAN "
            ' Rows whose APPLICATION_FLAG is D are left out. A null flag counts as not D, which is
            ' why it is tested on its own.
            sSQL += "WHERE DEPT_CODE='E' AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & lngSHIP_ID & " "
            sSQL += "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL)"

            sSQL += "AND Not DUE_DATE_S Is NULL "
            If glbAppInfo.DB_TYPE = CONNECT_TYPE.CONNECT_ACCESS Then
                ' Both sides of this test are text. Format gives yyyyMMdd, and the right side is
                ' whatever DECODE_Date produces with argument 12, so ordering depends on both
                ' being the same eight-digit form.
                sSQL &= "AND Format(DUE_DATE_S, 'yyyyMMdd')<='" & DECODE_Date(lngOD_LTP_YMD, 12) & "'"
            Else
                ' This is the MySQL form of the same text comparison, using DATE_FORMAT in place
                ' of Format.
                sSQL &= "AND DATE_FORMAT(DUE_DATE_S, '%Y%m%d')<='" & DECODE_Date(lngOD_LTP_YMD, 12) & "'"
            End If

            ' sDateWhere was set before the loop and is never empty, so the SMS_CODE filter is
            ' always appended.
            If sDateWhere <> "" Then sSQL += " AND " & sDateWhere
            ' Replace is textual and runs after every condition is appended; it flips only the
            ' DEPT_CODE test, so a critical code of E is left as it is.
            If glbAppInfo.INIT_DEPT = 0 Then
                sSQL = Replace(sSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
            End If

            setCommandObj(cmd, cnn, sSQL)
            ' Any positive count writes the label text as the mark, and zero clears the cell. This
            ' clearing matters, because the same grid may already hold a mark from an earlier
            ' call.
            If CLng(cmd.ExecuteScalar()) > 0 Then
                tabShip.SetValue(i, COLUMNS_TAB_SHIP.MARK_OD_LTP, sOverDueMark)
            Else
                tabShip.SetValue(i, COLUMNS_TAB_SHIP.MARK_OD_LTP, "")
            End If

            closeDatabase(cnn)

        Next i

        ' cmd and drd are shared by all rows and disposed only once, after the loop.
        subDispose(drd)
        subDispose(cmd)
        spdShip.ResumeLayout(True)
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' For each ship row, counts live M_PLAN rows whose Notice_Flag is N, and sets the alert mark
    ''' when there is at least one. It uses the same per-row connection choice as SetOverDueMark.
    ''' </summary>
    Public Sub SetAlertmark()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        ' The alert mark reuses the overdue label's text as its marker.
        Dim sOverDueMark = frmMain.lblMarkOD_LTP.Text

        Dim spdShip As FpSpread = Nothing
        Dim tabShip As SheetView

        Dim cnn As Object = Nothing
        Dim cmd As Object = Nothing
        Dim sSQL As String

        Dim i As Integer
        Dim lngSHIP_ID As Long
        Dim strCNN As String

        Select Case glbAppInfo.SYSMODE
            Case MODE.ADMIN_MODE
                spdShip = frmMain.sprSHIP_SBS
            Case MODE.HQ_MODE
                spdShip = frmMain.sprSHIP_HQS
            Case MODE.SHIP_MODE
                spdShip = frmMain.sprSHIP_PICS
        End Select
        spdShip.SuspendLayout()
        tabShip = spdShip.Sheets(0)

        For i = 0 To tabShip.RowCount - 1 Step 1
            If glbAppInfo.DB_TYPE = CONNECT_TYPE.CONNECT_ACCESS Then
                strCNN = glbAppInfo.DB_PATH & "PMSC_DB_" & tabShip.GetValue(i, COLUMNS_TAB_SHIP.SHIP_NO) & ".mdb"
                If File.Exists(strCNN) = False Then Continue For
                strCNN = "Provider=Microsoft.Jet.OLEDB.4.0;" &
                         "Data Source=" & strCNN & ";" &
                         "Jet OLEDB:Database Password=<DB_PASSWORD>;"
            Else
                strCNN = glbCNN_SHPDB
            End If

            lngSHIP_ID = CType(tabShip.GetValue(i, COLUMNS_TAB_SHIP.SHIP_ID), Long)

            ' The alert count is taken from the ship's own database, filtered by SHIP_ID.
            cnn = openDatabase(strCNN)

            '----------------------------------------------------------------
            ' Alert件数を取得
            '----------------------------------------------------------------
            sSQL = "SELECT Count(*) FROM M_PLAN "
            sSQL += "WHERE DEPT_CODE='E' AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & lngSHIP_ID & " "
            sSQL += "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
            sSQL += "AND Notice_Flag='N';"
            ' The only ='E' in this statement is the DEPT_CODE test, and Notice_Flag='N' is not
            ' touched by the replacement.
            If glbAppInfo.INIT_DEPT = 0 Then
                sSQL = Replace(sSQL, "='E'", "<>'E'")
            End If
            setCommandObj(cmd, cnn, sSQL)
            Dim lngCnt_Alert As Long
            ' Only the scalar query is guarded. On failure the error is logged, the row's
            ' connection is closed and the row is skipped with its mark unchanged, while the
            ' remaining rows are still processed.
            Try
                lngCnt_Alert = NULLToZERO(cmd.ExecuteScalar())


            Catch ex As Exception
                log.ErrorFormat("[MESSAGE] An exception occurred and the transaction was rolled back.")
                log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)

                closeDatabase(cnn)
                Continue For
            End Try


            ' A null count has already become zero through NULLToZERO, so it clears the mark.
            If lngCnt_Alert > 0 Then
                tabShip.SetValue(i, COLUMNS_TAB_SHIP.MARK_ALERT, sOverDueMark)
            Else
                tabShip.SetValue(i, COLUMNS_TAB_SHIP.MARK_ALERT, "")
            End If

            closeDatabase(cnn)

        Next i

        ' The command object is reused across rows and disposed once, after the loop.
        subDispose(cmd)
        spdShip.ResumeLayout(True)
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' When automatic import is on, marks each ship row for which checkImportDataNoMsg returns true
    ''' for that row's SHIP_NO. No database is opened in this routine.
    ''' </summary>
    Public Sub SetImportDataMark()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        Dim sOverDueMark = frmMain.lblMarkOD_LTP.Text

        Dim spdShip As FpSpread = Nothing
        Dim tabShip As SheetView

        ' With automatic import off, the routine returns before touching the grid, so existing
        ' marks are left as they are.
        If glbAutoImpFlg = False Then
            Return
        End If

        Select Case glbAppInfo.SYSMODE
            Case MODE.ADMIN_MODE
                spdShip = frmMain.sprSHIP_SBS
            Case MODE.HQ_MODE
                spdShip = frmMain.sprSHIP_HQS
            Case MODE.SHIP_MODE
                spdShip = frmMain.sprSHIP_PICS
        End Select
        spdShip.SuspendLayout()
        tabShip = spdShip.Sheets(0)

        For i As Integer = 0 To tabShip.RowCount - 1 Step 1
            ' An exception for one row is logged and leaves that row's mark unchanged, and the
            ' loop carries on with the next ship.
            Try
                If checkImportDataNoMsg(CStr(tabShip.GetValue(i, COLUMNS_TAB_SHIP.SHIP_NO))) Then
                    tabShip.SetValue(i, COLUMNS_TAB_SHIP.MARK_AUTOIMPEXP, sOverDueMark)
                Else
                    tabShip.SetValue(i, COLUMNS_TAB_SHIP.MARK_AUTOIMPEXP, "")
                End If

            Catch ex As Exception
                log.ErrorFormat("[MESSAGE] An exception occurred and the transaction was rolled back.")
                log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
            End Try
        Next i

        spdShip.ResumeLayout(True)
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Loads the water-related import/export history for glbAppInfo.SHIP_ID into the mode's history
    ''' grid. It hides the wreck date column, and may also hide the TAIKI date column depending on
    ''' an option flag.
    ''' </summary>
    Public Sub SetImpExpHistory_WR()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        Dim spdIEH As FpSpread = Nothing
        Dim tabIEH As SheetView

        Dim cnn As Object
        Dim cmd As Object = Nothing
        Dim drd As Object = Nothing
        Dim sSQL As String

        Dim lngCNT As Long

        Select Case glbAppInfo.SYSMODE
            Case MODE.ADMIN_MODE
                spdIEH = frmMain.sprIEHWR_SBS
            Case MODE.HQ_MODE
                spdIEH = frmMain.sprIEHWR_HQS
            Case MODE.SHIP_MODE
                spdIEH = frmMain.sprIEHWR_PICS
        End Select
        spdIEH.SuspendLayout()
        tabIEH = spdIEH.Sheets(0)

        ' =============================================================================
        ' 座礁日列は表示しない
        ' =============================================================================
        tabIEH.Columns(COLUMNS_TAB_WR_IMP_EXP_HISTORY.WRECK_DATE).Visible = False
        ' This test relies on the numeric order of MODE. For modes whose value is not above
        ' HQ_MODE, the TAIKI date column is hidden unless OPTION_FLAG16 is "1". Nothing here sets
        ' it visible again.
        If glbAppInfo.SYSMODE <= MODE.HQ_MODE Then
            If getOptionValue("OPTION_FLAG16") <> "1" Then
                tabIEH.Columns(COLUMNS_TAB_WR_IMP_EXP_HISTORY.TAIKI_DATE).Visible = False
            End If
        End If

        ' This query always uses the shared ship connection and the application's own SHIP_ID, not
        ' a selected grid row.
        cnn = openDatabase(glbCNN_SHPDB)

        '----------------------------------------------------------------
        ' Impex履歴を取得
        '----------------------------------------------------------------
        ' =============================================================================
        ' 座礁日クエリ追加
        ' =============================================================================
        sSQL = "SELECT SNO, IMPORT_DATE, EXPORT_DATE, FROM_DATE, TO_DATE , SERIAL, SendID "
        If glbAppInfo.DB_TYPE = CONNECT_TYPE.CONNECT_ACCESS Then
            sSQL &= "FROM (" & g_V_WR_IMP_EXP_HISTORY & ");"
        Else
            sSQL &= "FROM (" & g_V_WR_IMP_EXP_HISTORY_MySQL & ") AS Q1;"
        End If
        ' Replace swaps every %C and %S in the view text, so all placeholders get the company and
        ' ship ids.
        sSQL = Replace(sSQL, "%C", CStr(glbCompanyID))
        sSQL = Replace(sSQL, "%S", CStr(glbAppInfo.SHIP_ID))
        ' This replacement applies to the whole view text, so every ='E' in it is flipped, not
        ' just the first one.
        If glbAppInfo.INIT_DEPT = 0 Then
            sSQL = Replace(sSQL, "='E'", "<>'E'")
        End If

        setCommandObj(cmd, cnn, sSQL)

        ' Clearing RowCount first means an empty result leaves an empty grid rather than stale
        ' rows.
        tabIEH.RowCount = 0
        ' Alternate rows get a light yellow background through an OLE colour value.
        tabIEH.AlternatingRows(1).BackColor = ColorTranslator.FromOle(RGB(255, 255, 192))

        drd = setDataReader(cmd)
        If drd.HasRows = True Then
            lngCNT = 0
            Do While drd.Read = True
                ' The grid grows by one row per record. SNO is one-based, so row 0 shows "1".
                tabIEH.RowCount = lngCNT + 1
                tabIEH.SetValue(lngCNT, COLUMNS_TAB_WR_IMP_EXP_HISTORY.SNO, CStr(lngCNT + 1))
                tabIEH.SetValue(lngCNT, COLUMNS_TAB_WR_IMP_EXP_HISTORY.IMPORT_DATE, drd.Item("IMPORT_DATE"))
                tabIEH.SetValue(lngCNT, COLUMNS_TAB_WR_IMP_EXP_HISTORY.EXPORT_DATE, drd.Item("EXPORT_DATE"))
                ' If either end of the export period is null, the whole term shows the dashed
                ' placeholder instead of a partial range.
                If IsDBNull(drd.Item("FROM_DATE")) = True OrElse IsDBNull(drd.Item("TO_DATE")) = True Then
                    tabIEH.SetValue(lngCNT, COLUMNS_TAB_WR_IMP_EXP_HISTORY.EXPORT_TERM, "----/--/-- - ----/--/--")
                Else
                    tabIEH.SetValue(lngCNT, COLUMNS_TAB_WR_IMP_EXP_HISTORY.EXPORT_TERM, Format(drd.Item("FROM_DATE"), glbAppOpt.strDATE_FMT) & " - " & Format(drd.Item("TO_DATE"), glbAppOpt.strDATE_FMT))
                End If
                ' Status is filled only when automatic export is on and SendID is present.
                ' Otherwise the cell stays empty, because the grid was cleared.
                If glbAutoExpFlg = True Then
                    If IsDBNull(drd.Item("SendID")) = False Then
                        tabIEH.SetValue(lngCNT, COLUMNS_TAB_WR_IMP_EXP_HISTORY.STATUS, GetDataStatus(drd.Item("SendID"), drd.Item("SERIAL")))
                    End If
                End If
                lngCNT += 1
            Loop
        End If

        closeDataReader(drd)

        closeDatabase(cnn)

        subDispose(drd)
        subDispose(cmd)

        '----------------------------------------------------------------
        ' 日付書式をセット
        '----------------------------------------------------------------
        CType(tabIEH.Columns(COLUMNS_TAB_WR_IMP_EXP_HISTORY.IMPORT_DATE).CellType, FarPoint.Win.Spread.CellType.GeneralCellType).FormatString = glbAppOpt.strDATE_FMT
        ' Date formats are applied to the columns after filling, so cells holding raw date values
        ' are shown in glbAppOpt.strDATE_FMT.
        CType(tabIEH.Columns(COLUMNS_TAB_WR_IMP_EXP_HISTORY.EXPORT_DATE).CellType, FarPoint.Win.Spread.CellType.GeneralCellType).FormatString = glbAppOpt.strDATE_FMT

        spdIEH.ResumeLayout(True)
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Loads the LTP import/export history for glbAppInfo.SHIP_ID into the mode's grid, then sets
    ''' which columns are visible for that mode. In HQ mode this depends on p_ShipRowIdx, and -1
    ''' means the ship grid's active row.
    ''' </summary>
    Public Sub SetImpExpHistory_LTP(Optional p_ShipRowIdx As Integer = -1)
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        Dim spdIEH As FpSpread = Nothing
        Dim tabIEH As SheetView

        Dim cnn As Object
        Dim cmd As Object = Nothing
        Dim drd As Object = Nothing
        Dim sSQL As String

        Dim lngCNT As Long

        Select Case glbAppInfo.SYSMODE
            Case MODE.ADMIN_MODE
                spdIEH = frmMain.sprIEHLTP_SBS
            Case MODE.HQ_MODE
                spdIEH = frmMain.sprIEHLTP_HQS
            Case MODE.SHIP_MODE
                spdIEH = frmMain.sprIEHLTP_PICS
        End Select
        spdIEH.SuspendLayout()
        tabIEH = spdIEH.Sheets(0)

        cnn = openDatabase(glbCNN_SHPDB)

        '----------------------------------------------------------------
        ' UPD2024/03/18
        ' Impex履歴を取得
        ' DB_TYPEによってSQL STATEMENTを変える
        ' ACCESS   : mdlQuery.g_V_LTP_IMP_EXP_HISTORY
        ' MySQL    : mdlQuery.g_V_LTP_IMP_EXP_HISTORY_MySQL
        '----------------------------------------------------------------
        If glbAppInfo.DB_TYPE = CONNECT_TYPE.CONNECT_ACCESS Then
            ' SELECT * is used here, so the columns read below must exist in the view under these
            ' names.
            sSQL = "SELECT * FROM (" & g_V_LTP_IMP_EXP_HISTORY & ");"

        Else
            sSQL = "SELECT * FROM (" & g_V_LTP_IMP_EXP_HISTORY_MySQL & ") AS Q1;"

        End If
        ' The %C and %S placeholders work as in SetImpExpHistory_WR, and every occurrence of each
        ' is replaced.
        sSQL = Replace(sSQL, "%C", CStr(glbCompanyID))
        sSQL = Replace(sSQL, "%S", CStr(glbAppInfo.SHIP_ID))
        If glbAppInfo.INIT_DEPT = 0 Then
            sSQL = Replace(sSQL, "='E'", "<>'E'")
        End If
        setCommandObj(cmd, cnn, sSQL)

        tabIEH.RowCount = 0
        tabIEH.AlternatingRows(1).BackColor = ColorTranslator.FromOle(RGB(255, 255, 192))

        drd = setDataReader(cmd)
        If drd.HasRows = True Then
            lngCNT = 0
            Do While drd.Read = True
                tabIEH.RowCount = lngCNT + 1
                tabIEH.SetValue(lngCNT, COLUMNS_TAB_LTP_IMP_EXP_HISTORY.SNO, CStr(lngCNT + 1))
                ' IMPORT and EXPORT pass through DECODE_Date with argument 11 before display. The
                ' other columns are stored as returned.
                tabIEH.SetValue(lngCNT, COLUMNS_TAB_LTP_IMP_EXP_HISTORY.IMPORT, DECODE_Date(drd.Item("IMPORT"), 11))
                tabIEH.SetValue(lngCNT, COLUMNS_TAB_LTP_IMP_EXP_HISTORY.EXPORT, DECODE_Date(drd.Item("EXPORT"), 11))
                tabIEH.SetValue(lngCNT, COLUMNS_TAB_LTP_IMP_EXP_HISTORY.UPDATED, drd.Item("UPDATED"))
                tabIEH.SetValue(lngCNT, COLUMNS_TAB_LTP_IMP_EXP_HISTORY.BY_1, drd.Item("BY_1"))
                tabIEH.SetValue(lngCNT, COLUMNS_TAB_LTP_IMP_EXP_HISTORY.APPROVED, drd.Item("APPROVED"))
                tabIEH.SetValue(lngCNT, COLUMNS_TAB_LTP_IMP_EXP_HISTORY.BY_2, drd.Item("BY_2"))
                lngCNT += 1
            Loop
        End If

        closeDataReader(drd)

        closeDatabase(cnn)

        subDispose(drd)
        subDispose(cmd)

        '----------------------------------------------------------------
        ' 日付書式をセット
        '----------------------------------------------------------------
        CType(tabIEH.Columns(COLUMNS_TAB_LTP_IMP_EXP_HISTORY.IMPORT).CellType, FarPoint.Win.Spread.CellType.GeneralCellType).FormatString = glbAppOpt.strDATE_FMT
        ' As in the WR history, display format is applied per column after filling, covering all
        ' four date-bearing columns.
        CType(tabIEH.Columns(COLUMNS_TAB_LTP_IMP_EXP_HISTORY.EXPORT).CellType, FarPoint.Win.Spread.CellType.GeneralCellType).FormatString = glbAppOpt.strDATE_FMT
        CType(tabIEH.Columns(COLUMNS_TAB_LTP_IMP_EXP_HISTORY.UPDATED).CellType, FarPoint.Win.Spread.CellType.GeneralCellType).FormatString = glbAppOpt.strDATE_FMT
        CType(tabIEH.Columns(COLUMNS_TAB_LTP_IMP_EXP_HISTORY.APPROVED).CellType, FarPoint.Win.Spread.CellType.GeneralCellType).FormatString = glbAppOpt.strDATE_FMT

        Select Case glbAppInfo.SYSMODE
            Case MODE.HQ_MODE
                ' A negative index, the default, falls back to the HQ ship grid's active row.
                Dim currShipRow = p_ShipRowIdx
                If currShipRow < 0 Then
                    currShipRow = frmMain.sprSHIP_HQS.Sheets(0).ActiveRowIndex
                End If
                ' The IS_EXIST cell is converted to Boolean, so an empty cell or one that cannot
                ' be converted makes this assignment fail.
                Dim plandataIsExist As Boolean = frmMain.sprSHIP_HQS.Sheets(0).GetValue(currShipRow, COLUMNS_TAB_SHIP.IS_EXIST)
                ' Comparison binds tighter than Not, so this reads Not (x = False) and is true
                ' exactly when IS_EXIST holds true. In that case IMPORT and EXPORT are hidden;
                ' otherwise they are shown.
                If Not plandataIsExist = False Then
                    ' 実績データが存在する
                    spdIEH.Sheets(0).Columns(COLUMNS_TAB_LTP_IMP_EXP_HISTORY.IMPORT).Visible = False
                    spdIEH.Sheets(0).Columns(COLUMNS_TAB_LTP_IMP_EXP_HISTORY.EXPORT).Visible = False
                Else

                    spdIEH.Sheets(0).Columns(COLUMNS_TAB_LTP_IMP_EXP_HISTORY.IMPORT).Visible = True
                    spdIEH.Sheets(0).Columns(COLUMNS_TAB_LTP_IMP_EXP_HISTORY.EXPORT).Visible = True
                End If
            Case MODE.SHIP_MODE
                ' Ship mode always hides IMPORT and EXPORT, whatever the ship row holds.
                spdIEH.Sheets(0).Columns(COLUMNS_TAB_LTP_IMP_EXP_HISTORY.IMPORT).Visible = False
                spdIEH.Sheets(0).Columns(COLUMNS_TAB_LTP_IMP_EXP_HISTORY.EXPORT).Visible = False
            ' Admin mode leaves column visibility as it was before this call.
            Case MODE.ADMIN_MODE
                'nothing to do
        End Select


        ' Layout resumes only after both the rows and the column visibility are set, so the grid
        ' redraws once.
        spdIEH.ResumeLayout(True)
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

End Module
