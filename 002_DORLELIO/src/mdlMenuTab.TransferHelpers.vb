' Moves conversion and version data between a database accessed through the OLEDB helpers and one
' accessed through the other command helpers, logging each write statement before it runs.
' importCustomEquipConvertTable merges source rows by counting matches and then inserting or
' updating, while importCustomCodeConvertTable deletes the destination scope and reinserts every
' source row. Both select rows whose DEPT_CODE is 'E', or not 'E' when glbAppInfo.INIT_DEPT is 0,
' and stamp destination rows with glbCompanyID and glbAppInfo.SHIP_ID. checkDBVER compares
' PATCH_NO values read by getDBVER, and setDBVER copies the version row using makeINSQuery, which
' builds an INSERT body from any open data reader.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Module mdlMenuTab

    Private Sub importCustomEquipConvertTable(ByRef aSrc As Object, ByRef aCommonDst As Object)
        Dim strSQL As String
        Dim aDataReader As Object

        strSQL = "SELECT * FROM M_EQUIP_CONV WHERE DEPT_CODE='E';"
        ' When INIT_DEPT is 0 the filter is inverted, so "WHERE DEPT_CODE='E';" becomes "WHERE
        ' DEPT_CODE<>'E';"; every later query in both import methods is flipped the same way.
        If glbAppInfo.INIT_DEPT = 0 Then
            strSQL = Replace(strSQL, "='E'", "<>'E'")
        End If
        setCommandObjOLEDB(aSrc, Nothing, strSQL)
        aDataReader = setDataReaderOLEDB(aSrc)

        Do While aDataReader.Read()

            ' Match key is company, ship, department scope and EQUIP_CODE; in the inverted scope
            ' any non-'E' department matches, not only the source row's own DEPT_CODE.
            strSQL = "SELECT Count(*) FROM M_EQUIP_CONV WHERE DEPT_CODE='E' "
            strSQL = strSQL & "AND COMPANY_ID=" & glbCompanyID & " "
            strSQL = strSQL & "AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
            strSQL = strSQL & "AND EQUIP_CODE='" & chkEscapeString(DECODE_Str(aDataReader("EQUIP_CODE"), 0)) & "';"

            If glbAppInfo.INIT_DEPT = 0 Then
                strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
            End If
            setCommandObj(aCommonDst, Nothing, strSQL)

            ' A count of 0 inserts the full source row; any other count updates every matching
            ' destination row.
            If aCommonDst.ExecuteScalar() = 0 Then
                ' データがない場合 -> 追加
                strSQL = "INSERT INTO M_EQUIP_CONV(COMPANY_ID, SHIP_ID, DEPT_CODE, EQUIP_CODE, CUSTOM_EQUIP_CODE, DORLELIO_USE, SPICS_USE, APPLICATION_FLAG) VALUES("
                strSQL = strSQL & glbCompanyID & ", "
                strSQL = strSQL & glbAppInfo.SHIP_ID & ", "
                strSQL = strSQL & "'" & chkEscapeString(DECODE_Str(aDataReader("DEPT_CODE"), 0)) & "', "
                strSQL = strSQL & "'" & chkEscapeString(DECODE_Str(aDataReader("EQUIP_CODE"), 0)) & "', "
                strSQL = strSQL & "'" & chkEscapeString(DECODE_Str(aDataReader("CUSTOM_EQUIP_CODE"), 0)) & "', "
                strSQL = strSQL & toSqlNumber(aDataReader("DORLELIO_USE")) & ", "
                strSQL = strSQL & toSqlNumber(aDataReader("SPICS_USE")) & ", "
                strSQL = strSQL & "'" & chkEscapeString(DECODE_Str(aDataReader("APPLICATION_FLAG"), 0)) & "');"
                setCommandObj(aCommonDst, Nothing, strSQL)
            Else
                ' Only CUSTOM_EQUIP_CODE, APPLICATION_FLAG and DORLELIO_USE are overwritten;
                ' SPICS_USE and DEPT_CODE keep their destination values.
                strSQL = "UPDATE M_EQUIP_CONV SET "
                strSQL = strSQL & "CUSTOM_EQUIP_CODE='" & chkEscapeString(DECODE_Str(aDataReader("CUSTOM_EQUIP_CODE"), 0)) & "', "
                strSQL = strSQL & "APPLICATION_FLAG='" & chkEscapeString(DECODE_Str(aDataReader("APPLICATION_FLAG"), 0)) & "', "
                strSQL = strSQL & "DORLELIO_USE=" & toSqlNumber(aDataReader("DORLELIO_USE")) & " "

                strSQL = strSQL & "WHERE DEPT_CODE='E' "
                strSQL = strSQL & "AND EQUIP_CODE='" & chkEscapeString(DECODE_Str(aDataReader("EQUIP_CODE"), 0)) & "' "
                strSQL = strSQL & "AND COMPANY_ID=" & glbCompanyID & " "
                strSQL = strSQL & "AND SHIP_ID=" & glbAppInfo.SHIP_ID & ";"

                If glbAppInfo.INIT_DEPT = 0 Then
                    strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                End If
            End If
            ' Reloads the command with whichever statement the branch built, so the INSERT or
            ' UPDATE text replaces the count query before it is executed.
            setCommandObj(aCommonDst, Nothing, strSQL)

            log.InfoFormat("[DB] {0}", strSQL)
            aCommonDst.ExecuteNonQuery()

        Loop

        closeDataReaderOLEDB(aDataReader)
    End Sub

    Private Sub importCustomCodeConvertTable(ByRef aSrc As Object, ByRef aShipDst As Object)
        Dim strSQL As String
        Dim aDataReader As Object

        ' Clears this company and ship's rows in the same department scope first, so the loop
        ' below leaves the destination holding exactly the source rows rather than merging them.
        strSQL = "DELETE FROM M_CODE_CONV WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"
        If glbAppInfo.INIT_DEPT = 0 Then
            strSQL = Replace(strSQL, "='E'", "<>'E'")
        End If
        setCommandObj(aShipDst, Nothing, strSQL)

        log.InfoFormat("[DB] {0}", strSQL)
        aShipDst.ExecuteNonQuery()

        strSQL = "SELECT * FROM M_CODE_CONV WHERE DEPT_CODE='E'"
        If glbAppInfo.INIT_DEPT = 0 Then
            strSQL = Replace(strSQL, "='E'", "<>'E'")
        End If
        setCommandObjOLEDB(aSrc, Nothing, strSQL)
        aDataReader = setDataReaderOLEDB(aSrc)

        Do While aDataReader.Read()

            ' COMPANY_ID and SHIP_ID come from the globals, not the source row, so rows from
            ' another company or ship are re-owned by the current one.
            strSQL = "INSERT INTO M_CODE_CONV(COMPANY_ID, SHIP_ID, DEPT_CODE, EQUIP_CODE, ITEM_CODE, CUSTOM_EQUIP_CODE, CUSTOM_ITEM_CODE, APPLICATION_FLAG) VALUES("
            strSQL = strSQL & glbCompanyID & ", "
            strSQL = strSQL & glbAppInfo.SHIP_ID & ", "
            strSQL = strSQL & "'" & chkEscapeString(DECODE_Str(aDataReader("DEPT_CODE"), 0)) & "', "
            strSQL = strSQL & "'" & chkEscapeString(DECODE_Str(aDataReader("EQUIP_CODE"), 0)) & "', "
            strSQL = strSQL & "'" & chkEscapeString(DECODE_Str(aDataReader("ITEM_CODE"), 0)) & "', "
            strSQL = strSQL & "'" & chkEscapeString(DECODE_Str(aDataReader("CUSTOM_EQUIP_CODE"), 0)) & "', "
            strSQL = strSQL & "'" & chkEscapeString(DECODE_Str(aDataReader("CUSTOM_ITEM_CODE"), 0)) & "', "
            strSQL = strSQL & "'" & chkEscapeString(DECODE_Str(aDataReader("APPLICATION_FLAG"), 0)) & "');"
            setCommandObj(aShipDst, Nothing, strSQL)

            log.InfoFormat("[DB] {0}", strSQL)
            aShipDst.ExecuteNonQuery()

        Loop

        closeDataReaderOLEDB(aDataReader)
    End Sub
    ''' <summary>
    ''' The version row is read through the non-OLEDB reader and written through the OLEDB command,
    ''' so makeINSQuery is called with type 0 to get OLEDB escaping and #...# date literals; the
    ''' destination table must accept every column the source row has.
    ''' </summary>
    Private Sub setDBVER(ByRef aShipSrc As Object, ByRef aDst As Object)
        Dim strSQL As String = ""
        Dim aDataReader As Object = Nothing

        ' Database Version
        strSQL = "SELECT * FROM DBVER_DORLELIO WHERE ITEM_NO=1"
        setCommandObj(aShipSrc, Nothing, strSQL)
        aDataReader = setDataReader(aShipSrc)

        While aDataReader.Read
            strSQL = "INSERT INTO DBVER_DORLELIO "

            strSQL = strSQL & makeINSQuery(aDataReader, 0, "")
            setCommandObjOLEDB(aDst, Nothing, strSQL)

            log.InfoFormat("[DB] {0}", strSQL)
            aDst.ExecuteNonQuery()

        End While
        closeDataReader(aDataReader)
    End Sub
    Private Function checkDBVER(ByVal aImpDB As String, ByVal aShipDB As String) As Boolean
        checkDBVER = False

        Dim strImpVer As String = ""
        Dim strShipVer As String = ""

        ' If the imported database has no DBVER_DORLELIO table, the result is False.
        If Not isExistsTableMDB(aImpDB, "DBVER_DORLELIO") Then
            ' 旧スキーマ → 実行
            Exit Function
        End If

        ' The imported database is opened through OLEDB (flag True) and the ship database through
        ' the other helpers (flag False).
        strImpVer = getDBVER(aImpDB, True)
        ' VB.Left takes up to four characters, so short or empty version strings are compared
        ' whole. The comparison is by string order, not number: "9" sorts after "10". Equal
        ' first four characters are also accepted.
        strShipVer = getDBVER(aShipDB, False)

        ' 取り込んだVER >= 本船VER ならOK
        If strImpVer >= strShipVer OrElse VB.Left(strImpVer, 4) = VB.Left(strShipVer, 4) Then
            checkDBVER = True
        End If
    End Function
    ''' <summary>
    ''' Returns PATCH_NO of the ITEM_NO=1 row, or an empty string when no such row exists; if
    ''' several rows match, the last one read wins.
    ''' </summary>
    Private Function getDBVER(ByVal a_strConn As String, Optional ByVal aFlg As Boolean = False) As String
        Dim aObjMDB As Object = Nothing
        Dim aCmdMDB As Object = Nothing
        Dim aDrMDB As Object = Nothing
        Dim strDBVER As String = ""
        Dim strCmd As String = ""

        ' DatabaseVer
        strCmd = "SELECT PATCH_NO FROM DBVER_DORLELIO WHERE ITEM_NO=1"
        ' aFlg picks the helper family, and the closing calls below mirror that choice so each
        ' connection is released by the helpers that opened it.
        If aFlg Then
            aObjMDB = openDatabaseOLEDB(a_strConn)
            setCommandObjOLEDB(aCmdMDB, aObjMDB, strCmd)
            aDrMDB = setDataReaderOLEDB(aCmdMDB)
        Else
            aObjMDB = openDatabase(a_strConn)
            setCommandObj(aCmdMDB, aObjMDB, strCmd)
            aDrMDB = setDataReader(aCmdMDB)
        End If

        Do While aDrMDB.Read()
            strDBVER = DECODE_Str(aDrMDB.item("PATCH_NO"), 0)
        Loop

        If aFlg Then
            closeDataReaderOLEDB(aDrMDB)
            closeDatabaseOLEDB(aObjMDB)
        Else
            closeDataReader(aDrMDB)
            closeDatabase(aObjMDB)
        End If

        subDispose(aCmdMDB)

        Return strDBVER
    End Function

    ''' <summary>
    ''' Strings are parsed to Decimal and written with the invariant culture, so the literal always
    ''' uses '.' as the decimal separator; other values are concatenated as they are.
    ''' </summary>
    Private Function toSqlNumber(ByVal aValue As Object) As String
        If TypeOf aValue Is String Then
            Return CDec(aValue).ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return "" & aValue
    End Function

    ''' <summary>
    ''' Returns "(col,...) VALUES (val,...);" for the reader's current row, leaving out columns
    ''' whose names exactly match an entry of the comma-separated p_fld; p_Type 0 selects OLEDB
    ''' escaping and #...# dates, any other value plain escaping and quoted dates.
    ''' </summary>
    Private Function makeINSQuery(ByRef p_dr As Object, ByVal p_Type As Byte, Optional ByVal p_fld As String = "") As String
        Dim retSQL As String = ""
        Dim strVal As String = ""
        Dim i As Short

        Dim arySKIP() As String
        arySKIP = Split(p_fld, ",")
        ' Split of an empty string yields one empty element; truncating to an empty array keeps
        ' the skip loops from running at all.
        If p_fld = "" Then
            ReDim Preserve arySKIP(-1)
        End If


        i = 0

        retSQL = "("
        ' Both passes apply the same skip test, so names and values line up; for columns A,B,C
        ' with p_fld "B" the text starts "(A,C) VALUES (" followed by two values.
        For j As Short = 0 To p_dr.FieldCount - 1
            For cnt As Short = 0 To arySKIP.Length - 1
                If p_dr.GetName(j) = arySKIP(cnt) Then GoTo CONTINUECOLLOOP1
            Next
            ' i counts only emitted columns, so a comma is placed between items and never before
            ' the first, even when leading columns are skipped.
            If i > 0 Then
                retSQL = retSQL & ","
            End If
            retSQL = retSQL & p_dr.GetName(j)
            i = i + 1
