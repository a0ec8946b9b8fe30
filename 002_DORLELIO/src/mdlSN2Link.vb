Imports log4net
Imports System.Reflection
Imports RestSharp
Imports Newtonsoft.Json
Imports System.Security.Cryptography

Module mdlSN2Link

	Private ReadOnly log As ILog = LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

    Private Const AesIV As String = "AES-IV--16-BYTES"
    Private Const AesKey As String = "AES-KEY-16-BYTES"
    Private Const RETRY_NUM As Integer = 5
    Private Const RETRY_SLEEP As Integer = 500	'msec

    '1970-01-01 00:00:00.000 (UTC)
    Dim UNIX_EPOCH As DateTime = New DateTime(1970, 1, 1, 0, 0, 0, 0, DateTimeKind.Utc)

    Private runHours As Dictionary(Of String, Long) = New Dictionary(Of String, Long)


    Public Function LoadLinkDataFromSN2(aRequestDate As DateTimeOffset) As Long
        Dim sn2Client As RestClient = New RestClient()
		'SN2連携初期化
        runHours = New Dictionary(Of String, Long)
		'monitoring GET
		Dim retMonitoring As Long = GetMonitoringDataFromSN2(sn2Client, glbAppInfo.IMO_NO, aRequestDate, runHours)
		If retMonitoring <> System.Net.WebExceptionStatus.Success Then
			glbMSG = setIfLangText("Failed to link data with Sea-Navi.(" & retMonitoring & ")", "Sea-Naviとのデータ連携に失敗しました｡(" & retMonitoring & ")")
			log.WarnFormat("[MESSAGE] {0}", glbMSG)
			gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, CType(-1, MessageBoxDefaultButton))
		End If
		Return retMonitoring
    End Function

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

    Public Function EncryptAES(aString As String) As String

        Dim crypt As AesCryptoServiceProvider = New AesCryptoServiceProvider()
        crypt.BlockSize = 128
        crypt.KeySize = 128
        crypt.IV = Text.Encoding.UTF8.GetBytes(AesIV)
        crypt.Key = Text.Encoding.UTF8.GetBytes(AesKey)
        crypt.Mode = CipherMode.CBC
        crypt.Padding = PaddingMode.PKCS7

        Dim encBase64 As String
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
        Dim bfBase64 As Byte() = Convert.FromBase64String(aEncString)
        Using enc As ICryptoTransform = crypt.CreateDecryptor()
            Dim bfText As Byte() = enc.TransformFinalBlock(bfBase64, 0, bfBase64.Length)
            decString = Text.Encoding.Unicode.GetString(bfText)
        End Using

        Return decString

    End Function


End Module
