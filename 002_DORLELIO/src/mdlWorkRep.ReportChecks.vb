' Checks the work-report form before saving, queries M_REPORT about related reports, and keeps the
' allPendingCleared ("CL") state consistent across work dates. The form check reads frmWorkRep
' directly and works in a fixed order, stopping at the first failure. The query functions each
' open their own connection on glbCNN_SHPDB and build SQL from glbCompanyID and
' glbAppInfo.SHIP_ID. They also filter on equipment and item codes and skip rows whose
' APPLICATION_FLAG is 'D'. checkPendingCleared reads the report at the new work date, closes that
' connection, and then calls findCL and setCL with the caller's connection and transaction.
Partial Module mdlWorkRep

#Region "入力データチェック(Free)"
    ''' <summary>
    ''' Returns True only if every check passes. Checks run in order: equipment code, item name,
    ''' total hours, then the hours fields. The first failure shows a warning, selects the text of
    ''' the offending box and returns False. An hours field that a report kind does not require is
    ''' overwritten with zero instead of rejected, so the form may change even when the result is
    ''' True.
    ''' </summary>
    Private Function chkInputDataWR_Free() As Boolean

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' The result starts as False, so every GoTo chk_exit returns False; only reaching the end
        ' of the checks sets True.
        chkInputDataWR_Free = False

        ' Only the empty string is rejected here; text made only of spaces passes this check.
        If frmWorkRep.txtlEquipCode_RM2.Text = "" Then
            'エラーメッセージ
            glbMSG = setIfLangText("Equipment code is not selected.", "機器コードが選択されていません。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)

            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, vbExclamation)
            GoTo chk_exit
        End If

        If frmWorkRep.txtlItem_RM.Text = "" Then
            'エラーメッセージ
            glbMSG = setIfLangText("Item name is not input.", "作業名称が入力されていません。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)

            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, vbExclamation)
            GoTo chk_exit
        End If

        '作業時間
        If Not IsNumeric(frmWorkRep.txtTotalRunH_RM.Text) Then

            ' Total hours are checked for every report kind; IsNumeric is False for empty text, so
            ' a blank box also fails.
            glbMSG = setIfLangText("Only the numerical data can be input.", "数字以外は入力できません。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)

            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, vbExclamation)

            ' The box whose text is selected follows the chosen report kind: repair, trouble, or
            ' otherwise the PS box.
            If frmWorkRep.optRepair.Checked Then
                frmWorkRep.txtTotalRunH_RM.SelectAll()
            ElseIf frmWorkRep.optTrouble.Checked Then
                frmWorkRep.txtTotalRunH_TR.SelectAll()
            Else
                frmWorkRep.txtTotalRunH_PS.SelectAll()
            End If
            chkInputDataWR_Free = False
            GoTo chk_exit
        End If

        '手作業
        If Not IsNumeric(frmWorkRep.txtHandWorkingH_RM.Text) Then
            ' Hand-working hours are required only for repair and trouble reports. For any other
            ' kind, non-numeric text is replaced with "0.0", so a postponement report with blank
            ' hours passes this step.
            If frmWorkRep.optRepair.Checked _
                Or frmWorkRep.optTrouble.Checked Then

                glbMSG = setIfLangText("Only the numerical data can be input.", "数字以外は入力できません。")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)

                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, vbExclamation)

                If frmWorkRep.optRepair.Checked Then
                    frmWorkRep.txtHandWorkingH_RM.SelectAll()
                Else
                    frmWorkRep.txtHandWorkingH_TR.SelectAll()

                    ' When OPTION_FLAG17 is 1, the TR2 box is selected as well as the TR box; any
                    ' other value leaves it untouched.
                    Select Case getOptionValue("OPTION_FLAG17")
                        Case 1
                            frmWorkRep.txtHandWorkingH_TR2.SelectAll()
                    End Select
                End If
                chkInputDataWR_Free = False
                GoTo chk_exit
            Else
                ' Both the RM and TR boxes are reset, and TR2 too when OPTION_FLAG17 is 1, so each
                ' later read of these boxes sees numeric text.
                frmWorkRep.txtHandWorkingH_RM.Text = "0.0"
                frmWorkRep.txtHandWorkingH_TR.Text = "0.0"

                Select Case getOptionValue("OPTION_FLAG17")
                    Case 1
                        frmWorkRep.txtHandWorkingH_TR2.Text = "0.0"
                End Select
            End If
        End If

        ' Minutes follow the same rule as hours, but the default written is the integer text "0".
        If Not IsNumeric(frmWorkRep.txtHandWorkingM_RM.Text) Then
            If frmWorkRep.optRepair.Checked _
                Or frmWorkRep.optTrouble.Checked Then

                glbMSG = setIfLangText("Only the numerical data can be input.", "数字以外は入力できません。")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)

                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, vbExclamation)

                If frmWorkRep.optRepair.Checked Then
                    frmWorkRep.txtHandWorkingM_RM.SelectAll()
                Else
                    frmWorkRep.txtHandWorkingM_TR.SelectAll()

                    Select Case getOptionValue("OPTION_FLAG17")
                        Case 1
                            frmWorkRep.txtHandWorkingM_TR2.SelectAll()
                    End Select
                End If
                ' This failure path writes a Return trace and leaves at once instead of jumping to
                ' chk_exit, so no END trace is written for it.
                log.DebugFormat("[TRACE] Return {0} : {1}", 1, System.Reflection.MethodBase.GetCurrentMethod().Name)

                chkInputDataWR_Free = False
                Exit Function
            Else
                frmWorkRep.txtHandWorkingM_RM.Text = "0"
                frmWorkRep.txtHandWorkingM_TR.Text = "0"

                Select Case getOptionValue("OPTION_FLAG17")
                    Case 1
                        frmWorkRep.txtHandWorkingM_TR2.Text = "0"
                End Select
            End If
        End If

        ' Stop hours, and the speed-reduction, delay and cargo-work-delay hours below, are
        ' required only for trouble reports; for any other kind, non-numeric text becomes "0.0".
        If Not IsNumeric(frmWorkRep.txtStopH_TR.Text) Then
            If frmWorkRep.optTrouble.Checked Then

                glbMSG = setIfLangText("Only the numerical data can be input.", "数字以外は入力できません。")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)

                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, vbExclamation)
                frmWorkRep.txtStopH_TR.SelectAll()
                chkInputDataWR_Free = False
                GoTo chk_exit
            Else
                frmWorkRep.txtStopH_TR.Text = "0.0"
            End If
        End If

        If Not IsNumeric(frmWorkRep.txtSpeedReductionH_TR.Text) Then
            If frmWorkRep.optTrouble.Checked Then

                glbMSG = setIfLangText("Only the numerical data can be input.", "数字以外は入力できません。")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)

                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, vbExclamation)
                frmWorkRep.txtSpeedReductionH_TR.SelectAll()
                chkInputDataWR_Free = False
                GoTo chk_exit
            Else
                frmWorkRep.txtSpeedReductionH_TR.Text = "0.0"
            End If
        End If

        If Not IsNumeric(frmWorkRep.txtDeleyH_TR.Text) Then
            If frmWorkRep.optTrouble.Checked Then

                glbMSG = setIfLangText("Only the numerical data can be input.", "数字以外は入力できません。")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)

                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, vbExclamation)
                frmWorkRep.txtDeleyH_TR.SelectAll()
                chkInputDataWR_Free = False
                GoTo chk_exit
            Else
                frmWorkRep.txtDeleyH_TR.Text = "0.0"
            End If
        End If

        If Not IsNumeric(frmWorkRep.txtCargoWorkDelayH_TR.Text) Then
            If frmWorkRep.optTrouble.Checked Then

                glbMSG = setIfLangText("Only the numerical data can be input.", "数字以外は入力できません。")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)

                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, vbExclamation)
                frmWorkRep.txtCargoWorkDelayH_TR.SelectAll()
                chkInputDataWR_Free = False
                GoTo chk_exit
            Else
                frmWorkRep.txtCargoWorkDelayH_TR.Text = "0.0"
            End If
        End If

        ' Reached only when no check jumped out, so this is the single place the result becomes
        ' True.
        chkInputDataWR_Free = True

' Common exit for the GoTo failures and for success; the result is already set here, so only the
' END trace is written.
chk_exit:

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Function

#End Region

    ''' <summary>
    ''' Returns False and shows a warning when another unapproved, non-deleted postponement report
    ''' (REPORT_TYPE 'P') exists for the same codes. The report whose REPORT_ID equals pSerial is
    ''' excluded, so the report being checked never blocks itself. Otherwise it returns True.
    ''' </summary>
    Public Function chkNoConfirmPostpone(pSerial As Long) As Boolean
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim cn As Object = Nothing
        Dim cmd As Object = Nothing
        Dim dr As Object = Nothing
        Dim errmsg As String
        Dim ret As Boolean = True

        ' Both start empty and are passed to GetOrgCode together with the PS form codes before the
        ' query uses them.
        Dim pEcode, pIcode As String
        pEcode = ""
        pIcode = ""

        Call GetOrgCode(frmWorkRep.txtlEquipCode_PS.Text, frmWorkRep.txtlItemCode_PS.Text, pEcode, pIcode)

        ' The variable errmsg holds the SQL text. SQL Server takes TOP 1 while the other branch
        ' uses LIMIT 1; the filters are the same, and only whether a row exists matters.
        If glbAppInfo.DB_TYPE = DB_KIND.DB_TYPE_SQLSVR Then
            errmsg = "SELECT TOP 1 * FROM M_REPORT "
            errmsg = errmsg & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
            ' Single quotes are doubled so the codes stay inside the SQL string literals.
            errmsg = errmsg & "AND EQUIP_CODE='" & Replace(pEcode, "'", "''") & "' "
            errmsg = errmsg & "AND ITEM_CODE='" & Replace(pIcode, "'", "''") & "' "
            errmsg = errmsg & "AND Report_Type='P' "
            errmsg = errmsg & "AND APPROVE_FLAG=False "
            errmsg = errmsg & "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
            errmsg = errmsg & "AND REPORT_ID<>" & pSerial & ";"
        Else
            errmsg = "SELECT * FROM M_REPORT "
            errmsg = errmsg & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
            errmsg = errmsg & "AND EQUIP_CODE='" & Replace(pEcode, "'", "''") & "' "
            errmsg = errmsg & "AND ITEM_CODE='" & Replace(pIcode, "'", "''") & "' "
            errmsg = errmsg & "AND Report_Type='P' "
            errmsg = errmsg & "AND APPROVE_FLAG=False "
            errmsg = errmsg & "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
            errmsg = errmsg & "AND REPORT_ID<>" & pSerial & " LIMIT 1;"
        End If

        cn = openDatabase(glbCNN_SHPDB)

        '読込処理
        setCommandObj(cmd, cn, errmsg)
        dr = setDataReader(cmd)

        ' HasRows is enough because the row's contents are never read.
        If dr.HasRows Then
            glbMSG = setIfLangText("Non-approving ""Postpone Report"" has been registered in the past." & vbCrLf _
                              & "After approving it, please inputting new ""Postpone Report""", "過去に延伸された作業が未承認となっています。" & vbCrLf _
                              & "承認後に入力してください。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)

            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ret = False
        End If

        'DBクローズ
        closeDataReader(dr)
        ' The reader is closed before the connection, and both objects are disposed after the
        ' connection is closed.
        closeDatabase(cn)

        Call subDispose(dr)
        Call subDispose(cmd)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        Return ret
    End Function

    ''' <summary>
    ''' Returns True only when the newest non-deleted report for these codes, by WORK_DATE
    ''' descending, has REPORT_ID equal to pSerial. No matching rows gives False. The codes are used
    ''' as given, without GetOrgCode. The query does not order rows that share the latest WORK_DATE,
    ''' so the result then depends on the row the database returns first.
    ''' </summary>
    Public Function checkReportNewest(pEcode As String, pIcode As String, pSerial As Long) As Boolean
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim cn As Object = Nothing
        Dim cmd As Object = Nothing
        Dim dr As Object = Nothing
        Dim errmsg As String

        ' The default False is the result for an empty result set.
        checkReportNewest = False

        errmsg = "SELECT * FROM M_REPORT "
        errmsg = errmsg & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
        errmsg = errmsg & "AND EQUIP_CODE='" & Replace(pEcode, "'", "''") & "' And ITEM_CODE='" & Replace(pIcode, "'", "''") & "' "
        ' Postponement reports are included here, and rows whose APPLICATION_FLAG is NULL are
        ' treated as not deleted.
        errmsg = errmsg & "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) ORDER BY WORK_DATE DESC;"

        cn = openDatabase(glbCNN_SHPDB)

        '読込処理
        setCommandObj(cmd, cn, errmsg)
        dr = setDataReader(cmd)

        If dr.Read Then
            ' Only the first row is read; any later rows are ignored.
            If dr("REPORT_ID") = pSerial Then checkReportNewest = True
        End If

        'DBクローズ
        closeDataReader(dr)
        closeDatabase(cn)

        Call subDispose(dr)
        Call subDispose(cmd)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Function

#Region "機器コード・作業コードから作業報告書(最新)を取得する(信頼性稼働時間計算の基点として使う為)"
    ''' <summary>
    ''' Returns the WORK_DATE of the newest non-deleted report for the codes, leaving out
    ''' postponement reports. If no such report exists, getShipDelivery() is returned as the
    ''' starting date.
    ''' </summary>
    Public Function getReportNewestWorkDate(pEcode As String, pIcode As String) As Date
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' The parameters are ByVal, so GetOrgCode replaces only the local copies; the caller's
        ' codes are unchanged.
        Call GetOrgCode(pEcode, pIcode, pEcode, pIcode)

        Dim cn As Object = Nothing
        Dim cmd As Object = Nothing
        Dim dr As Object = Nothing
        Dim errmsg As String

        errmsg = "SELECT * FROM M_REPORT "
        errmsg = errmsg & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
        errmsg = errmsg & "AND EQUIP_CODE='" & Replace(pEcode, "'", "''") & "' AND ITEM_CODE='" & Replace(pIcode, "'", "''") & "' "
        ' REPORT_TYPE<>'P' leaves out postponements, unlike checkReportNewest, which includes
        ' them.
        errmsg = errmsg & "AND REPORT_TYPE<>'P' AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
        errmsg = errmsg & "ORDER BY WORK_DATE DESC;"

        cn = openDatabase(glbCNN_SHPDB)

        '読込処理
        setCommandObj(cmd, cn, errmsg)
        dr = setDataReader(cmd)

        If dr.Read Then
            getReportNewestWorkDate = dr("WORK_DATE")
        Else
            getReportNewestWorkDate = getShipDelivery()
        End If

        'DBクローズ
        closeDataReader(dr)
        closeDatabase(cn)

        Call subDispose(dr)
        Call subDispose(cmd)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Function

#End Region

#Region "機器コード・作業コードから延期報告書を取得する"
    ''' <summary>
    ''' Sets pPostDate to the due_date of the newest non-deleted postponement report by WORK_DATE
    ''' and returns True. ExecuteScalar yields the first column of the first row. When that is
    ''' absent or null, pPostDate is left as the caller passed it and the result is False.
    ''' </summary>
    Public Function getPostponReport(pEcode As String, pIcode As String, ByRef pPostDate As Date) As Boolean
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim cn As Object = Nothing
        Dim cmd As Object = Nothing

        cn = openDatabase(glbCNN_SHPDB)

        ' 最新の延期報告書の期日を取得する
        Dim strSQL As String = "SELECT due_date FROM M_REPORT "
        strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
        strSQL = strSQL & "AND EQUIP_CODE='" & Replace(pEcode, "'", "''") & "' AND ITEM_CODE='" & Replace(pIcode, "'", "''") & "' "
        strSQL = strSQL & "AND REPORT_TYPE='P' AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL)  "
        strSQL = strSQL & "ORDER BY WORK_DATE DESC;"

        setCommandObj(cmd, cn, strSQL)
        Dim postDate As Object = cmd.executeScalar()

        ' Nothing means no matching row, and DBNull means the newest postponement has no due_date;
        ' both give False.
        If postDate Is Nothing OrElse IsDBNull(postDate) Then
            getPostponReport = False
        Else
            pPostDate = postDate
            getPostponReport = True
        End If

        ' No data reader is opened here, so only the connection and command need closing.
        closeDatabase(cn)

        Call subDispose(cmd)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Function
#End Region

    ''' <summary>
    ''' Brings the CL state in line after a report for these codes is saved with p_newWorkDate,
    ''' where p_oldWorkDate and p_oldCL describe its previous state. The stored flags are read first
    ''' on a separate connection that is closed before any findCL or setCL call. The branches then
    ''' depend on whether the report was found, whether the date moved, and whether the CL flag
    ''' changed.
    ''' </summary>
    Public Sub checkPendingCleared(ByRef p_conn As Object, ByRef p_tran As Object, pEcode As String, pIcode As String, p_oldCL As Boolean, p_newWorkDate As Date, p_oldWorkDate As Date)
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim cn As Object = Nothing
        Dim cmd As Object = Nothing
        Dim dr As Object = Nothing

        ' 関連する作業報告書を検索
        cn = openDatabase(glbCNN_SHPDB)

        setCommandObj(cmd, cn, "")

        Dim pstr As String
        pstr = "SELECT * FROM M_REPORT "
        pstr = pstr & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
        pstr = pstr & "AND EQUIP_CODE='" & Replace(pEcode, "'", "''") & "' AND ITEM_CODE='" & Replace(pIcode, "'", "''") & "' "
        pstr = pstr & "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
        ' Only a report whose WORK_DATE equals the new work date exactly is matched.
        pstr = pstr & "AND WORK_DATE=" & DECODE_Date(p_newWorkDate, 8) & ";"

        setCommandObj(cmd, Nothing, pstr)
        dr = setDataReader(cmd)

        Dim nc_pending_repair As Boolean
        Dim nc_temp_repair As Boolean
        Dim nc_allPendingCleared As Boolean
        Dim nofindflg As Boolean

        If dr.Read Then
            '見つかった時，値を保管する
            nc_pending_repair = dr("PENDING_REPAIR")
            nc_temp_repair = dr("TEMP_REPAIR")
            nc_allPendingCleared = dr("allPendingCleared")
            nofindflg = False
        Else
            '無い時，初期値を設定する
            nofindflg = True
        End If

        closeDataReader(dr)
        closeDatabase(cn)

        Call subDispose(dr)
        Call subDispose(cmd)

        ' No non-deleted report at the new date. The old date gets setCL mode 1 unless a CL report
        ' already exists after it, and then the sub returns.
        If nofindflg = True Then
            ' 関連する作業報告書が削除された時，以降の保留クリア状態をチェックしてCL処理
            If findCL(p_conn, p_tran, pEcode, pIcode, p_oldWorkDate, 2) = False Then
                Call setCL(p_conn, p_tran, pEcode, pIcode, p_oldWorkDate, 1)
            End If
            log.DebugFormat("[TRACE] Return {0} : {1}", 1, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Exit Sub
        End If

        ' Work date moved. The first two blocks can both run: for example, CL True, temp True and
        ' pending False runs the first block (old date mode 1 if no later CL, new date mode 3).
        ' The second block then also runs (new date mode 2 if no later CL). The third block runs
        ' only when CL is False.
        If DateTime.Compare(p_newWorkDate, p_oldWorkDate) <> 0 Then
            ' 作業した月が変更された旧月と新月のCL状態を整える
            If nc_allPendingCleared And nc_temp_repair And nc_pending_repair = False Then
                ' 旧月をCL
                If findCL(p_conn, p_tran, pEcode, pIcode, p_oldWorkDate, 2) = False Then
                    Call setCL(p_conn, p_tran, pEcode, pIcode, p_oldWorkDate, 1)
                End If

                ' 新月を旧月に
                Call setCL(p_conn, p_tran, pEcode, pIcode, p_newWorkDate, 3)
            End If

            If nc_allPendingCleared And (nc_temp_repair Or nc_pending_repair) Then
                ' 新月をCL
                If findCL(p_conn, p_tran, pEcode, pIcode, p_newWorkDate, 2) = False Then
                    Call setCL(p_conn, p_tran, pEcode, pIcode, p_newWorkDate, 2)
                End If
            End If

            If nc_allPendingCleared = False And (nc_temp_repair Or nc_pending_repair) Then
                ' 新月をCLからCL以前に
                If findCL(p_conn, p_tran, pEcode, pIcode, p_newWorkDate, 2) = True Then
                    Call setCL(p_conn, p_tran, pEcode, pIcode, p_newWorkDate, 4)
                End If
            End If
            log.DebugFormat("[TRACE] Return {0} : {1}", 2, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Exit Sub
        End If

        ' Same date: action is taken only when the caller's previous CL flag differs from the
        ' stored one. Stored True with p_oldCL False gives mode 3 at the new date. Stored False
        ' with p_oldCL True gives mode 1 unless a CL report exists after it.
        If p_oldCL <> nc_allPendingCleared Then
            If nc_allPendingCleared Then
                ' 新月をCL以前に
                Call setCL(p_conn, p_tran, pEcode, pIcode, p_newWorkDate, 3)

            Else
                ' 先月がCLの場合、新月を旧月へ変更
                If findCL(p_conn, p_tran, pEcode, pIcode, p_newWorkDate, 2) = False Then
                    Call setCL(p_conn, p_tran, pEcode, pIcode, p_newWorkDate, 1)
                End If
            End If
        End If

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Returns True when at least one non-deleted report for the codes has allPendingCleared TRUE
    ''' and a WORK_DATE strictly before the date (pFlag 1) or strictly after it (any other pFlag). A
    ''' report on the date itself is never counted. Every call in this file passes 2.
    ''' </summary>
    Private Function findCL(ByRef p_conn As Object, ByRef p_tran As Object, pEcode As String, pIcode As String, p_WorkDate As Date, pFlag As Byte) As Boolean
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim cn As Object = Nothing
        Dim cmd As Object = Nothing    'DBコマンドオブジェクト
        Dim pstr As String

        findCL = False

        ' 指定日 より先(pFlg=1)/未(pFlg=2)に一つでもCL があるかを確認する
        cn = openDatabase(glbCNN_SHPDB)
        setCommandObj(cmd, cn, "")

        pstr = "SELECT Count(*) FROM M_REPORT "
        pstr = pstr & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
        pstr = pstr & "AND EQUIP_CODE='" & Replace(pEcode, "'", "''") & "' And ITEM_CODE='" & Replace(pIcode, "'", "''") & "' "
        pstr = pstr & "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
        pstr = pstr & "AND allPendingCleared=TRUE "
        ' %F is a placeholder that is replaced once with the comparison operator chosen below.
        pstr = pstr & "AND WORK_DATE %F " & DECODE_Date(p_WorkDate, 8) & ";"

        Select Case pFlag
            Case 1
                pstr = Replace(pstr, "%F", "<", 1, 1)
            Case Else
                pstr = Replace(pstr, "%F", ">", 1, 1)
        End Select

        setCommandObj(cmd, Nothing, pstr)

        ' Count(*) comes back as a scalar, which is converted with CLng; any count above zero
        ' gives True.
        If CLng(cmd.ExecuteScalar) > 0 Then
            findCL = True
        End If

        'DBクローズ
        closeDatabase(cn)

        Call subDispose(cmd)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Function

End Module
