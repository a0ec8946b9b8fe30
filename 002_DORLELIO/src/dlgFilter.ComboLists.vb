' Fills filter combo boxes for the dialog from two databases: item, department and
' person-in-charge lists come from the ship database, and critical and SMS lists from the system
' database. Each method follows the same sequence: clear the box and add an empty first entry,
' open the connection, build SQL, read rows into the box, then close and dispose the reader,
' command and connection. SQL text depends on glbAppInfo.DB_TYPE. Type 0 joins columns with the &
' operator, and other types use CONCAT. glbAppInfo.INIT_DEPT decides whether ship queries keep
' department 'E' or everything except 'E'.
Imports log4net

Partial Public Class dlgFilter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists plan items as "code | name", limited to equipment codes starting with pEquip when it
    ''' is given.
    ''' </summary>
    Private Sub setITEMList(ByVal pCmb As ComboBox, Optional ByVal pEquip As String = "")
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)

        Dim cnSHP As Object = Nothing
        Dim cmSHP As Object = Nothing
        Dim rs As Object = Nothing
        Dim sSQL As String
        Dim sEquip As String = ""
        Dim sItem As String = ""

        ' The empty entry is added before any rows, so an empty choice always exists and stays
        ' first after sorting.
        pCmb.Items.Clear()
        pCmb.Items.Add("")

        cnSHP = openDatabase(glbCNN_SHPDB)

        If glbAppInfo.DB_TYPE = 0 Then
            sSQL = "SELECT DISTINCT (ITEM_CODE & ' | ' & ITEM_NAME) AS LISTCD, EQUIP_CODE, ITEM_CODE FROM M_PLAN "
        Else
            sSQL = "SELECT DISTINCT CONCAT(ITEM_CODE, ' | ', ITEM_NAME) AS LISTCD, EQUIP_CODE, ITEM_CODE FROM M_PLAN "
        End If

        sSQL = sSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        If pEquip <> "" Then
            ' Single quotes in pEquip are doubled so the value stays inside the LIKE literal.
            sSQL = sSQL & "AND (EQUIP_CODE LIKE '" & Replace(Trim(pEquip), "'", "''") & "%') "
        End If
        sSQL = sSQL & "ORDER BY EQUIP_CODE, ITEM_CODE;"

        ' Rewrites the department test after the SQL is complete. When INIT_DEPT is 0,
        ' DEPT_CODE='E' becomes DEPT_CODE<>'E'.
        If glbAppInfo.INIT_DEPT = 0 Then
            sSQL = Replace(sSQL, "='E'", "<>'E'")
        End If

        setCommandObj(cmSHP, cnSHP, sSQL)
        rs = setDataReader(cmSHP)

        Do While rs.Read
            ' GetCustomCode receives the row's equipment and item codes together with sEquip and
            ' sItem. Only sItem is used below, as the displayed item code.
            Call GetCustomCode(rs.Item("EQUIP_CODE"), rs.Item("ITEM_CODE"), sEquip, sItem)
            Dim sb As System.Text.StringBuilder = New System.Text.StringBuilder(rs.Item("LISTCD").ToString)
            ' Only an occurrence of ITEM_CODE lying wholly within the first three characters is
            ' replaced. For example, with ITEM_CODE "A01" and sItem "B07", "A01 | Valve" becomes
            ' "B07 | Valve". If ITEM_CODE is longer than three characters, it can't fit that range
            ' and the text is left as is.
            Call sb.Replace(rs.Item("ITEM_CODE").ToString, sItem, 0, 3)
            pCmb.Items.Add(sb.ToString)
        Loop
        ' Sorting the box overrides the ORDER BY, so entries appear in text order. The empty entry
        ' still sorts first.
        pCmb.Sorted = True
        closeDataReader(rs)
        closeDatabase(cnSHP)

        subDispose(rs)
        subDispose(cmSHP)

        setDropDownWidth(pCmb)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    Private Sub setCriticalList(ByVal pCmb As ComboBox)
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)

        Dim cnSYS As Object = Nothing
        Dim cmSYS As Object = Nothing
        Dim rs As Object = Nothing
        Dim sSQL As String

        pCmb.Items.Clear()
        pCmb.Items.Add("")

        cnSYS = openDatabase(glbCNN_SYSDB)

        ' The first setCommandObj call receives the connection and empty SQL. The later call
        ' passes Nothing for the connection together with the query text.
        setCommandObj(cmSYS, cnSYS, "")

        If glbAppInfo.DB_TYPE = 0 Then
            ' The query has no WHERE or ORDER BY, so every critical row is listed in whatever
            ' order the database returns.
            sSQL = "SELECT (CRITICAL_CODE & ' | ' & CRITICAL_NAME_E) AS LISTCD FROM M_CRITICAL;"
        Else
            sSQL = "SELECT CONCAT(CRITICAL_CODE, ' | ', CRITICAL_NAME_E) AS LISTCD FROM M_CRITICAL;"
        End If

        setCommandObj(cmSYS, Nothing, sSQL)
        rs = setDataReader(cmSYS)

        Do While rs.Read
            pCmb.Items.Add(rs.Item("LISTCD"))
        Loop

        closeDataReader(rs)
        closeDatabase(cnSYS)

        subDispose(rs)
        subDispose(cmSYS)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    Private Sub setSMSList(ByVal pCmb As ComboBox)
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)

        Dim cnSYS As Object = Nothing
        Dim cmSYS As Object = Nothing
        Dim rs As Object = Nothing
        Dim sSQL As String

        pCmb.Items.Clear()
        pCmb.Items.Add("")

        cnSYS = openDatabase(glbCNN_SYSDB)

        setCommandObj(cmSYS, cnSYS, "")

        If glbAppInfo.DB_TYPE = 0 Then
            sSQL = "SELECT (SMS_CODE & ' | ' & SMS_CATEGORY) AS LISTCD FROM M_SMS "
        Else
            sSQL = "SELECT CONCAT(SMS_CODE, ' | ', SMS_CATEGORY) AS LISTCD FROM M_SMS "
        End If

        ' Only SMS entries for the current company are listed, ordered by SMS_CODE.
        sSQL = sSQL & "WHERE COMPANY_ID=" & glbCompanyID & " "
        sSQL = sSQL & "ORDER BY SMS_CODE;"

        setCommandObj(cmSYS, Nothing, sSQL)
        rs = setDataReader(cmSYS)

        Do While rs.Read
            pCmb.Items.Add(rs.Item("LISTCD"))
        Loop

        closeDataReader(rs)
        closeDatabase(cnSYS)

        subDispose(rs)
        subDispose(cmSYS)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    Private Sub setDEPTList(ByVal pCmb As ComboBox)
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)

        Dim cnSHP As Object = Nothing
        Dim cmSHP As Object = Nothing
        Dim rs As Object = Nothing
        Dim sSQL As String

        pCmb.Items.Clear()
        pCmb.Items.Add("")

        cnSHP = openDatabase(glbCNN_SHPDB)

        setCommandObj(cmSHP, cnSHP, "")

        ' DISTINCT yields one entry per department code. With the literal 'E' filter this is at
        ' most "E", or, after the rewrite below, every other code used by the ship.
        sSQL = "SELECT DISTINCT DEPT_CODE FROM M_PIC "
        sSQL = sSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"

        If glbAppInfo.INIT_DEPT = 0 Then
            sSQL = Replace(sSQL, "='E'", "<>'E'")
        End If

        setCommandObj(cmSHP, Nothing, sSQL)
        rs = setDataReader(cmSHP)

        Do While rs.Read
            pCmb.Items.Add(rs.Item("DEPT_CODE"))
        Loop

        closeDataReader(rs)
        closeDatabase(cnSHP)

        subDispose(rs)
        subDispose(cmSHP)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    Private Sub setPICList(ByVal pCmb As ComboBox, Optional ByVal pDEPT As String = "")
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)

        Dim cnSHP As Object = Nothing
        Dim cmSHP As Object = Nothing
        Dim rs As Object = Nothing
        Dim sSQL As String

        pCmb.Items.Clear()
        pCmb.Items.Add("")

        cnSHP = openDatabase(glbCNN_SHPDB)

        setCommandObj(cmSHP, cnSHP, "")

        If glbAppInfo.DB_TYPE = 0 Then
            ' For example, DEPT_CODE "E", PIC_CODE "01" and PIC_NAME "Name" give "E01 | Name".
            sSQL = "SELECT (DEPT_CODE & PIC_CODE & ' | ' & PIC_NAME) AS LISTCD FROM M_PIC "
        Else
            sSQL = "SELECT CONCAT(DEPT_CODE, PIC_CODE, ' | ', PIC_NAME) AS LISTCD FROM M_PIC "
        End If

        sSQL = sSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "

        ' Without pDEPT, INIT_DEPT 0 selects every department except 'E'. With pDEPT "D" and
        ' INIT_DEPT 0, the filter becomes DEPT_CODE='D' with quotes doubled. When INIT_DEPT is not
        ' 0, the query keeps 'E' whatever pDEPT holds.
        If pDEPT = "" Then
            If glbAppInfo.INIT_DEPT = 0 Then
                sSQL = Replace(sSQL, "='E'", "<>'E'")
            End If
        Else
            If glbAppInfo.INIT_DEPT = 0 Then
                sSQL = Replace(sSQL, "='E'", "='" & Replace(pDEPT, "'", "''") & "'")
            End If

        End If

        setCommandObj(cmSHP, Nothing, sSQL)
        rs = setDataReader(cmSHP)

        Do While rs.Read
            pCmb.Items.Add(rs.Item("LISTCD"))
        Loop

        closeDataReader(rs)
        closeDatabase(cnSHP)

        subDispose(rs)
        subDispose(cmSHP)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

End Class
