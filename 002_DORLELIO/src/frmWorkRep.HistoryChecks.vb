Imports System.Reflection
Imports FarPoint.Win.Spread

Partial Public Class frmWorkRep
    Inherits System.Windows.Forms.Form

    Public Enum CanNextTRHistoryResult
        SelectOK
        CanNotCreate
        CanCreate
    End Enum

#Region "Trouble history"
    ''' <summary>
    ''' Whether a modify of a trouble report opens a new history entry: only once the head office has
    ''' answered the newest entry, there is room for another, and the user agrees. On the open form the
    ''' entry is created at once (SelectOK); from the work history list (form not shown) CanCreate asks
    ''' the form to create it when it loads. CanNotCreate: the newest entry is modified.
    ''' </summary>
    Public Function CanNextTRHistory() As CanNextTRHistoryResult
        ' While the form is shown, its own trhManager is checked. While it is hidden, a separate
        ' TRHManager is filled from M_REPORT.TR_HISTORY of the row selected in frmMain's work
        ' history grid, and the form's trhManager is left untouched.
        Dim trh As TRHManager = trhManager
        If Not Me.Visible Then
            trh = New TRHManager
            With frmMain.sprWH.Sheets(0)
                ' With no row selected in the work history grid there is no report to read, so the
                ' newest entry stays the one to modify.
                If .ActiveRowIndex < 0 Then Return CanNextTRHistoryResult.CanNotCreate
                Dim cn As Object = openDatabase(glbCNN_SHPDB)
                Dim cmd As Object = Nothing
                Call setCommandObj(cmd, cn, "SELECT TR_HISTORY FROM M_REPORT WHERE REPORT_ID=" & sqlParamName("REPORT_ID") & ";")
                ' Val turns a non-numeric cell into 0, so such a cell queries REPORT_ID 0 rather
                ' than throwing.
                Call addSqlParam(cmd, "REPORT_ID", CLng(Val(.GetValue(.ActiveRowIndex, WH_COL.REPORT_ID))))
                ' The stored history JSON is loaded once, and the connection is closed straight
                ' after this single read.
                trh.FromJson(DECODE_Str(cmd.ExecuteScalar, 0))
                Call closeDatabase(cn)
                Call subDispose(cmd)
            End With
        End If

        Dim items As List(Of TRHistory) = trh.GetHistories()
        ' items(0) is taken as the newest entry. An empty list leaves nothing to continue, and a
        ' full list blocks a new entry. For example, if glbMaxTRHistoryNum is 5 and five entries
        ' exist, the result is CanNotCreate and the fifth entry is edited.
        If items Is Nothing OrElse items.Count = 0 OrElse items.Count >= glbMaxTRHistoryNum Then Return CanNextTRHistoryResult.CanNotCreate
        ' The head office has answered when either its input date or its next due date is filled.
        ' Both empty means the newest entry is still open.
        If DECODE_Str(items(0).hqs_input_date, 0) = "" AndAlso DECODE_Str(items(0).hqs_next_due_date, 0) = "" Then Return CanNextTRHistoryResult.CanNotCreate

        glbMSG = setIfLangText("The head office has answered the latest trouble history." & vbCrLf & "Do you add a new history?",
                               "最新の故障履歴に本社の回答があります。" & vbCrLf & "新しい履歴を追加しますか?")
        log.WarnFormat("[MESSAGE] {0}", glbMSG)
        ' The box offers only Yes and No, so No keeps editing the newest entry.
        If gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
            Return CanNextTRHistoryResult.CanNotCreate
        End If
        If Not Me.Visible Then Return CanNextTRHistoryResult.CanCreate
        ' Only on the shown form does the new entry go into trhManager during this call. Every
        ' other path returns without changing it.
        CreateNewTRHistory()
        Return CanNextTRHistoryResult.SelectOK
    End Function

    ''' <summary>Adds a new, empty history entry for the ship, dated today; its attachments start empty.</summary>
    Private Sub CreateNewTRHistory()
        Dim info As New TRHistory
        ' A fresh GUID gives the entry a unique key. Grid rows are later matched to entries by
        ' their Tag through GetHistory.
        info.history_id = System.Guid.NewGuid.ToString()
        ' The input date and the work date are both today, as yyyy/MM/dd text.
        info.sbs_input_date = convDateStrByFormat(Now, "yyyy/MM/dd")
        info.sbs_work_date = info.sbs_input_date
        info.sbs_comment = ""
        info.sbs_attachments = New List(Of String)
        ' Empty head office dates are exactly what CanNextTRHistory reads as unanswered. No
        ' further entry can be added until these are filled.
        info.hqs_input_date = ""
        info.hqs_next_due_date = ""
        info.hqs_comment = ""
        info.hqs_attachments = New List(Of String)
        trhManager.AddHistory(info)

        ' The form's attachment buffers are blanked, so the files of the entry shown before do not
        ' appear as files of the new one.
        For i As Integer = 0 To cmnAttachment.Length - 1
            cmnAttachment(i) = ""
        Next
        For i As Integer = 0 To cmnAttachment_HQS.Length - 1
            cmnAttachment_HQS(i) = ""
        Next
        ' The attachment checkboxes are cleared to match the empty lists and buffers.
        chkAttach_SBS_TR.Checked = False
        chkAttach_HQS_TR.Checked = False
    End Sub

    ''' <summary>Checks the editable first history row of a trouble report before it is saved.</summary>
    Private Function checkTRHistoryInput() As Boolean
        ' Only trouble reports have history rows, so other report kinds pass at once.
        If Not optTrouble.Checked Then Return True
        Dim sht As SheetView = sprCSP_TR2.Sheets(0)
        Dim cols() As Integer
        ' In CMSS mode the head office input date is checked. Otherwise the ship's input date and
        ' work date are checked.
        If glbAppInfo.SYSMODE = EnumSysMode.CMSS Then
            cols = New Integer() {EnumTRHistory.HQS_INPUTDATE}
        Else
            cols = New Integer() {EnumTRHistory.SBS_INPUTDATE, EnumTRHistory.SBS_WORKDATE}
        End If
        For Each c As Integer In cols
            ' A PaleGreen back colour marks a cell the user may edit. This file uses the same
            ' marker for attachment buttons and date picking.
            If sht.Cells(0, c).BackColor <> Color.PaleGreen Then Continue For
            Dim v As Object = sht.GetValue(0, c)
            ' A Nothing value becomes "", and a date that can't be read comes back as 1900-01-01,
            ' which the next line rejects.
            Dim d As Date = convStrDate2(CStr(IIf(v Is Nothing, "", v)))
            If d = #1/1/1900# Then
                glbMSG = setIfLangText("Please input the date of the trouble history correctly.", "故障履歴の日付を正しく入力してください。")
            ElseIf c <> EnumTRHistory.HQS_INPUTDATE AndAlso convDate(d, 1) > convDate(Now, 1) Then
                glbMSG = setIfLangText("Future date can't be entered.", "未来の日付は入力できません。")
            Else
                Continue For
            End If
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            ' Only the first failing column is reported. The user is sent to that cell and the
            ' save stops.
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
            sprCSP_TR2.Sheets(0).SetActiveCell(0, c)
            sprCSP_TR2.Focus()
            Return False
        Next
        Return True
    End Function

    ''' <summary>Attachment buttons of the history rows: column 3 the ship's files, 7 the head office's.
    ''' Past or read-only rows show that entry's files, view only.</summary>
    Private Sub sprCSP_TR2_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprCSP_TR2.ButtonClicked
        ' Buttons in other columns are ignored.
        If e.Column <> EnumTRHistory.SBS_ATTACHMENT AndAlso e.Column <> EnumTRHistory.HQS_ATTACHMENT Then Exit Sub
        Dim isHQS As Boolean = (e.Column = EnumTRHistory.HQS_ATTACHMENT)
        Dim sht As SheetView = sprCSP_TR2.Sheets(0)
        ' On the editable first row the normal attachment dialog opens and can change the files.
        If e.Row = 0 AndAlso sht.Cells(e.Row, e.Column).BackColor = Color.PaleGreen Then
            If isHQS Then btnAttachment_HQS_Click(sender, EventArgs.Empty) Else btnAttachment_Click(sender, EventArgs.Empty)
            Exit Sub
        End If

        ' IIf hands back the form's own array, not a copy. Writing into arr therefore changes
        ' cmnAttachment or cmnAttachment_HQS, which is why a clone is kept to restore afterwards.
        Dim arr() As String = IIf(isHQS, cmnAttachment_HQS, cmnAttachment)
        Dim saved() As String = CType(arr.Clone(), String())
        ' When no entry matches the row's Tag, the buffers keep their current contents and the
        ' dialog shows those.
        Dim info As TRHistory = trhManager.GetHistory(CStr(sht.Rows(e.Row).Tag))
        If info IsNot Nothing Then
            Dim lst As List(Of String) = IIf(isHQS, info.hqs_attachments, info.sbs_attachments)
            For i As Integer = 0 To arr.Length - 1
                ' A shorter list is padded with "", and entries past the array's length are not
                ' shown. For example, 2 files in an array of 5 give 2 names and 3 blanks.
                arr(i) = If(lst IsNot Nothing AndAlso i < lst.Count, lst(i), "")
            Next
        End If
        ' The view-only flag is lowered and the editing buffers are restored in Finally. This
        ' happens even if the dialog throws, so the editable row keeps its files.
        ViewOnlyAttachmensts = True
        Try
            If isHQS Then btnAttachment_HQS_Click(sender, EventArgs.Empty) Else btnAttachment_Click(sender, EventArgs.Empty)
        Finally
            ViewOnlyAttachmensts = False
            Array.Copy(saved, arr, arr.Length)
        End Try
    End Sub

    Private Sub sprCSP_TR2_EnterCell(sender As Object, e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprCSP_TR2.EnterCell
        ' The row Tag and the column are joined into one key. For example, Tag "id1" in column 3
        ' gives "id1,3".
        activeTRHistoryCell = CStr(sprCSP_TR2.Sheets(0).Rows(e.Row).Tag) & "," & e.Column
    End Sub

    ''' <summary>A double click on an editable date of the history picks the date from the calendar.</summary>
    Private Sub sprCSP_TR2_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCSP_TR2.CellDoubleClick
        ' The grid's own double-click handling is cancelled for every cell, including the cells
        ' this handler then ignores.
        e.Cancel = True
        If e.ColumnHeader OrElse e.RowHeader OrElse e.Row < 0 Then Exit Sub
        Select Case e.Column
            ' Only the four history date columns open the calendar.
            Case EnumTRHistory.SBS_INPUTDATE, EnumTRHistory.SBS_WORKDATE, EnumTRHistory.HQS_INPUTDATE, EnumTRHistory.HQS_NEXTDUEDATE
            Case Else
                Exit Sub
        End Select
        Dim sht As SheetView = sprCSP_TR2.Sheets(0)
        If sht.Cells(e.Row, e.Column).BackColor <> Color.PaleGreen Then Exit Sub
        Dim dlg As New dlgCalendar
        Dim d As Date = convStrDate2(CStr(IIf(sht.GetValue(e.Row, e.Column) Is Nothing, "", sht.GetValue(e.Row, e.Column))))
        ' Dates outside 2000 to 2100, including the 1900 value from unreadable text, are not
        ' passed to the calendar.
        If d.Year >= 2000 AndAlso d.Year <= 2100 Then dlg.SetDate(d)
        If dlg.ShowDialog(Me) = DialogResult.OK Then
            ' The cell changes only on OK. Cancel leaves the old value, and the dialog is disposed
            ' either way.
            sht.Cells(e.Row, e.Column).Value = convDateStr(dlg.SelectDate)
        End If
        dlg.Dispose()
    End Sub
#End Region

#Region "Dates and run hours"
    ''' <summary>
    ''' Each of the three warning helpers sets glbMSG, logs it as a warning and shows it. Callers
    ''' decide what value replaces the rejected date.
    ''' </summary>
    Private Sub DispWarningDateFuture()
        glbMSG = setIfLangText("Future date can't be entered." & vbCrLf & "Please enter correct date again.", "未来の日付は入力できません。" & vbCrLf & "正しい日付を再度入力してください。")
        log.WarnFormat("[MESSAGE] {0}", glbMSG)
        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
    End Sub

    Private Sub DispWarningDatePastReportWork()
        glbMSG = setIfLangText("The 'Reported Date' earlier than 'Work Date' can't be entered." & vbCrLf & "Please enter correct date again.", "'作業日'よりも過去の日付で'報告日'を入力することはできません。" & vbCrLf & "正しい日付を再度入力してください。")
        log.WarnFormat("[MESSAGE] {0}", glbMSG)
        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
    End Sub

    Private Sub DispWarningPastNextDue()
        glbMSG = setIfLangText("A past date can't be entered in 'Next Due Date'." & vbCrLf & "Please enter correct date again.", "'次回作業期日'に過去の日付は入力できません。" & vbCrLf & "正しい日付を再度入力してください。")
        log.WarnFormat("[MESSAGE] {0}", glbMSG)
        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
    End Sub

    ''' <summary>Next due date and total run hours of the job for a work date, from its plan row; both
    ''' are left as they are when the plan row is not found.</summary>
    Private Sub recalcNextDueDateandTotalRunH(ByVal pWkDate As Date, ByRef pNextDue As Date, ByRef pTotalRunH As Long)
        Dim cn As Object = openDatabase(glbCNN_SHPDB)
        Dim cmd As Object = Nothing
        Dim strSQL As String = "SELECT * FROM M_PLAN WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " AND DEPT_CODE='E' "
        strSQL &= "AND EQUIP_CODE=" & sqlParamName("EQUIP_CODE") & " AND ITEM_CODE=" & sqlParamName("ITEM_CODE") & ";"
        ' When INIT_DEPT is 0, the filter becomes every department except 'E'. Replace touches
        ' only the literal ='E' in this statement. The same switch appears in the parts queries
        ' below.
        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")
        Call setCommandObj(cmd, cn, strSQL)
        Call addSqlParam(cmd, "COMPANY_ID", glbCompanyID)
        Call addSqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID)
        Call addSqlParam(cmd, "EQUIP_CODE", orgEquipCode)
        Call addSqlParam(cmd, "ITEM_CODE", orgItemCode)
        Dim rd As Object = setDataReader(cmd)
        ' Only the first plan row is used. With no row, pNextDue and pTotalRunH keep whatever the
        ' caller passed in, so callers must preset them.
        If rd.Read Then
            pNextDue = getNextDueDate(0, rd, convDate(pWkDate, 1))
            pTotalRunH = CLng(calcTotalRunHRep(rd, convDate(pWkDate, 1)))
        End If
        Call closeDataReader(rd)
        Call closeDatabase(cn)
        Call subDispose(cmd)
    End Sub

    ''' <summary>True when no other live report of this job has that work date.</summary>
    Private Function chkAlreadyWorkDate(ByVal pDate As Date) As Boolean
        Dim cn As Object = openDatabase(glbCNN_SHPDB)
        Dim cmd As Object = Nothing
        ' Reports flagged 'D' are left out and a NULL flag counts as live. The report being edited
        ' is excluded by its REPORT_ID.
        Dim strSQL As String = "SELECT COUNT(*) FROM M_REPORT WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " "
        strSQL &= "AND EQUIP_CODE=" & sqlParamName("EQUIP_CODE") & " AND ITEM_CODE=" & sqlParamName("ITEM_CODE") & " AND REPORT_ID<>" & sqlParamName("REPORT_ID") & " "
        strSQL &= "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
        strSQL &= "AND WORK_DATE>=" & sqlParamName("DATE_F") & " AND WORK_DATE<=" & sqlParamName("DATE_T") & ";"
        Call setCommandObj(cmd, cn, strSQL)
        Call addSqlParam(cmd, "COMPANY_ID", glbCompanyID)
        Call addSqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID)
        Call addSqlParam(cmd, "EQUIP_CODE", orgEquipCode)
        Call addSqlParam(cmd, "ITEM_CODE", orgItemCode)
        Call addSqlParam(cmd, "REPORT_ID", m_ReportID)
        ' The two conversions of pDate bound the range of WORK_DATE values that count as the same
        ' work date.
        Call addSqlParam(cmd, "DATE_F", convDate(pDate, 1))
        Call addSqlParam(cmd, "DATE_T", convDate(pDate, 3))
        ' NULLToZERO keeps CLng from failing when the count comes back null.
        Dim cnt As Long = CLng(NULLToZERO(cmd.ExecuteScalar))
        Call closeDatabase(cn)
        Call subDispose(cmd)
        Return cnt = 0
    End Function

    ''' <summary>The due date a new postponement starts from: the plan's due date, else the work date.</summary>
    Private Function getPostponeOriginalDate(ByRef rs As Object) As Date
        ' A due date on or before 1900-01-01 counts as missing. The code then falls back to
        ' getNextDueDate for cmnWKDate, and last to the work date itself.
        Dim d As Date = DECODE_Date(rs.Item("DUE_DATE_S"), 3)
        If d <= #1/1/1900# Then d = getNextDueDate(1, rs, cmnWKDate)
        If d <= #1/1/1900# Then d = convDate(cmnWKDate, 1)
        Return d
    End Function

    ''' <summary>Date checks of a free report (no plan behind it): no future dates, the reported date
    ''' not before the work date, the next due date not past. Rejected entries are put back.</summary>
    Private Function chkDateInput_Free(ByVal pFlag As Integer, ByRef pObj As Object) As Boolean
        Dim dDate As DateTime
        Dim bRet As Boolean = True

        ' Controls named with "dtpt" are text boxes and are parsed from their text. Any other
        ' control is read through Value. Unreadable text is put back from the matching picker, and
        ' the method returns before any other control is touched.
        If InStr(pObj.Name, "dtpt") > 0 Then
            If Not IsDate(convStrDate(pObj.Text)) Then
                glbMSG = setIfLangText("Please input the date correctly.", "日付を正しく入力してください。")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)
                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
                Select Case pFlag
                    Case 1 : pObj.Text = DECODE_Date(dtpReportedDate_RM.Value, 6)
                    Case 2 : pObj.Text = DECODE_Date(dtpWorkDate_RM.Value, 6)
                    Case 3 : pObj.Text = DECODE_Date(dtpNextDueDate_TR.Value, 6)
                End Select
                pObj.Focus()
                Return False
            End If
            dDate = convStrDate2(pObj.Text)
        Else
            dDate = pObj.Value
        End If

        ' pFlag 1 is the reported date, 2 the work date and 3 the next due date, as the write-back
        ' below shows.
        Select Case pFlag
            Case 1, 2
                ' The future check comes first for both the reported and work dates, and a
                ' rejected date becomes today.
                If convDate(dDate, 1) > convDate(Now, 1) Then
                    DispWarningDateFuture()
                    dDate = convDate(Now, 1)
                    bRet = False
                ElseIf pFlag = 1 AndAlso convDate(dDate, 1) < convStrDate2(IIf(optRepair.Checked, dtptWorkDate_RM.Text, dtptWorkDate_TR.Text)) Then
                    DispWarningDatePastReportWork()
                    dDate = convStrDate2(IIf(optRepair.Checked, dtptReportedDate_TR.Text, dtptReportedDate_RM.Text))
                    bRet = False
                ElseIf pFlag = 2 AndAlso convDate(dDate, 1) > convStrDate2(IIf(optRepair.Checked, dtptReportedDate_RM.Text, dtptReportedDate_TR.Text)) Then
                    DispWarningDatePastReportWork()
                    dDate = convStrDate2(IIf(optRepair.Checked, dtptWorkDate_TR.Text, dtptWorkDate_RM.Text))
                    bRet = False
                End If
            Case 3
                ' A next due date before today is replaced by cmnNextDueDate when that holds a
                ' date.
                If convDate(dDate, 1) < convDate(Now, 1) Then
                    DispWarningPastNextDue()
                    If cmnNextDueDate <> #1/1/1900# Then dDate = cmnNextDueDate
                    bRet = False
                End If
        End Select

        ' glbSkipEvnt is raised only while the controls are written back, so code that checks it
        ' can tell these writes from user edits.
        glbSkipEvnt = True
        Select Case pFlag
            ' The picker, text box and label of both tabs are all set, so they stay in step
            ' whether the entry was kept or replaced.
            Case 1
                dtpReportedDate_RM.Value = dDate
                dtpReportedDate_TR.Value = dDate
                dtptReportedDate_RM.Text = convDateStr(dDate)
                dtptReportedDate_TR.Text = convDateStr(dDate)
                lbldReportedDate_RM.Text = convDateStr(dDate)
                lbldReportedDate_TR3.Text = convDateStr(dDate)
            Case 2
                dtpWorkDate_RM.Value = dDate
                dtpWorkDate_TR.Value = dDate
                dtptWorkDate_RM.Text = convDateStr(dDate)
                dtptWorkDate_TR.Text = convDateStr(dDate)
                lbldWorkDate_RM.Text = convDateStr(dDate)
                lbldWorkDate_TR3.Text = convDateStr(dDate)
            Case 3
                dtpNextDueDate_TR.Value = dDate
                ' The 1900-01-01 value is shown as an empty text box.
                dtptNextDueDate_TR.Text = IIf(dDate = #1/1/1900#, "", convDateStr(dDate))
        End Select
        glbSkipEvnt = False
        Return bRet
    End Function
#End Region

#Region "SPICS parts"
    ''' <summary>The SPICS parts list id of this job (CSMD_List.CSMD_List_ID), "" when it has none.</summary>
    Private Function getCSMDId(ByVal pConfig As String, ByVal pEcode As String, ByVal pIcode As String) As String
        ' "" is returned when the parts database can't be opened or has no CSMD_List table.
        Dim ret As String = ""
        Dim cn As Object = openDatabase(spicsConnString(pConfig))
        If cn Is Nothing Then Return ret
        If isExistsTable(cn, "CSMD_List") Then
            Dim cmd As Object = Nothing
            Dim strSQL As String = "SELECT CSMD_List_ID FROM CSMD_List WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " AND DEPT_CODE='E' "
            strSQL &= "AND Maintenance_Code=" & sqlParamName("MCODE") & ";"
            If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")
            Call setCommandObj(cmd, cn, strSQL)
            Call addSqlParam(cmd, "COMPANY_ID", glbCompanyID)
            Call addSqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID)
            ' Maintenance_Code is the equipment code followed by the item code. For example, "ABC"
            ' and "01" give "ABC01".
            Call addSqlParam(cmd, "MCODE", pEcode & pIcode)
            ret = DECODE_Str(cmd.ExecuteScalar, 0)
            Call subDispose(cmd)
        End If
        Call closeDatabase(cn)
        Return ret
    End Function

    ''' <summary>
    ''' Shows the spare parts used for this job on its work date (SPICS consumption) in the repair and
    ''' trouble parts grids. False when the parts database can't be reached.
    ''' </summary>
    Private Function set_CsmdDisp() As Boolean
        Dim strData As String = ""
        ' For DB_TYPE 0 the parts file must pass chkSPICSFile, which supplies strData. Other
        ' database types pass strData as initialised.
        If glbAppInfo.DB_TYPE = 0 AndAlso Not chkSPICSFile("---", strData, False) Then Return False
        Dim cn As Object = openDatabase(spicsConnString(strData))
        If cn Is Nothing Then Return False
        ' Without the CODE_CONV table the join below can't run, so the connection is closed and
        ' False returned.
        If Not isExistsTable(cn, "CODE_CONV") Then
            Call closeDatabase(cn)
            Return False
        End If

        ' PARTSTYPE "1" in the INI file selects the text parts code columns. The key is spliced
        ' into the column names, for example CUSTOM_Parts_Code_Txt.
        Dim key As String = IIf(GetINIValue("CONTROL", "PARTSTYPE", spicsIniFile()) = "1", "Parts_Code_Txt", "Parts_Code")
        Dim strSQL As String = "SELECT CSMD_History.EQUIP_CODE AS H_EQUIP_CODE, CSMD_History." & key & " AS H_PARTS_CODE, "
        strSQL &= "CSMD_History.CSMD_List_ID AS H_LIST_ID, CODE_CONV.CUSTOM_Equip_Code AS C_EQUIP_CODE, CODE_CONV.CUSTOM_" & key & " AS C_PARTS_CODE, "
        strSQL &= "Parts_Name, Mfg_Code, Unit, WORKING, STD, CSMD FROM ( CSMD_History "
        strSQL &= "INNER JOIN CSMD_List ON CSMD_History.CSMD_List_ID=CSMD_List.CSMD_List_ID "
        strSQL &= "AND CSMD_History.COMPANY_ID=CSMD_List.COMPANY_ID AND CSMD_History.SHIP_ID=CSMD_List.SHIP_ID) "
        ' The LEFT JOIN keeps parts that have no custom code. Their null C_ columns fall back to
        ' the history codes in the loop below.
        strSQL &= "LEFT JOIN CODE_CONV ON CSMD_History.COMPANY_ID=CODE_CONV.COMPANY_ID AND CSMD_History.SHIP_ID=CODE_CONV.SHIP_ID "
        strSQL &= "AND CSMD_History.DEPT_CODE=CODE_CONV.DEPT_CODE AND CSMD_History.EQUIP_CODE=CODE_CONV.EQUIP_CODE "
        strSQL &= "AND CSMD_History." & key & "=CODE_CONV." & key & " "
        strSQL &= "WHERE CSMD_List.COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND CSMD_List.SHIP_ID=" & sqlParamName("SHIP_ID") & " AND CSMD_List.DEPT_CODE='E' "
        ' Only consumption recorded on exactly the work date is listed.
        strSQL &= "AND CSMD_List.Maintenance_Code=" & sqlParamName("MCODE") & " AND Consumed_Date=" & sqlParamName("CDATE") & " "
        strSQL &= "ORDER BY CSMD_History.EQUIP_CODE, CSMD_History." & key & ";"
        If glbAppInfo.INIT_DEPT = 0 Then strSQL = Replace(strSQL, "='E'", "<>'E'")

        Dim cmd As Object = Nothing
        Call setCommandObj(cmd, cn, strSQL)
        Call addSqlParam(cmd, "COMPANY_ID", glbCompanyID)
        Call addSqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID)
        Call addSqlParam(cmd, "MCODE", orgEquipCode & orgItemCode)

        ' dtpWorkDate_RM serves both grids, since chkDateInput_Free keeps the repair and trouble
        ' work date pickers equal.
        Call addSqlParam(cmd, "CDATE", convDate(dtpWorkDate_RM.Value, 1))
        Dim dt As DataTable = Nothing
        Call subDispose(setDataAdapter(cmd, dt))
        Call closeDatabase(cn)
        Call subDispose(cmd)
        ' When no table is returned, both grids keep their old rows.
        If dt Is Nothing Then Return False

        ' Both grids get the same rows. Setting RowCount drops leftover rows from an earlier call,
        ' and zero results empty the grid.
        For Each spr As FpSpread In New FpSpread() {sprCSP_RM, sprCSP_TR}
            Dim sht As SheetView = spr.Sheets(0)
            spr.SuspendLayout()
            sht.RowCount = dt.Rows.Count
            For r As Integer = 0 To dt.Rows.Count - 1
                Dim row As DataRow = dt.Rows(r)
                Dim strEquip As String = ""
                ' The custom equipment code is used when one exists. Otherwise GetEquipCode is
                ' called with the history equipment code to fill strEquip.
                If IsDBNull(row("C_EQUIP_CODE")) Then Call GetEquipCode(row("H_EQUIP_CODE"), strEquip) Else strEquip = row("C_EQUIP_CODE")
                sht.SetValue(r, 0, strEquip)
                sht.SetValue(r, 1, IIf(IsDBNull(row("C_PARTS_CODE")), row("H_PARTS_CODE"), row("C_PARTS_CODE")))
                sht.SetValue(r, 2, row("Parts_Name"))
                sht.SetValue(r, 3, row("Mfg_Code"))
                sht.SetValue(r, 4, row("Unit"))
                sht.SetValue(r, 5, row("WORKING"))
                sht.SetValue(r, 6, row("STD"))
                sht.SetValue(r, 7, row("CSMD"))
                sht.SetValue(r, 8, row("H_LIST_ID"))
            Next
            ' Column 8 holds the list id for the row but is kept hidden.
            sht.Columns(8).Visible = False
            spr.ResumeLayout(True)
        Next
        Call subDispose(dt)
        Return True
    End Function
#End Region

End Class
