' Cleans up equipment and maintenance-plan records for the current company and ship.
' deleteEquipmentByCode and deletePlanByCode remove one equipment's rows from the equipment, plan,
' report and code-conversion tables. gcEquipment and gcPlan walk the local records, check each one
' against the import database over OLE DB, and disable or delete those no longer found there.
' exportCustomConvertTable copies the two conversion tables into a destination command, and
' deleteCustomConvertTable prunes those tables and resets their flags. Most statements filter on
' glbCompanyID and glbAppInfo.SHIP_ID, and glbAppInfo.INIT_DEPT = 0 turns each department test on
' 'E' into its negation.
Option Strict Off
Option Explicit On

Partial Module mdlMenuTab

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' SQL literal; for example
    ''' O'RING becomes O''RING. No other character is rewritten.
    ''' </summary>
    Private Function sqlLiteral(ByVal aValue As String) As String
        Return Replace(aValue, "'", "''")
    End Function

    ''' <summary>
    ''' Deletes one equipment row by code in the current company and ship, then cascades through
    ''' deletePlanByCode with the same command. That one command object must therefore run
    ''' statements against M_EQUIPMENT as well as the plan, report and code-conversion tables.
    ''' </summary>
    Public Sub deleteEquipmentByCode(ByRef aCommand As Object, ByVal aEquipcode As String)

        Dim sSQL As String

        sSQL = "DELETE FROM M_EQUIPMENT "
        sSQL = sSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        sSQL = sSQL & "AND EQUIP_CODE='" & sqlLiteral(aEquipcode) & "';"
        If (glbAppInfo.INIT_DEPT = 0) Then
            ' With INIT_DEPT = 0 the "DEPT_CODE='E'" test becomes "DEPT_CODE<>'E'", so the filter
            ' selects every department except E. Any new "DEPT_CODE='E'" text added to this statement is
            ' flipped the same way.
            sSQL = Replace(sSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        End If
        setCommandObj(aCommand, Nothing, sSQL)
        log.InfoFormat("[DB] {0}", sSQL)
        aCommand.ExecuteNonQuery()

        ' Passes the raw code because deletePlanByCode doubles quotes itself; escaping it here
        ' first would double them twice.
        deletePlanByCode(aCommand, aEquipcode)

    End Sub

    ''' <summary>
    ''' Removes plan, report and code-conversion rows for one equipment code. With aItemcode left
    ''' empty every item of that equipment is removed, otherwise only that item. Returns without
    ''' doing anything when aCommand is Nothing or aEquipcode is empty, so an empty code never
    ''' widens the filter.
    ''' </summary>
    Public Sub deletePlanByCode(ByRef aCommand As Object, ByVal aEquipcode As String, Optional ByVal aItemcode As String = "")

        Dim sSQL As String

        If (aCommand Is Nothing) Then
            Exit Sub
        End If

        If aEquipcode = "" Then
            Exit Sub
        End If

        ' Both parameters are ByVal, so escaping them in place leaves the caller's strings
        ' unchanged. An empty item code stays empty and still selects the all-items branch.
        aEquipcode = sqlLiteral(aEquipcode)
        aItemcode = sqlLiteral(aItemcode)

        ' 計画
        sSQL = "DELETE FROM M_PLAN "
        sSQL = sSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' AND EQUIP_CODE='" & aEquipcode & "' "
        If (aItemcode <> "") Then
            sSQL = sSQL & "AND ITEM_CODE='" & aItemcode & "';"
        Else
            sSQL = sSQL & ";"
        End If
        If (glbAppInfo.INIT_DEPT = 0) Then
            sSQL = Replace(sSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        End If
        setCommandObj(aCommand, Nothing, sSQL)
        log.InfoFormat("[DB] {0}", sSQL)
        aCommand.ExecuteNonQuery()

        ' 日誌
        sSQL = "DELETE FROM M_REPORT "
        ' M_REPORT has no department condition, so these rows are removed by equipment and item
        ' alone and INIT_DEPT has no effect on this statement.
        sSQL = sSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND EQUIP_CODE='" & aEquipcode & "' "
        If (aItemcode <> "") Then
            sSQL = sSQL & "AND ITEM_CODE='" & aItemcode & "';"
        Else
            sSQL = sSQL & ";"
        End If
        setCommandObj(aCommand, Nothing, sSQL)
        log.InfoFormat("[DB] {0}", sSQL)
        aCommand.ExecuteNonQuery()

        ' 点検項目有効設定
        sSQL = "DELETE FROM M_CODE_CONV "
        sSQL = sSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' AND EQUIP_CODE='" & aEquipcode & "' "
        If (aItemcode <> "") Then
            sSQL = sSQL & "AND ITEM_CODE='" & aItemcode & "';"
        Else
            sSQL = sSQL & ";"
        End If
        If (glbAppInfo.INIT_DEPT = 0) Then
            sSQL = Replace(sSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        End If
        setCommandObj(aCommand, Nothing, sSQL)
        log.InfoFormat("[DB] {0}", sSQL)
        aCommand.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Disables equipment that no longer exists in the import database, then purges equipment rows
    ''' that neither DORLELIO_USE nor SPICS_USE keeps. aCommandCommon runs the equipment and
    ''' equipment-conversion changes, and aCommandShip runs the plan cascade. If either command is
    ''' Nothing, nothing happens.
    ''' </summary>
    Public Sub gcEquipment(ByRef aCommandCommon As Object, ByRef aCommandShip As Object)

        Dim cnPMSIMP As Object
        Dim cnDORLELIO As Object
        Dim adoxConvert As Object
        Dim adoSrc1 As Object
        Dim adoSrc2 As Object
        Dim objADOX As Object
        Dim objSQL As Object
        Dim sSQL As String

        If (aCommandCommon Is Nothing) Then
            Exit Sub
        End If
        If (aCommandShip Is Nothing) Then
            Exit Sub
        End If

        adoxConvert = Nothing
        ' Opens two connections of its own: the import database over OLE DB for the existence
        ' checks, and the system database for reading the candidate rows. Both are closed before
        ' the final purge, which runs on aCommandCommon.
        cnPMSIMP = openDatabaseOLEDB(glbCNN_IMPDB)
        setCommandObjOLEDB(adoxConvert, cnPMSIMP, "")

        adoSrc2 = Nothing
        cnDORLELIO = openDatabase(glbCNN_SYSDB)
        setCommandObj(adoSrc2, cnDORLELIO, "")

        sSQL = "SELECT * FROM M_EQUIPMENT WHERE DORLELIO_USE=TRUE AND DEPT_CODE='E' AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & ";"
        If (glbAppInfo.INIT_DEPT = 0) Then
            ' Replaces every "='E'" in the string; in this query that is only the department test.
            sSQL = Replace(sSQL, "='E'", "<>'E'")
        End If
        setCommandObj(adoSrc2, Nothing, sSQL)
        objADOX = setDataReader(adoSrc2)

        If Not (objADOX Is Nothing) Then
            Try
                While objADOX.Read()

                    ' The import-side count filters only on department and equipment code, with no
                    ' company or ship condition. A result of zero means the equipment is gone from
                    ' the import data.
                    sSQL = "SELECT Count(*) FROM M_EQUIPMENT WHERE DORLELIO_USE=TRUE AND DEPT_CODE='E' AND EQUIP_CODE='" & sqlLiteral(DECODE_Str(objADOX.Item("EQUIP_CODE"), 0)) & "';"
                    If (glbAppInfo.INIT_DEPT = 0) Then
                        sSQL = Replace(sSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                    End If
                    setCommandObjOLEDB(adoxConvert, Nothing, sSQL)
                    If (adoxConvert.ExecuteScalar() = 0) Then

                        ' 機器
                        sSQL = "UPDATE M_EQUIPMENT SET DORLELIO_USE=FALSE "
                        ' Targets the single row by EQUIP_ID, so no company, ship or department
                        ' filter is needed here.
                        sSQL = sSQL & ("WHERE EQUIP_ID=" & NULLToZERO(objADOX.Item("EQUIP_ID")) & ";")
                        setCommandObj(aCommandCommon, Nothing, sSQL)
                        log.InfoFormat("[DB] {0}", sSQL)
                        aCommandCommon.ExecuteNonQuery()

                        ' 点検実施項目設定
                        sSQL = "UPDATE M_EQUIP_CONV SET DORLELIO_USE=FALSE "
                        sSQL = sSQL & "WHERE DEPT_CODE='E' AND EQUIP_CODE='" & sqlLiteral(DECODE_Str(objADOX.Item("EQUIP_CODE"), 0)) & "' AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & ";"
                        If (glbAppInfo.INIT_DEPT = 0) Then
                            sSQL = Replace(sSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                        End If
                        setCommandObj(aCommandCommon, Nothing, sSQL)
                        log.InfoFormat("[DB] {0}", sSQL)
                        aCommandCommon.ExecuteNonQuery()

                        ' 計画
                        deletePlanByCode(aCommandShip, DECODE_Str(objADOX.Item("EQUIP_CODE"), 0))
                        Console.WriteLine("gcEquipment deletePlanByCode " & DECODE_Str(objADOX.Item("EQUIP_CODE"), 0))
                    End If

                End While
            Catch ex As Exception
                ' An exception on any row is logged and ends the loop early, leaving later rows
                ' unchecked. The reader and connections are still closed, and the purge below
                ' still runs.
                log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
            End Try

            closeDataReader(objADOX)
            subDispose(objADOX)
        End If
        closeDatabase(cnDORLELIO)
        subDispose(adoSrc2)
        closeDatabaseOLEDB(cnPMSIMP)
        subDispose(adoxConvert)

        ' 機器
        sSQL = "DELETE FROM M_EQUIPMENT "
        ' Runs after the loop, so equipment just switched to DORLELIO_USE=FALSE is deleted here
        ' too when SPICS_USE is also FALSE. For example, a row with DORLELIO_USE=TRUE and
        ' SPICS_USE=FALSE that is missing from the import data is first updated above and then
        ' removed here.
        sSQL = sSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        sSQL = sSQL & "AND DORLELIO_USE=FALSE AND SPICS_USE=FALSE;"
        If (glbAppInfo.INIT_DEPT = 0) Then
            sSQL = Replace(sSQL, "='E'", "<>'E'")
        End If
        setCommandObj(aCommandCommon, Nothing, sSQL)
        log.InfoFormat("[DB] {0}", sSQL)
        aCommandCommon.ExecuteNonQuery()

        ' Rows that survive the purge lose their 'PD' application flag; other flag values are left
        ' as they are.
        sSQL = "UPDATE M_EQUIPMENT SET APPLICATION_FLAG='' "
        sSQL = sSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        sSQL = sSQL & "AND APPLICATION_FLAG='PD';"
        If (glbAppInfo.INIT_DEPT = 0) Then
            sSQL = Replace(sSQL, "='E'", "<>'E'")
        End If
        setCommandObj(aCommandCommon, Nothing, sSQL)
        log.InfoFormat("[DB] {0}", sSQL)
        aCommandCommon.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Deletes plan items whose equipment and item code pair no longer exists in the import
    ''' database, reading candidates from the ship database. Only plans with a null or empty
    ''' EXT_JOB_TYPE are checked, so plans carrying any EXT_JOB_TYPE value are never removed here.
    ''' </summary>
    Public Sub gcPlan(ByRef aCommandShip As Object)

        Dim cnPMSIMP As Object
        Dim cnDORLELIO As Object
        Dim adoxConvert As Object
        Dim adoSrc1 As Object
        Dim adoSrc2 As Object
        Dim objADOX As Object
        Dim objSQL As Object
        Dim iWk As Integer
        Dim sSQL As String

        If (aCommandShip Is Nothing) Then
            Exit Sub
        End If

        adoxConvert = Nothing
        cnPMSIMP = openDatabaseOLEDB(glbCNN_IMPDB)
        setCommandObjOLEDB(adoxConvert, cnPMSIMP, "")

        iWk = glbAppInfo.INIT_DEPT
        adoSrc2 = Nothing
        cnDORLELIO = openDatabase(glbCNN_SHPDB)
        setCommandObj(adoSrc2, cnDORLELIO, "")
        sSQL = "SELECT * FROM M_PLAN WHERE DEPT_CODE='E' AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND (EXT_JOB_TYPE IS NULL OR EXT_JOB_TYPE='');"
        If (glbAppInfo.INIT_DEPT = 0) Then
            sSQL = Replace(sSQL, "='E'", "<>'E'")
        End If
        setCommandObj(adoSrc2, Nothing, sSQL)
        objADOX = setDataReader(adoSrc2)

        If Not (objADOX Is Nothing) Then
            Try
                While objADOX.Read()

                    ' Matches on department, equipment code and item code together. A plan for
                    ' item 01 of equipment X survives only if the import data has an X/01 row.
                    sSQL = "SELECT Count(*) FROM M_PLAN WHERE DEPT_CODE='E' AND EQUIP_CODE='" & sqlLiteral(DECODE_Str(objADOX.Item("EQUIP_CODE"), 0)) & "' AND ITEM_CODE='" & sqlLiteral(DECODE_Str(objADOX.Item("ITEM_CODE"), 0)) & "';"
                    If (glbAppInfo.INIT_DEPT = 0) Then
                        sSQL = Replace(sSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                    End If
                    setCommandObjOLEDB(adoxConvert, Nothing, sSQL)
                    If (adoxConvert.ExecuteScalar() = 0) Then
                        ' 計画
                        deletePlanByCode(aCommandShip, DECODE_Str(objADOX.Item("EQUIP_CODE"), 0), DECODE_Str(objADOX.Item("ITEM_CODE"), 0))
                        Console.WriteLine("gcPlan deletePlanByCode " & DECODE_Str(objADOX.Item("EQUIP_CODE"), 0) & " " & DECODE_Str(objADOX.Item("ITEM_CODE"), 0))
                    End If

                End While
            Catch ex As Exception
                ' As in gcEquipment, an error stops the scan but the reader and both connections
                ' are still closed. No purge step follows in this routine.
                log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
            End Try

            closeDataReader(objADOX)
            subDispose(objADOX)
        End If
        closeDatabase(cnDORLELIO)
        subDispose(adoSrc2)
        closeDatabaseOLEDB(cnPMSIMP)
        subDispose(adoxConvert)

    End Sub

    ''' <summary>
    ''' Copies the ship's equipment-conversion rows from aCommonSrc and code-conversion rows from
    ''' aShipSrc into aDst, with one INSERT per row. Each INSERT appends the output of makeINSQuery
    ''' for the current reader row to the table name. aDst is driven through setCommandObjOLEDB,
    ''' while the sources use setCommandObj.
    ''' </summary>
    Private Sub exportCustomConvertTable(ByRef aCommonSrc As Object, ByRef aShipSrc As Object, ByRef aDst As Object)

        Dim objADOX As Object
        Dim sSQL As String

        ' 機器の点検実施項目設定
        sSQL = "SELECT * FROM M_EQUIP_CONV WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E'"
        If (glbAppInfo.INIT_DEPT = 0) Then
            sSQL = Replace(sSQL, "='E'", "<>'E'")
        End If
        setCommandObj(aCommonSrc, Nothing, sSQL)
        objADOX = setDataReader(aCommonSrc)

        Try
            While objADOX.Read()

                sSQL = "INSERT INTO M_EQUIP_CONV "
                sSQL = sSQL & makeINSQuery(objADOX, 0, "")

                setCommandObjOLEDB(aDst, Nothing, sSQL)
                log.InfoFormat("[DB] {0}", sSQL)
                aDst.ExecuteNonQuery()
            End While
        Finally
            ' Closes the first reader even when an insert fails, which frees aCommonSrc; the
            ' exception still reaches the caller.
            closeDataReader(objADOX)
        End Try

        ' 機器の点検項目有効設定
        sSQL = "SELECT * FROM M_CODE_CONV WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E'"
        If (glbAppInfo.INIT_DEPT = 0) Then
            sSQL = Replace(sSQL, "='E'", "<>'E'")
        End If
        setCommandObj(aShipSrc, Nothing, sSQL)
        ' objADOX is reused only after the first reader has been closed.
        objADOX = setDataReader(aShipSrc)

        While objADOX.Read()

            sSQL = "INSERT INTO M_CODE_CONV "
            sSQL = sSQL & makeINSQuery(objADOX, 0, "")

            setCommandObjOLEDB(aDst, Nothing, sSQL)
            log.InfoFormat("[DB] {0}", sSQL)
            aDst.ExecuteNonQuery()
        End While

        closeDataReader(objADOX)

    End Sub

    ''' <summary>
    ''' Equipment settings are removed only when neither DORLELIO_USE nor SPICS_USE is set. All remaining
    ''' flags for the ship are then cleared.
    ''' </summary>
    Private Sub deleteCustomConvertTable(ByRef aCommonSrc As Object, ByRef aShipSrc As Object)

        Dim sSQL As String

        ' 機器の点検実施項目設定
        sSQL = "DELETE FROM M_EQUIP_CONV "
        sSQL = sSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        sSQL = sSQL & "AND DORLELIO_USE=FALSE AND SPICS_USE=FALSE;"
        If (glbAppInfo.INIT_DEPT = 0) Then
            sSQL = Replace(sSQL, "='E'", "<>'E'")
        End If
        ' Equipment-conversion statements go to aCommonSrc and code-conversion statements go to
        ' aShipSrc, matching the sources that exportCustomConvertTable reads from.
        setCommandObj(aCommonSrc, Nothing, sSQL)
        log.InfoFormat("[DB] {0}", sSQL)
        aCommonSrc.ExecuteNonQuery()

        ' Unlike gcEquipment, which clears only 'PD', this resets APPLICATION_FLAG on every
        ' surviving row for the selected departments of the ship.
        sSQL = "UPDATE M_EQUIP_CONV SET APPLICATION_FLAG='' "
        sSQL = sSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"
        If (glbAppInfo.INIT_DEPT = 0) Then
            sSQL = Replace(sSQL, "='E'", "<>'E'")
        End If
        setCommandObj(aCommonSrc, Nothing, sSQL)
        log.InfoFormat("[DB] {0}", sSQL)
        aCommonSrc.ExecuteNonQuery()

        ' 機器の点検項目有効設定
        sSQL = "DELETE FROM M_CODE_CONV "
        ' Code-conversion rows marked 'D' are deleted before the flags are reset below. Reversing
        ' these two steps would erase the marker, and nothing would be deleted.
        sSQL = sSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' AND APPLICATION_FLAG='D';"
        If (glbAppInfo.INIT_DEPT = 0) Then
            sSQL = Replace(sSQL, "='E'", "<>'E'")
        End If
        setCommandObj(aShipSrc, Nothing, sSQL)
        log.InfoFormat("[DB] {0}", sSQL)
        aShipSrc.ExecuteNonQuery()

        sSQL = "UPDATE M_CODE_CONV SET APPLICATION_FLAG='' "
        sSQL = sSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"
        If (glbAppInfo.INIT_DEPT = 0) Then
            sSQL = Replace(sSQL, "='E'", "<>'E'")
        End If
        setCommandObj(aShipSrc, Nothing, sSQL)
        log.InfoFormat("[DB] {0}", sSQL)
        aShipSrc.ExecuteNonQuery()

    End Sub

End Module
