Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Module mdlMenuTab

#Region "PLAN DATA 연동 Function"

    ''' <summary>
    ''' Builds one SQL statement from the current row of the source reader p_drS. It builds an
    ''' INSERT when the destination reader p_drD has no rows, and otherwise an UPDATE keyed on the
    ''' first destination row's PLAN_ID. Both readers are late-bound Objects, so p_drS must already
    ''' be positioned on a row. When p_optFlag is "1", WORK_PROCEDURE is left out of the UPDATE.
    ''' </summary>
    Private Function makeExecuteSQLPLAN(p_drS As Object, p_drD As Object, p_tblN As String, p_MaximoFlag As Boolean, Optional p_optFlag As String = "2") As String
        Dim strSQL As String, strField() As String, i As Integer, j As Integer
        Dim chkData As String
        Dim strLang As String '2016.08.31 Language 처리

        ' No matching destination row exists, so the source row is inserted.
        If p_drD.HasRows = False Then
            ' chkskipField2 yields a comma-separated list of field names that are left out of both
            ' the column list and the value list.
            chkData = chkskipField2(p_drS, p_drD)
            strField = Split(chkData, ",")
            ' Splitting an empty string gives one empty element, so the array is emptied to make
            ' the skip loops run zero times.
            If chkData = "" Then
                Array.Resize(strField, 0)
            End If

            strSQL = "INSERT INTO " & p_tblN & " ("
            ' The first pass writes the column names. PLAN_ID and ATTACHMENT are never copied. The
            ' skip check compares names exactly and is case-sensitive, while the Select compares
            ' in upper case.
            For i = 0 To p_drS.FieldCount - 1
                strLang = p_drS.GetName(i)
                Select Case strLang.ToUpper
                    Case "PLAN_ID", "ATTACHMENT"
                    Case Else
                        For j = 0 To strField.Length - 1
                            ' Jumping to the label skips both the name and its trailing comma.
                            If strLang = strField(j) Then GoTo Exist_Next
                        Next

                        strSQL = strSQL & strLang
                        strSQL = strSQL & ","
                End Select
Exist_Next:
            Next
            ' Removes the last comma and opens the value list.
            strSQL = strSQL.Substring(0, strSQL.Length - 1) & ") VALUES ("

            ' The second pass must skip exactly the same fields in the same order, so that each
            ' value lines up with its column.
            For i = 0 To p_drS.FieldCount - 1
                strLang = p_drS.GetName(i)
                Select Case strLang.ToUpper
                    ' COMPANY_ID and SHIP_ID take the global values, not the source values, so the
                    ' new row is stamped with the current company and ship.
                    Case "COMPANY_ID" : strSQL = strSQL & glbCompanyID.ToString
                    Case "SHIP_ID" : strSQL = strSQL & glbAppInfo.SHIP_ID.ToString
                    Case "MAXIMO_FLAG"
                        If p_MaximoFlag Then
                            strSQL += "TRUE"
                        Else
                            strSQL += "FALSE"
                        End If
                    ' The jump bypasses the comma append below, mirroring the column pass.
                    Case "PLAN_ID", "ATTACHMENT"
                        GoTo Not_Exist_Next
                    Case Else
                        For j = 0 To strField.Length - 1
                            If strLang = strField(j) Then GoTo Not_Exist_Next
                        Next

                        ' The literal form is chosen by CLR type name: strings are quoted, dates
                        ' depend on the database, and everything else is appended unquoted.
                        Select Case p_drS.GetFieldType(i).Name
                            Case "String"
                                Dim strValue As String
                                ' A NULL string is written as an empty quoted string, not as SQL
                                ' NULL.
                                If IsDBNull(p_drS.GetValue(i)) Then
                                    strValue = ""
                                Else
                                    '2016.08.24 Access파일 및 SQL Server 분리
                                    If glbAppInfo.DB_TYPE = clsDORLELIO_TYPE.Access Then
                                        ' The text is run through DECODE_Str and then escaped with
                                        ' the Access (OLE DB) variant. Other databases use
                                        ' chkEscapeString.
                                        strValue = chkEscapeStringOLEDB(DECODE_Str(p_drS.GetValue(i), 0))
                                    Else
                                        strValue = chkEscapeString(DECODE_Str(p_drS.GetValue(i), 0))
                                    End If
                                End If
                                strSQL = strSQL & "'" & strValue & "'"
                                '2016.08.31 Language 처리
                            Case "DateTime"
                                If IsDBNull(p_drS.GetValue(i)) Then
                                    strSQL = strSQL & "NULL"
                                Else
                                    If glbAppInfo.DB_TYPE = clsDORLELIO_TYPE.Access Then
                                        ' Access date literals are wrapped in # marks; other
                                        ' databases get the same pattern in single quotes.
                                        strSQL = strSQL & "#" & Format(p_drS.GetValue(i), "yyyy/MM/dd HH:mm:ss") & "#"
                                    Else
                                        strSQL = strSQL & "'" & Format(p_drS.GetValue(i), "yyyy/MM/dd HH:mm:ss") & "'"
                                    End If
                                End If
                            Case Else
                                ' Non-string, non-date values pass through NULLToZERO and are
                                ' appended unquoted.
                                strSQL = strSQL & NULLToZERO(p_drS.GetValue(i))
                        End Select
                End Select

                strSQL = strSQL & ","
