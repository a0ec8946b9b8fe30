' Builds SQL fragments from the current row of a data reader and compares field names between two
' sources. makeINSQuery2 walks the reader's fields twice, first for column names and then for
' values. Both passes skip the same fields so names and values stay aligned, and it returns the
' "(columns) VALUES (values);" tail of an INSERT. chkskipField and chkskipField2 return
' comma-joined names of source fields that the destination lacks.
Partial Module mdlMenuTab
    Private Function makeINSQuery2(ByRef p_dr As Object, ByVal p_Type As Byte, ByVal p_Mode As Byte) As String
        Dim sqlstr As String = ""
        Dim col As String = ""

        sqlstr = "("
        For i As Short = 0 To p_dr.FieldCount - 1
            With p_dr
                Select Case .GetName(i).ToUpper
                    Case "DEPT_CODE"
                        ' DEPT_CODE is written only when p_Mode is nonzero. The value loop repeats
                        ' this rule, so changing one pass without the other misaligns columns and
                        ' values.
                        If p_Mode = 0 Then Continue For
                    Case "REPORT_ID", "SHIP_CODE2", "EQUIP_MODEL_SFI", "CALL_SIGN"
                        Continue For
                End Select
                ' sqlstr starts as "(", so a length of 1 means no column has been written yet.
                If sqlstr.Length > 1 Then
                    sqlstr = sqlstr & ","
                End If
                sqlstr = sqlstr & .GetName(i)
            End With
        Next i
        sqlstr = sqlstr & ") VALUES ("
        ' vstart marks where the values begin, so the same comma test works in the second pass.
        Dim vstart As Integer = sqlstr.Length
        For i As Short = 0 To p_dr.FieldCount - 1
            With p_dr
                Select Case .GetName(i).ToUpper
                    Case "DEPT_CODE"
                        If p_Mode = 0 Then Continue For
                    Case "REPORT_ID", "SHIP_CODE2", "EQUIP_MODEL_SFI", "CALL_SIGN"
                        Continue For
                End Select
                If sqlstr.Length > vstart Then
                    sqlstr = sqlstr & ","
                End If
                Select Case .GetFieldType(i).Name
                    Case "String"
                        ' When p_Type is 0, strings use the OLE DB escaper and dates use #...#
                        ' literals; otherwise dates are single-quoted.
                        If p_Type = 0 Then
                            col = chkEscapeStringOLEDB(.GetValue(i).ToString)
                        Else
                            col = chkEscapeString(.GetValue(i).ToString)
                        End If
                        sqlstr = sqlstr & "'" & col & "'"
                    Case "DateTime"
                        If IsDBNull(.GetValue(i)) = True Then
                            sqlstr = sqlstr & "NULL"
                        Else
                            If p_Type = 0 Then
                                sqlstr = sqlstr & "#" & Format(.GetValue(i), "yyyy/MM/dd HH:mm:ss") & "#"
                            Else
                                sqlstr = sqlstr & "'" & Format(.GetValue(i), "yyyy/MM/dd HH:mm:ss") & "'"
                            End If
                        End If
                    Case Else
                        ' Other field types are appended unquoted through NULLToZERO.
                        sqlstr = sqlstr & NULLToZERO(.GetValue(i))
                End Select
            End With
        Next i
        sqlstr = sqlstr & ");"

        Return sqlstr
    End Function
    Private Function chkskipField(ByVal p_drS As Object, ByVal p_dtD As Object) As String
        Dim s As String = ""
        Dim fn As String
        For i As Short = 0 To p_drS.FieldCount - 1
            fn = p_drS.GetName(i)
            ' Each source name not found among p_dtD's Columns is appended.
            If Not p_dtD.Columns.Contains(fn) Then
                If s <> "" Then s = s & ","
                s = s & fn
            End If
        Next i
        Return s
    End Function
    Private Function chkskipField2(ByVal p_drS As Object, ByVal p_drD As Object) As String
        Dim s As String = ""
        Dim fn As String
        Dim fnD As String
        For i As Short = 0 To p_drS.FieldCount - 1
            fn = p_drS.GetName(i)
            For j As Short = 0 To p_drD.FieldCount - 1
                fnD = p_drD.GetName(j)
                ' On an exact name match, GoTo skips the append for this source field.
                If fn = fnD Then GoTo NextField
            Next j
            If s <> "" Then s = s & ","
            s = s & fn
NextField:
        Next i
        Return s
    End Function
End Module
