' Builds one UPDATE statement for the current equipment item's M_PLAN row and runs it inside a
' transaction. setOtherData first reads the highest run hours and expected hours for the
' equipment, the latest run-hours update date, and the item's last-done dates. It then either
' fixes the due and plan dates, keeps them, or passes the SQL text by reference to setDueDate,
' which appends recomputed dates. Every fragment ends in a comma, so the trailing comma is removed
' before the WHERE clause is added. When INIT_DEPT is 0, every statement's department filter
' changes from equal to 'E' to not equal to 'E'.
Imports log4net

Partial Public Class frmWorkProc
    Inherits System.Windows.Forms.Form

    '******************************************************************************
    '機能      :業務プロジェクト固有データの設定
    'History   : 2005/06/16
    '******************************************************************************
    Private Sub setOtherData()
        '追加 2008/02/26 BEGIN --->   '全データの間隔を編集しても履歴搭載回数をカウントする
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim con As Object = Nothing
        Dim cmd As Object = Nothing
        Dim rd As Object = Nothing
        Dim tran As Object = Nothing

        ' The connection is opened before the Try so that the Finally block can close it on every
        ' exit path, including when an exception is thrown.
        con = openDatabase(glbCNN_SHPDB)
        Try

        setCommandObj(cmd, con, "")

        Dim strUpdSQL As String

        strUpdSQL = "UPDATE M_PLAN SET "
        '最大の総運転時間実績とMAX(EXPECTED_HOURS)からMAX(運転時間実績,環境 EXPECTED_HOURS)を取得する
        Dim strSQL As String
        ' MAX over all item rows of this equipment gives one run-hours figure and one
        ' expected-hours figure, and both are written back to the updated item.
        strSQL = "SELECT Max(TOTAL_RUN_HOURS) As MX1, Max(EXPECTED_HOURS) As MX2 FROM M_PLAN "
        strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        strSQL = strSQL & "AND EQUIP_CODE='" & Replace(orgEquipCode, "'", "''") & "';"

        '2007.11.19 Ⅰ期サポートシステム稼動対応 ADD START
        If glbAppInfo.INIT_DEPT = 0 Then
            strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        End If
        '2007.11.19 Ⅰ期サポートシステム稼動対応 ADD END

        setCommandObj(cmd, Nothing, strSQL)
        rd = setDataReader(cmd)

        Dim dblMaxRun As Double
        Dim dblMaxExpectedRun As Double

        If rd.Read Then
            ' NULLToZERO makes a missing maximum count as 0 hours, which later sends the "H" unit
            ' in setDueDate down its Null-dates path.
            dblMaxRun = NULLToZERO(rd.Item("MX1"))
            dblMaxExpectedRun = NULLToZERO(rd.Item("MX2"))
        End If
        closeDataReader(rd)

        strUpdSQL = strUpdSQL & "TOTAL_RUN_HOURS=" & dblMaxRun & ","
        strUpdSQL = strUpdSQL & "EXPECTED_HOURS=" & dblMaxExpectedRun & ","

        '最大の運転時間更新日を取得して"実績に基づく運転時間その1更新日"に書き込む
        strSQL = "SELECT Max(RUN_HOURS_UPDATE) As MX FROM M_PLAN "
        ' Unlike the other queries, this one has no EQUIP_CODE filter, so the latest update date
        ' is taken over the whole department of the ship.
        strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"

        '2007.11.19 Ⅰ期サポートシステム稼動対応 ADD START
        If glbAppInfo.INIT_DEPT = 0 Then
            ' The shorter pattern "='E'" is enough here, because DEPT_CODE is the only comparison
            ' against 'E' in this statement.
            strSQL = Replace(strSQL, "='E'", "<>'E'")
        End If
        '2007.11.19 Ⅰ期サポートシステム稼動対応 ADD END

        setCommandObj(cmd, Nothing, strSQL)
        rd = setDataReader(cmd)

        ' The ship delivery date is kept as the value only when the reader returns no row.
        Dim dteGet As Date = getShipDelivery()
        If rd.Read Then
            dteGet = DECODE_Date(rd.Item("MX"), 2)
        End If
        closeDataReader(rd)

        strUpdSQL = strUpdSQL & "RUN_HOURS_UPDATE=" & DECODE_Date(dteGet, 7) & ","

        ' Both last-done dates start at the ship delivery date and are replaced only by non-null
        ' column values from the item row.
        Dim LAST_DATE_S_In As Date = getShipDelivery()
        Dim LAST_DATE_L_In As Date
        LAST_DATE_L_In = LAST_DATE_S_In

        strSQL = "SELECT * FROM M_PLAN "
        strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        strSQL = strSQL & "AND EQUIP_CODE='" & Replace(orgEquipCode, "'", "''") & "' AND ITEM_CODE='" & Replace(orgItemCode, "'", "''") & "';"

        '2007.11.19 Ⅰ期サポートシステム稼動対応 ADD START
        If glbAppInfo.INIT_DEPT = 0 Then
            strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        End If
        '2007.11.19 Ⅰ期サポートシステム稼動対応 ADD END

        setCommandObj(cmd, Nothing, strSQL)
        rd = setDataReader(cmd)

        ' If the item row is missing, no last, due or plan date assignments are added, and the
        ' UPDATE sets only hours and RUN_HOURS_UPDATE.
        If rd.Read Then
            If Not IsDBNull(rd.Item("LAST_DATE_S")) Then LAST_DATE_S_In = DECODE_Date(rd.Item("LAST_DATE_S"), 2)
            If Not IsDBNull(rd.Item("LAST_DATE_L")) Then LAST_DATE_L_In = DECODE_Date(rd.Item("LAST_DATE_L"), 2)

            If Me.m_HQSJobEditable Then
                LAST_DATE_S_In = dtpDueDate.Value
                strUpdSQL = strUpdSQL & "LAST_DATE_S=" & DECODE_Date(LAST_DATE_L_In, 7) & ","
                strUpdSQL = strUpdSQL & "LAST_DATE_L=" & DECODE_Date(LAST_DATE_L_In, 7) & ","
            Else
                strUpdSQL = strUpdSQL & "LAST_DATE_S=" & DECODE_Date(LAST_DATE_S_In, 7) & ","
                strUpdSQL = strUpdSQL & "LAST_DATE_L=" & DECODE_Date(LAST_DATE_L_In, 7) & ","
            End If

            '前回実施日による計画日再設定
            '期限設定が変わっているか？
            Dim blnSetDueDate As Boolean
            blnSetDueDate = False

            ' Either option flag set to "1" forces the dates to be recomputed, even when the
            ' interval and unit are unchanged.
            If getOptionValue("OPTION_FLAG7") = "1" Or getOptionValue("OPTION_FLAG13") = "1" Then
                blnSetDueDate = True
            End If

            If EditMode = 2 Then
                blnSetDueDate = True
            End If

            '入力期間の単位　変更チェック
            If (cmbUnit.Text <> "") And (txtInterval.Text <> "") Then
                ' CLng throws on non-numeric interval text, and the outer Try has only a Finally
                ' block, so the exception reaches the caller before any update runs.
                If (cmbUnit.Text <> OldUnit) Or (CLng(txtInterval.Text) <> OldInterval) Then
                    blnSetDueDate = True
                End If
            End If

            If Me.m_HQSJobEditable Then
                strUpdSQL = strUpdSQL & "DUE_DATE_S=" & DECODE_Date(LAST_DATE_S_In, 7) & ","
                strUpdSQL = strUpdSQL & "PLAN_DATE_S=" & DECODE_Date(LAST_DATE_S_In, 7) & ","
                strUpdSQL = strUpdSQL & "DUE_DATE_L=" & DECODE_Date(LAST_DATE_S_In, 7) & ","
                strUpdSQL = strUpdSQL & "PLAN_DATE_L=" & DECODE_Date(LAST_DATE_S_In, 7) & ","
            ElseIf blnSetDueDate Then
                Dim dblTTotalHours_In As Double
                Dim LastDateS_In As Date
                Dim LastDateL_In As Date

                dblTTotalHours_In = NULLToZERO(rd.Item("TOTAL_RUN_HOURS_REPORT"))
                LastDateS_In = DECODE_Date(rd.Item("DUE_DATE_S"), 2)
                LastDateL_In = DECODE_Date(rd.Item("DUE_DATE_L"), 2)
                ' The item's current due dates and reported total hours are passed through to
                ' setDueDate, which uses them only for the hours-based unit.
                setDueDate(strUpdSQL, LAST_DATE_S_In,
                        LAST_DATE_L_In, dblTTotalHours_In,
                        dteGet, dblMaxRun, dblMaxExpectedRun,
                        LastDateS_In, LastDateL_In)

            Else
                '期間単位の変更がなかった場合、
                '今回の実施日に基づく計画日再設定を行わない
                strUpdSQL = strUpdSQL & "DUE_DATE_S=" & "DUE_DATE_S,"
                strUpdSQL = strUpdSQL & "PLAN_DATE_S=" & "PLAN_DATE_S,"
                strUpdSQL = strUpdSQL & "DUE_DATE_L=" & "DUE_DATE_L,"
                strUpdSQL = strUpdSQL & "PLAN_DATE_L=" & "PLAN_DATE_L,"
            End If

        End If

        closeDataReader(rd)

        ' Example: "...RUN_HOURS_UPDATE=x," becomes "...RUN_HOURS_UPDATE=x", so the SQL stays
        ' valid before " WHERE" is appended.
        If strUpdSQL.Substring(strUpdSQL.Length - 1, 1) = "," Then
            strUpdSQL = strUpdSQL.Substring(0, strUpdSQL.Length - 1)
        End If

        strUpdSQL = strUpdSQL & " WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        strUpdSQL = strUpdSQL & "AND EQUIP_CODE='" & Replace(orgEquipCode, "'", "''") & "' AND ITEM_CODE='" & Replace(orgItemCode, "'", "''") & "';"

        '2007.11.19 Ⅰ期サポートシステム稼動対応 ADD START
        If glbAppInfo.INIT_DEPT = 0 Then
            strUpdSQL = Replace(strUpdSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        End If
        '2007.11.19 Ⅰ期サポートシステム稼動対応 ADD END

        tran = setTransaction(con, cmd)
        Try
            setCommandObj(cmd, Nothing, strUpdSQL)

            log.InfoFormat("[DB] {0}", strUpdSQL)

            cmd.ExecuteNonQuery()

            tran.Commit()
        Catch ex As System.Exception
            log.ErrorFormat("[MESSAGE] An exception occurred and the transaction was rolled back.")
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
            WriteTraceLog(Me.Name & " : setOtherData()", ex)
            tran.Rollback()
        End Try
        ' For SYSMODE 0 or 2 the plan count is always recalculated with an empty last argument.
        ' Other modes recalculate with "A" only when EditMode is 2.
        Select Case glbAppInfo.SYSMODE
            Case 0, 2
                RecalcPlanCnt(con, orgEquipCode, orgItemCode, Nothing, "")
            Case Else
                '追加 2010/04/02 船内委員会No.6 BEGIN ---
                If EditMode = 2 Then
                    RecalcPlanCnt(con, orgEquipCode, orgItemCode, Nothing, "A")
                End If
        End Select

        Finally
            ' Runs on normal exit and on exceptions, so the reader and command are disposed even
            ' when an earlier query fails.
            Call closeDatabase(con)

            Call subDispose(rd)
            Call subDispose(cmd)
        End Try

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    ''' <summary>
    ''' Appends DUE_DATE_S, PLAN_DATE_S, DUE_DATE_L and PLAN_DATE_L to p_strSQL, each ending in a
    ''' comma. The S pair comes from pLS and the L pair from pLL. A blank interval or unit, an
    ''' unknown unit, or the "H" unit with zero expected hours writes Null to all four.
    ''' </summary>
    Private Sub setDueDate(ByRef p_strSQL As String, _
                            pLS As Date, _
                            pLL As Date, _
                            pTRunHRep As Double, _
                            pRunHUp As Date, _
                            pTRunH As Double, _
                            pExpRunH As Double, _
                            pDS As Date, _
                            pDL As Date)

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        If txtInterval.Text = "" Or cmbUnit.Text = "" Then
            p_strSQL = p_strSQL & "DUE_DATE_S=" & "Null,"
            p_strSQL = p_strSQL & "PLAN_DATE_S=" & "Null,"
            p_strSQL = p_strSQL & "DUE_DATE_L=" & "Null,"
            p_strSQL = p_strSQL & "PLAN_DATE_L=" & "Null,"

            log.DebugFormat("[TRACE] Return {0} : {1}", 1, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Exit Sub
        End If

        Dim retDS As Date
        Dim retDL As Date

        Select Case cmbUnit.Text
            Case "M"
                ' Calendar units move both bases by the same amount, so the gap between the S and
                ' L dates is kept. For "M", a base on the 31st plus one month lands on the last
                ' day of a shorter month.
                retDS = DateAdd(DateInterval.Month, CDbl(txtInterval.Text), pLS)
                retDL = DateAdd(DateInterval.Month, CDbl(txtInterval.Text), pLL)
            Case "W"
                ' Weeks are converted to days. For example, an interval of 2 with unit "W" adds 14
                ' days to each base date.
                retDS = DateAdd(DateInterval.Day, CDbl(txtInterval.Text) * 7, pLS)
                retDL = DateAdd(DateInterval.Day, CDbl(txtInterval.Text) * 7, pLL)
            Case "D"
                retDS = DateAdd(DateInterval.Day, CDbl(txtInterval.Text), pLS)
                retDL = DateAdd(DateInterval.Day, CDbl(txtInterval.Text), pLL)
            Case "H"
                ' Without an expected-hours figure the hours cannot be turned into a date, so all
                ' four columns are cleared instead.
                If pExpRunH = 0 Then
                    p_strSQL = p_strSQL & "DUE_DATE_S=" & "Null,"
                    p_strSQL = p_strSQL & "PLAN_DATE_S=" & "Null,"
                    p_strSQL = p_strSQL & "DUE_DATE_L=" & "Null,"
                    p_strSQL = p_strSQL & "PLAN_DATE_L=" & "Null,"

                    log.DebugFormat("[TRACE] Return {0} : {1}", 2, System.Reflection.MethodBase.GetCurrentMethod().Name)
                    Exit Sub
                End If
                ' Calc_DueDate gets the same hours data for both calls. Only the last-done base
                ' (pLS or pLL) and the current due date (pDS or pDL) differ between them.
                retDS = Calc_DueDate(pLS, pTRunHRep, pRunHUp, pTRunH, CDbl(txtInterval.Text), Me.cmbUnit.Text, pExpRunH, pDS, False)
                retDL = Calc_DueDate(pLL, pTRunHRep, pRunHUp, pTRunH, CDbl(txtInterval.Text), Me.cmbUnit.Text, pExpRunH, pDL, False)

            Case Else
                p_strSQL = p_strSQL & "DUE_DATE_S=" & "Null,"
                p_strSQL = p_strSQL & "PLAN_DATE_S=" & "Null,"
                p_strSQL = p_strSQL & "DUE_DATE_L=" & "Null,"
                p_strSQL = p_strSQL & "PLAN_DATE_L=" & "Null,"

                log.DebugFormat("[TRACE] Return {0} : {1}", 3, System.Reflection.MethodBase.GetCurrentMethod().Name)
                Exit Sub

        End Select

        ' Due and plan dates receive the same computed value for each of the S and L pairs.
        p_strSQL = p_strSQL & "DUE_DATE_S=" & DECODE_Date(retDS, 7) & ","
        p_strSQL = p_strSQL & "PLAN_DATE_S=" & DECODE_Date(retDS, 7) & ","
        p_strSQL = p_strSQL & "DUE_DATE_L=" & DECODE_Date(retDL, 7) & ","
        p_strSQL = p_strSQL & "PLAN_DATE_L=" & DECODE_Date(retDL, 7) & ","

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

End Class
