Imports System.Reflection

Public Class TabProbe
    <Test> Public Sub Probe()
        Forms.frmMain = Nothing
        Check.IsTrue(TestEnv.Start(0, "admin"), "start")
        Forms.frmGuide.Show()
        Forms.frmGuide.btnClose.PerformClick()
        Application.DoEvents()
        Dim m = Forms.frmMain
        Console.WriteLine("INIT_DEPT={0} pages={1}", glbAppInfo.INIT_DEPT, m.tabMain.TabPages.Count)
        m.tabMain.SelectedIndex = 1
        Application.DoEvents()
        Dim sv = m.sprLTP.Sheets(0)
        Console.WriteLine("LTP rows {0} mark={1} 1Y={2}", sv.RowCount, m.lblMarkDD_LTP.Text, m.opt1Y_LTP.Checked)
        For r = 0 To sv.RowCount - 1
            Dim s = ""
            For c = 0 To 27 : s &= "|" & CStr(If(sv.GetValue(r, c), "")) : Next
            Console.WriteLine(s)
        Next
        m.optNext1Y_LTP.Checked = True
        Application.DoEvents()
        For r = 0 To sv.RowCount - 1
            Dim s = ""
            For c = 1 To 2 : s &= "|" & CStr(If(sv.GetValue(r, c), "")) : Next
            For c = 15 To 27 : s &= "|" & CStr(If(sv.GetValue(r, c), "")) : Next
            Console.WriteLine(s)
        Next
        Console.WriteLine("upd visible {0} enabled {1}", m.btnUpdatePlan_LTP.Visible, m.btnUpdatePlan_LTP.Enabled)
        m.Hide()
        Forms.frmMain = Nothing
    End Sub
End Class
