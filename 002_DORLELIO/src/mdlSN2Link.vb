Imports log4net
Imports System.Reflection
Imports RestSharp
Imports Newtonsoft.Json
Imports System.Security.Cryptography

''' <summary>
''' Fetches the latest per-equipment run hours from the Sea-Navi monitoring service into the
''' module-level runHours dictionary, which GetRunHoursFromSN2 reads. LoadLinkDataFromSN2 must
''' therefore run before any lookup, or lookups return -1.
''' </summary>
Module mdlSN2Link

	Private ReadOnly log As ILog = LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' Both constants are turned into UTF-8 bytes and must stay exactly 16 bytes long, matching the
    ''' 128-bit block and key size set below.
    ''' </summary>
    Private Const AesIV As String = "AES-IV--16-BYTES"
    Private Const AesKey As String = "AES-KEY-16-BYTES"
    ''' <summary>
    ''' Allows up to five attempts, 500 ms apart, but only for failures that produced no HTTP
    ''' response.
    ''' </summary>
    Private Const RETRY_NUM As Integer = 5
    Private Const RETRY_SLEEP As Integer = 500	'msec

    '1970-01-01 00:00:00.000 (UTC)
    Dim UNIX_EPOCH As DateTime = New DateTime(1970, 1, 1, 0, 0, 0, 0, DateTimeKind.Utc)

    ''' <summary>
    ''' Replaced on every LoadLinkDataFromSN2 call, so it holds only the latest fetch.
    ''' </summary>
    Private runHours As Dictionary(Of String, Long) = New Dictionary(Of String, Long)


    Public Function LoadLinkDataFromSN2(aRequestDate As DateTimeOffset) As Long
        Dim sn2Client As RestClient = New RestClient()
		'SN2連携初期化
        runHours = New Dictionary(Of String, Long)
		'monitoring GET
		Dim retMonitoring As Long = GetMonitoringDataFromSN2(sn2Client, glbAppInfo.IMO_NO, aRequestDate, runHours)
		' Any status other than Success (0) shows a warning in the current UI language; the status
		' is returned in either case.
		If retMonitoring <> System.Net.WebExceptionStatus.Success Then
			glbMSG = setIfLangText("Failed to link data with Sea-Navi.(" & retMonitoring & ")", "Sea-Naviとのデータ連携に失敗しました｡(" & retMonitoring & ")")
			log.WarnFormat("[MESSAGE] {0}", glbMSG)
			gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, CType(-1, MessageBoxDefaultButton))
		End If
		Return retMonitoring
    End Function

    ''' <summary>
    ''' Compares only the first six characters of the codes and returns the first matching entry, so
    ''' 123456-A finds a key 123456-B; both codes need at least six characters for Substring.
    ''' </summary>
    Public Function GetRunHoursFromSN2(aEquipCode As String) As Long
        If Not IsNothing(runHours) Then
            For Each item As KeyValuePair(Of String, Long) In runHours
                If aEquipCode.Substring(0, 6) = item.Key.Substring(0, 6) Then
                    Return item.Value
                End If
            Next
        End If
        Return -1
    End Function


    ''' <summary>
    ''' Builds a query string asking for a single record (limit=1) with end set to aRequestDate in
    ''' Unix seconds, in the key order of the dictionary.
    ''' </summary>
    Private Function MakeRequestParamater(aRequestDate As DateTimeOffset) As String

        Dim dic As New Dictionary(Of String, Object)
        dic.Add("start", 0)
        dic.Add("end", aRequestDate.ToUnixTimeSeconds)
        dic.Add("limit", 1)
        dic.Add("asc", 0)
        Dim paramList As List(Of String) = New List(Of String)
		Dim strTmp As String
		For Each item As KeyValuePair(Of String, Object) In dic
			strTmp = item.Key & "=" & item.Value.ToString
			paramList.Add(strTmp)
		Next
        Return "?" & String.Join("&", paramList)

    End Function

    ''' <summary>
    ''' Encodes the text as UTF-16 before AES-CBC with PKCS7 padding and returns Base64; DecryptAES
    ''' reverses each step, so both methods must change together.
    ''' </summary>
    Public Function EncryptAES(aString As String) As String

        Dim crypt As AesCryptoServiceProvider = New AesCryptoServiceProvider()
        crypt.BlockSize = 128
        crypt.KeySize = 128
        crypt.IV = Text.Encoding.UTF8.GetBytes(AesIV)
        crypt.Key = Text.Encoding.UTF8.GetBytes(AesKey)
        crypt.Mode = CipherMode.CBC
        crypt.Padding = PaddingMode.PKCS7

        Dim encBase64 As String
        ' Example: a 3-character string gives 6 bytes, padded to one 16-byte block, which encodes
        ' to 24 Base64 characters.
        Dim bfText As Byte() = Text.Encoding.Unicode.GetBytes(aString)
        Using enc As ICryptoTransform = crypt.CreateEncryptor()
            encBase64 = Convert.ToBase64String(enc.TransformFinalBlock(bfText, 0, bfText.Length))
        End Using

        Return encBase64

    End Function

    Public Function DecryptAES(aEncString As String) As String
        Dim crypt As AesCryptoServiceProvider = New AesCryptoServiceProvider()
        crypt.BlockSize = 128
        crypt.KeySize = 128
        crypt.IV = Text.Encoding.UTF8.GetBytes(AesIV)
        crypt.Key = Text.Encoding.UTF8.GetBytes(AesKey)
        crypt.Mode = CipherMode.CBC
        crypt.Padding = PaddingMode.PKCS7

        Dim decString As String
        ' Invalid Base64 or bad padding throws from here, since this method has no catch.
        Dim bfBase64 As Byte() = Convert.FromBase64String(aEncString)
        Using enc As ICryptoTransform = crypt.CreateDecryptor()
            Dim bfText As Byte() = enc.TransformFinalBlock(bfBase64, 0, bfBase64.Length)
            decString = Text.Encoding.Unicode.GetString(bfText)
        End Using

        Return decString

    End Function

    ''' <summary>
    ''' Reads the latest run hours up to aRequestDate from the Sea-Navi monitoring service (base address
    ''' INI SN2/URL): GET api/vessels/{imo}/monitoring?start=0&amp;end=&lt;unix&gt;&amp;limit=1&amp;asc=0, answered with
    ''' {"data":[{"time":&lt;unix&gt;,"run_hours":{"&lt;equip code&gt;":&lt;hours&gt;,...}}]}. Returns
    ''' WebExceptionStatus.Success (0) or the failure status.
    ''' </summary>
    Public Function GetMonitoringDataFromSN2(aClient As RestClient, aImoNo As String, aRequestDate As DateTimeOffset, ByRef aRunHours As Dictionary(Of String, Long)) As Long
        ' An empty URL setting skips the request and is reported as NameResolutionFailure.
        Dim baseUrl As String = GetINIValue("SN2", "URL", "")
        If baseUrl = "" Then Return System.Net.WebExceptionStatus.NameResolutionFailure
        aClient.BaseUrl = New Uri(baseUrl)
        Dim status As Long = System.Net.WebExceptionStatus.UnknownError
        For retry As Integer = 1 To RETRY_NUM
            ' The request is rebuilt on each attempt, and the IMO number is escaped as a single
            ' path segment.
            Dim request As New RestRequest("api/vessels/" & Uri.EscapeDataString(CStr(aImoNo)) & "/monitoring" & MakeRequestParamater(aRequestDate), Method.GET)
            Dim response As IRestResponse = aClient.Execute(request)
            ' Only a completed 200 response is parsed. Any other completed response returns
            ' ProtocolError at once with no retry, and a parse failure returns ReceiveFailure.
            If response.ResponseStatus = ResponseStatus.Completed AndAlso response.StatusCode = System.Net.HttpStatusCode.OK Then
                Try
                    Dim json As Newtonsoft.Json.Linq.JObject = Newtonsoft.Json.Linq.JObject.Parse(response.Content)
                    For Each rec As Newtonsoft.Json.Linq.JToken In json("data")
                        For Each prop As Newtonsoft.Json.Linq.JProperty In rec("run_hours")
                            ' Existing keys are overwritten, so a code repeated across records
                            ' keeps its last value; a non-numeric value makes CLng throw and leads
                            ' to ReceiveFailure.
                            aRunHours(prop.Name) = CLng(prop.Value)
                        Next
                    Next
                    Return System.Net.WebExceptionStatus.Success
                Catch ex As Exception
                    log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                    Return System.Net.WebExceptionStatus.ReceiveFailure
                End Try
            ElseIf response.ResponseStatus = ResponseStatus.Completed Then
                Return System.Net.WebExceptionStatus.ProtocolError
            ElseIf response.ResponseStatus = ResponseStatus.TimedOut Then
                ' Timeouts and transport errors are kept as the status and retried, and after the
                ' fifth failure the last status is returned.
                status = System.Net.WebExceptionStatus.Timeout
            ElseIf TypeOf response.ErrorException Is System.Net.WebException Then
                status = CType(response.ErrorException, System.Net.WebException).Status
            Else
                status = System.Net.WebExceptionStatus.ConnectFailure
            End If
            log.WarnFormat("[SN2] request failed ({0}), retry {1}", status, retry)
            System.Threading.Thread.Sleep(RETRY_SLEEP)
        Next
        Return status
    End Function

End Module
