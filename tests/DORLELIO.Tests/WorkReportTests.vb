Public Class WorkReportTests
    <Test> Public Sub Probe()
        Check.IsTrue(TestEnv.Start(0, "admin"), "start")
        Forms.frmGuide.Show()
        Forms.frmGuide.btnClose.PerformClick()
        Application.DoEvents()
        Console.WriteLine("INIT_DEPT=" & glbAppInfo.INIT_DEPT & " SYSMODE=" & glbAppInfo.SYSMODE & " tab=" & Forms.frmMain.tabMain.SelectedIndex)
        setShortTermPlan()
        With Forms.frmMain.sprSTP.Sheets(0)
            Console.WriteLine("rows=" & .RowCount & " cols=" & .ColumnCount)
            For r = 0 To .RowCount - 1
                Dim s = ""
                For c = 0 To 16 : s &= c & "=" & Convert.ToString(.GetValue(r, c)) & "|" : Next
                Console.WriteLine(s)
            Next
        End With
        Forms.frmMain.Hide()
    End Sub
End Class
