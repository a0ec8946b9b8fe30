Imports System.IO
Imports System.Reflection

Partial Module mdlWorkRep

    ''' <summary>Document kinds of a job as bits (kind n of getDoc is bit 2^(n-1)).</summary>
    Public Enum DOC_CODE As Short
        MaintenanceInstruction = 1
        OperationInstruction = 2
        CodeBook = 4
        ServiceInfomation = 8
        CheckSheet = 16
    End Enum

    ''' <summary>LC-A folder (INI LCA/DTPATH) of each document kind 1-5.</summary>
    Private ReadOnly docFolders() As String = {"", "Maintenance", "Operation", "CodeBook", "Service", "CheckSheet"}

#Region "Check sheets and attachments"
    ''' <summary>Gives the check sheets stored for a new report (E_I_New-*) the saved report's id.</summary>
    Public Sub renameCheckSheet(ByVal pEcode As String, ByVal pIcode As String, ByVal pRepID As Long)
        Dim strE As String = "", strI As String = ""
        Call GetOrgCode(pEcode, pIcode, strE, strI)
        If glbCheckSPATH = "" OrElse Not Directory.Exists(glbCheckSPATH) Then Exit Sub
        For Each f As String In Directory.GetFiles(glbCheckSPATH, strE & "_" & strI & "_New-*.*")
            Dim strTo As String = Path.Combine(Path.GetDirectoryName(f), strE & "_" & strI & "_" & pRepID & Path.GetFileName(f).Substring((strE & "_" & strI & "_New").Length))
            If File.Exists(strTo) Then File.Delete(strTo)
            File.Move(f, strTo)
        Next
    End Sub

    ''' <summary>Drops the check sheets made for a report that was not saved.</summary>
    Public Sub cancelCheckCheckSheet(ByVal pEcode As String, ByVal pIcode As String, ByVal pRepID As Long)
        Dim strE As String = "", strI As String = ""
        Call GetOrgCode(pEcode, pIcode, strE, strI)
        If glbCheckSPATH = "" OrElse Not Directory.Exists(glbCheckSPATH) Then Exit Sub
        Call subDeleteFile(glbCheckSPATH, strE & "_" & strI & "_" & IIf(pRepID = -1, "New", CStr(pRepID)) & "-*.*")
    End Sub

    ''' <summary>Puts back the attachments marked for deletion (DEL#_) in the dialogs.</summary>
    Public Sub cancelCheckAttachement()
        For Each strDir As String In New String() {glbAttachPATH, glbAttachPATH & "\HQS"}
            If Not Directory.Exists(strDir) Then Continue For
            For Each f As String In Directory.GetFiles(strDir, "DEL#_*")
                Dim strOrg As String = Path.Combine(Path.GetDirectoryName(f), Path.GetFileName(f).Substring(5))
                If File.Exists(strOrg) Then
                    File.Delete(f)
                Else
                    File.Move(f, strOrg)
                End If
            Next
        Next
    End Sub

    ''' <summary>Deletes the attachments marked for deletion (DEL#_) once the report is saved.</summary>
    Public Sub deleteAttachmentFile()
        For Each strDir As String In New String() {glbAttachPATH, glbAttachPATH & "\HQS"}
            If Directory.Exists(strDir) Then Call subDeleteFile(strDir, "DEL#_*")
        Next
    End Sub

    ''' <summary>True when a live report other than pSerial lists the file in its attachments.</summary>
    Public Function checkAttachment(ByVal pFile As String, ByVal pSerial As Long) As Boolean
        Dim strSQL As String = "SELECT ATTACHMENT, ATTACHMENT_HQS FROM M_REPORT "
        strSQL &= "WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " AND REPORT_ID<>" & sqlParamName("REPORT_ID") & " "
        strSQL &= "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
        strSQL &= "AND (ATTACHMENT LIKE " & sqlParamName("F1") & " OR ATTACHMENT_HQS LIKE " & sqlParamName("F2") & ");"
        For Each lst As String In readAttachmentLists(strSQL, pSerial, "%" & pFile & "%", 2)
            For Each s As String In Split(lst, ",")
                If String.Compare(s, pFile, True) = 0 Then Return True
            Next
        Next
        Return False
    End Function

    ''' <summary>True when the file is still in a trouble history (ship or head office side) of a live
    ''' report other than pSerial.</summary>
    Public Function checkAttachmentTRHistory(ByVal pFile As String, ByVal pIsHQS As Boolean, ByVal pSerial As Long) As Boolean
        Dim strSQL As String = "SELECT TR_HISTORY FROM M_REPORT "
        strSQL &= "WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " AND REPORT_ID<>" & sqlParamName("REPORT_ID") & " "
        strSQL &= "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) AND TR_HISTORY LIKE " & sqlParamName("F1") & ";"
        For Each strJson As String In readAttachmentLists(strSQL, pSerial, "%" & pFile & "%", 1)
            Dim trh As New TRHManager
            trh.FromJson(strJson)
            For Each h As TRHistory In trh.GetHistories()
                Dim lst As List(Of String) = IIf(pIsHQS, h.hqs_attachments, h.sbs_attachments)
                If lst IsNot Nothing AndAlso lst.Exists(Function(s) String.Compare(s, pFile, True) = 0) Then Return True
            Next
        Next
        Return False
    End Function

    Private Function readAttachmentLists(ByVal pSQL As String, ByVal pSerial As Long, ByVal pLike As String, ByVal pLikeCnt As Integer) As List(Of String)
        Dim ret As New List(Of String)
        Dim cn As Object = openDatabase(glbCNN_SHPDB)
        Dim cmd As Object = Nothing
        Call setCommandObj(cmd, cn, pSQL)
        Call addSqlParam(cmd, "COMPANY_ID", glbCompanyID)
        Call addSqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID)
        Call addSqlParam(cmd, "REPORT_ID", pSerial)

        For i As Integer = 1 To pLikeCnt
            Call addSqlParam(cmd, "F" & i, pLike)
        Next
        Dim rd As Object = setDataReader(cmd)
        Do While rd.Read
            For i As Integer = 0 To rd.FieldCount - 1
                ret.Add(DECODE_Str(rd.Item(i), 0))
            Next
        Loop
        Call closeDataReader(rd)
        Call closeDatabase(cn)
        Call subDispose(cmd)
        Return ret
    End Function
#End Region

#Region "Due dates and plan counts"
    ''' <summary>
    ''' Due date of an interval counted from pLast. Unit H turns the hours into days by the expected
    ''' hours per month: from the run-hour update (pRunHUp, total pTRunH) less the hours run since the
    ''' last job (pTRunHRep), or from pLast itself when pFromLast or no later update is known.
    ''' Returns pDue when it can't be worked out.
    ''' </summary>
    Public Function Calc_DueDate(ByVal pLast As Date, ByVal pTRunHRep As Double, ByVal pRunHUp As Date, ByVal pTRunH As Double,
                                 ByVal pIntv As Double, ByVal pUnit As String, ByVal pExpRunH As Double, ByVal pDue As Date,
                                 ByVal pFromLast As Boolean) As Date
        If convDate(pLast, 1) <= #1/1/1900# Then Return pDue
        Select Case pUnit
            Case "M"
                Return DateAdd(DateInterval.Month, pIntv, pLast)
            Case "W"
                Return DateAdd(DateInterval.Day, pIntv * 7, pLast)
            Case "D"
                Return DateAdd(DateInterval.Day, pIntv, pLast)
            Case "H"
                If pExpRunH <= 0 Then Return pDue
                Dim dBase As Date = pLast
                Dim dHours As Double = pIntv
                If Not pFromLast AndAlso convDate(pRunHUp, 1) > convDate(pLast, 1) AndAlso pTRunH >= pTRunHRep AndAlso pTRunHRep > 0 Then
                    dBase = pRunHUp
                    dHours = pIntv - (pTRunH - pTRunHRep)
                End If
                Dim lDays As Long = DateDiff(DateInterval.Day, dBase, DateAdd(DateInterval.Month, 1, dBase))
                Return DateAdd(DateInterval.Day, Math.Round(dHours / pExpRunH * lDays), convDate(dBase, 1))
        End Select
        Return pDue
    End Function

    ''' <summary>DUE_DATE_S of a plan row (M_PLAN) when its last job was done on pLast.</summary>
    Public Function calcDueDateS(ByRef p_PlnR As Object, ByVal pLast As Date) As Date
        Return Calc_DueDate(pLast, NULLToZERO(p_PlnR.Item("TOTAL_RUN_HOURS_REPORT")), DECODE_Date(p_PlnR.Item("RUN_HOURS_UPDATE"), 3),
                            NULLToZERO(p_PlnR.Item("TOTAL_RUN_HOURS")), NULLToZERO(p_PlnR.Item("INTERV")), DECODE_Str(p_PlnR.Item("UNIT"), 0),
                            NULLToZERO(p_PlnR.Item("EXPECTED_HOURS")), DECODE_Date(p_PlnR.Item("DUE_DATE_S"), 3), False)
    End Function

    ''' <summary>
    ''' Next due date of a plan row (M_PLAN) after a job on pWkDate: mode 0 counts the interval from the
    ''' work date, any other mode from the plan's LAST_DATE_S. An HQS job keeps DUE_DATE_L; an hours item
    ''' without expected hours has none (1900-01-01).
    ''' </summary>
    Public Function getNextDueDate(ByVal pMode As Integer, ByRef p_PlnR As Object, ByVal pWkDate As Date) As Date
        If DECODE_Str(p_PlnR.Item("EXT_JOB_TYPE"), 0) = "HQS_JOB" Then Return DECODE_Date(p_PlnR.Item("DUE_DATE_L"), 3)
        If DECODE_Str(p_PlnR.Item("UNIT"), 0) = "H" AndAlso NULLToZERO(p_PlnR.Item("EXPECTED_HOURS")) = 0 Then Return #1/1/1900#
        If pMode <> 0 Then Return calcDueDateS(p_PlnR, DECODE_Date(p_PlnR.Item("LAST_DATE_S"), 3))
        Return Calc_DueDate(convDate(pWkDate, 1), 0, #1/1/1900#, 0, NULLToZERO(p_PlnR.Item("INTERV")), DECODE_Str(p_PlnR.Item("UNIT"), 0),
                            NULLToZERO(p_PlnR.Item("EXPECTED_HOURS")), #1/1/1900#, True)
    End Function

    ''' <summary>
    ''' Recounts the cached plan/overdue counters of one item: this month's slot (00), and with
    ''' p_Flag "A" also last month's (01, judged at its end), counted as LTP_Update does.
    ''' </summary>
    Public Sub RecalcPlanCnt(ByRef p_conn As Object, ByVal pEcode As String, ByVal pIcode As String, ByRef p_tran As Object, ByVal p_Flag As String)
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        Dim cn As Object = p_conn
        If cn Is Nothing Then cn = openDatabase(glbCNN_SHPDB)
        Dim cond As New S_CNTCALCPARM
        cond.CountMethod = CStr(glbAppOpt.valCOUNT_METHOD)
        cond.C_SMS_CODE = getCriticalCode()
        Dim dMonth As Date = convDate(Now, 2)
        For iSlot As Integer = 0 To IIf(p_Flag = "A", 1, 0)
            Dim dStart As Date = DateAdd(DateInterval.Month, -iSlot, dMonth)
            Dim dJudge As Date = DateAdd(DateInterval.Day, -1, DateAdd(DateInterval.Month, 1, dStart))
            cond.NowDate = IIf(iSlot = 0, Now, dJudge)
            If CInt(Val(cond.CountMethod)) = 1 Then
                Call calcCount1(cn, dJudge, dStart, cond, p_tran, pEcode, pIcode, 5 - iSlot)
            Else
                Call calcCount0(cn, dJudge, dStart, cond, p_tran, pEcode, pIcode, 5 - iSlot)
            End If
        Next
        If p_conn Is Nothing Then Call closeDatabase(cn)
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Sets the plan's repair state for the all-pending-cleared (CL) mark at p_Date: kinds 1 and 2 put
    ''' the item in the cleared state; kinds 3 and 4 take the state back from the newest live report
    ''' dated before p_Date (3) or on/before it (4).
    ''' </summary>
    Public Sub setCL(ByRef p_conn As Object, ByRef p_tran As Object, ByVal pEcode As String, ByVal pIcode As String, ByVal p_Date As Date, ByVal p_Kind As Integer)
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        Dim cn As Object = p_conn
        If cn Is Nothing Then cn = openDatabase(glbCNN_SHPDB)
        Dim cmd As Object = Nothing
        Dim blnTemp As Boolean = False, blnPend As Boolean = False
        Dim strSQL As String

        If p_Kind = 3 Or p_Kind = 4 Then
            strSQL = "SELECT TEMP_REPAIR, PENDING_REPAIR FROM M_REPORT "
            strSQL &= "WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " "
            strSQL &= "AND EQUIP_CODE=" & sqlParamName("EQUIP_CODE") & " AND ITEM_CODE=" & sqlParamName("ITEM_CODE") & " "
            strSQL &= "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
            strSQL &= "AND WORK_DATE" & IIf(p_Kind = 3, "<", "<=") & sqlParamName("WORK_DATE") & " "
            strSQL &= "ORDER BY WORK_DATE DESC;"
            Call setCommandObj(cmd, cn, strSQL)
            If p_tran IsNot Nothing Then cmd.Transaction = p_tran
            Call addSqlParam(cmd, "COMPANY_ID", glbCompanyID)
            Call addSqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID)
            Call addSqlParam(cmd, "EQUIP_CODE", pEcode)
            Call addSqlParam(cmd, "ITEM_CODE", pIcode)
            Call addSqlParam(cmd, "WORK_DATE", convDate(p_Date, IIf(p_Kind = 3, 1, 3)))
            Dim rd As Object = setDataReader(cmd)
            If rd.Read Then
                blnTemp = rd.Item("TEMP_REPAIR")
                blnPend = rd.Item("PENDING_REPAIR")
            End If
            Call closeDataReader(rd)
            cmd.Parameters.Clear()
        End If

        strSQL = "UPDATE M_PLAN SET TEMP_REPAIR=" & sqlParamName("TEMP_REPAIR") & ", PENDING_REPAIR=" & sqlParamName("PENDING_REPAIR") & " "
        strSQL &= "WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " AND DEPT_CODE='E' "
        strSQL &= "AND EQUIP_CODE=" & sqlParamName("EQUIP_CODE") & " AND ITEM_CODE=" & sqlParamName("ITEM_CODE") & ";"
        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")
        Call setCommandObj(cmd, cn, strSQL)
        If p_tran IsNot Nothing Then cmd.Transaction = p_tran
        Call addSqlParam(cmd, "TEMP_REPAIR", blnTemp)
        Call addSqlParam(cmd, "PENDING_REPAIR", blnPend)
        Call addSqlParam(cmd, "COMPANY_ID", glbCompanyID)
        Call addSqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID)
        Call addSqlParam(cmd, "EQUIP_CODE", pEcode)
        Call addSqlParam(cmd, "ITEM_CODE", pIcode)
        log.InfoFormat("[DB] {0}", strSQL)
        cmd.ExecuteNonQuery()

        If p_conn Is Nothing Then Call closeDatabase(cn)
        Call subDispose(cmd)
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub
#End Region

