' Maintains the M_PLAN rows of the current company and ship. It sets or rolls the monthly plan and
' work counts, tests whether an item has an attachment, refreshes notice flags from the notice
' settings in the system database, and decides from the import/export history whether an update is
' due. Each procedure builds SQL text filtered by glbCompanyID, glbAppInfo.SHIP_ID and
' DEPT_CODE='E', and rewrites that filter to DEPT_CODE<>'E' when glbAppInfo.INIT_DEPT is 0.
' updatePlnCnt and PreparationAlert run their updates on a connection and transaction the caller
' can pass in, so several calls can share one unit of work. The two check functions open and close
' their own connection.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports FarPoint.Win.Chart
Imports log4net
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Math
Imports C1.Win.C1Chart
Imports Newtonsoft.Json.Linq

Partial Module mdlLTPTab

#Region "Interface Function"

  '----------------------------------------------------------------------------
  ' プロセス   ：プラン件数更新（更新系クエリのみ）
  ' 関数名     ：Public Sub updatePlnCnt()
  '----------------------------------------------------------------------------
  Public Sub updatePlnCnt(ByRef conn As Object, ByVal func As Integer, ByVal ecode As String, ByVal icode As String, _
                          ByVal plancount As Long, ByVal workcount As Long, Optional ByRef p_tran As Object = Nothing)
    log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    Dim plnConn As Object = Nothing
    Dim plnCmd As Object = Nothing
    Dim strSQL As String

    ' With no connection passed, one is opened on glbCNN_SHPDB and closed at the end. A caller's
    ' connection is left open for the caller.
    If conn Is Nothing Then
      plnConn = openDatabase(glbCNN_SHPDB)
    Else
      plnConn = conn
    End If

    ' The command is created with empty text so that the transaction can be attached before any
    ' SQL is set. Later calls pass Nothing in place of the connection and only give plnCmd new SQL
    ' text.
    setCommandObj(plnCmd, plnConn, "")
    If p_tran IsNot Nothing Then
      plnCmd.Transaction = p_tran
    End If

    ' func picks the statement. 5 writes pln_00/cnt_00, 4 writes pln_01/cnt_01 and 3 shifts every
    ' month column. Any other value runs no SQL but still goes through the cleanup below.
    Select Case func
      Case 5
        strSQL = "UPDATE M_PLAN SET "
        strSQL &= "pln_00=" & plancount & ", "
        strSQL &= "cnt_00=" & workcount & " "
        strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        ' Quotes in the codes are doubled, so a code O'X becomes the literal 'O''X' and cannot end
        ' the string early.
        strSQL &= "AND EQUIP_CODE='" & Replace(ecode, "'", "''") & "' AND ITEM_CODE='" & Replace(icode, "'", "''") & "';"

        ' With INIT_DEPT 0, DEPT_CODE='E' in the statement becomes DEPT_CODE<>'E', so the update
        ' covers every department except E.
        If glbAppInfo.INIT_DEPT = 0 Then
          strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        End If

        setCommandObj(plnCmd, Nothing, strSQL)
        log.InfoFormat("[DB] {0}", strSQL)
        plnCmd.ExecuteNonQuery()

      ' Same statement as case 5, aimed at the _01 column pair.
      Case 4
        strSQL = "UPDATE M_PLAN SET "
        strSQL &= "pln_01=" & plancount & ", "
        strSQL &= "cnt_01=" & workcount & " "
        strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        strSQL &= "AND EQUIP_CODE='" & Replace(ecode, "'", "''") & "' AND ITEM_CODE='" & Replace(icode, "'", "''") & "';"

        If glbAppInfo.INIT_DEPT = 0 Then
          strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        End If

        setCommandObj(plnCmd, Nothing, strSQL)
        log.InfoFormat("[DB] {0}", strSQL)
        plnCmd.ExecuteNonQuery()

      Case 3 'シフト
        strSQL = "UPDATE M_PLAN SET "
        ' Each column takes the value of the one numbered below it, and pln_00 restarts at 0. For
        ' example, pln_00=3 and pln_01=5 become pln_01=3, pln_02=5 and pln_00=0, and the old
        ' pln_12 is lost. MySQL applies single-table SET items left to right using already-updated
        ' values, so writing from 12 downward lets each column read its neighbour before that
        ' neighbour changes.
        strSQL &= "pln_12=pln_11, pln_11=pln_10, pln_10=pln_09, pln_09=pln_08, pln_08=pln_07, pln_07=pln_06, pln_06=pln_05, "
        strSQL &= "pln_05=pln_04, pln_04=pln_03, pln_03=pln_02, pln_02=pln_01, pln_01=pln_00, pln_00=0, "
        strSQL &= "cnt_12=cnt_11, cnt_11=cnt_10, cnt_10=cnt_09, cnt_09=cnt_08, cnt_08=cnt_07, cnt_07=cnt_06, cnt_06=cnt_05, "
        strSQL &= "cnt_05=cnt_04, cnt_04=cnt_03, cnt_03=cnt_02, cnt_02=cnt_01, cnt_01=cnt_00, cnt_00=0 "
        strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"

        If glbAppInfo.INIT_DEPT = 0 Then
          ' The statement holds only one ='E', so this touches just the DEPT_CODE filter.
          strSQL = Replace(strSQL, "='E'", "<>'E'")
        End If

        setCommandObj(plnCmd, Nothing, strSQL)
        log.InfoFormat("[DB] {0}", strSQL)
        plnCmd.ExecuteNonQuery()

        ' Runs after the shift, so rows with APPLICATION_FLAG='D' end with every plan and work
        ' count at 0, whatever the shift moved into them.
        strSQL = "UPDATE M_PLAN SET "
        strSQL &= "pln_12=0, pln_11=0, pln_10=0, pln_09=0, pln_08=0, pln_07=0, pln_06=0, "
        strSQL &= "pln_05=0, pln_04=0, pln_03=0, pln_02=0, pln_01=0, pln_00=0, "
        strSQL &= "cnt_12=0, cnt_11=0, cnt_10=0, cnt_09=0, cnt_08=0, cnt_07=0, cnt_06=0, "        'ADD 2017/08/01
        strSQL &= "cnt_05=0, cnt_04=0, cnt_03=0, cnt_02=0, cnt_01=0, cnt_00=0 "                   'ADD 2017/08/01
        strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        strSQL &= "AND APPLICATION_FLAG='D';"

        If glbAppInfo.INIT_DEPT = 0 Then
          strSQL = Replace(strSQL, "='E'", "<>'E'")
        End If

        setCommandObj(plnCmd, Nothing, strSQL)
        log.InfoFormat("[DB] {0}", strSQL)
        plnCmd.ExecuteNonQuery()

    End Select

    ' Only a connection opened here is closed. plnCmd is disposed either way.
    If conn Is Nothing Then
      closeDatabase(plnConn)
    End If
    subDispose(plnCmd)

    log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
  End Sub

  Public Function checkAttachmentWP(ByVal p_EquipCode As String, ByVal p_ItemCode As String) As Boolean
    log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    ' p_EquipCode and p_ItemCode fill all four arguments. The query below uses whatever values
    ' they hold after this call.
    GetOrgCode(p_EquipCode, p_ItemCode, p_EquipCode, p_ItemCode)

    Dim conn As Object = Nothing
    Dim cmd As Object = Nothing
    Dim strSQL As String
    Dim rtn As Boolean = False

    strSQL = "SELECT Count(*) FROM M_PLAN "
    strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
    strSQL &= "AND EQUIP_CODE='" & Replace(p_EquipCode, "'", "''") & "' And ITEM_CODE='" & Replace(p_ItemCode, "'", "''") & "'"
    strSQL &= "AND ATTACHMENT<>'';"

    If glbAppInfo.INIT_DEPT = 0 Then
      strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
    End If

    conn = openDatabase(glbCNN_SHPDB)
    setCommandObj(cmd, conn, strSQL)

    ' True when at least one matching row has a non-empty ATTACHMENT. Rows with a NULL ATTACHMENT
    ' fail <>'' in SQL and are not counted.
    If cmd.ExecuteScalar > 0 Then
      rtn = True
    End If

    closeDatabase(conn)
    subDispose(cmd)
    subDispose(conn)

    log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    Return rtn
  End Function

  ''' <summary>通知フラグを更新</summary>
  ''' <param name="p_UpdateDate">基準年月</param>
  Public Sub PreparationAlert(ByVal p_UpdateDate As Date, ByRef p_conn As Object, Optional ByRef p_tran As Object = Nothing)
    log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    Dim cmd As Object = Nothing
    Dim sysConn As Object = Nothing
    Dim sysCmd As Object = Nothing
    Dim sysRs As Object = Nothing
    Dim strSQL As String
    Dim strDate As String

    ' Unlike updatePlnCnt, p_conn is used as given with no fallback. A transaction is attached
    ' only when one is passed.
    setCommandObj(cmd, p_conn, "")
    If p_tran IsNot Nothing Then
      cmd.Transaction = p_tran
    End If

    '統合マスタを更新
    strSQL = "UPDATE M_PLAN SET Notice_Flag='' "
    ' Clearing every 'A' flag first makes those rows empty again, so the 'N' updates below, which
    ' only touch empty or NULL flags, can select them in this run.
    strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
    strSQL &= "AND Notice_Flag='A';"

    If glbAppInfo.INIT_DEPT = 0 Then
      strSQL = Replace(strSQL, "='E'", "<>'E'")
    End If

    setCommandObj(cmd, Nothing, strSQL)
    log.InfoFormat("[DB] {0}", strSQL)
    cmd.ExecuteNonQuery()

    '通知マスタを取得
    sysConn = openDatabase(glbCNN_SYSDB)
    setCommandObj(sysCmd, sysConn, "")

    strSQL = "SELECT * FROM M_SMS "
    strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " "
    strSQL &= "ORDER BY SMS_CODE;"

    setCommandObj(sysCmd, Nothing, strSQL)
    sysRs = setDataReader(sysCmd)

    ' Each M_SMS row, in SMS_CODE order, flags plan rows whose SMS_CODE2 or SMS_CODE3 equals its
    ' SMS_CODE.
    Do While sysRs.Read
      '1回目
      If NULLToZERO(sysRs.Item("1st_Notice")) > 0 Then
        strSQL = "UPDATE M_PLAN SET Notice_Flag='N' "
        strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        strSQL &= "AND (SMS_CODE2='" & sysRs.Item("SMS_CODE") & "' OR SMS_CODE3='" & sysRs.Item("SMS_CODE") & "') "
        strSQL &= "AND DUE_DATE_S Is NOT NULL "
        strSQL &= "AND (Notice_Flag='' OR Notice_Flag Is NULL) "
        ' The due month is the base month moved forward by 1st_Notice months. For a base month of
        ' 11 in year Y and 1st_Notice of 2, strDate is month 01 of year Y+1, and rows whose
        ' DUE_DATE_L falls in that month are flagged.
        strDate = Format(DateAdd(DateInterval.Month, sysRs.Item("1st_Notice"), p_UpdateDate), "yyyyMM")

        ' DB_TYPE 0 uses FORMAT with a yyyyMM pattern, and other values use DATE_FORMAT with %Y%m.
        ' Both yield six-digit text that is compared with strDate as a string.
        If glbAppInfo.DB_TYPE = 0 Then
          strSQL &= "AND FORMAT(DUE_DATE_L,'yyyyMM')='" & strDate & "';"
        Else
          strSQL &= "AND DATE_FORMAT(DUE_DATE_L,'%Y%m')='" & strDate & "';"
        End If

        If glbAppInfo.INIT_DEPT = 0 Then
          strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        End If

        setCommandObj(cmd, Nothing, strSQL)
        log.InfoFormat("[DB] {0}", strSQL)
        cmd.ExecuteNonQuery()
      End If

      '2回目
      If NULLToZERO(sysRs.Item("2nd_Notice")) > 0 Then
        strSQL = "UPDATE M_PLAN SET Notice_Flag='N' "
        strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        strSQL &= "AND (SMS_CODE2='" & sysRs.Item("SMS_CODE") & "' OR SMS_CODE3='" & sysRs.Item("SMS_CODE") & "') "
        strSQL &= "AND DUE_DATE_S Is NOT NULL "
        strSQL &= "AND (Notice_Flag='' OR Notice_Flag Is NULL) "
        ' Same as the first notice, offset by 2nd_Notice months instead.
        strDate = Format(DateAdd(DateInterval.Month, sysRs.Item("2nd_Notice"), p_UpdateDate), "yyyyMM")

        If glbAppInfo.DB_TYPE = 0 Then
          strSQL &= "AND FORMAT(DUE_DATE_L,'yyyyMM')='" & strDate & "';"
        Else
          strSQL &= "AND DATE_FORMAT(DUE_DATE_L,'%Y%m')='" & strDate & "';"
        End If

        If glbAppInfo.INIT_DEPT = 0 Then
          strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        End If

        setCommandObj(cmd, Nothing, strSQL)
        log.InfoFormat("[DB] {0}", strSQL)
        cmd.ExecuteNonQuery()
      End If

      '当月
      If NULLToZERO(sysRs.Item("1st_Notice")) > 0 OrElse NULLToZERO(sysRs.Item("2nd_Notice")) > 0 Then
        strSQL = "UPDATE M_PLAN SET Notice_Flag='N' "
        strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        strSQL &= "AND (SMS_CODE2='" & sysRs.Item("SMS_CODE") & "' OR SMS_CODE3='" & sysRs.Item("SMS_CODE") & "') "
        strSQL &= "AND DUE_DATE_S Is NOT NULL "
        strSQL &= "AND (Notice_Flag='' OR Notice_Flag Is NULL) "
        strDate = Format(p_UpdateDate, "yyyyMM")

        If glbAppInfo.DB_TYPE = 0 Then
          strSQL &= "AND '" & strDate & "'>=FORMAT(DUE_DATE_L, 'yyyyMM');"
        Else
          strSQL &= "AND '" & strDate & "'>=DATE_FORMAT(DUE_DATE_L, '%Y%m');"
        End If

        If glbAppInfo.INIT_DEPT = 0 Then
          strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        End If

        setCommandObj(cmd, Nothing, strSQL)
        log.InfoFormat("[DB] {0}", strSQL)
        cmd.ExecuteNonQuery()
      End If
    Loop

    ' The reader is closed before its connection, then every object, including the command on
    ' p_conn, is disposed. p_conn itself stays open.
    sysRs.Close()
    closeDatabase(sysConn)
    subDispose(sysRs)
    subDispose(sysCmd)
    subDispose(sysConn)
    subDispose(cmd)
    log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
  End Sub

  Public Function chkLTP_UpdateApprove() As Boolean
    log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    Dim rtn As Boolean
    Dim conn As Object = Nothing
    Dim cmd As Object = Nothing
    Dim rs As Object = Nothing
    Dim strSQL As String

    conn = openDatabase(glbCNN_SHPDB)
    setCommandObj(cmd, conn, "")

    ' SYSMODE 0 or 2 judges by the month of the latest UPDATE_DATE, and every other mode judges by
    ' whether the latest row has an APPROVE_DATE.
    Select Case glbAppInfo.SYSMODE
      Case 0, 2
        strSQL = "SELECT UPDATE_DATE FROM T_LTP_IMP_EXP_HISTORY "
        strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        strSQL &= "AND UPDATE_DATE=(SELECT Max(UPDATE_DATE) AS MX FROM T_LTP_IMP_EXP_HISTORY "       'MOD 2016/01/30 MIN→MAX
        strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E');"

        If glbAppInfo.INIT_DEPT = 0 Then
          ' Replacing ='E' changes both the outer filter and the Max subquery filter, so both read
          ' the same departments.
          strSQL = Replace(strSQL, "='E'", "<>'E'")
        End If

        setCommandObj(cmd, Nothing, strSQL)
        rs = setDataReader(cmd)

        If rs.Read Then
          ' The "yyyy/MM" strings compare like months, so True means the latest update was in an
          ' earlier month than now. A same-month update gives False.
          If Format(rs.Item("UPDATE_DATE"), "yyyy/MM") < Format(Now, "yyyy/MM") Then
            rtn = True
          Else
            rtn = False
          End If
        Else
          ' With no history row in this mode, an update is reported as due.
          rtn = True
        End If
        closeDataReader(rs)

      Case Else
        strSQL = "SELECT APPROVE_DATE FROM T_LTP_IMP_EXP_HISTORY "
        strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        strSQL &= "AND UPDATE_DATE=(SELECT Max(UPDATE_DATE) As MX FROM T_LTP_IMP_EXP_HISTORY "      'MOD 2016/01/30 MIN→MAX
        strSQL &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E');"

        If glbAppInfo.INIT_DEPT = 0 Then
          strSQL = Replace(strSQL, "='E'", "<>'E'")
        End If

        setCommandObj(cmd, Nothing, strSQL)
        rs = setDataReader(cmd)

        If rs.Read Then
          ' True means the latest history row is not yet approved, because its APPROVE_DATE is
          ' empty or not a date.
          If IsDate(rs.Item("APPROVE_DATE")) Then
            rtn = False
          Else
            rtn = True
          End If
        Else
          ' With no history row in this mode, False is returned, the opposite of the SYSMODE 0/2
          ' branch.
          rtn = False
        End If
        closeDataReader(rs)
    End Select

    closeDatabase(conn)
    subDispose(rs)
    subDispose(cmd)

    log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    Return rtn
  End Function

#End Region

End Module
