' Saves a free-form work report from the work report form into the ship database, then refreshes
' the matching row of the main window's grid. saveWorkRep_Free can validate the input first,
' depending on the system mode. It then makes sure an F00 plan item exists for the equipment and
' inserts an M_REPORT row when p_Serial matches none. Finally it writes the form fields through
' one UPDATE keyed on p_Serial. OPTION_FLAG17 switches which form controls feed several columns
' and adds a TR_HISTORY update, while escapeSQLValue chooses the string-escaping routine for the
' configured database type.
#Region "Imports"

Imports System.IO
Imports DORLELIO.mdlDBCtl
Imports RestSharp
Imports Newtonsoft

#End Region

Partial Module mdlWorkRep
    ''' <summary>
    ''' Returns False only when the input check rejects the form; otherwise True. p_Serial is ByRef:
    ''' when no M_REPORT row has that REPORT_ID, a new row is inserted and p_Serial is replaced by
    ''' its generated ID, so the UPDATEs below and the caller both use that ID.
    ''' </summary>
    Public Function saveWorkRep_Free(ByRef p_Serial As Long) As Boolean
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)

        Dim cnDB As Object = Nothing
        Dim cmdDB As Object = Nothing
        Dim cmdDB2 As Object = Nothing
        Dim tmpSQL As String
        Dim rtnDs As Object = Nothing
        Dim blnNew As Boolean = False
        Dim blnRtn As Boolean = False
        Dim varTemp As String = ""
        Dim strReportType As String

        Dim i As Integer
        Dim j As Short
        ' varTemp is passed in empty and every EQUIP_CODE value below is built from it, so this
        ' call must come before any SQL is assembled.
        mdlCustomCode.GetOrgEquipCode(frmWorkRep.txtlEquipCode_RM.Text, varTemp)

        ' The plan item code written to M_PLAN; the M_REPORT insert writes the same literal 'F00',
        ' so the two must change together.
        Dim Free_Item As String = "F00"

        Dim workdate As DateTime = frmWorkRep.dtpWorkDate_RM.Value


        ' Only system modes 0 and 2 run the input check; a failed check returns False before the
        ' database is opened, and other modes skip the check entirely.
        Select Case glbAppInfo.SYSMODE
            Case 0, 2
                If chkInputDataWR_Free() = False Then
                    log.DebugFormat("[TRACE] Return {0} : {1}", 1, System.Reflection.MethodInfo.GetCurrentMethod.Name)
                    Return blnRtn
                End If

        End Select


        ' With OPTION_FLAG17 set, storeTRHistory runs before anything is written; the same flag
        ' later selects the TR2 controls, the second confirmation columns and the TR_HISTORY
        ' update.
        If getOptionValue("OPTION_FLAG17") = 1 Then
            storeTRHistory()
        End If

        ' Both commands share one connection: cmdDB runs lookups and identity reads, cmdDB2 runs
        ' the INSERT and UPDATE statements.
        cnDB = openDatabase(glbCNN_SHPDB)
        setCommandObj(cmdDB, cnDB, "")
        setCommandObj(cmdDB2, cnDB, "")

        'M_PLANの登録
        tmpSQL = ("SELECT Count(*) FROM M_PLAN ")
        ' The count checks for a plan row with this company, ship, equipment and the F00 item, so
        ' the insert below adds that row at most once per equipment.
        tmpSQL = tmpSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        tmpSQL = tmpSQL & "AND EQUIP_CODE='" & escapeSQLValue(varTemp) & "' AND ITEM_CODE='" & Free_Item & "' "
        ' With INIT_DEPT = 0 the lookup becomes DEPT_CODE<>'E', which matches the 'D' row the
        ' insert writes. The Replace rewrites only the department clause, so an item code E
        ' is left as it is.
        If glbAppInfo.INIT_DEPT = 0 Then tmpSQL = Replace(tmpSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        setCommandObj(cmdDB, Nothing, tmpSQL)
        ' The INSERT runs only when the count is zero; its DEPT_CODE follows INIT_DEPT, 'D' when
        ' it is 0 and 'E' otherwise.
        If NULLToZERO(cmdDB.ExecuteScalar) = 0 Then
            tmpSQL = ("INSERT INTO M_PLAN ")
            tmpSQL = tmpSQL & "(COMPANY_ID, SHIP_ID, DEPT_CODE, EQUIP_CODE, ITEM_CODE, ITEM_NAME) "
            tmpSQL = tmpSQL & "VALUES ("
            tmpSQL = tmpSQL & glbCompanyID & ","                    'COMPNY ID
            tmpSQL = tmpSQL & glbAppInfo.SHIP_ID & ","              'SHIP_ID
            tmpSQL = tmpSQL & "'" & IIf(glbAppInfo.INIT_DEPT = 0, "D", "E") & "',"                      'E/D
            tmpSQL = tmpSQL & "'" & escapeSQLValue(varTemp) & "',"            'EQUIP CODE
            tmpSQL = tmpSQL & "'" & Free_Item & "',"          'ITEM_CODE
            tmpSQL = tmpSQL & "'For Free Report'"              'ITEM_NAME
            tmpSQL = tmpSQL & ");"
            setCommandObj(cmdDB2, Nothing, tmpSQL)
            log.InfoFormat("[DB] {0}", tmpSQL)
            cmdDB2.ExecuteNonQuery()
        End If


        'M_REPORTの登録
        tmpSQL = "SELECT * FROM M_REPORT WHERE REPORT_ID=" & p_Serial & ";"

        ' The reader only tests whether a row with REPORT_ID = p_Serial exists; any p_Serial
        ' without a matching row leads to an insert and is then overwritten.
        setCommandObj(cmdDB, Nothing, tmpSQL)
        rtnDs = setDataReader(cmdDB)
        If Not rtnDs.HasRows Then
            ' The reader is closed before the INSERT so the connection carries no open reader
            ' while cmdDB2 writes; the close after this block covers the existing-row case.
            closeDataReader(rtnDs)
            blnNew = True

            tmpSQL = ("INSERT INTO M_REPORT ")
            tmpSQL = tmpSQL & "(COMPANY_ID, SHIP_ID, EQUIP_CODE, ITEM_CODE, FREE_NAME, REPORT_USER, REPORT_TYPE, REPORT_DATE, WORK_DATE) VALUES ("
            tmpSQL = tmpSQL & glbCompanyID & ","            'Company ID
            tmpSQL = tmpSQL & glbAppInfo.SHIP_ID & ","      'SHIP ID
            tmpSQL = tmpSQL & "'" & escapeSQLValue(varTemp) & "',"          'EQUIP CODE
            tmpSQL = tmpSQL & "'F00',"
            ' DECODE_Str's result is appended without surrounding quotes, so with mode 2 it must
            ' yield a complete SQL value; every DECODE_Str column in the UPDATE relies on the same
            ' pattern.
            tmpSQL = tmpSQL & DECODE_Str(frmWorkRep.txtlItem_RM.Text, 2) & ","                 'DESCRIPTION
            tmpSQL = tmpSQL & "'" & escapeSQLValue(frmWorkRep.txtlReportedBy_RM.Text) & "',"                'REPORTED BY
            ' The inserted type comes from optRepair ('FR' when checked, else 'FT'), but the
            ' UPDATE below rewrites REPORT_TYPE from optTrouble, so the stored value is the one
            ' the UPDATE sets.
            If frmWorkRep.optRepair.Checked Then
                tmpSQL = tmpSQL & "'FR',"                       'REPORT TYPE 
            Else
                tmpSQL = tmpSQL & "'FT',"                       'REPORT TYPE 
            End If
            tmpSQL = tmpSQL & DECODE_Date(frmWorkRep.dtpReportedDate_RM.Value, 8) & ","
            tmpSQL = tmpSQL & DECODE_Date(frmWorkRep.dtpWorkDate_RM.Value, 8) & ""          'WORK DATE
            tmpSQL = tmpSQL & ")"
            setCommandObj(cmdDB2, Nothing, tmpSQL)
            log.InfoFormat("[DB] {0}", tmpSQL)
            cmdDB2.ExecuteNonQuery()

            ' The new ID is read on the same connection straight after the INSERT: DB_TYPE 0 uses
            ' @@IDENTITY, any other type LAST_INSERT_ID(). Another insert in between would return
            ' that insert's ID instead.
            If glbAppInfo.DB_TYPE = 0 Then
                tmpSQL = "SELECT @@IDENTITY;"
            Else
                tmpSQL = "SELECT LAST_INSERT_ID() FROM M_REPORT;"
            End If

            setCommandObj(cmdDB, Nothing, tmpSQL)
            p_Serial = cmdDB.ExecuteScalar
        End If
        closeDataReader(rtnDs)
        '登録終了　ver1.14.3.0 added 20211021

        '更新開始　既存データの更新
        tmpSQL = "UPDATE M_REPORT SET "
        ' The SET list is one comma-separated string; every fragment ends in a comma except
        ' APPLICATION_FLAG, which always comes last before WHERE.
        tmpSQL = tmpSQL & "REPORT_USER='" & escapeSQLValue(frmWorkRep.txtlReportedBy_RM.Text) & "',"
        ' Check boxes become the SQL literals TRUE or FALSE.
        tmpSQL = tmpSQL & "APPROVE_FLAG=" & IIf(frmWorkRep.chkApprovedBy_RM.Checked, "TRUE", "FALSE") & ","
        tmpSQL = tmpSQL & "APPROVE_USER='" & escapeSQLValue(frmWorkRep.txtlApprovedBy_RM.Text) & "',"
        tmpSQL = tmpSQL & "CONFIRM_FLAG=" & IIf(frmWorkRep.chkConfirmedBy_RM.Checked, "TRUE", "FALSE") & ","
        tmpSQL = tmpSQL & "CONFIRM_USER='" & escapeSQLValue(frmWorkRep.txtlConfirmedBy_RM.Text) & "',"

        If getOptionValue("OPTION_FLAG17") = 1 Then
            tmpSQL = tmpSQL & "CONFIRM_FLAG2=" & IIf(frmWorkRep.chkConfirmed2By_RM.Checked, "TRUE", "FALSE") & ","
            tmpSQL = tmpSQL & "CONFIRM_USER2='" & escapeSQLValue(frmWorkRep.txtlConfirmed2By_RM.Text) & "',"
        End If

        workdate = frmWorkRep.dtpWorkDate_RM.Value
        tmpSQL = tmpSQL & "REPORT_DATE=" & DECODE_Date(frmWorkRep.dtpReportedDate_RM.Value, 8) & ","
        tmpSQL = tmpSQL & "WORK_DATE=" & DECODE_Date(workdate, 8) & ","
        tmpSQL = tmpSQL & "WORK_RESULT_CODE='" & frmWorkRep.cmbWR_RM.SelectedValue & "',"

        ' The four NK codes are written only for trouble reports; for repair reports those columns
        ' keep whatever they already hold.
        If frmWorkRep.optTrouble.Checked = True Then
            tmpSQL = tmpSQL & "NK_TROUBLE_CODE='" & frmWorkRep.cmbNKTR_TR.SelectedValue & "',"
            tmpSQL = tmpSQL & "NK_CAUSE_CODE='" & frmWorkRep.cmbNKCS_TR.SelectedValue & "',"
            tmpSQL = tmpSQL & "NK_DISPOSAL_CODE='" & frmWorkRep.cmbNKDP_TR.SelectedValue & "',"
            If getOptionValue("OPTION_FLAG17") = 1 Then
                tmpSQL = tmpSQL & "NK_WORKRESULT_CODE='" & frmWorkRep.cmbNKWR_TR2.SelectedValue & "',"
            Else
                tmpSQL = tmpSQL & "NK_WORKRESULT_CODE='" & frmWorkRep.cmbNKWR_TR.SelectedValue & "',"
            End If

        End If
        tmpSQL = tmpSQL & "FILE_NO=" & DECODE_Str(frmWorkRep.txtFileNo_RM.Text, 2) & ","
        ' The entered file and voyage numbers are also kept in the module-level cmnFile_No and
        ' cmnVOY_No.
        cmnFile_No = frmWorkRep.txtFileNo_RM.Text

        tmpSQL = tmpSQL & "VOY_NO=" & DECODE_Str(frmWorkRep.txtVoyNo_RM.Text, 2) & ","
        cmnVOY_No = frmWorkRep.txtVoyNo_RM.Text

        ' CDbl needs numeric text; an empty or non-numeric hours box throws here, before the
        ' UPDATE is sent but after the M_PLAN and M_REPORT inserts have run.
        tmpSQL = tmpSQL & "TOTAL_RUN_HOURS_REP=" & CDbl(frmWorkRep.txtTotalRunH_RM.Text) & ","
        tmpSQL = tmpSQL & "PLACE=" & DECODE_Str(frmWorkRep.txtPlace_RM.Text, 2) & ","
        tmpSQL = tmpSQL & "MACHINARY=" & DECODE_Str(frmWorkRep.txtMachineryName_RM.Text, 2) & ","
        tmpSQL = tmpSQL & "REASON=" & DECODE_Str(frmWorkRep.txtReason_TR.Text, 2) & ","
        tmpSQL = tmpSQL & "OUTLINE_TROUBLE=" & DECODE_Str(frmWorkRep.txtOutLine_RM.Text, 2) & ","
        tmpSQL = tmpSQL & "SHIPS_COMMENT=" & DECODE_Str(frmWorkRep.txtShipsComment_RM.Text, 2) & ","
        tmpSQL = tmpSQL & "COMPANY_COMMENT=" & DECODE_Str(frmWorkRep.txtCompanyComment_RM.Text, 2) & ","
        tmpSQL = tmpSQL & "TROUBLE_PARTS=" & DECODE_Str(frmWorkRep.txtTroubleParts_RM.Text, 2) & ","
        tmpSQL = tmpSQL & "TROUBLE_POINT=" & DECODE_Str(frmWorkRep.txtTroublePoint_RM.Text, 2) & ","
        tmpSQL = tmpSQL & "PRESUMED_CAUSE=" & DECODE_Str(frmWorkRep.txtPresumedCause_TR.Text, 2) & ","
        tmpSQL = tmpSQL & "COUNTERMEASURES=" & DECODE_Str(frmWorkRep.txtCountermeasuresDisposal_TR.Text, 2) & ","

        ' Working hours, members and repair flags come from the TR2 controls when OPTION_FLAG17 is
        ' 1, otherwise from the RM/TR controls; the column names are the same either way.
        If getOptionValue("OPTION_FLAG17") = 1 Then
            tmpSQL = tmpSQL & "WORKING_HOURS=" & CDbl(frmWorkRep.txtHandWorkingH_TR2.Text) & ","
            tmpSQL = tmpSQL & "WORKING_MEMBERS=" & CDbl(frmWorkRep.txtHandWorkingM_TR2.Text) & ","
            tmpSQL = tmpSQL & "REPAIR_SHORE=" & IIf(frmWorkRep.chkRepairbyShore_TR2.Checked, "TRUE", "FALSE") & ","
            tmpSQL = tmpSQL & "REPAIR_SHIPSHAND=" & IIf(frmWorkRep.chkRepairbyShipHand_TR2.Checked, "TRUE", "FALSE") & ","
            tmpSQL = tmpSQL & "allPendingCleared=" & IIf(frmWorkRep.chkAllPC_TR2.Checked, "TRUE", "FALSE") & ","
            tmpSQL = tmpSQL & "TEMP_REPAIR=" & IIf(frmWorkRep.chkDR_TR2.Checked, "TRUE", "FALSE") & ","
            tmpSQL = tmpSQL & "PENDING_REPAIR=" & IIf(frmWorkRep.chkPR_TR2.Checked, "TRUE", "FALSE") & ","
        Else
            tmpSQL = tmpSQL & "WORKING_HOURS=" & CDbl(frmWorkRep.txtHandWorkingH_RM.Text) & ","
            tmpSQL = tmpSQL & "WORKING_MEMBERS=" & CDbl(frmWorkRep.txtHandWorkingM_RM.Text) & ","
            tmpSQL = tmpSQL & "REPAIR_SHORE=" & IIf(frmWorkRep.chkRepairbyShore_TR.Checked, "TRUE", "FALSE") & ","
            tmpSQL = tmpSQL & "REPAIR_SHIPSHAND=" & IIf(frmWorkRep.chkRepairbyShipHand_TR.Checked, "TRUE", "FALSE") & ","
            tmpSQL = tmpSQL & "allPendingCleared=" & IIf(frmWorkRep.chkAllPC_RM.Checked, "TRUE", "FALSE") & ","
            tmpSQL = tmpSQL & "TEMP_REPAIR=" & IIf(frmWorkRep.chkDR_RM.Checked, "TRUE", "FALSE") & ","
            tmpSQL = tmpSQL & "PENDING_REPAIR=" & IIf(frmWorkRep.chkPR_RM.Checked, "TRUE", "FALSE") & ","
        End If

        tmpSQL = tmpSQL & "ME_STOP_HOURS=" & CDbl(frmWorkRep.txtStopH_TR.Text) & ","
        tmpSQL = tmpSQL & "ME_REDUC_HOUR=" & CDbl(frmWorkRep.txtSpeedReductionH_TR.Text) & ","
        tmpSQL = tmpSQL & "DELAY_HOUR=" & CDbl(frmWorkRep.txtDeleyH_TR.Text) & ","
        tmpSQL = tmpSQL & "CARGO_DELAY_HOUR=" & CDbl(frmWorkRep.txtCargoWorkDelayH_TR.Text) & ","
        ' strReportType is kept for the grid refresh below as well as for this column.
        If frmWorkRep.optTrouble.Checked = True Then
            strReportType = "FT"
        Else
            strReportType = "FR"
        End If
        tmpSQL = tmpSQL & "REPORT_TYPE='" & strReportType & "',"

        '添付ファイルの数だけループ
        j = 5
        ' j holds the five attachment slots. Non-empty names are joined, each followed by a comma:
        ' slots "a.pdf", "", "b.jpg", "", "" give ATTACHMENT='a.pdf,b.jpg,', and all empty slots
        ' give ATTACHMENT=''.
        tmpSQL = tmpSQL & "ATTACHMENT='"
        For k As Short = 0 To j - 1
            If cmnAttachment(k) <> "" Then
                tmpSQL = tmpSQL & escapeSQLValue(cmnAttachment(k)) & ","
            End If
        Next

        tmpSQL = tmpSQL & "',"
        ' ATTACHMENT_HQS is built the same way from cmnAttachment_HQS.
        tmpSQL = tmpSQL & "ATTACHMENT_HQS='"
        For k As Short = 0 To j - 1
            If cmnAttachment_HQS(k) <> "" Then
                tmpSQL = tmpSQL & escapeSQLValue(cmnAttachment_HQS(k)) & ","
            End If
        Next

        tmpSQL = tmpSQL & "',"
        ' APPLICATION_FLAG is left blank when SYSTEM_FLAG10 is on and OPTION_FLAG7 is "1".
        ' Otherwise it is 'A' for a report inserted in this call and 'M' for one that already
        ' existed.
        If getSystemFlag("SYSTEM_FLAG10") And getOptionValue("OPTION_FLAG7") = "1" Then
            tmpSQL = tmpSQL & "APPLICATION_FLAG='' "
        Else
            tmpSQL = tmpSQL & "APPLICATION_FLAG='" & IIf(blnNew, "A", "M") & "' "
        End If
        tmpSQL = tmpSQL & "WHERE REPORT_ID=" & p_Serial & ";"
        setCommandObj(cmdDB2, Nothing, tmpSQL)
        log.InfoFormat("[DB] {0}", tmpSQL)
        cmdDB2.ExecuteNonQuery()

        ' Only trouble reports with OPTION_FLAG17 set store the history manager's JSON, escaped
        ' with the routine that matches DB_TYPE, the same choice escapeSQLValue makes.
        If (getOptionValue("OPTION_FLAG17") = 1) And (frmWorkRep.optTrouble.Checked = True) Then
            tmpSQL = "UPDATE M_REPORT SET "
            Dim hm As String = frmWorkRep.trhManager.ToJson()
            If glbAppInfo.DB_TYPE = 0 Then
                tmpSQL = tmpSQL & "TR_HISTORY='" & chkEscapeStringOLEDB(hm) & "' "
            Else
                tmpSQL = tmpSQL & "TR_HISTORY='" & chkEscapeString(hm) & "' "
            End If
            ' A new history entry clears EXPORTED_FLAG and EXPORTED_HQS_FLAG for this report.
            If frmWorkRep.trhManager.IsNewEntry Then
                tmpSQL = tmpSQL & ",EXPORTED_FLAG=FALSE,EXPORTED_HQS_FLAG=FALSE "
            End If
            tmpSQL = tmpSQL & "WHERE REPORT_ID=" & p_Serial & ";"
            setCommandObj(cmdDB2, Nothing, tmpSQL)
            log.InfoFormat("[DB] {0}", tmpSQL)
            cmdDB2.ExecuteNonQuery()
        End If


        Call closeDatabase(cnDB)

        Select Case glbAppInfo.SYSMODE
            Case 0, 2
                ' Runs after the database work is closed and only in modes 0 and 2, the same modes
                ' that ran the input check.
                Call deleteAttachmentFile()
        End Select

        ' From here the result is True; the grid refresh below does not change it.
        blnRtn = True

        'frmMainのgridデータを更新
        Dim varRet As Integer = frmMain.tabMain.SelectedIndex
        ' The grid is refreshed only when tab index 3 is selected; index 2 and every other tab
        ' leave it untouched. Values go into the active row of sheet 0.
        Select Case varRet
            Case 2
            Case 3
                ' Layout is suspended while many cells change and resumed with a forced layout at
                ' the end.
                frmMain.sprWH.SuspendLayout()

                With frmMain.sprWH.Sheets(0)
                    Dim curRow As Integer = .ActiveRowIndex
                    Dim varFileSize As Double

                    'グリッドのデータを更新
                    Select Case glbAppInfo.SYSMODE
                        Case 0, 2
                            .SetValue(curRow, 0, frmWorkRep.chkApprovedBy_RM.Checked)
                        Case Else
                            .SetValue(curRow, 0, frmWorkRep.chkConfirmedBy_RM.Checked)
                    End Select

                    .SetValue(curRow, 8, frmWorkRep.dtpWorkDate_RM.Value)

                    If strReportType = "FT" Then
                        .SetValue(curRow, 9, setIfLangText("Trouble(F)", "故障修理(F)"))
                    Else
                        .SetValue(curRow, 9, setIfLangText("R&M(F)", "R&M(F)"))
                    End If

                    .SetValue(curRow, 10, frmWorkRep.txtFileNo_RM.Text)
                    .SetValue(curRow, 11, frmWorkRep.txtVoyNo_RM.Text)

                    Dim blnTR2 As Boolean = (getOptionValue("OPTION_FLAG17") = 1)
                    ' Columns 12 to 14 read the same TR2-or-RM controls the UPDATE used, so the
                    ' grid shows what was stored.
                    .SetValue(curRow, 12, If(blnTR2, frmWorkRep.chkDR_TR2.Checked, frmWorkRep.chkDR_RM.Checked))
                    .SetValue(curRow, 13, If(blnTR2, frmWorkRep.chkPR_TR2.Checked, frmWorkRep.chkPR_RM.Checked))
                    .SetValue(curRow, 14, If(blnTR2, frmWorkRep.chkAllPC_TR2.Checked, frmWorkRep.chkAllPC_RM.Checked))

                    ' Columns 15 and 16 become True when the comment text is non-empty after
                    ' DECODE_Str with mode 0.
                    .SetValue(curRow, 15, IIf(DECODE_Str(frmWorkRep.txtShipsComment_RM.Text, 0) <> "", True, False))
                    .SetValue(curRow, 16, IIf(DECODE_Str(frmWorkRep.txtCompanyComment_RM.Text, 0) <> "", True, False))

                    .SetValue(curRow, 17, False)
                    varFileSize = 0

                    ' Column 17 flags any attachment. At the first non-empty slot the inner loop
                    ' sums every existing file's size in kilobytes, and Exit For stops the outer
                    ' loop so sizes are added once. For example, files of 2048 and 512 bytes give
                    ' 2 + 0.5 = 2.5, and a missing file adds nothing.
                    For i = 0 To j - 1
                        If DECODE_Str(cmnAttachment(i), 0) <> "" Then
                            .SetValue(curRow, 17, True)

                            For k As Short = 0 To j - 1
                                If cmnAttachment(k) <> "" Then
                                    If File.Exists(glbAttachPATH & "\" & cmnAttachment(k)) Then
                                        Dim f As New System.IO.FileInfo(glbAttachPATH & "\" & cmnAttachment(k))
                                        varFileSize = varFileSize + (f.Length / 1024)
                                    End If
                                End If
                            Next
                            Exit For
                        End If
                    Next
                    .SetValue(curRow, 18, varFileSize)

                    varFileSize = 0
                    .SetValue(curRow, 19, False)
                    ' HQS attachments get the same treatment for columns 19 and 20, with files
                    ' looked up in the HQS subfolder of glbAttachPATH.
                    For i = 0 To j - 1
                        If DECODE_Str(cmnAttachment_HQS(i), 0) <> "" Then
                            .SetValue(curRow, 19, True)

                            For k As Short = 0 To j - 1
                                If cmnAttachment_HQS(k) <> "" Then
                                    If File.Exists(glbAttachPATH & "\HQS\" & cmnAttachment_HQS(k)) Then
                                        Dim f As New System.IO.FileInfo(glbAttachPATH & "\HQS\" & cmnAttachment_HQS(k))
                                        varFileSize = varFileSize + (f.Length / 1024)
                                    End If
                                End If
                            Next
                            Exit For
                        End If
                    Next

                    .SetValue(curRow, 20, varFileSize)

                End With
                frmMain.sprWH.ResumeLayout(True)
            Case Else
        End Select
        Call closeDatabase(cnDB)
        ' The reader object and both commands are disposed after the grid work, on every path that
        ' reaches this point.
        Call subDispose(rtnDs)
        Call subDispose(cmdDB)
        Call subDispose(cmdDB2)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Return blnRtn
    End Function

    ''' <summary>
    ''' Picks the escaping routine by DB_TYPE: 0 uses the OLE DB variant, any other value the
    ''' general one. Callers still add the surrounding quotes themselves.
    ''' </summary>
    Private Function escapeSQLValue(ByVal p_Text As String) As String
        If glbAppInfo.DB_TYPE = 0 Then
            Return chkEscapeStringOLEDB(p_Text)
        Else
            Return chkEscapeString(p_Text)
        End If
    End Function
End Module
