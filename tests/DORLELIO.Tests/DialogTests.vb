' The dialogs' jobs, each driven through its own buttons as frmMain opens it.
' dlgImportPeriod is not tested: its Load reads the import database through OleDb (the Access path).
Public Class DialogTests
    ' The program started and frmMain open, as after the guide.
    Private Shared Sub OpenMain(Optional ByVal mode As Integer = 0, Optional ByVal user As String = "admin")
        ' TestEnv.Start returns whether the program started in the given mode as the given user.
        Check.IsTrue(TestEnv.Start(mode, user), "start")
        ' The guide is closed through its own button, as a user would, and DoEvents runs the
        ' queued window messages before the test goes on.
        Forms.frmGuide.Show()
        Forms.frmGuide.btnClose.PerformClick()
        Application.DoEvents()
    End Sub

    ' The form's grid (a private field), by its control name.
    Private Shared Function Grid(ByVal f As Form, ByVal name As String) As FarPoint.Win.Spread.SheetView
        ' Find searches all nested controls and the first match is taken, so a wrong name throws
        ' on the index; the grid's first sheet is returned.
        Return CType(f.Controls.Find(name, True)(0), FarPoint.Win.Spread.FpSpread).Sheets(0)
    End Function

    <Test> Public Sub PasswordChangeChecksTheCurrentOne()
        TestEnv.Start(0, "input")
        ' Read anew on each call, so it shows M_PERSON as it is after each click.
        Dim pass As Func(Of Object) = Function() TestEnv.Scalar("SELECT USER_PASSWORD FROM M_PERSON WHERE USER_NAME='input'", "admax_db")
        Using f As New dlgPassword
            f.Show()
            ' A wrong current password is refused even though the new one and its confirmation
            ' match.
            f.txtOld.Text = "wrong" : f.txtNew.Text = "secret" : f.txtConfirm.Text = "secret"
            f.btnOK.PerformClick()
            Check.AreEqual("The current password is not correct.", TestEnv.Messages.Last(), "wrong current password refused")
            ' The confirmation differs only in the case of its last letter, so the match is
            ' case-sensitive.
            f.txtOld.Text = "input" : f.txtConfirm.Text = "secreT"
            f.btnOK.PerformClick()
            Check.AreEqual("The new password and its confirmation do not match.", TestEnv.Messages.Last(), "confirmation refused")
            Check.AreEqual("input", pass(), "unchanged")
            f.txtConfirm.Text = "secret"
            f.btnOK.PerformClick()
            Check.AreEqual("secret", pass(), "M_PERSON updated")
            ' The session password in glbAppInfo follows the stored one.
            Check.AreEqual("secret", glbAppInfo.PASS, "session password")
            ' Only one row has the new password, so the update was limited to this user.
            Check.AreEqual(1L, CLng(TestEnv.Scalar("SELECT COUNT(*) FROM M_PERSON WHERE USER_PASSWORD='secret'", "admax_db")), "only this user")
        End Using
    End Sub

    <Test> Public Sub SortKeysOfTheWorkHistoryColumns()
        OpenMain()
        ' Finds the first column of the work-history grid that is visible and has header text; the
        ' checks below expect key index 1 of the dialog to name it.
        Dim col As Integer = -1
        With Forms.frmMain.sprWH.Sheets(0)
            For c As Integer = 0 To .ColumnCount - 1
                If .Columns(c).Visible AndAlso .ColumnHeader.Cells(0, c).Text <> "" Then col = c : Exit For
            Next
        End With
        Using f As New dlgSort
            f.Show()
            ' Key index 1 with order index 1, which the checks below expect to mean descending.
            f.cmbKey1.SelectedIndex = 1 : f.cmbOrder1.SelectedIndex = 1
            f.btnOK.PerformClick()
        End Using
        Check.IsTrue(glbSort.Enable, "sort on")
        Check.AreEqual(col, glbSort.Condition(0).Key, "first visible headed column")
        Check.IsTrue(Not glbSort.Condition(0).Asc, "descending")
        ' Key -1 marks the unused second condition.
        Check.AreEqual(-1, glbSort.Condition(1).Key, "second key unused")
        Using f As New dlgSort
            f.Show()
            ' A new dialog reads glbSort back and shows the previous key.
            Check.AreEqual(1, f.cmbKey1.SelectedIndex, "previous key shown again")
            f.btnCancel.PerformClick()
        End Using
        ' Cancel does more than leave the dialog: it switches sorting off.
        Check.IsTrue(Not glbSort.Enable, "cancel turns sorting off")
        ' frmMain is a shared default instance, so it is hidden for the next test.
        Forms.frmMain.Hide()
    End Sub

    <Test> Public Sub PrintMenuHandsOverTheChoice()
        TestEnv.Start(1)
        For Each ship As Boolean In {True, False}
            Using f As New dlgPrintMenu
                f.Show()
                f.optShipList.Checked = ship : f.optHistory.Checked = Not ship
                f.btnOK.PerformClick()
                ' The ship list choice hands over PRTMODE_SHIP, the history choice 0.
                Check.AreEqual(If(ship, CInt(EnumPrintMode.PRTMODE_SHIP), 0), glbPrintMode, "print mode, ship list " & ship)
            End Using
        Next
    End Sub

    <Test> Public Sub PrintOptionPageBoxesTakeOnlyDigits()
        TestEnv.Start()
        Using f As New dlgPrintOption
            f.Show()
            For Each k As Keys In {Keys.A, Keys.D5, Keys.NumPad5, Keys.Back}
                Dim e As New KeyEventArgs(k)
                ' OnKeyDown is protected, so it is called through reflection on the page box; the
                ' handler reports its decision through SuppressKeyPress.
                GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.txtStartNo, {e})
                ' Only the letter is suppressed; top-row and keypad digits and Backspace pass.
                Check.AreEqual(k = Keys.A, e.SuppressKeyPress, "key " & k.ToString & " suppressed")
            Next
        End Using
    End Sub

    <Test> Public Sub CodeSearchFindsTheRowInTheCurrentGrid()
        OpenMain()
        With Forms.frmMain
            ' Selects the tab page holding the short-term plan grid, the grid the dialog is
            ' expected to search, and fills it.
            .tabMain.SelectedTab = .tabMain.TabPages.Cast(Of TabPage)().First(Function(t) t.Contains(.sprSTP))
            setShortTermPlan()
        End With
        Dim sv = Forms.frmMain.sprSTP.Sheets(0)
        ' The last row; at least two rows are needed so the search has to move the active row away
        ' from row 0.
        Dim r As Integer = sv.RowCount - 1
        Check.IsTrue(r > 0, "plan rows")
        sv.ActiveRowIndex = 0
        Using f As New dlgCodeSearch
            f.Show()
            ' The equipment code from column 1 is lowercased and the item code from column 2 is
            ' kept as is, so the equipment match must ignore case.
            f.txtEquip.Text = CStr(sv.GetValue(r, 1)).ToLower : f.txtItem.Text = CStr(sv.GetValue(r, 2))
            f.btnSearch.PerformClick()
            Check.AreEqual(r, sv.ActiveRowIndex, "row of the codes")
            ' A code expected to be absent; the active row must stay on the row found before.
            f.txtEquip.Text = "Q9"
            f.btnSearch.PerformClick()
            Check.AreEqual("The code was not found.", TestEnv.Messages.Last(), "unknown code")
            Check.AreEqual(r, sv.ActiveRowIndex, "row kept")
        End Using
        Forms.frmMain.Hide()
    End Sub

    <Test> Public Sub FtpSendUploadsTheFiles()
        TestEnv.Start()
        ' A unique name keeps the uploads of different runs apart.
        Dim name As String = "exp-" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".cmx"
        Dim src As String = Path.Combine(Path.GetTempPath(), name)
        File.WriteAllText(src, "export data")
        Using f As New dlgFtpSend
            f.Show()
            Check.AreEqual("Server : ftp://127.0.0.1:2121/", f.lblServer.Text, "server of PMSC.ini")
            ' The file is put into the list directly and Send is enabled by hand instead of
            ' through browsing.
            f.lstFiles.Items.Add(src) : f.btnSend.Enabled = True
            f.btnSend.PerformClick()
            Check.AreEqual("Upload completed.", TestEnv.Messages.Last(), "done")
            ' A successful upload empties the list.
            Check.AreEqual(0, f.lstFiles.Items.Count, "list emptied")
        End Using
        ' Read back from the local folder the FTP server stores into, then deleted.
        Dim sent As String = Path.Combine("/tmp/dorlelio/ftp", name)
        Check.AreEqual("export data", File.ReadAllText(sent), "file on the server")
        File.Delete(sent)
        ' An empty HOST in the [FTP] section of PMSC.ini refuses the upload and keeps the file in
        ' the list.
        SetINIValue("FTP", "HOST", "")
        Using f As New dlgFtpSend
            f.Show()
            f.lstFiles.Items.Add(src) : f.btnSend.Enabled = True
            f.btnSend.PerformClick()
            Check.AreEqual("The FTP server is not set in PMSC.ini.", TestEnv.Messages.Last(), "no server refused")
            Check.AreEqual(1, f.lstFiles.Items.Count, "file kept")
        End Using
    End Sub

    <Test> Public Sub PeriodIsCheckedAndSaved()
        OpenMain()
        ' The period of ship 1's engine department as two dates, read anew on each call.
        Dim period As Func(Of String) = Function() CStr(TestEnv.Scalar("SELECT CONCAT(DATE(PERIOD_FROM),' ',DATE(PERIOD_TO)) FROM M_PERIOD WHERE SHIP_ID=1 AND DEPT_CODE='E'"))
        Using f As New dlgPeriod
            f.Show()
            Check.AreEqual(#11/1/2026#, f.dtpPeriodFrom.Value.Date, "stored period shown")
            ' A start and end 45 days apart is refused, although the message allows 45 days.
            f.dtpPeriodFrom.Value = #12/1/2026# : f.dtpPeriodTo.Value = #1/15/2027#
            f.btnOK.PerformClick()
            Check.AreEqual("The input period should be within 45 days or equal to.", TestEnv.Messages.Last(), "45 days refused")
            ' Equal start and end is refused as an empty period, and the stored period stays
            ' unchanged.
            f.dtpPeriodTo.Value = #12/1/2026#
            f.btnOK.PerformClick()
            Check.AreEqual("The input period was not correct.", TestEnv.Messages.Last(), "empty period refused")
            Check.AreEqual("2026-11-01 2026-11-30", period(), "unchanged")
            ' 44 days apart is accepted and saved.
            f.dtpPeriodTo.Value = #1/14/2027#
            f.btnOK.PerformClick()
        End Using
        Check.AreEqual("2026-12-01 2027-01-14", period(), "updated")
        ' The deck row of the same ship keeps its start, so the save is keyed by department.
        Check.AreEqual("2026-11-01", CDate(TestEnv.Scalar("SELECT PERIOD_FROM FROM M_PERIOD WHERE SHIP_ID=1 AND DEPT_CODE='D'")).ToString("yyyy-MM-dd"), "deck period untouched")
        ' With no engine period stored, the dialog falls back to the ship's delivery date and OK
        ' inserts a new row.
        TestEnv.Exec("DELETE FROM M_PERIOD WHERE SHIP_ID=1 AND DEPT_CODE='E'")
        Using f As New dlgPeriod
            f.Show()
            Check.AreEqual(#3/20/2015#, f.dtpPeriodFrom.Value.Date, "no period: the ship's delivery")
            f.dtpPeriodFrom.Value = #12/1/2026# : f.dtpPeriodTo.Value = #12/10/2026#
            f.btnOK.PerformClick()
        End Using
        Check.AreEqual("2026-12-01 2026-12-10", period(), "inserted")
        Forms.frmMain.Hide()
    End Sub

    <Test> Public Sub PicNamesModifiedOnBoardOnly()
        TestEnv.Start(0, "admin")
        Using f As New dlgPIC
            f.Show()
            ' On board (mode 0) the admin user may modify.
            Check.IsTrue(f.btnModify.Visible, "ship, AUTHOR 2 may modify")
            Check.AreEqual("Chief Engineer", CStr(Grid(f, "sprPIC").GetValue(0, 2)), "engine department listed")
            f.btnModify.PerformClick()
            ' Row 1 holds PIC code 2; the apostrophe in the name checks that a quote is saved as
            ' typed.
            Grid(f, "sprPIC").SetValue(1, 2, "First Eng'r")
            f.btnSave.PerformClick()
        End Using
        Check.AreEqual("First Eng'r", TestEnv.Scalar("SELECT PIC_NAME FROM M_PIC WHERE SHIP_ID=1 AND DEPT_CODE='E' AND PIC_CODE='2'"), "saved")
        ' The same code of ship 2 keeps its name.
        Check.AreEqual("First Engineer", TestEnv.Scalar("SELECT PIC_NAME FROM M_PIC WHERE SHIP_ID=2 AND DEPT_CODE='E' AND PIC_CODE='2'"), "other ship untouched")
        ' A viewer on board and the admin at head office (mode 1) both get no Modify button.
        For Each m In {New Object() {0, "viewer"}, New Object() {1, "admin"}}
            TestEnv.Start(CInt(m(0)), CStr(m(1)))
            Using f As New dlgPIC
                f.Show()
                Check.IsTrue(Not f.btnModify.Visible, "no modify for " & m(1) & " in mode " & m(0))
            End Using
        Next
    End Sub

    <Test> Public Sub SmsCategoriesModifiedAtHeadOfficeOnly()
        TestEnv.Start(1, "admin")
        Using f As New dlgSMS
            f.Show()
            Check.IsTrue(f.btnModify.Visible, "head office, AUTHOR 2 may modify")
            ' Row 3 holds code B, so three rows are listed before the M_SMS rows start.
            Check.AreEqual("B", CStr(Grid(f, "sprSMS").GetValue(3, 0)), "critical codes, then M_SMS")
            f.btnModify.PerformClick()
            ' The ampersand checks that the category is saved as typed; the 5 goes to the
            ' 1st_Notice column.
            Grid(f, "sprSMS").SetValue(3, 1, "Class & Flag")
            Grid(f, "sprSMS").SetValue(3, 2, 5)
            f.btnSave.PerformClick()
            f.btnClose.PerformClick()
        End Using
        Check.AreEqual("Class & Flag|5", CStr(TestEnv.Scalar("SELECT CONCAT(SMS_CATEGORY,'|',`1st_Notice`) FROM M_SMS WHERE SMS_CODE='B'", "admax_db")), "saved")
        ' Code C's notice was left empty and must stay NULL, not become 0 or an empty string.
        Check.IsTrue(IsDBNull(TestEnv.Scalar("SELECT `1st_Notice` FROM M_SMS WHERE SMS_CODE='C'", "admax_db")), "empty notice stays NULL")
        TestEnv.Start(0, "admin")
        Using f As New dlgSMS
            f.Show()
            Check.IsTrue(Not f.btnModify.Visible, "no modify on board")
        End Using
    End Sub

    <Test> Public Sub SmsDialogClosesBackToTheMainWindow()
        OpenMain(1)
        ' The modal dlgSMS is answered by its own Close button.
        TestEnv.OnDialogs(Sub(d) CType(d, dlgSMS).btnClose.PerformClick())
        Forms.dlgSMS.ShowDialog(Forms.frmMain)
        Application.DoEvents()
        ' Closing a dialog shown with frmMain as owner must leave frmMain enabled.
        Check.IsTrue(Forms.frmMain.Enabled, "main window usable again")
        Forms.frmMain.Hide()
    End Sub

    <Test> Public Sub FilterLimitsTheLongTermPlan()
        OpenMain()
        ' Tab 1 holds the long-term plan; all is its row count before filtering.
        Forms.frmMain.tabMain.SelectedIndex = 1
        setLongTermPlan()
        Dim all As Integer = Forms.frmMain.sprLTP.Sheets(0).RowCount
        TestEnv.OnDialogs(Sub(f)
                              Dim d = CType(f, dlgFilter)
                              d.chkItem_PLN.Checked = True
                              d.txtItem_PLN.Text = "engine"
                              d.chkIntv_PLN.Checked = True
                              d.txtIntvF_PLN.Text = "0"
                              ' An upper bound with a thousands separator, expected as 1500 in the
                              ' WHERE clause.
                              d.txtIntvT_PLN.Text = "1,500"
                              d.btnOK_PLN.PerformClick()
                          End Sub)
        Forms.frmMain.btnFilter_LTP.PerformClick()
        Check.IsTrue(glbFilter.Enable AndAlso glbFilter.StrWhere.Contains("ITEM_NAME Like '%engine%'") AndAlso glbFilter.StrWhere.Contains("INTERV BETWEEN 0 AND 1500"), "filter: " & glbFilter.StrWhere)
        With Forms.frmMain.sprLTP.Sheets(0)
            ' The filter must leave some rows but fewer than before, and each row must have engine
            ' in column 3, in any case.
            Check.IsTrue(.RowCount > 0 AndAlso .RowCount < all, "rows " & .RowCount & " of " & all)
            For r As Integer = 0 To .RowCount - 1
                Check.IsTrue(CStr(.GetValue(r, 3)).ToLower.Contains("engine"), "row " & r)
            Next
        End With
        ' glbFilter is global, so it is switched off for later tests.
        glbFilter.Enable = False
        Forms.frmMain.Hide()
    End Sub

    <Test> Public Sub OptionSavesAtOnce()
        OpenMain()
        ' No OK is pressed: the long-term years and the date format are stored as soon as they
        ' change.
        Using f As New dlgOption
            f.Show()
            f.numtxtLTP.Value = 5
            f.optDF3.Checked = True
        End Using
        ' The long-term years go to OPTION_DATA2 of M_OPTION, and the third date format choice to
        ' DATEFORMAT=3 in the [CONTROL] section of PMSC.ini.
        Check.AreEqual(5, CInt(TestEnv.Scalar("SELECT OPTION_DATA2 FROM M_OPTION WHERE COMPANY_ID=1", "admax_db")), "long-term years in M_OPTION")
        Check.AreEqual("3", GetINIValue("CONTROL", "DATEFORMAT", ""), "date format in PMSC.ini")
        Forms.frmMain.Hide()
    End Sub

    <Test> Public Sub CalendarReturnsThePickedDate()
        TestEnv.Start()
        Using f As New dlgCalendar
            ' The handler runs while ShowDialog waits, sets the date and presses OK, so ShowDialog
            ' returns OK.
            TestEnv.OnDialogs(Sub(d)
                                  f.SetDate(#12/24/2026#)
                                  f.OK_Button.PerformClick()
                              End Sub)
            Check.AreEqual(DialogResult.OK, f.ShowDialog(), "OK")
            Check.AreEqual(#12/24/2026#, f.SelectDate, "picked date")
        End Using
    End Sub

    <Test> Public Sub ExportPeriodFollowsTheLastExport()
        TestEnv.Start()
        ' The default Date stands for nothing handed over, so a refused OK can be told from a
        ' saved one.
        glbExpPeriodF = New Date
        Using f As New dlgExportPeriod
            f.Show()
            ' The expected start is the day after the last engine export, but never later than
            ' today.
            Dim from As Date = If(#11/1/2026# > Today, Today, #11/1/2026#)
            Check.AreEqual(from, f.dtpFrom.Value.Date, "day after the last engine export")
            ' An end one day before the start is refused and leaves glbExpPeriodF as it was.
            f.dtpTo.Value = from.AddDays(-1)
            f.btnOK.PerformClick()
            Check.AreEqual("The start date is after the end date.", TestEnv.Messages.Last(), "reversed period refused")
            Check.AreEqual(New Date, glbExpPeriodF, "nothing handed over")
            f.dtpTo.Value = Today
            f.btnOK.PerformClick()
            ' Only a valid OK hands both dates over through glbExpPeriodF and glbExpPeriodT.
            Check.AreEqual(from, glbExpPeriodF, "from")
            Check.AreEqual(Today, glbExpPeriodT, "to")
        End Using
    End Sub
End Class
