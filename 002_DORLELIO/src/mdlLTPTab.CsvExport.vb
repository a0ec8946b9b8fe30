' Exports the plan master rows for the current company, ship and department to a CSV file the user
' picks, marking each row as postponed or overdue. The department is engine ('E') by default and
' flips to every other department when INIT_DEPT is 0. A reference date is read first: the latest
' import/export history date, or the ship delivery date if there is no history. Each plan row is
' then written while a second connection runs a count query for that row. The enum beside it holds
' ordered identifiers.
Imports log4net

Partial Module mdlLTPTab

#Region "列挙体"
    ''' <summary>
    ''' Members take consecutive values from 0, so TOP is 0, OV is 15, C1 is 16, C12 is 27 and DR is
    ''' 29; inserting or reordering a member shifts every value after it.
    ''' </summary>
    Public Enum clmLTP
        TOP
        EquipCode
        ItemCode
        ItemName
        WP

        DEPT
        PIC
        SMS
        D
        S
        L
        INTV
        UNIT
        LAST
        DUE
        OV

        C1
        C2
        C3
        C4
        C5
        C6
        C7
        C8
        C9
        C10
        C11
        C12

        PR 'Pending Repair
        DR 'Docking Repair
    End Enum
#End Region

#Region "CSV出力"
    Public Sub outputCSV_PLAN_LTP()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        Dim dbCNN As Object = Nothing
        Dim dbCNN2 As Object = Nothing
        Dim dbCMD As Object = Nothing
        Dim dbCMD2 As Object = Nothing
        Dim dbRD As Object = Nothing
        Dim SQL As String
        Dim shipDelivery As Date

        Dim rsc_CustomCode As String = ""
        Dim rsc_CustomCode_Name As String = ""

        ' Two connections are opened so the per-row count query on dbCMD2 can run while the plan
        ' reader on the first connection is still open.
        dbCNN = mdlDBCtl.openDatabase(glbCNN_SHPDB)
        dbCNN2 = mdlDBCtl.openDatabase(glbCNN_SHPDB)

        mdlDBCtl.setCommandObj(dbCMD, dbCNN, "")
        mdlDBCtl.setCommandObj(dbCMD2, dbCNN2, "")

        ' Picks the history rows whose UPDATE_DATE equals the newest one for this company, ship
        ' and department; the subquery and the outer filter both carry the department test.
        SQL = "SELECT UPDATE_USER, UPDATE_DATE FROM T_LTP_IMP_EXP_HISTORY "
        SQL = SQL & "WHERE UPDATE_DATE=(SELECT Max(UPDATE_DATE) As MX FROM T_LTP_IMP_EXP_HISTORY "
        SQL = SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E') "
        SQL = SQL & "AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"

        ' Replace changes every "='E'" in the text, so the subquery and the outer filter switch to
        ' "<>'E'" together.
        If glbAppInfo.INIT_DEPT = 0 Then
            SQL = Replace(SQL, "='E'", "<>'E'")
        End If
        mdlDBCtl.setCommandObj(dbCMD, Nothing, SQL)
        dbRD = mdlDBCtl.setDataReader(dbCMD)
        ' Only the first row is read; its date becomes the cut-off that each row's DUE_DATE_L is
        ' compared with below.
        If dbRD.Read Then
            shipDelivery = dbRD("UPDATE_DATE")
        Else
            shipDelivery = getShipDelivery()
        End If
        mdlDBCtl.closeDataReader(dbRD)


        ' The NULL test keeps rows with no APPLICATION_FLAG, because "<>'D'" alone is not true for
        ' NULL in SQL; 'F00' items and rows flagged 'D' are left out.
        SQL = "SELECT * FROM M_PLAN "
        SQL = SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        SQL = SQL & "AND ITEM_CODE<>'F00' "
        SQL = SQL & "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "

        SQL = SQL & "ORDER BY EQUIP_CODE, ITEM_CODE;"
        If glbAppInfo.INIT_DEPT = 0 Then
            SQL = Replace(SQL, "='E'", "<>'E'")
        End If
        mdlDBCtl.setCommandObj(dbCMD, Nothing, SQL)

        dbRD = mdlDBCtl.setDataReader(dbCMD)
        ' With no rows, no dialog or file appears and the method goes straight to cleanup without
        ' a message.
        If dbRD.HasRows Then
            Dim strDefPath As String = "PATH"
            Dim strDefSection As String = "CSV"
            Dim strDefault As String = ""
            Dim strPath As String = GetINIValue(strDefPath, strDefSection, strDefault)
            If strPath = "" Then strPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments

            ' Gives a name such as Original_Plan_Data_(<ship code>_Engine_yyyyMMdd).csv; for the
            ' other-department case "Engine" becomes "Deck".
            Dim FileName As String = "Original_Plan_Data_(" & glbAppInfo.SHIP_CODE & "_Engine_" & Today.ToString("yyyyMMdd") & ").csv"
            If glbAppInfo.INIT_DEPT = 0 Then
                FileName = Replace(FileName, "Engine", "Deck")
            End If

            Dim oSaveFileDialog As New SaveFileDialog
            oSaveFileDialog.Filter = "CSV Files (*.csv)|*.csv"
            oSaveFileDialog.InitialDirectory = strPath
            oSaveFileDialog.AddExtension = True
            oSaveFileDialog.FileName = FileName

            ' Cancel returns early, so the reader, connections and commands are released here
            ' instead of at the end.
            If oSaveFileDialog.ShowDialog(frmMain) = DialogResult.Cancel Then
                log.DebugFormat("[TRACE] Return {0} : {1}", 1, System.Reflection.MethodBase.GetCurrentMethod().Name)
                mdlDBCtl.closeDataReader(dbRD)
                mdlDBCtl.closeDatabase(dbCNN)
                mdlDBCtl.closeDatabase(dbCNN2)
                mdlCommon.subDispose(dbCMD)
                mdlCommon.subDispose(dbCMD2)
                Exit Sub
            End If

            ' The chosen folder is written back to the INI file, so the next export opens there.
            FileName = System.IO.Path.GetFileName(oSaveFileDialog.FileName)
            strPath = System.IO.Path.GetDirectoryName(oSaveFileDialog.FileName)
            strDefPath = "PATH"
            strDefSection = "CSV"
            strDefault = ""
            Call SetINIValue(strDefPath, strDefSection, strPath, strDefault)
            oSaveFileDialog = Nothing

            Dim FileNo As Integer = FreeFile()

            ' OpenMode.Output replaces any existing file of that name.
            FileOpen(FileNo, strPath & "\" & FileName, OpenMode.Output)
            Dim tmpCSV As String
            ' There are 18 header names, and their order must match the 18 values appended for
            ' each row below; the docking_repair column is filled from the temp_repair field.
            tmpCSV = "EQUIP_CODE,"
            tmpCSV = tmpCSV & "ITEM_CODE,"
            tmpCSV = tmpCSV & "ITEM_NAME,"
            tmpCSV = tmpCSV & "DEPT_CODE,"
            tmpCSV = tmpCSV & "PIC_CODE,"
            tmpCSV = tmpCSV & "INTERVAL,"
            tmpCSV = tmpCSV & "UNIT,"
            tmpCSV = tmpCSV & "SMS_CODE,"
            tmpCSV = tmpCSV & "Dock,"
            tmpCSV = tmpCSV & "Ship,"
            tmpCSV = tmpCSV & "Land,"
            tmpCSV = tmpCSV & "LAST_DATE_L,"
            tmpCSV = tmpCSV & "DUE_DATE_L,"
            tmpCSV = tmpCSV & "WORK_PROCEDURE,"
            tmpCSV = tmpCSV & "docking_repair,"
            tmpCSV = tmpCSV & "pending_repair,"
            tmpCSV = tmpCSV & "postponed,"
            tmpCSV = tmpCSV & "overdue"
            PrintLine(FileNo, tmpCSV)

            While dbRD.Read
                ' The first two columns come from rsc_CustomCode and rsc_CustomCode_Name, which
                ' are passed to GetCustomCode with this row's equipment and item codes.
                GetCustomCode(dbRD("EQUIP_CODE"), dbRD("ITEM_CODE"), rsc_CustomCode, rsc_CustomCode_Name)

                tmpCSV = rsc_CustomCode & ","
                ' The name is wrapped in double quotes so a comma inside it does not split the
                ' column.
                tmpCSV = tmpCSV & """" & rsc_CustomCode_Name & ""","
                tmpCSV = tmpCSV & DECODE_Str(dbRD("ITEM_NAME"), 4) & ","
                tmpCSV &= dbRD("DEPT_CODE") & ","
                tmpCSV &= dbRD("PIC_CODE") & ","
                tmpCSV &= dbRD("INTERV") & ","
                tmpCSV = tmpCSV & DECODE_Str(dbRD("UNIT"), 0) & ","
                ' The three SMS code fields are joined with no separator into one column.
                tmpCSV = tmpCSV & DECODE_Str(dbRD("SMS_CODE"), 0) & DECODE_Str(dbRD("SMS_CODE2"), 0) & DECODE_Str(dbRD("SMS_CODE3"), 0) & ","
                ' Boolean flags are written as "v" when true and left empty otherwise.
                tmpCSV &= IIf(dbRD("WORKER_D"), "v", "") & ","
                tmpCSV &= IIf(dbRD("WORKER_S"), "v", "") & ","
                tmpCSV &= IIf(dbRD("WORKER_L"), "v", "") & ","
                tmpCSV &= DECODE_Date(dbRD("LAST_DATE_L"), 6) & ","
                tmpCSV &= DECODE_Date(dbRD("DUE_DATE_L"), 6) & ","

                tmpCSV = tmpCSV & DECODE_Str(dbRD("WORK_PROCEDURE"), 4) & ","
                tmpCSV &= IIf(dbRD("temp_repair"), "v", "") & ","
                tmpCSV &= IIf(dbRD("pending_repair"), "v", "") & ","

                '繰延済み
                Dim postponed As String = ""
                ' Counts type 'P' reports for the same equipment and item whose due date matches
                ' this row's DUE_DATE_L; single quotes in the codes are doubled.
                SQL = "SELECT COUNT(*) FROM M_REPORT "
                SQL = SQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
                SQL &= "AND EQUIP_CODE='" & Replace(CStr(dbRD("EQUIP_CODE")), "'", "''") & "' AND ITEM_CODE='" & Replace(CStr(dbRD("ITEM_CODE")), "'", "''") & "' "
                SQL = SQL & "AND REPORT_TYPE='P' AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "

                ' DB_TYPE 0 formats with FORMAT and any other value with DATE_FORMAT; both results
                ' are compared as text with DECODE_Date format 10, so the layouts must agree.
                If glbAppInfo.DB_TYPE = 0 Then
                    SQL &= "AND FORMAT(DUE_DATE, 'MM/dd/yyyy')='" & DECODE_Date(dbRD("DUE_DATE_L"), 10) & "';"
                Else
                    SQL &= "AND DATE_FORMAT(DUE_DATE, '%m/%d/%Y')='" & DECODE_Date(dbRD("DUE_DATE_L"), 10) & "';"
                End If

                If glbAppInfo.INIT_DEPT = 0 Then
                    SQL = Replace(SQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                End If
                mdlDBCtl.setCommandObj(dbCMD2, Nothing, SQL)
                ' Any count above zero marks the row as postponed.
                If dbCMD2.executeScalar > 0 Then postponed = "v"
                tmpCSV = tmpCSV & postponed & ","

                'Overdue
                Dim overdue As String = ""
                ' Both dates must be present; then, for example, a due date one second before
                ' shipDelivery gives -1 and marks "v". If the due date is NULL, AndAlso skips
                ' CDate.
                If Not IsDBNull(dbRD("LAST_DATE_L")) And Not IsDBNull(dbRD("DUE_DATE_L")) AndAlso DateDiff(DateInterval.Second, shipDelivery, CDate(dbRD("DUE_DATE_L"))) < 0 Then
                    overdue = "v"
                End If
                ' The last column has no trailing comma.
                tmpCSV = tmpCSV & overdue

                PrintLine(FileNo, tmpCSV)

            End While
            FileClose(FileNo)

            ' The completion message is chosen in the user's language and is also logged.
            glbMSG = setIfLangText("CSV Out was completed.",
                                   "CSVは正常に出力されました。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG,
                                "CSV Out", MessageBoxButtons.OK, MessageBoxIcon.Information) 'CSV Out
        End If
        ' On the normal path the reader is closed before its connection.
        mdlDBCtl.closeDataReader(dbRD)

        mdlDBCtl.closeDatabase(dbCNN)
        mdlDBCtl.closeDatabase(dbCNN2)
        mdlCommon.subDispose(dbCMD)
        mdlCommon.subDispose(dbCMD2)
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
#End Region

End Module
