Imports System.IO

''' <summary>
''' SPICS (spare parts) link. Its settings file SPICSC.ini sits in the SPICS folder beside the
''' program's INI folder: [SYSTEM] EXE = the SPICS client, [DB] PATH = the parts data file (DB TYPE 0;
''' otherwise the parts are in spics_db on the MySQL server). The job to open is handed to the client
''' in its [LINK] section.
''' </summary>
Module mdlSPICS

    Public Function spicsIniFile() As String
        Return Replace(glbINIPATH, "\DORLELIO\", "\SPICS\") & "\SPICSC.ini"
    End Function

    ''' <summary>Connection string of the SPICS parts database (pDataFile: the data file of DB TYPE 0).</summary>
    Public Function spicsConnString(ByVal pDataFile As String) As String
        If glbAppInfo.DB_TYPE = 0 Then
            Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pDataFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        End If
        Return "Database=spics_db;Data Source=" & glbAppInfo.MYSQL_DS & ";User Id=" & glbAppInfo.MYSQL_UID & ";Password=" & glbAppInfo.MYSQL_PWD
    End Function

    ''' <summary>True when the SPICS client is set up on this machine.</summary>
    Public Function chkSPICSLINK() As Boolean
        Dim strExe As String = ""
        Dim strData As String = ""
        Return chkSPICSFile(strExe, strData, False)
    End Function

    ''' <summary>
    ''' Reads the SPICS settings: pExe gets the client program ("---" in: the client is not needed),
    ''' pConfig the parts data file (DB TYPE 0) or the settings file. False, with a message when
    ''' pShowMsg, when something is missing.
    ''' </summary>
    Public Function chkSPICSFile(ByRef pExe As String, ByRef pConfig As String, ByVal pShowMsg As Boolean) As Boolean
        Dim strIni As String = spicsIniFile()
        Dim strMsg As String = ""
        If Not File.Exists(localPath(strIni)) Then
            strMsg = setIfLangText("The SPICS settings file is not found.", "SPICSの設定ファイルが見つかりません。") & vbCrLf & strIni
        ElseIf pExe <> "---" Then
            pExe = GetINIValue("SYSTEM", "EXE", strIni)
            If pExe = "ERROR" OrElse pExe = "" OrElse Not File.Exists(localPath(pExe)) Then
                strMsg = setIfLangText("The SPICS program is not found.", "SPICSのプログラムが見つかりません。") & vbCrLf & pExe
            End If
        End If
        If strMsg = "" Then
            If glbAppInfo.DB_TYPE = 0 Then
                pConfig = GetINIValue("DB", "PATH", strIni)
                If pConfig = "ERROR" OrElse Not File.Exists(localPath(pConfig)) Then
                    strMsg = setIfLangText("The SPICS data file is not found.", "SPICSのデータファイルが見つかりません。") & vbCrLf & pConfig
                End If
            Else
                pConfig = strIni
            End If
        End If
        If strMsg = "" Then Return True
        If pShowMsg Then
            glbMSG = strMsg
            log4net.LogManager.GetLogger(GetType(mdlSPICS)).WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Return False
    End Function

    ''' <summary>
    ''' Hands the job to the SPICS client ([LINK] of its settings): pMode 1 work report, 2 work
    ''' procedure; the empty flags tell it whether parts or a parts list already exist.
    ''' </summary>
    Public Sub setIniForSPICS(ByVal pMode As Integer, ByVal pPass As String, ByVal pDept As String, ByVal pWorkDate As String,
                              ByVal pDateFmt As String, ByVal pEcode As String, ByVal pIcode As String, ByVal pItemName As String,
                              ByVal pEmptyParts As Boolean, ByVal pEmptyCode As Boolean, ByVal pCsmdId As String)
        Dim strIni As String = spicsIniFile()
        Dim values(,) As String = {{"MODE", CStr(pMode)}, {"COMPANY_ID", CStr(glbCompanyID)}, {"SHIP_ID", CStr(glbAppInfo.SHIP_ID)},
            {"USER", glbAppInfo.USER}, {"PASS", pPass}, {"DB_TYPE", CStr(glbAppInfo.DB_TYPE)}, {"DEPT", pDept},
            {"WORK_DATE", pWorkDate}, {"DATE_FORMAT", pDateFmt}, {"EQUIP_CODE", pEcode}, {"ITEM_CODE", pIcode},
            {"ITEM_NAME", pItemName}, {"EMPTY_PARTS", IIf(pEmptyParts, "1", "0")}, {"EMPTY_CODE", IIf(pEmptyCode, "1", "0")},
            {"CSMD_ID", pCsmdId}}
        For i As Integer = 0 To values.GetLength(0) - 1
            Call SetINIValue("LINK", values(i, 0), values(i, 1), strIni)
        Next
    End Sub

End Module
