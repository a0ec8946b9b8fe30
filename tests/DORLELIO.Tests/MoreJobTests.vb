Imports System.Reflection
Imports NPOI.SS.UserModel

' Tablet work-data import (dlgSelectWorkData), LC-A check sheets (dlgLCACheckSheet, mdlLCA), the outstanding-rate
' history report and export (arImpExpHistoryOS, frmOutStanding) and the backup's restore branch (BackupLib).
Public Class TabletDataTests
    <Test> Public Sub ReportRegistImportsTheTabletReport()
        ' OPTION_FLAG11 is set before the window loads, and the report-regist button is exercised
        ' with it on.
        Dim m = MenuTests.OpenMain(0, "admin", Sub() TestEnv.Exec("UPDATE M_OPTION SET OPTION_FLAG11=1", "admax_db"))
        ' PATH/WD points the import at a fresh wd folder under the program's INI path, so only the
        ' file written here is listed.
        Dim dir As String = Path.Combine(glbINIPATH, "wd")
        Directory.CreateDirectory(dir)
        SetINIValue("PATH", "WD", dir)
        ' The work date is four days back. The plan is then expected to record it as last done and
        ' to set the next due date six months later.
        Dim wk As Date = Today.AddDays(-4)
        ' The XML is written as UTF-8 without a byte order mark. The comboField elements carry the
        ' ship, equipment and item codes, and the editField elements carry the work date
        ' (yyyy/MM/dd), the comment and the working hours.
        File.WriteAllText(Path.Combine(dir, "rep1.xml"), "<?xml version=""1.0"" encoding=""utf-8""?><workData><id>作業報告書</id>" &
            "<comboField id=""SHIP_CODE"">OPR</comboField><comboField id=""EQUIP_CODE"">E1010000</comboField><comboField id=""ITEM_CODE"">002</comboField>" &
            "<editField id=""WORK_DATE"">" & wk.ToString("yyyy/MM/dd") & "</editField><editField id=""SHIPS_COMMENT"">tablet: valves cleaned</editField>" &
            "<editField id=""WORKING_HOURS"">3</editField></workData>", New Text.UTF8Encoding(False))
        m.tabMain.SelectedIndex = TAB_SHORT_TERM_PLAN
        Application.DoEvents()
        m.btnReportRegist_STP.PerformClick()
        ' The click returns with the dialog still open, so it is found among the open forms, and
        ' Single also checks that just one is open.
        Dim d = Application.OpenForms.OfType(Of dlgSelectWorkData)().Single()
        Try
            Check.AreEqual(1, d.dgvSELFILE.RowCount, "the ship's report listed")
            Check.AreEqual("rep1.xml", CStr(d.dgvSELFILE.Item(1, 0).Value), "file name")
            ' Ticking column 0 selects the file for import.
            d.dgvSELFILE.Item(0, 0).Value = True
            d.btnImport.PerformClick()
        Finally
            ' The import may close the dialog itself, so Close runs only if it is still open.
            If Not d.IsDisposed Then d.Close()
        End Try
        m.Hide()
        Check.IsTrue(TestEnv.Messages.Contains("Work data import has completed."), "user told")
        ' The database compares the work date as yyyy-MM-dd, although the XML carried it as
        ' yyyy/MM/dd.
        Dim where As String = " FROM M_REPORT WHERE SHIP_ID=1 AND EQUIP_CODE='E1010000' AND ITEM_CODE='002' AND WORK_DATE='" & wk.ToString("yyyy-MM-dd") & "'"
        Check.AreEqual("R|tablet: valves cleaned|3", CStr(TestEnv.Scalar("SELECT CONCAT(REPORT_TYPE,'|',SHIPS_COMMENT,'|',WORKING_HOURS)" & where)), "M_REPORT row")
        Check.AreEqual(wk, CDate(TestEnv.Scalar("SELECT LAST_DATE_S FROM M_PLAN WHERE SHIP_ID=1 AND EQUIP_CODE='E1010000' AND ITEM_CODE='002'")).Date, "last done")
        Check.AreEqual(wk.AddMonths(6), CDate(TestEnv.Scalar("SELECT DUE_DATE_S FROM M_PLAN WHERE SHIP_ID=1 AND EQUIP_CODE='E1010000' AND ITEM_CODE='002'")).Date, "next due")
        ' A file that has been imported is removed from the wd folder.
        Check.IsTrue(Not File.Exists(Path.Combine(dir, "rep1.xml")), "file taken in")
    End Sub
End Class