#Region "LC-A work data and documents"
    ''' <summary>
    ''' LC-A: writes the work data of one job into INI LCA/DTPATH\WorkData\&lt;equip&gt;_&lt;item&gt;.csv:
    ''' the plan line (P), then one line (R) per live report, newest first.
    ''' </summary>
    Public Sub getWorkData(ByVal pEcode As String, ByVal pIcode As String)
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        Dim strDir As String = GetINIValue("LCA", "DTPATH", "")
        If strDir = "" Then Exit Sub
        Dim cn As Object = Nothing
        Dim cmd As Object = Nothing
        Dim rd As Object = Nothing
        Dim strSQL As String
        Try
            Dim lines As New List(Of String)
            lines.Add("KIND,EQUIP_CODE,ITEM_CODE,DATE,TYPE,DUE_DATE,TOTAL_RUN_HOURS")
            cn = openDatabase(glbCNN_SHPDB)
            strSQL = "SELECT LAST_DATE_S, DUE_DATE_S, TOTAL_RUN_HOURS FROM M_PLAN "
            strSQL &= "WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " AND DEPT_CODE='E' "
            strSQL &= "AND EQUIP_CODE=" & sqlParamName("EQUIP_CODE") & " AND ITEM_CODE=" & sqlParamName("ITEM_CODE") & ";"
            If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")
            Call setCommandObj(cmd, cn, strSQL)
            Call addSqlParam(cmd, "COMPANY_ID", glbCompanyID)
            Call addSqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID)
            Call addSqlParam(cmd, "EQUIP_CODE", pEcode)
            Call addSqlParam(cmd, "ITEM_CODE", pIcode)
            rd = setDataReader(cmd)
            If rd.Read Then
                lines.Add(String.Join(",", New String() {"P", pEcode, pIcode, DECODE_Date(rd.Item("LAST_DATE_S"), 6), "",
                    DECODE_Date(rd.Item("DUE_DATE_S"), 6), DECODE_Str(rd.Item("TOTAL_RUN_HOURS"), 0)}))
            End If
            Call closeDataReader(rd)
            cmd.Parameters.Clear()

            strSQL = "SELECT WORK_DATE, REPORT_TYPE, NEXT_DUE_DATE, TOTAL_RUN_HOURS_REP FROM M_REPORT "
            strSQL &= "WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " "
            strSQL &= "AND EQUIP_CODE=" & sqlParamName("EQUIP_CODE") & " AND ITEM_CODE=" & sqlParamName("ITEM_CODE") & " "
            strSQL &= "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) ORDER BY WORK_DATE DESC;"
            Call setCommandObj(cmd, Nothing, strSQL)
            Call addSqlParam(cmd, "COMPANY_ID", glbCompanyID)
            Call addSqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID)

            Call addSqlParam(cmd, "EQUIP_CODE", pEcode)
            Call addSqlParam(cmd, "ITEM_CODE", pIcode)
            rd = setDataReader(cmd)
            Do While rd.Read
                lines.Add(String.Join(",", New String() {"R", pEcode, pIcode, DECODE_Date(rd.Item("WORK_DATE"), 6), DECODE_Str(rd.Item("REPORT_TYPE"), 0),
                    DECODE_Date(rd.Item("NEXT_DUE_DATE"), 6), DECODE_Str(rd.Item("TOTAL_RUN_HOURS_REP"), 0)}))
            Loop
            Call closeDataReader(rd)

            Directory.CreateDirectory(Path.Combine(strDir, "WorkData"))
            File.WriteAllLines(Path.Combine(strDir, "WorkData", pEcode & "_" & pIcode & ".csv"), lines.ToArray, System.Text.Encoding.UTF8)
        Catch ex As Exception
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            WriteTraceLog("mdlWorkRep : getWorkData()", ex)
        End Try
        Call closeDatabase(cn)
        Call subDispose(cmd)
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

    Private Function findDoc(ByVal pKind As Integer, ByVal pEcode As String, ByVal pIcode As String) As String
        Dim strDir As String = GetINIValue("LCA", "DTPATH", "")
        If strDir = "" OrElse pKind < 1 OrElse pKind > 5 Then Return ""
        strDir = Path.Combine(strDir, docFolders(pKind))
        If Not Directory.Exists(strDir) Then Return ""
        Dim files() As String = Directory.GetFiles(strDir, pEcode & "_" & pIcode & ".*")
        Return IIf(files.Length > 0, files(0), "")
    End Function

    ''' <summary>The LC-A documents of a job as a DOC_CODE bit set (0 when none).</summary>
    Public Function chkUseDoc(ByVal pEcode As String, ByVal pIcode As String) As Short
        Dim strE As String = "", strI As String = ""
        Call GetOrgCode(pEcode, pIcode, strE, strI)
        Dim ret As Short = 0
        For k As Integer = 1 To 5
            If findDoc(k, strE, strI) <> "" Then ret = ret Or CShort(2 ^ (k - 1))
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Fetches an LC-A document of a job (original codes). Kinds 1-4 are copied to &lt;INI path&gt;\Temp
    ''' for display; kind 5 (check sheet) is stored in glbCheckSPATH as &lt;equip&gt;_&lt;item&gt;_&lt;report
    ''' id, or New for -1&gt;-&lt;sheet&gt;_&lt;work date&gt;. pFile gets the copy; False when there is none.
    ''' </summary>
    Public Function getDoc(ByVal pKind As Integer, ByVal pEcode As String, ByVal pIcode As String, ByVal pWkDate As Date, ByRef pFile As String, ByVal pRepID As Long) As Boolean
        Dim strSrc As String = findDoc(pKind, pEcode, pIcode)
        If strSrc = "" Then Return False
        Try
            Dim strName As String = Path.GetFileName(strSrc)
            If pKind = 5 Then
                If pWkDate > Date.MinValue Then strName = Path.GetFileNameWithoutExtension(strSrc) & "_" & Format(pWkDate, "yyyyMMdd") & Path.GetExtension(strSrc)
                Directory.CreateDirectory(glbCheckSPATH)
                pFile = glbCheckSPATH & "\" & pEcode & "_" & pIcode & "_" & IIf(pRepID = -1, "New", CStr(pRepID)) & "-" & strName
            Else
                Directory.CreateDirectory(glbINIPATH & "\Temp")
                pFile = glbINIPATH & "\Temp\" & strName
            End If
            File.Copy(strSrc, pFile, True)
            Return True
        Catch ex As Exception
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            WriteTraceLog("mdlWorkRep : getDoc()", ex)
            Return False
        End Try
    End Function
#End Region

End Module
