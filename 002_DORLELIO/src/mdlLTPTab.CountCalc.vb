Option Strict Off
Option Explicit On

Partial Module mdlLTPTab

    ''' <summary>Parameters and totals of the plan/overdue count (LTP_Update, calcCount0/1).</summary>
    Public Structure S_CNTCALCPARM
        Dim NowDate As Date
        Dim Judge_Date As Date
        Dim DerivaryDate As Date
        Dim CountMethod As String       '0:standard (overdue count) 1:reverse (in-time count)
        Dim JudgeFlags As Long
        Dim NoCount As Boolean
        Dim UpdateHistory As Boolean
        ''' <summary>
        ''' Totals build up across calls because calcCountSub only adds to them and never resets
        ''' them, so the caller must zero them before the first call of a run.
        ''' </summary>
        Dim AllItemCnt As Long
        Dim OverDueCnt As Long
        Dim C_AllItemCnt As Long
        Dim C_OverDueCnt As Long
        ''' <summary>
        ''' Each plan row whose SMS_CODE matches this value goes into the C_ totals instead of
        ''' AllItemCnt and OverDueCnt.
        ''' </summary>
        Dim C_SMS_CODE As String
        Dim C_SMS_CODE_Exists As Boolean
    End Structure

    ''' <summary>DateAdd with a VB interval string ("h","d","ww","m"); an empty class returns the date.</summary>
    Public Function DateAdd2(ByVal p_Class As String, ByVal p_Num As Double, ByVal p_Date As Date) As Date
        ' A blank or all-space interval returns the date unchanged.
        If Trim(p_Class) = "" Then Return p_Date
        ' Fix truncates toward zero before the add, so 2.7 adds 2 units and -2.7 subtracts 2.
        Return DateAdd(p_Class, Fix(p_Num), p_Date)
    End Function

    ''' <summary>Standard count: pln=1 when due by the judge date, cnt=1 when also overdue.</summary>
    Public Sub calcCount0(ByRef p_conn As Object, ByVal p_JudgeDate As Date, ByVal p_MonthStart As Date, ByRef p_Cond As S_CNTCALCPARM,
                          ByRef p_tran As Object, ByVal p_ECode As String, ByVal p_ICode As String, ByVal p_Func As Integer)
        Call calcCountSub(p_conn, p_JudgeDate, p_MonthStart, p_Cond, p_tran, p_ECode, p_ICode, p_Func, False)
    End Sub

    ''' <summary>Reverse count: pln=1 when due by the judge date, cnt=1 when still in time.</summary>
    Public Sub calcCount1(ByRef p_conn As Object, ByVal p_JudgeDate As Date, ByVal p_MonthStart As Date, ByRef p_Cond As S_CNTCALCPARM,
                          ByRef p_tran As Object, ByVal p_ECode As String, ByVal p_ICode As String, ByVal p_Func As Integer)
        ' This differs from calcCount0 only in passing p_Reverse=True, which flips what lngCnt
        ' means.
        Call calcCountSub(p_conn, p_JudgeDate, p_MonthStart, p_Cond, p_tran, p_ECode, p_ICode, p_Func, True)
    End Sub

    Private Sub calcCountSub(ByRef p_conn As Object, ByVal p_JudgeDate As Date, ByVal p_MonthStart As Date, ByRef p_Cond As S_CNTCALCPARM,
                             ByRef p_tran As Object, ByVal p_ECode As String, ByVal p_ICode As String, ByVal p_Func As Integer, ByVal p_Reverse As Boolean)
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        Dim cmd As Object = Nothing
        Dim da As Object = Nothing
        Dim dt As DataTable = Nothing
        Dim strSQL As String
        ' The current date and each due date go through the same convDate form, so they are
        ' compared on equal terms.
        Dim dteNow As Date = convDate(p_Cond.NowDate, 1)
        Dim dteDue As Date
        Dim lngPln As Long, lngCnt As Long
        Dim bolCritical As Boolean

        strSQL = "SELECT EQUIP_CODE, ITEM_CODE, SMS_CODE, DUE_DATE_S, APPLICATION_FLAG FROM M_PLAN "
        strSQL &= "WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " AND DEPT_CODE='E' "
        ' Item F00 and rows with any external job type never reach the counts.
        strSQL &= "AND ITEM_CODE<>'F00' AND (EXT_JOB_TYPE IS NULL OR EXT_JOB_TYPE='') "
        If p_ECode <> "" Then strSQL &= "AND EQUIP_CODE=" & sqlParamName("EQUIP_CODE") & " "
        If p_ICode <> "" Then strSQL &= "AND ITEM_CODE=" & sqlParamName("ITEM_CODE") & " "
        strSQL &= "ORDER BY EQUIP_CODE, ITEM_CODE;"
        ' The pattern "='E'" occurs only in the DEPT_CODE condition, so the F00 and EXT_JOB_TYPE
        ' conditions are left alone.
        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")

        Call setCommandObj(cmd, p_conn, strSQL)
        ' This attaches the caller's transaction to the command; passing Nothing leaves the
        ' transaction unset.
        If p_tran IsNot Nothing Then cmd.Transaction = p_tran
        addSqlParam(cmd, "COMPANY_ID", glbCompanyID)
        addSqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID)
        If p_ECode <> "" Then addSqlParam(cmd, "EQUIP_CODE", p_ECode)
        If p_ICode <> "" Then addSqlParam(cmd, "ITEM_CODE", p_ICode)
        da = setDataAdapter(cmd, dt)

        If dt Is Nothing Then dt = New DataTable
        For Each row As DataRow In dt.Rows
            lngPln = 0
            lngCnt = 0
            ' Logically deleted rows and rows with no due date keep pln=0 and cnt=0, but they
            ' still reach updatePlnCnt below.
            If DECODE_Str(row("APPLICATION_FLAG"), 0) <> "D" AndAlso Not IsDBNull(row("DUE_DATE_S")) Then
                dteDue = convDate(row("DUE_DATE_S"), 1)
                ' Dates on or before 1/1/1900 count as unset. With judge date 31 Mar and now 10
                ' Mar, a due date of 5 Mar gives pln=1, with cnt=1 in standard mode and cnt=0 in
                ' reverse mode. A due date of 20 Mar gives the opposite cnt values. A due date of
                ' 15 Apr gives pln=0.
                If dteDue > #1/1/1900# AndAlso dteDue <= p_JudgeDate Then
                    lngPln = 1
                    If p_Reverse Then
                        If dteDue >= dteNow Then lngCnt = 1
                    Else
                        If dteDue < dteNow Then lngCnt = 1
                    End If
                End If
            End If
            bolCritical = (DECODE_Str(row("SMS_CODE"), 0) = p_Cond.C_SMS_CODE)
            If bolCritical Then
                p_Cond.C_AllItemCnt += lngPln
                ' In reverse mode the totals still add overdue items, as pln-cnt: pln=1, cnt=0
                ' adds 1. updatePlnCnt, however, receives the raw in-time cnt.
                p_Cond.C_OverDueCnt += IIf(p_Reverse, lngPln - lngCnt, lngCnt)
            Else
                p_Cond.AllItemCnt += lngPln
                p_Cond.OverDueCnt += IIf(p_Reverse, lngPln - lngCnt, lngCnt)
            End If
            ' This call runs for every selected row, so rows that scored 0 have their stored
            ' values written as 0.
            Call updatePlnCnt(p_conn, p_Func, CStr(row("EQUIP_CODE")), CStr(row("ITEM_CODE")), lngPln, lngCnt, p_tran)
        Next

        Call subDispose(dt)
        Call subDispose(da)
        Call subDispose(cmd)
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>LC-A: refreshes the work data of every plan item after the plan update.</summary>
    Public Sub getWorkDataALL()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        Dim cnn As Object = Nothing
        Dim cmd As Object = Nothing
        Dim da As Object = Nothing
        Dim dt As DataTable = Nothing
        Dim strSQL As String

        strSQL = "SELECT EQUIP_CODE, ITEM_CODE FROM M_PLAN "
        strSQL &= "WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " AND DEPT_CODE='E' "
        ' The explicit IS NULL is needed because APPLICATION_FLAG<>'D' alone is not true for NULL
        ' in SQL, so rows with no flag would be dropped.
        strSQL &= "AND ITEM_CODE<>'F00' AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
        strSQL &= "ORDER BY EQUIP_CODE, ITEM_CODE;"
        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")

        cnn = openDatabase(glbCNN_SHPDB)
        Call setCommandObj(cmd, cnn, strSQL)
        Call addSqlParam(cmd, "COMPANY_ID", glbCompanyID)
        Call addSqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID)
        da = setDataAdapter(cmd, dt)

        ' The connection is closed once the rows are loaded, so it is not held open while
        ' getWorkData runs for each item.
        Call closeDatabase(cnn)
        If dt Is Nothing Then dt = New DataTable

        For Each row As DataRow In dt.Rows
            Call getWorkData(CStr(row("EQUIP_CODE")), CStr(row("ITEM_CODE")))
        Next

        Call subDispose(dt)
        Call subDispose(da)
        Call subDispose(cmd)
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

End Module