Public Class LcaCheckSheetTests
    ''' <summary>
    ''' Builds an .xls check sheet with titles in column A of rows 2 to 5. Only row 4 has a value in
    ''' column B (32.5). Rows 2 and 3 are empty there, which is where the two "No entry" findings
    ''' come from, and row 5's title is the one the dialog lists.
    ''' </summary>
    Private Shared Sub WriteSheet(ByVal file As String)
        Dim book As IWorkbook = New NPOI.HSSF.UserModel.HSSFWorkbook()
        Dim sh = book.CreateSheet("Check")
        sh.CreateRow(2).CreateCell(0).SetCellValue("Nozzle 1 pressure")
        sh.CreateRow(3).CreateCell(0).SetCellValue("Nozzle 2 pressure")
        Dim r = sh.CreateRow(4)
        r.CreateCell(0).SetCellValue("Nozzle 3 pressure")
        r.CreateCell(1).SetCellValue(32.5)
        sh.CreateRow(5).CreateCell(0).SetCellValue("Fuel valve check")
        Using fs As New FileStream(file, FileMode.Create)
            book.Write(fs)
        End Using
    End Sub

    <Test> Public Sub CheckSheetIsFetchedEditedAndChecked()
        ' The environment is started directly, not through OpenMain, because the INI values and
        ' the PATH below must be in place before the guide opens the window.
        Check.IsTrue(TestEnv.Start(0, "admin"), "start")
        TestEnv.Exec("UPDATE M_OPTION SET OPTION_FLAG10=1", "admax_db")
        Dim lca As String = Path.Combine(glbINIPATH, "lca")
        ' The template is named by equipment and item code, E1010000_002, inside LC-A's CheckSheet
        ' folder.
        Directory.CreateDirectory(Path.Combine(lca, "CheckSheet"))
        WriteSheet(Path.Combine(lca, "CheckSheet", "E1010000_002.xls"))
        SetINIValue("LCA", "USE", "1")
        SetINIValue("LCA", "DTPATH", lca)
        SetINIValue("LCA", "EXEC", Path.Combine(TestEnv.Root, "stubs", "ExternalPrograms", "bin", "REPORT_SYSTEM.exe"))
        ' Excel as the user works it: the first session saves the sheet, the next closes it unchanged.
        Directory.CreateDirectory(Path.Combine(glbINIPATH, "Temp"))     ' the program folder's work folder, as installed
        ' bin holds a fake excel.exe, placed ahead of the rest of PATH so the program's Excel
        ' launch runs it.
        Dim bin As String = Path.Combine(glbINIPATH, "bin")
        Directory.CreateDirectory(bin)
        ' (Mono drops the backslashes of the path it is given, so it works on the Temp folder's sheet.)
        Dim sheets As String = Path.Combine(glbINIPATH, "Temp") & "/*.xls"
        ' On its first run the script creates "seen" and moves the Temp sheets' modification time
        ' one minute ahead, so they look saved. Every later run finds "seen" and exits without
        ' touching anything.
        File.WriteAllText(Path.Combine(bin, "excel.exe"), "#!/bin/sh" & vbLf & "[ -e """ & bin & "/seen"" ] && exit 0" & vbLf &
                          "touch """ & bin & "/seen""; touch -d '+1 min' " & sheets & vbLf)
        TestEnv.Run("chmod", "+x " & Path.Combine(bin, "excel.exe"))
        Dim oldPath As String = Environment.GetEnvironmentVariable("PATH")
        ' The separator is ':' because PATH is read here as a Unix-style list.
        Environment.SetEnvironmentVariable("PATH", bin & ":" & oldPath)
        Forms.frmGuide.Show()
        Forms.frmGuide.btnClose.PerformClick()
        Application.DoEvents()
        ' setShortTermPlan fills sprSTP, and making row 0 active picks the plan row the report is
        ' written for.
        setShortTermPlan()
        Forms.frmMain.sprSTP.Sheets(0).ActiveRowIndex = 0
        ' frmWorkRep reads these globals when it is shown, so they are set here, before
        ' ShowDialog, to pick how it opens.
        glbWorkRepOpenMode = REPORT_STP : glbWorkRepOpenEvent = 1 : glbWorkReportType = 0
        Dim listed As String = ""
        Try
            ' The handler catches frmWorkRep and registers a handler for the check sheet dialog by
            ' type before pressing Check Sheet. In that dialog, New fetches a sheet from LC-A, the
            ' selected entry is recorded, and Open launches the fake Excel. Save then stores the
            ' report.
            TestEnv.OnDialogs(Sub(f)
                                  Dim w = CType(f, frmWorkRep)
                                  WorkReportTests.OnDialog(Function(x) TypeOf x Is dlgLCACheckSheet,
                                                           Sub(x)
                                                               Dim d = CType(x, dlgLCACheckSheet)
                                                               d.btnNew.PerformClick()
                                                               listed = CStr(d.ListBox.SelectedItem)
                                                               d.btnOpen.PerformClick()
                                                               If Not d.IsDisposed Then d.Close()
                                                           End Sub)
                                  Check.IsTrue(w.btnCheckS.Visible AndAlso w.btnCheckS.Enabled, "check sheet offered")
                                  w.btnCheckS.PerformClick()
                                  w.btnSave.PerformClick()
                              End Sub)
            ' ShowDialog blocks until the handler's Save has ended the form.
            Forms.frmWorkRep.ShowDialog()
        Finally
            ' Restoring PATH in Finally keeps later tests from finding the fake Excel, even when
            ' this one fails.
            Environment.SetEnvironmentVariable("PATH", oldPath)
            Forms.frmMain.Hide()
        End Try
        ' The fetched sheet is named by equipment, item and today's date. While unsaved it is
        ' listed with a "New-" prefix, and after saving it is kept under the report's ID.
        Dim name As String = "E1010000_002_" & Today.ToString("yyyyMMdd") & ".xls"
        Check.AreEqual("Fuel valve check [E1010000_002_New-" & name & "]", listed, "sheet fetched from LC-A and listed by its title")
        ' MAX(REPORT_ID) for the plan row is the report just saved.
        Dim id As Long = CLng(TestEnv.Scalar("SELECT MAX(REPORT_ID) FROM M_REPORT WHERE SHIP_ID=1 AND EQUIP_CODE='E1010000' AND ITEM_CODE='002'"))
        Check.IsTrue(File.Exists(Path.Combine(glbCheckSPATH, "E1010000_002_" & id & "-" & name)), "sheet kept under the saved report")
        Check.AreEqual("There is a blank or a slip in an input field." & vbCrLf & vbCrLf & "No entry" & vbCrLf & "No entry",
                       TestEnv.Messages.LastOrDefault(), "LC-A's findings shown, up to the first filled row")
        Check.IsTrue(File.Exists(Path.Combine(lca, "Send", name)), "sent to LC-A")
    End Sub
End Class

Public Class OutstandingExportTests
    ''' <summary>
    ''' The viewer's document is exported to PDF inside the handler, and the PDF is then searched as
    ''' raw text, so the checks rely on the strings appearing literally in the file.
    ''' </summary>
    <Test> Public Sub HistoryReportPrintsTheOutstandingChart()
        Dim m = MenuTests.OpenMain(0, "admin")
        Dim pages As Integer = -1
        Dim pdf As String = Path.Combine(glbINIPATH, "history.pdf")
        WorkReportTests.OnDialog(Function(x) TypeOf x Is dlgReportViewer,
                                 Sub(v)
                                     Dim doc = CType(v, dlgReportViewer).arReportView.Document
                                     pages = doc.Pages.Count
                                     Using ex As New DataDynamics.ActiveReports.Export.Pdf.PdfExport()
                                         ex.Export(doc, pdf)
                                     End Using
                                     v.Close()
                                 End Sub)
        m.btnMenuPrv_SBS.PerformClick()
        m.Hide()
        Check.IsTrue(pages > 0, "pages produced")
        Dim text As String = File.ReadAllText(pdf)
        Check.IsTrue(text.Contains("Outstanding Rate") AndAlso text.Contains("Green: Rate<1%"), "outstanding section with its chart legend")
        ' The chart is drawn on a dlgGraphCanvas form, which must be gone once the report has run.
        Check.IsTrue(Not Application.OpenForms.OfType(Of dlgGraphCanvas)().Any(), "chart canvas closed")
    End Sub

    <Test> Public Sub OutstandingViewExportsAnXls()
        Dim m = MenuTests.OpenMain(0, "admin")
        Dim file As String = Path.Combine(glbINIPATH, "os.xls")
        ' Each entry records a sheet, row, column and number, taken from every numeric cell that
        ' does not hold a string on sheets 0 and 1. The saved file must hold these same values as
        ' numeric cells.
        Dim vals As New List(Of Tuple(Of Integer, Integer, Integer, Double))
        Dim active As Integer = -1
        TestEnv.OnDialogs(Sub(f)
                              Dim o = CType(f, frmOutStanding)
                              ' DoEvents lets the form finish filling its sheets before they are
                              ' read.
                              Application.DoEvents()
                              active = o.sprOutStandg.ActiveSheetIndex
                              For s As Integer = 0 To 1
                                  Dim sv = o.sprOutStandg.Sheets(s)
                                  For r As Integer = 0 To sv.RowCount - 1
                                      For c As Integer = 0 To sv.ColumnCount - 1
                                          Dim v = sv.GetValue(r, c)
                                          If v IsNot Nothing AndAlso Not TypeOf v Is String AndAlso IsNumeric(v) Then vals.Add(Tuple.Create(s, r, c, CDbl(v)))
                                      Next
                                  Next
                              Next
                              ' The next dialog whose type lives in System.Windows.Forms, which is
                              ' the save dialog, is answered by TabTests.SaveAs with the target
                              ' file.
                              WorkReportTests.OnDialog(Function(x) x.GetType().Namespace = "System.Windows.Forms", TabTests.SaveAs(file))
                              o.btnSaveExcel.PerformClick()
                              o.btnClose.PerformClick()
                          End Sub)
        ' The export button's column opens the form on the critical sheet (index 1).
        MenuTests.ClickCell(m.sprIEHOS_SBS, 0, COLOUTSTDG_EXP)
        m.Hide()
        Check.AreEqual(1, active, "critical sheet opened by the export button")
        Check.IsTrue(vals.Count > 0, "numbers shown")
        Dim book As IWorkbook
        Using fs As New FileStream(file, FileMode.Open, FileAccess.Read)
            book = WorkbookFactory.Create(fs)
        End Using
        Check.AreEqual(2, book.NumberOfSheets, "both sheets")
        For Each t In vals
            ' A missing row gives Nothing through ?., so the check fails with a message naming
            ' that cell instead of throwing.
            Dim cell = book.GetSheetAt(t.Item1).GetRow(t.Item2)?.GetCell(t.Item3)
            ' The tolerance of 1e-6 allows for rounding of doubles between the sheet and the file.
            Check.IsTrue(cell IsNot Nothing AndAlso cell.CellType = CellType.Numeric AndAlso Math.Abs(cell.NumericCellValue - t.Item4) < 0.000001,
                         String.Format("sheet {0} cell ({1},{2}) = {3}", t.Item1, t.Item2, t.Item3, t.Item4))
        Next
    End Sub
End Class

Public Class BackupRestoreTests
    ''' <summary>
    ''' The handler reaches the FolderBrowserDialog behind the dialog form through the private owner
    ''' field of the nested CommonDialog+DialogForm type. It sets the chosen folder there, then
    ''' answers OK.
    ''' </summary>
    Private Shared Function PickFolder(ByVal folder As String) As Action(Of Form)
        Return Sub(d)
                   Dim fld = GetType(Form).Assembly.GetType("System.Windows.Forms.CommonDialog+DialogForm").GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)
                   DirectCast(fld.GetValue(d), FolderBrowserDialog).SelectedPath = folder
                   d.DialogResult = DialogResult.OK
               End Sub
    End Function

    <Test> Public Sub RestoreBringsTheBackedUpRowsBack()
        Dim m = MenuTests.OpenMain(0, "admin")
        Dim target As String = Path.Combine(glbINIPATH, "backup")
        Directory.CreateDirectory(target)
        ' Three dialogs are answered in order. Yes picks the backup branch, the folder dialog
        ' picks the target, and OK closes the final message.
        TestEnv.OnDialogs(Sub(d) d.DialogResult = DialogResult.Yes, PickFolder(target), Sub(d) d.DialogResult = DialogResult.OK)
        m.btnBkupRest_SBS.PerformClick()
        ' Single requires that the backup made exactly one folder in the target.
        Dim made As String = Directory.GetDirectories(target).Single()
        ' The ship row is changed and the plan row deleted after the backup, so the restore has
        ' something to bring back.
        TestEnv.Exec("UPDATE M_SHIP SET SHIP_NAME='CHANGED' WHERE SHIP_ID=1", "admax_db")
        TestEnv.Exec("DELETE FROM M_PLAN WHERE SHIP_ID=1 AND EQUIP_CODE='E1010000' AND ITEM_CODE='002'")
        ' No picks the restore branch, the folder dialog picks the backup just made, and the two
        ' OKs answer the dialogs that follow.
        TestEnv.OnDialogs(Sub(d) d.DialogResult = DialogResult.No, PickFolder(made), Sub(d) d.DialogResult = DialogResult.OK, Sub(d) d.DialogResult = DialogResult.OK)
        m.btnBkupRest_SBS.PerformClick()
        m.Hide()
        Check.AreEqual("OCEAN PIONEER", CStr(TestEnv.Scalar("SELECT SHIP_NAME FROM M_SHIP WHERE SHIP_ID=1", "admax_db")), "ship row back")
        Check.AreEqual(1L, CLng(TestEnv.Scalar("SELECT COUNT(*) FROM M_PLAN WHERE SHIP_ID=1 AND EQUIP_CODE='E1010000' AND ITEM_CODE='002'")), "plan row back")
    End Sub
End Class
