Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Globalization

'共通関数
Module mdlCommon

    Public Enum enmLang
        ENGLISH = 0
        JAPANESE = 1
    End Enum
    Public Const ENGLISH_LANG As Integer = 0

    '日付の変換種別 (convDate / DECODE_Date の mode)
    Public Enum enmDate
        D_TYPE1 = 1
        D_TYPE2 = 2
        D_TYPE7 = 7
        D_TYPE8 = 8
        D_TYPE12 = 12
    End Enum
    Public Const DECODE_BASIC As Integer = 0
    Public Const CONV_DATE_OBJ As Integer = 1

    Private Const JP_FONT As String = "MS UI Gothic"
    Private ReadOnly NO_DATE As Date = #1/1/1900#

#Region "言語"
    'テキスト設定(日本語フォント)  フォームは現在のキャプションに追加する
    Public Sub setJText(ByVal obj As Object, ByVal text As String, Optional ByVal jpFont As Boolean = True, Optional ByVal sizeDelta As Single = 0)
        ' Nothing is ignored. Property access is late bound, so an object that has no Text or Font
        ' property raises MissingMemberException, which is swallowed. Any object can therefore be
        ' passed: a Form gets the text appended to its existing caption, and any other control has
        ' its text replaced.
        If obj Is Nothing Then Exit Sub
        Try
            If TypeOf obj Is Form Then
                obj.Text = obj.Text & text
            Else
                obj.Text = text
            End If
        Catch ex As MissingMemberException
        End Try
        ' When jpFont is False, only the text is set and the font is left as it was.
        If Not jpFont Then Exit Sub
        Try
            Dim f As Font = obj.Font
            If f IsNot Nothing Then
                ' The size is reduced by sizeDelta but kept at 1 or more, because Font rejects a
                ' size of zero or less. For example, size 9 with a delta of 10 gives 1, not -1.
                ' The style and unit of the old font are kept.
                obj.Font = New Font(JP_FONT, Math.Max(1.0F, f.Size - sizeDelta), f.Style, f.Unit)
            End If
        Catch ex As MissingMemberException
        End Try
    End Sub

    Public Function setIfLangText(ByVal textEN As String, ByVal textJP As String) As String
        ' Only JAPANESE selects the Japanese text. Any other LANG value, including an unexpected
        ' one, gets the English text.
        Return If(glbAppInfo.LANG = enmLang.JAPANESE, textJP, textEN)
    End Function

    Public Function setIfLangMonthName(ByVal month As Integer) As String
        ' In Japanese the number gets a month suffix, so 3 becomes "3月". Otherwise the invariant
        ' culture's abbreviation is used, so 3 becomes "Mar" whatever the machine's locale.
        If glbAppInfo.LANG = enmLang.JAPANESE Then Return month & "月"
        Return CultureInfo.InvariantCulture.DateTimeFormat.GetAbbreviatedMonthName(month)
    End Function
#End Region

