Imports System.Reflection

' The main window's tabs (frmMain, tab pages 1-5 of a ship's window): long/short term plan, work history, running
' hours, preparation notice and the LC-A plan table, driven through the window's buttons, grids and radios.
Public Class TabTests
    ' A fresh main window for the mode/user (New drops the other modes' pages), opened through the guide.
    Friend Shared Function OpenMain(ByVal mode As Integer, ByVal user As String) As frmMain
        ' Assigning Nothing to a My.Forms default instance makes the next access to Forms.frmMain
        ' build a new window.
        Forms.frmMain = Nothing
        ' These globals live outside the form, so they would otherwise carry a disposed window's
        ' blink or tab action into the new one.
        ResetWindowState()
        Check.IsTrue(TestEnv.Start(mode, user), "start")
        Forms.frmGuide.Show()
        ' The new main window comes from the guide's close, as in the program's own start, not
        ' from a direct Show.
        Forms.frmGuide.btnClose.PerformClick()
        Application.DoEvents()
        ' The returned form is the default instance, the same object the program's own code
        ' reaches through Forms.frmMain.
        Return Forms.frmMain
    End Function

    Friend Shared Sub CloseMain()
        Forms.frmMain.Hide()
        Forms.frmMain = Nothing
        ' The instance is dropped and the globals are cleared again, so the next OpenMain starts
        ' from zero even if a test ends between the two calls.
        ResetWindowState()
    End Sub

    ' The program has one main window for its life; a blink or tab action left by a disposed one must not reach the next.
    Private Shared Sub ResetWindowState()
        glbBrinkMode = 0 : glbTimerCnt = 0 : glbTabChangeAction = 0 : glbLTP_UP = 0
    End Sub

    ' A left click on a grid cell, as the mouse gives it.
    Friend Shared Sub ClickCell(ByVal spr As Control, ByVal row As Integer, ByVal col As Integer)
        ' CellBounds is a non-public instance method of the grid, reached by reflection, and gives
        ' the cell's rectangle in the grid's client coordinates; the result is unboxed to a
        ' Rectangle.
        Dim rc As Drawing.Rectangle = CType(spr.GetType().GetMethod("CellBounds", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(spr, New Object() {row, col}), Drawing.Rectangle)
        ' An empty rectangle means the cell is not on screen, and a click computed from it would
        ' land on the wrong cell.
        Check.IsTrue(Not rc.IsEmpty, "cell shown")
        ' OnMouseDown is protected on Control; invoking it through Control's MethodInfo still runs
        ' the grid's override. The point lies 3 pixels inside the cell's top left corner: a cell
        ' at (120, 40) is clicked at (123, 43).
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(spr, New Object() {New MouseEventArgs(MouseButtons.Left, 1, rc.X + 3, rc.Y + 3, 0)})
        ' DoEvents runs what the click posted before the caller reads the database or the grid.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The sheet is passed as Object and used late bound, so any sheet with RowCount and GetValue
    ''' works. The equipment code is matched in column ecol and the item code in the next column;
    ''' the first matching row wins, and -1 means no match.
    ''' </summary>
    Friend Shared Function FindRow(ByVal sv As Object, ByVal ecol As Integer, ByVal equip As String, ByVal item As String) As Integer
        For r As Integer = 0 To sv.RowCount - 1
            If CStr(sv.GetValue(r, ecol)) = equip AndAlso CStr(sv.GetValue(r, ecol + 1)) = item Then Return r
        Next
        Return -1
    End Function

    ' Fills the file dialog the code opens with a full path and presses its Save button.
    Friend Shared Function SaveAs(ByVal file As String) As Action(Of Form)
        ' The returned action is meant for OnDialogs, which calls it with the save dialog once
        ' that dialog is shown.
        Return Sub(f)
                   Dim all As New List(Of Control)
                   ' The lambda calls itself through the captured variable walk, which already
                   ' holds the lambda by the time walk(f) runs. It collects controls at any depth,
                   ' because the dialog nests its boxes inside panels.
                   Dim walk As Action(Of Control) = Sub(c)
                                                        all.Add(c)
                                                        For Each k As Control In c.Controls : walk(k) : Next
                                                    End Sub
                   walk(f)
                   ' The first combo box with an editable drop-down is taken as the file name box;
                   ' First throws when there is none, which fails the test.
                   all.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                   ' The ampersand is removed because a button text can carry a mnemonic, as in
                   ' "&Save".
                   all.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Save").PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Columns 16 to 27 are the twelve period columns of the plan grid. Each becomes "o" when it
    ''' holds text and "." when empty; an empty cell gives Nothing from CStr, and Nothing equals ""
    ''' in a VB string comparison. A mark only in column 16 gives "o...........".
    ''' </summary>
    Private Shared Function Marks(ByVal sv As Object, ByVal r As Integer) As String
        Dim s As String = ""
        For c As Integer = 16 To 27
            s &= If(CStr(sv.GetValue(r, c)) = "", ".", "o")
        Next
        Return s
    End Function

    <Test> Public Sub LongTermPlanMarksTheDueMonthsPerView()
        Dim m = OpenMain(0, "admin")
        ' Selecting tab 1 brings up the long term plan; the grid is read only after DoEvents has
        ' let the tab change run.
        m.tabMain.SelectedIndex = 1
        Application.DoEvents()
        Dim sv = m.sprLTP.Sheets(0)
        Check.AreEqual(5, sv.RowCount, "engine plans of OPR without the free-report row")
        ' Column 1 holds the equipment code and column 2 the item code of the plan grid.
        Dim r As Integer = FindRow(sv, 1, "E1020000", "001")   ' 12 months, due 2027-01-20
        Check.AreEqual("............", Marks(sv, r), "this year: none")
        ' The marks are read straight after the radio changes, with no DoEvents, so the grid is
        ' refilled while Checked is being set.
        m.optNext1Y_LTP.Checked = True
        Check.AreEqual("o...........", Marks(sv, r), "next year: January")
        m.opt12Y_LTP.Checked = True
        ' In the 12 year view each column is a year from 2021, so column 16 is 2021 and column 22
        ' is 2027; a yearly job due in 2027 marks positions 7 to 12 of the string.
        Check.AreEqual("......oooooo", Marks(sv, r), "12 years from 2021: yearly from 2027")
        ' A due year of 2026 is column 21, one earlier, so the marks start at position 6.
        Check.AreEqual(".....ooooooo", Marks(sv, FindRow(sv, 1, "E1010000", "002")), "6-monthly job due 2026-11: from 2026")
        CloseMain()
    End Sub

    <Test> Public Sub PlanUpdateRecordsTheOverdueRateAndHistory()
        Dim m = OpenMain(0, "admin")
        m.tabMain.SelectedIndex = 1
        Application.DoEvents()
        Dim shown As New List(Of String)
        ' The dialog is first answered with a wrong ship code, and its Visible is recorded after
        ' OK, before the right code closes it.
        TestEnv.OnDialogs(Sub(f)
                              Dim d = DirectCast(f, dlgPlanUpdate1)
                              shown.Add(d.lblMPN.Text & "/" & d.lblOSN.Text & "/" & d.lblMPC.Text)
                              d.txtSCODE.Text = "XXX"
                              d.btnOK.PerformClick()
                              shown.Add(CStr(d.Visible))
                              d.txtSCODE.Text = "OPR"
                              d.btnOK.PerformClick()
                          End Sub)
        ' PerformClick returns only after the modal dialog has closed, because the OnDialogs timer
        ' ticks inside the dialog's own message loop.
        m.btnUpdatePlan_LTP.PerformClick()
        Check.AreEqual("2/1/0", shown(0), "planned/overdue/critical planned shown")
        Check.AreEqual("True", shown(1), "wrong ship code keeps the dialog open")
        Check.IsTrue(TestEnv.Messages.Any(Function(s) s.Contains("ship code")), "user told to sign in")
        ' The first of the current month minus one day is the last day of the previous month: in
        ' March it gives the last day of February.
        Dim judge As String = New Date(Today.Year, Today.Month, 1).AddDays(-1).ToString("yyyy-MM-dd")   ' end of last month
        ' The four counts are joined with "|": 1 overdue of 2 engine items, and no critical items.
        Check.AreEqual("1|2|0|0", CStr(TestEnv.Scalar("SELECT CONCAT(OVERDUE_E,'|',ALLITEM_E,'|',C_OVERDUE_E,'|',C_ALLITEM_E) FROM T_OVERDUE_RATE WHERE SHIP_ID=1 AND DEPT_CODE='E' AND DATE(EXPORT_DATE)='" & judge & "'")), "rate row of the judge date")
        Check.AreEqual("admin", m.lblUpdatedBy_LTP.Text, "updated by")
        Check.AreEqual("", m.lblApplovedOn_LTP.Text, "not approved yet")
        Dim hist As Long = CLng(TestEnv.Scalar("SELECT COUNT(*) FROM T_LTP_IMP_EXP_HISTORY WHERE SHIP_ID=1 AND DEPT_CODE='E'"))
        ' Start reloads the seed, which holds one history row for this ship and department, so a
        ' single update gives 2.
        Check.AreEqual(2L, hist, "update history row added")
        ' After one update the button is disabled for the rest of the month.
        Check.IsTrue(Not m.btnUpdatePlan_LTP.Enabled, "one update a month")
        CloseMain()
    End Sub

    <Test> Public Sub PlanUpdateWithTheRateAlreadyRecordedAsksPlainly()
        Dim m = OpenMain(0, "admin")
        Dim judge As String = New Date(Today.Year, Today.Month, 1).AddDays(-1).ToString("yyyy-MM-dd")
        ' A rate row already stored for the judge date makes the update ask without figures.
        TestEnv.Exec("INSERT INTO T_OVERDUE_RATE (COMPANY_ID, SHIP_ID, DEPT_CODE, EXECUTE_DATE, EXPORT_DATE) VALUES (1,1,'E',NOW(),'" & judge & "')")
        m.tabMain.SelectedIndex = 1
        Application.DoEvents()
        ' The queued Cancel answers the first message box; any later box gets TestMessageBox's
        ' default of Yes or OK.
        TestEnv.Answers.Enqueue(DialogResult.Cancel)
        m.btnUpdatePlan_LTP.PerformClick()
        Check.IsTrue(TestEnv.Messages.Any(Function(s) s.Contains("would be updated")), "plain confirmation, no figures")
        Check.AreEqual(1L, CLng(TestEnv.Scalar("SELECT COUNT(*) FROM T_LTP_IMP_EXP_HISTORY WHERE SHIP_ID=1 AND DEPT_CODE='E'")), "cancel: no history row")
        ' The single row left is the one inserted above.
        Check.AreEqual(1L, CLng(TestEnv.Scalar("SELECT COUNT(*) FROM T_OVERDUE_RATE WHERE SHIP_ID=1 AND DATE(EXPORT_DATE)='" & judge & "'")), "no second rate row")
        Check.IsTrue(m.btnUpdatePlan_LTP.Enabled, "update still open")
        CloseMain()
    End Sub

    <Test> Public Sub PlanUpdateIsNotOfferedToInputOrViewer()
        For Each u As String In {"input", "viewer"}
            ' OpenMain runs Start, which reloads the seed, so each user starts from one history
            ' row.
            Dim m = OpenMain(0, u)
            m.tabMain.SelectedIndex = 1
            Application.DoEvents()
            Check.IsTrue(Not m.btnUpdatePlan_LTP.Visible, u & ": no update button")
            ' The click is tried even though the button is hidden, so the count below also proves
            ' that no update was written.
            m.btnUpdatePlan_LTP.PerformClick()
            Check.AreEqual(1L, CLng(TestEnv.Scalar("SELECT COUNT(*) FROM T_LTP_IMP_EXP_HISTORY WHERE SHIP_ID=1 AND DEPT_CODE='E'")), u & ": no update")
            ' Only the viewer loses the edit buttons; the input user keeps them.
            If u = "viewer" Then Check.IsTrue(Not m.btnModify_LTP.Visible AndAlso Not m.btnAppend_LTP.Visible, "viewer: no edit buttons")
            CloseMain()
        Next
    End Sub

    <Test> Public Sub LongTermPlanCsvWritesThePlans()
        Dim m = OpenMain(0, "admin")
        ' The last plan update date is what the CSV's overdue column is judged against: a due date
        ' before it is overdue.
        TestEnv.Exec("UPDATE T_LTP_IMP_EXP_HISTORY SET UPDATE_DATE='2026-12-01' WHERE SHIP_ID=1 AND DEPT_CODE='E'")   ' last plan update
        m.tabMain.SelectedIndex = 1
        Application.DoEvents()
        Dim dir As String = Path.Combine(glbINIPATH, "csv")
        ' CreateDirectory does nothing when the folder already exists.
        Directory.CreateDirectory(dir)
        Dim file As String = Path.Combine(dir, "ltp.csv")
        ' The dialog action is armed before the click, since the click blocks until the save
        ' dialog is closed.
        TestEnv.OnDialogs(SaveAs(file))
        m.btnCSV_LTP.PerformClick()
        Dim lines() As String = IO.File.ReadAllLines(file)
        Check.AreEqual(6, lines.Length, "header and five plans")
        Check.IsTrue(lines(0).StartsWith("EQUIP_CODE,ITEM_CODE,ITEM_NAME"), "header")
        ' Single throws when no line, or more than one, starts this way; the item code is quoted
        ' in the CSV, the equipment code is not.
        Check.IsTrue(lines.Single(Function(x) x.StartsWith("E1010000,""002"",")).EndsWith(",,v"), "due 2026-11-15, before the last update: overdue")
        Check.IsTrue(lines.Single(Function(x) x.StartsWith("E2010000,""001"",")).EndsWith(",,,,"), "due 2026-12-05: not overdue")
        ' The folder of the chosen file is written to the PATH section under the CSV key.
        Check.AreEqual(dir, GetINIValue("PATH", "CSV", ""), "folder kept for next time")
        CloseMain()
    End Sub

    <Test> Public Sub ShortTermPlanListsByPeriodAndMarksReports()
        Dim m = OpenMain(0, "admin")
        ' The menu button both switches the tab and opens report input mode.
        m.btnInpWR_SBS.PerformClick()          ' menu: input work reports -> STP tab in report input mode
        Application.DoEvents()
        Check.AreEqual(2, m.tabMain.SelectedIndex, "STP tab")
        Check.IsTrue(m.btnQuit_STP.Visible AndAlso m.sprSTP.Sheets(0).Columns(0).Visible, "report input mode")
        Dim sv = m.sprSTP.Sheets(0)
        m.optManthlyPlan_STP.Checked = True
        ' The monthly view lists plans due in the current M_PERIOD period.
        Check.AreEqual(1, sv.RowCount, "due in the M_PERIOD period 2026-11")
        Check.AreEqual("002", CStr(sv.GetValue(0, 2)), "fuel valve job")
        ' Seventeen fixed columns come before the day columns, so column 17 + 29 is the 30th day
        ' and 17 + 30 the 31st; a 30 day period shows the first and hides the second.
        Check.IsTrue(sv.Columns(17 + 29).Visible AndAlso Not sv.Columns(17 + 30).Visible, "30 day columns")
        ' Column 17 + 14 is day 15 of the period, the plan's due day.
        Check.AreEqual(m.lblMarkDD_STP.Text, CStr(sv.GetValue(0, 17 + 14)), "due day marked")
        m.OptOverDue_STP.Checked = True
        Check.AreEqual(2, sv.RowCount, "overdue: due before today")
        Dim r As Integer = FindRow(sv, 1, "E2010000", "001")
        ' Column 17 + 4 is day 5, the day of the seeded report.
        Check.AreEqual(m.lblMarkWCD_STP.Text, CStr(sv.GetValue(r, 17 + 4)), "report of 2026-11-05 marked")
        ' A VB date literal is month/day/year, so this is the fifth of November, the day of that
        ' report.
        m.dtpWorkDate_STP.Value = #11/5/2026#
        ' Column 0 is the check box column shown in input mode.
        Check.IsTrue(CBool(sv.GetValue(r, 0)), "report of the work date checked")
        m.btnQuit_STP.PerformClick()
        Check.IsTrue(Not m.btnQuit_STP.Visible AndAlso Not sv.Columns(0).Visible, "input mode left")
        CloseMain()
    End Sub

    <Test> Public Sub ShortTermPlanCsvWritesTheShownRows()
        Dim m = OpenMain(0, "admin")
        m.tabMain.SelectedIndex = 2
        Application.DoEvents()
        m.optManthlyPlan_STP.Checked = True
        Dim file As String = Path.Combine(glbINIPATH, "stp.csv")
        TestEnv.OnDialogs(SaveAs(file))
        m.btnCSV_STP.PerformClick()
        Dim lines() As String = IO.File.ReadAllLines(file)
        Check.AreEqual(2, lines.Length, "header and one row")
        ' The header has 17 fixed fields and one per day, 47 in all, and ends with the last day of
        ' the period.
        Check.IsTrue(lines(0).Split(","c).Length = 17 + 30 AndAlso lines(0).EndsWith(",2026/11/30"), "the period's 30 days")
        ' The data row is matched as a substring: outstanding count, overdue mark, then an empty
        ' postponed field.
        Check.IsTrue(lines(1).StartsWith("""E1010000"",""002"",") AndAlso lines(1).Contains(",0/1,v,,"), "the row: outstanding, overdue, not postponed")
        CloseMain()
    End Sub

    <Test> Public Sub ApproverApprovesAndViewerCannot()
        Dim m = OpenMain(0, "approver")
        ' The approve menu opens the work history tab in approve mode.
        m.btnApvWR_SBS.PerformClick()          ' menu: approve -> WH tab in approve mode
        Application.DoEvents()
        Check.AreEqual(3, m.tabMain.SelectedIndex, "WH tab")
        Dim sv = m.sprWH.Sheets(0)
        Check.AreEqual(4, sv.RowCount, "engine reports of OPR")
        Check.IsTrue(m.btnQuit_WH.Visible, "approve mode")
        Dim sql As String = "SELECT CONCAT(APPROVE_FLAG,APPROVE_USER) FROM M_REPORT WHERE SHIP_ID=1 AND EQUIP_CODE='E2010000'"
        ' In approve mode a click on column 0 toggles the report's approval and writes it at once.
        ClickCell(m.sprWH, FindRow(sv, 2, "E2010000", "001"), 0)
        Check.AreEqual("1approver", CStr(TestEnv.Scalar(sql)), "approved")
        ClickCell(m.sprWH, FindRow(sv, 2, "E2010000", "001"), 0)
        ' CONCAT gives NULL when either column is NULL, so "0" means APPROVE_USER was set to an
        ' empty string.
        Check.AreEqual("0", CStr(TestEnv.Scalar(sql)), "approval withdrawn")
        ClickCell(m.sprWH, FindRow(sv, 2, "E1010000", "002"), 0)
        ' The seed has this report already confirmed by the head office, so its approval is
        ' refused with a message.
        Check.IsTrue(TestEnv.Messages.Any(Function(s) s.Contains("already been confirmed")), "confirmed report refused")
        m.btnApproveAll_WH.PerformClick()
        ' Approve All must leave no unapproved engine report of ship 1.
        Check.AreEqual(0L, CLng(TestEnv.Scalar("SELECT COUNT(*) FROM M_REPORT WHERE SHIP_ID=1 AND EQUIP_CODE LIKE 'E%' AND APPROVE_FLAG=0")), "all listed approved")
        m.btnQuit_WH.PerformClick()
        CloseMain()

        ' The new OpenMain reloads the seed, so the report is unapproved again before the viewer's
        ' click.
        m = OpenMain(0, "viewer")
        m.tabMain.SelectedIndex = 3
        Application.DoEvents()
        Check.IsTrue(Not m.btnApprove_WH.Visible AndAlso Not m.btnModify_WH.Visible, "viewer: no approve or modify")
        ClickCell(m.sprWH, FindRow(m.sprWH.Sheets(0), 2, "E2010000", "001"), 0)
        Check.AreEqual("0", CStr(TestEnv.Scalar(sql)), "viewer's click writes nothing")
        CloseMain()
    End Sub

    <Test> Public Sub HeadOfficeConfirmsTheShipsReports()
        ' Mode 1 is the head office start, whose menu buttons end in _HQS.
        Dim m = OpenMain(1, "admin")
        m.btnCfmWR_HQS.PerformClick()          ' HQS menu: confirm -> WH tab in confirm mode
        Application.DoEvents()
        Dim sv = m.sprWH.Sheets(0)
        ' In confirm mode column 0 shows the confirmation, and the seeded confirmed report is
        ' ticked.
        Check.IsTrue(m.btnQuit_WH.Visible AndAlso CBool(sv.GetValue(FindRow(sv, 2, "E1010000", "002"), 0)), "confirm mode, column 0 = confirmed")
        ClickCell(m.sprWH, FindRow(sv, 2, "E2010000", "001"), 0)
        ' The expected "1admin0" is confirm flag, confirming user and an approve flag left at 0.
        Check.AreEqual("1admin0", CStr(TestEnv.Scalar("SELECT CONCAT(CONFIRM_FLAG,CONFIRM_USER,APPROVE_FLAG) FROM M_REPORT WHERE SHIP_ID=1 AND EQUIP_CODE='E2010000'")), "confirmed, approval untouched")
        CloseMain()
    End Sub

    ' Types into the cell's editor; pressing a button takes the focus from the grid, which ends the edit first.
    Private Shared Sub TypeAndPress(ByVal m As frmMain, ByVal text As String, ByVal btn As Button)
        If text IsNot Nothing Then
            ' When no editor is open, StartCellEditing opens one on the active cell, as typing
            ' would.
            If m.sprERH.EditingControl Is Nothing Then m.sprERH.StartCellEditing(Nothing, False)   ' typing on the active cell
            ' The cast needs the editor to be a TextBox and throws otherwise.
            CType(m.sprERH.EditingControl, TextBox).Text = text
        End If
        ' StopCellEditing commits the typed text to the cell before the button runs.
        m.sprERH.StopCellEditing()
        btn.PerformClick()
    End Sub

    Private Shared Function Equip(ByVal code As String, ByVal cols As String) As String
        ' cols is a raw SQL list joined with "|" by CONCAT_WS, read from admax_db rather than the
        ' default database.
        Return CStr(TestEnv.Scalar("SELECT CONCAT_WS('|'," & cols & ") FROM M_EQUIPMENT WHERE SHIP_ID=1 AND EQUIP_CODE='" & code & "'", "admax_db"))
    End Function

    <Test> Public Sub RunHoursEditSavesOnlyChangedEquipment()
        Dim m = OpenMain(0, "admin")
        m.btUpdRH_SBS.PerformClick()           ' menu: update run hours -> ERH tab in edit mode
        Application.DoEvents()
        Check.AreEqual(4, m.tabMain.SelectedIndex, "ERH tab")
        Dim sv = m.sprERH.Sheets(0)
        Check.AreEqual(3, sv.RowCount, "engine equipment of OPR")
        Check.AreEqual("E1010000", CStr(sv.GetValue(0, 0)), "first row")
        ' OPTION_FLAG4 "2": the month's hours are typed in column 2; the total follows.
        ClickCell(m.sprERH, 0, 2)
        ' Typing 500 as the month gives a total of 52500, so the stored total before it was 52000.
        TypeAndPress(m, "500", m.btnSave_ERH)
        Check.AreEqual("500|52500|" & Today.ToString("yyyy-MM-dd"), Equip("E1010000", "ACTUAL_RUN_HOURS,TOTAL_RUN_HOURS,DATE_FORMAT(RUN_HOURS_UPDATE,'%Y-%m-%d')"), "equipment saved")
        ' All three plans of the equipment take the new total.
        Check.AreEqual(3L, CLng(TestEnv.Scalar("SELECT COUNT(*) FROM M_PLAN WHERE SHIP_ID=1 AND EQUIP_CODE='E1010000' AND TOTAL_RUN_HOURS=52500")), "its plans too")
        Check.AreEqual(0L, CLng(TestEnv.Scalar("SELECT COUNT(*) FROM M_PLAN WHERE SHIP_ID=2 AND TOTAL_RUN_HOURS=52500")), "not the other ship")
        ' The untouched equipment keeps its seeded update date, so only edited rows are written.
        Check.AreEqual("2026-11-30", Equip("E1020000", "DATE_FORMAT(RUN_HOURS_UPDATE,'%Y-%m-%d')"), "unchanged equipment not written")
        Check.IsTrue(Not m.btnSave_ERH.Visible, "edit mode left")
        ' A month has at most 744 hours; Cancel drops the edit.
        m.btnUpdate_ERH.PerformClick()
        ClickCell(m.sprERH, 0, 2)
        TypeAndPress(m, "800", m.btnCancel_ERH)
        Check.AreEqual("500|52500", Equip("E1010000", "ACTUAL_RUN_HOURS,TOTAL_RUN_HOURS"), "cancel writes nothing")
        m.btnUpdate_ERH.PerformClick()
        ClickCell(m.sprERH, 0, 2)
        TypeAndPress(m, "800", m.btnSave_ERH)
        ' 800 is cut to 744 (31 days of 24 hours) and added to the stored 52500, giving 53244.
        Check.AreEqual("744|53244", Equip("E1010000", "ACTUAL_RUN_HOURS,TOTAL_RUN_HOURS"), "capped at 744 hours")
        CloseMain()
    End Sub

    ' The equipment detail's Modify and Save writes the model and shows the saved row again.
    <Test> Public Sub EquipmentDetailSaveShowsTheSavedRow()
        Dim m = OpenMain(0, "admin")
        TestEnv.Exec("UPDATE M_OPTION SET OPTION_FLAG7=1", "admax_db")
        m.tabMain.SelectedIndex = 4
        Application.DoEvents()
        ' Row 1 is E1020000, the equipment whose model is checked below.
        m.sprERH.Sheets(0).ActiveRowIndex = 1
        Dim shown As String = Nothing
        TestEnv.OnDialogs(Sub(f)
                              Dim d = CType(f, frmEquipDetail)
                              d.btnModify.PerformClick()
                              d.txtModel.Text = "6DK-28"
                              d.btnSave.PerformClick()
                              ' The grid's active row is read after Save, so the check shows that
                              ' the grid came back to the saved equipment.
                              shown = d.txtCode.Text & "|" & d.txtModel.Text & "|" & CStr(m.sprERH.Sheets(0).GetValue(m.sprERH.Sheets(0).ActiveRowIndex, 0))
                              d.btnClose.PerformClick()
                          End Sub)
        m.btnDetail_ERH.PerformClick()
        Check.AreEqual("6DK-28", Equip("E1020000", "EQUIP_MODEL"), "model saved")
        Check.AreEqual("E1020000|6DK-28|E1020000", shown, "saved row shown")
        CloseMain()
    End Sub

    <Test> Public Sub RunHoursFromSeaNavi()
        Dim m = OpenMain(0, "admin")
        m.tabMain.SelectedIndex = 4
        Application.DoEvents()
        m.btnUpdate_ERH.PerformClick()
        Check.IsTrue(m.btnSN2Link.Visible, "Sea-Navi button in edit mode")
        ' btnUpdate_ERH leaves an editor open on the active cell, so it is used without
        ' StartCellEditing.
        CType(m.sprERH.EditingControl, TextBox).Text = "600"      ' the month typed in the open editor, then the load
        m.btnSN2Link.PerformClick()
        ' The chosen date's midnight in the program's offset, as Unix seconds cut to a whole hour
        ' by integer division: 7300 becomes 7200.
        Dim t As Long = (New DateTimeOffset(m.dtpUpdateon_ERH.Value.Date, glbUtcOffset).ToUnixTimeSeconds() \ 3600) * 3600
        ' The expected total is 52000 plus 18 hours a day since midnight UTC on the first of
        ' January 2024, floored: 10 days later gives 52180.
        Dim expected As Long = CLng(Math.Floor(52000 + 18 * (t - New DateTimeOffset(2024, 1, 1, 0, 0, 0, TimeSpan.Zero).ToUnixTimeSeconds()) / 86400.0))
        ' Nothing only commits the open editor before Save is pressed.
        TypeAndPress(m, Nothing, m.btnSave_ERH)
        ' The columns come back as total then month, so the month is checked second.
        Check.AreEqual(expected.ToString() & "|744", Equip("E1010000", "TOTAL_RUN_HOURS,ACTUAL_RUN_HOURS"), "service total saved, month capped")
        Check.AreEqual("0", Equip("E2010000", "TOTAL_RUN_HOURS"), "unmonitored equipment kept")
        ' With the service unreachable the user is told and the grid keeps the stored hours.
        SetINIValue("SN2", "URL", "http://127.0.0.1:9/")
        m.btnUpdate_ERH.PerformClick()
        ' The open editor is committed before the load is pressed, as a user's click would do.
        TypeAndPress(m, Nothing, m.btnSN2Link)
        Check.IsTrue(TestEnv.Messages.Any(Function(s) s.Contains("Sea-Navi")), "failure shown")
        ' Column 3 holds the total; both sides go through CDbl because the grid's value type may
        ' differ from Long.
        Check.AreEqual(CDbl(expected), CDbl(m.sprERH.Sheets(0).GetValue(0, 3)), "stored total kept")
        m.btnCancel_ERH.PerformClick()
        CloseMain()
    End Sub

    <Test> Public Sub PreparationNoticeAcknowledge()
        Dim m = OpenMain(0, "admin")
        ' A plan flagged N is the only one listed on the notice tab.
        TestEnv.Exec("UPDATE M_PLAN SET NOTICE_FLAG='N' WHERE SHIP_ID=1 AND EQUIP_CODE='E2010000'")
        m.tabMain.SelectedIndex = 5
        Application.DoEvents()
        Dim sv = m.sprNotice.Sheets(0)
        Check.AreEqual(1, sv.RowCount, "flagged plan listed")
        Dim sql As String = "SELECT NOTICE_FLAG FROM M_PLAN WHERE SHIP_ID=1 AND EQUIP_CODE='E2010000'"
        ' Acknowledge mode must be entered first; in it each click on column 0 toggles the flag
        ' between A and N.
        m.btnAcknowledged.PerformClick()
        ClickCell(m.sprNotice, 0, 0)
        Check.AreEqual("A", CStr(TestEnv.Scalar(sql)), "acknowledged")
        ClickCell(m.sprNotice, 0, 0)
        Check.AreEqual("N", CStr(TestEnv.Scalar(sql)), "withdrawn")
        m.btnAcknowledgedQuit.PerformClick()
        ' Outside the mode the same click leaves N in the database.
        ClickCell(m.sprNotice, 0, 0)
        Check.AreEqual("N", CStr(TestEnv.Scalar(sql)), "no acknowledge outside the mode")
        Check.IsTrue(m.btnAcknowledged.Visible, "mode left")
        CloseMain()
    End Sub

    <Test> Public Sub PlanUpdateWritesTheLcaPlanTable()
        Dim m = OpenMain(0, "admin")
        TestEnv.Exec("UPDATE M_OPTION SET OPTION_FLAG10=1", "admax_db")
        Dim dir As String = Path.Combine(glbINIPATH, "lca")
        ' Both settings are written before the tab is opened, so the plan update finds the folder.
        SetINIValue("LCA", "USE", "1")
        SetINIValue("LCA", "DTPATH", dir)
        m.tabMain.SelectedIndex = 1
        Application.DoEvents()
        TestEnv.OnDialogs(Sub(f)
                              DirectCast(f, dlgPlanUpdate1).txtSCODE.Text = "OPR"
                              DirectCast(f, dlgPlanUpdate1).btnOK.PerformClick()
                          End Sub)
        m.btnUpdatePlan_LTP.PerformClick()
        ' The file is named from the ship code and the department code E.
        Dim lines() As String = IO.File.ReadAllLines(Path.Combine(dir, "OPR_E_PlanTable.csv"))
        Check.AreEqual(6, lines.Length, "header and the five engine plans")
        ' A plan row carries a number and a "M" flag in quotes among its fields.
        Check.IsTrue(lines.Any(Function(l) l.StartsWith("""E1010000"",""002"",") AndAlso l.Contains(",6,""M"",")), "plan row")
        CloseMain()
    End Sub
End Class
