' Stand-in for the Sea-Navi monitoring service: a local HTTP server keeping equipment running-hour counters per ship
' (IMO number) and answering GET /api/vessels/<IMO>/monitoring?start=<unix>&end=<unix>&limit=<n>&asc=<0|1> with the hourly
' readings in that span as JSON: {"imo":"...","data":[{"time":<unix>,"run_hours":{"<EQUIP_CODE>":<hours>,...}},...]}.
' Usage: SeaNaviService.exe [PMSC.ini [data file]]; listens on [SN2] URL of PMSC.ini (default http://127.0.0.1:8765/).
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Globalization

Namespace Global.SeaNaviService

    Public Module Program

        Private Class Counter
            Public EquipCode As String
            Public BaseTime As Long       ' unix seconds
            Public BaseHours As Double
            Public HoursPerDay As Double
        End Class

        Private ReadOnly ships As New Dictionary(Of String, List(Of Counter))

        Public Sub Main(ByVal args As String())
            Dim url As String = "http://127.0.0.1:8765/"
            If args.Length > 0 AndAlso File.Exists(args(0)) Then
                Dim v As String = IniValue(args(0), "SN2", "URL")
                If v <> "" Then url = If(v.EndsWith("/"), v, v & "/")
            End If
            LoadData(If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "seanavi-data.txt")))

            Dim listener As New HttpListener()
            listener.Prefixes.Add(url)
            listener.Start()
            Console.WriteLine("Sea-Navi stand-in listening on " & url)
            While True
                Dim ctx As HttpListenerContext = listener.GetContext()
                Try
                    Answer(ctx)
                Catch ex As Exception
                    Console.WriteLine(ex.Message)
                End Try
            End While
        End Sub

        Private Sub LoadData(ByVal file As String)
            For Each raw As String In IO.File.ReadAllLines(file)
                Dim line As String = raw.Trim()
                If line = "" OrElse line.StartsWith("#") Then Continue For
                Dim f As String() = line.Split(ControlChars.Tab)
                Dim c As New Counter With {
                    .EquipCode = f(1).Trim(),
                    .BaseTime = New DateTimeOffset(DateTime.ParseExact(f(2).Trim(), "yyyy-MM-dd HH:mm", CultureInfo.InvariantCulture), TimeSpan.Zero).ToUnixTimeSeconds(),
                    .BaseHours = Double.Parse(f(3), CultureInfo.InvariantCulture),
                    .HoursPerDay = Double.Parse(f(4), CultureInfo.InvariantCulture)}
                Dim imo As String = f(0).Trim()
                If Not ships.ContainsKey(imo) Then ships(imo) = New List(Of Counter)
                ships(imo).Add(c)
            Next
        End Sub

        Private Sub Answer(ByVal ctx As HttpListenerContext)
            Dim parts As String() = ctx.Request.Url.AbsolutePath.Trim("/"c).Split("/"c)
            Dim status As Integer = 200
            Dim body As String
            If ctx.Request.HttpMethod <> "GET" OrElse parts.Length <> 4 OrElse parts(0) <> "api" OrElse parts(1) <> "vessels" OrElse parts(3) <> "monitoring" Then
                status = 404 : body = "{""error"":""not found""}"
            ElseIf Not ships.ContainsKey(parts(2)) Then
                status = 404 : body = "{""error"":""unknown ship " & parts(2) & """}"
            Else
                Dim q = ctx.Request.QueryString
                Dim nowSec As Long = DateTimeOffset.UtcNow.ToUnixTimeSeconds()
                Dim startT As Long = If(q("start") Is Nothing, 0, CLng(q("start")))
                Dim endT As Long = Math.Min(If(q("end") Is Nothing, nowSec, CLng(q("end"))), nowSec)
                Dim limit As Integer = If(q("limit") Is Nothing, 100, CInt(q("limit")))
                Dim asc As Boolean = q("asc") = "1"
                body = Records(parts(2), startT, endT, limit, asc)
            End If
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(body)
            ctx.Response.StatusCode = status
            ctx.Response.ContentType = "application/json; charset=utf-8"
            ctx.Response.ContentLength64 = bytes.Length
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
            ctx.Response.Close()
        End Sub

        ' Hourly readings between startT and endT (unix seconds), newest first unless asc, at most limit of them.
        Private Function Records(ByVal imo As String, ByVal startT As Long, ByVal endT As Long, ByVal limit As Integer, ByVal asc As Boolean) As String
            Dim counters As List(Of Counter) = ships(imo)
            Dim first As Long = Math.Max(startT, counters.Min(Function(c) c.BaseTime))
            first = ((first + 3599) \ 3600) * 3600
            Dim last As Long = (endT \ 3600) * 3600
            Dim sb As New StringBuilder("{""imo"":""" & imo & """,""data"":[")
            Dim n As Integer = 0
            Dim t As Long = If(asc, first, last)
            While first <= last AndAlso t >= first AndAlso t <= last AndAlso n < limit
                If n > 0 Then sb.Append(",")
                sb.Append("{""time"":" & t & ",""run_hours"":{")
                Dim k As Integer = 0
                For Each c As Counter In counters
                    If c.BaseTime > t Then Continue For
                    If k > 0 Then sb.Append(",")
                    sb.Append("""" & c.EquipCode & """:" & CLng(Math.Floor(c.BaseHours + c.HoursPerDay * (t - c.BaseTime) / 86400.0)))
                    k += 1
                Next
                sb.Append("}}")
                n += 1
                t += If(asc, 3600, -3600)
            End While
            Return sb.Append("]}").ToString()
        End Function

        Private Function IniValue(ByVal file As String, ByVal section As String, ByVal key As String) As String
            Dim cur As String = ""
            For Each raw As String In IO.File.ReadAllLines(file)
                Dim line As String = raw.Trim()
                If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                    cur = line.Substring(1, line.Length - 2).Trim()
                ElseIf String.Equals(cur, section, StringComparison.OrdinalIgnoreCase) AndAlso line.Contains("=") Then
                    Dim p As Integer = line.IndexOf("="c)
                    If String.Equals(line.Substring(0, p).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return line.Substring(p + 1).Trim()
                End If
            Next
            Return ""
        End Function
    End Module

End Namespace
