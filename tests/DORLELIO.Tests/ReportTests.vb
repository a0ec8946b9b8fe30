' Reports (ar*) run through dlgReportViewer as the program's buttons open it.
Public Class ReportViewerTests
    ''' <summary>
    ''' Works like OpenMain with the user fixed to admin. OPTION_FLAG11 is turned on after the start
    ''' and before the guide, so the window loads with it set.
    ''' </summary>
    Private Shared Sub ShowMain(ByVal mode As Integer)
        Forms.frmMain = Nothing
        Check.IsTrue(TestEnv.Start(mode, "admin"), "start")
        TestEnv.Exec("UPDATE M_OPTION SET OPTION_FLAG11=1", "admax_db")
        Forms.frmGuide.Show()
        Forms.frmGuide.btnClose.PerformClick()
        Application.DoEvents()
    End Sub

    ' Hands the viewer to the test: the pages the report produced, then closes it.
    Private Shared Sub OnViewer(ByVal pages As List(Of Integer))
        WorkReportTests.OnDialog(Function(x) TypeOf x Is dlgReportViewer,
                                 Sub(v)
                                     pages.Add(CType(v, dlgReportViewer).arReportView.Document.Pages.Count)
                                     v.Close()
                                 End Sub)
    End Sub

    <Test> Public Sub ShipListPreviewHasPages()
        ShowMain(1)
        Dim pages As New List(Of Integer)
        ' Inside the print menu handler, the ship list option is chosen and OK is pressed, and the
        ' viewer handler is registered there so it catches the viewer that follows.
        WorkReportTests.OnDialog(Function(x) TypeOf x Is dlgPrintMenu,
                                 Sub(d)
                                     CType(d, dlgPrintMenu).optShipList.Checked = True
                                     CType(d, dlgPrintMenu).btnOK.PerformClick()
                                     OnViewer(pages)
                                 End Sub)
        Forms.frmMain.btnMenuPRV_HQS.PerformClick()
        ' Dropping the shared window lets the next test build its own.
        Forms.frmMain = Nothing
        Check.AreEqual(1, pages.Count, "viewer shown")
        Check.IsTrue(pages(0) > 0, "pages produced")
    End Sub

    <Test> Public Sub LongTermPlanPreviewHasPages()
        ShowMain(0)
        ' Tab 1 with setLTPTab fills the long-term plan the preview is made from.
        Forms.frmMain.tabMain.SelectedIndex = 1
        setLTPTab()
        Dim pages As New List(Of Integer)
        OnViewer(pages)
        Forms.frmMain.btnPreview_LTP.PerformClick()
        Forms.frmMain = Nothing
        Check.AreEqual(1, pages.Count, "viewer shown")
        Check.IsTrue(pages(0) > 0, "pages produced")
    End Sub

    <Test> Public Sub WorkReportPreviewHasPages()
        ShowMain(0)
        Forms.frmMain.tabMain.SelectedIndex = 3
        setWorkHistory()
        ' Row 2 of the work history is the report that Modify opens.
        Forms.frmMain.sprWH.Sheets(0).ActiveRowIndex = 2
        Dim pages As New List(Of Integer)
        ' Modify, save: the report is back in view with Print/Preview offered.
        TestEnv.OnDialogs(Sub(f)
                              Dim w = CType(f, frmWorkRep)
                              w.btnSave.PerformClick()
                              OnViewer(pages)
                              w.btnPreview.PerformClick()
                              w.btnClose.PerformClick()
                          End Sub)
        Forms.frmMain.btnModify_WH.PerformClick()
        Forms.frmMain = Nothing
        Check.AreEqual(1, pages.Count, "viewer shown")
        Check.IsTrue(pages(0) > 0, "pages produced")
    End Sub

    <Test> Public Sub ShortTermPlanPdfIsWrittenToTheSetFolder()
        ShowMain(2)
        ' A fresh folder with 6 characters of a GUID in its name keeps earlier runs' PDFs out, so
        ' exactly one file is expected.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "dorlelio-pdf-" & Guid.NewGuid().ToString("N").Substring(0, 6))
        Directory.CreateDirectory(dir)
        SetINIValue(INI_SECT_PATH, INI_PATH_PDF, dir)
        Forms.frmMain.tabMain.SelectedIndex = TAB_SHORT_TERM_PLAN
        setShortTermPlan()
        Forms.frmMain.btnPDF_STP.PerformClick()
        Forms.frmMain = Nothing
        Dim files = Directory.GetFiles(dir, "*.pdf")
        Check.AreEqual(1, files.Length, "one PDF")
        Check.IsTrue(Path.GetFileName(files(0)).StartsWith("OPR-"), "named by ship")
        Dim text As String = File.ReadAllText(files(0))
        ' The absence of "/Count 0" means the PDF's page tree is not empty.
        Check.IsTrue(text.StartsWith("%PDF") AndAlso Not text.Contains("/Count 0"), "PDF with pages")
        Check.IsTrue(text.Contains("Main engine fuel valve inspection"), "the plan's rows")
        Check.IsTrue(TestEnv.Messages.Contains("PDF was output normally."), "user told")
    End Sub

    ' The raw PDF that the printer "PDF" (cups-pdf, ~/PDF) writes for a job sent after since; "" if none within 30 s.
    Friend Shared Function PrintedPdf(ByVal since As Date) As String
        ' The folder is polled 60 times at 500 ms, which is 30 seconds. A file written after since
        ' is returned only once it ends with %%EOF, since a file still being written does not end
        ' that way yet.
        Dim dir As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        For i = 1 To 60
            Threading.Thread.Sleep(500)
            Dim f = If(Directory.Exists(dir), New DirectoryInfo(dir).GetFiles("*.pdf").FirstOrDefault(Function(x) x.LastWriteTime >= since), Nothing)
            If f IsNot Nothing AndAlso File.ReadAllText(f.FullName).TrimEnd().EndsWith("%%EOF") Then Return File.ReadAllText(f.FullName)
        Next
        Return ""
    End Function

    <Test> Public Sub LongTermPlanPrintsLandscapeWithText()
        ShowMain(0)
        Forms.frmMain.tabMain.SelectedIndex = 1
        setLTPTab()
        ' since is set one second back, so a PDF stamped in the same second as the print still
        ' counts.
        Dim since = Date.Now.AddSeconds(-1)
        ' AcceptButton is the print dialog's OK, so pressing it sends the job with the default
        ' printer settings.
        TestEnv.OnDialogs(Sub(d) CType(d.AcceptButton, Button).PerformClick())   ' the print dialog's OK
        Forms.frmMain.btnPrint_LTP.PerformClick()
        Forms.frmMain = Nothing
        Dim pdf = PrintedPdf(since)
        ' A MediaBox wider than it is tall marks a landscape page, for example 842 by 595.
        Dim box = Text.RegularExpressions.Regex.Match(pdf, "/MediaBox \[0 0 (\d+) (\d+)\]")
        Check.IsTrue(box.Success AndAlso CInt(box.Groups(1).Value) > CInt(box.Groups(2).Value), "landscape page printed")
        Check.IsTrue(pdf.Contains("/Type/Font"), "the page carries text")
    End Sub
End Class