Not_Exist_Next:
            Next
            ' Replaces the final comma with the closing parenthesis and semicolon.
            strSQL = strSQL.Substring(0, strSQL.Length - 1) & ");"
        Else
            ' Moves to the destination's first row so its PLAN_ID can be read for the WHERE
            ' clause.
            p_drD.Read()
            strSQL = "UPDATE " & p_tblN & " SET "
            For i = 0 To p_drS.FieldCount - 1
                strLang = p_drS.GetName(i)
                Select Case strLang.ToUpper
                    ' Key columns and ATTACHMENT are left out of SET; the keys reappear in the
                    ' WHERE clause.
                    Case "COMPANY_ID", "SHIP_ID", "PLAN_ID", "ATTACHMENT"
                        GoTo continueNext
                    Case "WORK_PROCEDURE"
                        If p_optFlag = "1" Then
                            GoTo continueNext
                        Else
                            strSQL = strSQL & strLang & "="
                        End If
                    ' This branch writes the name, the value and the comma itself, then jumps past
                    ' the shared value code.
                    Case "MAXIMO_FLAG"
                        If p_MaximoFlag Then
                            strSQL += strLang & "=TRUE,"
                        Else
                            strSQL += strLang & "=FALSE,"
                        End If
                        GoTo continueNext
                    Case Else
                        strSQL = strSQL & strLang & "="
                End Select

                Select Case p_drS.GetFieldType(i).Name
                    Case "String"
                        Dim strValue As String
                        If IsDBNull(p_drS.GetValue(i)) Then
                            strValue = ""
                        Else
                            '2016.08.24 Access파일 및 SQL Server 분리
                            If glbAppInfo.DB_TYPE = clsDORLELIO_TYPE.Access Then
                                strValue = chkEscapeStringOLEDB(DECODE_Str(p_drS.GetValue(i), 0))
                            Else
                                strValue = chkEscapeString(DECODE_Str(p_drS.GetValue(i), 0))
                            End If
                        End If

                        strSQL = strSQL & "'" & strValue & "'"
                        '2016.08.31 Language 처리
                    Case "DateTime"
                        If IsDBNull(p_drS.GetValue(i)) Then
                            strSQL = strSQL & "NULL"
                        Else
                            If glbAppInfo.DB_TYPE = clsDORLELIO_TYPE.Access Then
                                strSQL = strSQL & "#" & Format(p_drS.GetValue(i), "yyyy/MM/dd HH:mm:ss") & "#"
                            Else
                                strSQL = strSQL & "'" & Format(p_drS.GetValue(i), "yyyy/MM/dd HH:mm:ss") & "'"
                            End If
                        End If
                    Case Else
                        strSQL = strSQL & NULLToZERO(p_drS.GetValue(i))
                End Select

                strSQL = strSQL & ","
continueNext:
            Next
            ' Drops the trailing comma of the SET list.
            strSQL = strSQL.Substring(0, strSQL.Length - 1) & " "
            ' Updates are limited to rows of the global company and ship.
            strSQL = strSQL & " WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID
            '2017.09.11
            If p_tblN <> "M_REPORT" Then
                If p_drS.Item("DEPT_CODE") <> "E" Then
                    strSQL = strSQL & " AND DEPT_CODE<>'E'"
                Else
                    strSQL = strSQL & " AND DEPT_CODE='E'"
                End If
            End If
            ' PLAN_ID comes from the destination row and is appended unquoted.
            strSQL = strSQL & " AND PLAN_ID=" & p_drD.Item("PLAN_ID") & ";"
        End If

        Return strSQL
    End Function
#End Region

End Module