#Region "会社・船"
    Public Function GetCompanyName() As String
        ' selectValue returns Nothing when the query fails or finds no row. DECODE_Str mode 0
        ' turns that into "", so this never returns Nothing.
        Return DECODE_Str(selectValue(glbCNN_SYSDB, "SELECT COMPANY_NAME FROM M_COMPANY WHERE COMPANY_ID=", glbCompanyID), 0)
    End Function

    '船名タイトル 1:船名(船コード) その他:船名
    Public Function makeShipTitle(ByVal p_mode As Integer) As String
        Dim name As String = DECODE_Str(selectValue(glbCNN_SYSDB, "SELECT SHIP_NAME FROM M_SHIP WHERE SHIP_ID=", glbAppInfo.SHIP_ID), 0)
        ' With mode 1 the ship code is added in parentheses, giving "Name (CODE)". Any other mode
        ' returns the name alone.
        If p_mode = 1 Then Return name & " (" & glbAppInfo.SHIP_CODE & ")"
        Return name
    End Function

    'SQL(最後のパラメータ1つ)を実行して先頭の値を返す
    Friend Function selectValue(ByVal p_cnnStr As String, ByVal p_sql As String, ByVal p_value As Object) As Object
        ' The connection is opened per call. The command's result is the first column of the first
        ' row. Any error is logged and Nothing is returned. The Finally block closes the
        ' connection and disposes the command on success and failure alike, and it runs after the
        ' Return inside Try.
        Dim cnn As Object = Nothing, cmd As Object = Nothing
        Try
            cnn = openDatabase(p_cnnStr)
            setCommandObj(cmd, cnn)
            ' The placeholder is appended to p_sql, so the SQL must end exactly where the value
            ' belongs. For example, "…WHERE COMPANY_ID=" becomes "…WHERE COMPANY_ID=?" when
            ' DB_TYPE is 0.
            cmd.CommandText = p_sql & sqlParam(cmd, "p1", p_value)
            Return cmd.ExecuteScalar()
        Catch ex As Exception
            WriteTraceLog("selectValue() " & p_sql, ex)
            Return Nothing
        Finally
            closeDatabase(cnn)
            subDispose(cmd)
        End Try
    End Function

    'パラメータを追加し、SQL上の記述(OLEDB:? MySQL:@名前)を返す
    Friend Function sqlParam(ByVal p_cmd As Object, ByVal p_name As String, ByVal p_value As Object) As String
        p_cmd.Parameters.AddWithValue("@" & p_name, p_value)
        ' The parameter is always registered as "@name". The SQL text uses a positional "?" when
        ' DB_TYPE is 0 and "@name" otherwise. With "?" the values bind by position, so calls must
        ' follow the order of the placeholders in the SQL.
        Return If(glbAppInfo.DB_TYPE = 0, "?", "@" & p_name)
    End Function
#End Region

