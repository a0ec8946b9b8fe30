Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Partial Class clsDBConv

    ''' <summary>
    ''' 統合MDBより設定
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub margeADMAXC_DB(ByVal inDB As String, ByVal outDB As String)
        ' Every database object is declared As Object and used late-bound under Option Strict Off,
        ' so members such as Read, GetName and ExecuteScalar resolve at run time. The input side
        ' holds two commands and one reader, the output side one connection and one command, and
        ' convCommandOLEDB with convDataReaderOLEDB serve the M_EQUIP_CONV step.
        Dim inConnectionOLEDB As Object = Nothing
        Dim inCommandOLEDB As Object = Nothing
        Dim outCommandOLEDB As Object = Nothing
        Dim inDataReaderOLEDB As Object
        Dim convCommandOLEDB As Object
        Dim Connection As Object = Nothing
        Dim Command As Object = Nothing
        Dim convDataReaderOLEDB As Object
        Dim SQL As String = ""
        Dim COMPANY_NAME As String
        Dim SHIP_CODE As String
        Dim SHIP_ID As Integer
        Dim inSHIP_ID As String
        Dim strConn As String
        Dim cnt As Short
        Dim strEscape As String
        Dim insSQL As String
        Dim strShipCode As String

        ' The input database is opened first and stays open to the end of the method, because
        ' every later step reads its source rows from this connection.
        strConn = mdlDBCtl.setStrConn(inDB, 0)

        inConnectionOLEDB = mdlDBCtl.openDatabaseOLEDB(strConn)

        ' Two commands are bound to the same input connection. inCommandOLEDB drives the readers
        ' for each table, while outCommandOLEDB runs the single-value lookup in the
        ' M_EQUIP_CONV-flag branch of the M_EQUIPMENT loop while a reader on inCommandOLEDB is
        ' still open.
        Call mdlDBCtl.setCommandObjOLEDB(inCommandOLEDB, inConnectionOLEDB)
        Call mdlDBCtl.setCommandObjOLEDB(outCommandOLEDB, inConnectionOLEDB)


        ' The output connection depends on g_DBType. With 0 it is built from outDB in the same
        ' string mode as the input, and AlterTableMDB runs on that string first. With any other
        ' value a fixed name, ADMAX_DB, is used in mode 1.
        If g_DBType = 0 Then
            strConn = mdlDBCtl.setStrConn(outDB, 0)

            '2014/01/06 Access標準ODBCドライバ対応
            Call AlterTableMDB(strConn)

        Else
            strConn = mdlDBCtl.setStrConn("ADMAX_DB", 1)
        End If

        ' From here on, Command runs every read and write against the output database, and each
        ' step replaces its SQL text.
        Connection = mdlDBCtl.openDatabase(strConn)

        Call mdlDBCtl.setCommandObj(Command, Connection)

        '会社IDの取得
        SQL = "SELECT COMPANY_NAME FROM M_COMPANY;"
        ' The connection argument is Nothing here and in the later setCommandObj calls, so each
        ' step reuses the command already bound above and only swaps its SQL text.
        Call mdlDBCtl.setCommandObjOLEDB(inCommandOLEDB, Nothing, SQL)
        ' ExecuteScalar returns the first column of the first row, so only the first company in
        ' the input is merged.
        COMPANY_NAME = inCommandOLEDB.ExecuteScalar

        ' The company is matched by name in the output, and the first column of the matching row
        ' is taken as the company ID. m_COMPANYID is then written into every per-company WHERE
        ' clause and INSERT below.
        SQL = "SELECT * FROM M_COMPANY WHERE COMPANY_NAME='" & chkEscapeString(Convert.ToString(COMPANY_NAME)) & "';"
        Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
        ' When no company in the output has that name, m_COMPANYID is whatever NULLToZERO returns
        ' for the empty result. Later steps still run with that value.
        m_COMPANYID = NULLToZERO(Command.ExecuteScalar)

        '艦船ID、艦コードの取得
        SQL = "SELECT SHIP_CODE FROM M_SHIP;"
        Call mdlDBCtl.setCommandObjOLEDB(inCommandOLEDB, Nothing, SQL)
        ' The ship code is escaped once here and reused in every later ship lookup and update.
        SHIP_CODE = inCommandOLEDB.ExecuteScalar
        strShipCode = chkEscapeString(Convert.ToString(SHIP_CODE))

        SQL = "SELECT SHIP_ID FROM M_SHIP;"
        Call mdlDBCtl.setCommandObjOLEDB(inCommandOLEDB, Nothing, SQL)
        ' inSHIP_ID is the ship ID as numbered in the input. It is used only to filter the input's
        ' M_EQUIP_CONV rows. SHIP_ID, resolved next, is the ID in the output, and it goes on the
        ' rows written there.
        inSHIP_ID = inCommandOLEDB.ExecuteScalar

        SQL = "SELECT SHIP_ID FROM M_SHIP WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_CODE='" & strShipCode & "';"
        Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
        SHIP_ID = NULLToZERO(Command.ExecuteScalar)

        ' A ship that is missing from the output is copied from the input and then looked up again
        ' to get the ID the output assigned. A ship that already exists only gets SYSTEM_FLAG1
        ' set.
        If SHIP_ID <= 0 Then
            SQL = "SELECT * FROM M_SHIP;"
            Call mdlDBCtl.setCommandObjOLEDB(inCommandOLEDB, Nothing, SQL)
            inDataReaderOLEDB = mdlDBCtl.setDataReaderOLEDB(inCommandOLEDB)

            ' Only the first input ship row is copied, which matches the single SHIP_CODE and
            ' SHIP_ID read above.
            If inDataReaderOLEDB.Read Then
                '実行SQL文の作成
                SQL = "INSERT INTO M_SHIP (COMPANY_ID"
                ' The column list is built from the reader's own field names, skipping COMPANY_ID
                ' and SHIP_ID in any letter case. For input columns SHIP_ID, COMPANY_ID, SHIP_CODE
                ' and SHIP_NAME, the list becomes "(COMPANY_ID,SHIP_CODE,SHIP_NAME)".
                For i As Short = 0 To inDataReaderOLEDB.FieldCount - 1
                    Select Case inDataReaderOLEDB.GetName(i).ToString.ToUpper
                        Case "COMPANY_ID", "SHIP_ID"

                        Case Else
                            SQL = SQL & "," & inDataReaderOLEDB.GetName(i)
                    End Select
                Next
                SQL = SQL & ") VALUES ("
                ' The company ID is always the first value, with its comma already written. That
                ' is why the loop below uses cnt to put ", " only before the second and later
                ' source values.
                SQL = SQL & m_COMPANYID.ToString & ","

                cnt = 0
                ' This loop must skip exactly the same columns as the name loop above, or values
                ' would shift against columns. Strings are quoted and escaped, and a null string
                ' becomes ''. A null DateTime becomes NULL, and a set one is written as
                ' 'yyyy/MM/dd HH:mm:ss'. Any other type is written as is, and null becomes 0.
                For i As Short = 0 To inDataReaderOLEDB.FieldCount - 1
                    Select Case inDataReaderOLEDB.GetName(i).ToString.ToUpper
                        Case "COMPANY_ID", "SHIP_ID"

                        Case Else
                            If cnt > 0 Then SQL = SQL & ", "

                            Select Case inDataReaderOLEDB.GetFieldType(i).Name
                                Case "String"
                                    strEscape = chkEscapeString(inDataReaderOLEDB.GetValue(i).ToString)
                                    SQL = SQL & "'" & strEscape & "'"
                                Case "DateTime"
                                    If IsDBNull(inDataReaderOLEDB.GetValue(i)) Then
                                        SQL = SQL & "NULL"
                                    Else
                                        SQL = SQL & "'" & Format(inDataReaderOLEDB.GetValue(i), "yyyy/MM/dd HH:mm:ss") & "'"
                                    End If
                                Case Else
                                    If IsDBNull(inDataReaderOLEDB.GetValue(i)) Then
                                        SQL = SQL & "0"
                                    Else
                                        ' A Boolean value concatenated this way becomes the text
                                        ' True or False.
                                        SQL = SQL & inDataReaderOLEDB.GetValue(i)
                                    End If
                            End Select
                            cnt = cnt + 1
                    End Select
                Next

                SQL = SQL & ");"
                Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
                Call Command.ExecuteNonQuery()

            End If

            Call mdlDBCtl.closeDataReaderOLEDB(inDataReaderOLEDB)

            ' The ship is looked up again by company and code, so SHIP_ID holds the newly assigned
            ' ID. If no row was inserted, SHIP_ID stays at the value for "not found".
            SQL = "SELECT SHIP_ID FROM M_SHIP WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_CODE='" & strShipCode & "';"
            Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
            SHIP_ID = NULLToZERO(Command.ExecuteScalar)

        Else
            SQL = "UPDATE M_SHIP SET SYSTEM_FLAG1=True WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_CODE='" & strShipCode & "';"
            Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
            Call Command.ExecuteNonQuery()
        End If

        ' The company's option row for SYSTEM_NO 1 is deleted first, so the insert below always
        ' leaves exactly one such row per company.
        SQL = "DELETE FROM M_OPTION WHERE COMPANY_ID=" & m_COMPANYID & " AND SYSTEM_NO=1;"
        Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
        Call Command.ExecuteNonQuery()

        SQL = "SELECT * FROM M_OPTION WHERE SYSTEM_NO=1;"
        Call mdlDBCtl.setCommandObj(inCommandOLEDB, Nothing, SQL)
        inDataReaderOLEDB = mdlDBCtl.setDataReaderOLEDB(inCommandOLEDB)

        ' When the input has an option row, its values are copied. Otherwise every value is taken
        ' from DBConvINST.ini next to the executable.
        If inDataReaderOLEDB.Read Then
            SQL = "INSERT INTO M_OPTION (COMPANY_ID, SYSTEM_NO, "
            ' The list covers 2 fixed columns plus 20 flags and three groups of 5, which makes 37
            ' columns. Each name is followed by ",", so the Substring below cuts off the single
            ' trailing comma.
            For i As Integer = 1 To 20
                SQL = SQL & "OPTION_FLAG" & i & ","
            Next
            For i As Integer = 1 To 5
                SQL = SQL & "OPTION_DATA" & i & ","
            Next
            For i As Integer = 1 To 5
                SQL = SQL & "OPTION_STR" & i & ","
            Next
            For i As Integer = 1 To 5
                SQL = SQL & "CONTROL_VAL" & i & ","
            Next
            SQL = SQL.Substring(0, SQL.Length - 1) & ") VALUES ("
            SQL = SQL & m_COMPANYID & ","
            SQL = SQL & "1,"
            For i As Integer = 1 To 20
                ' IIf evaluates both branches, so Item is read twice per column. A null flag or
                ' data value is written as 0, and a null string or control value as ''.
                SQL = SQL & IIf(IsDBNull(inDataReaderOLEDB.Item("OPTION_FLAG" & i)), "0", inDataReaderOLEDB.Item("OPTION_FLAG" & i)) & ","
            Next
            For i As Integer = 1 To 5
                SQL = SQL & IIf(IsDBNull(inDataReaderOLEDB.Item("OPTION_DATA" & i)), "0", inDataReaderOLEDB.Item("OPTION_DATA" & i)) & ","
            Next
            For i As Integer = 1 To 5
                SQL = SQL & IIf(IsDBNull(inDataReaderOLEDB.Item("OPTION_STR" & i)), "''", "'" & chkEscapeString(inDataReaderOLEDB.Item("OPTION_STR" & i).ToString) & "'") & ","
            Next
            For i As Integer = 1 To 5
                SQL = SQL & IIf(IsDBNull(inDataReaderOLEDB.Item("CONTROL_VAL" & i)), "''", "'" & chkEscapeString(inDataReaderOLEDB.Item("CONTROL_VAL" & i).ToString) & "'") & ","
            Next

            ' One character is cut from the end here, removing the last "," of the value list
            ' before ");" is added.
            SQL = SQL.Substring(0, SQL.Length - 1) & ");"

            Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
            Call Command.ExecuteNonQuery()

        Else
            SQL = "INSERT INTO M_OPTION (COMPANY_ID, SYSTEM_NO, "
            ' In this branch the names are separated by ", ", so two characters are cut after the
            ' loops to remove the last ", ".
            For i As Short = 1 To 20
                SQL = SQL & "OPTION_FLAG" & i.ToString & ", "
            Next
            For i As Short = 1 To 5
                SQL = SQL & "OPTION_DATA" & i.ToString & ", "
            Next
            For i As Short = 1 To 5
                SQL = SQL & "OPTION_STR" & i.ToString & ", "
            Next
            For i As Short = 1 To 5
                SQL = SQL & "CONTROL_VAL" & i.ToString & ", "
            Next
            SQL = SQL.Substring(0, SQL.Length - 2) & ") VALUES ("
            SQL = SQL & m_COMPANYID & ","
            SQL = SQL & "1,"
            For i As Short = 1 To 20
                ' Each key is read from section OPTION of DBConvINST.ini. When GetINIValue returns
                ' the text ERROR, the value falls back to 0, or to '' for the string and control
                ' groups. For example, a missing OPTION_FLAG3 key writes 0 in that position.
                strEscape = GetINIValue("OPTION", "OPTION_FLAG" & i.ToString, Application.StartupPath & "\DBConvINST.ini")
                SQL = SQL & IIf(strEscape = "ERROR", "0", strEscape) & ","
            Next
            For i As Short = 1 To 5
                strEscape = GetINIValue("OPTION", "OPTION_DATA" & i.ToString, Application.StartupPath & "\DBConvINST.ini")
                SQL = SQL & IIf(strEscape = "ERROR", "0", strEscape) & ","
            Next
            For i As Short = 1 To 5
                strEscape = GetINIValue("OPTION", "OPTION_STR" & i.ToString, Application.StartupPath & "\DBConvINST.ini")
                SQL = SQL & IIf(strEscape = "ERROR", "''", "'" & strEscape & "'") & ","
            Next
            For i As Short = 1 To 5
                strEscape = GetINIValue("OPTION", "CONTROL_VAL" & i.ToString, Application.StartupPath & "\DBConvINST.ini")
                SQL = SQL & IIf(strEscape = "ERROR", "''", "'" & strEscape & "'") & ","
            Next

            ' The values were joined with ",", so only one character is cut here.
            SQL = SQL.Substring(0, SQL.Length - 1) & ");"

            Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
            Call Command.ExecuteNonQuery()

        End If

        Call mdlDBCtl.closeDataReaderOLEDB(inDataReaderOLEDB)


        ' Response is raised before each table step so a listener can show which table is being
        ' merged.
        RaiseEvent Response("M_PERSON Created")

        SQL = "SELECT Count(*) FROM M_PERSON WHERE COMPANY_ID=" & m_COMPANYID & ";"
        Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)

        ' Persons are copied only when the company has none in the output, so an existing user
        ' list is never merged or overwritten. Input PERSON_ID values are kept as they are.
        If Command.ExecuteScalar <= 0 Then

            SQL = "SELECT * FROM M_PERSON ORDER BY PERSON_ID"
            Call mdlDBCtl.setCommandObjOLEDB(inCommandOLEDB, Nothing, SQL)
            inDataReaderOLEDB = mdlDBCtl.setDataReaderOLEDB(inCommandOLEDB)

            Do Until inDataReaderOLEDB.Read = False

                SQL = "INSERT INTO M_PERSON (COMPANY_ID, PERSON_ID, USER_NAME, USER_PASSWORD, USER_RANK, USER_RIGHT) "
                SQL = SQL & "VALUES (" & m_COMPANYID.ToString & ", "
                SQL = SQL & inDataReaderOLEDB.Item("PERSON_ID").ToString & ", "
                SQL = SQL & "'" & chkEscapeString(inDataReaderOLEDB.Item("USER_NAME").ToString) & "', "
                SQL = SQL & "'" & chkEscapeString(inDataReaderOLEDB.Item("USER_PASSWORD").ToString) & "', "
                SQL = SQL & "'" & chkEscapeString(inDataReaderOLEDB.Item("USER_RANK").ToString) & "', "
                ' USER_RIGHT is appended without quotes or a null check, so it must be a non-null
                ' number in the input.
                SQL = SQL & inDataReaderOLEDB.Item("USER_RIGHT") & ");"

                Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
                Call Command.ExecuteNonQuery()

            Loop

            Call mdlDBCtl.closeDataReaderOLEDB(inDataReaderOLEDB)

        End If

        RaiseEvent Response("M_SMS Created")

        ' All SMS rows of the company are deleted and then rebuilt from the input, ordered by
        ' SMS_CODE.
        SQL = "DELETE FROM M_SMS WHERE COMPANY_ID=" & m_COMPANYID & ";"
        Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
        Call Command.ExecuteNonQuery()

        SQL = "SELECT * FROM M_SMS ORDER BY SMS_CODE;"
        Call mdlDBCtl.setCommandObjOLEDB(inCommandOLEDB, Nothing, SQL)
        inDataReaderOLEDB = mdlDBCtl.setDataReaderOLEDB(inCommandOLEDB)

        insSQL = ""
        Do Until inDataReaderOLEDB.Read = False
            ' The column list is built once, from the first row, and cached in insSQL, since every
            ' row of one reader has the same fields. SMS_ID, COMPANY_ID and SHIP_ID are left out,
            ' so the output assigns its own IDs and no ship link is copied.
            If insSQL = "" Then
                insSQL = "INSERT INTO M_SMS (COMPANY_ID"
                For i As Short = 0 To inDataReaderOLEDB.FieldCount - 1
                    Select Case inDataReaderOLEDB.GetName(i).ToString.ToUpper
                        Case "COMPANY_ID", "SMS_ID"
                        Case "SHIP_ID"
                        Case Else
                            insSQL = insSQL & "," & inDataReaderOLEDB.GetName(i)
                    End Select
                Next
                insSQL = insSQL & ") VALUES ("
                insSQL = insSQL & m_COMPANYID.ToString & ","
            End If

            ' Each row starts from the cached prefix, which already ends with the company ID and a
            ' comma.
            SQL = insSQL

            cnt = 0
            ' The value loop must skip the same three columns as the cached name list. Unlike the
            ' ship copy, this loop has no DateTime case, so a date is written unquoted as its
            ' text.
            For i As Short = 0 To inDataReaderOLEDB.FieldCount - 1
                Select Case inDataReaderOLEDB.GetName(i).ToString.ToUpper
                    Case "COMPANY_ID", "SMS_ID"
                    Case "SHIP_ID"
                    Case Else
                        If cnt > 0 Then SQL = SQL & ", "

                        Select Case inDataReaderOLEDB.GetFieldType(i).Name
                            Case "String"
                                strEscape = chkEscapeString(inDataReaderOLEDB.GetValue(i).ToString)
                                SQL = SQL & "'" & strEscape & "'"
                            Case Else
                                If IsDBNull(inDataReaderOLEDB.GetValue(i)) Then
                                    SQL = SQL & "0"
                                Else
                                    SQL = SQL & inDataReaderOLEDB.GetValue(i)
                                End If
                        End Select
                        cnt = cnt + 1
                End Select
            Next

            SQL = SQL & ");"
            Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
            Call Command.ExecuteNonQuery()

        Loop

        Call mdlDBCtl.closeDataReaderOLEDB(inDataReaderOLEDB)

        RaiseEvent Response("MM_EQUIPMENT Created")

        '2014/01/06 Access標準ODBCドライバ対応 start
        If g_DBType = 0 Then

            Try
                ' With g_DBType 0, the output's MM_EQUIPMENT gets a SEG column defaulting to 0.
                ' Each statement sits in its own Try so that an error, such as the column already
                ' existing, is only written to the console and the merge goes on.
                SQL = "ALTER TABLE MM_EQUIPMENT ADD COLUMN SEG SMALLINT;"
                Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
                Call Command.ExecuteNonQuery()
            Catch ex As Exception
                Console.WriteLine("エラースキップ")
            End Try
            Try
                SQL = "ALTER TABLE MM_EQUIPMENT ALTER SEG SET DEFAULT 0 ;"
                Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
                Call Command.ExecuteNonQuery()
            Catch ex As Exception
                Console.WriteLine("エラースキップ")
            End Try

        End If

        '2014/01/06 Access標準ODBCドライバ対応 end

        SQL = "SELECT * FROM MM_EQUIPMENT;"
        Call mdlDBCtl.setCommandObjOLEDB(inCommandOLEDB, Nothing, SQL)
        inDataReaderOLEDB = mdlDBCtl.setDataReaderOLEDB(inCommandOLEDB)

        insSQL = ""

        Do Until inDataReaderOLEDB.Read = False

            ' Equipment rows are matched by company, DEPT_CODE and EQUIP_CODE, with no ship
            ' filter. A row is inserted only if no match exists, and matching rows in the output
            ' are left unchanged.
            SQL = "SELECT Count(*) FROM MM_EQUIPMENT WHERE COMPANY_ID=" & m_COMPANYID & _
            " AND DEPT_CODE='" & chkEscapeString(inDataReaderOLEDB.Item("DEPT_CODE").ToString) & "' " & _
            "AND EQUIP_CODE='" & chkEscapeString(inDataReaderOLEDB.Item("EQUIP_CODE").ToString) & "';"
            Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)

            If Command.ExecuteScalar <= 0 Then

                SQL = "INSERT INTO MM_EQUIPMENT (COMPANY_ID"
                For i As Short = 0 To inDataReaderOLEDB.FieldCount - 1
                    Select Case inDataReaderOLEDB.GetName(i).ToString.ToUpper
                        ' EQUIP_ID is left out of both the name loop and the value loop, so the
                        ' output assigns it. The same cnt rule as the ship copy keeps the
                        ' separators right after the leading company ID.
                        Case "COMPANY_ID", "EQUIP_ID"
                        Case Else
                            SQL = SQL & "," & inDataReaderOLEDB.GetName(i)
                    End Select
                Next
                SQL = SQL & ") VALUES ("
                SQL = SQL & m_COMPANYID.ToString & ","

                cnt = 0
                For i As Short = 0 To inDataReaderOLEDB.FieldCount - 1
                    Select Case inDataReaderOLEDB.GetName(i).ToString.ToUpper
                        Case "COMPANY_ID", "EQUIP_ID"
                        Case Else
                            If cnt > 0 Then SQL = SQL & ", "

                            ' As in the SMS copy, there is no DateTime case here, so a date value
                            ' is appended unquoted.
                            Select Case inDataReaderOLEDB.GetFieldType(i).Name
                                Case "String"
                                    strEscape = chkEscapeString(inDataReaderOLEDB.GetValue(i).ToString)
                                    SQL = SQL & "'" & strEscape & "'"
                                Case Else
                                    If IsDBNull(inDataReaderOLEDB.GetValue(i)) Then
                                        SQL = SQL & "0"
                                    Else
                                        SQL = SQL & inDataReaderOLEDB.GetValue(i)
                                    End If
                            End Select
                            cnt = cnt + 1
                    End Select
                Next

                SQL = SQL & ");"

                Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
                Call Command.ExecuteNonQuery()

            End If
        Loop

        Call mdlDBCtl.closeDataReaderOLEDB(inDataReaderOLEDB)

        RaiseEvent Response("M_EQUIPMENT Created")

        SQL = "SELECT * FROM M_EQUIPMENT;"
        Call mdlDBCtl.setCommandObjOLEDB(inCommandOLEDB, Nothing, SQL)
        inDataReaderOLEDB = mdlDBCtl.setDataReaderOLEDB(inCommandOLEDB)

        Do Until inDataReaderOLEDB.Read = False

            SQL = "SELECT Count(*) FROM M_EQUIPMENT "
            ' Ship equipment is matched by company, output SHIP_ID, DEPT_CODE and EQUIP_CODE. A
            ' missing row is inserted with the output's company and ship IDs, while an existing
            ' row only has its DORLELIO_USE flag refreshed from the input.
            SQL = SQL & "WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_ID=" & SHIP_ID & " AND DEPT_CODE='" & chkEscapeString(inDataReaderOLEDB.Item("DEPT_CODE").ToString) & "' "
            SQL = SQL & "AND EQUIP_CODE='" & chkEscapeString(inDataReaderOLEDB.Item("EQUIP_CODE").ToString) & "';"
            Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)

            If Command.ExecuteScalar <= 0 Then

                ' COMPANY_ID and SHIP_ID both come first, taken from the resolved output values,
                ' so the loops skip those columns and EQUIP_ID in the source.
                SQL = "INSERT INTO M_EQUIPMENT (COMPANY_ID,SHIP_ID"
                For i As Short = 0 To inDataReaderOLEDB.FieldCount - 1
                    Select Case inDataReaderOLEDB.GetName(i).ToString.ToUpper
                        Case "COMPANY_ID", "EQUIP_ID"
                        Case "SHIP_ID"
                        Case Else
                            SQL = SQL & "," & inDataReaderOLEDB.GetName(i)
                    End Select
                Next
                SQL = SQL & ") VALUES ("
                SQL = SQL & m_COMPANYID.ToString & ","
                SQL = SQL & SHIP_ID.ToString & ","
                cnt = 0
                For i As Short = 0 To inDataReaderOLEDB.FieldCount - 1
                    Select Case inDataReaderOLEDB.GetName(i).ToString.ToUpper
                        Case "COMPANY_ID", "EQUIP_ID"
                        Case "SHIP_ID"
                        Case Else
                            If cnt > 0 Then SQL = SQL & ", "

                            Select Case inDataReaderOLEDB.GetFieldType(i).Name
                                Case "String"
                                    strEscape = chkEscapeString(inDataReaderOLEDB.GetValue(i).ToString)
                                    SQL = SQL & "'" & strEscape & "'"
                                Case "DateTime"
                                    If IsDBNull(inDataReaderOLEDB.GetValue(i)) Then
                                        SQL = SQL & "NULL"
                                    Else
                                        SQL = SQL & "'" & Format(inDataReaderOLEDB.GetValue(i), "yyyy/MM/dd HH:mm:ss") & "'"
                                    End If
                                Case Else
                                    If IsDBNull(inDataReaderOLEDB.GetValue(i)) Then
                                        SQL = SQL & "0"
                                    Else
                                        SQL = SQL & inDataReaderOLEDB.GetValue(i)
                                    End If
                            End Select
                            cnt = cnt + 1
                    End Select
                Next

                SQL = SQL & ");"

                Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
                Call Command.ExecuteNonQuery()

            Else
                SQL = "SELECT DORLELIO_USE FROM M_EQUIPMENT "
                ' The flag is read back from the input itself, keyed by the input row's own
                ' COMPANY_ID and SHIP_ID. It goes through outCommandOLEDB because inCommandOLEDB's
                ' reader is still open on this loop.
                SQL = SQL & "WHERE COMPANY_ID=" & inDataReaderOLEDB.Item("COMPANY_ID") & " AND SHIP_ID=" & inDataReaderOLEDB.Item("SHIP_ID") & " AND DEPT_CODE='" & chkEscapeString(inDataReaderOLEDB.Item("DEPT_CODE").ToString) & "' "
                SQL = SQL & "AND EQUIP_CODE='" & chkEscapeString(inDataReaderOLEDB.Item("EQUIP_CODE").ToString) & "';"
                Call mdlDBCtl.setCommandObjOLEDB(outCommandOLEDB, Nothing, SQL)
                ' The scalar is converted to Boolean at run time, and the update writes TRUE or
                ' FALSE to match.
                Dim blnUse As Boolean = outCommandOLEDB.ExecuteScalar

                SQL = "UPDATE M_EQUIPMENT SET DORLELIO_USE=" & IIf(blnUse = True, "TRUE", "FALSE") & " "
                SQL = SQL & "WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_ID=" & SHIP_ID & " AND DEPT_CODE='" & chkEscapeString(inDataReaderOLEDB.Item("DEPT_CODE").ToString) & "' "
                SQL = SQL & "AND EQUIP_CODE='" & chkEscapeString(inDataReaderOLEDB.Item("EQUIP_CODE").ToString) & "';"
                Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
                Call Command.ExecuteNonQuery()
            End If
        Loop

        Call mdlDBCtl.closeDataReaderOLEDB(inDataReaderOLEDB)

        RaiseEvent Response("M_WRCODE Created")

        ' The code tables here and the next four, M_WRCODE, M_NKTRCODE, M_NKCSCODE, M_NKDPCODE and
        ' M_NKWRCODE, are emptied completely, with no company filter. Each is then refilled from
        ' the input in its sequence order, copying only the code and its two name columns.
        SQL = "DELETE FROM M_WRCODE;"
        Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
        Call Command.ExecuteNonQuery()

        SQL = "SELECT * FROM M_WRCODE ORDER BY WR_SEQ;"
        Call mdlDBCtl.setCommandObjOLEDB(inCommandOLEDB, Nothing, SQL)
        inDataReaderOLEDB = mdlDBCtl.setDataReaderOLEDB(inCommandOLEDB)

        Do Until inDataReaderOLEDB.Read = False

            ' The sequence column used for ordering is not copied, so the output sets it itself.
            SQL = "INSERT INTO M_WRCODE (WORK_RESULT_CODE, WORK_RESULT_NAME_E, WORK_RESULT_NAME_J) "
            SQL = SQL & "VALUES ("
            SQL = SQL & "'" & chkEscapeString(inDataReaderOLEDB.Item("WORK_RESULT_CODE").ToString) & "', "
            SQL = SQL & "'" & chkEscapeString(inDataReaderOLEDB.Item("WORK_RESULT_NAME_E").ToString) & "', "
            SQL = SQL & "'" & chkEscapeString(inDataReaderOLEDB.Item("WORK_RESULT_NAME_J").ToString) & "');"

            Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
            Call Command.ExecuteNonQuery()

        Loop

        Call mdlDBCtl.closeDataReaderOLEDB(inDataReaderOLEDB)

        RaiseEvent Response("M_NKTRCODE Created")

        SQL = "DELETE FROM M_NKTRCODE;"
        Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
        Call Command.ExecuteNonQuery()

        SQL = "SELECT * FROM M_NKTRCODE ORDER BY NKT_SEQ;"
        Call mdlDBCtl.setCommandObjOLEDB(inCommandOLEDB, Nothing, SQL)
        inDataReaderOLEDB = mdlDBCtl.setDataReaderOLEDB(inCommandOLEDB)

        Do Until inDataReaderOLEDB.Read = False

            SQL = "INSERT INTO M_NKTRCODE (NK_TROUBLE_CODE, NK_TROUBLE_NAME_E, NK_TROUBLE_NAME_J) "
            SQL = SQL & "VALUES ("
            SQL = SQL & "'" & chkEscapeString(inDataReaderOLEDB.Item("NK_TROUBLE_CODE").ToString) & "', "
            SQL = SQL & "'" & chkEscapeString(inDataReaderOLEDB.Item("NK_TROUBLE_NAME_E").ToString) & "', "
            SQL = SQL & "'" & chkEscapeString(inDataReaderOLEDB.Item("NK_TROUBLE_NAME_J").ToString) & "');"

            Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
            Call Command.ExecuteNonQuery()

        Loop

        Call mdlDBCtl.closeDataReaderOLEDB(inDataReaderOLEDB)

        RaiseEvent Response("M_NKCSCODE Created")

        SQL = "DELETE FROM M_NKCSCODE;"
        Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
        Call Command.ExecuteNonQuery()

        SQL = "SELECT * FROM M_NKCSCODE ORDER BY NKC_SEQ;"
        Call mdlDBCtl.setCommandObjOLEDB(inCommandOLEDB, Nothing, SQL)
        inDataReaderOLEDB = mdlDBCtl.setDataReaderOLEDB(inCommandOLEDB)

        Do Until inDataReaderOLEDB.Read = False

            SQL = "INSERT INTO M_NKCSCODE (NK_CAUSE_CODE, NK_CAUSE_NAME_E, NK_CAUSE_NAME_J) "
            SQL = SQL & "VALUES ("
            SQL = SQL & "'" & chkEscapeString(inDataReaderOLEDB.Item("NK_CAUSE_CODE").ToString) & "', "
            SQL = SQL & "'" & chkEscapeString(inDataReaderOLEDB.Item("NK_CAUSE_NAME_E").ToString) & "', "
            SQL = SQL & "'" & chkEscapeString(inDataReaderOLEDB.Item("NK_CAUSE_NAME_J").ToString) & "');"

            Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
            Call Command.ExecuteNonQuery()

        Loop

        Call mdlDBCtl.closeDataReaderOLEDB(inDataReaderOLEDB)

        RaiseEvent Response("M_NKDPCODE Created")

        SQL = "DELETE FROM M_NKDPCODE;"
        Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
        Call Command.ExecuteNonQuery()

        SQL = "SELECT * FROM M_NKDPCODE ORDER BY NKD_SEQ;"
        Call mdlDBCtl.setCommandObjOLEDB(inCommandOLEDB, Nothing, SQL)
        inDataReaderOLEDB = mdlDBCtl.setDataReaderOLEDB(inCommandOLEDB)

        Do Until inDataReaderOLEDB.Read = False

            SQL = "INSERT INTO M_NKDPCODE (NK_DISPOSAL_CODE, NK_DISPOSAL_NAME_E, NK_DISPOSAL_NAME_J) "
            SQL = SQL & "VALUES ("
            SQL = SQL & "'" & chkEscapeString(inDataReaderOLEDB.Item("NK_DISPOSAL_CODE").ToString) & "', "
            SQL = SQL & "'" & chkEscapeString(inDataReaderOLEDB.Item("NK_DISPOSAL_NAME_E").ToString) & "', "
            SQL = SQL & "'" & chkEscapeString(inDataReaderOLEDB.Item("NK_DISPOSAL_NAME_J").ToString) & "');"

            Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
            Call Command.ExecuteNonQuery()

        Loop

        Call mdlDBCtl.closeDataReaderOLEDB(inDataReaderOLEDB)

        RaiseEvent Response("M_NKWRCODE Created")

        SQL = "DELETE FROM M_NKWRCODE;"
        Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
        Call Command.ExecuteNonQuery()

        SQL = "SELECT * FROM M_NKWRCODE ORDER BY NKR_SEQ;"
        Call mdlDBCtl.setCommandObjOLEDB(inCommandOLEDB, Nothing, SQL)
        inDataReaderOLEDB = mdlDBCtl.setDataReaderOLEDB(inCommandOLEDB)

        Do Until inDataReaderOLEDB.Read = False

            SQL = "INSERT INTO M_NKWRCODE (NK_WORKRESULT_CODE, NK_WORKRESULT_NAME_E, NK_WORKRESULT_NAME_J) "
            SQL = SQL & "VALUES ("
            SQL = SQL & "'" & chkEscapeString(inDataReaderOLEDB.Item("NK_WORKRESULT_CODE").ToString) & "', "
            SQL = SQL & "'" & chkEscapeString(inDataReaderOLEDB.Item("NK_WORKRESULT_NAME_E").ToString) & "', "
            SQL = SQL & "'" & chkEscapeString(inDataReaderOLEDB.Item("NK_WORKRESULT_NAME_J").ToString) & "');"

            Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
            Call Command.ExecuteNonQuery()

        Loop

        Call mdlDBCtl.closeDataReaderOLEDB(inDataReaderOLEDB)


        RaiseEvent Response("M_CRITICAL Created")

        ' M_CRITICAL follows the same full delete and reload, ordered by CRITICAL_ID, with the ID
        ' left to the output.
        SQL = "DELETE FROM M_CRITICAL;"
        Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
        Call Command.ExecuteNonQuery()

        SQL = "SELECT * FROM M_CRITICAL ORDER BY CRITICAL_ID;"
        Call mdlDBCtl.setCommandObjOLEDB(inCommandOLEDB, Nothing, SQL)
        inDataReaderOLEDB = mdlDBCtl.setDataReaderOLEDB(inCommandOLEDB)

        Do Until inDataReaderOLEDB.Read = False

            SQL = "INSERT INTO M_CRITICAL (CRITICAL_CODE, CRITICAL_NAME_E, CRITICAL_NAME_J) "
            SQL = SQL & "VALUES ("
            SQL = SQL & "'" & chkEscapeString(inDataReaderOLEDB.Item("CRITICAL_CODE").ToString) & "', "
            SQL = SQL & "'" & chkEscapeString(inDataReaderOLEDB.Item("CRITICAL_NAME_E").ToString) & "', "
            SQL = SQL & "'" & chkEscapeString(inDataReaderOLEDB.Item("CRITICAL_NAME_J").ToString) & "');"

            Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
            Call Command.ExecuteNonQuery()

        Loop

        Call mdlDBCtl.closeDataReaderOLEDB(inDataReaderOLEDB)

        ' Both conversion objects start at Nothing. They are only given a command and reader when
        ' the input holds an M_EQUIP_CONV table.
        convCommandOLEDB = Nothing

        convDataReaderOLEDB = Nothing

        RaiseEvent Response("M_EQUIP_CONV Created [" & SHIP_CODE & "]")

        ' Before conversion rows are reloaded, rows for this company and ship that are used only
        ' by DORLELIO (DORLELIO_USE true, SPICS_USE false) are deleted. Every remaining row then
        ' has DORLELIO_USE cleared. Rows shared with SPICS therefore survive, and they get the
        ' flag back only if the input still lists them.
        SQL = "DELETE FROM M_EQUIP_CONV WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_ID=" & SHIP_ID & " AND DORLELIO_USE=TRUE AND SPICS_USE=FALSE;"
        Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
        Call Command.ExecuteNonQuery()

        SQL = "UPDATE M_EQUIP_CONV SET DORLELIO_USE=FALSE WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_ID=" & SHIP_ID & ";"
        Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
        Call Command.ExecuteNonQuery()

        ' An input without M_EQUIP_CONV skips the reload, which leaves the output with the cleared
        ' flags set above.
        If mdlDBCtl.MDBTableExists(inDB, "M_EQUIP_CONV") = True Then

            Dim cCount
            cCount = 0

            ' Input rows are filtered by the input's ship ID, inSHIP_ID, while the output rows are
            ' keyed by SHIP_ID. The ORDER BY fixes the order of inserts and of the progress count.
            SQL = "SELECT * FROM M_EQUIP_CONV WHERE SHIP_ID=" & inSHIP_ID.ToString & " AND DORLELIO_USE=TRUE ORDER BY DEPT_CODE, CONV_ID;"
            Call mdlDBCtl.setCommandObjOLEDB(convCommandOLEDB, inConnectionOLEDB, SQL)
            convDataReaderOLEDB = mdlDBCtl.setDataReaderOLEDB(convCommandOLEDB)

            insSQL = ""

            Do Until convDataReaderOLEDB.Read = False

                SQL = "SELECT COUNT(*) FROM M_EQUIP_CONV "
                SQL = SQL & "WHERE COMPANY_ID=" & m_COMPANYID.ToString & " AND SHIP_ID=" & SHIP_ID.ToString & " AND EQUIP_CODE='" & _
                      chkEscapeString(convDataReaderOLEDB.Item("EQUIP_CODE").ToString) & "' AND DEPT_CODE='" & chkEscapeString(convDataReaderOLEDB.Item("DEPT_CODE").ToString) & "';"
                Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)

                ' A row that already exists for the company, ship, EQUIP_CODE and DEPT_CODE is
                ' updated. Any other row is inserted.
                If Command.ExecuteScalar > 0 Then
                    ' Every input row here was selected with DORLELIO_USE=TRUE, so this writes
                    ' TRUE.
                    SQL = "UPDATE M_EQUIP_CONV SET DORLELIO_USE=" & IIf(convDataReaderOLEDB.Item("DORLELIO_USE"), "TRUE", "FALSE") & " "

                    ' CUSTOM_EQUIP_CODE and APPLICATION_FLAG are set only when non-null in the
                    ' input. A null leaves the output's current value in place.
                    If IsDBNull(convDataReaderOLEDB.Item("CUSTOM_EQUIP_CODE")) = False Then
                        strEscape = chkEscapeString(convDataReaderOLEDB.Item("CUSTOM_EQUIP_CODE"))
                        SQL = SQL & ",CUSTOM_EQUIP_CODE='" & strEscape & "' "
                    End If

                    If IsDBNull(convDataReaderOLEDB.Item("APPLICATION_FLAG")) = False Then
                        strEscape = chkEscapeString(convDataReaderOLEDB.Item("APPLICATION_FLAG"))
                        SQL = SQL & " ,APPLICATION_FLAG='" & strEscape & "' "
                    End If

                    SQL = SQL & "WHERE COMPANY_ID=" & m_COMPANYID.ToString & " AND SHIP_ID=" & SHIP_ID.ToString & " " & _
                               "AND EQUIP_CODE='" & chkEscapeString(convDataReaderOLEDB.Item("EQUIP_CODE").ToString) & "' AND DEPT_CODE='" & chkEscapeString(convDataReaderOLEDB.Item("DEPT_CODE").ToString) & "';"
                    Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
                    Call Command.ExecuteNonQuery()
                Else
                    ' The insert column list is cached from the first row that needs one. Here
                    ' names are compared exactly as returned, without upper-casing. The list
                    ' starts with COMPANY_ID, SHIP_ID and DORLELIO_USE, then adds every source
                    ' column except those and CONV_ID.
                    If insSQL = "" Then
                        insSQL = "INSERT INTO M_EQUIP_CONV (COMPANY_ID,SHIP_ID,DORLELIO_USE"
                        For i As Short = 0 To convDataReaderOLEDB.FieldCount - 1
                            Select Case convDataReaderOLEDB.GetName(i)
                                Case "COMPANY_ID", "SHIP_ID", "DORLELIO_USE", "CONV_ID"

                                Case Else
                                    insSQL = insSQL & "," & convDataReaderOLEDB.GetName(i)
                            End Select
                        Next
                        insSQL = insSQL & ") VALUES ("
                    End If

                    SQL = insSQL
                    SQL = SQL & m_COMPANYID.ToString & ","
                    SQL = SQL & SHIP_ID.ToString & ","
                    SQL = SQL & IIf(convDataReaderOLEDB.Item("DORLELIO_USE"), "TRUE", "FALSE") & ","
                    ' The remaining values come from makeINSQueryValue. They must follow the same
                    ' order and count as the column list cached in insSQL.
                    SQL = SQL & makeINSQueryValue(convDataReaderOLEDB)
                    SQL = SQL & ");"

                    Call mdlDBCtl.setCommandObj(Command, Nothing, SQL)
                    Call Command.ExecuteNonQuery()
                End If

                ' cCount counts each input row, whether it was updated or inserted, and is shown
                ' in the progress message.
                cCount = cCount + 1

                RaiseEvent Response("M_EQUIP_CONV Created [" & SHIP_CODE & "] " & cCount.ToString)
                ' Every 100 rows, pending window messages are processed so the user interface
                ' keeps responding during long loads.
                If cCount Mod 100 = 0 Then
                    Application.DoEvents()
                End If
            Loop

            Call mdlDBCtl.closeDataReaderOLEDB(convDataReaderOLEDB)

        End If
        ' An empty Response is raised once all steps are done.
        RaiseEvent Response("")

        ' Commands are disposed before their connections are closed: first the two input commands,
        ' then the input connection, then the output command and the output connection.
        Call subDispose(inCommandOLEDB)

        Call subDispose(outCommandOLEDB)

        Call mdlDBCtl.closeDatabaseOLEDB(inConnectionOLEDB)

        Call subDispose(Command)

        Call mdlDBCtl.closeDatabase(Connection)

    End Sub

End Class
