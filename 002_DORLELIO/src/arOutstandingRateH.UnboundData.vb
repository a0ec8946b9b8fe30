' Builds in-memory data for a twelve-month report of overdue counts. It has a month header taken
' from T_OVERDUE_RATE and one S_AFLD entry for each M_PLAN record. MakeUnBoundData first reads the
' export history, newest first. It maps the twelve months ending at the newest export to header
' rows, storing the mapping and per-month totals in w_DDate, w_TotalCnt and w_TotalPln. It then
' reads plan records under the same department, company and ship filter, and copies each month's
' values into arField from the cnt_NN/pln_NN columns that the mapping picks. The header step must
' run first because the plan step reads w_DDate.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Partial Public Class arOutstandingRateH

    Inherits ActiveReport

    ''' <summary>
    ''' 月報フィールド作成用
    ''' </summary>
    ''' <remarks></remarks>
    Private Structure S_AFLD
        ''' <summary>
        ''' Text and flag fields are copied from one M_PLAN row; SMS joins the decoded SMS_CODE,
        ''' SMS_CODE2 and SMS_CODE3 values end to end.
        ''' </summary>
        Public ECode As String
        Public ICode As String
        Public Item As String
        Public Interval As String
        Public Unit As String
        Public Dept As String
        Public Pic As String
        Public SMS As String
        Public WorkProc As Boolean      '作業手順書フラグ
        Public WorkerD As Boolean       'D用フラグ
        Public WorkerS As Boolean
        Public WorkerL As Boolean
        ''' <summary>
        ''' Cnt and Pln hold one string per month slot 0 to 11, lined up with w_DDate; a slot stays
        ''' empty when its month has no header row or its plan value is zero.
        ''' </summary>
        Public Cnt() As String
        Public Pln() As String
    End Structure

    ''' <summary>
    ''' データ取得＆レポート設定処理
    ''' </summary>
    ''' <returns></returns>
    Private Function MakeUnBoundData() As Boolean

        Dim cnDB As Object = Nothing
        Dim cmDB As Object = Nothing
        Dim daDB As Object = Nothing
        Dim dtTable As DataTable = Nothing
        Dim strSQL As String
        Dim strWHERE As String
        Dim lngMcnt As Long
        Dim lngPcnt As Long
        Dim w_Work As String
        Dim dtNow As Date

        dtNow = Now

        ' One connection and one command object serve every query below; both are released at the
        ' end on either branch.
        cnDB = openDatabase(glbCNN_SHPDB)
        Call setCommandObj(cmDB, cnDB, "")

        '//月ヘッダーを作成する
        strSQL = "SELECT * FROM T_OVERDUE_RATE "
        strSQL = strSQL & "WHERE DEPT_CODE='E' "        'FLEET用
        strSQL = strSQL & "AND COMPANY_ID=" & glbCompanyID & " "
        strSQL = strSQL & "AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
        strSQL = strSQL & "ORDER BY EXPORT_DATE DESC;"

        ' When INIT_DEPT is 0 the filter flips to every department except E; the plan WHERE clause
        ' gets the same swap, so both queries cover the same records.
        If glbAppInfo.INIT_DEPT = 0 Then
            strSQL = Replace(strSQL, "='E'", "<>'E'")
        End If

        Call setCommandObj(cmDB, Nothing, strSQL)

        daDB = setDataAdapter(cmDB, dtTable)

        '/* 日付取得：直近１２ヶ月(yyyy/MM) & データのあるListNoを取得しておく
        If dtTable.Rows.Count = 0 Then
            ' With no export history nothing else is built, and the caller gets False.
            MakeUnBoundData = False
        Else

            Dim WorkCnt As Long
            Dim arrCnt As String
            Dim arrPln As String

            ' Slot 11 is the month of the newest export (row 0, from the DESC ordering) and slot 0
            ' is eleven months earlier; a month with no export keeps -1 in column 1 and zero
            ' totals.
            For w_Row As Integer = 11 To 0 Step -1

                w_DDate(w_Row, 0) = Format(DateAdd(DateInterval.Month, w_Row - 11, CDate(dtTable.Rows(0)("EXPORT_DATE"))), "yyyy/MM")
                w_DDate(w_Row, 1) = -1

                w_TotalCnt(w_Row) = 0
                w_TotalPln(w_Row) = 0

                For WorkCnt = 0 To dtTable.Rows.Count - 1

                    If w_DDate(w_Row, 0) <> "" Then
                        If w_DDate(w_Row, 0) = Format(dtTable.Rows(WorkCnt)("EXPORT_DATE"), "yyyy/MM") Then
                            ' Stores the 1-based position of the matching header row, which later
                            ' names the plan columns; Exit For keeps the newest row if a month has
                            ' several exports.
                            w_DDate(w_Row, 1) = WorkCnt + 1

                            ' Totals come from the D or E column set, chosen by department mode,
                            ' and from the C_-prefixed columns when glbCritical is 2.
                            If glbAppInfo.INIT_DEPT = 0 Then
                                If glbCritical = 2 Then
                                    w_TotalCnt(w_Row) = NULLToZERO(dtTable.Rows(WorkCnt)("C_OVERDUE_D"))
                                    w_TotalPln(w_Row) = NULLToZERO(dtTable.Rows(WorkCnt)("C_ALLITEM_D"))
                                Else
                                    w_TotalCnt(w_Row) = NULLToZERO(dtTable.Rows(WorkCnt)("OVERDUE_D"))
                                    w_TotalPln(w_Row) = NULLToZERO(dtTable.Rows(WorkCnt)("ALLITEM_D"))
                                End If
                            Else
                                If glbCritical = 2 Then
                                    w_TotalCnt(w_Row) = NULLToZERO(dtTable.Rows(WorkCnt)("C_OVERDUE_E"))
                                    w_TotalPln(w_Row) = NULLToZERO(dtTable.Rows(WorkCnt)("C_ALLITEM_E"))
                                Else
                                    w_TotalCnt(w_Row) = NULLToZERO(dtTable.Rows(WorkCnt)("OVERDUE_E"))
                                    w_TotalPln(w_Row) = NULLToZERO(dtTable.Rows(WorkCnt)("ALLITEM_E"))
                                End If
                            End If

                            Exit For

                        End If
                    End If

                Next WorkCnt

            Next w_Row

            '/* 
            '/* WHERE区作成
            '/* 

            strWHERE = "WHERE DEPT_CODE='E' "        'FLEET用
            strWHERE = strWHERE & "AND COMPANY_ID=" & glbCompanyID & " "
            strWHERE = strWHERE & "AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "

            If glbAppInfo.INIT_DEPT = 0 Then
                strWHERE = Replace(strWHERE, "='E'", "<>'E'")
            End If

            '/* WHERE区作成：重要機器のみを印字
            w_Work = getCriticalCode()
            ' An empty critical code adds no SMS filter; glbCritical 2 keeps only that code, and
            ' other values keep rows with a different or NULL code; quotes are doubled so the
            ' value stays inside the SQL literal.
            If w_Work <> "" Then
                If glbCritical = 2 Then
                    strWHERE = strWHERE & " AND SMS_CODE='" & Replace(w_Work, "'", "''") & "'"
                Else
                    strWHERE = strWHERE & " AND (SMS_CODE<>'" & Replace(w_Work, "'", "''") & "' OR SMS_CODE IS NULL)"
                End If
            End If

            '/* ----- 【START】データを取得してリストを作成します -----
            '/* 

            dlgProgress.MsgNo = 1
            dlgProgress.Show(frmMain)
            ' Lets the progress dialog paint before the blocking loop starts.
            System.Windows.Forms.Application.DoEvents()

            '/* データ取得(計画データ)

            strSQL = "SELECT * FROM M_PLAN " & strWHERE
            strSQL = strSQL & " ORDER BY EQUIP_CODE, ITEM_CODE;"

            Call setCommandObj(cmDB, Nothing, strSQL)

            daDB = setDataAdapter(cmDB, dtTable)

            dlgProgress.ProgressBar1.Maximum = dtTable.Rows.Count

            ' Sized one larger than the row count; arFCnt ends equal to the row count and marks
            ' how many entries are filled.
            ReDim arField(dtTable.Rows.Count)

            arFCnt = 0
            For lngMcnt = 0 To dtTable.Rows.Count - 1

                arField(arFCnt).ECode = dtTable.Rows(lngMcnt)("EQUIP_CODE")
                arField(arFCnt).ICode = dtTable.Rows(lngMcnt)("ITEM_CODE")
                arField(arFCnt).Item = dtTable.Rows(lngMcnt)("ITEM_NAME")
                arField(arFCnt).Interval = IIf(IsDBNull(dtTable.Rows(lngMcnt)("INTERV")), "", String.Format("{0:#,##0}", dtTable.Rows(lngMcnt)("INTERV")))
                arField(arFCnt).Unit = DECODE_Str(dtTable.Rows(lngMcnt)("UNIT"), 0)
                arField(arFCnt).Dept = dtTable.Rows(lngMcnt)("DEPT_CODE")
                arField(arFCnt).Pic = DECODE_Str(dtTable.Rows(lngMcnt)("PIC_CODE"), 0)
                arField(arFCnt).SMS = DECODE_Str(dtTable.Rows(lngMcnt)("SMS_CODE"), 0) &
                    DECODE_Str(dtTable.Rows(lngMcnt)("SMS_CODE2"), 0) &
                    DECODE_Str(dtTable.Rows(lngMcnt)("SMS_CODE3"), 0)
                arField(arFCnt).WorkerD = dtTable.Rows(lngMcnt)("WORKER_D")
                arField(arFCnt).WorkerS = dtTable.Rows(lngMcnt)("WORKER_S")
                arField(arFCnt).WorkerL = dtTable.Rows(lngMcnt)("WORKER_L")
                ' True whenever WORK_PROCEDURE decodes to a non-empty string.
                arField(arFCnt).WorkProc = IIf(DECODE_Str(dtTable.Rows(lngMcnt)("WORK_PROCEDURE"), 0) = "", False, True)

                ' Thirteen elements are allocated but only 0 to 11 are used; they are cleared
                ' first so unmapped months print blank.
                ReDim arField(arFCnt).Cnt(12)
                ReDim arField(arFCnt).Pln(12)

                For lngPcnt = 0 To 11

                    arField(arFCnt).Cnt(lngPcnt) = ""
                    arField(arFCnt).Pln(lngPcnt) = ""

                Next lngPcnt

                For lngPcnt = 0 To 11

                    If CInt(w_DDate(lngPcnt, 1)) > 0 Then

                        ' The suffix is the header row position, not the month: if slot 11 matched
                        ' the first header row, it reads cnt_01 and pln_01.
                        arrCnt = "cnt_" & Format(CInt(w_DDate(lngPcnt, 1)), "00")
                        arrPln = "pln_" & Format(CInt(w_DDate(lngPcnt, 1)), "00")

                        '/* 受渡方法が「減った分をカウント」の場合

                        If glbAppOpt.valCOUNT_METHOD = "1" Then
                            ' Count method "1" reports how much was reduced: plan 10 and count 4
                            ' give 6.
                            arField(arFCnt).Cnt(lngPcnt) = NULLToZERO(dtTable.Rows(lngMcnt)(arrPln)) - NULLToZERO(dtTable.Rows(lngMcnt)(arrCnt))
                        Else
                            arField(arFCnt).Cnt(lngPcnt) = NULLToZERO(dtTable.Rows(lngMcnt)(arrCnt))
                        End If

                        arField(arFCnt).Pln(lngPcnt) = NULLToZERO(dtTable.Rows(lngMcnt)(arrPln))

                        ' A zero plan blanks both values, so that month prints nothing rather than
                        ' zeros.
                        If arField(arFCnt).Pln(lngPcnt) = 0 Then
                            arField(arFCnt).Cnt(lngPcnt) = ""
                            arField(arFCnt).Pln(lngPcnt) = ""
                        End If

                    End If

                Next lngPcnt

                arFCnt += 1

                ' One step per plan row, matching the Maximum set from the row count.
                dlgProgress.ProgressBar1.Value += 1

            Next lngMcnt

            dlgProgress.Close()

            '/* ----- 【E N D】データを取得してリストを作成します -----

            MakeUnBoundData = True

        End If

        ' Cleanup runs whether or not header rows were found.
        Call closeDatabase(cnDB)
        Call subDispose(daDB)
        Call subDispose(dtTable)
        Call subDispose(cmDB)

    End Function

End Class
