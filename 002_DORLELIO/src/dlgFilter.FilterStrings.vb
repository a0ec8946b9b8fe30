' Builds the filter clause that this dialog leaves in the shared glbFilter object, with one
' routine for plan rows and one for work-history rows, and fills an equipment combo box from the
' database. Each filter routine first clears glbFilter, then appends one " AND ..." fragment for
' each checked criterion whose input is filled in. At the end it strips the leading connector, and
' it sets Enable only if some text was added. The plan routine also reads the main form's selected
' tab to choose between two sets of date columns. Some fragments name M_CODE_CONV or M_REPORT
' columns, so the query that uses StrWhere must make those tables available.
Option Strict Off
Option Explicit On

Partial Public Class dlgFilter
    Inherits System.Windows.Forms.Form

#Region "ユーザー定義メソッド"
    '********************************************************************************
    '* [機能概要]        Planフィルター条件を設定する。
    '* [パラメータ説明]
    '* 　IN:             なし
    '* 　OUT:            なし
    '* [戻り値]          なし
    '* [機能説明]        M_PLAN に対するフィルター条件を設定する
    '*                   また、M_CODE_CONV 変換テーブルがある場合は、それを参照する
    '* [備考]            
    '* [変更履歴]       
    '********************************************************************************
    Private Sub setPlanFilterStr()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)

        Dim wkStr As String = ""
        Dim strWkDeptCode As String = ""
        Dim iPageIndex As Integer
        Dim strSmsWK As String

        ' Both fields are reset first, so a run with nothing checked leaves the filter disabled
        ' and empty instead of keeping the clause from the previous run.
        glbFilter.Enable = False
        glbFilter.StrWhere = ""

        '機器項目
        If chkCode_PLN.Checked = True Then

            '機器コード
            If Not cmbEquip_PLN.Text = "" Then
                ' The combo text is passed through DECODE_Str with mode 0, trimmed, and cut to
                ' glbEquipLen characters; for example, with glbEquipLen 4, a result of 'ABCDEF' is
                ' kept as 'ABCD'.
                wkStr = Trim(DECODE_Str(cmbEquip_PLN.Text, 0))
                If wkStr.Length > glbEquipLen Then
                    wkStr = wkStr.Substring(0, glbEquipLen)
                End If

                ' The value left in strWkDeptCode after this call, not wkStr, is what gets matched
                ' as a prefix of EQUIP_CODE.
                Call GetOrgEquipCode(wkStr, strWkDeptCode)

                glbFilter.StrWhere &= " AND M_PLAN.EQUIP_CODE Like " & DECODE_Str(Trim(strWkDeptCode) & "%", 2)
            End If

            '項目コード
            If Not cmbItem_PLN.Text = "" Then
                wkStr = Trim(DECODE_Str(cmbItem_PLN.Text, 0))
                ' Only the first three characters of the item code are kept, so 'A12X' becomes the
                ' prefix pattern 'A12%'.
                If wkStr.Length > 3 Then
                    wkStr = wkStr.Substring(0, 3)
                End If

                ' Both branches take CUSTOM_ITEM_CODE when it is not NULL and fall back to
                ' M_PLAN.ITEM_CODE otherwise; they differ only in the SQL function name used for
                ' the database type in DB_TYPE.
                If glbAppInfo.DB_TYPE = 0 Then
                    glbFilter.StrWhere &= " AND IIf(M_CODE_CONV.CUSTOM_ITEM_CODE IS NULL,M_PLAN.ITEM_CODE,M_CODE_CONV.CUSTOM_ITEM_CODE) Like " & DECODE_Str(Trim(wkStr) & "%", 2)
                Else
                    glbFilter.StrWhere &= " AND If(M_CODE_CONV.CUSTOM_ITEM_CODE IS NULL,M_PLAN.ITEM_CODE,M_CODE_CONV.CUSTOM_ITEM_CODE) Like " & DECODE_Str(Trim(wkStr) & "%", 2)
                End If

            End If
        End If


        '項目名
        If chkItem_PLN.Checked = True Then
            If Not txtItem_PLN.Text = "" Then
                ' Percent signs on both sides turn the item name into a contains-match rather than
                ' a prefix match.
                glbFilter.StrWhere &= " AND M_PLAN.ITEM_NAME Like " & DECODE_Str("%" & txtItem_PLN.Text & "%", 2)
            End If
        End If

        '間隔
        If chkIntv_PLN.Checked = True Then
            ' The interval is filtered only when both bounds are non-empty and numeric; otherwise
            ' the criterion is skipped without notice. The invariant culture keeps '.' as the
            ' decimal mark, so 1.5 typed under a comma-decimal locale is still written as 1.5.
            ' BETWEEN includes both ends, and a From value greater than To matches no rows.
            If Not txtIntvF_PLN.Text = "" And Not txtIntvT_PLN.Text = "" And IsNumeric(txtIntvF_PLN.Text) And IsNumeric(txtIntvT_PLN.Text) Then
                glbFilter.StrWhere &= " AND M_PLAN.INTERV BETWEEN " & CDbl(txtIntvF_PLN.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & " AND " & CDbl(txtIntvT_PLN.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
            End If
        End If

        '単位
        If chkUnit_PLN.Checked = True Then
            ' Each checked unit adds a leading comma, and Substring(1) drops the first one;
            ' checking H and M gives ",'H','M'", which becomes "'H','M'". With no unit checked, no
            ' clause is added.
            wkStr = ""
            If chkUnitH_PLN.Checked = True Then wkStr &= ",'H'"
            If chkUnitD_PLN.Checked = True Then wkStr &= ",'D'"
            If chkUnitW_PLN.Checked = True Then wkStr &= ",'W'"
            If chkUnitM_PLN.Checked = True Then wkStr &= ",'M'"
            If Not wkStr = "" Then
                glbFilter.StrWhere &= " And M_PLAN.Unit In (" & wkStr.Substring(1) & ")"
            End If
        End If

        '最終実施日
        If chkLstDate_PLN.Checked = True Then

            ' Tab index 1 filters on the _L date columns and index 2 on the _S columns. On any
            ' other tab this criterion adds nothing, even though its box is checked.
            iPageIndex = frmMain.tabMain.SelectedIndex

            Select Case iPageIndex
                Case 1  '機関
                    glbFilter.StrWhere &= " AND (M_PLAN.LAST_DATE_L BETWEEN " & DECODE_Date(convDate(dtpLSTDF_PLN.Value, 1), 7) & "" & " AND " & DECODE_Date(convDate(dtpLSTDT_PLN.Value, 3), 9) & ")"
                Case 2  '甲板
                    glbFilter.StrWhere &= " AND (M_PLAN.LAST_DATE_S BETWEEN " & DECODE_Date(convDate(dtpLSTDF_PLN.Value, 1), 7) & "" & " AND " & DECODE_Date(convDate(dtpLSTDT_PLN.Value, 3), 9) & ")"
            End Select

        End If

        '次実施予定
        If chkDueDate_PLN.Checked = True Then

            iPageIndex = frmMain.tabMain.SelectedIndex

            Select Case iPageIndex
                Case 1  '機関
                    glbFilter.StrWhere &= " AND (M_PLAN.DUE_DATE_L BETWEEN " & DECODE_Date(convDate(dtpDueDF_PLN.Value, 1), 7) & "" & " AND " & DECODE_Date(convDate(dtpDueDT_PLN.Value, 3), 9) & ")"
                Case 2  '甲板
                    glbFilter.StrWhere &= " AND (M_PLAN.DUE_DATE_S BETWEEN " & DECODE_Date(convDate(dtpDueDF_PLN.Value, 1), 7) & "" & " AND " & DECODE_Date(convDate(dtpDueDT_PLN.Value, 3), 9) & ")"
            End Select

        End If

        '部門　PIC
        If chkPIC_PLN.Checked = True Then

            '部門
            If Not cmbDEPT_PLN.Text = "" Then
                ' A single quote in the department text is doubled so that the text stays inside
                ' one SQL string literal.
                glbFilter.StrWhere &= " AND M_PLAN.DEPT_CODE='" & Replace(cmbDEPT_PLN.Text, "'", "''") & "'"
            End If

            'PIC名
            If Not cmbPIC_PLN.Text = "" Then
                ' The PIC code is the single character at index 1 of the combo text, for example
                ' "X" from "[X] Name". Text shorter than two characters makes Substring throw.
                glbFilter.StrWhere &= " AND M_PLAN.PIC_CODE='" & Replace(cmbPIC_PLN.Text.Substring(1, 1), "'", "''") & "'"
            End If
        End If

        '重要度
        If chkSMS_PLN.Checked = True Then
            ' The first character of the SMS1 choice is compared with getCriticalCode. If they
            ' match, only rows with that code are kept. Otherwise rows with any other code are
            ' kept, and IS NULL is added because a NULL code would fail the <> test alone.
            strSmsWK = getCriticalCode()

            'SMS１
            If Not cmbSMS_PLN1.Text = "" Then
                If strSmsWK = cmbSMS_PLN1.Text.Substring(0, 1) Then
                    glbFilter.StrWhere &= " AND M_PLAN.SMS_CODE='" & strSmsWK & "' "
                Else
                    glbFilter.StrWhere &= " AND (M_PLAN.SMS_CODE<>'" & strSmsWK & "' "
                    glbFilter.StrWhere &= "OR M_PLAN.SMS_CODE IS NULL) "
                End If
            End If

            'SMS2
            If Not cmbSMS_PLN2.Text = "" Then
                ' The SMS2 character may match either SMS_CODE2 or SMS_CODE3. The parentheses keep
                ' this OR inside its own ANDed term.
                glbFilter.StrWhere &= " AND (M_PLAN.SMS_CODE2='" & Replace(cmbSMS_PLN2.Text.Substring(0, 1), "'", "''") & "' "
                glbFilter.StrWhere &= " OR M_PLAN.SMS_CODE3='" & Replace(cmbSMS_PLN2.Text.Substring(0, 1), "'", "''") & "') "
            End If
        End If

        'Worker
        If chkWorker_PLN.Checked = True Then
            ' Each checked worker box adds " OR ...", and Substring(4) removes the first " OR "
            ' (four characters). Checking D and L gives "M_PLAN.WORKER_D=True OR
            ' M_PLAN.WORKER_L=True".
            wkStr = ""
            If chkWKDD_PLN.Checked = True Then wkStr &= " OR M_PLAN.WORKER_D=True"
            If chkWKSC_PLN.Checked = True Then wkStr &= " OR M_PLAN.WORKER_S=True"
            If chkWKPH_PLN.Checked = True Then wkStr &= " OR M_PLAN.WORKER_L=True"
            If Not wkStr = "" Then
                glbFilter.StrWhere &= " AND (" & wkStr.Substring(4) & ")"
            End If
        End If


        'CNTセット
        If chkOuts_PLN.Checked = True Then
            ' With COUNT_METHOD 1, the Cnt00 box keeps rows where Pln_00 exceeds Cnt_00 by at
            ' least 1; otherwise it keeps rows where Cnt_00 is at least 1. The Pln00 test below
            ' applies under either method.
            If glbAppOpt.valCOUNT_METHOD = 1 Then
                If chkCnt00_PLN.Checked = True Then
                    glbFilter.StrWhere &= " AND (M_PLAN.Pln_00 - M_PLAN.Cnt_00)>=1"
                End If
            Else
                If chkCnt00_PLN.Checked = True Then
                    glbFilter.StrWhere &= " AND M_PLAN.Cnt_00>=1"
                End If
            End If
            If chkPln00_PLN.Checked = True Then
                glbFilter.StrWhere &= " AND M_PLAN.Pln_00>=1"
            End If


        End If

        'Pending関連
        If chkPending_PLN.Checked = True Then
            'Docking Repair
            If chkDockR_PLN.Checked = True Then
                ' If both repair boxes are checked, both conditions are ANDed, so a row must have
                ' both flags set.
                glbFilter.StrWhere &= " AND M_PLAN.temp_repair=True"
            End If
            'Pending Repair
            If chkPendR_PLN.Checked = True Then
                glbFilter.StrWhere &= " AND M_PLAN.pending_repair=True"
            End If
        End If


        ' This job-type criterion is not under any group checkbox and applies whenever its own box
        ' is checked.
        If chk_HQSJob_PLN.Checked = True Then
            glbFilter.StrWhere &= " AND M_PLAN.EXT_JOB_TYPE='HQS_JOB'"
        End If

        'フィルター条件が設定されている場合はtrueをセット
        If glbFilter.StrWhere <> "" Then
            glbFilter.Enable = True
            ' Every fragment in this routine begins with a four-character connector (" AND" or "
            ' And"), so Substring(4) removes the first connector; " AND M_PLAN.Pln_00>=1" becomes
            ' " M_PLAN.Pln_00>=1".
            glbFilter.StrWhere = glbFilter.StrWhere.Substring(4)
        End If

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)

    End Sub

    '********************************************************************************
    '* [機能概要]        Workhistoryフィルター条件を設定する
    '* [パラメータ説明]
    '* 　IN:             なし
    '* 　OUT:            なし
    '* [戻り値]          なし
    '* [機能説明]        
    '* [備考]            
    '* [変更履歴]       
    '********************************************************************************
    Private Sub setWorkHFilterStr()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)

        Dim wkStr As String = ""
        Dim strWkDeptCode As String = ""

        Dim strSmsWK As String

        ' This routine uses the same reset, append and strip sequence as the plan routine, and it
        ' writes to the same glbFilter fields.
        glbFilter.Enable = False
        glbFilter.StrWhere = ""

        '機器項目
        If chkCode_WH.Checked = True Then

            '機器コード
            If Not cmbEquip_WH.Text = "" Then
                wkStr = Trim(DECODE_Str(cmbEquip_WH.Text, 0))
                If wkStr.Length > glbEquipLen Then
                    wkStr = wkStr.Substring(0, glbEquipLen)
                End If

                Call GetOrgEquipCode(wkStr, strWkDeptCode)

                glbFilter.StrWhere &= " AND M_PLAN.EQUIP_CODE Like " & DECODE_Str(Trim(strWkDeptCode) & "%", 2)
            End If

            '項目コード
            If Not cmbItem_WH.Text = "" Then
                wkStr = Trim(DECODE_Str(cmbItem_WH.Text, 0))
                If wkStr.Length > 3 Then
                    wkStr = wkStr.Substring(0, 3)
                End If

                If glbAppInfo.DB_TYPE = 0 Then
                    glbFilter.StrWhere &= " AND IIf(M_CODE_CONV.CUSTOM_ITEM_CODE IS NULL,M_PLAN.ITEM_CODE,M_CODE_CONV.CUSTOM_ITEM_CODE) Like " & DECODE_Str(Trim(wkStr) & "%", 2)
                Else
                    glbFilter.StrWhere &= " AND If(M_CODE_CONV.CUSTOM_ITEM_CODE IS NULL,M_PLAN.ITEM_CODE,M_CODE_CONV.CUSTOM_ITEM_CODE) Like " & DECODE_Str(Trim(wkStr) & "%", 2)
                End If

            End If
        End If

        '項目名
        If chkItem_WH.Checked = True Then
            If Not txtItem_WH.Text = "" Then
                glbFilter.StrWhere &= " AND M_PLAN.ITEM_NAME LIKE " & DECODE_Str("%" & txtItem_WH.Text & "%", 2)
            End If
        End If

        '部門　PIC
        If chkPIC_WH.Checked = True Then

            '部門
            If Not cmbDEPT_WH.Text = "" Then
                ' DEPT_CODE, PIC_CODE and the SMS_CODE2/3 columns are unqualified here, unlike in
                ' the plan routine. They must be unambiguous among the tables in the consuming
                ' query.
                glbFilter.StrWhere &= " AND DEPT_CODE ='" & Replace(cmbDEPT_WH.Text, "'", "''") & "'"
            End If

            'PIC名
            If Not cmbPIC_WH.Text = "" Then
                glbFilter.StrWhere &= " AND PIC_CODE ='" & Replace(cmbPIC_WH.Text.Substring(1, 1), "'", "''") & "'"
            End If
        End If

        '重要度
        If chkSMS_WH.Checked = True Then

            'SMS１
            If Not cmbSMS_WH1.Text = "" Then
                ' Here getCriticalCode is called only when an SMS1 value is chosen. The plan
                ' routine calls it as soon as the group box is checked.
                strSmsWK = getCriticalCode()
                If strSmsWK = cmbSMS_WH1.Text.Substring(0, 1) Then
                    glbFilter.StrWhere &= " AND M_PLAN.SMS_CODE='" & strSmsWK & "' "
                Else
                    glbFilter.StrWhere &= " AND (M_PLAN.SMS_CODE<>'" & strSmsWK & "' "
                    glbFilter.StrWhere &= "OR M_PLAN.SMS_CODE IS NULL) "
                End If
            End If

            'SMS2
            If Not cmbSMS_WH2.Text = "" Then
                glbFilter.StrWhere &= " AND (SMS_CODE2='" & Replace(cmbSMS_WH2.Text.Substring(0, 1), "'", "''") & "' "
                glbFilter.StrWhere &= " OR SMS_CODE3='" & Replace(cmbSMS_WH2.Text.Substring(0, 1), "'", "''") & "') "
            End If
        End If

        'Worker
        If chkWorker_WH.Checked = True Then
            wkStr = ""
            If chkWKDD_WH.Checked = True Then wkStr &= " OR M_PLAN.WORKER_D=True"
            If chkWKSC_WH.Checked = True Then wkStr &= " OR M_PLAN.WORKER_S=True"
            If chkWKPH_WH.Checked = True Then wkStr &= " OR M_PLAN.WORKER_L=True"
            If Not wkStr = "" Then
                glbFilter.StrWhere &= " AND (" & wkStr.Substring(4) & ")"
            End If
        End If

        'work date
        If chkWKDate_WH.Checked = True Then
            ' The work-date range does not depend on the selected tab. It always applies to
            ' WORK_DATE.
            glbFilter.StrWhere &= " AND (WORK_DATE BETWEEN " & DECODE_Date(convDate(dtpWKDF_WH.Value, 1), 7) & "" & " AND " & DECODE_Date(convDate(dtpWKDT_WH.Value, 3), 9) & ")"
        End If

        'File-No 
        If chkFile_WH.Checked = True Then
            If Not txtFile_WH.Text = "" Then
                ' The file number is written straight into a quoted LIKE literal, with quotes
                ' doubled, instead of going through DECODE_Str as the item name does.
                glbFilter.StrWhere &= " AND FILE_NO Like '%" & Replace(txtFile_WH.Text, "'", "''") & "%'"
            End If
        End If

        'Voyage-No
        If chkVoy_WH.Checked = True Then
            If Not txtVoy_WH.Text = "" Then
                glbFilter.StrWhere &= " AND VOY_NO Like '%" & Replace(txtVoy_WH.Text, "'", "''") & "%'"
            End If
        End If

        'Report Type 
        If chkRep_WH.Checked = True Then
            ' Report types use the same " OR " list and Substring(4) strip as the worker filter.
            ' The two-letter codes 'FR' and 'FT' are listed alongside the one-letter codes.
            wkStr = ""
            If chkRepRM_WH.Checked = True Then wkStr &= " OR REPORT_TYPE='R'"
            If chkRepT_WH.Checked = True Then wkStr &= " OR REPORT_TYPE='T'"
            If chkRepP_WH.Checked = True Then wkStr &= " OR REPORT_TYPE='P'"

            If chkRepRMF_WH.Checked = True Then wkStr &= " OR REPORT_TYPE='FR'"
            If chkRepTF_WH.Checked = True Then wkStr &= " OR REPORT_TYPE='FT'"

            If Not wkStr = "" Then
                glbFilter.StrWhere &= " AND (" & wkStr.Substring(4) & ")"
            End If
        End If

        'PEND 関連
        If chkPend_WH.Checked = True Then
            ' The first option keeps reports whose pending items are not all cleared and that have
            ' a temp or pending repair flag. The other option keeps only reports whose pending
            ' items are all cleared.
            If optRem_WH.Checked = True Then
                glbFilter.StrWhere &= " AND (allPendingCleared=False AND (M_REPORT.TEMP_REPAIR=True OR M_REPORT.PENDING_REPAIR=True))"
            Else
                glbFilter.StrWhere &= " AND allPendingCleared=True"
            End If
        End If

        'PD/PR
        If chkPD_WH.Checked = True Then
            ' The PD, PR and pending criteria are ANDed together, so contradictory choices, such
            ' as remaining pending with PD and PR both set to No, match no rows.
            If optPDY_WH.Checked = True Then
                glbFilter.StrWhere &= " AND M_REPORT.TEMP_REPAIR=True"
            Else
                glbFilter.StrWhere &= " AND M_REPORT.TEMP_REPAIR=False"
            End If
        End If
        If chkPR_WH.Checked = True Then
            If optPRY_WH.Checked = True Then
                glbFilter.StrWhere &= " AND M_REPORT.PENDING_REPAIR=True"
            Else
                glbFilter.StrWhere &= " AND M_REPORT.PENDING_REPAIR=False"
            End If
        End If

        'Ship's Comment
        If chkSC_WH.Checked = True Then
            If optSCY_WH.Checked = True Then
                ' A plain <>'' test already fails for NULL comments, so only the No branch needs
                ' the IS NULL term to include comments that were never set.
                glbFilter.StrWhere &= " AND M_REPORT.SHIPS_COMMENT<>''"
            Else
                glbFilter.StrWhere &= " AND (M_REPORT.SHIPS_COMMENT='' OR M_REPORT.SHIPS_COMMENT IS NULL)"
            End If
        End If

        'Company's Comment
        If chkCC_WH.Checked = True Then
            If optCCY_WH.Checked = True Then
                glbFilter.StrWhere &= " AND M_REPORT.COMPANY_COMMENT<>''"
            Else
                glbFilter.StrWhere &= " AND (M_REPORT.COMPANY_COMMENT='' OR M_REPORT.COMPANY_COMMENT IS NULL)"
            End If
        End If

        'ATTACHMENT
        If chkAT_WH.Checked = True Then
            If optATY_WH.Checked = True Then
                glbFilter.StrWhere &= " AND (M_REPORT.ATTACHMENT<>'')"
            Else
                glbFilter.StrWhere &= " AND (M_REPORT.ATTACHMENT='' OR M_REPORT.ATTACHMENT IS NULL)"
            End If
        End If

        ' This job-type test reads M_REPORT.EXT_JOB_TYPE, whereas the plan routine reads the
        ' M_PLAN column.
        If chk_HQSJob_WH.Checked = True Then
            glbFilter.StrWhere &= " AND M_REPORT.EXT_JOB_TYPE='HQS_JOB'"
        End If

        'フィルター条件が設定されている場合はtrueをセット
        If glbFilter.StrWhere <> "" Then
            glbFilter.Enable = True
            ' All fragments here also start with " AND", so the same four-character strip applies.
            glbFilter.StrWhere = glbFilter.StrWhere.Substring(4)
        End If

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)

    End Sub

    '********************************************************************************
    '* [機能概要]        機器コードリストを設定する
    '* [パラメータ説明]  
    '* 　IN:             pCmb    // ComboBox
    '* 　OUT:            なし
    '* [戻り値]          なし
    '* [機能説明]        初期部門の設定に応じた機器コードの選択肢を設定する
    '* [備考]            
    '* [変更履歴]       
    '********************************************************************************
    Private Sub setEQUIPList(ByVal pCmb As ComboBox)
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)

        Dim cnn1 As Object = Nothing
        Dim cmd1 As Object = Nothing
        Dim soe1 As Object = Nothing
        Dim sqlStr As String

        Dim prevCode As String = ""
        Dim equipCodeName As String = ""

        ' The combo is cleared and then given an empty first entry. Choosing that entry leaves the
        ' combo text empty, which the filter routines treat as no equipment criterion.
        pCmb.Items.Clear()
        pCmb.Items.Add("")

        cnn1 = openDatabase(glbCNN_SYSDB)

        ' Both branches build the display text "CODE | NAME", using & concatenation when DB_TYPE
        ' is 0 and CONCAT otherwise.
        If glbAppInfo.DB_TYPE = 0 Then
            sqlStr = "SELECT DISTINCT (EQUIP_CODE & ' | ' & EQUIP_NAME) AS LISTCD, EQUIP_CODE FROM M_EQUIPMENT "
        Else
            sqlStr = "SELECT DISTINCT CONCAT(EQUIP_CODE,' | ',EQUIP_NAME) AS LISTCD, EQUIP_CODE FROM M_EQUIPMENT "

        End If
        ' Only equipment in use in DORLELIO for this company and ship is listed; the department starts
        ' as 'E'.
        sqlStr &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' AND DORLELIO_USE=TRUE "
        sqlStr &= "ORDER BY EQUIP_CODE;"

        ' When INIT_DEPT is 0, the department test is flipped to <>'E' by text replacement. This
        ' depends on "='E'" appearing exactly once in the SQL text built above.
        If glbAppInfo.INIT_DEPT = 0 Then
            sqlStr = Replace(sqlStr, "='E'", "<>'E'")
        End If

        setCommandObj(cmd1, cnn1, sqlStr)
        soe1 = setDataReader(cmd1)
        While soe1.Read
            ' The code returned by GetEquipCode in prevCode replaces the stored EQUIP_CODE in the
            ' display text, so the list shows the converted code next to the name. Replace changes
            ' every occurrence, including any copy of the code inside the name.
            Call GetEquipCode(CStr(soe1.Item("EQUIP_CODE")), prevCode)
            equipCodeName = soe1.Item("LISTCD").ToString.Replace(CStr(soe1.Item("EQUIP_CODE")), prevCode)
            pCmb.Items.Add(equipCodeName)
        End While
        ' Sorting is switched on after loading, so the final order follows the display text rather
        ' than the ORDER BY EQUIP_CODE of the query.
        pCmb.Sorted = True

        ' The reader is closed before its connection, and the reader and command are released
        ' afterwards. The drop-down width is set last, once the list is complete.
        closeDataReader(soe1)
        closeDatabase(cnn1)

        Call subDispose(soe1)
        Call subDispose(cmd1)
        Call setDropDownWidth(pCmb)
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)

    End Sub


#End Region

End Class