#Region "開放・ファイル・ログ"
    Public Sub subDispose(ByRef obj As Object)
        ' Errors from Dispose are swallowed. Because obj is ByRef, the caller's variable is set to
        ' Nothing afterwards.
        If obj Is Nothing Then Exit Sub
        Try
            If TypeOf obj Is IDisposable Then CType(obj, IDisposable).Dispose()
        Catch ex As Exception
        End Try
        obj = Nothing
    End Sub

    Public Sub releaseComObj(ByRef obj As Object)
        Try
            ' COM objects are released through Marshal, and other disposables are disposed. In
            ' both cases the caller's variable is cleared.
            If obj IsNot Nothing AndAlso Runtime.InteropServices.Marshal.IsComObject(obj) Then
                Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            ElseIf TypeOf obj Is IDisposable Then
                CType(obj, IDisposable).Dispose()
            End If
        Catch ex As Exception
        End Try
        obj = Nothing
    End Sub

    Public Sub subDeleteFile(ByVal p_folder As String, ByVal p_pattern As String)
        ' A missing folder is ignored. Each file's attributes are reset first so that read-only
        ' files can be deleted. A failure on one file is logged and the loop goes on to the next.
        p_folder = localPath(p_folder)
        If Not Directory.Exists(p_folder) Then Exit Sub
        For Each f As String In Directory.GetFiles(p_folder, p_pattern)
            Try
                File.SetAttributes(f, FileAttributes.Normal)
                File.Delete(f)
            Catch ex As Exception
                WriteTraceLog("subDeleteFile() " & f, ex)
            End Try
        Next
    End Sub

    'トレースログ (PMSC.ini のフォルダの TraceLog.txt)
    Public Sub WriteTraceLog(ByVal p_msg As String, ByVal ex As Exception)
        Try
            ' The log goes to the INI folder, or to the startup folder when glbINIPATH is empty.
            ' Any failure while writing is swallowed, so logging never throws to its caller.
            Dim dir As String = If(glbINIPATH = "", Application.StartupPath, localPath(glbINIPATH))
            Dim line As String = Format(Now, "yyyy/MM/dd HH:mm:ss") & vbTab & p_msg
            ' The exception message follows a tab, and the stack trace starts on its own line.
            If ex IsNot Nothing Then line &= vbTab & ex.Message & vbCrLf & ex.StackTrace
            File.AppendAllText(Path.Combine(dir, "TraceLog.txt"), line & vbCrLf)
        Catch e As Exception
        End Try
    End Sub

    'Windows形式のパス("\")をこの環境の区切り文字にする
    Friend Function localPath(ByVal p As String) As String
        ' Where the separator is already "\", the path is returned unchanged. Elsewhere each "\"
        ' is replaced, so "data\ini" becomes "data/ini".
        If p Is Nothing OrElse Path.DirectorySeparatorChar = "\"c Then Return p
        Return p.Replace("\"c, Path.DirectorySeparatorChar)
    End Function
#End Region

#Region "INIファイル"
    '第3引数はINIファイルのパス、またはPMSC.ini の既定値。
    'ファイル指定時にキーが無ければ "ERROR"、PMSC.ini ではその既定値を返す。
    Public Function GetINIValue(ByVal p_section As String, ByVal p_key As String, Optional ByVal p_fileOrDefault As String = "") As String
        Dim iniFile As String = iniFileName(p_fileOrDefault)
        ' iniFileName decides whether the third argument is a file or a default. When it resolves
        ' to PMSC.ini, a missing file or key returns the argument itself as the default, so
        ' GetINIValue("S","K","0") yields "0". For any other file the result is "ERROR".
        Dim ret As String = If(iniFile = iniFileName(""), p_fileOrDefault, "ERROR")
        Dim inSection As Boolean = False
        If Not File.Exists(iniFile) Then Return ret
        ' Section and key names are compared case-insensitively. Lines starting with ";" are
        ' skipped, and the first matching key in the section wins.
        For Each line As String In File.ReadAllLines(iniFile)
            Dim s As String = line.Trim()
            If s.StartsWith("[") AndAlso s.EndsWith("]") Then
                inSection = String.Equals(s.Substring(1, s.Length - 2).Trim(), p_section, StringComparison.OrdinalIgnoreCase)
            ElseIf inSection AndAlso s.Contains("=") AndAlso Not s.StartsWith(";") Then
                If String.Equals(s.Substring(0, s.IndexOf("=")).Trim(), p_key, StringComparison.OrdinalIgnoreCase) Then
                    ' Only the first "=" splits the line, so a value may contain "=" itself. One
                    ' pair of surrounding double quotes is then removed.
                    Dim v As String = s.Substring(s.IndexOf("=") + 1).Trim()
                    If v.Length >= 2 AndAlso v.StartsWith("""") AndAlso v.EndsWith("""") Then v = v.Substring(1, v.Length - 2)
                    Return v
                End If
            End If
        Next
        Return ret
    End Function

    Public Sub SetINIValue(ByVal p_section As String, ByVal p_key As String, ByVal p_value As String, Optional ByVal p_file As String = "")
        Dim iniFile As String = iniFileName(p_file)
        Dim lines As New List(Of String)
        ' secLine is the header index of the section. lastLine is the last non-blank line in it,
        ' so a new key goes after the last entry rather than after trailing blank lines.
        Dim secLine As Integer = -1, lastLine As Integer = -1
        If File.Exists(iniFile) Then lines.AddRange(File.ReadAllLines(iniFile))
        For i As Integer = 0 To lines.Count - 1
            Dim s As String = lines(i).Trim()
            If s.StartsWith("[") AndAlso s.EndsWith("]") Then
                ' Scanning stops at the header after the target section, so only the first section
                ' with that name is searched.
                If secLine >= 0 Then Exit For
                If String.Equals(s.Substring(1, s.Length - 2).Trim(), p_section, StringComparison.OrdinalIgnoreCase) Then secLine = i : lastLine = i
            ElseIf secLine >= 0 AndAlso s <> "" Then
                lastLine = i
                If s.Contains("=") AndAlso String.Equals(s.Substring(0, s.IndexOf("=")).Trim(), p_key, StringComparison.OrdinalIgnoreCase) Then
                    ' The matched line is rewritten as key=value, dropping its original spacing,
                    ' and the file is saved at once.
                    lines(i) = p_key & "=" & p_value
                    File.WriteAllLines(iniFile, lines)
                    Exit Sub
                End If
            End If
        Next
        ' If the section is absent, it is appended at the end with the key. Otherwise the key is
        ' inserted after lastLine. For a header at 0, entries at 1 and 2 and a blank at 3, the key
        ' is inserted at 3.
        If secLine < 0 Then
            lines.Add("[" & p_section & "]")
            lines.Add(p_key & "=" & p_value)
        Else
            lines.Insert(lastLine + 1, p_key & "=" & p_value)
        End If
        ' The folder is created first so that a new INI file can be written to a folder that does
        ' not exist yet.
        If Path.GetDirectoryName(iniFile) <> "" Then Directory.CreateDirectory(Path.GetDirectoryName(iniFile))
        File.WriteAllLines(iniFile, lines)
    End Sub

    'パス("\"、"/"を含むか .ini で終わる)ならそのファイル、それ以外は PMSC.ini
    Private Function iniFileName(ByVal p_arg As String) As String
        ' The argument counts as a file when it contains a separator or ends in ".ini". Anything
        ' else, including Nothing or a plain default such as "0", resolves to PMSC.ini.
        If p_arg IsNot Nothing AndAlso (p_arg.Contains("\") OrElse p_arg.Contains("/") OrElse p_arg.EndsWith(".ini", StringComparison.OrdinalIgnoreCase)) Then
            Return localPath(p_arg)
        End If
        Return Path.Combine(If(glbINIPATH = "", Application.StartupPath, localPath(glbINIPATH)), "PMSC.ini")
    End Function
#End Region

#Region "NULL・SQL値"
    Private Function isNullValue(ByVal v As Object) As Boolean
        ' Nothing, DBNull and "" count as null. A string of spaces does not.
        Return v Is Nothing OrElse IsDBNull(v) OrElse (TypeOf v Is String AndAlso CStr(v) = "")
    End Function

    Public Function NULLToZERO(ByVal v As Object) As Object
        ' A null value becomes the Integer 0, and anything else is returned unchanged.
        If isNullValue(v) Then Return 0
        Return v
    End Function

    Public Function NULLToNULLStr(ByVal v As Object) As String
        If isNullValue(v) Then Return "NULL"
        Return CStr(v)
    End Function

    '0:文字列(NULLは"")  1:SQL値(空はNULL) 2:SQL文字列('…')  4:CSV項目("…")  5:前後空白除去
    Public Function DECODE_Str(ByVal v As Object, Optional ByVal p_mode As Integer = 0) As String
        ' Nothing and DBNull become "" before the mode is applied, so mode 2 yields '' and mode 4
        ' yields "".
        Dim s As String = If(v Is Nothing OrElse IsDBNull(v), "", CStr(v))
        Select Case p_mode
            Case 1
                ' A blank or whitespace-only value becomes the NULL keyword. Anything else is
                ' quoted as in mode 2.
                If s.Trim() = "" Then Return "NULL"
                Return sqlQuote(s)
            Case 2
                Return sqlQuote(s)
            Case 4
                ' Embedded quotes are doubled for CSV, so a"b becomes "a""b".
                Return """" & s.Replace("""", """""") & """"
            Case 5
                Return s.Trim()
            Case Else
                Return s
        End Select
    End Function

    Private Function sqlQuote(ByVal s As String) As String
        ' Single quotes are always doubled, so O'Neil becomes 'O''Neil'. When DB_TYPE is not 0,
        ' backslashes are also doubled.
        If glbAppInfo.DB_TYPE <> 0 Then s = s.Replace("\", "\\")
        Return "'" & s.Replace("'", "''") & "'"
    End Function

    '0,2:日付 1,3:日付(時刻なし) 4:日付(NULLは今日)  5,6:表示文字列 11:表示文字列(時刻付)
    '7:SQL日付(00:00:00) 8:SQL日時 9:SQL日付(23:59:59) 10:"MM/dd/yyyy" 12:"yyyyMMdd"
    Public Function DECODE_Date(ByVal v As Object, Optional ByVal p_mode As Integer = 0) As Object
        Dim d As Date
        ' A null or unparsable value leaves d at NO_DATE. Modes 0 to 3, 10 and 12 pass that date
        ' on. Modes 5, 6 and 11 show it as "", modes 7 to 9 give "NULL", and mode 4 gives today.
        Dim isNull As Boolean = Not toDate(v, d)
        Select Case p_mode
            Case 1, 3
                Return d.Date
            Case 4
                Return If(isNull, Today, d)
            Case 5, 6
                If isNull OrElse d.Date = NO_DATE Then Return ""
                Return Format(d, glbAppOpt.strDATE_FMT)
            Case 11
                If isNull OrElse d.Date = NO_DATE Then Return ""
                Return Format(d, glbAppOpt.strDATE_FMT & " HH:mm")
            Case 7, 8, 9
                If isNull Then Return "NULL"
                ' Mode 7 fixes the time at 00:00:00 and mode 9 at 23:59:59, while mode 8 keeps the
                ' real time. The invariant culture keeps the separators independent of locale.
                Dim fmt As String = If(p_mode = 7, "yyyy/MM/dd 00:00:00", If(p_mode = 9, "yyyy/MM/dd 23:59:59", "yyyy/MM/dd HH:mm:ss"))
                ' The literal is wrapped in # when DB_TYPE is 0 and in single quotes otherwise.
                Dim q As String = If(glbAppInfo.DB_TYPE = 0, "#", "'")
                Return q & d.ToString(fmt, CultureInfo.InvariantCulture) & q
            Case 10
                Return d.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture)
            Case 12
                Return d.ToString("yyyyMMdd", CultureInfo.InvariantCulture)
            Case Else
                Return d
        End Select
    End Function

    '日付に変換できれば True (NULL・変換不可は 1900/01/01)
    Private Function toDate(ByVal v As Object, ByRef d As Date) As Boolean
        Dim r As Object = convStrDate(v)
        ' The result is True only when convStrDate produced a Date. Strings it cannot parse come
        ' back as strings and map to NO_DATE.
        d = If(TypeOf r Is Date, CDate(r), NO_DATE)
        Return TypeOf r Is Date
    End Function
#End Region

#Region "日付変換"
    '1:日付のみ 2:月初 3:日の終わり(23:59:59) その他:そのまま
    Public Function convDate(ByVal v As Object, Optional ByVal p_mode As Integer = 0) As Date
        Dim d As Date
        ' The success flag is ignored, so null input gives NO_DATE and the chosen mode is applied
        ' to that date.
        toDate(v, d)
        Select Case p_mode
            Case 1
                Return d.Date
            Case 2
                Return New Date(d.Year, d.Month, 1)
            Case 3
                ' Midnight of the next day minus one second is 23:59:59 on the same day.
                Return d.Date.AddDays(1).AddSeconds(-1)
            Case Else
                Return d
        End Select
    End Function

    Public Function convDateStr(ByVal v As Object) As String
        ' Mode 6 returns the display string, or "" for null, unparsable or NO_DATE input.
        Return DECODE_Date(v, 6)
    End Function

    '画面の日付書式の文字列を日付にする(変換できなければ元の文字列)
    Public Function convStrDate(ByVal s As Object) As Object
        Dim d As Date
        ' Null input returns "", not a Date, so callers detect failure by checking the type.
        If s Is Nothing OrElse IsDBNull(s) Then Return ""
        If TypeOf s Is Date Then Return s
        If TypeOf s Is DateTimeOffset Then Return CType(s, DateTimeOffset).DateTime
        ' The If operator falls back to yyyy/MM/dd only when strDATE_FMT is Nothing. The exact
        ' screen format is tried with and without a time. IsDate and CDate then try a general
        ' parse in the current culture, and otherwise the input is returned as it was.
        Dim fmt As String = If(glbAppOpt.strDATE_FMT, "yyyy/MM/dd")
        If Date.TryParseExact(CStr(s).Trim(), {fmt, fmt & " HH:mm", fmt & " H:mm:ss", fmt & " HH:mm:ss"}, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
        If IsDate(s) Then Return CDate(s)
        Return s
    End Function

    Public Function convStrDate2(ByVal s As String) As Date
        Dim v As Object = convStrDate(s)
        ' Anything that did not parse to a Date gives NO_DATE.
        If TypeOf v Is Date Then Return v
        Return NO_DATE
    End Function

    Public Function convDateByFormat(ByVal s As Object, ByVal p_fmt As String) As Date
        Dim d As Date
        If TypeOf s Is Date Then Return s
        ' p_fmt is tried first. If it fails, the general parsing of convStrDate2 is used, and
        ' Nothing ends up as NO_DATE.
        If s IsNot Nothing AndAlso Date.TryParseExact(CStr(s).Trim(), p_fmt, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
        Return convStrDate2(CStr(s))
    End Function

    Public Function convDateStrByFormat(ByVal d As Date, ByVal p_fmt As String) As String
        ' The invariant culture fixes month names and separators regardless of locale.
        Return d.ToString(p_fmt, CultureInfo.InvariantCulture)
    End Function
#End Region

#Region "コンボボックス(複数列)"
    Public Function upGetHabaTotal(ByVal p_cols As Integer, ByVal p_haba() As SizeF) As Integer
        Dim total As Single = 0
        ' p_haba needs at least p_cols entries. The total is rounded and widened by one scroll bar
        ' so the list does not cover the last column.
        For i As Integer = 0 To p_cols - 1
            total += p_haba(i).Width
        Next
        Return CInt(total) + SystemInformation.VerticalScrollBarWidth
    End Function

    '列0:ValueMember の値 列1:DisplayMember の値 (幅0の列は描画しない)
    Public Sub cmb_DrawItemSub(ByVal sender As Object, ByVal e As DrawItemEventArgs, ByVal p_cols As Integer, ByVal p_haba() As SizeF)
        Dim cmb As ComboBox = CType(sender, ComboBox)
        ' Owner-draw handler. The background is drawn, then each column is drawn left to right in
        ' its own rectangle, then the focus frame. An Index of -1 means there is no item, so only
        ' the background and focus are drawn.
        e.DrawBackground()
        If e.Index >= 0 Then
            Dim item As Object = cmb.Items(e.Index)
            Dim x As Single = e.Bounds.X
            Using br As New SolidBrush(e.ForeColor)
                For i As Integer = 0 To p_cols - 1
                    Dim txt As String
                    If i = 0 AndAlso cmb.ValueMember <> "" AndAlso TypeOf item Is DataRowView Then
                        txt = CType(item, DataRowView)(cmb.ValueMember).ToString()
                    ElseIf i = 1 Then
                        txt = cmb.GetItemText(item)
                    ElseIf TypeOf item Is DataRowView Then
                        ' Other columns are read by position from the bound DataRow, so the data
                        ' source's column order must match the column layout. Items that are not
                        ' rows show "".
                        txt = CType(item, DataRowView).Row(i).ToString()
                    Else
                        txt = ""
                    End If
                    ' A column of zero width is neither drawn nor given space, so the columns
                    ' after it move left.
                    If p_haba(i).Width > 0 Then
                        e.Graphics.DrawString(txt, e.Font, br, New RectangleF(x, e.Bounds.Y, p_haba(i).Width, e.Bounds.Height))
                        x += p_haba(i).Width
                    End If
                Next
            End Using
        End If
        e.DrawFocusRectangle()
    End Sub

    Public Sub setDropDownWidth(ByVal p_cmb As ComboBox)
        ' The drop-down starts at the combo's own width, so it never gets narrower. It then grows
        ' to the widest item text plus a scroll bar's width.
        Dim w As Integer = p_cmb.Width
        Using g As Graphics = p_cmb.CreateGraphics()
            For Each item As Object In p_cmb.Items
                w = Math.Max(w, CInt(g.MeasureString(p_cmb.GetItemText(item), p_cmb.Font).Width) + SystemInformation.VerticalScrollBarWidth)
            Next
        End Using
        p_cmb.DropDownWidth = w
    End Sub
#End Region

End Module
