Imports System.Reflection

' Menu page jobs beyond the ship list: export/import through the exchange folder PATH/SERVER (mdlMenuTab.ExchangeServer.vb; the
' .mdb archive itself can't be made here), backup (BackupLib), run-hour report (dlgRunHReport), master maintenance.
Public Class MenuJobTests

    Private Shared Function TempDir(ByVal name As String) As String
        ' Makes a folder under glbINIPATH, keeping it if it exists, and returns its path.
        Dim d As String = Path.Combine(glbINIPATH, name)
        Directory.CreateDirectory(d)
        Return d
    End Function

    ' Status column of the work-report exchange history, row by row.
    Private Shared Function Statuses(ByVal f As frmMain) As String
        ' Joins the STATUS column of each row with commas; an empty grid gives an empty string.
        Dim sh = f.sprIEHWR_SBS.Sheets(0)
        Return String.Join(",", Enumerable.Range(0, sh.RowCount).Select(Function(r) CStr(sh.GetValue(r, COLUMNS_TAB_WR_IMP_EXP_HISTORY.STATUS))))
    End Function

    <Test> Public Sub ExportRefusedWithoutServerOrPlanUpdate()
        Dim f = MenuTests.OpenMain(0, "admin")
        ' The exchange folder setting points to a folder that does not exist.
        SetINIValue("PATH", "SERVER", Path.Combine(glbINIPATH, "no-server"))
        ' With the auto-export flag, the missing folder stops the export before anything is
        ' written to Temp.
        glbAutoExpFlg = True
        f.btnEXP_SBS.PerformClick()
        Check.IsTrue(TestEnv.Messages.Last().Contains("exchange server is not available"), "auto export refused without the exchange folder")
        Check.IsTrue(Not Directory.Exists(Path.Combine(glbINIPATH, "Temp")), "nothing exported")
        glbAutoExpFlg = False
        ' Without the flag, the export is refused for the due plan update instead.
        f.btnEXP_SBS.PerformClick()
        Check.IsTrue(TestEnv.Messages.Last().Contains("update the 'Original Plan'"), "export refused while the plan update is due (OPTION_FLAG5)")
        f.Hide()
    End Sub

    <Test> Public Sub HistoryShowsTheExchangeStatus()
        Dim server As String = Nothing
        ' The exchange folder and the auto-export flag are set in the action handed to
        ' MenuTests.OpenMain.
        Dim f = MenuTests.OpenMain(0, "admin", Sub()
                                                   server = TempDir("server")
                                                   SetINIValue("PATH", "SERVER", server)
                                                   glbAutoExpFlg = True
                                               End Sub)
        Dim auto As String = TempDir("Auto")
        Dim archive As String = Path.Combine(auto, "PMSC_SBS_OPR_Engine_261101-1130.cmx")
        File.WriteAllText(archive, "zip")
        ' ExportNotice copies the archive to the SBS subfolder of the exchange folder and writes
        ' the notice text beside it as a .txt with the same base name.
        ExportNotice(archive, "OPR engine data", auto, glbAppInfo.SYSMODE)
        Dim sent As String = Path.Combine(server, "SBS", "PMSC_SBS_OPR_Engine_261101-1130")
        Check.IsTrue(File.Exists(sent & ".cmx") AndAlso File.ReadAllText(sent & ".txt") = "OPR engine data", "archive and notice on the exchange folder")
        ' The newest history row, by SERIAL, of ship 1's engine department carries the base name
        ' as SendID.
        Check.AreEqual("PMSC_SBS_OPR_Engine_261101-1130", CStr(TestEnv.Scalar("SELECT SendID FROM T_WR_IMP_EXP_HISTORY WHERE SHIP_ID=1 AND DEPT_CODE='E' ORDER BY SERIAL DESC LIMIT 1")), "SendID on the newest export")
        SetImpExpHistory_WR()
        ' Without a status file from the receiver, the row shows Sent.
        Check.AreEqual(1, Statuses(f).Split(","c).Count(Function(s) s = "Sent"), "sent, not yet imported")
        ' A .sts file beside the archive holds the receiver's status and a time; ImportError is
        ' shown as Import error.
        File.WriteAllText(sent & ".sts", "ImportError,2026/12/01 10:00:00")
        SetImpExpHistory_WR()
        Check.IsTrue(Statuses(f).Contains("Import error"), "receiver's failed import")
        ' STS_OK_IMPORT_SBS turns the row to Imported, and no row is left as Sent.
        File.WriteAllText(sent & ".sts", "STS_OK_IMPORT_SBS,2026/12/01 10:00:00")
        SetImpExpHistory_WR()
        Check.IsTrue(Statuses(f).Contains("Imported") AndAlso Not Statuses(f).Contains("Sent"), "receiver's import")
        ' export.info: only an archive of the other side for this ship is taken in
        Dim info As String = TempDir("Temp")
        ' The notice text starts with the ship code and the department.
        Check.IsTrue(SetExportInfo(Now).StartsWith("OPR Engine data exported"), "notice text")
        ' The check expects false before any export.info is written into the folder.
        Check.IsTrue(Not chkExportInfo(info), "own export not taken in")
        ' An archive written at SYSMODE 1 for ship OPR is taken in by this mode 0 session; PST is
        ' another ship and is refused.
        File.WriteAllLines(Path.Combine(info, "export.info"), {"SYSMODE=1", "SHIP_CODE=OPR"})
        Check.IsTrue(chkExportInfo(info), "head office archive for OPR")
        File.WriteAllLines(Path.Combine(info, "export.info"), {"SYSMODE=1", "SHIP_CODE=PST"})
        Check.IsTrue(Not chkExportInfo(info), "archive for another ship")
        f.Hide()
    End Sub

    <Test> Public Sub ImportTakesTheNewestArchiveOnce()
        Dim box As String = Nothing
        Dim f = MenuTests.OpenMain(1, "admin", Sub()
                                                   ' Setup action: ship 1's SYSTEM_FLAG10 is cleared,
                                                   ' SHIPDISP MODE is set to 0, and archives are placed
                                                   ' in the SBS folder of the exchange folder.
                                                   TestEnv.Exec("UPDATE M_SHIP SET SYSTEM_FLAG10=0 WHERE SHIP_ID=1", "admax_db")
                                                   SetINIValue("SHIPDISP", "MODE", "0")
                                                   box = TempDir(Path.Combine("server", "SBS"))
                                                   SetINIValue("PATH", "SERVER", Path.GetDirectoryName(box))
                                                   ' Three archives with write times 3 days ago, 1 day
                                                   ' ago and 1 day ahead: age starts at -3 and grows by
                                                   ' 2 for each archive.
                                                   Dim age As Integer = -3
                                                   For Each n In {"260901-0930", "261001-1031", "261101-1130"}
                                                       Dim a As String = Path.Combine(box, "PMSC_SBS_OPR_Engine_" & n & ".cmx")
                                                       File.WriteAllText(a, "zip")
                                                       File.SetLastWriteTime(a, Now.AddDays(age))
                                                       age += 2
                                                   Next
                                                   glbAutoImpFlg = True
                                               End Sub)
        ' Ship OPR in row 0 shows the waiting mark, the same text as lblMarkOD_LTP.
        Check.AreEqual(f.lblMarkOD_LTP.Text, CStr(f.sprSHIP_HQS.Sheets(0).GetValue(0, COLUMNS_TAB_SHIP.MARK_AUTOIMPEXP)), "OPR marked: import waiting")
        Check.AreEqual("", CStr(f.sprSHIP_HQS.Sheets(0).GetValue(1, COLUMNS_TAB_SHIP.MARK_AUTOIMPEXP)), "PST: nothing waiting")
        Dim code As String = ""
        ' The archive timed one day ahead is skipped, so the one from a day ago is the newest; its
        ' base name comes back in code, and separators are turned to / for the comparison.
        Check.AreEqual(Path.Combine(box, "PMSC_SBS_OPR_Engine_261001-1031.cmx"), getNewestInfo("OPR", 1, code).Replace("\", "/"), "newest archive not in the future")
        ' Department 0 has no archive.
        Check.AreEqual("", getNewestInfo("OPR", 0, ""), "no deck archive")
        ' Registering the result writes a .sts for the sender whose text starts with the status
        ' name.
        Check.IsTrue(RegistImportResult(code, ExchangeDataAccessLib.DataStatus.STS_OK_IMPORT_SBS), "result registered")
        Check.IsTrue(File.ReadAllText(Path.Combine(box, code & ".sts")).StartsWith("STS_OK_IMPORT_SBS,"), "result file for the sender")
        ' After the import, the same archive and older ones are no longer offered, and the future
        ' one is still left out.
        Check.AreEqual("", getNewestInfo("OPR", 1, code), "imported archive and older ones not taken again")
        ' Rereading the marks clears OPR's.
        SetImportDataMark()
        Check.AreEqual("", CStr(f.sprSHIP_HQS.Sheets(0).GetValue(0, COLUMNS_TAB_SHIP.MARK_AUTOIMPEXP)), "mark cleared")
        ' The import button then finds nothing to import.
        f.btnIMP_HQS.PerformClick()
        Check.IsTrue(TestEnv.Messages.Last().Contains("Import data was not found"), "import stops: nothing waiting")
        f.Hide()
    End Sub

    <Test> Public Sub BackupWritesTheDump()
        Dim f = MenuTests.OpenMain(0, "admin")
        Dim target As String = TempDir("backup")
        ' Three answers: Yes to the confirmation, the folder choice, and OK to the result message.
        TestEnv.OnDialogs(Sub(d) d.DialogResult = DialogResult.Yes,
                          Sub(d)
                              ' The folder browser runs as an internal dialog form; its private
                              ' owner field gives the FolderBrowserDialog, so the test can set the
                              ' target folder.
                              Dim fld = GetType(Form).Assembly.GetType("System.Windows.Forms.CommonDialog+DialogForm").GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)
                              DirectCast(fld.GetValue(d), FolderBrowserDialog).SelectedPath = target
                              d.DialogResult = DialogResult.OK
                          End Sub,
                          Sub(d) d.DialogResult = DialogResult.OK)
        f.btnBkupRest_SBS.PerformClick()
        ' Exactly one backup folder is made, named from the title followed by _SMP_OPR_.
        Dim made = Directory.GetDirectories(target)
        Check.AreEqual(1, made.Length, "one backup folder")
        Check.IsTrue(Path.GetFileName(made(0)).StartsWith(glbAppInfo.TITLE & "_SMP_OPR_"), "named by title, company and ship")
        Dim dump As String = File.ReadAllText(Path.Combine(made(0), "backup.sql"))
        ' backup.sql holds table definitions and data from both databases: M_SHIP with its ship
        ' name, and M_PLAN.
        Check.IsTrue(dump.Contains("CREATE TABLE `M_SHIP`") AndAlso dump.Contains("OCEAN PIONEER") AndAlso dump.Contains("`M_PLAN`"), "both databases dumped")
        Check.IsTrue(File.Exists(Path.Combine(made(0), "PMSC.ini")), "settings saved")
        f.Hide()
    End Sub

    <Test> Public Sub RunHourReportTakesTheShipsWorkData()
        Dim wd As String = Nothing
        Dim f = MenuTests.OpenMain(0, "admin", Sub()
                                                   TestEnv.Exec("UPDATE M_OPTION SET OPTION_FLAG11=1", "admax_db")
                                                   ' OPTION_FLAG11=1 and a work-data folder with one
                                                   ' XML per ship, OPR and PST, each carrying a year, a
                                                   ' month and an ME1 run hour of 12.5 for day 3.
                                                   wd = TempDir("wd")
                                                   SetINIValue("PATH", "WD", wd)
                                                   For Each s In {"OPR", "PST"}
                                                       File.WriteAllText(Path.Combine(wd, s & ".xml"), "<report><id>運転日報</id><comboField id=""SHIP_CODE"">" & s & "</comboField>" &
                                                           "<editField id=""year"">2026</editField><editField id=""month"">11</editField><editField id=""ME1-runhour_3"">12.5</editField></report>")
                                                   Next
                                               End Sub)
        ' The report name is built from the ship code and the XML's year and month, under the
        ' ship's Report folder of DB_PATH without its trailing backslash; a file left from an
        ' earlier run is deleted.
        Dim rep As String = Path.Combine(glbAppInfo.DB_PATH.TrimEnd("\"c), "SMP", "OPR", "Report", "RunHoursReport-OPR-202611.xml")
        If File.Exists(rep) Then File.Delete(rep)
        ' since is one second back, so a PDF printed during this test is newer than it.
        Dim month As String = "", hours As Object = Nothing, shown As String = "", since = Date.Now.AddSeconds(-1)
        TestEnv.OnDialogs(Sub(d)
                              ' Inside the run-hour dialog, the month label at cell (1,7) and the
                              ' hours at cell (7,1) are read; any other form Print opens is
                              ' answered by its accept button or closed, and its type name is
                              ' kept.
                              Dim r = DirectCast(d, dlgRunHReport)
                              month = CStr(r.sprRunHRep.Sheets(0).GetValue(1, 7)) : hours = r.sprRunHRep.Sheets(0).GetValue(7, 1)
                              WorkReportTests.OnDialog(Function(x) x IsNot r, Sub(p)
                                                                                 shown = p.GetType().Name
                                                                                 If p.AcceptButton Is Nothing Then p.Close() Else CType(p.AcceptButton, Button).PerformClick()
                                                                             End Sub)
                              r.btnPrint.PerformClick()
                              r.btnClose.PerformClick()
                          End Sub)
        f.btnRunHRep_SBS.PerformClick()
        ' Print must not open a print preview.
        Check.IsTrue(shown <> "PrintPreviewDialog", "Print (Preview False) opens no preview, got " & shown)
        Check.IsTrue(ReportViewerTests.PrintedPdf(since) <> "", "Print sends the report to the printer")
        ' Only this ship's XML is moved into its report folder; the other ship's file stays.
        Check.IsTrue(File.Exists(rep) AndAlso Not File.Exists(Path.Combine(wd, "OPR.xml")), "this ship's file moved to its report folder")
        Check.IsTrue(File.Exists(Path.Combine(wd, "PST.xml")), "other ship's file left")
        Check.AreEqual("2026年11月", month, "month shown")
        Check.AreEqual(12.5, CDbl(hours), "ME1 run hours of the 3rd")
        File.Delete(rep)
        ' In mode 2 the run-hour button checks the work-data folder and refuses a missing one.
        f = MenuTests.OpenMain(2, "admin", Sub()
                                               TestEnv.Exec("UPDATE M_OPTION SET OPTION_FLAG11=1", "admax_db")
                                               SetINIValue("PATH", "WD", Path.Combine(glbINIPATH, "no-wd"))
                                           End Sub)
        f.btnRunHRep_PICS.PerformClick()
        Check.IsTrue(TestEnv.Messages.Last().Contains("FTP folder isn't found"), "PICS: missing work-data folder refused")
        f.Hide()
    End Sub

    <Test> Public Sub MasterMaintenanceRunsAndReloadsTheShips()
        Dim f = MenuTests.OpenMain(1, "admin", Sub() SetINIValue("SHIPDISP", "MODE", "0"))
        Dim script As String = Path.Combine(Application.StartupPath, "mm_test.sh")
        ' The script renames ship 1 in the database given as its first argument, so a reread ship
        ' list shows the change.
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "mysql -h127.0.0.1 -udorlelio -pdorlelio ""$1"" -e ""UPDATE M_SHIP SET SHIP_NAME='OCEAN PIONEER X' WHERE SHIP_ID=1""" & vbLf)
        ' Made executable so it can be started as a program.
        TestEnv.Run("chmod", "+x " & script)
        Try
            f.btnMasterDC.Visible = True  ' hidden in HQS by setMainMenuTab ([#1299]); the handler is what it runs
            ' EXE holds the program, which lies in StartupPath, and its argument, separated by a
            ' space.
            SetINIValue("MasterMainte", "EXE", "mm_test.sh admax_db")
            f.btnMasterDC.PerformClick()
            Check.AreEqual("OCEAN PIONEER X", CStr(f.sprSHIP_HQS.Sheets(0).GetValue(0, COL_SHIP_NAME)), "ship list reread after the program ends")
            ' Once the program has ended, the main window is enabled and glbprocNo is back to 0.
            Check.IsTrue(f.Enabled AndAlso glbprocNo = 0, "main window back")
            ' A program without an argument is refused.
            SetINIValue("MasterMainte", "EXE", "mm_test.sh")
            f.btnMasterDC.PerformClick()
            Check.IsTrue(TestEnv.Messages.Last().Contains("Please check 'PMSC.ini'"), "EXE without argument refused")
            TestEnv.Messages.Clear()
            ' A program that does not exist is refused with the same message.
            SetINIValue("MasterMainte", "EXE", "missing.exe x")
            f.btnMasterDC.PerformClick()
            Check.IsTrue(TestEnv.Messages.Last().Contains("Please check 'PMSC.ini'"), "missing program refused")
        Finally
            ' Finally removes the script and hides the main form even when a check throws.
            File.Delete(script)
            f.Hide()
        End Try
    End Sub
End Class
