' Records trouble-report history from a spreadsheet row, and brings the maintenance plan row in
' M_PLAN up to date after a work report is saved. storeTRHistory reads the first row of the
' trouble sheet and the shared attachment arrays, then hands one TRHistory object to the form's
' history manager. updateMPlan reads the item's current plan row and works out a new due date from
' the report type, any postponement and the running-hours cut-off. It then writes either the
' short-term date columns or only the long-term ones. Afterwards it recalculates plan counts and
' repair state. Both routines depend on form controls and global settings such as the company,
' ship, department mode and HQS flag.
Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.CalcEngine
Imports ExchangeDataAccessLib
Imports System.Net.Mail
Imports Microsoft.VisualBasic.FileIO
Imports DORLELIO.MasterInfo
Imports DORLELIO.HSEnvLib
Imports System.Data.OleDb
Imports RestSharp
Imports Newtonsoft
Imports log4net
Imports DORLELIO.JobInfo

Partial Module mdlWorkRep

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a '...' SQL literal, e.g. O'Ring
    ''' becomes O''Ring; callers still add the surrounding quotes.
    ''' </summary>
    Private Function quoteSqlLiteral(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Runs only when the trouble option is selected. It reads row 0 of the first sheet: columns
    ''' 0–2 for the ship side and 4–6 for the head-office side. A date cell holding Nothing leaves
    ''' its field unset, while an empty cell sets it to "".
    ''' </summary>
    Private Sub storeTRHistory()
        If Not frmWorkRep.optTrouble.Checked Then
            Exit Sub
        End If

        Dim info As New TRHistory()
        Dim view As SheetView = frmWorkRep.sprCSP_TR2.Sheets(0)
        ' The row's Tag carries the history id, so an existing history entry can be matched rather
        ' than a new one created.
        info.history_id = CStr(frmWorkRep.sprCSP_TR2.Sheets(0).Rows(0).Tag)
        If Not IsNothing(view.GetValue(0, 0)) Then
            If view.GetValue(0, 0).ToString() <> "" Then
                info.sbs_input_date = convDateStrByFormat(convStrDate2(CStr(view.GetValue(0, 0))), "yyyy/MM/dd")
            Else
                info.sbs_input_date = ""
            End If
        End If

        If Not IsNothing(view.GetValue(0, 1)) Then
            If view.GetValue(0, 1).ToString() <> "" Then
                info.sbs_work_date = convDateStrByFormat(convStrDate2(CStr(view.GetValue(0, 1))), "yyyy/MM/dd")
            Else
                info.sbs_work_date = ""
            End If
        End If

        info.sbs_comment = CStr(view.GetValue(0, 2))

        ' The ship comment is also copied into the visible remark box so the form shows what was
        ' stored.
        frmWorkRep.txtShipsComment_RM.Text = info.sbs_comment

        info.sbs_attachments = New List(Of String)
        Dim attachment() As String = cmnAttachment
        ' Blank slots in the shared attachment array are skipped, so the list holds only real
        ' entries.
        For Each tmp As String In attachment
            If tmp <> "" Then
                info.sbs_attachments.Add(tmp)
            End If
        Next

        If Not IsNothing(view.GetValue(0, 4)) Then
            If view.GetValue(0, 4).ToString() <> "" Then
                info.hqs_input_date = convDateStrByFormat(convStrDate2(CStr(view.GetValue(0, 4))), "yyyy/MM/dd")
            Else
                info.hqs_input_date = ""
            End If
        End If

        If Not IsNothing(view.GetValue(0, 5)) Then
            If view.GetValue(0, 5).ToString() <> "" Then
                info.hqs_next_due_date = convDateStrByFormat(convStrDate2(CStr(view.GetValue(0, 5))), "yyyy/MM/dd")
            Else
                info.hqs_next_due_date = ""
            End If
        End If

        info.hqs_comment = CStr(view.GetValue(0, 6))

        frmWorkRep.txtCompanyComment_RM.Text = info.hqs_comment

        info.hqs_attachments = New List(Of String)
        Dim attachmentHQS() As String = cmnAttachment_HQS
        For Each tmp As String In attachmentHQS
            If tmp <> "" Then
                info.hqs_attachments.Add(tmp)
            End If
        Next

        ' The assembled record is passed to the form's manager in one call.
        frmWorkRep.trhManager.SetHistory(info)

    End Sub

    ''' <summary>
    ''' p_conn backs only the SELECT command. Updates go through a separate connection opened on
    ''' glbCNN_SHPDB. blnRepReport (this report is the newest) decides whether short-term dates are
    ''' rewritten or only long-term dates may move.
    ''' </summary>
    Sub updateMPlan(ByRef p_conn As Object, pEcode As String, pIcode As String, pSerial As Long, pRepType As String, pWkDate As Date, pNextDue As DateTime, pPostDate As Date, pTotalRH As Double)
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim sqlConnA As Object = Nothing 'SQLコネクション
        Dim sqlCmdA As Object = Nothing  'SQLコマンド読み込み用
        Dim sqlCmdU As Object = Nothing  'SQLコマンド更新（登録、更新、削除）
        Dim sqlRdA As Object = Nothing   'SQLデータリーダー
        Dim strSQL As String = Nothing   'SQL命令文
        Dim DateDue As DateTime                   'DUE_DATE_S
        Dim blnRepReport As Boolean = checkReportNewest(pEcode, pIcode, pSerial)
        Dim lastDue As DateTime
        Dim blnPost As Boolean = False
        Dim PostDue As DateTime                   'DUE_DATE_S
        Dim ltpUntil As DateTime
        Dim ltpedit As Boolean
        Dim sqlEcode As String = quoteSqlLiteral(pEcode)
        Dim sqlIcode As String = quoteSqlLiteral(pIcode)

        ' ltpUntil and ltpedit together gate every DUE_DATE_L/LAST_DATE_L write below: those
        ' columns change only when the work month is earlier than ltpUntil's month.
        ltpUntil = getLTPUpdateDate(ltpedit, -1)
        Try
        setCommandObj(sqlCmdA, p_conn, "")

        ' Total running hours from the report are stored only when this report is the newest, so
        ' an older report cannot overwrite a later figure.
        If blnRepReport Then
            'Master_Planへアクセス
            sqlConnA = openDatabase(glbCNN_SHPDB)
            setCommandObj(sqlCmdU, sqlConnA, "")
            strSQL = ""

            'SQL文の設定
            strSQL = strSQL & "UPDATE M_PLAN SET "
            strSQL = strSQL & "TOTAL_RUN_HOURS_REPORT=" & pTotalRH & " "
            strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
            strSQL = strSQL & "AND EQUIP_CODE='" & sqlEcode & "' AND ITEM_CODE='" & sqlIcode & "';"
            ' With INIT_DEPT = 0 the filter swaps to every non-E department. The Replace depends
            ' on the exact text "DEPT_CODE='E'" in the string built above.
            If glbAppInfo.INIT_DEPT = 0 Then
                strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
            End If
            setCommandObj(sqlCmdU, Nothing, strSQL)
            log.InfoFormat("[DB] {0}", strSQL)
            sqlCmdU.ExecuteNonQuery()
            closeDatabase(sqlConnA)

            subDispose(sqlCmdU)
        End If

        'Master_Planへアクセス
        sqlConnA = openDatabase(glbCNN_SHPDB)
        setCommandObj(sqlCmdU, sqlConnA, "")
        strSQL = ""

        'SQL文の設定
        strSQL = strSQL & "SELECT * FROM M_PLAN "
        strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        strSQL = strSQL & "AND EQUIP_CODE='" & sqlEcode & "' AND ITEM_CODE='" & sqlIcode & "';"
        If glbAppInfo.INIT_DEPT = 0 Then
            strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        End If
        setCommandObj(sqlCmdA, Nothing, strSQL)
        sqlRdA = setDataReader(sqlCmdA)

        ' The result of Read is not checked, so a matching plan row is assumed to exist.
        sqlRdA.Read()
        lastDue = CDate(DECODE_Date(sqlRdA.Item("DUE_DATE_S"), 3))

        If blnRepReport Then
            strSQL = "UPDATE M_PLAN SET "
            If pRepType <> "P" Then
                ' An hour-based item with no expected hours gets the 1900-01-01 value, which the
                ' type-T check below treats as having no due date.
                If DECODE_Str(sqlRdA.Item("UNIT"), 0) = "H" And NULLToZERO(sqlRdA.Item("EXPECTED_HOURS")) = 0 Then
                    DateDue = #1/1/1900#
                Else
                    DateDue = calcDueDateS(sqlRdA, convDate(pWkDate, 1))
                End If

                ' For an HQS job the stored DUE_DATE_L replaces the computed date.
                If glbHQSJob Then
                    DateDue = CDate(DECODE_Date(sqlRdA.Item("DUE_DATE_L"), 3))
                End If

                ' For type T, a real computed due date that differs from pNextDue is replaced by
                ' pNextDue.
                If pRepType = "T" Then
                    If DateDue > #1/1/1900# And DateDue <> pNextDue Then
                        DateDue = convDate(pNextDue, 1)
                    End If
                End If

                ' A postponement is honoured only if its due date is not earlier than DateDue.
                ' When it is honoured, no short-term date columns are written, so the postponed
                ' due date stays in place.
                blnPost = getPostponReport(pEcode, pIcode, PostDue)
                If blnPost Then
                    If PostDue < DateDue Then
                        blnPost = False
                    End If
                End If

                If blnPost = False Then
                    strSQL = strSQL & "LAST_DATE_S=" & DECODE_Date(pWkDate, 8) & ","
                    strSQL = strSQL & "DUE_DATE_S=" & DECODE_Date(DateDue, 8) & ","
                    strSQL = strSQL & "PLAN_DATE_S=" & DECODE_Date(DateDue, 8) & ","
                    If glbHQSJob Then
                        strSQL = strSQL & "LAST_DATE_L=" & DECODE_Date(pWkDate, 8) & ","
                        strSQL = strSQL & "PLAN_DATE_L=" & DECODE_Date(DateDue, 8) & ","
                    End If
                End If
            Else 'If pRepType <> "P" Then
                ' Type P (postpone only) sets just DUE_DATE_S, to the postponed date.
                DateDue = pPostDate
                strSQL = strSQL & "DUE_DATE_S=" & DECODE_Date(DateDue, 8) & ","
            End If

            '運転時間入力月以前の作業日
            If ltpedit And (Format(convDate(pWkDate, 1), "yyyy/MM") < Format(convDate(ltpUntil, 1), "yyyy/MM")) Then
                ' Both months are formatted as zero-padded yyyy/MM, so the string comparison
                ' follows calendar order.
                If pRepType <> "P" Then
                    ' LAST_DATE_L is skipped when the HQS branch above already added it, so the
                    ' column does not appear twice.
                    If Not (glbHQSJob And blnPost = False) Then strSQL = strSQL & "LAST_DATE_L=" & DECODE_Date(pWkDate, 8) & ","
                    strSQL = strSQL & "DUE_DATE_L=" & DECODE_Date(DateDue, 8) & ""
                Else
                    strSQL = strSQL & "DUE_DATE_L=" & DECODE_Date(DateDue, 8) & ""
                End If
            End If

            ' The trailing comma left by the last SET item is removed before the WHERE clause is
            ' appended.
            If strSQL.Substring(strSQL.Length - 1, 1) = "," Then
                strSQL = strSQL.Substring(0, strSQL.Length - 1)
            End If

            ' If no column was added, the statement is still the bare prefix and is not executed.
            If strSQL <> "UPDATE M_PLAN SET " Then
            strSQL = strSQL & " "
            strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
            strSQL = strSQL & "AND EQUIP_CODE='" & sqlEcode & "' AND ITEM_CODE='" & sqlIcode & "';"
            If glbAppInfo.INIT_DEPT = 0 Then
                strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
            End If
            setCommandObj(sqlCmdU, Nothing, strSQL)
            log.InfoFormat("[DB] {0}", strSQL)
            sqlCmdU.ExecuteNonQuery()
            End If
        Else
            ' When the report is not the newest, only the long-term dates can change. DateDue
            ' starts from the stored short-term due date and is recomputed the same way as above.
            DateDue = lastDue
            If pRepType <> "P" Then 'job type P = postpone only
                If DECODE_Str(sqlRdA.Item("UNIT"), 0) = "H" And NULLToZERO(sqlRdA.Item("EXPECTED_HOURS")) = 0 Then
                    DateDue = #1/1/1900#
                Else
                    DateDue = calcDueDateS(sqlRdA, convDate(pWkDate, 1))
                End If

                If glbHQSJob Then
                    DateDue = CDate(DECODE_Date(sqlRdA.Item("DUE_DATE_L"), 3))
                End If

                If pRepType = "T" Then
                    If DateDue > #1/1/1900# And DateDue <> pNextDue Then
                        DateDue = convDate(pNextDue, 1)
                    End If
                End If

                blnPost = getPostponReport(pEcode, pIcode, PostDue)
                ' Unlike the newest-report branch, a later postponement here moves DateDue to
                ' pPostDate instead of suppressing the write.
                If blnPost AndAlso PostDue > DateDue Then
                    DateDue = pPostDate
                End If
            Else 'If pRepType <> "P" Then
                ' Type P moves the due date only forward; an earlier postponement date leaves the
                ' stored due date in place.
                If pPostDate > DateDue Then
                    DateDue = pPostDate
                End If
            End If

            '運転時間入力月以前の作業日
            If ltpedit And (Format(convDate(pWkDate, 1), "yyyy/MM") < Format(convDate(ltpUntil, 1), "yyyy/MM")) Then
                ' DUE_DATE_L is only ever pushed later. For example, if the stored value is
                ' already after DateDue, nothing is written.
                If DateDue > DECODE_Date(sqlRdA.Item("DUE_DATE_L"), 3) Then
                    strSQL = "UPDATE M_PLAN SET "
                    strSQL = strSQL & "LAST_DATE_L=" & DECODE_Date(pWkDate, 8) & ","
                    strSQL = strSQL & "DUE_DATE_L=" & DECODE_Date(DateDue, 8) & " "
                    strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                    strSQL = strSQL & "AND EQUIP_CODE='" & sqlEcode & "' AND ITEM_CODE='" & sqlIcode & "';"
                    If glbAppInfo.INIT_DEPT = 0 Then
                        strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                    End If
                    setCommandObj(sqlCmdU, Nothing, strSQL)
                    log.InfoFormat("[DB] {0}", strSQL)
                    sqlCmdU.ExecuteNonQuery()
                End If
            End If

        End If

        Finally
        ' Runs even when a query fails, releasing the reader, the write connection and both
        ' commands.
        closeDataReader(sqlRdA)
        closeDatabase(sqlConnA)

        'SQLコマンドの破棄
        subDispose(sqlRdA)
        subDispose(sqlCmdA)
        subDispose(sqlCmdU)
        End Try

        ' Plan counts and repair state are refreshed only after the plan row has been written and
        ' all database objects released; an exception above skips both calls.
        RecalcPlanCnt(Nothing, pEcode, pIcode, Nothing, "")

        setRepair(pEcode, pIcode)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

End Module
