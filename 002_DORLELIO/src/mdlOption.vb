Option Strict Off
Option Explicit On

Imports System.Data.OleDb

'オプション(M_OPTION)・マスタの参照
Module mdlOption

#Region "M_OPTION"
    'OPTION_FLAGn / OPTION_DATAn / OPTION_STRn / CONTROL_VALn の値 (数値項目のNULLは"0")
    Public Function getOptionValue(ByVal p_name As String) As String
        ' selectValue appends glbCompanyID to the SQL. p_name goes into the SQL text as it is, so
        ' it must be a column name of M_OPTION.
        Dim v As Object = selectValue(glbCNN_SYSDB, "SELECT " & p_name & " FROM M_OPTION WHERE SYSTEM_NO=1 AND COMPANY_ID=", glbCompanyID)
        If v Is Nothing OrElse IsDBNull(v) Then
            ' The prefix test ignores case. A missing row or NULL gives "0" for "option_flag3" but
            ' "" for "OPTION_STR1".
            Return If(p_name.ToUpper.StartsWith("OPTION_FLAG") OrElse p_name.ToUpper.StartsWith("OPTION_DATA"), "0", "")
        End If
        ' Boolean columns become "1" or "0", so callers such as getControlOption can pass the
        ' result to Val.
        If TypeOf v Is Boolean Then Return If(v, "1", "0")
        Return CStr(v)
    End Function

    Public Sub setOptionValue(ByVal p_name As String, ByVal p_value As String)
        Dim cnn As Object = Nothing, cmd As Object = Nothing
        Try
            cnn = openDatabase(glbCNN_SYSDB)
            setCommandObj(cmd, cnn)
            ' The placeholders are built left to right, so "val" is added before "cid" in the same
            ' order they appear in the SQL. This matters where parameters are matched by position.
            cmd.CommandText = "UPDATE M_OPTION SET " & p_name & "=" & sqlParam(cmd, "val", p_value) & " WHERE SYSTEM_NO=1 AND COMPANY_ID=" & sqlParam(cmd, "cid", glbCompanyID)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are only logged. The caller cannot tell that the update failed.
            WriteTraceLog("setOptionValue() " & p_name, ex)
        Finally
            closeDatabase(cnn)
            subDispose(cmd)
        End Try
    End Sub

    Public Function getControlValue(ByVal p_name As String) As String
        ' Control values live in the same M_OPTION row, so they share the same NULL rules.
        Return getOptionValue(p_name)
    End Function

    Public Sub setControlValue(ByVal p_name As String, ByVal p_value As String)
        setOptionValue(p_name, p_value)
    End Sub

    'glbAppOpt の設定 (PMSC.ini と M_OPTION)
    Public Sub getControlOption()
        With glbAppOpt
            ' "2" gives month-first and "3" gives year-first. Any other value, or a missing key,
            ' gives the day-first format.
            Select Case GetINIValue("CONTROL", "DATEFORMAT", "1")
                Case "2"
                    .strDATE_FMT = "MM/dd/yyyy" : .strDATE_MSK = "00/00/0000" : .strYM_FMT = "MM/yyyy"
                Case "3"
                    .strDATE_FMT = "yyyy/MM/dd" : .strDATE_MSK = "0000/00/00" : .strYM_FMT = "yyyy/MM"
                Case Else
                    .strDATE_FMT = "dd/MM/yyyy" : .strDATE_MSK = "00/00/0000" : .strYM_FMT = "MM/yyyy"
            End Select
            .strCatTitle = getControlValue("CONTROL_VAL1")
            ' A NULL CONTROL_VAL1 also comes back as "", so it falls back to "SMS" as well.
            If .strCatTitle = "" Then .strCatTitle = "SMS"
            If GetINIValue("CONTROL", "ShortTermTitle", "1") = "2" Then
                ' setIfLangText chooses between the English and the Japanese title.
                .strSTP_TITLE = setIfLangText("Monthly Plan", "月間計画")
            Else
                .strSTP_TITLE = setIfLangText("Voyage Plan", "航海計画")
            End If
            ' A NULL OPTION_FLAG3 returns "0", so valCOUNT_METHOD becomes 0.
            .valCOUNT_METHOD = Val(getOptionValue("OPTION_FLAG3"))
            .valGUID_VIEW = Val(GetINIValue("SYSTEM", "INIT_GUIDE", "0"))
            .valWR_INTV = Val(GetINIValue("CONTROL", "report_interval", "1"))
        End With
    End Sub
#End Region

