' Builds the text of one SQL statement that copies a single source row into the table p_tblN. It
' builds an UPDATE when the destination reader already holds a row and an INSERT when it does not.
' Both readers are passed as Object and used late-bound, which is why Option Strict is off here.
' COMPANY_ID, SHIP_ID and MAXIMO_FLAG take their values from globals or from a parameter instead
' of from the source row.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports log4net
Imports log4net.Config
Partial Module mdlMenuTab

    '''*******************************************************************************
    ''' <summary>
    ''' SQL実行
    ''' </summary>
    '''*******************************************************************************
    Private Function makeExecuteSQL(ByVal p_drS As Object, ByVal p_drD As Object, ByVal p_tblN As String, _
                                    ByVal p_idxF As String, ByVal p_MaximoFlag As Boolean, Optional ByVal p_optFlag As String = "2") As String

        Dim stmtSQL As String
        Dim strWork As String
        Dim fldIndex As Integer
        Dim txt As String

        ' An empty destination reader means an INSERT. Example: source fields ID,COMPANY_ID,NAME
        ' with p_idxF "ID" gives "INSERT INTO T (COMPANY_ID,NAME) VALUES (<glbCompanyID>,'<escaped
        ' name>');".
        If Not p_drD.HasRows Then
            stmtSQL = "INSERT INTO " & p_tblN & " ("
            For fldIndex = 0 To p_drS.FieldCount - 1
                strWork = p_drS.GetName(fldIndex)
                If strWork.ToUpper <> p_idxF.ToUpper Then
                    stmtSQL = stmtSQL & strWork
                    stmtSQL = stmtSQL & ","
                End If
            Next
            ' Cuts the trailing comma. If every field were the key, this would cut the opening
            ' parenthesis instead.
            stmtSQL = stmtSQL.Substring(0, stmtSQL.Length - 1) & ") VALUES ("

            For fldIndex = 0 To p_drS.FieldCount - 1
                strWork = p_drS.GetName(fldIndex)
                Select Case strWork.ToUpper
                    Case "COMPANY_ID"
                        stmtSQL = stmtSQL & glbCompanyID.ToString
                    Case "SHIP_ID"
                        stmtSQL = stmtSQL & glbAppInfo.SHIP_ID.ToString
                    Case p_idxF.ToUpper
                        Continue For
                    Case "MAXIMO_FLAG"
                        If p_MaximoFlag Then
                            stmtSQL = stmtSQL & "TRUE"
                        Else
                            stmtSQL = stmtSQL & "FALSE"
                        End If

                    Case Else
                        ' The value format is chosen by the .NET type name of the source field.
                        ' Types other than String and DateTime go through NULLToZERO unquoted.
                        Select Case p_drS.GetFieldType(fldIndex).Name
                            Case "String"
                                ' A null string is written as the empty literal '' rather than
                                ' NULL.
                                If IsDBNull(p_drS.GetValue(fldIndex)) Then

                                    txt = ""
                                ElseIf glbAppInfo.DB_TYPE = 0 Then

                                    txt = chkEscapeStringOLEDB(DECODE_Str(p_drS.GetValue(fldIndex), 0))
                                Else

                                    txt = chkEscapeString(DECODE_Str(p_drS.GetValue(fldIndex), 0))
                                End If
                                stmtSQL = stmtSQL & "'" & txt & "'"
                            Case "DateTime"
                                If IsDBNull(p_drS.GetValue(fldIndex)) Then
                                    stmtSQL = stmtSQL & "NULL"
                                ElseIf glbAppInfo.DB_TYPE = 0 Then
                                    ' DB_TYPE 0 gets a #-delimited date literal, and any other
                                    ' value gets a quoted string, both formatted yyyy/MM/dd
                                    ' HH:mm:ss.
                                    stmtSQL = stmtSQL & "#" & Format(p_drS.GetValue(fldIndex), "yyyy/MM/dd HH:mm:ss") & "#"
                                Else
                                    stmtSQL = stmtSQL & "'" & Format(p_drS.GetValue(fldIndex), "yyyy/MM/dd HH:mm:ss") & "'"
                                End If
                            Case Else
                                stmtSQL = stmtSQL & NULLToZERO(p_drS.GetValue(fldIndex))
                        End Select
                End Select
                ' Every branch except the skipped key reaches this point, so exactly one comma
                ' follows each value.
                stmtSQL = stmtSQL & ","
            Next
            stmtSQL = stmtSQL.Substring(0, stmtSQL.Length - 1) & ");"
        Else
            p_drD.Read()
            stmtSQL = "UPDATE " & p_tblN & " SET "
            For fldIndex = 0 To p_drS.FieldCount - 1
                strWork = p_drS.GetName(fldIndex)
                Select Case strWork.ToUpper
                    ' Identity and key columns are left out of SET because they belong to the
                    ' WHERE clause.
                    Case "COMPANY_ID", "SHIP_ID", "DEPT_CODE", p_idxF.ToUpper
                        Continue For
                    Case "WORK_PROCEDURE"
                        ' With p_optFlag "1", WORK_PROCEDURE keeps its destination value. The
                        ' default "2" overwrites it.
                        If p_optFlag = "1" Then
                            Continue For
                        End If
                        stmtSQL = stmtSQL & strWork & "="
                    ' This branch writes its own comma and skips the shared value writer below.
                    Case "MAXIMO_FLAG"
                        If p_MaximoFlag Then
                            stmtSQL = stmtSQL & strWork & "=TRUE,"
                        Else
                            stmtSQL = stmtSQL & strWork & "=FALSE,"
                        End If
                        Continue For
                    Case Else
                        stmtSQL = stmtSQL & strWork & "="
                End Select
                Select Case p_drS.GetFieldType(fldIndex).Name
                    Case "String"
                        If IsDBNull(p_drS.GetValue(fldIndex)) Then
                            txt = ""
                        ElseIf glbAppInfo.DB_TYPE = 0 Then
                            txt = chkEscapeStringOLEDB(DECODE_Str(p_drS.GetValue(fldIndex), 0))
                        Else
                            txt = chkEscapeString(DECODE_Str(p_drS.GetValue(fldIndex), 0))
                        End If
                        stmtSQL = stmtSQL & "'" & txt & "'"
                    Case "DateTime"
                        If IsDBNull(p_drS.GetValue(fldIndex)) Then
                            stmtSQL = stmtSQL & "NULL"
                        ElseIf glbAppInfo.DB_TYPE = 0 Then
                            stmtSQL = stmtSQL & "#" & Format(p_drS.GetValue(fldIndex), "yyyy/MM/dd HH:mm:ss") & "#"
                        Else
                            stmtSQL = stmtSQL & "'" & Format(p_drS.GetValue(fldIndex), "yyyy/MM/dd HH:mm:ss") & "'"
                        End If
                    Case Else
                        stmtSQL = stmtSQL & NULLToZERO(p_drS.GetValue(fldIndex))
                End Select
                stmtSQL = stmtSQL & ","
            Next
            ' The last comma is replaced by a space before WHERE is appended.
            stmtSQL = stmtSQL.Substring(0, stmtSQL.Length - 1) & " "
            ' The row is located by the global company and ship ids, not by the values in the
            ' source row.
            stmtSQL = stmtSQL & " WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID
            ' M_REPORT is matched without DEPT_CODE. Other tables require a DEPT_CODE field in the
            ' source row.
            If p_tblN <> "M_REPORT" Then
                If glbAppInfo.DB_TYPE = 0 Then
                    txt = chkEscapeStringOLEDB(p_drS.Item("DEPT_CODE").ToString)
                Else
                    txt = chkEscapeString(p_drS.Item("DEPT_CODE").ToString)
                End If
                stmtSQL = stmtSQL & " AND DEPT_CODE='" & txt & "'"
            End If
            ' The key value comes from the destination row and is appended without quotes.
            stmtSQL = stmtSQL & " AND " & p_idxF & "=" & p_drD.Item(p_idxF) & ";"

        End If
        ' Only returns the text and does not run it.
        Return stmtSQL
    End Function
End Module
