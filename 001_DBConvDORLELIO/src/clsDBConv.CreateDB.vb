Imports System.IO

Partial Public Class clsDBConv

#Region "Create_DORLELIO_DB"
    ''' <summary>
    ''' Copies the system tables, then every ship listed in the source M_SHIP, into the new
    ''' database. Some tables are deleted and refilled for this company or ship, so a rerun
    ''' replaces them. Others are inserted only when missing, so a rerun keeps what is already
    ''' there. Returns False only when no system database is found.
    ''' </summary>
    Public Function Create_DORLELIO_DB() As Boolean

        ' Result flag. It is set on only two paths: False when the input folder holds neither
        ' system database, and True after the last ship has been handled.
        Dim bolRet As Boolean

        ' Reused for two jobs. It first holds the row count read from the source M_OPTION. Inside
        ' each row builder it then counts the values already appended, so the comma logic knows
        ' whether a separator is needed.
        Dim lngCnt As Long
        ' Progress counter for the running messages. It is reset to 0 before each long copy, so
        ' every message counts only the rows of the current table and ship.
        Dim lngCntl As Long
        ' Command bound to the system database connection DBACCESS. Every system-table read before
        ' the ship loop goes through it, and it also drives the M_SHIP reader that stays open for
        ' the whole loop.
        Dim CmdSelOLEDB As Object = Nothing
        ' Command whose connection changes with the step. It reads W_OVERDUE_RATE and M_EQUIPMENT
        ' from either the system database or the ship file, depending on bolACCESS, and it reads
        ' M_EQUIP_CONV from the system database.
        Dim DAFTR As Object = Nothing
        ' Command bound once per ship to that ship's source file, DBFlagAccess. The reads of
        ' M_PERIOD, M_PIC, M_PLAN, M_REPORT, the history tables and M_CODE_CONV all pass Nothing
        ' as the connection with new SQL.
        Dim DAFTL As Object = Nothing
        ' OLE DB connection to the system database. It is opened once after the input check and
        ' closed only after the ship loop has finished.
        Dim DBACCESS As Object = Nothing
        ' OLE DB connection to the current ship's source file. It is opened after the ship's
        ' target row is settled and closed at the end of that ship's iteration.
        Dim DBFlagAccess As Object = Nothing
        ' Reader over the source system tables. During the ship loop it holds the current M_SHIP
        ' row, whose SHIP_ID and SHIP_CODE are read again by several per-ship steps.
        Dim DRI As Object
        ' Reader used only for W_OVERDUE_RATE, which is copied at most once per run.
        Dim DRP As Object
        ' Reader for the per-ship source tables. Each step closes it before the next step opens a
        ' new one.
        Dim DR As Object
        ' Number of ships handled through the template or MySQL branch so far. W_OVERDUE_RATE is
        ' copied only while it is still 0.
        Dim SERIAL As Short
        ' True when the source is in the converted layout. It first describes the system database,
        ' then is set again for each ship from the kind of ship file found, and the source column
        ' names read below depend on it.
        Dim bolACCESS As Boolean
        ' Command on the main target connection ConnectionObj. It handles the company-wide tables
        ' and, for each ship, the M_SHIP, M_EQUIPMENT and M_EQUIP_CONV work.
        Dim CMD As Object = Nothing
        ' Command on the per-ship output connection CMDP. The per-ship delete and insert steps run
        ' through it.
        Dim CommandObj As Object = Nothing
        ' Main target connection. It is opened after the schema changes and closed at the very
        ' end.
        Dim ConnectionObj As Object = Nothing
        ' Per-ship output connection, either a copied Access file or the MySQL schema for ship
        ' data. It is opened and closed once per ship.
        Dim CMDP As Object = Nothing
        ' Raw ship code from M_SHIP. It builds the file names and is matched against the sheet in
        ' m_BOOK.
        Dim strShipCode As String
        Dim strShipCodeSql As String
        ' Ship id assigned by the target for the current ship. Every per-ship row written to the
        ' target carries this id instead of the source SHIP_ID.
        Dim lngShipId As Integer
        ' Letter table used to rewrite legacy SMS codes. It is filled just before the M_SMS step
        ' and used again by M_PLAN.
        Dim arrStrHoge As String()
        ' SMS code that the source marks as critical. When none is found it stays empty, and the
        ' M_PLAN rewrite then never emits the 'A' flag.
        Dim strCriticalCode As String = ""
        Dim strWork As String
        Dim strConnection As String
        ' Holds the SQL text of each statement before it is handed to a command.
        Dim INSTR As String
        ' Cached INSERT header for the table being copied. Each table step clears it, the first
        ' row rebuilds it from the reader's column names, and every later row of that table reuses
        ' the same column list.
        Dim strValue As String
        ' ATTACHMENT value gathered for one M_PLAN row. It is cleared at the start of each row.
        Dim strKeys As String
        ' Index into arrStrHoge, computed from one letter of an SMS code.
        Dim intPathId As Short

        ' Starts as False and is set again once a system database is found.
        bolACCESS = False

        ' g_DBType 0 writes to Access files in m_OutPath; any other value writes to MySQL. The
        ' output schema is altered before any data is copied.
        If g_DBType = 0 Then
            'Access
            strConnection = setStrConn(m_OutPath & "\ADMAXC_DB.mdb", 0)

            'Alter Table
            Call AlterTableMDB(strConnection)
        Else
            'MySQL
            strConnection = setStrConn("ADMAX_DB", 1)

            'Alter Table
            Call AlterTable(strConnection)
        End If

        ' Opens the target connection used for the company-wide tables.
        ConnectionObj = openDatabase(strConnection)

        ' CMD is tied to ConnectionObj here with empty text. Every later use passes Nothing
        ' together with new SQL.
        Call setCommandObj(CMD, ConnectionObj, "")

        'Check "DORLELIO_SystemDB.mdb" / "ADMAXC_DB.mdb"
        If File.Exists(m_InPath & "\DORLELIO_SystemDB.mdb") = True Then
            ' The legacy system database is checked first, so it wins when both files are present.
            strConnection = setStrConn(m_InPath & "\DORLELIO_SystemDB.mdb", 0)

            ' Legacy layout: M_SMS carries IS_CRITICAL, and the codes are rewritten below.
            bolACCESS = False
        ElseIf File.Exists(m_InPath & "\ADMAXC_DB.mdb") = True Then
            '既にあればConvert元のAccess
            strConnection = setStrConn(m_InPath & "\ADMAXC_DB.mdb", 0)

            ' Converted layout: SMS values are copied without any code rewriting.
            bolACCESS = True
        Else
            ' With no system database in the input folder, nothing is copied and False is
            ' returned. The output tables have already been altered by this point.
            Call closeDatabase(ConnectionObj)
            ' Released before returning, since no other step will use it.
            Call subDispose(ConnectionObj)

            ' Only this path returns False.
            bolRet = False
            Return bolRet

        End If

        ' Opened only after the input check, so the failure path never opens a source connection.
        DBACCESS = openDatabaseOLEDB(strConnection)

        ' Binds CmdSelOLEDB to the system database with empty text. The reads below only swap in
        ' SQL.
        Call setCommandObjOLEDB(CmdSelOLEDB, DBACCESS, "")

        'ｼｽﾃﾑﾃｰﾌﾞﾙ
        'M_OPTION
        '企業情報があればDelete
        INSTR = "DELETE FROM M_OPTION WHERE COMPANY_ID=" & m_COMPANYID & " AND SYSTEM_NO=1;"

        ' Runs on the target, so the company's old options are removed first and a rerun replaces
        ' the row instead of adding a second one.
        Call setCommandObj(CMD, Nothing, INSTR)
        CMD.ExecuteNonQuery()

        'システム設定がなければInsert
        INSTR = "SELECT COUNT(*) FROM M_OPTION WHERE SYSTEM_NO=1;"

        ' The count runs against the source system database, not the target.
        Call setCommandObjOLEDB(CmdSelOLEDB, Nothing, INSTR)

        ' Reset so that a failing ExecuteScalar leaves the count at 0.
        lngCnt = 0

        Try

            ' A failing count is treated as zero, so the default or package options are
            ' inserted instead of a copy.
            lngCnt = CmdSelOLEDB.ExecuteScalar

        Catch ex As Exception

        End Try

        ' When a source row exists it is copied. Otherwise a new row is built, either from fixed
        ' defaults or from the INI file.
        If lngCnt > 0 Then
            '既存レコードがあればコピー
            INSTR = "SELECT * FROM M_OPTION WHERE SYSTEM_NO=1;"

            ' Only the first SYSTEM_NO=1 row is read, so at most one options row is written by the
            ' copy.
            Call setCommandObjOLEDB(CmdSelOLEDB, Nothing, INSTR)

            DRI = setDataReaderOLEDB(CmdSelOLEDB)

            If DRI.Read = True Then

                INSTR = "INSERT INTO M_OPTION (COMPANY_ID, SYSTEM_NO, "

                ' The column list names 35 option columns after COMPANY_ID and SYSTEM_NO: 20
                ' flags, then 5 each of data, string and control values.
                For intIdx As Integer = 1 To 20
                    INSTR = INSTR & "OPTION_FLAG" & CStr(intIdx) & ","
                Next

                For intIdx As Integer = 1 To 5
                    INSTR = INSTR & "OPTION_DATA" & CStr(intIdx) & ","
                Next

                For intIdx As Integer = 1 To 5
                    INSTR = INSTR & "OPTION_STR" & CStr(intIdx) & ","
                Next

                For intIdx As Integer = 1 To 5
                    INSTR = INSTR & "CONTROL_VAL" & CStr(intIdx) & ","
                Next

                ' Drops the trailing comma left by the column loops.
                INSTR = INSTR.Substring(0, (INSTR.Length - 1)) & ") VALUES ("

                'CompanyId
                INSTR = INSTR & CStr(m_COMPANYID) & ","

                'SystemNo
                INSTR = INSTR & "1,"

                ' Numeric options are appended as they are, and a null becomes 0. The value order
                ' here must match the column loops above, one value per column.
                For intIdx As Integer = 1 To 20
                    INSTR = INSTR & (IIf(IsDBNull(DRI.Item("OPTION_FLAG" & CStr(intIdx))), "0", DRI.Item("OPTION_FLAG" & CStr(intIdx))) & ",")
                Next

                For intIdx As Integer = 1 To 5
                    INSTR = INSTR & (IIf(IsDBNull(DRI.Item("OPTION_DATA" & CStr(intIdx))), "0", DRI.Item("OPTION_DATA" & CStr(intIdx))) & ",")
                Next

                For intIdx As Integer = 1 To 5
                    ' Text options are escaped and quoted. A null becomes an empty string rather
                    ' than NULL.
                    INSTR = INSTR & (IIf(IsDBNull(DRI.Item("OPTION_STR" & CStr(intIdx))), "''", "'" & chkEscapeString(DRI.Item("OPTION_STR" & CStr(intIdx)).ToString()) & "'") & ",")
                Next

                For intIdx As Integer = 1 To 5
                    INSTR = INSTR & (IIf(IsDBNull(DRI.Item("CONTROL_VAL" & CStr(intIdx))), "''", "'" & chkEscapeString(DRI.Item("CONTROL_VAL" & CStr(intIdx)).ToString()) & "'") & ",")
                Next

                ' Removes the comma after the last CONTROL_VAL value and closes the statement.
                INSTR = INSTR.Substring(0, (INSTR.Length - 1)) & ");"

                'INSERT 実行
                Call setCommandObj(CMD, Nothing, INSTR)

                ' Executes the copied options on the target.
                CMD.ExecuteNonQuery()

            End If

            ' Closes the options reader before CmdSelOLEDB is reused.
            Call closeDataReaderOLEDB(DRI)

        Else
            'Insert Default
            If g_RUNType = 0 Then
                ' Default run: only nine flags and OPTION_DATA1 are given. Every other option
                ' column takes whatever default the target table defines.
                INSTR = "INSERT INTO M_OPTION (COMPANY_ID, SYSTEM_NO, OPTION_FLAG1, OPTION_FLAG2, OPTION_FLAG3, OPTION_FLAG4, OPTION_FLAG5, OPTION_FLAG6, OPTION_FLAG7, OPTION_FLAG8, OPTION_FLAG9, OPTION_DATA1) VALUES ("

                'CompanyId
                INSTR = INSTR & CStr(m_COMPANYID) & ","

                'SystemNo
                INSTR = INSTR & "1,"

                'OPTION_FLAG1-9
                INSTR = INSTR & "1,"
                ' These values follow OPTION_FLAG1 above and fill OPTION_FLAG2 to OPTION_FLAG9 in
                ' order. The FLAG9 value keeps its comma because OPTION_DATA1 comes next.
                INSTR = INSTR & "1,"
                INSTR = INSTR & "0,"
                INSTR = INSTR & "2,"
                INSTR = INSTR & "1,"
                INSTR = INSTR & "1,"
                INSTR = INSTR & "0,"
                INSTR = INSTR & "1,"
                INSTR = INSTR & "0,"

                'OPTION_DATA1
                INSTR = INSTR & "1024"

                ' Closes the value list. The last value was written without a comma, so nothing is
                ' cut here.
                INSTR = INSTR & ");"

            Else
                'Insert Package
                INSTR = "INSERT INTO M_OPTION (COMPANY_ID, SYSTEM_NO, "

                ' Package run: the same 35 option columns as the copy branch, each filled from the
                ' INI file.
                For shtIdx As Short = 1 To 20
                    INSTR = INSTR & "OPTION_FLAG" & shtIdx.ToString & ", "
                Next

                For shtIdx As Short = 1 To 5
                    INSTR = INSTR & "OPTION_DATA" & shtIdx.ToString & ", "
                Next

                For shtIdx As Short = 1 To 5
                    INSTR = INSTR & "OPTION_STR" & shtIdx.ToString & ", "
                Next

                For shtIdx As Short = 1 To 5
                    INSTR = INSTR & "CONTROL_VAL" & shtIdx.ToString & ", "
                Next


                ' The package column list ends in ", " (two characters), unlike the other
                ' lists, so two are cut here.
                INSTR = INSTR.Substring(0, (INSTR.Length - 2)) & ") VALUES ("

                'CompanyId
                INSTR = INSTR & CStr(m_COMPANYID) & ","

                'SystemNo
                INSTR = INSTR & "1,"

                For shtIdx As Short = 1 To 20
                    ' Each flag is read from section OPTION of DBConvINST.ini in the application's
                    ' startup folder.
                    strWork = GetINIValue("OPTION", "OPTION_FLAG" & shtIdx.ToString, System.Windows.Forms.Application.StartupPath & "\DBConvINST.ini")
                    ' GetINIValue returns "ERROR" for a missing key. A missing key is written
                    ' as 0 for numbers and '' for strings.
                    INSTR = INSTR & (IIf(strWork = "ERROR", "0", strWork) & ",")
                Next

                For shtIdx As Short = 1 To 5
                    strWork = GetINIValue("OPTION", "OPTION_DATA" & shtIdx.ToString, System.Windows.Forms.Application.StartupPath & "\DBConvINST.ini")
                    INSTR = INSTR & (IIf(strWork = "ERROR", "0", strWork) & ",")
                Next

                For shtIdx As Short = 1 To 5
                    strWork = GetINIValue("OPTION", "OPTION_STR" & shtIdx.ToString, System.Windows.Forms.Application.StartupPath & "\DBConvINST.ini")
                    INSTR = INSTR & (IIf(strWork = "ERROR", "''", "'" & strWork & "'") & ",")
                Next

                For shtIdx As Short = 1 To 5
                    strWork = GetINIValue("OPTION", "CONTROL_VAL" & shtIdx.ToString, System.Windows.Forms.Application.StartupPath & "\DBConvINST.ini")
                    INSTR = INSTR & (IIf(strWork = "ERROR", "''", "'" & strWork & "'") & ",")
                Next

                ' The values end in a single comma, so only one character is cut here.
                INSTR = INSTR.Substring(0, (INSTR.Length - 1)) & ");"

            End If

            'INSERT 実行
            Call setCommandObj(CMD, Nothing, INSTR)

            ' Runs whichever insert the default or package branch built.
            CMD.ExecuteNonQuery()

        End If

        ' Each Response message is raised before its step starts. If a step fails, the last
        ' message names the step that was running.
        RaiseEvent Response("M_PERSON Created")


        '企業ID確認
        INSTR = "SELECT Count(*) FROM M_PERSON WHERE COMPANY_ID=" & m_COMPANYID & ";"


        ' Counts this company's persons in the target.
        Call setCommandObj(CMD, Nothing, INSTR)

        '企業情報があればSkip
        If CMD.ExecuteScalar <= 0 Then

            'M_PERSON
            INSTR = "SELECT * FROM M_PERSON ORDER BY PERSON_ID"

            ' Persons are copied only when the company has none in the target, so a rerun keeps
            ' the existing users and adds no duplicates.
            Call setCommandObjOLEDB(CmdSelOLEDB, Nothing, INSTR)

            DRI = setDataReaderOLEDB(CmdSelOLEDB)

            Do Until DRI.Read = False

                INSTR = "INSERT INTO M_PERSON (COMPANY_ID, PERSON_ID, USER_NAME, USER_PASSWORD, USER_RANK, USER_RIGHT) "
                INSTR = INSTR & "VALUES (" & m_COMPANYID.ToString & ", "
                ' PERSON_ID is kept from the source, unlike most tables here, where the target
                ' assigns the id.
                INSTR = INSTR & DRI.Item("PERSON_ID").ToString & ", "
                ' Name, password and rank are escaped and quoted. The id and USER_RIGHT go in
                ' unquoted.
                INSTR = INSTR & "'" & chkEscapeString(DRI.Item("USER_NAME").ToString()) & "', "
                INSTR = INSTR & "'" & chkEscapeString(DRI.Item("USER_PASSWORD").ToString()) & "', "
                INSTR = INSTR & "'" & chkEscapeString(DRI.Item("USER_RANK").ToString()) & "', "
                INSTR = INSTR & DRI.Item("USER_RIGHT") & ");"

                Call setCommandObj(CMD, Nothing, INSTR)

                CMD.ExecuteNonQuery()

            Loop

            ' Closed inside the If, so the reader is closed only on the path that opened it.
            Call closeDataReaderOLEDB(DRI)

        End If
        RaiseEvent Response("M_SMS Created")

        ' Letter table for rewriting legacy SMS codes. Source letter 'A' maps to index 0
        ' ("G"), and there are 20 entries, so source letters 'A' to 'T' map to "G" to "Z".
        arrStrHoge = New String() {"G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"}
        '企業ID確認
        INSTR = "SELECT Count(*) FROM M_SMS WHERE COMPANY_ID=" & m_COMPANYID & ";"


        ' Counts this company's SMS rows in the target. The copy runs only when there are none.
        Call setCommandObj(CMD, Nothing, INSTR)

        'M_SMS
        If CMD.ExecuteScalar <= 0 Then

            INSTR = "DELETE FROM M_SMS WHERE COMPANY_ID=" & m_COMPANYID & ";"
            Call setCommandObj(CMD, Nothing, INSTR)
            CMD.ExecuteNonQuery()

            'M_SMS
            INSTR = "SELECT * FROM M_SMS ORDER BY SMS_CODE;"

            ' Read from the system database in SMS_CODE order. In the legacy branch this order
            ' decides which critical code is kept.
            Call setCommandObjOLEDB(CmdSelOLEDB, Nothing, INSTR)

            DRI = setDataReaderOLEDB(CmdSelOLEDB)
            ' Cleared so the first row builds the header.
            strValue = ""


            While DRI.Read = True
                If bolACCESS = True Then
                    '****************************************************************************************
                    If strValue = "" Then
                        ' Converted header: every source column except the company, id and ship
                        ' columns, in reader order. The value loop below skips the same three
                        ' names, so each value lines up with its column.
                        strValue = "INSERT INTO M_SMS (COMPANY_ID"

                        For shtIdx As Short = 0 To (DRI.FieldCount - 1)

                            Dim strColumnName As Object = DRI.GetName(shtIdx)

                            Select Case strColumnName

                                Case "COMPANY_ID", "SMS_ID", "SHIP_ID"

                                Case Else
                                    strValue = strValue & "," & DRI.GetName(shtIdx)

                            End Select

                        Next

                        strValue = strValue & ") VALUES ("
                        strValue = strValue & m_COMPANYID.ToString & ","

                    End If

                    ' Starts from the cached header, which already ends with the company id and a
                    ' comma.
                    INSTR = strValue
                    ' lngCnt is reused here as the count of values already written, so that a
                    ' comma goes before every value except the first.
                    lngCnt = 0

                    For shtColIdx As Short = 0 To (DRI.FieldCount - 1)
                        Dim strColName As Object = DRI.GetName(shtColIdx)

                        Select Case strColName

                            Case "COMPANY_ID", "SMS_ID", "SHIP_ID"

                            Case Else
                                If lngCnt > 0 Then
                                    INSTR = INSTR & ", "
                                End If

                                ' A null string column becomes '' and a null non-string column
                                ' becomes 0. No NULL reaches the target.
                                Select Case DRI.GetFieldType(shtColIdx).Name
                                    Case "String"
                                        ' A null string comes out of ToString as an empty string,
                                        ' so it is written as ''.
                                        strWork = chkEscapeString(DRI.GetValue(shtColIdx).ToString())
                                        INSTR = INSTR & "'" & strWork & "'"

                                    Case Else
                                        If IsDBNull(DRI.GetValue(shtColIdx)) Then
                                            INSTR = INSTR & "0"
                                        Else
                                            ' Numbers and other non-null values are appended in
                                            ' their default string form.
                                            INSTR = INSTR & (DRI.GetValue(shtColIdx))
                                        End If
                                End Select

                                lngCnt = lngCnt + 1

                        End Select

                    Next
                    '***************************************************************************************
                Else
                    ' The critical code is kept for the M_PLAN conversion, where it becomes
                    ' the 'A' flag. IS_CRITICAL itself is left out of the inserted columns.
                    If DRI.Item("IS_CRITICAL") Then
                        ' Each critical row overwrites the one before. With several critical rows,
                        ' the last one in SMS_CODE order is kept.
                        strCriticalCode = DRI.Item("SMS_CODE")
                    End If

                    If strValue = "" Then
                        ' Built from the first row like the converted header. The value loop below
                        ' must skip the same names for the values to line up.
                        strValue = "INSERT INTO M_SMS (COMPANY_ID"

                        For shtIdx As Short = 0 To (DRI.FieldCount - 1)

                            Dim strColumnName As Object = DRI.GetName(shtIdx)

                            Select Case strColumnName

                                Case "COMPANY_ID", "SMS_ID", "SHIP_ID", "IS_CRITICAL", "SHIP_ID"

                                Case Else
                                    strValue = strValue & "," & DRI.GetName(shtIdx)

                            End Select

                        Next

                        strValue = strValue & ") VALUES ("
                        strValue = strValue & m_COMPANYID.ToString & ","

                    End If

                    INSTR = strValue
                    lngCnt = 0

                    For shtColIdx As Short = 0 To (DRI.FieldCount - 1)

                        Dim strColName As Object = DRI.GetName(shtColIdx)

                        Select Case strColName

                            Case "COMPANY_ID", "SMS_ID", "SHIP_ID", "IS_CRITICAL"

                            Case Else
                                ' SMS_CODE is not copied as it stands. It is replaced by one
                                ' letter from arrStrHoge.
                                If strColName = "SMS_CODE" Then
                                    If lngCnt > 0 Then
                                        INSTR = INSTR & ", "
                                    End If
                                    '更新コード編集
                                    intPathId = Asc(DRI.Item("SMS_CODE")) - 65

                                    ' A code past "T" ends the whole read loop. That row and
                                    ' every later M_SMS row are not inserted.
                                    If intPathId > arrStrHoge.Length - 1 Then
                                        Exit While
                                    End If

                                    ' The letter comes from the first character of the code only.
                                    ' For example, code "C" gives Asc 67 - 65 = 2, so "I" is
                                    ' written.
                                    INSTR = INSTR & "'" & arrStrHoge(intPathId) & "'"

                                    lngCnt = lngCnt + 1

                                Else

                                    If lngCnt > 0 Then
                                        INSTR = INSTR & ", "
                                    End If

                                    Select Case DRI.GetFieldType(shtColIdx).Name
                                        Case "String"
                                            strWork = chkEscapeString(DRI.GetValue(shtColIdx).ToString())
                                            INSTR = INSTR & "'" & strWork & "'"

                                        Case Else
                                            If IsDBNull(DRI.GetValue(shtColIdx)) Then
                                                INSTR = INSTR & "0"
                                            Else
                                                INSTR = INSTR & (DRI.GetValue(shtColIdx))
                                            End If
                                    End Select

                                    lngCnt = lngCnt + 1
                                End If

                        End Select

                    Next
                End If

                ' Closes the row. Neither branch leaves a trailing comma, because commas are
                ' written before values rather than after.
                INSTR = INSTR & ");"

                Call setCommandObj(CMD, Nothing, INSTR)

                ' Inserts the row into the target through CMD.
                CMD.ExecuteNonQuery()

            End While

            ' Reached both when the loop ends normally and through the Exit While above.
            Call closeDataReaderOLEDB(DRI)

        ElseIf Not bolACCESS Then
            'SMS_CODEを設定 NEW DBのみ
            INSTR = "SELECT SMS_CODE FROM M_SMS WHERE IS_CRITICAL=True;"
            ' The target already has SMS rows for this company, so nothing is copied. A legacy
            ' source still supplies its critical code for the M_PLAN rewrite, and only the first
            ' row read is used.
            Call setCommandObjOLEDB(CmdSelOLEDB, Nothing, INSTR)

            DRI = setDataReaderOLEDB(CmdSelOLEDB)

            If DRI.Read = True Then
                strCriticalCode = DRI.Item("SMS_CODE")
            End If

            ' With a converted source and rows already in the target, neither branch runs, so
            ' strCriticalCode stays empty for the whole run.
            Call closeDataReaderOLEDB(DRI)

        End If
        '設備管理テーブル
        '=============================Start=================================================
        RaiseEvent Response("MM_EQUIPMENT Created")
        ' The equipment master from the system database is merged row by row. A row is inserted
        ' only when the company lacks its DEPT_CODE and EQUIP_CODE pair, and existing target rows
        ' are left unchanged.
        INSTR = "SELECT * FROM MM_EQUIPMENT;"

        Call setCommandObjOLEDB(CmdSelOLEDB, Nothing, INSTR)

        DRI = setDataReaderOLEDB(CmdSelOLEDB)

        strValue = ""
        ' lngCntl counts every source row read, whether it is inserted or skipped.
        lngCntl = 0

        While DRI.Read = True

            '企業，部課，設備コード確認
            INSTR = "SELECT Count(*) FROM MM_EQUIPMENT WHERE COMPANY_ID=" & m_COMPANYID & " AND DEPT_CODE='" & chkEscapeString(DRI.Item("DEPT_CODE").ToString()) & "' AND EQUIP_CODE='" & chkEscapeString(DRI.Item("EQUIP_CODE").ToString()) & "';"

            ' The existence check runs on the target.
            Call setCommandObj(CMD, Nothing, INSTR)


            '存在一致がなければＩｎｓｅｒｔ
            If CMD.ExecuteScalar <= 0 Then

                ' Unlike the other tables, this header is rebuilt for every inserted row instead
                ' of being cached in strValue.
                INSTR = "INSERT INTO MM_EQUIPMENT (COMPANY_ID"

                '項目名設定ループ
                For shtColIdx As Short = 0 To (DRI.FieldCount - 1)
                    Dim strColName As String = ""
                    ' Names are upper-cased only for the comparison, so COMPANY_ID and EQUIP_ID
                    ' are skipped whatever their case. The name is written to the column list as
                    ' the source spells it.
                    strColName = DRI.GetName(shtColIdx).ToString.ToUpper

                    Select Case strColName

                        Case "COMPANY_ID", "EQUIP_ID"
                            '対象外

                        Case Else
                            INSTR = INSTR & "," & DRI.GetName(shtColIdx)

                    End Select

                Next

                INSTR = INSTR & ") VALUES ("

                '企業コード
                INSTR = INSTR & m_COMPANYID.ToString & ","

                ' Counts the values written so far, so a comma goes before every value except the
                ' first.
                lngCnt = 0

                '値編集
                For shtColIdx As Short = 0 To (DRI.FieldCount - 1)
                    Dim strColName As String = ""
                    strColName = DRI.GetName(shtColIdx).ToString.ToUpper

                    Select Case strColName

                        Case "COMPANY_ID", "EQUIP_ID"
                            '対象外

                        Case Else

                            If lngCnt > 0 Then
                                INSTR = INSTR & ", "
                            End If

                            ' Same value rules as in M_SMS: strings are escaped and quoted, and a
                            ' null of any other type is written as 0.
                            Select Case DRI.GetFieldType(shtColIdx).Name
                                Case "String"
                                    strWork = chkEscapeString(DRI.GetValue(shtColIdx).ToString())
                                    INSTR = INSTR & "'" & strWork & "'"

                                Case Else
                                    If IsDBNull(DRI.GetValue(shtColIdx)) Then
                                        INSTR = INSTR & "0"
                                    Else
                                        INSTR = INSTR & (DRI.GetValue(shtColIdx))
                                    End If
                            End Select

                            lngCnt = lngCnt + 1

                    End Select

                Next
                '*************************************************************************************************
                INSTR = INSTR & ");"

                Call setCommandObj(CMD, Nothing, INSTR)

                CMD.ExecuteNonQuery()

            End If

            '------------------------------------------

            lngCntl = lngCntl + 1
            ' One message is raised per source row, including rows that were skipped.
            RaiseEvent Response("MM_EQUIPMENT Created " + lngCntl.ToString)
            ' Gives the window a chance to repaint every 100 rows during long copies.
            If lngCntl Mod 100 = 0 Then
                Application.DoEvents()
            End If
        End While

        ' Closed before DRI is reused for the ship reader.
        Call closeDataReaderOLEDB(DRI)

        '=============================End=================================================
        SERIAL = 0
        'shipループ
        INSTR = "SELECT * FROM M_SHIP ORDER BY SHIP_NAME;"

        ' Ships are read in name order. That order decides which ship reaches the template branch
        ' first and therefore copies W_OVERDUE_RATE.
        Call setCommandObjOLEDB(CmdSelOLEDB, Nothing, INSTR)

        DRI = setDataReaderOLEDB(CmdSelOLEDB)


        ' DRI stays open on the system database for the whole ship loop. Its SHIP_ID is the
        ' source id, used to filter the source tables, while lngShipId is the id in the
        ' target.
        While DRI.Read = True

            'DBPath
            strShipCode = DRI.Item("SHIP_CODE")
            ' Escaped copy for use in SQL literals. The raw code is kept for the file names and
            ' the sheet lookup.
            strShipCodeSql = chkEscapeString(strShipCode)

            ' A ship whose DORLELIO_DB_ or PMSC_DB_ file is absent is skipped entirely, including
            ' its M_SHIP row.
            If File.Exists(m_InPath & "\DORLELIO_DB_" & strShipCode & ".mdb") Then
                ' The legacy ship file is checked first, so it wins when both kinds exist.
                strConnection = setStrConn(m_InPath & "\DORLELIO_DB_" & strShipCode & ".mdb", 0)
                ' bolACCESS is reset per ship from the ship file's kind, and from here on it
                ' no longer reflects the system database.
                bolACCESS = False
            ElseIf File.Exists(m_InPath & "\PMSC_DB_" & strShipCode & ".mdb") Then
                strConnection = setStrConn(m_InPath & "\PMSC_DB_" & strShipCode & ".mdb", 0)
                bolACCESS = True
            Else
                ' The skip happens before any target write, so nothing below runs for this ship.
                Continue While
            End If

            ' Raised before the row check, so the message appears whether or not a row is
            ' inserted.
            RaiseEvent Response("M_SHIP Created [" & strShipCode & "]")

            ' Reset for each ship, so a ship with no sheet match leaves it False.
            m_CONVF = False

            ' Looks up this ship in the first sheet of m_BOOK. Ship codes sit in row 5 from
            ' column 11, one every four columns, and the scan stops at the first empty cell.
            ' On a match m_CONVF is True and m_TCOL is left on that column for convEquipCode.
            If m_BOOK IsNot Nothing Then
                ' Starts at column 11 of row 5, then steps to 15, 19, 23 and so on.
                m_TCOL = 11
                m_TROW = 5

                ' The loop also ends at the first empty cell with no match. In that case m_CONVF
                ' stays False and m_TCOL is left on the empty column.
                Do Until m_BOOK.Sheets(0).Cells(m_TROW, m_TCOL).Value = ""

                    ' Compares the cell value with the raw ship code.
                    If m_BOOK.Sheets(0).Cells(m_TROW, m_TCOL).Value = strShipCode Then
                        m_CONVF = True
                        Exit Do
                    End If

                    m_TCOL = m_TCOL + 4
                Loop

            End If

            ' Start marker for this ship in the trace log.
            WriteTraceLog("Create_DORLELIO_DB : [" & strShipCode & "] Start " & Format(Now, "yyyy/MM/dd HH:mm:ss"), Nothing)

            ' Set straight on CMD, which stays on the main target connection.
            CMD.CommandText = "SELECT Count(*) FROM M_SHIP WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_CODE='" & strShipCodeSql & "';"

            ' The ship row is inserted only when this company lacks the code.
            If CMD.ExecuteScalar <= 0 Then
                ' SHIP_ID is left out, so the target assigns it.
                INSTR = "INSERT INTO M_SHIP (COMPANY_ID, SHIP_NAME, SHIP_CODE, SHIP_DELIV, SHIP_TYPE, SHIP_CLASS, SHIP_FLAG, SHIP_DWT) "
                INSTR = INSTR & "VALUES ("
                INSTR = INSTR & m_COMPANYID.ToString & ", "
                INSTR = INSTR & "'" & chkEscapeString(DRI.Item("SHIP_NAME").ToString()) & "', "
                INSTR = INSTR & "'" & chkEscapeString(DRI.Item("SHIP_CODE").ToString()) & "', "
                ' The delivery date is written as a quoted string in yyyy/MM/dd form.
                INSTR = INSTR & "'" & Format(DRI.Item("SHIP_DELIV"), "yyyy/MM/dd") & "', "
                INSTR = INSTR & "'" & chkEscapeString(DRI.Item("SHIP_TYPE").ToString()) & "', "
                INSTR = INSTR & "'" & chkEscapeString(DRI.Item("SHIP_CLASS").ToString()) & "', "
                INSTR = INSTR & "'" & chkEscapeString(DRI.Item("SHIP_FLAG").ToString()) & "', "

                ' The size value comes from the system database's M_SHIP row, taken from SHIP_DWT
                ' when the ship file is of the converted kind and from SHIP_SIZE otherwise. A null
                ' becomes 0.
                If bolACCESS Then
                    '****************************************************************************************************
                    INSTR = INSTR & (IIf(IsDBNull(DRI.Item("SHIP_DWT")), "0", DRI.Item("SHIP_DWT")) & ");")
                    '****************************************************************************************************
                Else
                    '****************************************************************************************************
                    INSTR = INSTR & (IIf(IsDBNull(DRI.Item("SHIP_SIZE")), "0", DRI.Item("SHIP_SIZE")) & ");")
                    '****************************************************************************************************
                End If

                'INSERT 実行
                Call setCommandObj(CMD, Nothing, INSTR)

                ' Reached only when the company lacked this ship code.
                CMD.ExecuteNonQuery()

            End If

            ' The target assigns its own SHIP_ID, so it is read back and used for every
            ' per-ship row below.
            INSTR = "SELECT SHIP_ID FROM M_SHIP WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_CODE='" & strShipCodeSql & "';"

            Call setCommandObj(CMD, Nothing, INSTR)
            ' Read back after the possible insert, so it holds the target id whether the row is
            ' new or already existed.
            lngShipId = CMD.ExecuteScalar

            ' Source file for this ship's tables.
            DBFlagAccess = openDatabaseOLEDB(strConnection)

            ' Binds DAFTL to the new ship source. It is bound again on every iteration.
            Call setCommandObjOLEDB(DAFTL, DBFlagAccess, "")

            'Update DB
            INSTR = "UPDATE M_SHIP SET SYSTEM_FLAG1=True WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_CODE='" & strShipCodeSql & "';"

            ' SYSTEM_FLAG1 is set on every run, even when the ship row already existed.
            Call setCommandObj(CMD, Nothing, INSTR)

            CMD.ExecuteNonQuery()

            ' For Access output from a converted ship file, the whole file is copied over any
            ' existing output file. The overdue, period, PIC and plan steps are skipped
            ' because the copy already holds them.
            If g_DBType = 0 AndAlso File.Exists(m_InPath & "\PMSC_DB_" & strShipCode & ".mdb") = True Then
                'Converted Access-> Access
                System.IO.File.Copy(m_InPath & "\PMSC_DB_" & strShipCode & ".mdb", m_OutPath & "\PMSC_DB_" & strShipCode & ".mdb", True)

                ' The output connection points at the copied file.
                strConnection = setStrConn(m_OutPath & "\PMSC_DB_" & strShipCode & ".mdb", 0)

                CMDP = openDatabase(strConnection)

                Call setCommandObj(CommandObj, CMDP, "")
            Else

                ' Template or MySQL output: the per-ship tables are copied one by one below.
                If g_DBType = 0 Then
                    'Template Access
                    System.IO.File.Copy(Application.StartupPath & "\Template\PMSC_DB_xxx.mdb", m_OutPath & "\PMSC_DB_" & strShipCode & ".mdb", True)

                    ' Each run starts the ship's Access output from the template and replaces any
                    ' earlier file of that name.
                    strConnection = setStrConn(m_OutPath & "\PMSC_DB_" & strShipCode & ".mdb", 0)
                Else
                    'MySQL
                    strConnection = setStrConn("DORLELIO_DB", 1)
                End If

                ' Opened after the file copy, so an Access connection sees the freshly copied
                ' file.
                CMDP = openDatabase(strConnection)

                Call setCommandObj(CommandObj, CMDP, "")

                ' SERIAL counts the ships that reach this branch. W_OVERDUE_RATE is copied
                ' only for the first of them, and the delete uses that ship's code. The select
                ' reads the whole source table.
                If SERIAL = 0 Then
                    'OverDue_Rateは最初だけ
                    RaiseEvent Response("W_OVERDUE_RATE Created [" & strShipCode & "]")
                    '4 Delete W_Overdue Rate
                    INSTR = "DELETE FROM W_OVERDUE_RATE WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_CODE='" & strShipCodeSql & "';"

                    ' Runs on the per-ship output connection.
                    Call setCommandObj(CommandObj, Nothing, INSTR)

                    CommandObj.ExecuteNonQuery()

                    '5 Create  W_Overdue Rate
                    INSTR = "SELECT * FROM W_OVERDUE_RATE;"


                    ' A converted ship file holds W_OVERDUE_RATE itself; a legacy ship reads
                    ' it from the system database.
                    If bolACCESS = True Then
                        '****************************************************************************************************
                        Call setCommandObjOLEDB(DAFTR, DBFlagAccess, INSTR)
                        '****************************************************************************************************
                    Else
                        '****************************************************************************************************
                        Call setCommandObjOLEDB(DAFTR, DBACCESS, INSTR)
                        '****************************************************************************************************
                    End If


                    ' DRP reads the whole W_OVERDUE_RATE table of the chosen source.
                    DRP = setDataReaderOLEDB(DAFTR)

                    strValue = ""

                    'insert W_Overdue Rate
                    While DRP.Read = True

                        ' The header is built from the first row and skips COMPANY_ID and SERIAL.
                        If strValue = "" Then
                            'ヘッダー文字列
                            strValue = "INSERT INTO W_OVERDUE_RATE (COMPANY_ID"

                            'レコード数
                            For shtIdx As Short = 0 To (DRP.FieldCount - 1)
                                Dim strColName As Object = DRP.GetName(shtIdx)

                                Select Case strColName

                                    Case "COMPANY_ID", "SERIAL"

                                    Case Else
                                        strValue = strValue & "," & DRP.GetName(shtIdx)
                                End Select

                            Next

                            ' Unlike the per-ship tables, this header has no SHIP_ID. Only the
                            ' company id is written before the copied values.
                            strValue = strValue & ") VALUES ("

                        End If

                        'fixed
                        INSTR = strValue


                        'CompanyId
                        INSTR = INSTR & m_COMPANYID.ToString & ","

                        'Skip Serial
                        INSTR = INSTR & makeINSQueryValue(DRP)

                        INSTR = INSTR & ");"

                        Call setCommandObj(CommandObj, Nothing, INSTR)

                        ' Each row goes to the per-ship output.
                        CommandObj.ExecuteNonQuery()

                    End While

                    Call closeDataReaderOLEDB(DRP)

                    ' Disposed here. DAFTR is bound again before its next use in the equipment
                    ' step.
                    Call subDispose(DAFTR)

                End If

                ' Counted after the one-time block, so only the first ship that enters this branch
                ' copies the rates.
                SERIAL = SERIAL + 1
                RaiseEvent Response("M_PERIOD Created [" & strShipCode & "]")
                '6 Delete M_PERIOD
                INSTR = "DELETE FROM M_PERIOD WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_ID=" & lngShipId & ";"

                ' Clears the ship's periods in the output before the copy, so a rerun replaces
                ' them.
                Call setCommandObj(CommandObj, Nothing, INSTR)

                CommandObj.ExecuteNonQuery()

                '7 Create  M_PERIOD
                INSTR = "SELECT * FROM M_PERIOD ORDER BY DEPT_CODE;"


                '***************************************************************************
                Call setCommandObjOLEDB(DAFTL, Nothing, INSTR)
                '***************************************************************************
                DR = setDataReaderOLEDB(DAFTL)

                ' Cleared so the M_PERIOD header is rebuilt from this table's own columns.
                strValue = ""

                'insert period
                While DR.Read = True

                    If strValue = "" Then
                        'ヘッダー文字列
                        strValue = "INSERT INTO M_PERIOD (COMPANY_ID,SHIP_ID"

                        'レコード数
                        For shtIdx As Short = 0 To (DR.FieldCount - 1)

                            Dim strColName As Object = DR.GetName(shtIdx)

                            Select Case strColName

                                ' PERIOD_ID is left for the target to assign. The company and ship
                                ' ids are written first from m_COMPANYID and lngShipId.
                                Case "COMPANY_ID", "SHIP_ID", "PERIOD_ID"

                                Case Else
                                    strValue = strValue & "," & DR.GetName(shtIdx)

                            End Select

                        Next

                        strValue = strValue & ") VALUES ("

                    End If

                    'fixed
                    INSTR = strValue


                    'CompanyId
                    INSTR = INSTR & m_COMPANYID.ToString & ","

                    'ShipId
                    INSTR = INSTR & lngShipId.ToString & ","

                    ' makeINSQueryValue builds the rest of the value list from the row. It has to
                    ' give one value per header column, in the same order.
                    INSTR = INSTR & makeINSQueryValue(DR)

                    INSTR = INSTR & ");"

                    Call setCommandObj(CommandObj, Nothing, INSTR)

                    CommandObj.ExecuteNonQuery()

                End While

                ' Closed before DAFTL is given the next query.
                Call closeDataReaderOLEDB(DR)

                RaiseEvent Response("M_PIC Created [" & strShipCode & "]")
                '8 Delete M_PIC
                INSTR = "DELETE FROM M_PIC WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_ID=" & lngShipId & ";"

                ' Clears the ship's PIC rows in the output before the copy.
                Call setCommandObj(CommandObj, Nothing, INSTR)

                CommandObj.ExecuteNonQuery()

                '9 Create  M_PIC
                INSTR = "SELECT * FROM M_PIC ORDER BY DEPT_CODE, PIC_CODE;"

                '****************************************************************************
                Call setCommandObjOLEDB(DAFTL, Nothing, INSTR)
                '****************************************************************************

                DR = setDataReaderOLEDB(DAFTL)

                strValue = ""

                'insert PIC
                While DR.Read = True

                    If strValue = "" Then
                        'ヘッダー文字列
                        strValue = "INSERT INTO M_PIC (COMPANY_ID,SHIP_ID"

                        'レコード数
                        For shtIdx As Short = 0 To (DR.FieldCount - 1)

                            Dim strColName As Object = DR.GetName(shtIdx)

                            Select Case strColName

                                ' PIC_ID is left for the target, like PERIOD_ID above.
                                Case "COMPANY_ID", "SHIP_ID", "PIC_ID"

                                Case Else
                                    strValue = strValue & "," & DR.GetName(shtIdx)

                            End Select

                        Next

                        strValue = strValue & ") VALUES ("

                    End If

                    'fixed
                    INSTR = strValue

                    'CompanyId
                    INSTR = INSTR & m_COMPANYID.ToString & ","

                    'ShipId
                    INSTR = INSTR & lngShipId.ToString & ","

                    'Skip PIC_ID
                    INSTR = INSTR & makeINSQueryValue(DR)

                    INSTR = INSTR & ");"

                    Call setCommandObj(CommandObj, Nothing, INSTR)

                    CommandObj.ExecuteNonQuery()

                End While

                ' Closed before the M_PLAN step reuses DR.
                Call closeDataReaderOLEDB(DR)

                RaiseEvent Response("M_PLAN Created [" & strShipCode & "]")
                '10 Delete M_PLAN
                INSTR = "DELETE FROM M_PLAN WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_ID=" & lngShipId & ";"

                ' Clears the ship's plans in the output before the copy.
                Call setCommandObj(CommandObj, Nothing, INSTR)

                CommandObj.ExecuteNonQuery()

                '11 Create  M_PLAN
                INSTR = "SELECT * FROM M_PLAN WHERE (SMS_CODE<>'XX' OR SMS_CODE IS NULL) ORDER BY DEPT_CODE, EQUIP_CODE, ITEM_CODE;"


                '***************************************************************************
                Call setCommandObjOLEDB(DAFTL, Nothing, INSTR)

                ' Reads the ship's plans except those coded 'XX', which are used in the
                ' M_EQUIPMENT step instead. A null SMS_CODE is kept by the OR.
                DR = setDataReaderOLEDB(DAFTL)

                ' Resets the progress counter for this ship's plan rows.
                lngCntl = 0
                strValue = ""

                While DR.Read = True

                    If strValue = "" Then
                        'ヘッダー文字列
                        strValue = "INSERT INTO M_PLAN (COMPANY_ID,SHIP_ID,INTERV,SMS_CODE,SMS_CODE2,SMS_CODE3,ACTUAL_RUN_HOURS"

                        'レコード数
                        For shtIdx As Short = 0 To (DR.FieldCount - 1)

                            Dim strColName As Object = DR.GetName(shtIdx)

                            Select Case strColName

                                ' These columns are written at fixed positions at the head of
                                ' the insert. Both the legacy and the converted names are
                                ' listed, so that either layout leaves them out of the loop.
                                Case "PLAN_ID", "COMPANY_ID", "SHIP_ID", "INTERVAL", "INTERV", "SMS_CODE", "SMS_CODE2", "SMS_CODE3", "ACTUAL_RUN_HOUR", "ACTUAL_RUN_HOURS"
                                    '対象外キー
                                Case "ATTACHMENT", "ATTACHMENT1", "ATTACHMENT2", "ATTACHMENT3", "ATTACHMENT4", "ATTACHMENT5"
                                    'ATTACHMENTは最後にまとめて追加
                                Case "UNIT"
                                    ' Brackets are Access syntax that MySQL does not accept,
                                    ' so UNIT is bracketed only for Access output.
                                    strValue = strValue & ","

                                    If g_DBType = 0 Then
                                        strValue = strValue & "[" & DR.GetName(shtIdx) & "]"
                                    Else
                                        strValue = strValue & DR.GetName(shtIdx)
                                    End If

                                Case Else
                                    strValue = strValue & "," & DR.GetName(shtIdx)

                            End Select

                        Next

                        ' ATTACHMENT is always the last column; its value is appended after
                        ' the loop.
                        strValue = strValue & ",ATTACHMENT) VALUES ("

                    End If

                    strKeys = ""

                    'fixed
                    INSTR = strValue

                    'CompanyId
                    INSTR = INSTR & m_COMPANYID.ToString & ","

                    'ShipId
                    INSTR = INSTR & lngShipId.ToString & ","

                    '間隔
                    If bolACCESS Then
                        ' A converted source stores the codes as they are. Only the legacy
                        ' branch below rewrites them.
                        INSTR = INSTR & (IIf(IsDBNull(DR.Item("INTERV")), "0", DR.Item("INTERV").ToString) & ",")
                        '更新コードをセット
                        INSTR = INSTR & "'" & chkEscapeString(IIf(IsDBNull(DR.Item("SMS_CODE")), "", DR.Item("SMS_CODE")).ToString()) & "',"

                        ' Each code slot is escaped and quoted, and a null becomes ''. IIf
                        ' evaluates both branches, so the column is read either way.
                        INSTR = INSTR & "'" & chkEscapeString(IIf(IsDBNull(DR.Item("SMS_CODE2")), "", DR.Item("SMS_CODE2")).ToString()) & "',"

                        INSTR = INSTR & "'" & chkEscapeString(IIf(IsDBNull(DR.Item("SMS_CODE3")), "", DR.Item("SMS_CODE3")).ToString()) & "',"

                        ' Run hours pass through NULLToZERO here and in the legacy branch.
                        INSTR = INSTR & NULLToZERO(DR.Item("ACTUAL_RUN_HOURS")) & ","

                    Else
                        ' Legacy plans call the interval column INTERVAL. Its value goes to
                        ' INTERV, with a null written as 0.
                        INSTR = INSTR & (IIf(IsDBNull(DR.Item("INTERVAL")), "0", DR.Item("INTERVAL").ToString) & ",")

                        ' Null and 'XX' codes give three empty code values.
                        If IsDBNull(DR.Item("SMS_CODE")) OrElse DR.Item("SMS_CODE") = "XX" Then
                            INSTR = INSTR & "'', '', '',"
                        Else
                            ' Only the legacy code needs rewriting here; the remaining letters are
                            ' mapped one by one below.
                            strWork = DR.Item("SMS_CODE")
                            If strWork.Length >= 1 Then
                                ' The critical code found in M_SMS is cut out of the plan's
                                ' SMS_CODE, and its presence is marked by 'A' in the SMS_CODE
                                ' slot. Each remaining letter is then mapped through
                                ' arrStrHoge into the next slots. For example, with critical
                                ' code "C", a plan code of "BCD" gives 'A', then "BD" becomes
                                ' 'H' and 'J'.
                                If strCriticalCode <> "" AndAlso strWork.IndexOf(strCriticalCode) >= 0 Then
                                    ' Replace drops every occurrence of the critical code, not
                                    ' just the first.
                                    strWork = Replace(strWork, strCriticalCode, "")
                                    INSTR = INSTR & "'A',"
                                Else
                                    ' With no critical code, SMS_CODE is empty and the letters
                                    ' start at SMS_CODE2. For example, "B" gives '', then 'H',
                                    ' then one empty pad.
                                    INSTR = INSTR & "'',"
                                End If

                                ' Each remaining letter fills the next code slot in turn.
                                For lngIdxA As Short = 0 To (strWork.Length - 1)
                                    ' Maps one legacy letter to a new code letter: 'A' (65)
                                    ' gives index 0, which is "G". Every index of 19 or more
                                    ' is clamped to the last entry, so letters from 'T' onward
                                    ' all become "Z".
                                    intPathId = Asc(strWork.Substring(lngIdxA, 1)) - 65

                                    If intPathId >= arrStrHoge.Length - 1 Then
                                        intPathId = arrStrHoge.Length - 1
                                    End If


                                    INSTR = INSTR & "'" & arrStrHoge(intPathId) & "',"
                                Next lngIdxA
                                ' Pads the row to three code values. Zero remaining letters
                                ' add two empties and one letter adds one. Two letters already
                                ' fill SMS_CODE2 and SMS_CODE3.
                                If strWork.Length = 0 Then
                                    ' For example, with critical code "C" and plan code "C", 'A'
                                    ' is written, no letters remain, and two empties fill
                                    ' SMS_CODE2 and SMS_CODE3.
                                    INSTR = INSTR & "'','',"
                                ElseIf strWork.Length = 1 Then
                                    INSTR = INSTR & "'',"
                                End If
                            Else
                                ' An empty code string writes three empties, the same as a null
                                ' one.
                                INSTR = INSTR & "'','','',"
                            End If
                        End If

                        ' Legacy plans name the run-hour column ACTUAL_RUN_HOUR; it goes into
                        ' ACTUAL_RUN_HOURS.
                        INSTR = INSTR & NULLToZERO(DR.Item("ACTUAL_RUN_HOUR")) & ","

                    End If

                    ' Counts the values after the fixed part. The fixed part ends with a comma, so
                    ' the first loop value needs none.
                    lngCnt = 0

                    For shtColIdx As Short = 0 To (DR.FieldCount - 1)

                        Dim strColName = DR.GetName(shtColIdx)

                        Select Case strColName

                            ' Skipped because these were already written in the fixed part. Both
                            ' naming layouts are listed.
                            Case "PLAN_ID", "COMPANY_ID", "SHIP_ID", "INTERVAL", "INTERV", "SMS_CODE", "SMS_CODE2", "SMS_CODE3", "ACTUAL_RUN_HOUR", "ACTUAL_RUN_HOURS"
                                '対象外
                            Case "ATTACHMENT1", "ATTACHMENT2", "ATTACHMENT3", "ATTACHMENT4", "ATTACHMENT5"
                                'ATTACHMENT1-5はATTACHMENTにまとめる
                                strKeys = strKeys & DR.GetValue(shtColIdx).ToString & ","
                            ' A single ATTACHMENT column replaces whatever was gathered.
                            ' Otherwise ATTACHMENT1 to 5 are joined with a trailing comma
                            ' each. For example, "a", "b" and three empties give "a,b,,,,".
                            Case "ATTACHMENT"
                                strKeys = DR.GetValue(shtColIdx).ToString
                            ' EQUIP_CODE is singled out so that legacy codes can be converted.
                            Case "EQUIP_CODE"

                                If lngCnt > 0 Then
                                    INSTR = INSTR & ", "
                                End If

                                If bolACCESS Then
                                    INSTR = INSTR & "'" & chkEscapeString(DR.GetValue(shtColIdx).ToString) & "'"
                                Else
                                    ' Legacy equipment codes pass through convEquipCode with
                                    ' the sheet column found above. Converted codes are kept
                                    ' as they are.
                                    INSTR = INSTR & "'" & chkEscapeString(convEquipCode(DR.GetValue(shtColIdx), m_CONVF, m_BOOK, m_TCOL)) & "'"
                                End If

                                ' Counts EQUIP_CODE like any other written value.
                                lngCnt = lngCnt + 1

                            Case Else

                                '最初の項目でない場合、前コンマ追加

                                If lngCnt > 0 Then
                                    INSTR = INSTR & ", "
                                End If

                                Select Case DR.GetFieldType(shtColIdx).Name
                                    Case "String"
                                        strWork = chkEscapeString(DR.GetValue(shtColIdx).ToString())
                                        ' Text is escaped and quoted. A null becomes ''.
                                        INSTR = INSTR & "'" & strWork & "'"

                                    ' Dates use #...# for Access and quotes for MySQL. A null
                                    ' date stays NULL, unlike other non-string types, which
                                    ' become 0.
                                    Case "DateTime"
                                        If IsDBNull(DR.GetValue(shtColIdx)) Then
                                            INSTR = INSTR & "NULL"
                                        Else
                                            If g_DBType = 0 Then
                                                INSTR = INSTR & "#" & Format(DR.GetValue(shtColIdx), "yyyy/MM/dd HH:mm:ss") & "#"
                                            Else
                                                INSTR = INSTR & "'" & Format(DR.GetValue(shtColIdx), "yyyy/MM/dd HH:mm:ss") & "'"
                                            End If
                                        End If

                                    Case Else
                                        If IsDBNull(DR.GetValue(shtColIdx)) Then
                                            INSTR = INSTR & "0"
                                        Else
                                            ' Other non-null values are appended in their default
                                            ' string form.
                                            INSTR = INSTR & (DR.GetValue(shtColIdx))
                                        End If
                                End Select

                                lngCnt = lngCnt + 1

                        End Select

                    Next
                    ' The gathered attachment text is escaped and appended after the last loop
                    ' value, matching ATTACHMENT at the end of the header. With no attachment
                    ' columns it is ''.
                    INSTR = INSTR & ",'" & chkEscapeString(strKeys) & "'"

                    INSTR = INSTR & ");"

                    Call setCommandObj(CommandObj, Nothing, INSTR)

                    ' Runs on the per-ship output.
                    CommandObj.ExecuteNonQuery()

                    ' Counts this ship's plan rows only. lngCntl was reset before the loop.
                    lngCntl = lngCntl + 1
                    RaiseEvent Response("M_PLAN Created [" & strShipCode & "] " + lngCntl.ToString)
                    If lngCntl Mod 100 = 0 Then
                        Application.DoEvents()
                    End If

                    '***************************************************************************
                End While

                Call closeDataReaderOLEDB(DR)

            End If

            ' This and every step below run for each ship that has a source file, including a
            ' converted ship whose file was copied whole.
            RaiseEvent Response("M_EQUIPMENT Created [" & strShipCode & "] ")
            ' Equipment used only by DORLELIO is removed for this ship. Rows also used by SPICS are
            ' kept but marked as not DORLELIO until the source marks them again.
            INSTR = "DELETE FROM M_EQUIPMENT WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_ID=" & lngShipId & " AND DORLELIO_USE=TRUE AND SPICS_USE=FALSE;"

            ' Runs on the main target connection, unlike the per-ship steps above.
            Call setCommandObj(CMD, Nothing, INSTR)

            CMD.ExecuteNonQuery()

            INSTR = "UPDATE M_EQUIPMENT SET DORLELIO_USE=FALSE WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_ID=" & lngShipId & ";"


            Call setCommandObj(CMD, Nothing, INSTR)


            ' After this reset, only the rows refreshed from the source below have DORLELIO_USE
            ' set again.
            CMD.ExecuteNonQuery()

            'Equipment
            INSTR = "SELECT Count(*) FROM M_EQUIPMENT WHERE SHIP_ID=" & DRI.Item("SHIP_ID") & ";"

            ' A converted ship keeps its equipment in the system database, and a legacy ship
            ' keeps it in its ship file.
            If bolACCESS = True Then
                '***************************************************************************
                Call setCommandObjOLEDB(DAFTR, DBACCESS, INSTR)
                '***************************************************************************
            Else
                '***************************************************************************
                Call setCommandObjOLEDB(DAFTR, DBFlagAccess, INSTR)
                '***************************************************************************
            End If


            ' The count runs on whichever source was chosen. When it is zero, the equipment rows
            ' are built from M_PLAN instead.
            If DAFTR.ExecuteScalar > 0 Then

                ' Filtered by the source SHIP_ID from the open M_SHIP row, not by lngShipId.
                INSTR = "SELECT * FROM M_EQUIPMENT WHERE SHIP_ID=" & DRI.Item("SHIP_ID") & " ORDER BY DEPT_CODE, EQUIP_CODE;"

                ' Passing Nothing keeps DAFTR on the source chosen for the count.
                Call setCommandObjOLEDB(DAFTR, Nothing, INSTR)

                DR = setDataReaderOLEDB(DAFTR)
                ' Resets the progress counter for this ship's equipment rows.
                lngCntl = 0

                While DR.Read = True

                    ' Rows are matched on company, target ship id, EQUIP_CODE and DEPT_CODE.
                    INSTR = "SELECT COUNT(*) FROM M_EQUIPMENT WHERE COMPANY_ID=" & m_COMPANYID.ToString & " AND SHIP_ID=" & lngShipId.ToString & " AND EQUIP_CODE='" & chkEscapeString(DR.Item("EQUIP_CODE").ToString()) & "' AND DEPT_CODE='" & chkEscapeString(DR.Item("DEPT_CODE").ToString()) & "';"

                    Call setCommandObj(CMD, Nothing, INSTR)

                    '存在一致がなければＩｎｓｅｒｔ
                    If CMD.ExecuteScalar > 0 Then
                        ' For an existing row, only the run hours, the update time and
                        ' DORLELIO_USE are refreshed. The name and other columns stay as they are,
                        ' and the flag cleared above is set again from the source.
                        INSTR = "UPDATE M_EQUIPMENT SET "

                        INSTR = INSTR & "TOTAL_RUN_HOURS=" & (IIf(IsDBNull(DR.Item("TOTAL_RUN_HOURS")), 0, DR.Item("TOTAL_RUN_HOURS")) & ",")

                        INSTR = INSTR & "ACTUAL_RUN_HOURS=" & (IIf(IsDBNull(DR.Item("ACTUAL_RUN_HOURS")), 0, DR.Item("ACTUAL_RUN_HOURS")) & ",")
                        INSTR = INSTR & "EXPECTED_HOURS=" & (IIf(IsDBNull(DR.Item("EXPECTED_HOURS")), 0, DR.Item("EXPECTED_HOURS")) & ",")
                        ' A null update time clears the stored one.
                        If IsDBNull(DR.Item("RUN_HOURS_UPDATE")) Then
                            INSTR = INSTR & "RUN_HOURS_UPDATE=NULL,"
                        Else
                            ' The date is quoted here for either output type.
                            INSTR = INSTR & "RUN_HOURS_UPDATE='" & Format(DR.Item("RUN_HOURS_UPDATE"), "yyyy/MM/dd HH:mm:ss") & "',"
                        End If
                        INSTR = INSTR & "DORLELIO_USE=" & IIf(DR.Item("DORLELIO_USE"), "TRUE", "FALSE") & " "
                        INSTR = INSTR & "WHERE COMPANY_ID=" & m_COMPANYID.ToString & " AND SHIP_ID=" & lngShipId.ToString & " AND EQUIP_CODE='" & chkEscapeString(DR.Item("EQUIP_CODE").ToString()) & "' AND DEPT_CODE='" & chkEscapeString(DR.Item("DEPT_CODE").ToString()) & "';"

                        Call setCommandObj(CMD, Nothing, INSTR)

                        CMD.ExecuteNonQuery()
                    Else
                        ' New row: only the listed columns are set, and the rest take the target's
                        ' defaults.
                        INSTR = "INSERT INTO M_EQUIPMENT (COMPANY_ID,SHIP_ID,DEPT_CODE,EQUIP_CODE,EQUIP_NAME,DORLELIO_USE,TOTAL_RUN_HOURS,ACTUAL_RUN_HOURS,EXPECTED_HOURS,RUN_HOURS_UPDATE) "
                        INSTR = INSTR & " VALUES ("
                        INSTR = INSTR & m_COMPANYID.ToString & ","
                        INSTR = INSTR & lngShipId.ToString & ","
                        INSTR = INSTR & "'" & chkEscapeString(DR.Item("DEPT_CODE").ToString()) & "',"
                        INSTR = INSTR & "'" & chkEscapeString(DR.Item("EQUIP_CODE").ToString()) & "',"

                        If bolACCESS Then
                            ' The equipment name column is EQUIP_NAME in converted sources and
                            ' Equipment_Name in legacy ones.
                            INSTR = INSTR & "'" & chkEscapeString(DR.Item("EQUIP_NAME")) & "',"
                        Else
                            INSTR = INSTR & "'" & chkEscapeString(DR.Item("Equipment_Name")) & "',"
                        End If

                        ' The boolean is written as the word TRUE or FALSE.
                        INSTR = INSTR & IIf(DR.Item("DORLELIO_USE"), "TRUE", "FALSE") & ","
                        INSTR = INSTR & (IIf(IsDBNull(DR.Item("TOTAL_RUN_HOURS")), 0, DR.Item("TOTAL_RUN_HOURS")) & ",")
                        INSTR = INSTR & (IIf(IsDBNull(DR.Item("ACTUAL_RUN_HOURS")), 0, DR.Item("ACTUAL_RUN_HOURS")) & ",")
                        INSTR = INSTR & (IIf(IsDBNull(DR.Item("EXPECTED_HOURS")), 0, DR.Item("EXPECTED_HOURS")) & ",")
                        If IsDBNull(DR.Item("RUN_HOURS_UPDATE")) Then
                            INSTR = INSTR & "NULL"
                        Else
                            INSTR = INSTR & "'" & Format(DR.Item("RUN_HOURS_UPDATE"), "yyyy/MM/dd HH:mm:ss") & "'"
                        End If

                        INSTR = INSTR & ");"

                        Call setCommandObj(CMD, Nothing, INSTR)

                        CMD.ExecuteNonQuery()
                    End If
                    ' Counts each source row, whether it was updated or inserted.
                    lngCntl = lngCntl + 1
                    RaiseEvent Response("M_EQUIPMENT Created [" & strShipCode & "] " + lngCntl.ToString)
                    If lngCntl Mod 100 = 0 Then
                        Application.DoEvents()
                    End If

                End While

                ' Closed before the master id update runs.
                Call closeDataReaderOLEDB(DR)

            Else
                ' With no equipment rows in the source, each 'XX' plan becomes an equipment
                ' row, with ITEM_NAME as its name.
                INSTR = "SELECT * FROM M_PLAN WHERE SMS_CODE='XX' ORDER BY DEPT_CODE, EQUIP_CODE, ITEM_CODE;"


                '***************************************************************************
                Call setCommandObjOLEDB(DAFTL, Nothing, INSTR)

                ' Read from the ship source file through DAFTL.
                DR = setDataReaderOLEDB(DAFTL)

                lngCntl = 0

                While DR.Read = True

                    INSTR = "INSERT INTO M_EQUIPMENT (COMPANY_ID,SHIP_ID,DEPT_CODE,EQUIP_CODE,EQUIP_NAME,DORLELIO_USE,TOTAL_RUN_HOURS,ACTUAL_RUN_HOURS,EXPECTED_HOURS,RUN_HOURS_UPDATE) "
                    INSTR = INSTR & " VALUES ("
                    INSTR = INSTR & m_COMPANYID.ToString & ","
                    INSTR = INSTR & lngShipId.ToString & ","
                    INSTR = INSTR & "'" & chkEscapeString(DR.Item("DEPT_CODE").ToString()) & "',"
                    ' Codes from 'XX' plans pass through convEquipCode, like legacy plan codes.
                    INSTR = INSTR & "'" & chkEscapeString(convEquipCode(DR.Item("EQUIP_CODE"), m_CONVF, m_BOOK, m_TCOL)) & "',"
                    INSTR = INSTR & "'" & chkEscapeString(DR.Item("ITEM_NAME")) & "',"
                    INSTR = INSTR & IIf(DR.Item("DORLELIO_USE"), "TRUE", "FALSE") & ","
                    INSTR = INSTR & (IIf(IsDBNull(DR.Item("TOTAL_RUN_HOURS")), 0, DR.Item("TOTAL_RUN_HOURS")) & ",")
                    ' Plan rows store run hours as ACTUAL_RUN_HOUR, which is written into
                    ' ACTUAL_RUN_HOURS.
                    INSTR = INSTR & (IIf(IsDBNull(DR.Item("ACTUAL_RUN_HOUR")), 0, DR.Item("ACTUAL_RUN_HOUR")) & ",")
                    INSTR = INSTR & (IIf(IsDBNull(DR.Item("EXPECTED_HOURS")), 0, DR.Item("EXPECTED_HOURS")) & ",")
                    If IsDBNull(DR.Item("RUN_HOURS_UPDATE")) Then
                        INSTR = INSTR & "NULL"
                    Else
                        INSTR = INSTR & "'" & Format(DR.Item("RUN_HOURS_UPDATE"), "yyyy/MM/dd HH:mm:ss") & "'"
                    End If
                    INSTR = INSTR & ");"

                    Call setCommandObj(CMD, Nothing, INSTR)

                    ' Inserted on the main target through CMD.
                    CMD.ExecuteNonQuery()
                    lngCntl = lngCntl + 1
                    RaiseEvent Response("M_EQUIPMENT Created [" & strShipCode & "] " + lngCntl.ToString)
                    If lngCntl Mod 100 = 0 Then
                        Application.DoEvents()
                    End If

                End While

                Call closeDataReaderOLEDB(DR)

            End If

            ' Rows without a master id point to themselves. This update covers the whole
            ' table, not just this ship.
            INSTR = "UPDATE M_EQUIPMENT SET EQUIPMENTS_Master_ID=EQUIP_ID WHERE EQUIPMENTS_Master_ID=0"

            ' Runs after both equipment branches, so the rows inserted just now get their own id
            ' as master id.
            Call setCommandObj(CMD, Nothing, INSTR)

            CMD.ExecuteNonQuery()


            RaiseEvent Response("M_REPORT Created [" & strShipCode & "] ")
            'M_REPORT
            INSTR = "DELETE FROM M_REPORT WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_ID=" & lngShipId & ";"

            ' Runs on the per-ship output, so a rerun replaces the ship's reports.
            Call setCommandObj(CommandObj, Nothing, INSTR)

            CommandObj.ExecuteNonQuery()

            ' Report attachments (ATTACHMENT1 to 5) are dropped, not merged as in M_PLAN.
            INSTR = "SELECT * FROM M_REPORT ORDER BY EQUIP_CODE, ITEM_CODE;"

            '************************************************************
            Call setCommandObjOLEDB(DAFTL, Nothing, INSTR)
            '************************************************************

            DR = setDataReaderOLEDB(DAFTL)

            ' Resets the progress counter for this ship's reports.
            lngCntl = 0

            strValue = ""

            While DR.Read = True

                If strValue = "" Then
                    'ヘッダー文字列
                    strValue = "INSERT INTO M_REPORT (COMPANY_ID,SHIP_ID"

                    'レコード数
                    For shtIdx As Short = 0 To (DR.FieldCount - 1)

                        ' The header leaves out the same names that the value loop below skips.
                        Dim strColName As Object = DR.GetName(shtIdx)

                        Select Case strColName

                            ' REPORT_ID is left for the target to assign. The five attachment
                            ' columns are left out of the header entirely.
                            Case "COMPANY_ID", "SHIP_ID", "REPORT_ID", "ATTACHMENT1", "ATTACHMENT2", "ATTACHMENT3", "ATTACHMENT4", "ATTACHMENT5"

                            Case Else
                                strValue = strValue & "," & DR.GetName(shtIdx)

                        End Select

                    Next

                    strValue = strValue & ") VALUES ("

                End If

                'fixed
                INSTR = strValue

                'CompanyId
                INSTR = INSTR & m_COMPANYID.ToString & ","

                'ShipId
                INSTR = INSTR & lngShipId.ToString & ","

                ' The ids written first end with a comma, so the first loop value needs none.
                lngCnt = 0

                For shtColIdx As Short = 0 To (DR.FieldCount - 1)

                    Dim strColName = DR.GetName(shtColIdx)

                    Select Case strColName

                        Case "COMPANY_ID", "SHIP_ID", "REPORT_ID", "ATTACHMENT1", "ATTACHMENT2", "ATTACHMENT3", "ATTACHMENT4", "ATTACHMENT5"
                            '対象外

                        Case "EQUIP_CODE"
                            '最初の項目でない場合、前コンマ追加

                            If lngCnt > 0 Then
                                INSTR = INSTR & ", "
                            End If

                            ' Report equipment codes always pass through convEquipCode,
                            ' whatever the source kind.
                            INSTR = INSTR & "'" & chkEscapeString(convEquipCode(DR.Item("EQUIP_CODE"), m_CONVF, m_BOOK, m_TCOL)) & "'"

                            ' Counts EQUIP_CODE as a written value.
                            lngCnt = lngCnt + 1

                        Case Else

                            '最初の項目でない場合、前コンマ追加

                            If lngCnt > 0 Then
                                INSTR = INSTR & ", "
                            End If

                            Select Case DR.GetFieldType(shtColIdx).Name
                                Case "String"
                                    ' A null string is written as ''.
                                    If IsDBNull(DR.GetValue(shtColIdx)) Then
                                        INSTR = INSTR & "''"
                                    Else
                                        ' Escaped and quoted.
                                        strWork = chkEscapeString(DR.GetValue(shtColIdx))
                                        INSTR = INSTR & "'" & strWork & "'"
                                    End If

                                Case "DateTime"
                                    If IsDBNull(DR.GetValue(shtColIdx)) Then
                                        INSTR = INSTR & "NULL"
                                    Else
                                        ' Dates are quoted for both output types here. M_PLAN uses
                                        ' #...# for Access instead.
                                        INSTR = INSTR & "'" & Format(DR.GetValue(shtColIdx), "yyyy/MM/dd HH:mm:ss") & "'"
                                    End If

                                Case Else
                                    If IsDBNull(DR.GetValue(shtColIdx)) Then
                                        INSTR = INSTR & "0"
                                    Else
                                        ' Other non-null values are appended in their default
                                        ' string form.
                                        INSTR = INSTR & (DR.GetValue(shtColIdx))
                                    End If
                            End Select

                            lngCnt = lngCnt + 1

                    End Select

                Next

                INSTR = INSTR & ");"

                Call setCommandObj(CommandObj, Nothing, INSTR)

                ' Runs on the per-ship output.
                CommandObj.ExecuteNonQuery()
                lngCntl = lngCntl + 1
                RaiseEvent Response("M_REPORT Created [" & strShipCode & "] " + lngCntl.ToString)
                If lngCntl Mod 100 = 0 Then
                    Application.DoEvents()
                End If

            End While

            Call closeDataReaderOLEDB(DR)

            ' T_IMPORTLOG

            RaiseEvent Response("T_IMPORTLOG Created [" & strShipCode & "]")
            'Delete T_IMPORTLOG
            INSTR = "DELETE FROM T_IMPORTLOG WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_CODE='" & strShipCodeSql & "';"

            ' The log is keyed by company and ship code rather than ship id.
            Call setCommandObj(CommandObj, Nothing, INSTR)

            CommandObj.ExecuteNonQuery()

            'Create  T_IMPORTLOG
            INSTR = "SELECT * FROM T_IMPORTLOG;"
            ' Every row of the ship file's T_IMPORTLOG is copied, with no filter by ship.
            Call setCommandObjOLEDB(DAFTL, Nothing, INSTR)
            DR = setDataReaderOLEDB(DAFTL)
            strValue = ""


            While DR.Read = True

                If strValue = "" Then
                    'ヘッダー文字列
                    strValue = "INSERT INTO T_IMPORTLOG (COMPANY_ID"

                    'レコード数
                    For shtIdx As Short = 0 To (DR.FieldCount - 1)
                        Dim strColName As Object = DR.GetName(shtIdx)

                        Select Case strColName

                            ' SERIAL is left for the target. No SHIP_ID is written here, unlike
                            ' the history tables below.
                            Case "COMPANY_ID", "SERIAL"

                            Case Else
                                strValue = strValue & "," & DR.GetName(shtIdx)
                        End Select

                    Next

                    ' Only the company id comes before the copied values.
                    strValue = strValue & ") VALUES ("

                End If

                'fixed
                INSTR = strValue


                'CompanyId
                INSTR = INSTR & m_COMPANYID.ToString & ","

                'Skip Serial
                INSTR = INSTR & makeINSQueryValue(DR)

                INSTR = INSTR & ");"

                Call setCommandObj(CommandObj, Nothing, INSTR)

                CommandObj.ExecuteNonQuery()

            End While

            Call closeDataReaderOLEDB(DR)

            RaiseEvent Response("T_LTP_IMP_EXP_HISTORY [" & strShipCode & "]")
            ' T_LTP_IMP_EXP_HISTORY
            INSTR = "DELETE FROM T_LTP_IMP_EXP_HISTORY WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_ID=" & lngShipId & ";"

            ' Clears the ship's LTP history in the output.
            Call setCommandObj(CommandObj, Nothing, INSTR)

            CommandObj.ExecuteNonQuery()

            ' Read in SERIAL order, so the rows are inserted in their source order. SERIAL itself
            ' is left for the target.
            INSTR = "SELECT * FROM T_LTP_IMP_EXP_HISTORY ORDER BY SERIAL;"

            Call setCommandObjOLEDB(DAFTL, Nothing, INSTR)
            DR = setDataReaderOLEDB(DAFTL)
            strValue = ""


            While DR.Read = True

                If strValue = "" Then
                    'ヘッダー文字列
                    strValue = "INSERT INTO T_LTP_IMP_EXP_HISTORY (COMPANY_ID,SHIP_ID"

                    'レコード数
                    For shtIdx As Short = 0 To (DR.FieldCount - 1)

                        Dim strColName As Object = DR.GetName(shtIdx)

                        Select Case strColName

                            ' The company and ship ids come from this run, not from the source
                            ' row.
                            Case "COMPANY_ID", "SHIP_ID", "SERIAL"

                            Case Else
                                strValue = strValue & "," & DR.GetName(shtIdx)

                        End Select

                    Next

                    strValue = strValue & ") VALUES ("

                End If

                'fixed
                INSTR = strValue

                'CompanyId
                INSTR = INSTR & m_COMPANYID.ToString & ","

                'ShipId
                INSTR = INSTR & lngShipId.ToString & ","

                INSTR = INSTR & makeINSQueryValue(DR)

                INSTR = INSTR & ");"

                Call setCommandObj(CommandObj, Nothing, INSTR)

                CommandObj.ExecuteNonQuery()

            End While

            Call closeDataReaderOLEDB(DR)

            RaiseEvent Response("T_OVERDUE_RATE [" & strShipCode & "]")
            ' T_OVERDUE_RATE
            INSTR = "DELETE FROM T_OVERDUE_RATE WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_ID=" & lngShipId & ";"

            ' Clears the ship's overdue rates in the output.
            Call setCommandObj(CommandObj, Nothing, INSTR)

            CommandObj.ExecuteNonQuery()

            ' Read in SERIAL order, like the LTP history.
            INSTR = "SELECT * FROM T_OVERDUE_RATE ORDER BY SERIAL;"

            Call setCommandObjOLEDB(DAFTL, Nothing, INSTR)
            DR = setDataReaderOLEDB(DAFTL)
            strValue = ""

            While DR.Read = True

                If strValue = "" Then
                    'ヘッダー文字列
                    strValue = "INSERT INTO T_OVERDUE_RATE (COMPANY_ID,SHIP_ID"

                    'レコード数
                    For shtIdx As Short = 0 To (DR.FieldCount - 1)

                        Dim strColName As Object = DR.GetName(shtIdx)

                        Select Case strColName

                            ' SERIAL is dropped, and the ids are written first from m_COMPANYID
                            ' and lngShipId.
                            Case "COMPANY_ID", "SHIP_ID", "SERIAL"

                            Case Else
                                strValue = strValue & "," & DR.GetName(shtIdx)

                        End Select

                    Next

                    strValue = strValue & ") VALUES ("

                End If

                'fixed
                INSTR = strValue

                'CompanyId
                INSTR = INSTR & m_COMPANYID.ToString & ","

                'ShipId
                INSTR = INSTR & lngShipId.ToString & ","

                INSTR = INSTR & makeINSQueryValue(DR)

                INSTR = INSTR & ");"

                Call setCommandObj(CommandObj, Nothing, INSTR)

                CommandObj.ExecuteNonQuery()

            End While

            Call closeDataReaderOLEDB(DR)

            RaiseEvent Response("T_WR_IMP_EXP_HISTORY [" & strShipCode & "]")
            ' T_WR_IMP_EXP_HISTORY
            INSTR = "DELETE FROM T_WR_IMP_EXP_HISTORY WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_ID=" & lngShipId & ";"

            ' Clears the ship's WR history in the output.
            Call setCommandObj(CommandObj, Nothing, INSTR)

            CommandObj.ExecuteNonQuery()

            ' Read in SERIAL order. The copy follows the same pattern as the two history tables
            ' above.
            INSTR = "SELECT * FROM T_WR_IMP_EXP_HISTORY ORDER BY SERIAL;"

            Call setCommandObjOLEDB(DAFTL, Nothing, INSTR)
            DR = setDataReaderOLEDB(DAFTL)

            strValue = ""

            While DR.Read = True

                If strValue = "" Then
                    'ヘッダー文字列
                    strValue = "INSERT INTO T_WR_IMP_EXP_HISTORY (COMPANY_ID,SHIP_ID"

                    'レコード数
                    For shtIdx As Short = 0 To (DR.FieldCount - 1)

                        Dim strColName As Object = DR.GetName(shtIdx)

                        Select Case strColName

                            ' The same three names are skipped as in the other history tables.
                            Case "COMPANY_ID", "SHIP_ID", "SERIAL"

                            Case Else
                                strValue = strValue & "," & DR.GetName(shtIdx)

                        End Select

                    Next

                    strValue = strValue & ") VALUES ("

                End If

                'fixed
                INSTR = strValue

                'CompanyId
                INSTR = INSTR & m_COMPANYID.ToString & ","

                'ShipId
                INSTR = INSTR & lngShipId.ToString & ","

                INSTR = INSTR & makeINSQueryValue(DR)

                INSTR = INSTR & ");"

                Call setCommandObj(CommandObj, Nothing, INSTR)

                CommandObj.ExecuteNonQuery()

            End While

            Call closeDataReaderOLEDB(DR)

            RaiseEvent Response("M_EQUIP_CONV Created [" & strShipCode & "]")
            'M_EQUIP_CONV
            INSTR = "DELETE FROM M_EQUIP_CONV WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_ID=" & lngShipId & " AND DORLELIO_USE=TRUE AND SPICS_USE=FALSE;"

            ' The same delete-and-reset as for M_EQUIPMENT, applied to this ship's M_EQUIP_CONV
            ' rows on the main target.
            Call setCommandObj(CMD, Nothing, INSTR)

            CMD.ExecuteNonQuery()

            INSTR = "UPDATE M_EQUIP_CONV SET DORLELIO_USE=FALSE WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_ID=" & lngShipId & ";"

            Call setCommandObj(CMD, Nothing, INSTR)

            CMD.ExecuteNonQuery()

            ' The table is looked for in the same system database file that DBACCESS was
            ' opened on, and it is read through DBACCESS.
            If MDBTableExists(If(File.Exists(m_InPath & "\DORLELIO_SystemDB.mdb"), m_InPath & "\DORLELIO_SystemDB.mdb", m_InPath & "\ADMAXC_DB.mdb"), "M_EQUIP_CONV") = True Then

                ' Resets the progress counter for this ship's conversion rows.
                lngCntl = 0

                'Equipment
                INSTR = "SELECT * FROM M_EQUIP_CONV WHERE SHIP_ID=" & DRI.Item("SHIP_ID") & " AND DORLELIO_USE=TRUE ORDER BY DEPT_CODE, CONV_ID;"


                ' Reads from the system database, filtered by the source SHIP_ID and limited to
                ' rows marked DORLELIO_USE.
                Call setCommandObjOLEDB(DAFTR, DBACCESS, INSTR)
                DR = setDataReaderOLEDB(DAFTR)

                ' Cleared once per ship. The header is built only when the first insert is needed.
                strValue = ""

                While DR.Read = True

                    INSTR = "SELECT COUNT(*) FROM M_EQUIP_CONV "
                    ' Rows are matched on company, target ship id, EQUIP_CODE and DEPT_CODE, as
                    ' for equipment.
                    INSTR = INSTR & "WHERE COMPANY_ID=" & m_COMPANYID.ToString & " AND SHIP_ID=" & lngShipId.ToString & " AND EQUIP_CODE='" & chkEscapeString(DR.Item("EQUIP_CODE").ToString()) & "' AND DEPT_CODE='" & chkEscapeString(DR.Item("DEPT_CODE").ToString()) & "';"

                    Call setCommandObj(CMD, Nothing, INSTR)

                    '存在一致がなければＩｎｓｅｒｔ
                    If CMD.ExecuteScalar > 0 Then
                        ' Custom code and application flag are only overwritten when the
                        ' source has a value, so a null never clears an existing entry.
                        INSTR = "UPDATE M_EQUIP_CONV SET DORLELIO_USE=" & IIf(DR.Item("DORLELIO_USE"), "TRUE", "FALSE") & " "

                        If Not IsDBNull(DR.Item("CUSTOM_EQUIP_CODE")) Then
                            ' Escaped before it is quoted.
                            Dim objCustomCode As Object = chkEscapeString(DR.Item("CUSTOM_EQUIP_CODE"))
                            INSTR = INSTR & (",CUSTOM_EQUIP_CODE='" & objCustomCode & "'" & " ")
                        End If

                        If Not IsDBNull(DR.Item("APPLICATION_FLAG")) Then
                            Dim objAppFlag As Object = chkEscapeString(DR.Item("APPLICATION_FLAG"))
                            INSTR = INSTR & (" ,APPLICATION_FLAG='" & objAppFlag & "'" & " ")
                        End If

                        ' The match keys are escaped the same way as in the count above.
                        INSTR = INSTR & "WHERE COMPANY_ID=" & m_COMPANYID.ToString & " AND SHIP_ID=" & lngShipId.ToString & " AND EQUIP_CODE='" & chkEscapeString(DR.Item("EQUIP_CODE").ToString()) & "' AND DEPT_CODE='" & chkEscapeString(DR.Item("DEPT_CODE").ToString()) & "';"


                        Call setCommandObj(CMD, Nothing, INSTR)

                        ' Runs on the main target through CMD.
                        CMD.ExecuteNonQuery()

                    Else
                        ' The insert header is built from the first row that needs an insert.
                        ' CONV_ID is skipped so the target assigns it, and DORLELIO_USE is written
                        ' explicitly first.
                        If strValue = "" Then
                            'ヘッダー文字列
                            strValue = "INSERT INTO M_EQUIP_CONV (COMPANY_ID,SHIP_ID,DORLELIO_USE"

                            'レコード数
                            For shtIdx As Short = 0 To (DR.FieldCount - 1)

                                Dim strColName As Object = DR.GetName(shtIdx)

                                Select Case strColName

                                    ' CONV_ID is assigned by the target. DORLELIO_USE is already
                                    ' third in the list, so it is skipped here too.
                                    Case "COMPANY_ID", "SHIP_ID", "DORLELIO_USE", "CONV_ID"

                                    Case Else
                                        strValue = strValue & "," & DR.GetName(shtIdx)

                                End Select

                            Next

                            strValue = strValue & ") VALUES ("

                        End If

                        'fixed
                        INSTR = strValue

                        'CompanyId
                        INSTR = INSTR & m_COMPANYID.ToString & ","

                        'ShipId
                        INSTR = INSTR & lngShipId.ToString & ","


                        'CONV_ID(AUTO)
                        INSTR = INSTR & IIf(DR.Item("DORLELIO_USE"), "TRUE", "FALSE") & ","
                        ' makeINSQueryValue has to give the values for the header columns after
                        ' DORLELIO_USE, in the same order.
                        INSTR = INSTR & makeINSQueryValue(DR)

                        INSTR = INSTR & ");"

                        Call setCommandObj(CMD, Nothing, INSTR)

                        ' Inserted through CMD on the main target, like the update.
                        CMD.ExecuteNonQuery()

                    End If
                    lngCntl = lngCntl + 1
                    ' Counts each source row, whether it was updated or inserted.
                    RaiseEvent Response("M_EQUIP_CONV Created [" & strShipCode & "] " + lngCntl.ToString)

                    If lngCntl Mod 100 = 0 Then
                        Application.DoEvents()
                    End If

                End While

                ' Closed inside the If, on the only path that opens it.
                Call closeDataReaderOLEDB(DR)

            End If

            RaiseEvent Response("M_CODE_CONV Created [" & strShipCode & "]")
            'Code conv
            INSTR = "DELETE FROM M_CODE_CONV WHERE COMPANY_ID=" & m_COMPANYID & " AND SHIP_ID=" & lngShipId & ";"

            ' Runs on the per-ship output.
            Call setCommandObj(CommandObj, Nothing, INSTR)

            CommandObj.ExecuteNonQuery()
            ' Old code conversions are always deleted. New ones are copied only when the input
            ' folder holds a PMSC_DB_ file with this table, and they are read through the ship
            ' connection opened above.
            If MDBTableExists(m_InPath & "\PMSC_DB_" & strShipCode & ".mdb", "M_CODE_CONV") = True Then

                ' Reads every row of the ship source's M_CODE_CONV.
                INSTR = "SELECT * FROM M_CODE_CONV ORDER BY DEPT_CODE, EQUIP_CODE, ITEM_CODE;"


                '***************************************************************************
                Call setCommandObjOLEDB(DAFTL, Nothing, INSTR)
                '***************************************************************************

                DR = setDataReaderOLEDB(DAFTL)

                ' Cleared so the header is built from this table.
                strValue = ""

                While DR.Read = True

                    If strValue = "" Then
                        'ヘッダー文字列
                        strValue = "INSERT INTO M_CODE_CONV (COMPANY_ID,SHIP_ID"

                        'レコード数
                        For shtIdx As Short = 0 To (DR.FieldCount - 1)

                            Dim strColName As Object = DR.GetName(shtIdx)

                            Select Case strColName

                                ' CONV_ID is left for the target to assign.
                                Case "COMPANY_ID", "SHIP_ID", "CONV_ID"

                                Case Else
                                    strValue = strValue & "," & DR.GetName(shtIdx)

                            End Select

                        Next

                        strValue = strValue & ") VALUES ("

                    End If

                    'fixed
                    INSTR = strValue

                    'CompanyId
                    INSTR = INSTR & m_COMPANYID.ToString & ","

                    'ShipId
                    INSTR = INSTR & lngShipId.ToString & ","

                    ' The values follow the same column order as the header.
                    INSTR = INSTR & makeINSQueryValue(DR)

                    INSTR = INSTR & ");"

                    Call setCommandObj(CommandObj, Nothing, INSTR)

                    CommandObj.ExecuteNonQuery()
                End While

                ' Closed before the ship's connections are closed.
                Call closeDataReaderOLEDB(DR)

            End If


            ' Each ship's source file and output connection are closed before the next ship is opened.
            Call closeDatabaseOLEDB(DBFlagAccess)

            ' Closes this ship's output connection.
            Call closeDatabase(CMDP)
            ' Set to Nothing, so the close after the loop is not given a connection that was
            ' already closed here.
            CMDP = Nothing

            ' End marker for this ship in the trace log.
            WriteTraceLog("Create_DORLELIO_DB : [" & strShipCode & "] End " & Format(Now, "yyyy/MM/dd HH:mm:ss"), Nothing)

        End While

        ' Closed after the loop, since it fed every ship.
        Call closeDataReaderOLEDB(DRI)

        Call subDispose(CmdSelOLEDB)

        ' DAFTL is disposed once, after the last ship. Each iteration only binds it again.
        Call subDispose(DAFTL)

        ' Closed only after the M_SHIP reader on it has been closed.
        Call closeDatabaseOLEDB(DBACCESS)

        Call subDispose(CMD)

        ' Disposed once after the loop, although its connection changed with each ship.
        Call subDispose(CommandObj)


        Call closeDatabase(CMDP)

        ' The main target connection is closed last, after its commands.
        Call closeDatabase(ConnectionObj)


        ' Final progress message before returning.
        RaiseEvent Response("End DBConv")
        ' Reaching here means every ship with a database file was processed. Ships without one
        ' were skipped without error.
        bolRet = True

        ' True means the system tables were copied and every ship found in M_SHIP was either
        ' handled or skipped.
        Return bolRet


    End Function

#End Region

End Class