#Region "マスタ参照"
    'M_COMPANY.SYSTEM_FLAGn
    Public Function getSystemFlag(ByVal p_name As String) As Boolean
        Dim v As Object = selectValue(glbCNN_SYSDB, "SELECT " & p_name & " FROM M_COMPANY WHERE COMPANY_ID=", glbCompanyID)
        ' A missing company row or a NULL flag counts as False.
        If v Is Nothing OrElse IsDBNull(v) Then Return False
        Return CBool(v)
    End Function

    '重要機器のSMSコード (M_CRITICAL の最小コード、無ければ"A")
    Public Function getCriticalCode() As String
        ' The 0 is appended after "CRITICAL_ID>=", so every ID of 0 or more is considered.
        Dim v As Object = selectValue(glbCNN_SYSDB, "SELECT MIN(CRITICAL_CODE) FROM M_CRITICAL WHERE CRITICAL_ID>=", 0)
        ' An empty table makes MIN return NULL, which gives "A".
        If v Is Nothing OrElse IsDBNull(v) OrElse CStr(v) = "" Then Return "A"
        Return CStr(v)
    End Function

    '竣工日 (M_SHIP.SHIP_DELIV)
    Public Function getShipDelivery() As Date
        Return convDate(selectValue(glbCNN_SYSDB, "SELECT SHIP_DELIV FROM M_SHIP WHERE SHIP_ID=", glbAppInfo.SHIP_ID), 1)
    End Function

    '日付入力の最小日付
    Public Function GetMinDate() As Date
        ' setPreparationNotice treats due dates on this day as unset and never marks them overdue.
        Return #1/1/1900#
    End Function

    '機器名称 0:名称 1:コード 名称
    Public Function getEquipName(ByVal p_code As String, Optional ByVal p_mode As Integer = 0) As String
        Dim cnn As Object = Nothing, cmd As Object = Nothing, name As String = ""
        Try
            cnn = openDatabase(glbCNN_SYSDB)
            setCommandObj(cmd, cnn)
            ' The three placeholders are added in the order they appear, as in setOptionValue.
            cmd.CommandText = "SELECT EQUIP_NAME FROM M_EQUIPMENT WHERE COMPANY_ID=" & sqlParam(cmd, "cid", glbCompanyID) &
                " AND SHIP_ID=" & sqlParam(cmd, "sid", glbAppInfo.SHIP_ID) & " AND EQUIP_CODE=" & sqlParam(cmd, "eq", p_code)
            name = DECODE_Str(cmd.ExecuteScalar(), 0)
        Catch ex As Exception
            WriteTraceLog("getEquipName() " & p_code, ex)
        Finally
            closeDatabase(cnn)
            subDispose(cmd)
        End Try
        ' When the lookup fails or finds no row, name stays "". Mode 1 then returns the code
        ' followed by a space, for example "P01 ".
        Return If(p_mode = 1, p_code & " " & name, name)
    End Function

    '作業項目名称 (M_PLAN)  1:削除済み(APPLICATION_FLAG='D')を除く
    Public Function getItemName(ByVal p_equip As String, ByVal p_item As String, ByVal p_mode As Integer) As String
        Dim cnn As Object = Nothing, cmd As Object = Nothing, name As String = ""
        Try
            cnn = openDatabase(glbCNN_SHPDB)
            setCommandObj(cmd, cnn)
            ' APPLICATION_FLAG<>'D' alone would drop rows whose flag is NULL, so the IS NULL test
            ' keeps them.
            cmd.CommandText = "SELECT ITEM_NAME FROM M_PLAN WHERE COMPANY_ID=" & sqlParam(cmd, "cid", glbCompanyID) &
                " AND SHIP_ID=" & sqlParam(cmd, "sid", glbAppInfo.SHIP_ID) & " AND EQUIP_CODE=" & sqlParam(cmd, "eq", p_equip) &
                " AND ITEM_CODE=" & sqlParam(cmd, "it", p_item) & If(p_mode = 1, " AND (APPLICATION_FLAG IS NULL OR APPLICATION_FLAG<>'D')", "")
            name = DECODE_Str(cmd.ExecuteScalar(), 0)
        Catch ex As Exception
            WriteTraceLog("getItemName() " & p_equip & p_item, ex)
        Finally
            closeDatabase(cnn)
            subDispose(cmd)
        End Try
        Return name
    End Function

    '作業結果・不具合コードの名称 1:作業結果 2:不具合 3:原因 4:処置 5:NK作業結果
    Public Function getNKCODE(ByVal p_kind As Integer, ByVal p_code As Object) As String
        ' Index 0 is left empty so that kinds 1 to 5 index both arrays directly.
        Dim tbl() As String = {"", "M_WRCODE", "M_NKTRCODE", "M_NKCSCODE", "M_NKDPCODE", "M_NKWRCODE"}
        Dim col() As String = {"", "WORK_RESULT", "NK_TROUBLE", "NK_CAUSE", "NK_DISPOSAL", "NK_WORKRESULT"}
        Dim code As String = DECODE_Str(p_code, 0)
        ' The range check comes before the arrays are indexed, so an unknown kind returns "" and
        ' does not throw.
        If code = "" OrElse p_kind < 1 OrElse p_kind > 5 Then Return ""
        ' Kind 2 with LANG 1 builds "SELECT NK_TROUBLE_NAME_J FROM M_NKTRCODE WHERE
        ' NK_TROUBLE_CODE=", and selectValue appends the code.
        Dim sql As String = "SELECT " & col(p_kind) & If(glbAppInfo.LANG = 1, "_NAME_J", "_NAME_E") & " FROM " & tbl(p_kind) & " WHERE " & col(p_kind) & "_CODE="
        Return DECODE_Str(selectValue(glbCNN_SYSDB, sql, code), 0)
    End Function

    '最新の長期計画更新日 (T_LTP_IMP_EXP_HISTORY.UPDATE_DATE)  p_shipID=-1:現在の船
    Public Function getLTPUpdateDate(ByRef p_ok As Boolean, ByVal p_shipID As Long) As Date
        Dim cnn As Object = openDatabase(glbCNN_SHPDB)
        Try
            ' The connection is closed in Finally, even when the inner overload throws.
            Return getLTPUpdateDate(cnn, p_ok, p_shipID)
        Finally
            closeDatabase(cnn)
        End Try
    End Function

    Public Function getLTPUpdateDate(ByVal p_conn As Object, ByRef p_ok As Boolean, ByVal p_shipID As Long) As Date
        Dim cmd As Object = Nothing, v As Object = Nothing
        p_ok = False
        Try
            setCommandObj(cmd, p_conn)
            ' The department test is written inline rather than through Replace. A p_shipID of -1
            ' selects the current ship.
            cmd.CommandText = "SELECT MAX(UPDATE_DATE) FROM T_LTP_IMP_EXP_HISTORY WHERE DEPT_CODE" & If(glbAppInfo.INIT_DEPT = 0, "<>", "=") & "'E'" &
                " AND COMPANY_ID=" & sqlParam(cmd, "cid", glbCompanyID) & " AND SHIP_ID=" & sqlParam(cmd, "sid", If(p_shipID = -1, glbAppInfo.SHIP_ID, p_shipID))
            v = cmd.ExecuteScalar()
            ' MAX returns NULL when the ship has no history, so p_ok is False then, and also when
            ' the query throws.
            p_ok = Not (v Is Nothing OrElse IsDBNull(v))
        Catch ex As Exception
            WriteTraceLog("getLTPUpdateDate()", ex)
        Finally
            subDispose(cmd)
        End Try
        ' On failure the Date default (Nothing) is returned, so callers must check p_ok before
        ' using the result.
        Return If(p_ok, convDate(v), Nothing)
    End Function

    'OLEDBプロバイダ 4:Jet それ以外:ACEのバージョン
    Public Function IsExistOleDbProvider() As Integer
        Dim ver As Integer = 0
        Try
            For Each row As DataRow In New OleDbEnumerator().GetElements().Rows
                Dim name As String = row("SOURCES_NAME").ToString()
                ' Jet returns 4 at once, even if an ACE provider is listed later.
                If name.StartsWith("Microsoft.Jet.OLEDB.") Then Return 4
                ' "Microsoft.ACE.OLEDB." is 20 characters long. For "Microsoft.ACE.OLEDB.12.0",
                ' Val("12.0") gives 12, and the highest version found is kept.
                If name.StartsWith("Microsoft.ACE.OLEDB.") Then ver = Math.Max(ver, CInt(Val(name.Substring(20))))
            Next
        Catch ex As Exception
            WriteTraceLog("IsExistOleDbProvider()", ex)
        End Try
        ' If no ACE provider was found, or the enumeration failed, the result is 4.
        Return If(ver = 0, 4, ver)
    End Function
