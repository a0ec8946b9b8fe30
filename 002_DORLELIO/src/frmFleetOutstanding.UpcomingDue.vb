' Fills two sheets of the fleet outstanding spreadsheet with one row per ship chosen in
' dlgSelectShip, followed by an average row. Fleet_NextMonth opens each ship's database and finds
' the month after its last recorded date. It then calls setOutstndingRateForNextMonth once for
' deck and once for engine, and that method uses calcCount to count plans whose due date, stepped
' forward by its interval, falls in that month. Fleet_Overdue calls getOverDuePlanNum for deck and
' engine; it opens its own connection and counts all plans, plans due within a month of an import
' date, and plans already past it. Both report methods copy the first data row into each new row,
' so that row must already be laid out in the sheet.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports log4net

Partial Public Class frmFleetOutstanding
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes sheet 3: ship name in column 0, target year and month in columns 1 and 2, deck
    ''' results in columns 3 to 8 and engine results in 9 to 14, then per-column averages below the
    ''' ship rows.
    ''' </summary>
    Private Sub Fleet_NextMonth()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodInfo.GetCurrentMethod().Name)

        Dim appConRef As Object = Nothing
        Dim comGetRef As Object = Nothing

        Dim strShipID As String = ""
        Dim strShipCode As String = ""
        Dim sprOverDue As SheetView

        sprOverDue = sprFleetOutStandg.Sheets(3)
        With sprOverDue
            ' Row 6 is the first ship row and also the template copied for each later ship.
            Dim idxSpr As Integer = 6


            For Each item As KeyValuePair(Of String, String) In dlgSelectShip.targetShipList

                ' The key holds ship ID and ship code split at the last comma; a key without a
                ' comma leaves both values from the previous ship in place.
                Dim comer As Integer = item.Key.LastIndexOf(",")
                If comer <> -1 Then
                    strShipID = item.Key.Substring(0, comer)
                    strShipCode = item.Key.Substring(comer + 1)
                End If

                ' DB_TYPE 0 opens a separate Access file per ship, named from its code; any other
                ' type uses the shared connection string, and the queries filter by SHIP_ID.
                If glbAppInfo.DB_TYPE = 0 Then
                    appConRef = openDatabase("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + glbAppInfo.DB_PATH + Replace("PMSC_DB_xxx.mdb", "xxx", strShipCode, 1, 1) + ";Jet OLEDB:Database Password=<DB_PASSWORD>;")
                Else
                    appConRef = openDatabase(glbCNN_SHPDB)
                End If
                setCommandObj(comGetRef, appConRef, "")

                Try
                    ' Each ship after the first inserts a row at the current index and copies row
                    ' 6 into it, formatting included.
                    If idxSpr > 6 Then
                        .AddRows(idxSpr, 1)
                        .CopyRange(6, 0, idxSpr, 0, 1, .ColumnCount, False)
                    End If

                    .SetValue(idxSpr, 0, item.Value)
                    .SetNote(idxSpr, 0, item.Value)

                    '-- 来月の航海の最終日を取得する。
                    Dim bNext As Boolean
                    Dim dtNext As Date
                    ' bNext reports whether a date was found; without one, the year and month
                    ' cells keep whatever the template row holds.
                    dtNext = getLTPUpdateDate(appConRef, bNext, strShipID)
                    If bNext Then
                        ' Moves to day 1 of the following month, e.g. any day in month 3 gives day
                        ' 1 of month 4.
                        dtNext = New Date(dtNext.Year, dtNext.Month, 1).AddMonths(1)
                        .SetValue(idxSpr, 1, Format(dtNext, "yyyy"))
                        .SetValue(idxSpr, 2, setIfLangMonthName(dtNext.Month))
                    End If

                    '-------- 航海部 --------
                    setOutstndingRateForNextMonth(comGetRef, strShipID, sprOverDue, idxSpr, True)

                    '-------- 機関部 --------
                    setOutstndingRateForNextMonth(comGetRef, strShipID, sprOverDue, idxSpr, False)


                    ' Only a ship that completes without error advances the row; after a failure
                    ' the next ship reuses the same index.
                    idxSpr += 1

                Catch ex As Exception

                    ' A failed ship's inserted row is removed; a failure on the first ship leaves
                    ' row 6 with whatever was written before the error.
                    If idxSpr > 6 Then
                        .RemoveRows(idxSpr, 1)
                    End If
                    log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                    log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)

                Finally

                    ' Runs whether or not the ship succeeded, so each ship's connection is closed
                    ' before the next one opens.
                    subDispose(comGetRef)
                    closeDatabase(appConRef)

                End Try

            Next

            ' Columns 3 to 14 are the six deck and six engine columns written by
            ' setOutstndingRateForNextMonth.
            For idxElement As Integer = 3 To 14 Step 1

                Dim iTotal As Double = 0

                For idxRow As Integer = 6 To idxSpr - 1 Step 1
                    iTotal += NULLToZERO(.GetValue(idxRow, idxElement))
                Next

                ' The average goes one row below the last ship, leaving a blank row. The divisor
                ' is the number of rows filled. With none filled no average is written.
                If idxSpr > 6 Then .SetValue(idxSpr + 1, idxElement, (iTotal / (idxSpr - 6)))

            Next

        End With


        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodInfo.GetCurrentMethod().Name)

    End Sub


    ''' <summary>
    ''' Writes one department's six cells for a ship: general plans at idx to idx+2 and critical
    ''' plans at idx+3 to idx+5, each as outstanding count, plan count and percentage. p_cmd must
    ''' already be bound to an open connection, since its Connection is reused for the date lookup.
    ''' </summary>
    Public Sub setOutstndingRateForNextMonth(
                ByVal p_cmd As Object, ByVal p_shipID As String, ByVal p_sheet As SheetView, ByVal pIdx As Integer, ByVal p_deck As Boolean
       )

        Dim p_db As Object = Nothing
        Dim strSQL As String

        ' An empty critical code skips the critical query, leaving both critical counts at zero,
        ' so those three cells get 0.
        Dim strCode As String = getCriticalCode()
        Dim dblCount0 As Double = 0.0
        Dim dblCount1 As Double = 0.0
        Dim idx As Integer
        ' Deck uses columns 3 to 8 and engine 9 to 14, matching the averaging loop in
        ' Fleet_NextMonth.
        If p_deck Then
            idx = 3
        Else
            idx = 9
        End If


        Dim bSuccess As Boolean
        Dim dtLast As Date = getLTPUpdateDate(p_cmd.Connection, bSuccess, p_shipID)
        Dim dtFrom As Date
        Dim dtTo As Date
        If bSuccess Then
            ' The window is the whole month after the last recorded date, e.g. a last date in
            ' month 5 gives day 1 through the last day of month 6. If no date is found, both
            ' bounds stay at Date's default value.
            dtFrom = New Date(dtLast.Year, dtLast.Month, 1).AddMonths(1)
            dtTo = New Date(dtLast.Year, dtLast.Month, 1).AddMonths(2).AddDays(-1)
        End If

        '-- クリティカル項目

        If strCode <> "" Then

            strSQL = "SELECT UNIT, INTERV, DUE_DATE_L FROM M_PLAN WHERE "
            ' Values are concatenated into the SQL. Quotes in the critical code are doubled, and
            ' CLng throws on a non-numeric ship ID, which Fleet_NextMonth catches.
            strSQL = strSQL + "DEPT_CODE='E' AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & CLng(p_shipID) & " "
            strSQL = strSQL + "AND SMS_CODE='" & Replace(strCode, "'", "''") & "' AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL);"

            If p_deck Then
                ' Deck means every department other than 'E'. The Replace rewrites only the
                ' DEPT_CODE test.
                strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
            End If

            ' calcCount reuses p_cmd, replacing its SQL text, so the general query below must be
            ' set again afterwards.
            dblCount1 = calcCount(p_cmd, strSQL, dtFrom, dtTo)

        End If

        '-- Outstanding
        If glbAppOpt.valCOUNT_METHOD = 1 Then
            ' COUNT_METHOD 1 reports count1 minus count0 as outstanding; any other value reports
            ' count0. The percentage uses the same numerator over count1.
            p_sheet.SetValue(pIdx, idx + 3, dblCount1 - dblCount0)
        Else
            p_sheet.SetValue(pIdx, idx + 3, dblCount0)
        End If
        p_sheet.SetValue(pIdx, idx + 4, dblCount1)
        If dblCount1 = 0.0 Then '0除算で例外エラーとならないように、分母の値「0」をチェック、「0」で割れない理由より
            p_sheet.SetValue(pIdx, idx + 5, 0)
        Else
            If glbAppOpt.valCOUNT_METHOD = 1 Then
                p_sheet.SetValue(pIdx, idx + 5, (dblCount1 - dblCount0) / dblCount1 * 100)
            Else
                p_sheet.SetValue(pIdx, idx + 5, dblCount0 / dblCount1 * 100)
            End If
        End If

        ' Both counters are cleared so the general pass starts from zero.
        dblCount0 = 0.0
        dblCount1 = 0.0


        '-- 一般項目
        strSQL = "SELECT UNIT, INTERV, DUE_DATE_L FROM M_PLAN WHERE "
        strSQL = strSQL + "DEPT_CODE='E' AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & CLng(p_shipID) & " "
        ' General plans are those whose SMS_CODE differs from the critical code or is null, the
        ' complement of the critical query.
        strSQL = strSQL + "AND (SMS_CODE<>'" & Replace(strCode, "'", "''") & "' OR SMS_CODE IS NULL) AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL)"

        If p_deck Then
            ' The shorter pattern still matches only the DEPT_CODE test, because the other
            ' conditions use <> or IS NULL.
            strSQL = Replace(strSQL, "='E'", "<>'E'")
        End If

        dblCount1 = calcCount(p_cmd, strSQL, dtFrom, dtTo)

        '-- Outstanding
        If glbAppOpt.valCOUNT_METHOD = 1 Then
            p_sheet.SetValue(pIdx, idx, dblCount1 - dblCount0)
        Else
            p_sheet.SetValue(pIdx, idx, dblCount0)
        End If
        p_sheet.SetValue(pIdx, idx + 1, dblCount1)
        If dblCount1 = 0.0 Then '0除算で例外エラーとならないように、分母の値「0」をチェック、「0」で割れない理由より
            p_sheet.SetValue(pIdx, idx + 2, 0)
        Else
            If glbAppOpt.valCOUNT_METHOD = 1 Then
                p_sheet.SetValue(pIdx, idx + 2, (dblCount1 - dblCount0) / dblCount1 * 100)
            Else
                p_sheet.SetValue(pIdx, idx + 2, dblCount0 / dblCount1 * 100)
            End If
        End If

        subDispose(p_db)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodInfo.GetCurrentMethod().Name)


    End Sub

    ''' <summary>
    ''' Counts plans, at most one each, that come due between pDateS and pDateE inclusive, either by
    ''' their stored due date or by stepping it forward by its interval.
    ''' </summary>
    Private Function calcCount(ByVal p_cmd As Object, ByVal p_strSQL As String, ByVal pDateS As Date, ByVal pDateE As Date) As Integer

        Dim dateA As Date
        Dim intB As Double
        Dim dblCnt As Double = 0


        Dim p_rst As Object = Nothing
        setCommandObj(p_cmd, Nothing, p_strSQL)
        p_rst = setDataReader(p_cmd)
        Dim strUNIT As String

        Do While p_rst.Read()

            dateA = DECODE_Date(p_rst.Item("DUE_DATE_L"), 0)
            strUNIT = DECODE_Str(p_rst.Item("UNIT"), 0)
            intB = NULLToZERO(p_rst.Item("INTERV"))

            ' Rows with no unit or a zero interval are skipped, since they cannot be stepped.
            If IsDBNull(dateA) Or strUNIT = "" Or IsDBNull(intB) Or intB = 0 Then
                Continue Do
            End If

            If pDateS <= dateA And dateA <= pDateE Then
                dblCnt += 1.0
                Continue Do
            End If

            ' Steps the due date until it enters the window or reaches pDateE; a date already at
            ' or after pDateE is not stepped. Example: unit D, interval 7, due 10 days before
            ' pDateS: one step lands 3 days before, the next lands 4 days inside, counted once.
            Do Until pDateE <= dateA
                Select Case strUNIT
                    Case "H" : dateA = dateA.AddHours(intB)
                    Case "D" : dateA = dateA.AddDays(intB)
                    Case "W" : dateA = dateA.AddDays(intB * 7)
                    ' AddMonths takes an Integer, so a fractional INTERV is converted here under
                    ' Option Strict Off.
                    Case "M" : dateA = dateA.AddMonths(intB)
                    ' An unknown unit ends the stepping without counting the plan.
                    Case Else : Exit Do
                End Select

                If pDateS <= dateA And dateA <= pDateE Then
                    dblCnt += 1.0
                    Exit Do
                End If

            Loop

        Loop

        closeDataReader(p_rst)

        ' The Double count is converted to the Integer return type.
        calcCount = dblCnt


    End Function


    ''' <summary>
    ''' Returns three counts for one ship and department through its ByRef arguments: all plans,
    ''' plans whose DUE_DATE_S falls within one month from a reference import date, and plans due on
    ''' or before the day before it. aDeptCode "D" selects every department but E; any other value
    ''' selects E. After an exception, outputs not yet assigned keep the caller's values.
    ''' </summary>
    Private Sub getOverDuePlanNum(ByVal aShipID As String, ByVal aShipCode As String, ByVal aDeptCode As String, ByRef aNumAllPlan As Integer, ByRef aNumOverDueLeft1Month As Integer, ByRef aNumOverDueLeft1Day As Integer)

        Dim appConRef As Object = Nothing
        Dim comGetRef As Object = Nothing

        '-- 最後にインポートした船名報を取得する
        Dim dtImportDate As Date = getShipDelivery()

        Try

            If glbAppInfo.DB_TYPE = 0 Then
                appConRef = openDatabase("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + glbAppInfo.DB_PATH + Replace("PMSC_DB_xxx.mdb", "xxx", aShipCode, 1, 1) + ";Jet OLEDB:Database Password=<DB_PASSWORD>;")
            Else
                appConRef = openDatabase(glbCNN_SHPDB)
            End If
            setCommandObj(comGetRef, appConRef, "")

            Dim buf As String
            buf = "SELECT Max(TO_DATE) As MX FROM T_WR_IMP_EXP_HISTORY "
            buf = buf & "WHERE DEPT_CODE='E' AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & CLng(aShipID) & " "
            If aDeptCode = "D" Then
                buf = Replace(buf, "='E'", "<>'E'")
            End If
            setCommandObj(comGetRef, appConRef, buf)
            Dim objDate As Object = comGetRef.ExecuteScalar()
            ' Not and Not are both evaluated, without short-circuit; for Nothing or DBNull the
            ' delivery date stays.
            If Not IsNothing(objDate) And Not IsDBNull(objDate) Then
                dtImportDate = objDate
            End If

            '2009/04/27 インポートしていれば船から最新のインポート日付を取得
            If glbAppInfo.DB_TYPE = 0 Then
                buf = "SELECT TOP 1 IMPORT_DATE FROM T_WR_IMP_EXP_HISTORY "
                buf = buf & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & CLng(aShipID) & " AND DEPT_CODE='E' "
                buf = buf & "ORDER BY [SERIAL] DESC;"
            Else
                buf = "SELECT IMPORT_DATE FROM T_WR_IMP_EXP_HISTORY "
                buf = buf & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & CLng(aShipID) & " AND DEPT_CODE='E' "
                buf = buf & "ORDER BY SERIAL DESC LIMIT 1;"
            End If
            If aDeptCode = "D" Then
                buf = Replace(buf, "='E'", "<>'E'")
            End If
            setCommandObj(comGetRef, Nothing, buf)
            Dim objDate1 As Object = comGetRef.ExecuteScalar()
            ' The latest import date replaces the reference only if it is earlier, so the
            ' reference becomes the earlier of the two.
            If Not IsNothing(objDate1) And Not IsDBNull(objDate1) AndAlso (dtImportDate > objDate1) Then
                dtImportDate = objDate1
            End If


            '-- 期間(1ヶ月)
            Dim dtDueDateS As Date = DateAdd(DateInterval.Month, 1, dtImportDate)
            '-- 期間(１日)
            Dim dtDueDateE As Date = DateAdd(DateInterval.Day, -1, dtImportDate)

            ' Example: a reference on day 10 gives a one-month range from day 10 up to but not
            ' including day 10 of the next month, and an overdue bound of day 9 inclusive.
            Dim strWhereDueDate1Month As String = ""
            Dim strWhereDueDate1Day As String = ""
            buf = "SELECT COUNT(*) FROM M_PLAN "
            buf = buf & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & CLng(aShipID) & " AND DEPT_CODE='E' "
            buf = buf & "AND ITEM_CODE<>'F00' "
            buf = buf & "AND (EXT_JOB_TYPE IS NULL OR EXT_JOB_TYPE='') "
            buf = buf & "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
            If glbAppInfo.DB_TYPE = 0 Then
                ' DUE_DATE_S is formatted as yyyyMMdd text, so the bounds are compared as strings.
                ' Access uses FORMAT and the other database uses DATE_FORMAT.
                strWhereDueDate1Month = "AND '" & DECODE_Date(dtImportDate, 12) & "' <= FORMAT(DUE_DATE_S,'yyyyMMdd')" & _
                                        " AND FORMAT(DUE_DATE_S,'yyyyMMdd') < '" & DECODE_Date(dtDueDateS, 12) & "'"
                strWhereDueDate1Day = "AND FORMAT(DUE_DATE_S,'yyyyMMdd') <= '" & DECODE_Date(dtDueDateE, 12) & "'"
            Else
                strWhereDueDate1Month = "AND '" & DECODE_Date(dtImportDate, 12) & "' <= DATE_FORMAT(DUE_DATE_S,'%Y%m%d')" & _
                                        " AND DATE_FORMAT(DUE_DATE_S,'%Y%m%d') < '" & DECODE_Date(dtDueDateS, 12) & "'"
                strWhereDueDate1Day = "AND DATE_FORMAT(DUE_DATE_S,'%Y%m%d') <= '" & DECODE_Date(dtDueDateE, 12) & "'"
            End If
            If aDeptCode = "D" Then
                ' Only buf's department test changes; the date clauses carry no department
                ' condition.
                buf = Replace(buf, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
            End If
            '-- 全計画数
            setCommandObj(comGetRef, Nothing, buf & ";")
            ' All three queries share buf, so the two date-limited counts are subsets of this
            ' total.
            aNumAllPlan = comGetRef.ExecuteScalar()
            '-- 期間にかかる計画数
            setCommandObj(comGetRef, Nothing, buf & strWhereDueDate1Month & ";")
            aNumOverDueLeft1Month = comGetRef.ExecuteScalar()
            '-- 期限切れ計画数
            setCommandObj(comGetRef, Nothing, buf & strWhereDueDate1Day & ";")
            aNumOverDueLeft1Day = comGetRef.ExecuteScalar()

        Catch ex As Exception

            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)

        Finally
            closeDatabase(appConRef)
            subDispose(comGetRef)
        End Try

    End Sub

    ''' <summary>
    ''' Writes sheet 4: ship name in column 0, deck percentages in columns 1 and 3, engine
    ''' percentages in 5 and 7, and their averages one row below the last ship.
    ''' </summary>
    Private Sub Fleet_Overdue()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodInfo.GetCurrentMethod().Name)

        '---Fleet_Overdue

        Dim strShipID As String = ""
        Dim strShipCode As String = ""
        Dim sprOverDue As SheetView

        sprOverDue = sprFleetOutStandg.Sheets(4)
        With sprOverDue
            Dim idxSpr As Integer = 5


            For Each item As KeyValuePair(Of String, String) In dlgSelectShip.targetShipList

                Dim comer As Integer = item.Key.LastIndexOf(",")
                If comer <> -1 Then
                    strShipID = item.Key.Substring(0, comer)
                    strShipCode = item.Key.Substring(comer + 1)
                End If

                ' Row 5 is the template copied into each later ship's row. There is no per-ship
                ' Try here because getOverDuePlanNum catches its own errors, so every ship keeps
                ' its row.
                If idxSpr > 5 Then
                    .AddRows(idxSpr, 1)
                    .CopyRange(5, 0, idxSpr, 0, 1, .ColumnCount, False)
                End If
                .SetValue(idxSpr, 0, item.Value)

                Dim iNumAllPlan As Integer = 0
                Dim iNumOverDueLeft1Month As Integer = 0
                Dim iNumOverDueLeft1Day As Integer = 0
                getOverDuePlanNum(strShipID, strShipCode, "D", iNumAllPlan, iNumOverDueLeft1Month, iNumOverDueLeft1Day)
                If iNumAllPlan = 0 Then
                    .SetValue(idxSpr, 1, 0)
                    .SetValue(idxSpr, 3, 0)
                Else
                    ' Percentages of all plans, e.g. 40 plans with 6 due within a month and 2
                    ' overdue give 15 and 5.
                    .SetValue(idxSpr, 1, 100 * iNumOverDueLeft1Month / iNumAllPlan)
                    .SetValue(idxSpr, 3, 100 * iNumOverDueLeft1Day / iNumAllPlan)
                End If

                ' The counters are reset because getOverDuePlanNum leaves them as passed in if it
                ' fails before assigning them.
                iNumAllPlan = 0
                iNumOverDueLeft1Month = 0
                iNumOverDueLeft1Day = 0
                getOverDuePlanNum(strShipID, strShipCode, "E", iNumAllPlan, iNumOverDueLeft1Month, iNumOverDueLeft1Day)
                If iNumAllPlan = 0 Then
                    .SetValue(idxSpr, 5, 0)
                    .SetValue(idxSpr, 7, 0)
                Else
                    .SetValue(idxSpr, 5, 100 * iNumOverDueLeft1Month / iNumAllPlan)
                    .SetValue(idxSpr, 7, 100 * iNumOverDueLeft1Day / iNumAllPlan)
                End If

                idxSpr += 1

            Next

            ' Step 2 visits columns 1, 3, 5 and 7, the four percentage columns.
            For idxElement As Integer = 1 To 8 Step 2

                Dim iTotal As Double = 0

                For idxRow As Integer = 5 To idxSpr - 1 Step 1
                    iTotal += NULLToZERO(.GetValue(idxRow, idxElement))
                Next

                ' The divisor is the number of ship rows, and the blank row between keeps the
                ' average apart from the data.
                .SetValue(idxSpr + 1, idxElement, (iTotal / (idxSpr - 5)))

            Next


        End With

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodInfo.GetCurrentMethod().Name)


    End Sub

End Class
