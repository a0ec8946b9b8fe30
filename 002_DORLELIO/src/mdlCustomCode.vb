' Holds an in-memory dictionary that maps original equipment codes, and equipment-item pairs
' joined by a comma, to custom codes, and keeps it in step with two conversion tables:
' M_EQUIP_CONV in the system database and M_CODE_CONV in the ship database. LoadCustomData must
' run first, because it clears and refills the dictionary, and the lookup, ContainsKey and
' pair-duplicate routines read only that dictionary. The add and delete routines decide between
' insert, update and delete by checking the dictionary, run SQL on the matching database, then
' change the dictionary to match. Every query is scoped by glbCompanyID and glbAppInfo.SHIP_ID,
' and by DEPT_CODE 'E' unless glbAppInfo.INIT_DEPT is 0, which switches the filter to other
' departments and writes 'D' on insert.
Imports DORLELIO.mdlCommonTable

Module mdlCustomCode
    ''' <summary>
    ''' Keys are either a bare original equipment code or "equip,item". Values are either a custom
    ''' equipment code or "customEquip,customItem". Both shapes share one dictionary, and the split
    ''' routines below always cut at the last comma.
    ''' </summary>
    Private Property dicCustomCode As New Dictionary(Of String, String)

    Private ReadOnly log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' Rebuilds the dictionary from both tables. Equipment mappings load first and pair mappings
    ''' second, so if a second-table row produces a key that already exists, the first entry is
    ''' kept.
    ''' </summary>
    Public Sub LoadCustomData()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim objCNN As Object = Nothing
        Dim objCmd As Object = Nothing
        Dim cnnShp As Object = Nothing
        Dim cmd As Object = Nothing
        Dim objReader As Object = Nothing

        Dim strSQL As String
        Dim key As String
        Dim value As String

        ' Clearing first makes a repeated call replace the table rather than merge into it.
        dicCustomCode.Clear()

        ' M_EQUP_CONVè‡ªç¤¾è¨­å‚™ã‚³ãƒ¼ãƒ‰å¤‰æ›
        objCNN = openDatabase(glbCNN_SYSDB)
        ' The command is tied to the system connection here. Its SQL text is supplied further
        ' down, with Nothing passed in place of the connection.
        setCommandObj(objCmd, objCNN, "")

        strSQL = "SELECT EQUIP_CODE, CUSTOM_EQUIP_CODE FROM M_EQUIP_CONV "
        ' Company and ship IDs are concatenated without quotes, so they are written into the SQL
        ' as numbers.
        strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"
        ' With INIT_DEPT 0, "DEPT_CODE='E';" becomes "DEPT_CODE<>'E';", which loads every
        ' department except E instead of only E.
        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")

        setCommandObj(objCmd, Nothing, strSQL)

        objReader = setDataReader(objCmd)
        If IsNothing(objReader) = False Then
            Do Until objReader.Read = False
                key = objReader.Item("EQUIP_CODE")
                value = objReader.Item("CUSTOM_EQUIP_CODE")
                ' Dictionary.Add throws on a key that is already present. The row is then logged
                ' and skipped, so the first row read for a code wins.
                Try
                    dicCustomCode.Add(key, value)
                Catch ex As Exception
                    log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
                    log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                    log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
                End Try
            Loop
            closeDataReader(objReader)
        End If

        ' The system connection is closed before the ship database is opened, so only one
        ' connection is open at a time during the load.
        closeDatabase(objCNN)
        subDispose(objCmd)

        ' è‡ªç¤¾ã‚³ãƒ¼ãƒ‰å¤‰æ›æƒ…å ±
        cnnShp = openDatabase(glbCNN_SHPDB)
        ' M_CODE_CONV is read through the ship database connection, not the system one.
        setCommandObj(cmd, cnnShp, "")

        strSQL = "SELECT EQUIP_CODE, ITEM_CODE, CUSTOM_EQUIP_CODE, CUSTOM_ITEM_CODE  FROM M_CODE_CONV "
        strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"

        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")

        setCommandObj(cmd, Nothing, strSQL)

        objReader = setDataReader(cmd)

        If IsNothing(objReader) = False Then
            Do Until objReader.Read = False
                ' A row with NULL ITEM_CODE gives a bare key. For example, EQUIP_CODE "P01" with
                ' ITEM_CODE "03" gives "P01,03", while a NULL item gives "P01", which may collide
                ' with an equipment key loaded above.
                If IsDBNull(objReader.Item("ITEM_CODE")) Then
                    key = objReader.Item("EQUIP_CODE")
                Else
                    key = objReader.Item("EQUIP_CODE") & "," & objReader.Item("ITEM_CODE")
                End If

                ' The value is built the same way. "CE1" with custom item "X9" becomes "CE1,X9",
                ' and a NULL custom item leaves just "CE1".
                If IsDBNull(objReader.Item("CUSTOM_ITEM_CODE")) Then
                    value = objReader.Item("CUSTOM_EQUIP_CODE")
                Else
                    value = objReader.Item("CUSTOM_EQUIP_CODE") & "," & objReader.Item("CUSTOM_ITEM_CODE")
                End If
                Try
                    ' A key that already exists, including one from M_EQUIP_CONV, is logged and
                    ' skipped here.
                    dicCustomCode.Add(key, value)
                Catch ex As Exception
                    log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
                    log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                    log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
                End Try
            Loop
            closeDataReader(objReader)
        End If

        closeDatabase(cnnShp)
        subDispose(objReader)
        subDispose(cmd)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Checks the database rather than the in-memory table. Only rows with DORLELIO_USE=TRUE count, so a
    ''' disabled mapping does not block reuse of its custom code.
    ''' </summary>
    Public Function CheckDuplicate(ByVal ctmEquipCode As String) As Boolean
        ' Each call opens its own connection and closes it before returning.
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim cmdC As Object = Nothing
        Dim cnnC As Object
        Dim lngCount As Long
        Dim strSQL As String = ""

        ' DBæŽ¥ç¶š
        strSQL = "SELECT Count(*) FROM M_EQUIP_CONV "
        ' DEPT_CODE and DORLELIO_USE are matched in the same WHERE clause as the custom code.
        strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' AND DORLELIO_USE=TRUE "
        ' The custom code is the only caller-supplied text here, and it goes through EscapeSql
        ' before being quoted.
        strSQL &= "AND CUSTOM_EQUIP_CODE='" & EscapeSql(ctmEquipCode) & "';"

        ' Only the department test is rewritten. The DORLELIO_USE and custom code conditions stay
        ' as they are.
        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")

        cnnC = openDatabase(glbCNN_SYSDB)
        setCommandObj(cmdC, cnnC, strSQL)

        ' The count goes through NULLToZERO before the comparison, so an empty scalar result is
        ' treated as a count of 0.
        lngCount = NULLToZERO(cmdC.ExecuteScalar())
        closeDatabase(cnnC)
        subDispose(cmdC)
        subDispose(cnnC)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        ' Any count above zero reports the code as taken.
        If lngCount = 0 Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Checks only the dictionary, with no database access. It scans values rather than keys,
    ''' because the question is whether a custom pair is already used. The test is a String.Contains
    ''' on each value, not an equality check.
    ''' </summary>
    Public Function CheckDuplicate(ByVal ctmEquipCode As String, ByVal ctmItemCode As String) As Boolean
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        For Each keyValue As KeyValuePair(Of String, String) In dicCustomCode
            If keyValue.Value.Contains(ctmEquipCode & "," & ctmItemCode) Then
                Return True
            End If
        Next

        Return False

    End Function

    ''' <summary>
    ''' Sets ctmEquipCode to the mapped custom code, or to the input unchanged when there is no
    ''' mapping. For example, "P01" mapped to "CE1" returns "CE1", and an unmapped "P02" returns
    ''' "P02".
    ''' </summary>
    Public Sub GetEquipCode(ByVal orgEquipCode As String, ByRef ctmEquipCode As String)

        ctmEquipCode = orgEquipCode

        ' Dictionary.ContainsKey throws on a Nothing key, so Nothing is checked first and then
        ' simply passes through as the result.
        If Not IsNothing(orgEquipCode) AndAlso dicCustomCode.ContainsKey(orgEquipCode) Then
            ctmEquipCode = dicCustomCode(orgEquipCode)
        End If

    End Sub

    ''' <summary>
    ''' This is the reverse of GetEquipCode. The loop does not stop at the first match, so when
    ''' several original codes share one custom code, the last one in enumeration order is returned.
    ''' </summary>
    Public Sub GetOrgEquipCode(ByVal ctmEquipCode As String, ByRef orgEquipCode As String)

        orgEquipCode = ctmEquipCode
        If dicCustomCode.ContainsValue(ctmEquipCode) Then
            For Each keyValue As KeyValuePair(Of String, String) In dicCustomCode
                If keyValue.Value = ctmEquipCode Then
                    orgEquipCode = keyValue.Key
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Starts from the equipment-level mapping and the unchanged item code. If a pair mapping
    ''' exists, it then overrides both outputs.
    ''' </summary>
    Public Sub GetCustomCode(ByVal orgEquipCode As String, ByVal orgItemCode As String, ByRef ctmEquipCode As String, ByRef ctmItemCode As String)
        Dim pCode As String = ""

        Call GetEquipCode(orgEquipCode, ctmEquipCode)

        ctmItemCode = orgItemCode

        ' The pair lookup uses the original codes, not the custom equipment code returned just
        ' above.
        If dicCustomCode.ContainsKey(orgEquipCode & "," & orgItemCode) Then
            pCode = dicCustomCode(orgEquipCode & "," & orgItemCode)
            ' Splitting at the last comma keeps any comma inside the equipment part. For example,
            ' "CE1,X9" has pos 3, which gives equipment "CE1" and item "X9".
            Dim pos As Integer = pCode.LastIndexOf(",")
            If pos <> -1 Then
                ctmEquipCode = pCode.Substring(0, pos)
                ctmItemCode = pCode.Substring(pos + 1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors GetCustomCode in reverse. GetOrgEquipCode fills the equipment output first, and a
    ''' matching pair value then overrides both outputs with its key halves.
    ''' </summary>
    Public Sub GetOrgCode(ByVal ctmEquipCode As String, ByVal ctmItemCode As String, ByRef orgEquipCode As String, ByRef orgItemCode As String)

        Call GetOrgEquipCode(ctmEquipCode, orgEquipCode)

        orgItemCode = ctmItemCode

        ' ContainsValue is only a quick test before the scan. The loop again keeps the last
        ' matching key.
        If dicCustomCode.ContainsValue(ctmEquipCode & "," & ctmItemCode) Then
            For Each keyValue As KeyValuePair(Of String, String) In dicCustomCode
                If keyValue.Value = ctmEquipCode & "," & ctmItemCode Then
                    ' The key is split the same way as values in GetCustomCode. "P01,03" gives
                    ' original equipment "P01" and original item "03".
                    Dim pos As Integer = keyValue.Key.LastIndexOf(",")
                    If pos <> -1 Then
                        orgEquipCode = keyValue.Key.Substring(0, pos)
                        orgItemCode = keyValue.Key.Substring(pos + 1)
                    End If
                End If
            Next
        End If
    End Sub

    '--------------------------------------------------------------
    ' ãƒ¡ã‚½ãƒƒãƒ‰å    ï¼šChangeUseflg
    ' å¼•ã€€æ•°        ï¼šorgEquipCode ByVal As String     I/ å¤‰æ›å…ƒè¨­å‚™ã‚³ãƒ¼ãƒ‰
    '               ï¼špflg         ByVal As Integer    I/ ãã®ä»–
    ' æˆ»ã‚Šå€¤      ï¼š
    ' æ©Ÿã€€èƒ½        ï¼šM_EQUIP_CONVã®è‡ªç¤¾è¨­å‚™ã‚³ãƒ¼ãƒ‰ä½¿ç”¨ãƒ•ãƒ©ã‚°ã®æ›´æ–°
    '' <EC001> 2017/12/07 ADD START
    Public Sub ChangeUseFlg(ByVal orgEquipCode As String, ByVal pflg As Boolean)
        '' <EC001> 2017/12/07 ADD END

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim objCNNS As Object = Nothing
        Dim objCmdS As Object = Nothing
        Dim strSQL As String
        Dim strSQL2 As String = ""

        ' Enabling a mapping also clears APPLICATION_FLAG. Disabling it leaves that column
        ' untouched.
        If pflg = True Then strSQL2 = "APPLICATION_FLAG='', " '' <EC001> 2017/12/29 ADD

        objCNNS = openDatabase(glbCNN_SYSDB)
        setCommandObj(objCmdS, objCNNS, "")

        ' Only codes already in the in-memory table are updated. DORLELIO_USE is not kept in memory, so
        ' the table itself is not changed here.
        If dicCustomCode.ContainsKey(orgEquipCode) Then
            Try
                ' The Boolean is concatenated as text, giving for example "...APPLICATION_FLAG='',
                ' DORLELIO_USE=True ..." when pflg is True.
                strSQL = "UPDATE M_EQUIP_CONV SET " & strSQL2 & "DORLELIO_USE=" & pflg & " "
                strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " And SHIP_ID = " & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                strSQL &= "AND EQUIP_CODE='" & EscapeSql(orgEquipCode) & "';"
                If glbAppInfo.INIT_DEPT = 0 Then
                    strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                End If
                setCommandObj(objCmdS, Nothing, strSQL)
                log.InfoFormat("[DB] {0}", strSQL)
                ' The command carries only the latest text set on it, so the UPDATE runs exactly
                ' as built above.
                objCmdS.ExecuteNonQuery()
            Catch ex As Exception
                log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
                log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)

                ' A failure is logged and written to the trace log, then swallowed, so the caller
                ' gets no sign that the update did not happen.
                Call WriteTraceLog("mdlCustomCode : ChangeUseFlg()", ex)
            End Try
        End If
        ' The connection is closed whether or not the code was found or the update succeeded.
        closeDatabase(objCNNS)
        subDispose(objCmdS)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Exit Sub
    End Sub

    ''' <summary>
    ''' Acts as an upsert keyed on the dictionary. An existing equipment mapping is updated in both
    ''' tables, and a new one is inserted into M_EQUIP_CONV only.
    ''' </summary>
    Public Sub AddEquipCode(ByVal orgEquipCode As String, ByVal ctmEquipCode As String)

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim objCNNS As Object = Nothing
        Dim objCmdS As Object = Nothing
        Dim cnnShp As Object = Nothing
        Dim cmd As Object = Nothing

        Dim strSQL As String

        objCNNS = openDatabase(glbCNN_SYSDB)
        setCommandObj(objCmdS, objCNNS, "")

        cnnShp = openDatabase(glbCNN_SHPDB)
        setCommandObj(cmd, cnnShp, "")

        ' The choice between update and insert rests on the in-memory table, not on a query, so
        ' LoadCustomData must have run for this to match the database.
        If dicCustomCode.ContainsKey(orgEquipCode) Then
            ' æ›´æ–°
            Try
                ' Besides the new custom code, the update also clears APPLICATION_FLAG and turns
                ' DORLELIO_USE on.
                strSQL = "UPDATE M_EQUIP_CONV SET CUSTOM_EQUIP_CODE='" & EscapeSql(ctmEquipCode) & "', APPLICATION_FLAG='', "
                strSQL &= "DORLELIO_USE=TRUE WHERE COMPANY_ID=" & glbCompanyID & " And SHIP_ID = " & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                strSQL &= "AND EQUIP_CODE='" & EscapeSql(orgEquipCode) & "';"
                If glbAppInfo.INIT_DEPT = 0 Then
                    strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                End If
                setCommandObj(objCmdS, Nothing, strSQL)
                log.InfoFormat("[DB] {0}", strSQL)
                objCmdS.ExecuteNonQuery()

                ' Every M_CODE_CONV row for this equipment gets the new custom equipment code,
                ' whatever its item code, so the pair mappings stay consistent with the equipment
                ' mapping.
                strSQL = "UPDATE M_CODE_CONV SET CUSTOM_EQUIP_CODE='" & EscapeSql(ctmEquipCode) & "' "
                strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " And SHIP_ID = " & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                strSQL &= "AND EQUIP_CODE='" & EscapeSql(orgEquipCode) & "';"
                If glbAppInfo.INIT_DEPT = 0 Then
                    strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                End If
                setCommandObj(cmd, Nothing, strSQL)
                log.InfoFormat("[DB] {0}", strSQL)
                cmd.ExecuteNonQuery()

                ' The dictionary is changed only after both statements have run without an
                ' exception.
                dicCustomCode(orgEquipCode) = ctmEquipCode

                ' The keys are copied to a list first, so values can be reassigned inside the loop
                ' without enumerating the dictionary that is being changed.
                Dim keys As New List(Of String)(dicCustomCode.Keys)
                For Each key As String In keys
                    ' Only pair keys of this exact equipment code match here. Bare keys are
                    ' not matched.
                    If key.StartsWith(orgEquipCode & ",") Then
                        Dim val As String = dicCustomCode(key)
                        Dim pos As Integer = val.LastIndexOf(",")
                        If pos <> -1 Then
                            Dim str As String = val
                            ' The item part is kept, comma included. For example, an old value
                            ' "OLD,I5" gives pos 3 and suffix ",I5", so it becomes "NEW,I5".
                            str = ctmEquipCode & val.Substring(pos)
                            dicCustomCode(key) = str
                        End If
                    End If
                Next
            Catch ex As Exception
                log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
                log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
                Call WriteTraceLog("mdlCustomCode : AddEquipCode()", ex)
            End Try
        Else
            ' è¿½åŠ 
            Try
                strSQL = "INSERT INTO M_EQUIP_CONV (COMPANY_ID, SHIP_ID, DEPT_CODE, EQUIP_CODE, CUSTOM_EQUIP_CODE, DORLELIO_USE, SPICS_USE) "
                strSQL &= "VALUES ("
                strSQL &= glbCompanyID & ","
                strSQL &= glbAppInfo.SHIP_ID & ","
                strSQL &= "'E',"
                strSQL &= "'" & EscapeSql(orgEquipCode) & "',"
                strSQL &= "'" & EscapeSql(ctmEquipCode) & "',"
                strSQL &= "TRUE,"
                ' GetSpicsUseStatus runs its own SELECT on objCmdS while this string is being
                ' built. Setting the INSERT text on objCmdS therefore has to come after this line.
                ' The returned Boolean is written into the SQL as True or False.
                strSQL &= GetSpicsUseStatus(objCmdS, orgEquipCode) & ");"
                If glbAppInfo.INIT_DEPT = 0 Then
                    ' With INIT_DEPT 0, every quoted 'E' in the statement becomes 'D', so the new
                    ' row is stored under department D.
                    strSQL = Replace(strSQL, "'E'", "'D'")
                End If
                setCommandObj(objCmdS, Nothing, strSQL)
                log.InfoFormat("[DB] {0}", strSQL)
                objCmdS.ExecuteNonQuery()

                ' The dictionary gets the new entry only after the INSERT succeeds. A failure
                ' leaves both the database and the dictionary without it.
                dicCustomCode.Add(orgEquipCode, ctmEquipCode)
            Catch ex As Exception
                log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
                log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
                Call WriteTraceLog("mdlCustomCode : AddEquipCode()", ex)
            End Try
        End If

        ' Both connections are opened at the start whichever branch runs, and both are closed
        ' here.
        closeDatabase(cnnShp)
        closeDatabase(objCNNS)
        subDispose(cmd)
        subDispose(objCmdS)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Exit Sub
    End Sub

    ''' <summary>
    ''' Upserts a pair mapping. A new pair also makes sure an equipment-level mapping exists and is
    ''' enabled in M_EQUIP_CONV.
    ''' </summary>
    Public Sub AddItemCode(ByVal orgEquipCode As String, ByVal orgItemCode As String, ByVal ctmEquipCode As String, ByVal ctmItemCode As String)

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim objCNNS As Object = Nothing
        Dim objCmdS As Object = Nothing
        Dim cnnShp As Object = Nothing
        Dim cmd As Object = Nothing
        Dim strSQL As String

        objCNNS = openDatabase(glbCNN_SYSDB)
        setCommandObj(objCmdS, objCNNS, "")

        cnnShp = openDatabase(glbCNN_SHPDB)
        setCommandObj(cmd, cnnShp, "")

        ' Updating an existing pair touches only M_CODE_CONV. The bare equipment mapping and its
        ' DORLELIO_USE flag stay as they are.
        If dicCustomCode.ContainsKey(orgEquipCode & "," & orgItemCode) Then
            ' æ›´æ–°
            Try
                ' The UPDATE names both the original equipment and the original item code, so it
                ' changes exactly one pair row.
                strSQL = "UPDATE M_CODE_CONV SET CUSTOM_EQUIP_CODE='" & EscapeSql(ctmEquipCode) & "', "
                strSQL &= "CUSTOM_ITEM_CODE='" & EscapeSql(ctmItemCode) & "' "
                strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " And SHIP_ID = " & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                strSQL &= "AND EQUIP_CODE='" & EscapeSql(orgEquipCode) & "' And ITEM_CODE = '" & EscapeSql(orgItemCode) & "';"
                If glbAppInfo.INIT_DEPT = 0 Then
                    strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                End If
                setCommandObj(cmd, Nothing, strSQL)
                log.InfoFormat("[DB] {0}", strSQL)
                cmd.ExecuteNonQuery()

                ' The dictionary value is rebuilt in the same "equip,item" form that
                ' LoadCustomData produces.
                dicCustomCode(orgEquipCode & "," & orgItemCode) = ctmEquipCode & "," & ctmItemCode
            Catch ex As Exception
                log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
                log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)

                Call WriteTraceLog("mdlCustomCode : AddItemCode()", ex)
            End Try
        Else
            ' è¿½åŠ 
            Try
                ' The pair row goes into the ship database. The equipment-level row, if one is
                ' needed, goes into the system database below.
                strSQL = "INSERT INTO M_CODE_CONV (COMPANY_ID, SHIP_ID, DEPT_CODE, EQUIP_CODE, ITEM_CODE, CUSTOM_EQUIP_CODE, CUSTOM_ITEM_CODE) "
                strSQL &= "VALUES ("
                strSQL &= glbCompanyID & ","
                strSQL &= glbAppInfo.SHIP_ID & ","
                strSQL &= "'E',"
                strSQL &= "'" & EscapeSql(orgEquipCode) & "',"
                strSQL &= "'" & EscapeSql(orgItemCode) & "',"
                strSQL &= "'" & EscapeSql(ctmEquipCode) & "',"
                strSQL &= "'" & EscapeSql(ctmItemCode) & "');"
                ' As in AddEquipCode, the department literal becomes 'D' when INIT_DEPT is 0.
                If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "'E'", "'D'")
                setCommandObj(cmd, Nothing, strSQL)
                log.InfoFormat("[DB] {0}", strSQL)
                cmd.ExecuteNonQuery()
                '----------------------------------------------------------------
                ' è¨­å‚™ã‚³ãƒ¼ãƒ‰å¤‰æ›ãŒæœªå­˜åœ¨ã®å ´åˆ ï¼ˆã“ã‚Œã¾ã§å‡¦ç†ã§è¿½åŠ ã—ãŸã‚³ãƒ¼ãƒ‰ã ã‘ã§å®Ÿæ–½ï¼‰
                If dicCustomCode.ContainsKey(orgEquipCode) = False Then
                    ' When there is no bare equipment mapping yet, one is created that reuses this
                    ' pair's custom equipment code, with DORLELIO_USE set to TRUE.
                    strSQL = "INSERT INTO M_EQUIP_CONV (COMPANY_ID, SHIP_ID, DEPT_CODE, EQUIP_CODE, CUSTOM_EQUIP_CODE, DORLELIO_USE, SPICS_USE) "
                    strSQL &= "VALUES ("
                    strSQL &= glbCompanyID & ","
                    strSQL &= glbAppInfo.SHIP_ID & ","
                    strSQL &= "'E',"
                    strSQL &= "'" & EscapeSql(orgEquipCode) & "',"
                    strSQL &= "'" & EscapeSql(ctmEquipCode) & "',"
                    strSQL &= "TRUE,"
                    strSQL &= GetSpicsUseStatus(objCmdS, orgEquipCode) & ");"
                    If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "'E'", "'D'")
                    setCommandObj(objCmdS, Nothing, strSQL)
                    log.InfoFormat("[DB] {0}", strSQL)
                    objCmdS.ExecuteNonQuery()
                Else
                    '----------------------------------------------------------------
                    strSQL = "UPDATE M_EQUIP_CONV SET DORLELIO_USE=TRUE "
                    ' When the equipment mapping already exists, it is only re-enabled, and its
                    ' custom equipment code is left unchanged.
                    strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " And SHIP_ID = " & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
                    strSQL &= "AND EQUIP_CODE='" & EscapeSql(orgEquipCode) & "';"
                    If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
                    setCommandObj(objCmdS, Nothing, strSQL)
                    log.InfoFormat("[DB] {0}", strSQL)
                    objCmdS.ExecuteNonQuery()

                End If
                '----------------------------------------------------------------
                dicCustomCode.Add(orgEquipCode & "," & orgItemCode, ctmEquipCode & "," & ctmItemCode)
                ' The pair entry is added above. A bare equipment entry is added only when it is
                ' missing, so an existing custom equipment code in memory is not overwritten.
                If dicCustomCode.ContainsKey(orgEquipCode) = False Then dicCustomCode.Add(orgEquipCode, ctmEquipCode)
            Catch ex As Exception
                log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
                log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)

                Call WriteTraceLog("mdlCustomCode : AddItemCode()", ex)
            End Try
        End If


        ' Both connections are closed after either branch, including after a swallowed exception.
        closeDatabase(cnnShp)
        closeDatabase(objCNNS)
        subDispose(cmd)
        subDispose(objCmdS)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Exit Sub
    End Sub

    '--------------------------------------------------------------
    ' ãƒ¡ã‚½ãƒƒãƒ‰å  ï¼šGetSpicsUseStatus
    ' å¼•ã€€æ•°     ï¼špCmdC ByVal as Object                I/ SQLã‚³ãƒžãƒ³ãƒ‰ã‚ªãƒ–ã‚¸ã‚§ã‚¯ãƒˆ 
    '           ï¼špEquipCode ByVal As String           I/ è¨­å‚™ã‚³ãƒ¼ãƒ‰ 
    ' æˆ»ã‚Šå€¤   ï¼šèª­ã¿è¾¼ã‚“ã åˆ¤å®šæƒ…å ±ã®SPICS_USEã®å€¤
    ' æ©Ÿã€€èƒ½     ï¼šã‚¹ãƒžãƒ¼ãƒˆèˆ¹ç”¨ã®è¨­å‚™ã‹ã©ã†ã‹ã‚’å–å¾—ã™ã‚‹
    Public Function GetSpicsUseStatus(pCmdC As Object, pEquipCode As String) As Boolean
        ' Reads the SPICS_USE flag through the caller's command object and overwrites that
        ' command's text, so the caller must set its own SQL afterwards.
        Dim objReader As Object = Nothing
        Dim strVal As String
        Dim blnSpicsUse As Boolean = False

        ' SELECTæ–‡ä½œæˆ
        strVal = "SELECT SPICS_USE FROM M_EQUIPMENT "
        ' The department filter is rewritten the same way as in the other queries when INIT_DEPT
        ' is 0.
        strVal &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        strVal &= "AND EQUIP_CODE='" & EscapeSql(pEquipCode) & "';"
        If glbAppInfo.INIT_DEPT = 0 Then strVal = Replace(strVal, "DEPT_CODE='E'", "DEPT_CODE<>'E'")

        ' ãªã‘ã‚Œã°æ–°è¦ã‚³ãƒžãƒ³ãƒ‰ã‚ªãƒ–ã‚¸ã‚§ã‚¯ãƒˆä½œæˆ
        setCommandObj(pCmdC, Nothing, strVal)

        ' ãƒ‡ãƒ¼ã‚¿ãƒªãƒ¼ãƒ€ãƒ¼å–å¾—
        objReader = setDataReader(pCmdC)
        ' If there are no rows, or no reader, the result is False. If there are several rows, the
        ' value from the last row read is returned.
        If Not IsNothing(objReader) Then
            Do Until objReader.Read = False
                blnSpicsUse = objReader.Item("SPICS_USE")
            Loop
        End If

        ' ãƒ‡ãƒ¼ã‚¿ãƒªãƒ¼ãƒ€ãƒ¼é–‰ã˜ã‚‹
        closeDataReader(objReader)
        ' SQLã‚³ãƒžãƒ³ãƒ‰ã‚ªãƒ–ã‚¸ã‚§ã‚¯ãƒˆé–‹æ”¾
        subDispose(objReader)
        ' è¿”å´
        Return blnSpicsUse
    End Function


    Public Function ContainsKey(ByVal orgEquipCode As String) As Boolean

        ' Checks only the in-memory dictionary, without touching the database.
        Return dicCustomCode.ContainsKey(orgEquipCode)

    End Function

    Public Function ContainsKey(ByVal orgEquipCode As String, ByVal orgItemCode As String) As Boolean

        ' Builds the key the same way as LoadCustomData and AddItemCode, for example "P01" and
        ' "03" become "P01,03".
        Return dicCustomCode.ContainsKey(orgEquipCode & "," & orgItemCode)

    End Function

    ''' <summary>
    ''' Changes only the dictionary. No SQL is run, and pair entries for the same equipment stay in
    ''' place.
    ''' </summary>
    Public Sub DelEquipCode(ByVal orgEquipCode As String, ByVal pFlg As Boolean)

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Try
            If dicCustomCode.ContainsKey(orgEquipCode) Then
                ' With pFlg False the call does nothing, and a missing code is also ignored.
                If pFlg = True Then dicCustomCode.Remove(orgEquipCode)
            End If

        Catch ex As Exception
            log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)

            Call WriteTraceLog("mdlCustomCode : DelEquipCode()", ex)
        End Try

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Exit Sub
    End Sub

    Public Sub DelItemCode(ByVal orgEquipCode As String, ByVal orgItemCode As String)

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim objCNNS As Object = Nothing
        Dim objCmdS As Object = Nothing
        Dim cnnShp As Object = Nothing
        Dim cmd As Object = Nothing
        Dim strSQL As String

        objCNNS = openDatabase(glbCNN_SYSDB)
        setCommandObj(objCmdS, objCNNS, "")

        cnnShp = openDatabase(glbCNN_SHPDB)
        setCommandObj(cmd, cnnShp, "")

        ' Deletes only the pair row. The equipment mapping and its DORLELIO_USE flag remain.
        If dicCustomCode.ContainsKey(orgEquipCode & "," & orgItemCode) Then
            strSQL = "DELETE FROM M_CODE_CONV "
            strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
            strSQL &= "AND EQUIP_CODE='" & EscapeSql(orgEquipCode) & "' And ITEM_CODE = '" & EscapeSql(orgItemCode) & "';"
            If glbAppInfo.INIT_DEPT = 0 Then
                strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
            End If
            ' The DELETE runs on the ship connection. The system connection opened above is only
            ' closed afterwards.
            setCommandObj(cmd, Nothing, strSQL)
            log.InfoFormat("[DB] {0}", strSQL)
            cmd.ExecuteNonQuery()

            ' The dictionary entry is removed only after ExecuteNonQuery returns. Unlike the add
            ' routines, a failure here is not caught inside this method.
            dicCustomCode.Remove(orgEquipCode & "," & orgItemCode)
        End If
        closeDatabase(cnnShp)
        closeDatabase(objCNNS)
        subDispose(cmd)
        subDispose(objCmdS)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Exit Sub
    End Sub

    '--------------------------------------------------------------
    ' ãƒ¡ã‚½ãƒƒãƒ‰å   ï¼šChkUseDORLELIO
    ' å¼•ã€€æ•°      ï¼š
    ' æˆ»ã‚Šå€¤   ï¼š
    ' æ©Ÿã€€èƒ½     ï¼šM_EQUIP_CONV(SUPêƒã‚³ãƒ¼ãƒ‰å¤‰æ›æƒ…å ±) ã®DORLELIO_USEã‚’M_EQUIPMENT(SUPêƒé…ç½®è¨­å‚™ä¸€è¦§)ã®DORLELIO_USEã«åˆã‚ã›ã‚‹
    ''' <EC001> 2017/02/14 ADD S START 
    Public Sub ChkUseDORLELIO()

        ' Copies an enabled DORLELIO_USE from M_EQUIPMENT to M_EQUIP_CONV rows that are currently
        ' disabled. It never sets the flag to FALSE, and it does not touch the in-memory
        ' dictionary.
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim objCNNS As Object = Nothing
        Dim objCmdS As Object = Nothing
        Dim objDapS As Object = Nothing
        Dim strSQL As String
        Dim dt As DataTable = Nothing

        ' DBæŽ¥ç¶š
        objCNNS = openDatabase(glbCNN_SYSDB)
        setCommandObj(objCmdS, objCNNS, "")

        ' SQLæ–‡ä½œæˆ
        strSQL = "SELECT M_EQUIP_CONV.DEPT_CODE, M_EQUIP_CONV.EQUIP_CODE, M_EQUIPMENT.DORLELIO_USE FROM M_EQUIP_CONV INNER JOIN M_EQUIPMENT "

        ' The join uses all four key columns, so each conversion row is paired only with its own
        ' equipment row.
        strSQL += "ON M_EQUIP_CONV.COMPANY_ID = M_EQUIPMENT.COMPANY_ID "
        strSQL += "And M_EQUIP_CONV.SHIP_ID = M_EQUIPMENT.SHIP_ID "
        strSQL += "And M_EQUIP_CONV.DEPT_CODE = M_EQUIPMENT.DEPT_CODE "
        strSQL += "And M_EQUIP_CONV.EQUIP_CODE = M_EQUIPMENT.EQUIP_CODE "

        ' Unlike the other queries, there is no DEPT_CODE filter here, so every department of the
        ' ship is checked.
        strSQL &= "WHERE M_EQUIP_CONV.COMPANY_ID=" & glbCompanyID & " AND M_EQUIP_CONV.SHIP_ID=" & glbAppInfo.SHIP_ID & " "
        ' The IS NULL test is needed because <> 'D' is not true for NULL, and rows with no
        ' APPLICATION_FLAG would otherwise be dropped.
        strSQL &= "AND (M_EQUIP_CONV.APPLICATION_FLAG<>'D' OR M_EQUIP_CONV.APPLICATION_FLAG IS NULL) "
        ' Only rows that are disabled in M_EQUIP_CONV are read, so rows that are already enabled
        ' are never rewritten.
        strSQL &= "AND M_EQUIP_CONV.DORLELIO_USE=False;"

        setCommandObj(objCmdS, Nothing, strSQL)
        ' ãƒ‡ãƒ¼ã‚¿ã‚¢ãƒ€ãƒ—ã‚¿ä½œæˆ
        objDapS = setDataAdapter(objCmdS, dt)

        ' When no table comes back, the loop is skipped and nothing is updated.
        If dt IsNot Nothing Then
            For Each item As Object In dt.Rows
                Try
                    ' ã‚‚ã—åªå±žè¨­å‚™ã‚³ãƒ¼ãƒ‰ã®changeUseFLGãŒFALSEãªã‚‰TRUEã«å¤‰æ›´ã€‚
                    If item.item("DORLELIO_USE") = True Then
                        ' This sets only TRUE, and only for rows whose M_EQUIPMENT flag is True.
                        strSQL = "UPDATE M_EQUIP_CONV SET DORLELIO_USE=TRUE "
                        strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " And SHIP_ID = " & glbAppInfo.SHIP_ID & " "

                        ' The department and equipment code come from the joined row itself, so
                        ' each UPDATE targets exactly the row that was read.
                        strSQL &= "AND DEPT_CODE='" & item.item("DEPT_CODE") & "' "
                        strSQL &= "AND Equip_Code='" & item.item("EQUIP_CODE") & "';"

                        setCommandObj(objCmdS, Nothing, strSQL)
                        log.InfoFormat("[DB] SQL Write Command : {0}", strSQL)
                        objCmdS.ExecuteNonQuery()
                    End If
                Catch ex As Exception
                    ' An error on one row is logged, and the loop goes on with the remaining rows.
                    log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                    log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
                End Try
            Next
        End If

        ' The loop runs its updates through objCmdS, which is disposed here after the connection
        ' is closed, together with the adapter.
        closeDatabase(objCNNS)
        subDispose(objCmdS)
        subDispose(objDapS)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        Exit Sub

    End Sub
    ''' <EC001> 2017/02/14 ADD E END

    Private Function EscapeSql(ByVal value As String) As String
        ' Doubles each single quote so the value can sit inside a quoted SQL literal. For example,
        ' O'Neil becomes O''Neil.
        Return Replace(value, "'", "''")
    End Function
End Module
