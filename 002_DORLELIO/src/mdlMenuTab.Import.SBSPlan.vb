' Copies maintenance-plan rows from a source M_PLAN, read through the OLEDB command, into the
' local M_PLAN, keyed by the global company and ship IDs plus department, equipment and item code.
' Each source row is looked up through a_cmdD and then inserted or updated through a_cmdM, so the
' three commands must be distinct and already connected. An update keeps the local dates and run
' hours. Due dates are recalculated only when the unit or interval changed. Failures on one row
' are logged and skipped. Rows flagged "D" can also clear matching M_REPORT entries, while the
' shared progress dialog advances once per source row.
Partial Module mdlMenuTab

    ''' <summary>
    ''' M_PLANデータ取得処理
    ''' </summary>
    ''' <param name="a_cmdS"></param>
    ''' <param name="a_cmdD"></param>
    ''' <param name="a_cmdM"></param>
    Private Sub Import_SBS_M_PLAN(ByRef a_cmdS As Object, ByRef a_cmdD As Object, ByRef a_cmdM As Object, _
                                  ByVal aDelete As Boolean, _
                                  ByVal aAddCondition As String)
        ' Every statement in the loop reuses strSQL, so each branch must rebuild it fully before
        ' it is executed.
        Dim strSQL As String
        Dim drS As Object
        ' Despite its name, this holds the local TOTAL_RUN_HOURS value that is handed on to
        ' setDueDateSQL.
        Dim _equipItemCode As Double
        Dim _rs As Object
        Dim _running_interval As Double
        Dim _unit As String
        Dim _expected_hours As Double
        Dim _update_date As Date
        Dim _last_date_s As Date
        Dim _last_date_l As Date
        Dim _run_hours_report As Double
        Dim _due_date_s As Date
        Dim _due_date_l As Date
        Dim hoge As Double
        Dim str1 As String

        ' The count uses the same filter as the row query below, so the progress bar maximum
        ' matches the number of loop passes.
        strSQL = "SELECT Count(*) FROM M_PLAN WHERE DEPT_CODE='E'" & aAddCondition & ";"
        ' INIT_DEPT 0 flips the filter to every department except 'E'; any other value keeps only
        ' 'E'.
        If glbAppInfo.INIT_DEPT = 0 Then
            strSQL = Replace(strSQL, "='E'", "<>'E'")
        End If
        Call setCommandObjOLEDB(a_cmdS, Nothing, strSQL)

        dlgProgress.ProgressBar1.Value = 0
        ' NULLToZERO guards against an empty scalar result, so an empty source gives a maximum of
        ' 0.
        dlgProgress.ProgressBar1.Maximum = CInt(NULLToZERO(a_cmdS.Executescalar))

        strSQL = "SELECT * FROM M_PLAN WHERE DEPT_CODE='E' " & aAddCondition & ";"
        If glbAppInfo.INIT_DEPT = 0 Then
            strSQL = Replace(strSQL, "='E'", "<>'E'")
        End If
        Call setCommandObjOLEDB(a_cmdS, Nothing, strSQL)
        drS = setDataReaderOLEDB(a_cmdS)

        ' Each source row is handled independently; an exception inside the Try only loses that
        ' row's insert or update.
        While drS.Read
            Try
                ' The existence check uses the local key, meaning the global company and ship IDs
                ' with the source row's three codes, not the source's own company or ship.
                strSQL = "SELECT Count(*) FROM M_PLAN "
                strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='" & chkEscapeStringOLEDB(drS.Item("DEPT_CODE")) & "' "
                strSQL = strSQL & "AND EQUIP_CODE='" & chkEscapeStringOLEDB(drS.Item("EQUIP_CODE")) & "' "
                strSQL = strSQL & "AND ITEM_CODE='" & chkEscapeStringOLEDB(drS.Item("ITEM_CODE")) & "';"
                Call setCommandObj(a_cmdD, Nothing, strSQL)

                ' A count of zero or less means the item is new locally and gets a full insert;
                ' otherwise the existing row is updated.
                If a_cmdD.ExecuteScalar <= 0 Then
                    ' The insert copies every planning field from the source, including dates and
                    ' run hours, with null numbers stored as 0.
                    strSQL = "INSERT INTO M_PLAN "  '追加
                    strSQL = strSQL & "(COMPANY_ID,SHIP_ID,DEPT_CODE,EQUIP_CODE,ITEM_CODE,ITEM_NAME,PIC_CODE,LAST_DATE_L,DUE_DATE_L,PLAN_DATE_L,"
                    strSQL = strSQL & "LAST_DATE_S,DUE_DATE_S,PLAN_DATE_S,EXPECTED_HOURS,ACTUAL_RUN_HOURS,TOTAL_RUN_HOURS,RUN_HOURS_UPDATE,TOTAL_RUN_HOURS_REPORT,"
                    strSQL = strSQL & "UNIT,INTERV,SMS_CODE,SMS_CODE2,SMS_CODE3,WORKER_D,WORKER_S,WORKER_L,WORK_PROCEDURE,APPLICATION_FLAG,NOTICE_FLAG,EXT_JOB_TYPE,POINTED_INSPECTOR) "
                    strSQL = strSQL & "VALUES ("
                    strSQL = strSQL & glbCompanyID & ","
                    strSQL = strSQL & glbAppInfo.SHIP_ID & ","
                    strSQL = strSQL & "'" & chkEscapeStringOLEDB(drS.Item("DEPT_CODE")) & "',"
                    strSQL = strSQL & "'" & chkEscapeStringOLEDB(drS.Item("EQUIP_CODE")) & "',"
                    strSQL = strSQL & "'" & chkEscapeStringOLEDB(drS.Item("ITEM_CODE")) & "',"
                    strSQL = strSQL & "'" & chkEscapeStringOLEDB(drS.Item("ITEM_NAME")) & "',"
                    strSQL = strSQL & "'" & chkEscapeStringOLEDB(DECODE_Str(drS.Item("PIC_CODE"), 0)) & "',"
                    strSQL = strSQL & DECODE_Date(drS.Item("LAST_DATE_L"), 8) & ","
                    strSQL = strSQL & DECODE_Date(drS.Item("DUE_DATE_L"), 8) & ","
                    strSQL = strSQL & DECODE_Date(drS.Item("PLAN_DATE_L"), 8) & ","
                    strSQL = strSQL & DECODE_Date(drS.Item("LAST_DATE_S"), 8) & ","
                    strSQL = strSQL & DECODE_Date(drS.Item("DUE_DATE_S"), 8) & ","
                    strSQL = strSQL & DECODE_Date(drS.Item("PLAN_DATE_S"), 8) & ","
                    strSQL = strSQL & NULLToZERO(drS.Item("EXPECTED_HOURS")) & ","
                    strSQL = strSQL & NULLToZERO(drS.Item("ACTUAL_RUN_HOURS")) & ","
                    strSQL = strSQL & NULLToZERO(drS.Item("TOTAL_RUN_HOURS")) & ","
                    strSQL = strSQL & DECODE_Date(drS.Item("RUN_HOURS_UPDATE"), 8) & ","
                    strSQL = strSQL & NULLToZERO(drS.Item("TOTAL_RUN_HOURS_REPORT")) & ","
                    strSQL = strSQL & "'" & chkEscapeStringOLEDB(DECODE_Str(drS.Item("UNIT"), 0)) & "',"
                    strSQL = strSQL & NULLToZERO(drS.Item("INTERV")) & ","
                    strSQL = strSQL & "'" & chkEscapeStringOLEDB(DECODE_Str(drS.Item("SMS_CODE"), 0)) & "',"
                    strSQL = strSQL & "'" & chkEscapeStringOLEDB(DECODE_Str(drS.Item("SMS_CODE2"), 0)) & "',"
                    strSQL = strSQL & "'" & chkEscapeStringOLEDB(DECODE_Str(drS.Item("SMS_CODE3"), 0)) & "',"
                    strSQL = strSQL & IIf(drS.Item("WORKER_D"), "TRUE", "FALSE") & ","
                    strSQL = strSQL & IIf(drS.Item("WORKER_S"), "TRUE", "FALSE") & ","
                    strSQL = strSQL & IIf(drS.Item("WORKER_L"), "TRUE", "FALSE") & ","
                    strSQL = strSQL & "'" & chkEscapeStringOLEDB(DECODE_Str(drS.Item("WORK_PROCEDURE"), 0)) & "',"
                    strSQL = strSQL & "'" & chkEscapeStringOLEDB(DECODE_Str(drS.Item("APPLICATION_FLAG"), 0)) & "',"
                    strSQL = strSQL & "'" & chkEscapeStringOLEDB(DECODE_Str(drS.Item("NOTICE_FLAG"), 0)) & "',"
                    ' EXT_JOB_TYPE is written without quotes, unlike the other DECODE_Str values,
                    ' so it lands as a bare value in the statement.
                    strSQL = strSQL & DECODE_Str(drS.Item("EXT_JOB_TYPE"), 2) & ","
                    strSQL = strSQL & IIf(drS.Item("POINTED_INSPECTOR"), "TRUE", "FALSE")
                    strSQL = strSQL & ");"
                Else
                    ' The current local values are read before the UPDATE is built, so the
                    ' due-date step can compare against them and reuse them.
                    strSQL = "SELECT * FROM M_PLAN "
                    strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='" & chkEscapeStringOLEDB(drS.Item("DEPT_CODE")) & "' "
                    strSQL = strSQL & "AND EQUIP_CODE='" & chkEscapeStringOLEDB(drS.Item("EQUIP_CODE")) & "' AND ITEM_CODE='" & chkEscapeStringOLEDB(drS.Item("ITEM_CODE")) & "';"
                    Call setCommandObj(a_cmdD, Nothing, strSQL)
                    _rs = setDataReader(a_cmdD)
                    ' The count above was positive, so this Read is expected to land on the
                    ' matching row.
                    _rs.Read()
                    _running_interval = NULLToZERO(_rs.Item("INTERV"))
                    _unit = DECODE_Str(_rs.Item("UNIT"), 0)
                    _equipItemCode = NULLToZERO(_rs.Item("TOTAL_RUN_HOURS"))
                    _expected_hours = NULLToZERO(_rs.Item("EXPECTED_HOURS"))
                    _update_date = DECODE_Date(_rs.Item("RUN_HOURS_UPDATE"), 2)
                    _last_date_s = DECODE_Date(_rs.Item("LAST_DATE_S"), 2)
                    _last_date_l = DECODE_Date(_rs.Item("LAST_DATE_L"), 2)
                    _run_hours_report = NULLToZERO(_rs.Item("TOTAL_RUN_HOURS_REPORT"))
                    _due_date_s = DECODE_Date(_rs.Item("DUE_DATE_S"), 2)
                    _due_date_l = DECODE_Date(_rs.Item("DUE_DATE_L"), 2)
                    ' The reader is closed before a_cmdM runs, so the lookup connection is not
                    ' held open during the write.
                    Call closeDataReader(_rs)
                    strSQL = "UPDATE M_PLAN SET "
                    strSQL = strSQL & "ITEM_NAME='" & chkEscapeStringOLEDB(drS.Item("ITEM_NAME")) & "',"
                    strSQL = strSQL & "UNIT='" & chkEscapeStringOLEDB(DECODE_Str(drS.Item("UNIT"), 0)) & "',"
                    ' A zero or null source interval is stored as Null. For example, INTERV 0
                    ' gives "INTERV=Null, ", and 720 gives "INTERV=720,".
                    If NULLToZERO(drS.Item("INTERV")) = 0 Then
                        strSQL = strSQL & "INTERV=Null, "
                    Else
                        strSQL = strSQL & "INTERV=" & NULLToZERO(drS.Item("INTERV")) & ","
                    End If

                    ' Due dates are recomputed only when the unit or interval differs. For
                    ' example, a local interval of 6000 and a source interval of 0 trigger the
                    ' call with an interval of 0.
                    If _unit <> DECODE_Str(drS.Item("UNIT"), 0) _
                    Or _running_interval <> NULLToZERO(drS.Item("INTERV")) Then
                        hoge = NULLToZERO(drS.Item("INTERV"))
                        str1 = DECODE_Str(drS.Item("UNIT"), 0)
                        ' The partial SET clause and the local last dates, run-hour values and
                        ' current due dates are passed in, so due dates come from local history
                        ' rather than source dates.
                        setDueDateSQL(strSQL, hoge, str1, _last_date_s, _last_date_l, _run_hours_report, _update_date, _equipItemCode, _expected_hours, _due_date_s, _due_date_l)
                    End If

                    strSQL = strSQL & "SMS_CODE='" & chkEscapeStringOLEDB(DECODE_Str(drS.Item("SMS_CODE"), 0)) & "',"
                    strSQL = strSQL & "SMS_CODE2='" & chkEscapeStringOLEDB(DECODE_Str(drS.Item("SMS_CODE2"), 0)) & "',"
                    strSQL = strSQL & "SMS_CODE3='" & chkEscapeStringOLEDB(DECODE_Str(drS.Item("SMS_CODE3"), 0)) & "',"
                    strSQL = strSQL & "WORKER_D=" & IIf(drS.Item("WORKER_D"), "TRUE", "FALSE") & ","
                    strSQL = strSQL & "WORKER_S=" & IIf(drS.Item("WORKER_S"), "TRUE", "FALSE") & ","
                    strSQL = strSQL & "WORKER_L=" & IIf(drS.Item("WORKER_L"), "TRUE", "FALSE") & ","
                    ' WORK_PROCEDURE is overwritten on update only when option 13 is "2". An
                    ' insert always copies it.
                    If getOptionValue("OPTION_FLAG13") = "2" Then
                        strSQL = strSQL & "WORK_PROCEDURE='" & chkEscapeStringOLEDB(DECODE_Str(drS.Item("WORK_PROCEDURE"), 0)) & "',"
                    End If
                    strSQL = strSQL & "APPLICATION_FLAG='" & chkEscapeStringOLEDB(DECODE_Str(drS.Item("APPLICATION_FLAG"), 0)) & "',"
                    strSQL = strSQL & "NOTICE_FLAG='" & chkEscapeStringOLEDB(DECODE_Str(drS.Item("NOTICE_FLAG"), 0)) & "',"
                    ' POINTED_INSPECTOR is the last SET item and has no trailing comma, so any new
                    ' column must be added before it.
                    strSQL = strSQL & "POINTED_INSPECTOR=" & IIf(drS.Item("POINTED_INSPECTOR"), "TRUE", "FALSE") & " "
                    strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='" & chkEscapeStringOLEDB(drS.Item("DEPT_CODE")) & "' "
                    strSQL = strSQL & "AND EQUIP_CODE='" & chkEscapeStringOLEDB(drS.Item("EQUIP_CODE")) & "' "
                    strSQL = strSQL & "AND ITEM_CODE='" & chkEscapeStringOLEDB(drS.Item("ITEM_CODE")) & "';"
                End If
                ' Both the INSERT and the UPDATE reach this point and run on a_cmdM, and each
                ' statement is logged first.
                Call setCommandObj(a_cmdM, Nothing, strSQL)

                log.InfoFormat("[DB] {0}", strSQL)
                a_cmdM.ExecuteNonQuery()

            Catch ex As Exception
                log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
                log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
            End Try

            ' This step runs outside the Try, even when the upsert failed, and an error here is
            ' not caught by this method. The M_REPORT delete filters on equipment and item code
            ' only, not on department.
            If aDelete AndAlso DECODE_Str(drS.Item("APPLICATION_FLAG"), 0) = "D" Then
                strSQL = "DELETE FROM M_REPORT "
                strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                strSQL = strSQL & "AND EQUIP_CODE='" & chkEscapeStringOLEDB(drS.Item("EQUIP_CODE")) & "' "
                strSQL = strSQL & "AND ITEM_CODE='" & chkEscapeStringOLEDB(drS.Item("ITEM_CODE")) & "';"
                Call setCommandObj(a_cmdM, Nothing, strSQL)

                log.InfoFormat("[DB] {0}", strSQL)
                a_cmdM.ExecuteNonQuery()
            End If

            ' The progress bar advances once per source row, whether or not the row succeeded.
            dlgProgress.ProgressBar1.Value += 1
        End While

        ' The source reader is closed only after the loop finishes.
        Call closeDataReaderOLEDB(drS)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

End Module
