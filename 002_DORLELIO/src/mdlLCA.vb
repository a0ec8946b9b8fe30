Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Reflection

''' <summary>
''' LC-A link. LC-A (INI LCA/EXEC) exchanges files with the program in the folder INI LCA/DTPATH:
''' the plan table it reads (&lt;ship&gt;_&lt;E|D&gt;_PlanTable.csv), the run hours it writes
''' (&lt;ship&gt;_&lt;E|D&gt;_RunHour.csv: EQUIP_CODE,TOTAL_RUN_HOURS per line), the original check
''' sheets (CheckSheet\&lt;equip&gt;_&lt;item&gt;.*), and checked sheets (Send\ in, Result\ out).
''' </summary>
Module mdlLCA
    Private ReadOnly log As log4net.ILog = log4net.LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' An empty DTPATH means the link is not set up. makeTable, getRunH, sendChecksheet and
    ''' chkandgetCheckS_ORG each return early in that case.
    ''' </summary>
    Private Function lcaFolder() As String
        Return GetINIValue("LCA", "DTPATH", "")
    End Function

    ''' <summary>
    ''' For example, ship code "S01" gives "S01_E" for the engine department and "S01_D" when
    ''' INIT_DEPT is 0.
    ''' </summary>
    Private Function lcaPrefix() As String
        Return glbAppInfo.SHIP_CODE & "_" & IIf(glbAppInfo.INIT_DEPT = 0, "D", "E")
    End Function

    ''' <summary>Writes the plan table of the ship/department for LC-A.</summary>
    Public Sub makeTable()
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        Dim strDir As String = lcaFolder()
        If strDir = "" Then Exit Sub
        Dim cn As Object = Nothing
        Dim cmd As Object = Nothing
        Dim dt As DataTable = Nothing
        Dim strSQL As String

        ' Selects the plans with the same department switch as the run-hour tab, leaving out item
        ' F00 and plans marked 'D'.
        strSQL = "SELECT EQUIP_CODE, ITEM_CODE, ITEM_NAME, INTERV, UNIT, LAST_DATE_S, DUE_DATE_S, TOTAL_RUN_HOURS FROM M_PLAN "
        strSQL &= "WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " AND DEPT_CODE='E' "
        strSQL &= "AND ITEM_CODE<>'F00' AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
        strSQL &= "ORDER BY EQUIP_CODE, ITEM_CODE;"
        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")
        cn = openDatabase(glbCNN_SHPDB)
        Call setCommandObj(cmd, cn, strSQL)
        Call addSqlParam(cmd, "COMPANY_ID", glbCompanyID)
        Call addSqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID)
        Call subDispose(setDataAdapter(cmd, dt))

        Call closeDatabase(cn)
        ' With no query result, only the header line is written.
        If dt Is Nothing Then dt = New DataTable

        Try
            ' CreateDirectory does nothing when the folder already exists. The file is overwritten
            ' on each call and written as UTF-8.
            Directory.CreateDirectory(strDir)
            Using sw As New StreamWriter(Path.Combine(strDir, lcaPrefix() & "_PlanTable.csv"), False, System.Text.Encoding.UTF8)
                sw.WriteLine("EQUIP_CODE,ITEM_CODE,ITEM_NAME,INTERVAL,UNIT,LAST_DATE,DUE_DATE,TOTAL_RUN_HOURS")
                For Each dr As DataRow In dt.Rows
                    sw.WriteLine(String.Join(",", New String() {DECODE_Str(dr("EQUIP_CODE"), 4), DECODE_Str(dr("ITEM_CODE"), 4),
                        DECODE_Str(dr("ITEM_NAME"), 4), DECODE_Str(dr("INTERV"), 0), DECODE_Str(dr("UNIT"), 4),
                        DECODE_Date(dr("LAST_DATE_S"), 6), DECODE_Date(dr("DUE_DATE_S"), 6), DECODE_Str(dr("TOTAL_RUN_HOURS"), 0)}))
                Next
            End Using
        Catch ex As Exception
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            WriteTraceLog("mdlLCA : makeTable()", ex)
        End Try
        Call subDispose(dt)
        Call subDispose(cmd)
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>Takes the total run hours LC-A wrote into column 3 of the run-hour grid; without the
    ''' rate option each changed row is recalculated.</summary>
    Public Sub getRunH(ByVal p_Spread As FarPoint.Win.Spread.FpSpread, ByVal p_UseRate As Boolean)
        Dim strFile As String = Path.Combine(lcaFolder(), lcaPrefix() & "_RunHour.csv")
        If lcaFolder() = "" OrElse Not File.Exists(strFile) Then
            glbMSG = setIfLangText("The run hours can't be acquired from 'LC-A'.", "LC-Aから運転時間を取得できません。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim hours As New Dictionary(Of String, Double)
        ' Each line is split on commas and counts only when its second field is numeric, which
        ' also skips a header line. Codes are trimmed, and a code repeated later overrides earlier
        ' ones. For example, "M01, 5300" gives M01 = 5300.
        For Each strLine As String In File.ReadAllLines(strFile)
            Dim v() As String = strLine.Split(","c)
            If v.Length >= 2 AndAlso IsNumeric(v(1)) Then hours(v(0).Trim) = CDbl(v(1))
        Next
        Dim strOrg As String = ""
        With p_Spread.Sheets(0)
            For r As Integer = 0 To .RowCount - 1
                ' Column 0 holds the customer code, which is turned back into the stored code to
                ' match the file. Rows not in the file stay unchanged. With p_UseRate set, the new
                ' total is written without recalculating columns 2, 4 and 5.
                Call GetOrgEquipCode(CStr(.GetValue(r, 0)), strOrg)
                If hours.ContainsKey(strOrg) Then
                    .SetValue(r, 3, hours(strOrg))
                    If Not p_UseRate Then Call calcEquipRunHour(r)
                End If
            Next
        End With
    End Sub

    ''' <summary>Sends a filled check sheet to LC-A for checking. Returns the result workbook LC-A
    ''' wrote (errors in column 16 from row 3), or "" when no result could be made.</summary>
    Public Function sendChecksheet(ByVal p_File As String) As String
        Dim strDir As String = lcaFolder()
        Dim strExe As String = GetINIValue("LCA", "EXEC", "")
        If strDir = "" OrElse strExe = "" OrElse Not File.Exists(p_File) Then Return ""
        Try
            Dim strSend As String = Path.Combine(strDir, "Send", Path.GetFileName(p_File))
            Dim strResult As String = Path.Combine(strDir, "Result", Path.GetFileName(p_File))
            Directory.CreateDirectory(Path.GetDirectoryName(strSend))
            Directory.CreateDirectory(Path.GetDirectoryName(strResult))
            ' Any old result is deleted first, so a result file that exists afterwards can only
            ' come from this run.
            If File.Exists(strResult) Then File.Delete(strResult)
            File.Copy(p_File, strSend, True)
            ' LC-A is started with /check, the sent copy and the result path as quoted arguments,
            ' and the call blocks until the process exits.
            Using p As Process = Process.Start(strExe, "/check """ & strSend & """ """ & strResult & """")
                p.WaitForExit()
            End Using
            If File.Exists(strResult) Then Return strResult
        Catch ex As Exception
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            WriteTraceLog("mdlLCA : sendChecksheet()", ex)
        End Try
        Return ""
    End Function

    ''' <summary>Returns the original LC-A check sheet of a job (customer codes), or "" when none.</summary>
    Public Function chkandgetCheckS_ORG(ByVal p_ECode As String, ByVal p_ICode As String) As String
        Dim strE As String = "", strI As String = ""
        Dim strDir As String = Path.Combine(lcaFolder(), "CheckSheet")
        If lcaFolder() = "" OrElse Not Directory.Exists(strDir) Then Return ""
        Call GetOrgCode(p_ECode, p_ICode, strE, strI)
        ' The codes are first converted with GetOrgCode, and any extension matches. When several
        ' files match, the first one returned by Directory.GetFiles is used, and the order of that
        ' list is not guaranteed.
        Dim files() As String = Directory.GetFiles(strDir, strE & "_" & strI & ".*")
        If files.Length > 0 Then Return files(0)
        Return ""
    End Function

End Module
