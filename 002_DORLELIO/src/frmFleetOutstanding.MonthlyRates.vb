' Builds three sheets of overdue and outstanding figures for the fleet spreadsheet. Sheet 0 gets
' each selected ship's latest deck and engine rates, sheet 1 a twelve-month company trend, and
' sheet 2 each ship's latest counts and percentages. EachShip_OverDue and Fleet_LatestMonth both
' walk dlgSelectShip.targetShipList. For each ship they open a database, copy a template row for
' every ship after the first, and remove that copy again if the ship fails. Fleet_LatestMonth
' hands each row's figures to setOutstndingRate, which reuses the caller's open command. Deck
' means DEPT_CODE other than 'E' and engine means 'E'.
Option Strict Off
Option Explicit On

Imports System.Data.Odbc
Imports GrapeCity.ActiveReports.Document
Imports FarPoint.Win.Spread
Partial Public Class frmFleetOutstanding
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------------------
    ' FUNCTION NAME:EachShip_OverDue（各船のオーバーデュー・アウトスタンディング：最新の遅延率）
    '------------------------------------------------------------------------------------------
    Private Sub EachShip_OverDue()

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim obj_SHPDB_Connection = Nothing
        Dim obj_SHPDB_Command = Nothing
        Dim obj_SHPDB_Reader = Nothing
        Dim sSQL As String
        ' r starts on template row 5 and only advances after a ship's row is fully written, so it
        ' points at the next row to fill.
        Dim r As Integer = 5
        Dim shipID As String = ""
        Dim shipCode As String = ""
        Dim v As SheetView = sprFleetOutStandg.Sheets(0)

        For Each target As KeyValuePair(Of String, String) In dlgSelectShip.targetShipList
            ' Each key is "ID,code", split at the last comma; the value is the display name. A key
            ' without a comma leaves shipID and shipCode as they were for the previous entry, and
            ' an empty ID makes CLng throw inside the Try.
            Dim idx = target.Key.LastIndexOf(",")
            If (Not idx = -1) Then
                shipID = target.Key.Substring(0, idx)
                shipCode = target.Key.Substring(idx + 1)
            End If

            ' DB_TYPE 0 opens one Jet database file per ship, with the ship code substituted into
            ' the file name under DB_PATH. Any other value uses the shared connection, where ships
            ' are told apart by SHIP_ID alone.
            If glbAppInfo.DB_TYPE = 0 Then
                obj_SHPDB_Connection = openDatabase("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + glbAppInfo.DB_PATH + Replace("PMSC_DB_xxx.mdb", "xxx", shipCode, 1, 1) + ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")
            Else
                obj_SHPDB_Connection = openDatabase(glbCNN_SHPDB)
            End If
            ' Called with the connection and no SQL before any query; every later setCommandObj
            ' call in the loop passes Nothing for the connection and only new SQL text.
            setCommandObj(obj_SHPDB_Command, obj_SHPDB_Connection, "")

            Try
                ' Row 5 is the template row; each further ship gets a copy of it.
                If r > 5 Then v.AddRows(r, 1) : v.CopyRange(5, 0, r, 0, 1, v.ColumnCount, False)
                v.SetValue(r, 0, target.Value)
                v.SetNote(r, 0, target.Value)

                ' Deck (DEPT_CODE<>'E') goes to columns 1 and 4, engine to 2 and 5: the latest
                ' T_OVERDUE_RATE row of each department, as a percentage like Fleet_Monthly. Deck
                ' rows keep their counts in the _D columns (LTP_Update).
                For Each deck As Boolean In New Boolean() {True, False}
                    ' Jet has no LIMIT, so that branch uses TOP 1; both branches take the row with
                    ' the newest EXECUTE_DATE.
                    If glbAppInfo.DB_TYPE = 0 Then
                        sSQL = "SELECT TOP 1 OVERDUE_E AS OD, ALLITEM_E AS AI, C_OVERDUE_E AS COD, C_ALLITEM_E AS CAI FROM T_OVERDUE_RATE "
                        sSQL = sSQL & "WHERE COMPANY_ID=@COMPANY_ID AND SHIP_ID=@SHIP_ID AND DEPT_CODE='E' ORDER BY EXECUTE_DATE DESC;"
                    Else
                        sSQL = "SELECT OVERDUE_E AS OD, ALLITEM_E AS AI, C_OVERDUE_E AS COD, C_ALLITEM_E AS CAI FROM T_OVERDUE_RATE "
                        sSQL = sSQL & "WHERE COMPANY_ID=@COMPANY_ID AND SHIP_ID=@SHIP_ID AND DEPT_CODE='E' ORDER BY EXECUTE_DATE DESC LIMIT 1;"
                    End If
                    ' No other name in this SQL contains "='E'" or "_E", so the two replacements
                    ' change only the department test and the four rate columns.
                    If deck Then sSQL = Replace(Replace(sSQL, "='E'", "<>'E'"), "_E", "_D")
                    setCommandObj(obj_SHPDB_Command, Nothing, sSQL)
                    ' Parameters are cleared because the same command variable is reused for both
                    ' department passes.
                    obj_SHPDB_Command.Parameters.Clear()
                    obj_SHPDB_Command.Parameters.AddWithValue("@COMPANY_ID", glbCompanyID)
                    obj_SHPDB_Command.Parameters.AddWithValue("@SHIP_ID", CLng(shipID))
                    Dim c As Integer = IIf(deck, 1, 2)
                    ' Both cells are zeroed first, so a missing rate row or a zero denominator
                    ' shows 0 rather than whatever the copied or reused row held.
                    v.SetValue(r, c, 0)
                    v.SetValue(r, c + 3, 0)
                    obj_SHPDB_Reader = setDataReader(obj_SHPDB_Command)
                    If obj_SHPDB_Reader.Read = True Then
                        If NULLToZERO(obj_SHPDB_Reader("AI")) <> 0 Then
                            ' Example: OD 3 and AI 40 give 3 / 40 * 100 = 7.5, formatted to "7.50"
                            ' and stored as 7.5; the format rounds, so 1 of 3 stores 33.33.
                            v.SetValue(r, c, CDbl(Format(NULLToZERO(obj_SHPDB_Reader("OD")) / obj_SHPDB_Reader("AI") * 100, "0.00")))
                        End If
                        If NULLToZERO(obj_SHPDB_Reader("CAI")) <> 0 Then
                            v.SetValue(r, c + 3, CDbl(Format(NULLToZERO(obj_SHPDB_Reader("COD")) / obj_SHPDB_Reader("CAI") * 100, "0.00")))
                        End If
                    End If
                    closeDataReader(obj_SHPDB_Reader)
                Next

                ' Plain mean of deck and engine, as on the monthly sheet.
                v.SetValue(r, 3, (NULLToZERO(v.GetValue(r, 1)) + NULLToZERO(v.GetValue(r, 2))) / 2)
                v.SetValue(r, 6, (NULLToZERO(v.GetValue(r, 4)) + NULLToZERO(v.GetValue(r, 5))) / 2)

                r = r + 1

            Catch ex As Exception
                log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
                ' Only a row inserted for this ship is removed. When the first ship fails, r is
                ' still 5, so template row 5 stays and the next ship overwrites it.
                If r > 5 Then v.RemoveRows(r, 1)
            Finally
                ' Runs for every ship, success or failure, so each connection and command is
                ' released before the next ship opens its own.
                closeDatabase(obj_SHPDB_Connection)
                subDispose(obj_SHPDB_Command)
            End Try
        Next

        ' Each reader was already closed right after use; only the last one is disposed here.
        subDispose(obj_SHPDB_Reader)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    '------------------------------------------------------------------------------------------
    ' FUNCTION NAME:Fleet_Monthly（フリート部門月間オーバーデュー・アウトスタンディング本船推移）
    '------------------------------------------------------------------------------------------
    Private Sub Fleet_Monthly()

        ' ﾒｿｯﾄﾞ名称をﾛｸﾞ出力
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim obj_SHPDB_Connection = Nothing
        Dim obj_SHPDB_Command = Nothing
        Dim sSQL As String
        Dim obj_SHPDB_Reader = Nothing
        Dim r As Integer
        Dim c As Integer
        Dim ratio As String
        Dim ratio2 As Double
        Dim dtMax As Date
        Dim dtDate As Date
        Dim dt1 As Date
        Dim dt2 As Date

        ' 現在のシートをセット
        Dim v As SheetView = sprFleetOutStandg.Sheets(1)

        '会社のデータベースに変える
        obj_SHPDB_Connection = openDatabase(glbCNN_SHPDB)
        setCommandObj(obj_SHPDB_Command, obj_SHPDB_Connection, "")

        '最新月を取得（Ver1.21）
        sSQL = "SELECT Max(IMPORT_DATE) AS MAXDATE FROM W_OVERDUE_RATE;"

        setCommandObj(obj_SHPDB_Command, Nothing, sSQL)
        obj_SHPDB_Reader = setDataReader(obj_SHPDB_Command)
        If obj_SHPDB_Reader.Read = True Then
            If IsDBNull(obj_SHPDB_Reader("MAXDATE")) Then
                ' The MAX aggregate returns a row even on an empty table. MAXDATE is then NULL,
                ' and dtMax becomes the first day of the current month: the first of next month
                ' minus one month.
                dtMax = DateAdd(DateInterval.Month, -1, DateSerial(Year(Now), Month(Now) + 1, 1))
            Else
                dtMax = convDate(obj_SHPDB_Reader("MAXDATE"), 2)
            End If
        End If
        closeDataReader(obj_SHPDB_Reader)

        ' dt1 is eleven months before dtMax, so the loop below writes twelve months, from dtMax in
        ' row 5 back to the earliest in row 16.
        dt1 = DateAdd(DateInterval.Month, -11, dtMax)
        dt2 = dtMax

        '作成日・会社名をセット
        If glbAppInfo.LANG = 0 Then
            v.SetText(0, 3, "Date:" & convDateStr(Now))
        Else
            setJText(v.Cells(0, 3), "作成日:" & convDateStr(Now), True, 0)
        End If

        v.SetText(1, 3, GetCompanyName)

        '現在年月を取得してタイトルにセット
        r = 0
        Do While dt2 >= dt1
            ' Column 0 holds Date values, and both data loops find a month's row by exact equality
            ' with them.
            v.SetValue(r + 5, 0, dt2)
            dt2 = DateAdd(DateInterval.Month, -1, dt2)
            r = r + 1
        Loop

        'データをクリア（Vsr1.23)
        For r = 0 To 11
            ' Zeroing all six value columns leaves 0 for months without an import, and the row 17
            ' average counts those zeros.
            v.SetValue(r + 5, 1, 0)
            v.SetValue(r + 5, 2, 0)
            v.SetValue(r + 5, 3, 0)
            v.SetValue(r + 5, 4, 0)
            v.SetValue(r + 5, 5, 0)
            v.SetValue(r + 5, 6, 0)
        Next

        'SmartManagerの非表示部署（部SMS=E）を除く（Ver1.14）
        If glbAppInfo.DB_TYPE = 0 Then
            ' Rows are grouped by IMPORT_DATE and averaged across ships, newest twelve dates
            ' first. A date that equals no column-0 month, for example one on a different day than
            ' dtMax, matches no row and is dropped.
            sSQL = "SELECT TOP 12 IMPORT_DATE, AVG(OVERDUE) AS A_OVERDUE, AVG(ALLITEM) AS A_ALLITEM, AVG(C_OVERDUE) AS A_C_OVERDUE, AVG(C_ALLITEM) AS A_C_ALLITEM FROM W_OVERDUE_RATE "
            sSQL = sSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND DEPT_CODE<>'E' GROUP BY IMPORT_DATE ORDER BY IMPORT_DATE DESC"
        Else
            sSQL = "SELECT IMPORT_DATE, AVG(OVERDUE) AS A_OVERDUE, AVG(ALLITEM) AS A_ALLITEM, AVG(C_OVERDUE) AS A_C_OVERDUE, AVG(C_ALLITEM) AS A_C_ALLITEM FROM W_OVERDUE_RATE "
            sSQL = sSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND DEPT_CODE<>'E' GROUP BY IMPORT_DATE ORDER BY IMPORT_DATE DESC LIMIT 12"  'V1.34w
        End If

        setCommandObj(obj_SHPDB_Command, Nothing, sSQL)

        obj_SHPDB_Reader = setDataReader(obj_SHPDB_Command)
        Do While obj_SHPDB_Reader.Read = True
            dtDate = convDate(obj_SHPDB_Reader("IMPORT_DATE"), 2)
            For r = 0 To 11
                If v.GetValue(r + 5, 0) = dtDate Then
                    '%を計算(船部分)(Ver2.1)
                    If NULLToZERO(obj_SHPDB_Reader("A_OVERDUE")) <> 0 And NULLToZERO(obj_SHPDB_Reader("A_ALLITEM")) <> 0 Then
                        ratio = Format(obj_SHPDB_Reader("A_OVERDUE") / obj_SHPDB_Reader("A_ALLITEM") * 100, "0.00")
                        v.SetValue(r + 5, 1, CDbl(ratio))
                    End If

                    '%を計算(C部分),エンジニア（Ver1.34）
                    If NULLToZERO(obj_SHPDB_Reader("A_C_OVERDUE")) <> 0 And NULLToZERO(obj_SHPDB_Reader("A_C_ALLITEM")) <> 0 Then
                        ratio = Format(obj_SHPDB_Reader("A_C_OVERDUE") / obj_SHPDB_Reader("A_C_ALLITEM") * 100, "0.00")
                        v.SetValue(r + 5, 4, CDbl(ratio))
                    End If
                    ' Stops at the first matching month, since each grouped date can match only
                    ' one row.
                    Exit For
                End If
            Next r
        Loop
        closeDataReader(obj_SHPDB_Reader)

        'SmartManagerの非表示部署（部SMS=E）のみ
        If glbAppInfo.DB_TYPE = 0 Then
            ' Same query and matching for department 'E' only, filling columns 2 and 5 instead of
            ' 1 and 4.
            sSQL = "SELECT TOP 12 IMPORT_DATE, AVG(OVERDUE) AS A_OVERDUE, AVG(ALLITEM) AS A_ALLITEM, AVG(C_OVERDUE) AS A_C_OVERDUE, AVG(C_ALLITEM) AS A_C_ALLITEM FROM W_OVERDUE_RATE "
            sSQL = sSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND DEPT_CODE='E' GROUP BY IMPORT_DATE ORDER BY IMPORT_DATE DESC"
        Else
            sSQL = "SELECT IMPORT_DATE, AVG(OVERDUE) AS A_OVERDUE, AVG(ALLITEM) AS A_ALLITEM, AVG(C_OVERDUE) AS A_C_OVERDUE, AVG(C_ALLITEM) AS A_C_ALLITEM FROM W_OVERDUE_RATE "
            sSQL = sSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND DEPT_CODE='E' GROUP BY IMPORT_DATE ORDER BY IMPORT_DATE DESC LIMIT 12"   'V1.34w
        End If

        setCommandObj(obj_SHPDB_Command, Nothing, sSQL)

        obj_SHPDB_Reader = setDataReader(obj_SHPDB_Command)
        Do While obj_SHPDB_Reader.Read = True

            dtDate = convDate(obj_SHPDB_Reader("IMPORT_DATE"), 2)
            For r = 0 To 11
                If v.GetValue(r + 5, 0) = dtDate Then
                    '%を計算(船部分)(Ver2.1)
                    If NULLToZERO(obj_SHPDB_Reader("A_OVERDUE")) <> 0 And NULLToZERO(obj_SHPDB_Reader("A_ALLITEM")) <> 0 Then
                        ratio = Format(obj_SHPDB_Reader("A_OVERDUE") / obj_SHPDB_Reader("A_ALLITEM") * 100, "0.00")
                        v.SetValue(r + 5, 2, CDbl(ratio))
                    End If

                    '%を計算(エンジン部分) (Ver1.34w)
                    If NULLToZERO(obj_SHPDB_Reader("A_C_OVERDUE")) <> 0 And NULLToZERO(obj_SHPDB_Reader("A_C_ALLITEM")) <> 0 Then
                        ratio = Format(obj_SHPDB_Reader("A_C_OVERDUE") / obj_SHPDB_Reader("A_C_ALLITEM") * 100, "0.00")
                        v.SetValue(r + 5, 5, CDbl(ratio))
                    End If
                    Exit For
                End If
            Next r
        Loop
        closeDataReader(obj_SHPDB_Reader)

        '船合計計算
        For r = 0 To 11
            ' Plain mean of the two departments. Example: deck 4.00 and engine 0 give 2.00 in
            ' column 3.
            v.SetValue(r + 5, 3, (NULLToZERO(v.GetValue(r + 5, 1)) + NULLToZERO(v.GetValue(r + 5, 2))) / 2) 'Ver2.1 （船・部置き換え(Ver1.14A)

            '=================   エンジン合計計算 =================(Ver1.34w)
            v.SetValue(r + 5, 6, (NULLToZERO(v.GetValue(r + 5, 4)) + NULLToZERO(v.GetValue(r + 5, 5))) / 2)
        Next

        '平均を求める（Ver1.18）
        For c = 1 To 6
            ratio2 = 0
            For r = 0 To 11
                ' No NULLToZERO is needed, because every cell in rows 5 to 16, columns 1 to 6, was
                ' set to a number above.
                ratio2 = ratio2 + v.GetValue(r + 5, c)
            Next
            ' Always divides by 12, whatever the number of months with data: three months at 6.00
            ' and nine at 0 give 1.5.
            v.SetValue(17, c, ratio2 / 12)
        Next

        v = Nothing

        '会社のデータベースを閉じる
        closeDatabase(obj_SHPDB_Connection)

        subDispose(obj_SHPDB_Reader)
        ' The connection is closed before the last reader and the command are disposed.
        subDispose(obj_SHPDB_Command)

        ' ﾒｿｯﾄﾞ名称をﾛｸﾞ出力
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub


    '------------------------------------------------------------------------------------------
    ' FUNCTION NAME:Fleet_LatestMonth（フリート部門各種オーバーデュー・アウトスタンディング本船推移）
    '------------------------------------------------------------------------------------------
    Private Sub Fleet_LatestMonth()
        ' ﾒｿｯﾄﾞ名称をﾛｸﾞ出力
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim obj_SHPDB_Connection = Nothing
        Dim obj_SHPDB_Command = Nothing
        Dim sheet As SheetView
        Dim r As Integer
        Dim c As Integer
        Dim i As Integer
        Dim dbl As Double
        Dim update As Date
        Dim flag As Boolean

        Dim buffer As String = ""
        Dim dbname As String = ""

        sheet = sprFleetOutStandg.Sheets(2)

        With sheet

            ' Row 6 is this sheet's template row; r tracks the next row to fill, as in
            ' EachShip_OverDue.
            r = 6

            For Each target As KeyValuePair(Of String, String) In dlgSelectShip.targetShipList
                Dim idx = target.Key.LastIndexOf(",")
                If (Not idx = -1) Then
                    ' buffer receives the ship ID and dbname the code that names the per-ship
                    ' file.
                    buffer = target.Key.Substring(0, idx)
                    dbname = target.Key.Substring(idx + 1)
                End If

                If glbAppInfo.DB_TYPE = 0 Then
                    obj_SHPDB_Connection = openDatabase("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + glbAppInfo.DB_PATH + Replace("PMSC_DB_xxx.mdb", "xxx", dbname, 1, 1) + ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")
                Else
                    obj_SHPDB_Connection = openDatabase(glbCNN_SHPDB)
                End If

                setCommandObj(obj_SHPDB_Command, obj_SHPDB_Connection, "")

                Try

                    If r > 6 Then .AddRows(r, 1) : .CopyRange(6, 0, r, 0, 1, .ColumnCount, False)

                    .SetValue(r, 0, target.Value) '船名

                    .SetNote(r, 0, target.Value)

                    ' Year and month name are written only when flag is True after the call;
                    ' otherwise columns 1 and 2 keep what the row already held.
                    update = getLTPUpdateDate(obj_SHPDB_Connection, flag, CLng(buffer))
                    If flag = True Then
                        .SetValue(r, 1, Format(update, "yyyy")) '年
                        .SetValue(r, 2, setIfLangMonthName(Month(update))) '月
                    End If

                    ' Deck fills columns 3 to 8 and engine columns 9 to 14, both through the
                    ' command bound to this ship's connection.
                    setOutstndingRate(obj_SHPDB_Command, buffer, sheet, r, True)
                    setOutstndingRate(obj_SHPDB_Command, buffer, sheet, r, False)

                    r = r + 1

                Catch ex As Exception
                    log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                    log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
                    ' As in EachShip_OverDue, a failing first ship leaves template row 6 in place
                    ' for the next one.
                    If r > 6 Then .RemoveRows(r, 1)
                Finally
                    '会社のデータベースを閉じる
                    closeDatabase(obj_SHPDB_Connection)
                    subDispose(obj_SHPDB_Command)
                End Try

            Next

            '平均値計算
            For c = 3 To 14
                ' The average over the r - 6 written ship rows goes to row r + 1, leaving row r
                ' between the last ship and the average. Example: three ships succeed, r is 9,
                ' rows 6 to 8 are averaged into row 10. With no ship written, nothing is set.
                dbl = 0
                For i = 6 To r - 1
                    dbl += NULLToZERO(.GetValue(i, c))
                Next
                If r > 6 Then .SetValue(r + 1, c, dbl / (r - 6))
            Next

        End With

        sheet = Nothing

        ' ﾒｿｯﾄﾞ名称をﾛｸﾞ出力
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Writes two groups of three cells for one department of one ship: count, plan total and
    ''' percentage. The caller owns p_cmd and its connection; this method only swaps the SQL text
    ''' and disposes only its own reader.
    ''' </summary>
    Public Sub setOutstndingRate(ByVal p_cmd As Object, ByVal p_shipID As String, ByVal p_sheet As SheetView, ByVal pIdx As Integer, ByVal p_deck As Boolean)

        ' ﾒｿｯﾄﾞ名称をﾛｸﾞ出力
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim obj_SHPDB_Reader As Object = Nothing ' データベース検索用のObject
        Dim sSQL As String
        Dim sms As String
        Dim idx As Integer
        Dim c1 As Integer
        Dim c2 As Integer

        ' The SMS_CODE returned here splits the rows. Rows with that code feed columns idx + 3 to
        ' idx + 5; all other codes, and NULL, feed idx to idx + 2.
        sms = getCriticalCode

        '部
        If p_deck = True Then
            ' Deck uses columns 3 to 8 and engine columns 9 to 14, which is the range
            ' Fleet_LatestMonth averages.
            idx = 3
        Else
            idx = 9
        End If

        '未納
        c1 = 0
        c2 = 0
        ' An empty code skips this query, so c1 and c2 stay 0 and the three cells below are
        ' written as 0.
        If sms <> "" Then
            sSQL = "SELECT SUM(cnt_00) As SumCnt, SUM(pln_00) As SumPln FROM M_PLAN "
            sSQL = sSQL & "WHERE DEPT_CODE='E' AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & p_shipID & " "
            ' Rows flagged 'D' are left out. The IS NULL test keeps rows whose flag is NULL, which
            ' the <> comparison alone would drop.
            sSQL = sSQL & "AND SMS_CODE='" & sms & "' AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL);"
            If p_deck = True Then
                sSQL = Replace(sSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
            End If

            setCommandObj(p_cmd, Nothing, sSQL)
            obj_SHPDB_Reader = setDataReader(p_cmd)
            If obj_SHPDB_Reader.Read = True Then
                c1 = NULLToZERO(obj_SHPDB_Reader("SumCnt"))
                c2 = NULLToZERO(obj_SHPDB_Reader("SumPln"))
            End If
            closeDataReader(obj_SHPDB_Reader)
        End If
        '件数カウントの方法 (Ver1.29)
        If glbAppOpt.valCOUNT_METHOD = 1 Then
            p_sheet.SetValue(pIdx, idx + 3, c2 - c1)
        Else
            p_sheet.SetValue(pIdx, idx + 3, c1)
        End If
        p_sheet.SetValue(pIdx, idx + 4, c2)
        ' A zero plan total writes 0 instead of dividing. Unlike the other sheets, the percentage
        ' here is not rounded to two decimals.
        If c2 = 0 Then
            p_sheet.SetValue(pIdx, idx + 5, 0)
        Else
            '件数カウントの方法
            If glbAppOpt.valCOUNT_METHOD = 1 Then
                p_sheet.SetValue(pIdx, idx + 5, (c2 - c1) / c2 * 100)
            Else
                p_sheet.SetValue(pIdx, idx + 5, c1 / c2 * 100)
            End If
        End If

        'オーバーデュー
        c1 = 0
        c2 = 0
        sSQL = "SELECT SUM(cnt_00) As SumCnt, SUM(pln_00) As SumPln FROM M_PLAN "
        sSQL = sSQL & "WHERE DEPT_CODE='E' AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & p_shipID & " "
        ' Complement of the first query: any SMS_CODE other than the one from getCriticalCode,
        ' including NULL.
        sSQL = sSQL & "AND (SMS_CODE<>'" & sms & "' OR SMS_CODE IS NULL) AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL)"
        If p_deck = True Then
            ' Only the department test contains "='E'", so this short pattern leaves the SMS_CODE
            ' and flag conditions untouched.
            sSQL = Replace(sSQL, "='E'", "<>'E'")
        End If

        setCommandObj(p_cmd, Nothing, sSQL)
        obj_SHPDB_Reader = setDataReader(p_cmd)
        If obj_SHPDB_Reader.Read = True Then
            c1 = NULLToZERO(obj_SHPDB_Reader("SumCnt"))
            c2 = NULLToZERO(obj_SHPDB_Reader("SumPln"))
        End If
        closeDataReader(obj_SHPDB_Reader)
        '件数カウントの方法 (Ver1.29)
        If glbAppOpt.valCOUNT_METHOD = 1 Then
            p_sheet.SetValue(pIdx, idx, c2 - c1)
        Else
            p_sheet.SetValue(pIdx, idx, c1)
        End If
        p_sheet.SetValue(pIdx, idx + 1, c2)
        If c2 = 0 Then
            p_sheet.SetValue(pIdx, idx + 2, 0)
        Else
            '件数カウントの方法 (Ver1.29)
            If glbAppOpt.valCOUNT_METHOD = 1 Then
                p_sheet.SetValue(pIdx, idx + 2, (c2 - c1) / c2 * 100)
            Else
                p_sheet.SetValue(pIdx, idx + 2, c1 / c2 * 100)
            End If
        End If

        ' The reader was closed after each query; p_cmd is left for the caller to dispose.
        subDispose(obj_SHPDB_Reader)

        ' ﾒｿｯﾄﾞ名称をﾛｸﾞ出力
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

End Class
