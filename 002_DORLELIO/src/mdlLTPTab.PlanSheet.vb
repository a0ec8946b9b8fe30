' Rebuilds the long-term maintenance plan grid on the main form for the current ship and
' department: one row per plan record, plus twelve period columns holding projected and reported
' work marks. It first reads import and plan history tables to fill the updated-by and approved-by
' labels and to fix a reference date. It then reads the plan records through an open reader into
' the grid and flags items that are overdue against that date. A second pass works only on grid
' values and projects occurrences from each row's interval and unit into months, half-years or
' years, depending on which view option is checked. Report records are then loaded into a
' DataTable and matched to each row to set further marks, after which headers, formatting,
' selection and sorting are restored.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Partial Module mdlLTPTab
    Public Sub setLongTermPlan()

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodInfo.GetCurrentMethod().Name)

        ' Two connections are opened: cnShip/cmdShip carry the main queries and the plan reader,
        ' while cnCopy/cmdCopy run the COUNT query issued while that reader is still open on
        ' cnShip.
        Dim cnShip As Object = Nothing
        Dim cmdShip As Object = Nothing
        Dim cnCopy As Object = Nothing
        Dim cmdCopy As Object = Nothing
        Dim rdCopy As Object = Nothing
        Dim daShip As Object = Nothing
        Dim dtCalc As DataTable = Nothing

        Dim strSql As String
        Dim strEQUIP_CODE As String
        Dim strITEM_CODE As String

        ' The four mark texts come from form labels and are written into grid cells as they are;
        ' column 15 is later compared against the over-due text, so these values must differ from
        ' one another for the status logic to tell them apart.
        Dim strMark_Done_Date As String = frmMain.lblMarkDD_LTP.Text
        Dim strMark_Due_Soon_Date As String = frmMain.lblMarkWCD_LTP.Text
        Dim strMark_Over_Due_Date As String = frmMain.lblMarkOD_LTP.Text
        Dim strMark_Post_Done_Date As String = frmMain.lblMarkPOST_LTP.Text

        ' The ship delivery date is the fallback reference date when no plan history row exists.
        Dim dateShipDelivery As DateTime = getShipDelivery()
        Dim dateBackupDate As DateTime = getShipDelivery()

        Dim intCntRow As Integer
        Dim i As Integer, j As Short

        Dim dateExeDate As Date
        Dim snglLastDate As Double
        Dim snglIntervDay As Double
        Dim strIntervType As String
        Dim strItemClass As String

        Dim dateStartDate As Date, dateEndDate As Date, dateCurDate As Date, dateMarkDate As Date
        ' The arrays have 38 slots; the one-year views use indices 0 to 36 (one month end each),
        ' while the six- and twelve-year views use only 0 to 12.
        Dim dateEvents(37) As Date
        Dim dateEvents2(13) As Date
        Dim sngWorkDay(37) As Double
        Dim sngWorkDay2(13) As Double
        Dim sngCalc(37) As Double
        Dim sngCalc2(13) As Double
        Dim snglCalc As Double

        Dim snglThisYear As Long
        Dim snglNextYear As Long

        Dim bolCheck As Boolean
        Dim eventDate As Date
        Dim strTmpEQUIP_CODE As String
        ' Indexed by grid row and resized as rows are added, so the second pass can read each
        ' row's expected hours without going back to the database.
        Dim lngEXPECTED_HOURS(1) As Long
        Dim strCirticalCode As String
        Dim shtLtpStrtMonth As Short

        Dim intColOut As Short

        Dim intChkCnt As Integer

        ' The option value is the first month shown in the one-year views; zero, negative or
        ' missing values fall back to January.
        shtLtpStrtMonth = NULLToZERO(getOptionValue("OPTION_DATA2"))
        If shtLtpStrtMonth <= 0 Then shtLtpStrtMonth = 1
        strCirticalCode = getCriticalCode()
        ' Every display window below is placed relative to the current calendar year.
        snglThisYear = Year(Now)
        strTmpEQUIP_CODE = ""
        strEQUIP_CODE = ""
        strITEM_CODE = ""

        ' 年間表に表示する日付を取得
        cnShip = openDatabase(glbCNN_SHPDB)
        ' cnShip and cnCopy point at the same database; see the note on the declarations for why
        ' two are kept.
        Call setCommandObj(cmdShip, cnShip)
        cnCopy = openDatabase(glbCNN_SHPDB)
        Call setCommandObj(cmdCopy, cnCopy)
        strSql = "SELECT Max(TO_DATE) As MX FROM T_WR_IMP_EXP_HISTORY "
        strSql = strSql & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"
        ' When INIT_DEPT is 0, every occurrence of ='E' is rewritten to <>'E' (case-sensitive, all
        ' occurrences), so the query selects every department except E; the same switch is applied
        ' to each query in this method.
        If glbAppInfo.INIT_DEPT = 0 Then
            strSql = Replace(strSql, "='E'", "<>'E'", 1, -1, vbBinaryCompare)
        End If
        Call setCommandObj(cmdShip, Nothing, strSql)
        rdCopy = setDataReader(cmdShip)
        ' A MAX over no rows returns one row whose value is NULL, so the IsDBNull check keeps the
        ' delivery-date fallback in that case.
        If rdCopy.Read AndAlso Not IsDBNull(rdCopy("MX")) Then
            dateBackupDate = rdCopy("MX")
        End If
        Call closeDataReader(rdCopy)
        ' DB_TYPE 0 uses TOP 1 with a bracketed column name; other types use LIMIT 1. Both return
        ' the import date of the highest SERIAL row.
        If glbAppInfo.DB_TYPE = 0 Then
            strSql = "SELECT TOP 1 IMPORT_DATE FROM T_WR_IMP_EXP_HISTORY "
            strSql = strSql & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
            strSql = strSql & "ORDER BY [SERIAL] DESC;"
        Else
            strSql = "SELECT IMPORT_DATE FROM T_WR_IMP_EXP_HISTORY "
            strSql = strSql & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
            strSql = strSql & "ORDER BY SERIAL DESC LIMIT 1;"
        End If
        If glbAppInfo.INIT_DEPT = 0 Then
            strSql = Replace(strSql, "='E'", "<>'E'", 1, -1, vbBinaryCompare)
        End If
        Call setCommandObj(cmdShip, Nothing, strSql)
        rdCopy = setDataReader(cmdShip)
        If rdCopy.Read AndAlso Not IsDBNull(rdCopy("IMPORT_DATE")) Then
            ' Keeps the earlier of the latest TO_DATE and the last import date.
            If dateBackupDate > rdCopy("IMPORT_DATE") Then
                dateBackupDate = rdCopy("IMPORT_DATE")
            End If
        End If
        Call closeDataReader(rdCopy)

        '長期修理計画の更新日時を取得（実際にはデータ取り込み日ではない）
        '船側のインポートエクスポート履歴から、最後にインポートが実施された順番をサーバーにコピーし、
        '同時に更新者名と達成者名・更新日時と達成日時をコピーし、変更がない限り、別のデータ取り込みが実施
        '実施されても、更新日時は、同じ処理が実施されたときとなります。
        strSql = "SELECT UPDATE_USER, UPDATE_DATE FROM T_LTP_IMP_EXP_HISTORY "
        ' The subquery finds the newest UPDATE_DATE for this ship and department, and the outer
        ' filters repeat the same keys so that only rows of this ship match that timestamp; if
        ' several rows share it, only the first one read is shown.
        strSql = strSql & "WHERE UPDATE_DATE=(SELECT Max(UPDATE_DATE) As MX FROM T_LTP_IMP_EXP_HISTORY "
        strSql = strSql & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E') "
        strSql = strSql & "AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"
        If glbAppInfo.INIT_DEPT = 0 Then
            strSql = Replace(strSql, "='E'", "<>'E'", 1, -1, vbBinaryCompare)
        End If
        Call setCommandObj(cmdShip, Nothing, strSql)
        rdCopy = setDataReader(cmdShip)
        If rdCopy.Read Then
            frmMain.lblUpdatedBy_LTP.Text = DECODE_Str(rdCopy("UPDATE_USER"))
            frmMain.lblUpdatedOn_LTP.Text = Format(DECODE_Date(rdCopy("UPDATE_DATE")), glbAppOpt.strDATE_FMT)

            ' dateMarkDate becomes the reference for the overdue check on each plan row and, after
            ' conversion, the end of the report window further down.
            dateMarkDate = rdCopy("UPDATE_DATE")
            dateBackupDate = convDate(dateMarkDate, 2)            '②
        Else
            frmMain.lblUpdatedBy_LTP.Text = ""
            frmMain.lblUpdatedOn_LTP.Text = ""

            dateMarkDate = dateShipDelivery
            dateBackupDate = dateShipDelivery         '②
        End If
        Call closeDataReader(rdCopy)

        strSql = "SELECT APPROVE_USER, APPROVE_DATE FROM T_LTP_IMP_EXP_HISTORY "
        strSql = strSql & "WHERE UPDATE_DATE = (SELECT Max(UPDATE_DATE) As MX FROM T_LTP_IMP_EXP_HISTORY "
        strSql = strSql & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E') "
        strSql = strSql & "AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"
        If glbAppInfo.INIT_DEPT = 0 Then
            strSql = Replace(strSql, "='E'", "<>'E'", 1, -1, vbBinaryCompare)
        End If
        Call setCommandObj(cmdShip, Nothing, strSql)
        rdCopy = setDataReader(cmdShip)
        If rdCopy.Read Then
            frmMain.lblApplovedBy_LTP.Text = DECODE_Str(rdCopy("APPROVE_USER"))
            ' The approval query uses the same newest-UPDATE_DATE row as the update query, so both
            ' label pairs describe one history entry.
            frmMain.lblApplovedOn_LTP.Text = DECODE_Date(rdCopy("APPROVE_DATE"), 5)

        Else
            frmMain.lblApplovedBy_LTP.Text = ""
            frmMain.lblApplovedOn_LTP.Text = ""
        End If
        Call closeDataReader(rdCopy)

        '対象機番のみ
        strSql = "SELECT M_PLAN.* FROM M_PLAN "
        ' Only M_PLAN columns are returned; the LEFT JOIN makes M_CODE_CONV columns available to
        ' the optional filter clause appended below.
        strSql = strSql & "LEFT JOIN M_CODE_CONV ON ( M_PLAN.COMPANY_ID = M_CODE_CONV.COMPANY_ID) AND (M_PLAN.SHIP_ID = M_CODE_CONV.SHIP_ID) AND (M_PLAN.DEPT_CODE = M_CODE_CONV.DEPT_CODE) AND (M_PLAN.EQUIP_CODE = M_CODE_CONV.EQUIP_CODE) AND (M_PLAN.ITEM_CODE = M_CODE_CONV.ITEM_CODE) "
        strSql = strSql & "WHERE M_PLAN.COMPANY_ID=" & glbCompanyID & " AND M_PLAN.SHIP_ID=" & glbAppInfo.SHIP_ID & " AND M_PLAN.DEPT_CODE='E'"
        strSql = strSql & "AND M_PLAN.ITEM_CODE<>'F00' "
        If glbAppInfo.INIT_DEPT = 0 Then
            strSql = Replace(strSql, "='E'", "<>'E'", 1, -1, vbBinaryCompare)
        End If

        Dim strWhere As String
        Dim strOpt1 As String
        Dim strOpt2 As String
        strWhere = ""

        ' The filter text is appended as it stands, before ORDER BY, so it must be a valid
        ' condition on the joined tables.
        If glbFilter.Enable = True Then
            strWhere = " AND " & glbFilter.StrWhere
        End If
        ' Ordering by equipment and then item groups rows of one equipment together, which the
        ' greying of repeated equipment codes below depends on.
        strOpt1 = " ORDER BY M_PLAN.EQUIP_CODE, M_PLAN.ITEM_CODE"
        strSql = strSql & strWhere & strOpt1 & ";"

        Call setCommandObj(cmdShip, Nothing, strSql)
        rdCopy = setDataReader(cmdShip)

        With frmMain.sprLTP
            ' Layout is suspended until all rows, marks and headers are written and is resumed
            ' near the end of the method.
            .SuspendLayout()
            With .Sheets(0)
                ' Setting RowCount to 0 discards every row from a previous call before refilling.
                .RowCount = 0
                If rdCopy.HasRows Then
                    intCntRow = 0
                    Do While rdCopy.Read
                        ' The sheet grows by one row per record; intCntRow is both the record
                        ' count so far and the index of the row being filled.
                        .RowCount = intCntRow + 1
                        ' ReDim Preserve keeps the hours already stored for earlier rows and
                        ' leaves the array one slot larger than RowCount.
                        ReDim Preserve lngEXPECTED_HOURS(.RowCount)

                        If DECODE_Str(rdCopy("APPLICATION_FLAG")) <> "" Then
                            Call .SetValue(intCntRow, 0, rdCopy("APPLICATION_FLAG"))
                        End If
                        ' Equipment and item codes are shown in their custom form; GetOrgCode
                        ' turns them back into stored codes when reports are matched.
                        Call GetCustomCode(rdCopy("EQUIP_CODE"), rdCopy("ITEM_CODE"), strEQUIP_CODE, strITEM_CODE)
                        Call .SetValue(intCntRow, 1, strEQUIP_CODE)
                        Call .SetValue(intCntRow, 2, strITEM_CODE)
                        Call .SetValue(intCntRow, 3, rdCopy("ITEM_NAME"))
                        ' The flag is True when either a work procedure or an attachment is
                        ' present, and False only when both decode to empty.
                        Call .SetValue(intCntRow, 4, IIf(DECODE_Str(rdCopy("WORK_PROCEDURE"), 0) = "" And DECODE_Str(rdCopy("ATTACHMENT"), 0) = "", False, True))
                        Call .SetValue(intCntRow, 5, rdCopy("DEPT_CODE"))
                        Call .SetValue(intCntRow, 6, rdCopy("PIC_CODE"))
                        Call .SetValue(intCntRow, 7, DECODE_Str(rdCopy("SMS_CODE")) & DECODE_Str(rdCopy("SMS_CODE2")) & DECODE_Str(rdCopy("SMS_CODE3")))
                        Call .SetValue(intCntRow, 8, rdCopy("WORKER_D"))
                        Call .SetValue(intCntRow, 9, rdCopy("WORKER_S"))
                        Call .SetValue(intCntRow, 10, rdCopy("WORKER_L"))
                        Call .SetValue(intCntRow, 11, rdCopy("INTERV"))
                        Call .SetValue(intCntRow, 12, DECODE_Str(rdCopy("UNIT")))
                        Call .SetValue(intCntRow, 13, rdCopy("LAST_DATE_L"))
                        Call .SetValue(intCntRow, 14, rdCopy("DUE_DATE_L"))
                        ' Columns 28 and 29 hold repair values and are hidden further down.
                        Call .SetValue(intCntRow, 28, rdCopy("pending_repair")) 'REP-P
                        Call .SetValue(intCntRow, 29, rdCopy("temp_repair"))    'REP-S
                        ' Column 15 is the status cell: it starts blank in red on white, so a mark
                        ' written later shows in red unless recoloured.
                        Call .SetValue(intCntRow, 15, "")
                        .Cells(intCntRow, 15).ForeColor = Drawing.Color.Red
                        .Cells(intCntRow, 15).BackColor = Color.White

                        If Not IsDBNull(rdCopy("LAST_DATE_L")) And Not IsDBNull(rdCopy("DUE_DATE_L")) Then
                            ' A negative difference in seconds means the due date is before the
                            ' reference date. Example: with a reference of 1 May and a due date of
                            ' 30 April, the result is negative and the row gets the over-due mark.
                            If DateDiff(DateInterval.Second, dateMarkDate, rdCopy("DUE_DATE_L")) < 0 Then                          '②
                                Call .SetValue(intCntRow, 15, strMark_Over_Due_Date)
                                ' Overdue rows whose first SMS code equals the configured critical
                                ' code also get a pink background.
                                If DECODE_Str(rdCopy("SMS_CODE")) = strCirticalCode Then                                           '②
                                    .Cells(intCntRow, 15).BackColor = Color.LightPink
                                End If
                            End If
                        End If

                        lngEXPECTED_HOURS(intCntRow) = NULLToZERO(rdCopy("EXPECTED_HOURS"))

                        ' The first equipment code of each group stays black; later rows with the
                        ' same code turn gray. This works only because of the ORDER BY above.
                        If strTmpEQUIP_CODE = rdCopy("EQUIP_CODE") Then
                            .Cells(intCntRow, 1).ForeColor = Drawing.Color.Gray
                        Else
                            strTmpEQUIP_CODE = rdCopy("EQUIP_CODE")
                        End If

                        If Not IsDBNull(rdCopy("EXT_JOB_TYPE")) Then
                            ' For HQS_JOB plans, the overdue mark is cleared when at least one
                            ' report for the same equipment and item exists that is not flagged D.
                            If rdCopy("EXT_JOB_TYPE") = "HQS_JOB" Then
                                '当該Plannoについて、報告されているかを確認
                                strSql = "SELECT COUNT(*) FROM M_REPORT "
                                strSql = strSql & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                                ' Single quotes in the codes are doubled so the values can be
                                ' embedded in the SQL literal.
                                strSql = strSql & "AND EQUIP_CODE='" & Replace(rdCopy("EQUIP_CODE") & "", "'", "''") & "' AND ITEM_CODE='" & Replace(rdCopy("ITEM_CODE") & "", "'", "''") & "' "
                                strSql = strSql & "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
                                If glbAppInfo.INIT_DEPT = 0 Then
                                    strSql = Replace(strSql, "='E'", "<>'E'", 1, -1, vbBinaryCompare)
                                End If
                                ' The count runs on the second connection, because cnShip is still
                                ' busy with the open plan reader.
                                Call setCommandObj(cmdCopy, Nothing, strSql)
                                If cmdCopy.executeScalar > 0 Then
                                    .SetValue(intCntRow, 15, "")
                                End If
                            End If
                        End If

                        intCntRow = intCntRow + 1

                    Loop
                End If
            End With
        End With
        Call closeDataReader(rdCopy)

        With frmMain.sprLTP
            With .Sheets(0)
                ' This pass reads back only values already in the grid, so no query is run while
                ' rows are processed.
                For intCntRow = 0 To .RowCount - 1
                    snglLastDate = NULLToZERO(.GetValue(intCntRow, 11))
                    strIntervType = DECODE_Str(.GetValue(intCntRow, 12), 0)

                    ' The interval unit is mapped to the interval strings accepted by DateDiff and
                    ' by DateAdd2: hours, days, weeks and months. Any other unit leaves the class
                    ' empty and the row is skipped.
                    Select Case strIntervType
                        Case "H"
                            strItemClass = "h"
                        Case "D"
                            strItemClass = "d"
                        Case "W"
                            strItemClass = "ww"
                        Case "M"
                            strItemClass = "m"
                        Case Else
                            strItemClass = ""
                    End Select

                    ' Rows without a last date, with an unknown unit or a zero interval, or with
                    ' an hour unit but no expected hours get no projected marks.
                    bolCheck = True
                    If IsDBNull(.GetValue(intCntRow, 13)) Then bolCheck = False
                    If Trim(strItemClass) = "" Or snglLastDate = 0 Then bolCheck = False
                    If strIntervType = "H" And lngEXPECTED_HOURS(intCntRow) = 0 Then bolCheck = False
                    If bolCheck = True Then
                        If strIntervType = "H" Then
                            ' Hour intervals are turned into a number of months: the interval (at
                            ' least 24) is divided by the expected hours and rounded by CInt to at
                            ' least 1. Example: 8000 h with 500 expected hours gives 16, while 10
                            ' h raised to 24 with 500 expected hours rounds to 0 and becomes 1.
                            If snglLastDate < 24 Then snglLastDate = 24
                            snglIntervDay = CInt(snglLastDate / lngEXPECTED_HOURS(intCntRow))
                            If snglIntervDay = 0 Then snglIntervDay = 1
                            strItemClass = "m"
                        Else
                            snglIntervDay = snglLastDate
                        End If
                        '当日を計算基準として計算
                        Select Case True
                            Case frmMain.opt1Y_LTP.Checked Or frmMain.optNext1Y_LTP.Checked
                                dateStartDate = DateSerial(snglThisYear, 1, 1)
                                dateEndDate = DateSerial(snglThisYear + 3, 12, 31)
                                dateCurDate = .GetValue(intCntRow, 13)

                                ' A due date inside the window anchors the projection. Otherwise
                                ' the anchor is the date DateAdd2 derives from the window start
                                ' and minus one interval.
                                If DECODE_Date(.GetValue(intCntRow, 14), 3) >= dateStartDate Then
                                    dateExeDate = convDate(.GetValue(intCntRow, 14))
                                Else
                                    dateExeDate = DateAdd2(strItemClass, -1 * snglIntervDay, dateStartDate)
                                End If
                                Call DatePart(DateInterval.Day, dateExeDate)
                                eventDate = DateSerial(snglThisYear, 1, 1)
                                ' Builds month ends starting from January of this year: slot 0 is
                                ' 31 December of the previous year, slot 1 is 31 January, slot 12
                                ' is 31 December of this year, and slot 36 is 31 December two
                                ' years on.
                                For i = 0 To 36
                                    dateEvents(i) = DateAdd(DateInterval.Day, -1, eventDate)
                                    eventDate = DateAdd(DateInterval.Month, 1, eventDate)
                                Next
                                ' Each count is the number of whole intervals between the anchor
                                ' and that month end, with Fix truncating toward zero. Example: an
                                ' anchor of 15 March with a 3-month interval gives 0 for April and
                                ' May and 1 for June.
                                For i = 0 To 36
                                    sngWorkDay(i) = DateDiff(strItemClass, dateExeDate, dateEvents(i))
                                    sngCalc(i) = Fix(sngWorkDay(i) / snglIntervDay)
                                Next

                                ' The start month picks the first month slot to show. The
                                ' next-year view shifts it by 12, so a start month of 4 shows
                                ' April to March of this year or of next year.
                                intColOut = shtLtpStrtMonth
                                If frmMain.optNext1Y_LTP.Checked Then intColOut = intColOut + 12

                                j = 0
                                For i = intColOut To intColOut + 11
                                    Call .SetValue(intCntRow, 16 + j, "")
                                    ' A month is marked when its interval count rises above the
                                    ' previous month's, meaning an occurrence falls inside it, or
                                    ' when the anchor date itself lies in that month. In the March
                                    ' example, March and June are marked.
                                    If sngCalc(i) > 0 And sngCalc(i) - sngCalc(i - 1) > 0 Then
                                        Call .SetValue(intCntRow, 16 + j, strMark_Done_Date)
                                    ElseIf sngCalc(i) >= 0 And dateExeDate.ToString("yyyyMM") = dateEvents(i).ToString("yyyyMM") Then
                                        Call .SetValue(intCntRow, 16 + j, strMark_Done_Date)
                                    End If
                                    j = j + 1
                                Next

                            Case frmMain.opt6Y_LTP.Checked
                                ' The six-year view covers two years back to three years ahead in
                                ' half-years, so each of the twelve columns is one half-year.
                                dateStartDate = DateSerial(snglThisYear - 2, 1, 1)
                                dateEndDate = DateSerial(snglThisYear + 3, 12, 31)
                                If Not IsDBNull(.GetValue(intCntRow, 14)) Then
                                    dateCurDate = convDate(.GetValue(intCntRow, 14))
                                End If

                                If IsNumeric(snglIntervDay) Or strItemClass <> "" Then
                                    If DECODE_Date(.GetValue(intCntRow, 14), 3) >= dateStartDate Then
                                        dateExeDate = dateCurDate
                                    Else
                                        dateExeDate = DateAdd2(strItemClass, -1 * snglIntervDay, dateStartDate)
                                    End If
                                    ' Slot k ends the half-year before column k: slot 0 is 31
                                    ' December three years back, slot 1 is 30 June two years back,
                                    ' and slot 12 is 31 December three years ahead.
                                    dateEvents(0) = DateAdd(DateInterval.Day, -1, DateSerial(snglThisYear - 2, 1, 1))
                                    dateEvents(1) = DateAdd(DateInterval.Day, -1, DateSerial(snglThisYear - 2, 7, 1))
                                    dateEvents(2) = DateAdd(DateInterval.Day, -1, DateSerial(snglThisYear - 1, 1, 1))
                                    dateEvents(3) = DateAdd(DateInterval.Day, -1, DateSerial(snglThisYear - 1, 7, 1))
                                    dateEvents(4) = DateAdd(DateInterval.Day, -1, DateSerial(snglThisYear, 1, 1))
                                    dateEvents(5) = DateAdd(DateInterval.Day, -1, DateSerial(snglThisYear, 7, 1))
                                    dateEvents(6) = DateAdd(DateInterval.Day, -1, DateSerial(snglThisYear + 1, 1, 1))
                                    dateEvents(7) = DateAdd(DateInterval.Day, -1, DateSerial(snglThisYear + 1, 7, 1))
                                    dateEvents(8) = DateAdd(DateInterval.Day, -1, DateSerial(snglThisYear + 2, 1, 1))
                                    dateEvents(9) = DateAdd(DateInterval.Day, -1, DateSerial(snglThisYear + 2, 7, 1))
                                    dateEvents(10) = DateAdd(DateInterval.Day, -1, DateSerial(snglThisYear + 3, 1, 1))
                                    dateEvents(11) = DateAdd(DateInterval.Day, -1, DateSerial(snglThisYear + 3, 7, 1))
                                    dateEvents(12) = DateAdd(DateInterval.Day, -1, DateSerial(snglThisYear + 4, 1, 1))
                                    For i = 0 To 12
                                        sngWorkDay(i) = DateDiff(strItemClass, dateExeDate, dateEvents(i))
                                        sngCalc(i) = Fix(sngWorkDay(i) / snglIntervDay)
                                    Next
                                    For i = 0 To 11
                                        Call .SetValue(intCntRow, 16 + i, "")
                                        ' Column i is marked when the count rises between its
                                        ' start and end boundaries, or when the anchor falls after
                                        ' boundary i and on or before boundary i+1.
                                        If sngCalc(i + 1) > 0 And sngCalc(i + 1) - sngCalc(i) > 0 Then
                                            Call .SetValue(intCntRow, 16 + i, strMark_Done_Date)
                                        End If
                                        If dateExeDate > dateEvents(i) And dateExeDate <= dateEvents(i + 1) Then
                                            Call .SetValue(intCntRow, 16 + i, strMark_Done_Date)
                                        End If
                                    Next
                                End If

                            Case frmMain.opt12Y_LTP.Checked
                                ' The twelve-year view has one column per year, from five years
                                ' back to six years ahead.
                                dateStartDate = DateSerial(snglThisYear - 5, 1, 1)
                                dateEndDate = DateSerial(snglThisYear + 7, 12, 31)
                                If Not IsDBNull(.GetValue(intCntRow, 14)) Then
                                    dateCurDate = convDate(.GetValue(intCntRow, 14))
                                End If

                                If snglIntervDay <> 0 Or strItemClass <> "" Then
                                    If DECODE_Date(.GetValue(intCntRow, 14), 3) >= dateStartDate Then
                                        dateExeDate = dateCurDate
                                    Else
                                        dateExeDate = DateAdd2(strItemClass, -1 * snglIntervDay, dateStartDate)
                                    End If
                                    For i = 0 To 12
                                        ' Slot i is 31 December before year (this year - 5 + i),
                                        ' so column i spans slot i to slot i+1.
                                        dateEvents(i) = DateAdd(DateInterval.Day, -1, DateSerial(snglThisYear - 5 + i, 1, 1))
                                        sngWorkDay(i) = DateDiff(strItemClass, dateExeDate, dateEvents(i))
                                        sngCalc(i) = Fix(sngWorkDay(i) / snglIntervDay)
                                    Next
                                    For i = 0 To 11
                                        Call .SetValue(intCntRow, 16 + i, "")
                                        If sngCalc(i + 1) > 0 And sngCalc(i + 1) - sngCalc(i) > 0 Then
                                            Call .SetValue(intCntRow, 16 + i, strMark_Done_Date)
                                        End If
                                        ' As in the six-year view, the anchor's own year is marked
                                        ' even when no count rises inside it.
                                        If dateExeDate > dateEvents(i) And dateExeDate <= dateEvents(i + 1) Then
                                            Call .SetValue(intCntRow, 16 + i, strMark_Done_Date)
                                        End If
                                    Next
                                End If

                        End Select
                    End If
                Next
            End With
        End With

        'SQLの発行は、ここでは不可。
        'ループの中で発行すると、Activeなコネクションに影響がある
        'List out Planned jobs
        If frmMain.opt1Y_LTP.Checked Then
            ' The report window starts at the first shown period of the checked view, with the
            ' six-year view as the default branch.
            dateStartDate = DateSerial(snglThisYear, shtLtpStrtMonth, 1)
        ElseIf frmMain.optNext1Y_LTP.Checked Then
            dateStartDate = DateSerial(snglThisYear + 1, shtLtpStrtMonth, 1)
        ElseIf frmMain.opt12Y_LTP.Checked Then
            dateStartDate = DateSerial(snglThisYear - 5, 1, 1)
        Else
            dateStartDate = DateSerial(snglThisYear - 2, 1, 1)
        End If

        ' The report window ends the day before the converted reference date. Example: a reference
        ' of 1 May gives an end date of 30 April.
        dateMarkDate = convDate(dateMarkDate, 2)
        dateEndDate = DateAdd(DateInterval.Day, -1, dateMarkDate)

        ' If the reference date falls before the view start, the start is moved back to the end
        ' date so that the BETWEEN range is not empty.
        If dateEndDate < dateStartDate Then dateStartDate = dateEndDate

        '対象機番のみ
        strSql = "SELECT M_REPORT.EQUIP_CODE, M_REPORT.ITEM_CODE, M_REPORT.WORK_DATE, M_REPORT.REPORT_TYPE, M_REPORT.due_date "
        strSql = strSql & "FROM M_PLAN INNER JOIN M_REPORT ON (M_PLAN.COMPANY_ID = M_REPORT.COMPANY_ID) AND (M_PLAN.SHIP_ID = M_REPORT.SHIP_ID) "
        strSql = strSql & "AND (M_PLAN.EQUIP_CODE = M_REPORT.EQUIP_CODE) AND (M_PLAN.ITEM_CODE = M_REPORT.ITEM_CODE)"
        strSql = strSql & "WHERE M_PLAN.COMPANY_ID=" & glbCompanyID & " AND M_PLAN.SHIP_ID=" & glbAppInfo.SHIP_ID & " AND M_PLAN.DEPT_CODE='E' "
        strSql = strSql & "AND M_PLAN.ITEM_CODE<>'F00' "
        strSql = strSql & "AND (M_PLAN.EXT_JOB_TYPE IS NULL OR M_PLAN.EXT_JOB_TYPE='') "
        ' AND binds tighter than OR, so a row qualifies either as a type P report not flagged D,
        ' or by a work date inside the window, whatever its type.
        strSql = strSql & "AND (M_REPORT.REPORT_TYPE='P' AND (M_REPORT.APPLICATION_FLAG<>'D' OR M_REPORT.APPLICATION_FLAG IS NULL) "
        strSql = strSql & "OR (M_REPORT.WORK_DATE BETWEEN " & DECODE_Date(dateStartDate, 7) & " AND " & DECODE_Date(dateEndDate, 9) & ")) "
        ' Rows come in equipment, item and work date order, so for one plan a later report's mark
        ' is written after an earlier one's.
        strSql = strSql & "ORDER BY M_REPORT.EQUIP_CODE, M_REPORT.ITEM_CODE, M_REPORT.WORK_DATE;"
        If glbAppInfo.INIT_DEPT = 0 Then
            strSql = Replace(strSql, "='E'", "<>'E'", 1, -1, vbBinaryCompare)
        End If
        Call setCommandObj(cmdShip, Nothing, strSql)
        ' The whole result is loaded into dtCalc, so the matching loop below reads only memory.
        daShip = setDataAdapter(cmdShip, dtCalc)

        strEQUIP_CODE = ""
        strITEM_CODE = ""

        With frmMain.sprLTP
            With .Sheets(0)
                For intCntRow = 0 To .RowCount - 1
                    ' From here on, strMark_Done_Date holds this row's current column 15 text
                    ' rather than the label mark.
                    strMark_Done_Date = .GetValue(intCntRow, 15)
                    ' Displayed codes are converted back to stored codes so they compare equal
                    ' with the report columns.
                    Call GetOrgCode(.GetValue(intCntRow, 1), .GetValue(intCntRow, 2), strEQUIP_CODE, strITEM_CODE)

                    ' Rev　2.10
                    For intChkCnt = 0 To dtCalc.Rows.Count - 1
                        If dtCalc.Rows(intChkCnt).Item("EQUIP_CODE") = strEQUIP_CODE And dtCalc.Rows(intChkCnt).Item("ITEM_CODE") = strITEM_CODE Then
                            .SetValue(intCntRow, 15, strMark_Done_Date)
                        End If
                        If dtCalc.Rows(intChkCnt).Item("EQUIP_CODE") = strEQUIP_CODE And dtCalc.Rows(intChkCnt).Item("ITEM_CODE") = strITEM_CODE Then
                            If DECODE_Str(dtCalc.Rows(intChkCnt).Item("REPORT_TYPE"), 0) = "P" Then
                                If Not IsDBNull(.GetValue(intCntRow, 14)) And Not IsDBNull(dtCalc.Rows(intChkCnt).Item("DUE_DATE")) Then
                                    ' A type P report whose DUE_DATE equals the row's due date
                                    ' turns the status into the post-done mark in blue, unless the
                                    ' row is already marked over-due.
                                    If .GetValue(intCntRow, 14) = convDate(dtCalc.Rows(intChkCnt).Item("DUE_DATE")) AndAlso .GetValue(intCntRow, 15) <> strMark_Over_Due_Date Then
                                        .SetValue(intCntRow, 15, strMark_Post_Done_Date)
                                        .Cells(intCntRow, 15).ForeColor = Drawing.Color.Blue
                                    End If
                                End If
                            Else
                                ' Any other report type undoes a blue post-done mark, setting the
                                ' cell back to blank red, and then places the due-soon mark at the
                                ' report's work date.
                                If .Cells(intCntRow, 15).ForeColor = Drawing.Color.Blue Then
                                    .Cells(intCntRow, 15).ForeColor = Drawing.Color.Red
                                    Call .SetValue(intCntRow, 15, "")
                                End If

                                dateMarkDate = convDate(dtCalc.Rows(intChkCnt).Item("WORK_DATE"))
                                If frmMain.opt1Y_LTP.Checked Or frmMain.optNext1Y_LTP.Checked Then
                                    If Not IsDate(dtCalc.Rows(intChkCnt).Item("WORK_DATE")) Then
                                        ' A work date that is not a date gives -1, which is
                                        ' outside 0 to 11, so no mark is placed.
                                        snglCalc = -1
                                    ElseIf frmMain.optNext1Y_LTP.Checked Then
                                        ' Month offset from the start month of the shown year. For
                                        ' example, with a January start, a work date in March gives 2 and column 18. A
                                        ' value outside 0 to 11 puts no mark.
                                        snglCalc = DateDiff(DateInterval.Month, DateSerial(snglThisYear + 1, shtLtpStrtMonth, 1), dateMarkDate)
                                    Else
                                        snglCalc = DateDiff(DateInterval.Month, DateSerial(snglThisYear, shtLtpStrtMonth, 1), dateMarkDate)
                                    End If
                                    If snglCalc >= 0 And snglCalc <= 11 Then
                                        Call .SetValue(intCntRow, 16 + snglCalc, strMark_Due_Soon_Date)
                                    End If

                                ElseIf frmMain.opt12Y_LTP.Checked Then
                                    If Not IsDate(dtCalc.Rows(intChkCnt).Item("WORK_DATE")) Then
                                        snglCalc = -99
                                    Else
                                        ' Year offset from this year. Offsets -5 to 6 map to
                                        ' columns 16 to 27; for example, a work date this year
                                        ' gives 0 and column 21.
                                        snglCalc = DateDiff(DateInterval.Year, DateSerial(snglThisYear, 1, 1), dateMarkDate)
                                    End If
                                    If snglCalc >= -5 And snglCalc <= 6 Then
                                        Call .SetValue(intCntRow, 16 + snglCalc + 5, strMark_Due_Soon_Date)
                                    End If
                                Else
                                    If Not IsDate(dtCalc.Rows(intChkCnt).Item("WORK_DATE")) Then
                                        snglCalc = -99
                                    Else
                                        '２年前～２年後までしか表示されないため
                                        snglCalc = DateDiff(DateInterval.Quarter, DateSerial(snglThisYear, 1, 1), dateMarkDate)
                                    End If

                                    ' Offsets outside the listed cases, including the -99 used for
                                    ' a missing date, place no mark.
                                    Select Case snglCalc
                                        Case -8, -7
                                            Call .SetValue(intCntRow, 16, strMark_Due_Soon_Date)
                                        Case -6, -5
                                            Call .SetValue(intCntRow, 17, strMark_Due_Soon_Date)
                                        Case -4, -3
                                            Call .SetValue(intCntRow, 18, strMark_Due_Soon_Date)
                                        Case -2, -1
                                            Call .SetValue(intCntRow, 19, strMark_Due_Soon_Date)
                                        Case 0, 1
                                            Call .SetValue(intCntRow, 20, strMark_Due_Soon_Date)
                                        Case 2, 3
                                            Call .SetValue(intCntRow, 21, strMark_Due_Soon_Date)
                                        Case 4, 5
                                            Call .SetValue(intCntRow, 22, strMark_Due_Soon_Date)
                                        Case 6, 7
                                            Call .SetValue(intCntRow, 23, strMark_Due_Soon_Date)
                                        Case 8, 9
                                            Call .SetValue(intCntRow, 24, strMark_Due_Soon_Date)
                                        Case 10, 11
                                            Call .SetValue(intCntRow, 25, strMark_Due_Soon_Date)
                                        Case 12, 13
                                            Call .SetValue(intCntRow, 26, strMark_Due_Soon_Date)
                                        Case 14
                                            Call .SetValue(intCntRow, 27, strMark_Due_Soon_Date)
                                    End Select
                                End If
                            End If
                        End If
                    Next
                Next
            End With
        End With

        ' Both connections are closed, and the table, adapter, reader and commands are disposed,
        ' once all grid work that needs data is done.
        Call closeDatabase(cnShip)
        Call closeDatabase(cnCopy)
        Call subDispose(dtCalc)
        Call subDispose(daShip)
        Call subDispose(rdCopy)
        Call subDispose(cmdShip)
        Call subDispose(cmdCopy)

        With frmMain.sprLTP.Sheets(0)
            ' The flag and worker columns cannot take focus, so keyboard navigation skips them.
            .Columns(4).CanFocus = False
            .Columns(8).CanFocus = False
            .Columns(9).CanFocus = False
            .Columns(10).CanFocus = False

            ' The cast requires columns 13 and 14 to use GeneralCellType; the date format then
            ' follows the application option.
            CType(.Columns(13).CellType, GeneralCellType).FormatString = glbAppOpt.strDATE_FMT
            CType(.Columns(14).CellType, GeneralCellType).FormatString = glbAppOpt.strDATE_FMT

            If frmMain.opt1Y_LTP.Checked Or frmMain.optNext1Y_LTP.Checked Then
                ' Month headers start at the start month of this year, or of next year for the
                ' next-year view.
                dateCurDate = DateSerial(snglThisYear, shtLtpStrtMonth, 1)
                If frmMain.optNext1Y_LTP.Checked Then
                    dateCurDate = DateAdd(DateInterval.Year, 1, dateCurDate)
                End If
                snglNextYear = 0
                For i = 0 To 11
                    ' The 'yy year prefix appears only on the first column and where the year
                    ' changes. Example: a start month of 4 puts a year on April and again on
                    ' January.
                    If snglNextYear <> Year(dateCurDate) Then
                        snglNextYear = Year(dateCurDate)
                        strOpt2 = "'" & dateCurDate.ToString("yy")
                    Else
                        strOpt2 = ""
                    End If
                    strOpt2 = strOpt2 & vbNewLine & setIfLangMonthName(Month(dateCurDate))
                    .ColumnHeader.Cells(0, 16 + i).Text = strOpt2
                    dateCurDate = DateAdd(DateInterval.Month, 1, dateCurDate)
                Next
            ElseIf frmMain.opt12Y_LTP.Checked Then
                For i = 0 To 11
                    ' Each column is headed with the two-digit year it covers, from five years
                    ' back to six years ahead.
                    snglNextYear = snglThisYear - 5 + i
                    .ColumnHeader.Cells(0, 16 + i).Text = "'" & Right(snglNextYear.ToString, 2)
                Next
            Else
                For i = 0 To 5
                    snglNextYear = snglThisYear - 2 + i
                    ' Each year gets two columns; LANG 0 labels the halves FWD and AFT, and other
                    ' languages use the Japanese first-half and second-half labels.
                    If glbAppInfo.LANG = 0 Then
                        .ColumnHeader.Cells(0, 16 + i * 2).Text = "'" & Right(snglNextYear.ToString, 2) & vbNewLine & "FWD"
                        .ColumnHeader.Cells(0, 16 + i * 2 + 1).Text = vbNewLine & "AFT"
                    Else
                        .ColumnHeader.Cells(0, 16 + i * 2).Text = "'" & Right(snglNextYear.ToString, 2) & vbNewLine & "前期"
                        .ColumnHeader.Cells(0, 16 + i * 2 + 1).Text = vbNewLine & "後期"
                    End If
                Next
            End If

            ' Existing sort arrows are cleared because the rows were just rebuilt in query order.
            For intCntRow = 0 To .ColumnCount - 1
                If .Columns(intCntRow).ShowSortIndicator Then .Columns(intCntRow).SortIndicator = SortIndicator.None
            Next

            ' Repair columns 28 and 29 are filled per row but kept hidden.
            .Columns(28).Visible = False      'REP-P
            .Columns(29).Visible = False      'REP-S

            .Columns(1).AllowAutoSort = True
            .Columns(2).AllowAutoSort = True
            .Columns(13).AllowAutoSort = True
            .Columns(14).AllowAutoSort = True

        End With

        ' Pairs with the SuspendLayout call before the rows were filled.
        frmMain.sprLTP.ResumeLayout()

        ' The status bar shows 0 / 0 for an empty grid and otherwise 1 / row count.
        If frmMain.sprLTP.Sheets(0).RowCount = 0 Then
            frmMain.stsDBSIZE.Text = "0 / 0"
        Else
            frmMain.stsDBSIZE.Text = "1 / " & frmMain.sprLTP.Sheets(0).RowCount.ToString
        End If

        ' The saved row and top row are restored so the view returns to where the user was; a
        ' saved row beyond the new row count is not checked here.
        frmMain.sprLTP.Sheets(0).ActiveColumnIndex = 3
        frmMain.sprLTP.Sheets(0).ActiveRowIndex = glbCurrRow
        frmMain.sprLTP.Sheets(0).AddSelection(glbCurrRow, 0, 1, 1)
        frmMain.sprLTP.SetViewportTopRow(0, glbCurrTopRow)
        ' Rows are finally sorted on the equipment and item columns through SortRows, after the
        ' selection has been restored.
        Call SortRows(1, 2, frmMain.sprLTP.Sheets(0))
        frmMain.sprLTP.Select()

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodInfo.GetCurrentMethod().Name)
    End Sub
End Module
