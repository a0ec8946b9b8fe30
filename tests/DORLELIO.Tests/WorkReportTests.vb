' Work reports (frmWorkRep, mdlWorkRep) and work procedures (frmWorkProc), driven as frmMain opens them.
Public Class WorkReportTests
    ' frmMain on the Short Term Plan with its rows filled (row 0: E1010000/002, 6-monthly fuel valve job).
    Private Shared Sub OpenSTP(Optional ByVal user As String = "admin")
        ' Dropping the instance here means Start's startup path builds the main window again.
        Forms.frmMain = Nothing
        Check.IsTrue(TestEnv.Start(0, user), "start")
        Forms.frmGuide.Show()
        Forms.frmGuide.btnClose.PerformClick()
        Application.DoEvents()
        ' setShortTermPlan fills the grid directly instead of through a tab switch, and row 0 is
        ' made active for the report.
        setShortTermPlan()
        Forms.frmMain.sprSTP.Sheets(0).ActiveRowIndex = 0
    End Sub

    ' As frmMain.sprSTP_CellClick (report icon, input mode) or btnFreeReport_STP_Click opens the report.
    Private Shared Function OpenReport(ByVal type As Integer, ByVal act As Action(Of frmWorkRep)) As DialogResult
        ' The three globals are set before ShowDialog, in the order the main window's handlers
        ' would; type 0 gives a standard report and type 1 a free report, as the tests below show.
        glbWorkRepOpenMode = REPORT_STP
        glbWorkRepOpenEvent = 1
        glbWorkReportType = type
        ' The action is armed before ShowDialog, which blocks until the action closes the form.
        TestEnv.OnDialogs(Sub(f) act(CType(f, frmWorkRep)))
        ' The tests below get OK after a save and Abort after a cancel.
        Dim r = Forms.frmWorkRep.ShowDialog()
        Forms.frmMain.Hide()
        Return r
    End Function

    <Test> Public Sub StandardReportSavesAndMovesThePlan()
        OpenSTP()
        ' Five days back keeps the work date in the past, so the report is accepted.
        Dim wk As Date = Today.AddDays(-5)
        Forms.frmMain.dtpWorkDate_STP.Value = wk
        Dim res = OpenReport(0, Sub(f)
                                    Check.AreEqual("E1010000", f.txtlEquipCode_RM.Text, "equipment of the row")
                                    Check.IsTrue(f.optPostpone.Visible AndAlso Not f.lblFreeRepTitle.Visible, "postpone offered, no free-report title")
                                    f.txtShipsComment_RM.Text = "valves cleaned"
                                    f.btnSave.PerformClick()
                                End Sub)
        Check.AreEqual(DialogResult.OK, res, "saved and closed")
        Check.AreEqual(1L, CLng(TestEnv.Scalar("SELECT COUNT(*) FROM M_REPORT WHERE EQUIP_CODE='E1010000' AND ITEM_CODE='002' AND SHIP_ID=1 AND REPORT_TYPE='R' AND SHIPS_COMMENT='valves cleaned' AND WORK_DATE='" & wk.ToString("yyyy-MM-dd") & "'")), "M_REPORT row")
        Check.AreEqual(wk, CDate(TestEnv.Scalar("SELECT LAST_DATE_S FROM M_PLAN WHERE SHIP_ID=1 AND EQUIP_CODE='E1010000' AND ITEM_CODE='002'")).Date, "last done")
        ' The plan is 6-monthly, so the next due date is the work date plus six months: work on
        ' the 10th gives the 10th six months later.
        Check.AreEqual(wk.AddMonths(6), CDate(TestEnv.Scalar("SELECT DUE_DATE_S FROM M_PLAN WHERE SHIP_ID=1 AND EQUIP_CODE='E1010000' AND ITEM_CODE='002'")).Date, "next due")
    End Sub

    Private Shared Sub Raise(ByVal target As Object, ByVal handler As String, ByVal sender As Object, ByVal e As EventArgs)
        ' GetMethod returns Nothing when no non-public instance method has that name, and the
        ' Invoke then throws a NullReferenceException.
        target.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, New Object() {sender, e})
    End Sub

    <Test> Public Sub FutureWorkDateIsRefused()
        OpenSTP()
        Dim cancelled As Boolean = False
        Dim res = OpenReport(0, Sub(f)
                                    ' Three days ahead is a future date in the format convDateStr
                                    ' gives.
                                    f.dtptWorkDate_RM.Text = convDateStr(Today.AddDays(3))
                                    Dim e As New ComponentModel.CancelEventArgs
                                    ' The handler is called directly so validation runs without
                                    ' moving the focus, and e is read back afterwards for its
                                    ' Cancel value.
                                    Raise(f, "dtptWorkDate_Validating", f.dtptWorkDate_RM, e)
                                    cancelled = e.Cancel
                                    f.btnCancel.PerformClick()
                                End Sub)
        Check.IsTrue(cancelled, "validation cancelled")
        Check.IsTrue(TestEnv.Messages.Any(Function(m) m.StartsWith("Future date can't be entered.")), "user told")
        Check.AreEqual(DialogResult.Abort, res, "cancelled report")
        ' The seed holds one report for this plan, so a count of 1 means nothing was added.
        Check.AreEqual(1L, CLng(TestEnv.Scalar("SELECT COUNT(*) FROM M_REPORT WHERE SHIP_ID=1 AND EQUIP_CODE='E1010000' AND ITEM_CODE='002'")), "only the seed's report")
    End Sub

    <Test> Public Sub FreeReportNeedsANameThenSaves()
        OpenSTP()
        Dim firstTry As Boolean = True
        Dim res = OpenReport(1, Sub(f)
                                    Check.AreEqual("F00", f.txtlItemCode_RM.Text, "free item")
                                    f.btnSave.PerformClick()
                                    ' Visible is read right after the first Save, while the
                                    ' message about the missing name is still the only answer.
                                    firstTry = f.Visible
                                    f.txtlItem_RM.Text = "Bilge pump overhaul"
                                    f.btnSave.PerformClick()
                                End Sub)
        Check.IsTrue(firstTry, "form stays open without an item name")
        Check.IsTrue(TestEnv.Messages.Contains("Item name is not input."), "user told")
        Check.AreEqual(DialogResult.OK, res, "saved")
        Check.AreEqual(1L, CLng(TestEnv.Scalar("SELECT COUNT(*) FROM M_REPORT WHERE SHIP_ID=1 AND ITEM_CODE='F00' AND REPORT_TYPE='FR' AND FREE_NAME='Bilge pump overhaul'")), "free report row")
    End Sub

    <Test> Public Sub TroubleReportHistoryGetsANewEntryAfterTheOfficeAnswers()
        OpenSTP()
        TestEnv.Exec("UPDATE M_OPTION SET OPTION_FLAG17=1", "admax_db")
        Dim res = OpenReport(0, Sub(f)
                                    f.optTrouble.Checked = True
                                    f.btnSave.PerformClick()
                                End Sub)
        Check.AreEqual(DialogResult.OK, res, "saved")
        ' MAX(REPORT_ID) picks the newest trouble report of this plan, the one just saved.
        Dim id As Long = CLng(TestEnv.Scalar("SELECT MAX(REPORT_ID) FROM M_REPORT WHERE SHIP_ID=1 AND EQUIP_CODE='E1010000' AND ITEM_CODE='002' AND REPORT_TYPE='T'"))
        Dim json As String = CStr(TestEnv.Scalar("SELECT TR_HISTORY FROM M_REPORT WHERE REPORT_ID=" & id))
        Dim trh As New TRHManager
        trh.FromJson(json)
        Check.AreEqual(1, trh.GetHistoryCount(), "first history entry")
        ' The head office answers the entry; a modify from the work history then opens a new one.
        TestEnv.Exec("UPDATE M_REPORT SET TR_HISTORY=REPLACE(TR_HISTORY, '""hqs_input_date"":""""', '""hqs_input_date"":""2026/12/01""') WHERE REPORT_ID=" & id)
        ' OpenReport hid the main window, so it is shown again before the work history is used.
        Forms.frmMain.Show()
        Forms.frmMain.tabMain.SelectedIndex = 3
        setWorkHistory()
        With Forms.frmMain.sprWH.Sheets(0)
            ' The row whose report id matches becomes active; with no match the active row stays
            ' as it was.
            For r = 0 To .RowCount - 1
                If CLng(.GetValue(r, WH_COL.REPORT_ID)) = id Then .ActiveRowIndex = r
            Next
        End With
        ' Clearing the messages leaves only those shown during the modify for the check below.
        TestEnv.Messages.Clear()
        TestEnv.OnDialogs(Sub(f)
                              ' The question about the head office's answer is a Yes/No box, which
                              ' TestMessageBox answers Yes when nothing is queued.
                              CType(f, frmWorkRep).btnSave.PerformClick()
                              CType(f, frmWorkRep).btnClose.PerformClick()
                          End Sub)
        Forms.frmMain.btnModify_WH.PerformClick()
        Forms.frmMain.Hide()
        Check.IsTrue(TestEnv.Messages.Any(Function(m) m.StartsWith("The head office has answered")), "user asked")
        trh = New TRHManager
        trh.FromJson(CStr(TestEnv.Scalar("SELECT TR_HISTORY FROM M_REPORT WHERE REPORT_ID=" & id)))
        Check.AreEqual(2, trh.GetHistoryCount(), "new history entry")
    End Sub

    ' On board a Modify from the work history opens the ship's comments for editing, not the company's.
    <Test> Public Sub ShipsCommentIsSavedOnBoard()
        OpenSTP()
        Forms.frmMain.tabMain.SelectedIndex = 3
        setWorkHistory()
        ' Column 2 of the work history grid holds the equipment code and column 3 the item code.
        Forms.frmMain.sprWH.Sheets(0).ActiveRowIndex = TabTests.FindRow(Forms.frmMain.sprWH.Sheets(0), 2, "E2010000", "001")
        TestEnv.OnDialogs(Sub(f)
                              Dim w = CType(f, frmWorkRep)
                              Check.IsTrue(w.txtCompanyComment_RM.ReadOnly, "company's comment locked")
                              ' The text is written only when the box is editable, so a locked box
                              ' leaves the seed comment and the check below fails.
                              If Not w.txtShipsComment_RM.ReadOnly Then w.txtShipsComment_RM.Text = "Boiler blown down twice."
                              w.btnSave.PerformClick()
                              w.btnClose.PerformClick()
                          End Sub)
        Forms.frmMain.btnModify_WH.PerformClick()
        Forms.frmMain.Hide()
        ' REPORT_ID 2 is the seed's report of the row chosen above.
        Check.AreEqual("Boiler blown down twice.", CStr(TestEnv.Scalar("SELECT SHIPS_COMMENT FROM M_REPORT WHERE REPORT_ID=2")), "ship's comment saved")
    End Sub

    ' The Attach button of an earlier trouble-history row lists that entry's files, view only.
    <Test> Public Sub AttachOfAnEarlierHistoryRowListsItsFiles()
        OpenSTP()
        TestEnv.Exec("UPDATE M_OPTION SET OPTION_FLAG17=1", "admax_db")
        ' Two history entries, newest first; only the earlier one (seq 1) has a ship's attachment,
        ' and APPROVE_FLAG 0 lets the report be opened for modify.
        TestEnv.Exec("UPDATE M_REPORT SET TR_HISTORY='[{""history_id"":""h2"",""seq"":2,""sbs_input_date"":""2026/10/20"",""sbs_attachments"":[],""hqs_attachments"":[]}," &
                     "{""history_id"":""h1"",""seq"":1,""sbs_input_date"":""2026/10/02"",""sbs_attachments"":[""leak.jpg""],""hqs_attachments"":[]}]', APPROVE_FLAG=0 WHERE REPORT_ID=3")
        Forms.frmMain.tabMain.SelectedIndex = 3
        setWorkHistory()
        Forms.frmMain.sprWH.Sheets(0).ActiveRowIndex = TabTests.FindRow(Forms.frmMain.sprWH.Sheets(0), 2, "E1020000", "001")
        Dim listed As String = Nothing
        TestEnv.OnDialogs(Sub(f)
                              Dim w = CType(f, frmWorkRep)
                              ' The nested watcher is armed before the click that opens the
                              ' attachment dialog, since that click blocks until the dialog
                              ' closes.
                              OnDialog(Function(x) TypeOf x Is dlgAttachment, Sub(d)
                                                                                  listed = CStr(CType(d, dlgAttachment).lstAttachment.Items(0))
                                                                                  d.Close()
                                                                              End Sub)
                              w.tabWR.SelectedTab = w.TroubleTabP2_2
                              ' Row 1 of the history grid is the second entry of the JSON, the one
                              ' with seq 1 and leak.jpg.
                              TabTests.ClickCell(w.sprCSP_TR2, 1, EnumTRHistory.SBS_ATTACHMENT)
                              w.Close()
                          End Sub)
        Forms.frmMain.btnModify_WH.PerformClick()
        Forms.frmMain.Hide()
        Check.AreEqual("leak.jpg", listed, "earlier entry's file listed")
    End Sub

    <Test> Public Sub ApproverApprovesAReport()
        OpenSTP("approver")
        Forms.frmMain.tabMain.SelectedIndex = 3
        setWorkHistory()
        Forms.frmMain.sprWH.Sheets(0).ActiveRowIndex = 2
        ' The form is opened directly in approve mode instead of through a menu button.
        glbWorkRepOpenMode = E_OPENMODE.APPROVE
        glbWorkReportType = 0
        TestEnv.OnDialogs(Sub(f)
                              Dim w = CType(f, frmWorkRep)
                              Check.AreEqual("E2010000", w.txtlEquipCode_RM.Text, "report of the row")
                              w.chkApprovedBy_RM.Checked = True
                              w.btnNext.PerformClick()
                              w.btnClose.PerformClick()
                          End Sub)
        Forms.frmWorkRep.ShowDialog()
        Forms.frmMain.Hide()
        Check.AreEqual("approver", CStr(TestEnv.Scalar("SELECT APPROVE_USER FROM M_REPORT WHERE REPORT_ID=2")), "approved by")
        Check.IsTrue(CBool(TestEnv.Scalar("SELECT APPROVE_FLAG FROM M_REPORT WHERE REPORT_ID=2")), "approved")
        ' An approved report is no longer opened for modify.
        Forms.frmMain.Show()
        Forms.frmMain.tabMain.SelectedIndex = 3
        setWorkHistory()
        Forms.frmMain.sprWH.Sheets(0).ActiveRowIndex = 2
        Dim opened As Boolean = False
        ' The returned timer is kept so it can be stopped below; if the modify is refused no form
        ' ever matches and the watcher would stay armed for later tests.
        Dim guard = OnDialog(Function(x) TypeOf x Is frmWorkRep, Sub(f)
                                                                   opened = True
                                                                   f.Close()
                                                               End Sub)
        Forms.frmMain.btnModify_WH.PerformClick()
        guard.Stop()
        Forms.frmMain.Hide()
        Check.IsTrue(Not opened, "not opened")
        Check.IsTrue(TestEnv.Messages.Contains("The approved report cannot be modified."), "user told")
    End Sub

    <Test> Public Sub AttachmentIsCopiedAndListed()
        OpenSTP()
        Dim src As String = Path.Combine(Path.GetTempPath(), "valve-photo.txt")
        File.WriteAllText(src, "photo")
        ' The path separators are turned to slashes, and an earlier copy is removed, so the
        ' File.Exists check below shows this run's copy.
        File.Delete(Path.Combine(glbAttachPATH.Replace("\", "/"), "valve-photo.txt"))
        Dim res = OpenReport(0, Sub(f)
                                    OnDialog(Function(x) TypeOf x Is dlgAttachment,
                                             Sub(d)
                                                 ' The file picker is found by its type's namespace,
                                                 ' since the program's own dialogs are of types in
                                                 ' the program.
                                                 OnDialog(Function(x) x.GetType().Namespace = "System.Windows.Forms", Sub(fd) PickFile(fd, src))
                                                 CType(d, dlgAttachment).btnAdd.PerformClick()
                                                 CType(d, dlgAttachment).btnClose.PerformClick()
                                             End Sub)
                                    f.btnAttachment_SBS_RM.PerformClick()
                                    Check.IsTrue(f.chkAttach_SBS_RM.Checked, "attachment marked")
                                    f.btnSave.PerformClick()
                                End Sub)
        Check.AreEqual(DialogResult.OK, res, "saved")
        Check.IsTrue(File.Exists(Path.Combine(glbAttachPATH.Replace("\", "/"), "valve-photo.txt")), "copied into the attachment folder")
        Check.AreEqual("valve-photo.txt,", CStr(TestEnv.Scalar("SELECT ATTACHMENT FROM M_REPORT WHERE SHIP_ID=1 AND EQUIP_CODE='E1010000' AND ITEM_CODE='002' ORDER BY REPORT_ID DESC LIMIT 1")), "listed")
    End Sub

    <Test> Public Sub HeadOfficeAttachmentsAreViewOnlyOnTheShip()
        OpenSTP()
        Dim seen As Boolean = False
        Dim res = OpenReport(0, Sub(f)
                                    ' The head office list is filled before the button is pressed,
                                    ' so the dialog shows it.
                                    cmnAttachment_HQS(0) = "hq-letter.pdf"
                                    OnDialog(Function(x) TypeOf x Is dlgAttachment_HQS,
                                             Sub(d)
                                                 Dim a = CType(d, dlgAttachment_HQS)
                                                 Check.AreEqual("hq-letter.pdf", CStr(a.lstAttachment.Items(0)), "head office's list")
                                                 Check.IsTrue(Not a.btnAdd.Visible, "no adding on the ship")
                                                 seen = True
                                                 a.btnClose.PerformClick()
                                             End Sub)
                                    f.btnAttachment_HQS_RM.PerformClick()
                                    f.btnSave.PerformClick()
                                End Sub)
        Check.AreEqual(DialogResult.OK, res, "saved")
        Check.IsTrue(seen, "head office's attachments shown")
    End Sub

    ' Hands the first shown modal form that matches to act (the nested dialogs of a dialog).
    Friend Shared Function OnDialog(ByVal match As Func(Of Form, Boolean), ByVal act As Action(Of Form)) As Timer
        ' Unlike OnDialogs, it hands over a single form chosen by a predicate and keeps no set of
        ' forms already handled. It polls every 100 ms; the timer is returned so a caller can stop
        ' it when no such form appears.
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                ' Only modal, visible forms are matched, so the owning form behind
                                ' the dialog is skipped.
                                Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso match(x))
                                If f Is Nothing Then Exit Sub
                                ' The timer stops before act, because act may open a nested modal
                                ' loop in which further ticks would hand over the same form again.
                                tm.Stop() : tm.Dispose()
                                act(f)
                            End Sub
        tm.Start()
        Return tm
    End Function

    ' Mono's open-file dialog: the file name box (the empty combo) and its Open button.
    Friend Shared Sub PickFile(ByVal fd As Form, ByVal file As String)
        ' The exact type excludes controls derived from ComboBox, and the empty text picks the
        ' file name box.
        fd.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.Text = "").Text = file
        ' The button text is matched exactly, with no mnemonic removed.
        fd.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
    End Sub

End Class

' Work procedures (frmWorkProc) on the Long Term Plan, opened by frmMain's LTP buttons.
Public Class WorkProcTests
    Private Shared Sub OpenLTP(ByVal row As Integer)
        Forms.frmMain = Nothing
        Check.IsTrue(TestEnv.Start(0, "admin"), "start")
        ' The option is changed after Start reloads the seed, since a reload would undo it.
        TestEnv.Exec("UPDATE M_OPTION SET OPTION_FLAG7=1", "admax_db")
        Forms.frmGuide.Show()
        Forms.frmGuide.btnClose.PerformClick()
        Application.DoEvents()
        Forms.frmMain.tabMain.SelectedIndex = 1
        ' setLTPTab fills the plan grid directly before a row is made active.
        setLTPTab()
        Forms.frmMain.sprLTP.Sheets(0).ActiveRowIndex = row
    End Sub

    Private Shared Function Plan(ByVal col As String, ByVal item As String) As Object
        ' ExecuteScalar returns Nothing when no row matches, which the append test relies on to
        ' show a row is absent.
        Return TestEnv.Scalar("SELECT " & col & " FROM M_PLAN WHERE SHIP_ID=1 AND EQUIP_CODE='E1010000' AND ITEM_CODE='" & item & "'")
    End Function

    <Test> Public Sub ModifySavesThePlanRow()
        OpenLTP(1)
        TestEnv.OnDialogs(Sub(f)
                              Dim w = CType(f, frmWorkProc)
                              Check.AreEqual("Main engine fuel valve inspection", w.txtItemName.Text, "plan shown")
                              Check.IsTrue(w.btnSave.Visible, "opened for modify")
                              w.txtItemName.Text = "Fuel valve overhaul"
                              ' The interval is typed as text and read back below as the INTERV
                              ' column.
                              w.txtInterval.Text = "4"
                              w.btnSave.PerformClick()
                              w.btnClose.PerformClick()
                          End Sub)
        Forms.frmMain.btnModify_LTP.PerformClick()
        Forms.frmMain.Hide()
        Check.AreEqual("Fuel valve overhaul", CStr(Plan("ITEM_NAME", "002")), "name saved")
        Check.AreEqual(4, CInt(Plan("INTERV", "002")), "interval saved")
        ' APPLICATION_FLAG M marks a modified plan, A an added one and D a deleted one.
        Check.AreEqual("M", CStr(Plan("APPLICATION_FLAG", "002")), "marked modified")
    End Sub

    <Test> Public Sub AttachmentOfTheProcedureIsSavedAtOnce()
        OpenLTP(1)
        Dim src As String = Path.Combine(Path.GetTempPath(), "valve-drawing.txt")
        File.WriteAllText(src, "drawing")
        TestEnv.OnDialogs(Sub(f)
                              Dim w = CType(f, frmWorkProc)
                              WorkReportTests.OnDialog(Function(x) TypeOf x Is dlgAttachmentWP,
                                                       Sub(d)
                                                           WorkReportTests.OnDialog(Function(x) x.GetType().Namespace = "System.Windows.Forms", Sub(fd) WorkReportTests.PickFile(fd, src))
                                                           CType(d, dlgAttachmentWP).btnAdd.PerformClick()
                                                           CType(d, dlgAttachmentWP).btnClose.PerformClick()
                                                       End Sub)
                              w.btnAttach.PerformClick()
                              Check.IsTrue(w.chkAttach.Checked, "attachment marked")
                              w.btnSave.PerformClick()
                              w.btnClose.PerformClick()
                          End Sub)
        Forms.frmMain.btnModify_LTP.PerformClick()
        Forms.frmMain.Hide()
        Check.AreEqual("valve-drawing.txt", CStr(Plan("ATTACHMENT", "002")), "listed in the plan")
        ' Procedure attachments go into a WP subfolder of the attachment folder.
        Check.IsTrue(File.Exists(Path.Combine(glbAttachPATH.Replace("\", "/"), "WP", "valve-drawing.txt")), "copied into the procedure's folder")
    End Sub

    <Test> Public Sub AppendRefusesReservedCodesThenAddsThePlan()
        OpenLTP(1)
        ' The two actions are used in order: first the job mode dialog, then the procedure form it
        ' leads to.
        TestEnv.OnDialogs(Sub(d) CType(d, dlgSelectJobMode).btnOK.PerformClick(),
                          Sub(f)
                              Dim w = CType(f, frmWorkProc)
                              w.txtItemCode.Text = "H05"
                              w.txtItemName.Text = "Fuel pump check"
                              w.btnSave.PerformClick()
                              ' After the refused H code the same form is saved again with a plain
                              ' item code.
                              w.txtItemCode.Text = "003"
                              w.btnSave.PerformClick()
                              w.btnClose.PerformClick()
                          End Sub)
        Forms.frmMain.btnAppend_LTP.PerformClick()
        Forms.frmMain.Hide()
        Check.IsTrue(TestEnv.Messages.Any(Function(m) m.Contains("reserved for HQ job")), "H code refused")
        Check.IsTrue(Plan("ITEM_NAME", "H05") Is Nothing, "no H05 row")
        Check.AreEqual("Fuel pump check", CStr(Plan("ITEM_NAME", "003")), "plan added")
        Check.AreEqual("A", CStr(Plan("APPLICATION_FLAG", "003")), "marked added")
        ' The month/day/year literal is the ship's delivery date from the seed, used as the new
        ' plan's last done date.
        Check.AreEqual(#3/20/2015#, CDate(Plan("LAST_DATE_S", "003")).Date, "last done: the ship's delivery")
    End Sub

    <Test> Public Sub CancelLeavesModifyAndPreviewPrintsIntervalAndPic()
        OpenLTP(0)
        Dim fields As String = Nothing
        Dim saveShown As Boolean
        TestEnv.OnDialogs(Sub(f)
                              Dim w = CType(f, frmWorkProc)
                              w.btnModify.PerformClick()
                              w.btnCancel.PerformClick()
                              w.btnNext.PerformClick()
                              saveShown = w.btnSave.Visible
                              ' Cancel is pressed only if Next reopened for modify, so the form is
                              ' left in view mode for the preview.
                              If saveShown Then w.btnCancel.PerformClick()
                              ' The viewer watcher is armed before Preview, whose click blocks
                              ' until the viewer closes.
                              WorkReportTests.OnDialog(Function(x) TypeOf x Is dlgReportViewer,
                                                       Sub(v)
                                                           Dim r = CType(v, dlgReportViewer).p_targetReport
                                                           ' The report's INTERVALUNIT and DEPTPIC fields are
                                                           ' read before the viewer is closed.
                                                           fields = r.Fields("INTERVALUNIT").Value & "|" & r.Fields("DEPTPIC").Value
                                                           v.Close()
                                                       End Sub)
                              w.btnPreview.PerformClick()
                              w.btnClose.PerformClick()
                          End Sub)
        Forms.frmMain.btnWP_LTP.PerformClick()
        Forms.frmMain.Hide()
        Check.IsTrue(Not saveShown, "after Cancel, Next shows the next plan for viewing, not modify")
        Check.AreEqual("6M|E2", fields, "interval and PIC of the plan")
    End Sub

    <Test> Public Sub DeleteMarksThePlanAndSecondDeleteRestoresIt()
        OpenLTP(1)
        TestEnv.OnDialogs(Sub(f)
                              Dim w = CType(f, frmWorkProc)
                              w.btnDelete.PerformClick()
                              ' The flag is read while the form is still open, so the first Delete
                              ' writes at once.
                              Check.AreEqual("D", CStr(Plan("APPLICATION_FLAG", "002")), "marked deleted")
                              w.btnDelete.PerformClick()
                              w.btnClose.PerformClick()
                          End Sub)
        Forms.frmMain.btnWP_LTP.PerformClick()
        Forms.frmMain.Hide()
        ' The second Delete clears the flag back to an empty string.
        Check.AreEqual("", CStr(Plan("APPLICATION_FLAG", "002")), "restored")
    End Sub

    ' An HQS row (H01) deleted with a plain row after it: only the HQS row goes for good.
    <Test> Public Sub DeleteOfAnHqsRowOnlyMarksThePlainRowAfterIt()
        OpenLTP(1)
        With Forms.frmMain.sprLTP.Sheets(0)
            Dim h As Integer = TabTests.FindRow(Forms.frmMain.sprLTP.Sheets(0), 1, "E1010000", "H01")
            Dim p As Integer = TabTests.FindRow(Forms.frmMain.sprLTP.Sheets(0), 1, "E1010000", "002")
            Check.IsTrue(h >= 0 AndAlso p >= 0, "rows shown")
            ' Only the two chosen rows are selected, one cell each in column 0.
            .ClearSelection()
            .AddSelection(h, 0, 1, 1)
            .AddSelection(p, 0, 1, 1)
        End With
        Forms.frmMain.btnDelete_LTP.PerformClick()
        Forms.frmMain.Hide()
        ' The HQS row is removed outright, so the query returns no row at all.
        Check.IsTrue(Plan("APPLICATION_FLAG", "H01") Is Nothing, "HQS row deleted")
        Check.AreEqual("D", CStr(Plan("APPLICATION_FLAG", "002")), "plain row marked deleted")
    End Sub
End Class
