' Builds the comma-separated value list for an SQL INSERT from a data reader's current row. Listed
' key and spare columns are skipped, strings are escaped, dates are formatted and nulls get
' defaults. Equipment codes can first be mapped through a lookup table on the first sheet of a
' spreadsheet control. Escaping style depends on the global database type value.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread

Partial Public Class clsDBConv

    Public Delegate Sub ResponseEventHandler(ByRef msg As String)

    '文字列の補整
    Public Function makeINSQueryValue(ByVal p_dr As Object) As String
        Dim strLine As String : strLine = ""
        Dim strEsc As String
        ' c counts values already written, so every value except the first gets a leading comma;
        ' skipped columns never raise it.
        Dim i As Short, c As Short : c = 0

        For i = 0 To p_dr.FieldCount - 1
            Select Case p_dr.GetName(i).ToUpper
                ' These columns get no entry at all in the value list.
                Case "COMPANY_ID", "SHIP_ID", "PERIOD_ID", "PIC_ID", "PLAN_ID", "IMPEXP_ID", "SERIAL", _
                     "SPARE1", "SPARE2", "SPARE3", "SPARE4", "SPARE5", "SPARE6", "SAPRE6", "DORLELIO_USE", "CONV_ID"
                    '何もしない
                Case "EQUIP_CODE"
                    If c > 0 Then
                        strLine = strLine & ","
                    End If
                    ' A null equipment code becomes an empty quoted string rather than NULL;
                    ' otherwise it is mapped with the conversion flag, sheet and column held in
                    ' members.
                    strLine = strLine & "'" & chkEscapeString(If(IsDBNull(p_dr.GetValue(i)), "", convEquipCode(p_dr.GetValue(i).ToString, m_CONVF, m_BOOK, m_TCOL))) & "'"
                    c = c + 1
                Case Else
                    '値を連結する
                    If c > 0 Then
                        strLine = strLine & ","
                    End If

                    Select Case p_dr.GetFieldType(i).Name
                        Case "String"
                            ' A DBNull value's ToString gives an empty string, so null text
                            ' columns become ''.
                            strEsc = chkEscapeString(p_dr.GetValue(i).ToString)
                            strLine = strLine & "'" & strEsc & "'"
                        Case "DateTime"
                            If IsDBNull(p_dr.GetValue(i)) Then
                                strLine = strLine & "NULL"
                            Else
                                strLine = strLine & "'" & Format(p_dr.GetValue(i), "yyyy/MM/dd HH:mm:ss") & "'"
                            End If
                        Case Else
                            ' Any other null type is written as 0; non-null values use their
                            ' default string form.
                            If IsDBNull(p_dr.GetValue(i)) Then
                                strLine = strLine & "0"
                            Else
                                strLine = strLine & p_dr.GetValue(i)
                            End If
                    End Select
                    c = c + 1
            End Select
        Next

        Return strLine
    End Function

    Public Function chkEscapeString(ByVal p_str As String) As String
        Dim strWk As String : strWk = p_str

        If strWk = "" Then
            Return strWk
        End If

        ' Type 0 doubles single quotes (O'Neil becomes O''Neil). Otherwise backslashes are escaped
        ' first, so the backslashes added before quotes are not doubled again.
        If g_DBType = 0 Then
            'エスケープ処理
            strWk = Replace(strWk, "'", "''", 1, -1, CompareMethod.Text)
        Else
            'エスケープ処理
            strWk = Replace(strWk, "\", "\\", 1, -1, CompareMethod.Text)
            strWk = Replace(strWk, "'", "\'", 1, -1, CompareMethod.Text)
            strWk = Replace(strWk, """", "\""", 1, -1, CompareMethod.Text)
        End If

        Return strWk

    End Function

    Private Function convEquipCode(ByVal p_oldCode As String, ByVal p_Flag As Boolean, ByRef p_BOOK As FpSpread, ByVal p_TCOL As Integer) As String
        Dim resStr As String : resStr = p_oldCode

        ' When conversion is off, the sheet is never read.
        If p_Flag = False Then
            Return resStr
        End If

        With p_BOOK.Sheets(0)
            Dim i As Integer
            ' Data rows start at index 9, and the scan stops at the first empty column-7 cell. The
            ' first match in column p_TCOL returns column 7; with no match, the old code is kept.
            i = 9
            Do While .Cells(i, 7).Value <> ""
                If .Cells(i, p_TCOL).Value = p_oldCode Then
                    resStr = .Cells(i, 7).Value
                    Exit Do
                End If
                i = i + 1
            Loop
        End With

        Return resStr
    End Function

End Class
