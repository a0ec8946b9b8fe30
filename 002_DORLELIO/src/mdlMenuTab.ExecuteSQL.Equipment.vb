' Builds one INSERT or UPDATE statement that copies the current row of the source reader p_drS
' into table p_tblN. Which statement it builds depends on whether the destination reader p_drD has
' rows. Values are written into the SQL text as literals. Strings are escaped and dates are
' delimited according to glbAppInfo.DB_TYPE. Company and ship ids are taken from the global
' session values, never from the source row. The caller must have positioned p_drS on the row to
' copy, and p_drD must hold the matching destination row, if there is one.
Option Strict Off
Option Explicit On
Imports ActiveReports
Imports InterfaceCtl
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Core
Imports System.Reflection
Imports log4net
Imports VB = Microsoft.VisualBasic
Imports ExchangeDataAccessLib
Imports FarPoint.Excel
Imports System.Web

Partial Module mdlMenuTab
#Region "function define"

    '기준정보 테이블에서 사용하는 SQL 문장을 생성하는 함수.
    Private Function makeExecuteSQLEQUIP( _
            ByVal p_drS As Object, _
            ByVal p_drD As Object, _
            ByVal p_tblN As String, _
            ByVal p_idxF As String, _
            ByVal p_MaximoFlag As Boolean) As String

        Dim L_sqlS As String   'Insert, Update문장
        Dim l_fldV_S As String 'Insert도우미
        Dim l_Idx_I As Integer
        Dim l_fldN_S As String

        'Insert문장 생성
        If Not p_drD.HasRows Then

            ' No destination row exists, so a new row is inserted. The column list is built from
            ' every source column name, in reader order.
            l_sqlS = "INSERT INTO " & p_tblN & " ("
            For l_Idx_I = 0 To p_drS.FieldCount - 1
                l_fldN_S = p_drS.GetName(l_Idx_I)
                Select Case l_fldN_S.ToUpper
                    ' The index field and SPICS_USE are left out of the column list. The values
                    ' loop below skips the same two names, so columns and values stay aligned.
                    Case p_idxF.ToUpper, "SPICS_USE"
                    Case Else
                        l_sqlS = l_sqlS & l_fldN_S
                        l_sqlS = l_sqlS & ","
                End Select
            Next
            ' Removes the last trailing comma. Example: columns EQUIP_ID (the index), NAME and
            ' SPICS_USE give "INSERT INTO T (NAME) VALUES (".
            l_sqlS = l_sqlS.Substring(0, l_sqlS.Length - 1) & ") VALUES ("

            For l_Idx_I = 0 To p_drS.FieldCount - 1
                l_fldN_S = p_drS.GetName(l_Idx_I)
                Select Case l_fldN_S.ToUpper
                    ' The company and ship ids are replaced with the global values, so an inserted
                    ' row always belongs to the current company and ship.
                    Case "COMPANY_ID"
                        l_sqlS = l_sqlS & glbCompanyID.ToString

                    Case "SHIP_ID"
                        l_sqlS = l_sqlS & glbAppInfo.SHIP_ID.ToString

                    ' Continue For also skips the comma added at the end of the loop body, so no
                    ' empty value slot is left behind.
                    Case p_idxF.ToUpper, "SPICS_USE"
                        Continue For

                    ' MAXIMO_FLAG is written from the parameter as the literal TRUE or FALSE,
                    ' whatever the source value is.
                    Case "MAXIMO_FLAG"
                        If p_MaximoFlag Then
                            l_sqlS = l_sqlS & "TRUE"
                        Else
                            l_sqlS = l_sqlS & "FALSE"
                        End If
                    Case Else
                        ' The literal format is chosen from the source column's .NET type name.
                        Select Case p_drS.GetFieldType(l_Idx_I).Name
                            Case "String"
                                ' A null string becomes an empty quoted string (''), not SQL NULL.
                                If IsDBNull(p_drS.GetValue(l_Idx_I)) Then
                                    l_fldV_S = ""
                                ElseIf glbAppInfo.DB_TYPE = 0 Then
                                    l_fldV_S = chkEscapeStringOLEDB(p_drS.GetValue(l_Idx_I).ToString)
                                Else
                                    l_fldV_S = chkEscapeString(p_drS.GetValue(l_Idx_I).ToString)
                                End If
                                l_sqlS = l_sqlS & "'" & l_fldV_S & "'"

                            Case "DateTime"
                                If IsDBNull(p_drS.GetValue(l_Idx_I)) Then
                                    l_sqlS = l_sqlS & "NULL"
                                ElseIf glbAppInfo.DB_TYPE = 0 Then
                                    ' When DB_TYPE is 0, dates use # delimiters; otherwise they
                                    ' use single quotes. Both use the format yyyy/MM/dd HH:mm:ss.
                                    l_sqlS = l_sqlS & "#" & Format(p_drS.GetValue(l_Idx_I), "yyyy/MM/dd HH:mm:ss") & "#"
                                Else
                                    l_sqlS = l_sqlS & "'" & Format(p_drS.GetValue(l_Idx_I), "yyyy/MM/dd HH:mm:ss") & "'"
                                End If
                            Case Else
                                ' All other types, such as numbers, go through NULLToZERO
                                ' unquoted, so a null number is written as that helper's result.
                                l_sqlS = l_sqlS & NULLToZERO(p_drS.GetValue(l_Idx_I))
                        End Select
                End Select
                l_sqlS = l_sqlS & ","
            Next
            ' Trims the final comma and closes the statement with ");".
            l_sqlS = l_sqlS.Substring(0, l_sqlS.Length - 1) & ");"
        Else
            ' Read must come before the WHERE clause below, because that clause reads the index
            ' value from p_drD.Item.
            p_drD.Read()
            'Update문장 생성
            l_sqlS = "UPDATE " & p_tblN & " SET "
            For l_Idx_I = 0 To p_drS.FieldCount - 1
                l_fldN_S = p_drS.GetName(l_Idx_I)
                Select Case l_fldN_S.ToUpper
                    ' Key and identity columns are never updated: company, ship, department,
                    ' SPICS_USE and the index field. They identify the row in the WHERE clause
                    ' instead.
                    Case "COMPANY_ID", "SHIP_ID", "DEPT_CODE", "SPICS_USE", p_idxF.ToUpper
                    Case "MAXIMO_FLAG"
                        If p_MaximoFlag Then
                            l_sqlS = l_sqlS & l_fldN_S & "=" & "TRUE,"
                        Else
                            l_sqlS = l_sqlS & l_fldN_S & "=" & "FALSE,"
                        End If
                    Case Else

                        ' When option OPTION_FLAG7 is "1", the equipment type, model and maker
                        ' columns keep their existing destination values.
                        If getOptionValue("OPTION_FLAG7") = "1" Then

                            Select Case l_fldN_S.ToUpper
                                Case "EQUIP_TYPE", "EQUIP_MODEL", "MAKER_NAME"
                                    Continue For
                                Case Else
                                    ' In IPMS or AEMS mode, the run-hour columns are also kept.
                                    ' Both branches apply this same mode check, so the only thing
                                    ' the option changes is the three equipment columns.
                                    Select Case glbAppInfo.SYSMODE
                                        Case eSYSMODE.IPMS, eSYSMODE.AEMS
                                            Select Case l_fldN_S.ToUpper
                                                Case "ACTUAL_RUN_HOURS", "TOTAL_RUN_HOURS", "EXPECTED_HOURS", "RUN_HOURS_UPDATE", "RUN_RATE"
                                                    Continue For
                                            End Select
                                        Case Else
                                    End Select
                            End Select
                        Else
                            Select Case glbAppInfo.SYSMODE
                                Case eSYSMODE.IPMS, eSYSMODE.AEMS
                                    Select Case l_fldN_S.ToUpper
                                        Case "ACTUAL_RUN_HOURS", "TOTAL_RUN_HOURS", "EXPECTED_HOURS", "RUN_HOURS_UPDATE", "RUN_RATE"
                                            Continue For
                                    End Select
                                Case Else
                            End Select
                        End If

                        ' The "column=" text is appended only after every skip check, so a skipped
                        ' column leaves nothing in the SET list.
                        l_sqlS = l_sqlS & l_fldN_S & "="
                        Select Case p_drS.GetFieldType(l_Idx_I).Name
                            Case "String"
                                If IsDBNull(p_drS.GetValue(l_Idx_I)) Then
                                    l_fldV_S = ""
                                ElseIf glbAppInfo.DB_TYPE = 0 Then
                                    l_fldV_S = chkEscapeStringOLEDB(p_drS.GetValue(l_Idx_I).ToString)
                                Else
                                    l_fldV_S = chkEscapeString(p_drS.GetValue(l_Idx_I).ToString)
                                End If
                                l_sqlS = l_sqlS & "'" & l_fldV_S & "'"

                            Case "DateTime"
                                If IsDBNull(p_drS.GetValue(l_Idx_I)) Then
                                    l_sqlS = l_sqlS & "NULL"
                                ElseIf glbAppInfo.DB_TYPE = 0 Then
                                    l_sqlS = l_sqlS & "#" & Format(p_drS.GetValue(l_Idx_I), "yyyy/MM/dd HH:mm:ss") & "#"
                                Else
                                    l_sqlS = l_sqlS & "'" & Format(p_drS.GetValue(l_Idx_I), "yyyy/MM/dd HH:mm:ss") & "'"
                                End If
                            Case Else
                                l_sqlS = l_sqlS & NULLToZERO(p_drS.GetValue(l_Idx_I))
                        End Select
                        l_sqlS = l_sqlS & ","
                End Select
            Next
            l_sqlS = l_sqlS.Substring(0, l_sqlS.Length - 1) & " "
            ' The company and ship in the WHERE clause come from the globals, matching the values
            ' used on insert.
            l_sqlS = l_sqlS & " WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID
            ' M_REPORT is matched without DEPT_CODE. Every other table also filters on the source
            ' row's escaped department code.
            If p_tblN <> "M_REPORT" Then
                If IsDBNull(p_drS.Item("DEPT_CODE")) Then
                    l_fldV_S = ""
                ElseIf glbAppInfo.DB_TYPE = 0 Then
                    l_fldV_S = chkEscapeStringOLEDB(p_drS.Item("DEPT_CODE").ToString)
                Else
                    l_fldV_S = chkEscapeString(p_drS.Item("DEPT_CODE").ToString)
                End If
                l_sqlS = l_sqlS & " AND DEPT_CODE='" & l_fldV_S & "'"
            End If
            ' The index value comes from the destination reader and is appended without quotes or
            ' escaping. Example: p_idxF EQUIP_NO with value 15 ends the statement with " AND
            ' EQUIP_NO=15;".
            l_sqlS = l_sqlS & " AND " & p_idxF & "=" & p_drD.Item(p_idxF) & ";"
        End If
        Return l_sqlS
    End Function

#End Region
End Module
