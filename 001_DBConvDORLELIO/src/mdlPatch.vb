''' <summary>
''' Brings existing databases up to the current schema by adding only what is missing: AlterTableMDB
''' patches the system database over OLE DB with Access-style DDL, and AlterTable patches the ship
''' database with MySQL DDL. Both follow the same path. They open a connection, check each column
''' through HasField (or a table through isExistsTableMDB), queue the needed statements into a
''' 70-slot array, then run the queue in order and close the connection. A failing statement is
''' written to the console and skipped, so it does not stop the rest. Apart from the CREATE TABLE IF
''' NOT EXISTS, which AlterTable always queues, a second run queues only what is still absent.
''' </summary>
Module mdlPatch
    ''' <summary>
    ''' Falls back to the global system-database connection string when the caller passes none.
    ''' </summary>
    Public Sub AlterTableMDB(Optional ByVal p_strConn As String = "")
        If p_strConn = "" Then p_strConn = glbCNN_SYSDB
        Dim l_objConn As Object = Nothing
        Dim l_objCmd As Object = Nothing
        ' Holds up to 70 statements; l_intCnt is both the next free slot and, at the end, the
        ' number of slots to run. The worst case here queues 43 (15 flags × 2, six more columns ×
        ' 2, one CREATE TABLE), which fits.
        Dim l_strSQL() As String = {"", "", "", "", "", "", "", "", "", "",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "", "", "", "", "", "", "", "", "", ""}
        Dim l_intCnt As Short = 0
        Dim l_intCtr_i As Short
        Dim i As Short


        l_objConn = openDatabaseOLEDB(p_strConn)
        ' Binds the command to the open connection before any statement text exists; the run loop
        ' later supplies each statement in turn.
        setCommandObjOLEDB(l_objCmd, l_objConn, "")


        'M_COMPANY
        '2013.12.10カラム追加
        For l_intCtr_i = 1 To 15

            ' Checks SYSTEM_FLAG1 through SYSTEM_FLAG15 one at a time, so a database that already
            ' has some of the flags gets only the missing ones.
            If HasField(l_objConn, "M_COMPANY", "SYSTEM_FLAG" + l_intCtr_i.ToString) = False Then

                ' Each missing column queues two statements in this order: the ADD must run before
                ' the SET DEFAULT, which fails (and is only logged) if the column does not exist
                ' yet.
                l_strSQL(l_intCnt) = "ALTER TABLE M_COMPANY ADD COLUMN SYSTEM_FLAG" + l_intCtr_i.ToString + " BIT ;"
                l_intCnt = l_intCnt + 1
                l_strSQL(l_intCnt) = "ALTER TABLE M_COMPANY ALTER SYSTEM_FLAG" + l_intCtr_i.ToString + " SET DEFAULT False ;"
                l_intCnt = l_intCnt + 1

            End If

        Next

        If HasField(l_objConn, "M_COMPANY", "ADDRESS") = False Then

            l_strSQL(l_intCnt) = "ALTER TABLE M_COMPANY ADD COLUMN ADDRESS TEXT(255) ;"
            l_intCnt = l_intCnt + 1
            ' The doubled quotes in the VB literal put "" into the SQL text, giving an
            ' empty-string default.
            l_strSQL(l_intCnt) = "ALTER TABLE M_COMPANY ALTER ADDRESS SET DEFAULT """" ;"
            l_intCnt = l_intCnt + 1

        End If

        If HasField(l_objConn, "M_COMPANY", "TEL") = False Then

            l_strSQL(l_intCnt) = "ALTER TABLE M_COMPANY ADD COLUMN TEL TEXT(50) ;"
            l_intCnt = l_intCnt + 1
            l_strSQL(l_intCnt) = "ALTER TABLE M_COMPANY ALTER TEL SET DEFAULT """" ;"
            l_intCnt = l_intCnt + 1

        End If

        If HasField(l_objConn, "M_COMPANY", "FAX") = False Then

            l_strSQL(l_intCnt) = "ALTER TABLE M_COMPANY ADD COLUMN FAX TEXT(50) ;"
            l_intCnt = l_intCnt + 1
            l_strSQL(l_intCnt) = "ALTER TABLE M_COMPANY ALTER FAX SET DEFAULT """" ;"
            l_intCnt = l_intCnt + 1

        End If

        '2013.12.17 Add MM_EQUIPMENTにカラム追加
        If HasField(l_objConn, "MM_EQUIPMENT", "SEG") = False Then

            l_strSQL(l_intCnt) = "ALTER TABLE MM_EQUIPMENT ADD COLUMN SEG SMALLINT;"
            l_intCnt = l_intCnt + 1
            l_strSQL(l_intCnt) = "ALTER TABLE MM_EQUIPMENT ALTER SEG SET DEFAULT 0 ;"
            l_intCnt = l_intCnt + 1

        End If

        'M_PERSON
        '2014.01.09カラム追加
        If HasField(l_objConn, "M_PERSON", "DEPT_CODE") = False Then

            l_strSQL(l_intCnt) = "ALTER TABLE M_PERSON ADD COLUMN DEPT_CODE TEXT(1) NOT NULL ;"
            l_intCnt = l_intCnt + 1
            l_strSQL(l_intCnt) = "ALTER TABLE M_PERSON ALTER DEPT_CODE SET DEFAULT """" ;"
            l_intCnt = l_intCnt + 1

        End If

        '2014.01.09 Add 乗組員テーブルにピックアップカラム追加
        If HasField(l_objConn, "M_PERSON", "PIC_CODE") = False Then

            l_strSQL(l_intCnt) = "ALTER TABLE M_PERSON ADD COLUMN PIC_CODE TEXT(1) NOT NULL ;"
            l_intCnt = l_intCnt + 1
            l_strSQL(l_intCnt) = "ALTER TABLE M_PERSON ALTER PIC_CODE SET DEFAULT """" ;"
            l_intCnt = l_intCnt + 1

        End If

        'M_EQUIP_CONV
        '2014.01.29テーブル追加
        If isExistsTableMDB(p_strConn, "M_EQUIP_CONV") = False Then

            ' Table existence is checked through the connection string, not the open connection.
            ' The whole CREATE TABLE is built up in one slot and counted once at the end; COUNTER
            ' makes CONV_ID an auto-numbered primary key.
            l_strSQL(l_intCnt) = "CREATE TABLE M_EQUIP_CONV ("

            l_strSQL(l_intCnt) &= "COMPANY_ID INT NOT NULL, "
            l_strSQL(l_intCnt) &= "SHIP_ID INT NOT NULL, "
            l_strSQL(l_intCnt) &= "DEPT_CODE VARCHAR(1) NOT NULL, "

            l_strSQL(l_intCnt) &= "CONV_ID COUNTER PRIMARY KEY, "

            l_strSQL(l_intCnt) &= "Equip_Code VARCHAR(8) NOT NULL, "
            l_strSQL(l_intCnt) &= "CUSTOM_Equip_Code VARCHAR(8) NOT NULL, "
            l_strSQL(l_intCnt) &= "DORLELIO_USE YESNO DEFAULT NO, "
            l_strSQL(l_intCnt) &= "SPICS_USE YESNO DEFAULT NO, "
            l_strSQL(l_intCnt) &= "APPLICATION_FLAG VARCHAR(2) DEFAULT """");"
            l_intCnt = l_intCnt + 1

        End If

        'SQL実行
        For i = 0 To l_intCnt - 1

            ' Slots run in the order they were queued; unfilled entries still hold "" and are
            ' skipped.
            If l_strSQL(i) <> "" Then

                '2013.12.09 ログ出力
                mdlDBCtl.setCommandObjOLEDB(l_objCmd, Nothing, l_strSQL(i))

                Try
                    ' Any failure is printed with its slot index and swallowed, so later
                    ' statements still run.
                    l_objCmd.ExecuteNonQuery()
                Catch ex As Exception
                    Console.WriteLine("AlterTableMDB()-1 {0}: [エラースルー] {1}", i.ToString, ex.Message)
                End Try

            End If

        Next

        ' Cleanup happens only after every queued statement has been tried.
        closeDatabaseOLEDB(l_objConn)
        subDispose(l_objCmd)

    End Sub

    Public Sub AlterTable(Optional ByVal p_strConn As String = "")
        ' Defaults to the global ship-database connection string; the statements below use MySQL
        ' syntax ('' defaults, MEDIUMTEXT, AUTO_INCREMENT, CHARSET).
        If p_strConn = "" Then p_strConn = glbCNN_SHPDB
        Dim l_objConn As Object = Nothing
        Dim l_objCmd As Object = Nothing
        Dim l_strSQL() As String = {"", "", "", "", "", "", "", "", "", "",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "", "", "", "", "", "", "", "", "", "",
                                    "", "", "", "", "", "", "", "", "", ""}
        Dim l_intCnt As Short = 0
        Dim l_intCtr_i As Short

        l_objConn = openDatabase(p_strConn)
        setCommandObj(l_objCmd, l_objConn, "")

        '2016.04.06 START 追加テーブル用ALTER文 (SPICS飛び)
        If HasField(l_objConn, "M_PLAN", "EXT_JOB_TYPE") = False Then
            ' The column check uses the bare table name, while the ALTER names dorlelio_db.M_PLAN
            ' explicitly.
            l_strSQL(l_intCnt) = "ALTER TABLE dorlelio_db.M_PLAN ADD COLUMN EXT_JOB_TYPE VARCHAR(32) DEFAULT '' ;"
            l_intCnt = l_intCnt + 1
        End If
        If HasField(l_objConn, "M_REPORT", "EXT_JOB_TYPE") = False Then
            l_strSQL(l_intCnt) = "ALTER TABLE dorlelio_db.M_REPORT ADD COLUMN EXT_JOB_TYPE VARCHAR(32) DEFAULT '' ;"
            l_intCnt = l_intCnt + 1
        End If

        If HasField(l_objConn, "M_REPORT", "ATTACHMENT_HQS") = False Then
            l_strSQL(l_intCnt) = "ALTER TABLE dorlelio_db.M_REPORT ADD COLUMN ATTACHMENT_HQS MEDIUMTEXT;"
            l_intCnt = l_intCnt + 1
        End If

        '2017.05.10 フリー項目追加
        If HasField(l_objConn, "M_REPORT", "FREE_NAME") = False Then
            l_strSQL(l_intCnt) = "ALTER TABLE dorlelio_db.M_REPORT ADD COLUMN FREE_NAME VARCHAR(255) DEFAULT '' ;"
            l_intCnt = l_intCnt + 1
        End If

        ' Queued every time. IF NOT EXISTS makes it a no-op on later runs. The table name has no
        ' schema, so the table lands in the connection's default database, while the ALTERs name
        ' dorlelio_db.
        l_strSQL(l_intCnt) = "CREATE TABLE IF NOT EXISTS M_CODE_CONV ("
        l_strSQL(l_intCnt) &= "COMPANY_ID INT NOT NULL DEFAULT 1, "
        l_strSQL(l_intCnt) &= "SHIP_ID INT NOT NULL DEFAULT 1, "
        l_strSQL(l_intCnt) &= "DEPT_CODE VARCHAR(1) NOT NULL DEFAULT '', "
        l_strSQL(l_intCnt) &= "CONV_ID INT AUTO_INCREMENT NOT NULL PRIMARY KEY , "
        l_strSQL(l_intCnt) &= "EQUIP_CODE VARCHAR(8) NOT NULL DEFAULT '', "
        l_strSQL(l_intCnt) &= "ITEM_CODE VARCHAR(3) NOT NULL DEFAULT '', "
        l_strSQL(l_intCnt) &= "CUSTOM_EQUIP_CODE VARCHAR(8) NOT NULL DEFAULT '', "
        l_strSQL(l_intCnt) &= "CUSTOM_ITEM_CODE VARCHAR(3) NOT NULL DEFAULT '', "
        l_strSQL(l_intCnt) &= "APPLICATION_FLAG VARCHAR(1) DEFAULT '') CHARSET=cp932;"
        l_intCnt = l_intCnt + 1

        'SQL実行
        For l_intCtr_i = 0 To l_intCnt - 1

            ' Same run-and-log loop as AlterTableMDB, but through the non-OLE DB command helper.
            If l_strSQL(l_intCtr_i) <> "" Then

                '2013.12.09 ログ出力
                mdlDBCtl.setCommandObj(l_objCmd, Nothing, l_strSQL(l_intCtr_i))

                Try
                    l_objCmd.ExecuteNonQuery()
                Catch ex As Exception
                    Console.WriteLine("AlterTable()-1 {0}: [エラースルー] {1}", l_intCtr_i.ToString, ex.Message)
                End Try

            End If

        Next

        closeDatabase(l_objConn)
        subDispose(l_objCmd)

    End Sub

    '2013.12.10 Add 空のフィールドがある場合
    Private Function HasField(ByVal p_conn As Object, ByVal p_strTableName As String, ByVal p_strFieldName As String) As Boolean
        Dim l_datetable As DataTable
        Dim i As Short
        Dim l_boIs_exist As Boolean = False

        ' The third restriction filters the Columns schema by table name, with catalog and schema
        ' left open, so one row comes back per column. A table that does not exist yields no rows
        ' and therefore False.
        l_datetable = p_conn.GetSchema("Columns", New String() {Nothing, Nothing, p_strTableName})
        For i = 0 To l_datetable.Rows.Count - 1

            ' Stops at the first row whose COLUMN_NAME equals the requested name.
            If l_datetable.Rows(i).Item("COLUMN_NAME").ToString = p_strFieldName Then
                l_boIs_exist = True
                Exit For
            End If
        Next
        ' Assigning to the function name sets the value it returns.
        HasField = l_boIs_exist


    End Function


End Module
