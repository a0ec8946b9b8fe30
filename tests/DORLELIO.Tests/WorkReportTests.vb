' Work reports (frmWorkRep, mdlWorkRep) and work procedures (frmWorkProc), driven as frmMain opens them.
Public Class WorkReportTests
    ' frmMain on the Short Term Plan with its rows filled (row 0: E1010000/002, 6-monthly fuel valve job).
    Private Shared Sub OpenSTP(Optional ByVal user As String = "admin")
        Check.IsTrue(TestEnv.Start(0, user), "start")
        Forms.frmGuide.Show()
        Forms.frmGuide.btnClose.PerformClick()
        Application.DoEvents()
        setShortTermPlan()
        Forms.frmMain.sprSTP.Sheets(0).ActiveRowIndex = 0
    End Sub

    ' As frmMain.sprSTP_CellClick (report icon, input mode) or btnFreeReport_STP_Click opens the report.
    Private Shared Function OpenReport(ByVal type As Integer, ByVal act As Action(Of frmWorkRep)) As DialogResult
        glbWorkRepOpenMode = REPORT_STP
        glbWorkRepOpenEvent = 1
        glbWorkReportType = type
        TestEnv.OnDialogs(Sub(f) act(CType(f, frmWorkRep)))
        Dim r = Forms.frmWorkRep.ShowDialog()
        Forms.frmMain.Hide()
        Return r
    End Function

    <Test> Public Sub StandardReportSavesAndMovesThePlan()
        OpenSTP()
        Dim wk As Date = Today.AddDays(-5)
        Forms.frmMain.dtpWorkDate_STP.Value = wk
        Dim res = OpenReport(0, Sub(f)
                                    Check.AreEqual("E1010000", f.txtlEquipCode_RM.Text, "equipment of the row")
                                    f.txtShipsComment_RM.Text = "valves cleaned"
                                    f.btnSave.PerformClick()
                                End Sub)
        Console.WriteLine(String.Join(" / ", TestEnv.Messages))
        Check.AreEqual(DialogResult.OK, res, "saved and closed")
        Check.AreEqual(1L, CLng(TestEnv.Scalar("SELECT COUNT(*) FROM M_REPORT WHERE EQUIP_CODE='E1010000' AND ITEM_CODE='002' AND SHIP_ID=1 AND REPORT_TYPE='R' AND SHIPS_COMMENT='valves cleaned' AND WORK_DATE='" & wk.ToString("yyyy-MM-dd") & "'")), "M_REPORT row")
        Check.AreEqual(wk, CDate(TestEnv.Scalar("SELECT LAST_DATE_S FROM M_PLAN WHERE SHIP_ID=1 AND EQUIP_CODE='E1010000' AND ITEM_CODE='002'")).Date, "last done")
        Check.AreEqual(wk.AddMonths(6), CDate(TestEnv.Scalar("SELECT DUE_DATE_S FROM M_PLAN WHERE SHIP_ID=1 AND EQUIP_CODE='E1010000' AND ITEM_CODE='002'")).Date, "next due")
    End Sub
End Class
