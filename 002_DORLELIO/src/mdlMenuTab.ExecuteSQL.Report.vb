' Builds one SQL statement as a string that copies a single source row into table p_tblN, either
' as an INSERT or as an UPDATE. The choice depends on whether the destination lookup reader p_drD
' returned any rows. Column names and values come from p_drS field by field, with the key column
' p_idxF and the names in p_skipF left out. COMPANY_ID and SHIP_ID are taken from the global
' company and ship settings, and the two flag columns are taken from the Boolean arguments, not
' from the source row. String and date literals are quoted according to glbAppInfo.DB_TYPE.
Partial Module mdlMenuTab
    Private Function makeExecuteSQLREP(ByVal p_drS As Object, ByVal p_drD As Object, ByVal p_tblN As String, ByVal p_idxF As String, _
                                       ByVal p_skipF() As String, ByVal p_MaximoFlag As Boolean, ByVal p_ImportFlag As Boolean) As String
        Dim i As Integer
        Dim sSQL As String
        Dim buf As String
        Dim sval As String
        ' An empty destination reader means no matching row exists yet, so an INSERT is built;
        ' otherwise the existing row is updated.
        If Not p_drD.HasRows Then
            '-----------------------INSERT-----------------------
            sSQL = "INSERT INTO " & p_tblN & " ("

            ' Every name except the key and the skip-list entries is appended with a trailing
            ' comma, and the values loop below must produce entries in the same order.
            For i = 0 To p_drS.FieldCount - 1
                buf = p_drS.GetName(i)
                If buf.ToUpper <> p_idxF.ToUpper Then
                    Dim Skip As Boolean = False
                    For Each item As String In p_skipF
                        If buf.ToUpper = item.ToUpper Then
                            Skip = True
                            Exit For
                        End If
                    Next
                    If Skip = False Then
                        sSQL = sSQL & buf
                        sSQL = sSQL & ","
                    End If
                End If
            Next
            ' The last comma is cut off: for columns A and B on table T this gives "INSERT INTO T
            ' (A,B) VALUES (".
            sSQL = sSQL.Substring(0, sSQL.Length - 1) & ") VALUES ("

            For i = 0 To p_drS.FieldCount - 1
                buf = p_drS.GetName(i)
                Select Case buf.ToUpper
                    ' These two values come from the globals, whatever p_drS holds in those
                    ' columns.
                    Case "COMPANY_ID"
                        sSQL = sSQL & glbCompanyID.ToString
                    Case "SHIP_ID"
                        sSQL = sSQL & glbAppInfo.SHIP_ID.ToString
                    ' The key is matched against the upper-cased name with p_idxF upper-cased too.
                    ' It is left out of the values whatever case p_idxF is passed in, which
                    ' keeps this list aligned with the column list.
                    Case p_idxF.ToUpper
                        Continue For
                    Case "MAXIMO_FLAG"
                        If p_MaximoFlag = True Then
                            sSQL = sSQL & "TRUE"
                        Else
                            sSQL = sSQL & "FALSE"
                        End If
                    Case "HQS_IMPORTED"
                        If p_ImportFlag = True Then
                            sSQL = sSQL & "TRUE"
                        Else
                            sSQL = sSQL & "FALSE"
                        End If
                    ' The skip list is only consulted for columns not matched above, so the named
                    ' special columns always receive a value here.
                    Case Else
                        Dim Skip As Boolean = False
                        For Each item As String In p_skipF
                            If buf.ToUpper = item.ToUpper Then
                                Skip = True
                                Exit For
                            End If
                        Next
                        If Skip = True Then
                            Continue For
                        End If

                        ' The literal form is chosen by the .NET type name of the field, not by
                        ' the column name.
                        Select Case p_drS.GetFieldType(i).Name
                            Case "String"
                                ' A null string becomes the empty literal '' rather than NULL.
                                If IsDBNull(p_drS.GetValue(i)) = True Then
                                    sval = ""
                                Else
                                    If glbAppInfo.DB_TYPE = MainDBType.OLEDB Then
                                        sval = chkEscapeStringOLEDB(p_drS.GetValue(i).ToString)
                                    Else
                                        sval = chkEscapeString(p_drS.GetValue(i).ToString)
                                    End If
                                End If
                                sSQL = sSQL & "'" & sval & "'"
                            Case "DateTime"
                                ' A null date is written as NULL. Otherwise OLEDB gets the value
                                ' wrapped in # delimiters, and other databases get it in single
                                ' quotes, in both cases formatted as year/month/day with 24-hour
                                ' time.
                                If IsDBNull(p_drS.GetValue(i)) = True Then
                                    sSQL = sSQL & "NULL"
                                Else
                                    If glbAppInfo.DB_TYPE = MainDBType.OLEDB Then
                                        sSQL = sSQL & "#" & Format$(p_drS.GetValue(i), "yyyy/MM/dd HH:mm:ss") & "#"
                                    Else
                                        sSQL = sSQL & "'" & Format$(p_drS.GetValue(i), "yyyy/MM/dd HH:mm:ss") & "'"
                                    End If
                                End If
                            ' Every other type, such as numbers and Booleans, goes through
                            ' NULLToZERO unquoted.
                            Case Else
                                sSQL = sSQL & NULLToZERO(p_drS.GetValue(i))
                        End Select
                End Select
                sSQL = sSQL & ","
            Next
            ' The trailing comma is replaced by the closing ");".
            sSQL = sSQL.Substring(0, sSQL.Length - 1) & ");"
        Else
            'PrimaryKey を取得
            p_drD.Read()
            '-----------------------UPDATE-----------------------
            sSQL = "UPDATE " & p_tblN & " SET "
            For i = 0 To p_drS.FieldCount - 1
                buf = p_drS.GetName(i)
                ' Company, ship, department and key are never put in SET because they identify the
                ' row in the WHERE clause built below.
                Select Case buf.ToUpper
                    Case "COMPANY_ID"
                        Continue For
                    Case "SHIP_ID"
                        Continue For
                    Case "DEPT_CODE"
                        Continue For
                    Case p_idxF.ToUpper
                        Continue For
                    ' Each flag column is set from its argument, so the source row's own value is
                    ' ignored.
                    Case "MAXIMO_FLAG"
                        If p_MaximoFlag = True Then
                            sSQL = sSQL & buf & "=TRUE,"
                        Else
                            sSQL = sSQL & buf & "=FALSE,"
                        End If
                        Continue For
                    Case "HQS_IMPORTED"
                        If p_ImportFlag = True Then
                            sSQL = sSQL & buf & "=TRUE,"
                        Else
                            sSQL = sSQL & buf & "=FALSE,"
                        End If
                        Continue For
                    Case "TR_HISTORY"
                        ' TR_HISTORY is written only when option 17 is 1 and both the destination
                        ' and source values are non-null; in every other case the column is left
                        ' out of SET and keeps its current value.
                        If getOptionValue("OPTION_FLAG17") = 1 Then

                            Dim v1 = p_drD.Item("TR_HISTORY")
                            Dim v2 = p_drS.Item("TR_HISTORY")

                            If IsDBNull(v1) = False Then
                                Dim str1 As String = v1

                                Dim trh As New TRHManager
                                ' The existing destination history is loaded first and the source
                                ' history is merged into it, so the stored value becomes the
                                ' merged JSON rather than a plain copy of the source.
                                trh.FromJson(str1)

                                If IsDBNull(v2) = False Then
                                    Dim str2 As String = v2
                                    trh.MergeFromSBS(str2)

                                    Dim str3 As String = trh.ToJson()
                                    If glbAppInfo.DB_TYPE = MainDBType.OLEDB Then
                                        sSQL = sSQL & "TR_HISTORY='" & chkEscapeStringOLEDB(str3) & "',"
                                    Else
                                        sSQL = sSQL & "TR_HISTORY='" & chkEscapeString(str3) & "',"
                                    End If

                                End If
                            End If
                        End If

                        ' This skips the generic handling below, so TR_HISTORY is never copied
                        ' straight from the source.
                        Continue For
                End Select
                ' Remaining columns are filtered by the case-insensitive skip list before being
                ' written as name=value.
                Dim Skip As Boolean = False
                For Each item As String In p_skipF
                    If buf.ToUpper = item.ToUpper Then
                        Skip = True
                        Exit For
                    End If
                Next
                If Skip = False Then
                    sSQL = sSQL & buf & "="

                    ' The literal rules here are the same as in the INSERT branch: '' for a null
                    ' string, NULL for a null date, and NULLToZERO for other types.
                    Select Case p_drS.GetFieldType(i).Name
                        Case "String"
                            If IsDBNull(p_drS.GetValue(i)) = True Then
                                sval = ""
                            Else
                                If glbAppInfo.DB_TYPE = MainDBType.OLEDB Then
                                    sval = chkEscapeStringOLEDB(p_drS.GetValue(i).ToString)
                                Else
                                    sval = chkEscapeString(p_drS.GetValue(i).ToString)
                                End If
                            End If
                            sSQL = sSQL & "'" & sval & "'"
                        Case "DateTime"
                            If IsDBNull(p_drS.GetValue(i)) = True Then
                                sSQL = sSQL & "NULL"
                            Else
                                If glbAppInfo.DB_TYPE = MainDBType.OLEDB Then
                                    sSQL = sSQL & "#" & Format$(p_drS.GetValue(i), "yyyy/MM/dd HH:mm:ss") & "#"
                                Else
                                    sSQL = sSQL & "'" & Format$(p_drS.GetValue(i), "yyyy/MM/dd HH:mm:ss") & "'"
                                End If
                            End If
                        Case Else
                            sSQL = sSQL & NULLToZERO(p_drS.GetValue(i))
                    End Select
                    sSQL = sSQL & ","
                End If
            Next

            ' The final comma is replaced by a space before WHERE is appended.
            sSQL = sSQL.Substring(0, sSQL.Length - 1) & " "
            ' The row is limited to the current company and ship from the globals.
            sSQL = sSQL & " WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID
            ' Every table except M_REPORT is also filtered by the source row's DEPT_CODE, which is
            ' why DEPT_CODE was left out of SET.
            If p_tblN <> "M_REPORT" Then
                If glbAppInfo.DB_TYPE = MainDBType.OLEDB Then
                    sSQL &= " AND DEPT_CODE='" & chkEscapeStringOLEDB(p_drS.Item("DEPT_CODE").ToString) & "'"
                Else
                    sSQL &= " AND DEPT_CODE='" & chkEscapeString(p_drS.Item("DEPT_CODE").ToString) & "'"
                End If
            End If
            ' The key value is read from the destination row positioned by Read above and is
            ' appended without quotes.
            sSQL &= " AND " & p_idxF & "=" & p_drD.Item(p_idxF) & ";"
        End If

        ' The result is either an INSERT or an UPDATE string ending in a semicolon; nothing is
        ' executed here.
        Return sSQL

    End Function
End Module