#End Region

#Region "DBパッチ"
    'ワークテーブル(W_OVERDUE_RATE)が無ければ作成する
    Public Sub AlterTableWK()
        Dim cnn As Object = Nothing, cmd As Object = Nothing
        Try
            cnn = openDatabase(glbCNN_SHPDB)
            ' Exit Sub inside Try still runs Finally, so the connection is closed.
            If isExistsTable(cnn, "W_OVERDUE_RATE") Then Exit Sub
            setCommandObj(cmd, cnn)
            ' DB_TYPE 0 uses COUNTER and TEXT types. Other types use AUTO_INCREMENT and VARCHAR
            ' with IF NOT EXISTS.
            If glbAppInfo.DB_TYPE = 0 Then
                cmd.CommandText = "CREATE TABLE W_OVERDUE_RATE (SERIAL COUNTER PRIMARY KEY, COMPANY_ID INT, SHIP_CODE TEXT(50), DEPT_CODE TEXT(1), IMPORT_DATE DATETIME, OVERDUE DOUBLE, ALLITEM DOUBLE, C_OVERDUE DOUBLE, C_ALLITEM DOUBLE)"
            Else
                cmd.CommandText = "CREATE TABLE IF NOT EXISTS W_OVERDUE_RATE (SERIAL INT AUTO_INCREMENT PRIMARY KEY, COMPANY_ID INT, SHIP_CODE VARCHAR(50), DEPT_CODE VARCHAR(1), IMPORT_DATE DATETIME, OVERDUE DOUBLE, ALLITEM DOUBLE, C_OVERDUE DOUBLE, C_ALLITEM DOUBLE)"
            End If
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' A failed CREATE is only logged, so the table can still be missing afterwards.
            WriteTraceLog("AlterTableWK()", ex)
        Finally
            closeDatabase(cnn)
            subDispose(cmd)
        End Try
    End Sub
#End Region

End Module