CONTINUECOLLOOP1:
        Next
        retSQL = retSQL & ") VALUES ("

        i = 0
        For j As Short = 0 To p_dr.FieldCount - 1
            For cnt As Short = 0 To arySKIP.Length - 1
                If p_dr.GetName(j) = arySKIP(cnt) Then GoTo CONTINUECOLLOOP2
            Next
            If i > 0 Then
                retSQL = retSQL & ","
            End If
            ' A null string field becomes '' because DBNull's ToString is empty, whereas a null
            ' DateTime becomes NULL.
            If p_dr.GetFieldType(j).Name = "String" Then
                If p_Type = 0 Then
                    strVal = chkEscapeStringOLEDB(p_dr.GetValue(j).ToString)
                Else
                    strVal = chkEscapeString(p_dr.GetValue(j).ToString)
                End If
                retSQL = retSQL & "'" & strVal & "'"
            ElseIf p_dr.GetFieldType(j).Name = "DateTime" Then
                If IsDBNull(p_dr.GetValue(j)) Then
                    retSQL = retSQL & "NULL"
                Else
                    If p_Type = 0 Then
                        retSQL = retSQL & "#" & VB.Format(p_dr.GetValue(j), "yyyy/MM/dd HH:mm:ss") & "#"
                    Else
                        retSQL = retSQL & "'" & VB.Format(p_dr.GetValue(j), "yyyy/MM/dd HH:mm:ss") & "'"
                    End If
                End If
            Else
                ' Every other type, including numbers and booleans, is passed through NULLToZERO
                ' without quotes.
                retSQL = retSQL & NULLToZERO(p_dr.GetValue(j))
            End If
            i = i + 1
CONTINUECOLLOOP2:
        Next
        retSQL = retSQL & ");"
        makeINSQuery = retSQL
    End Function

End Module
