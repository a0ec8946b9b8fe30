' The program's start (mdlSubMain): settings, login against M_PERSON, the current ship; then frmGuide and Forms.frmMain.
Public Class StartTests
    <Test> Public Sub LogsInWithRightsAndShip()
        Check.IsTrue(TestEnv.Start(0, "approver"), "start succeeds")
        ' CInt turns the stored authority into an Integer so it can equal the boxed 3.
        Check.AreEqual(3, CInt(glbAppInfo.AUTHOR), "authority of approver")
        Check.AreEqual("OPR", glbAppInfo.SHIP_CODE, "first ship")
        Check.AreEqual(1, CInt(glbCompanyID), "company")
    End Sub

    <Test> Public Sub WrongPasswordIsRefused()
        Check.IsTrue(Not TestEnv.Start(0, "admin", "wrong"), "start refused")
        Check.IsTrue(TestEnv.Messages.Any(Function(m) m.Contains("incorrect")), "user told")
    End Sub

    <Test> Public Sub HeadOfficeKeepsTheShipOfTheSettings()
        ' Ship 2 is renamed so it sorts first by name, so only taking the ship number from the
        ' settings yields OPR.
        TestEnv.Exec("UPDATE M_SHIP SET SHIP_NAME='AAA' WHERE SHIP_ID=2", "admax_db")
        Check.IsTrue(TestEnv.Start(1, "admin"), "start succeeds")
        Check.AreEqual("OPR", glbAppInfo.SHIP_CODE, "SHIPNO=1 of PMSC.ini, not the first by name")
    End Sub

    <Test> Public Sub GuideOpensTheMainWindowWithTheShipList()
        Check.IsTrue(TestEnv.Start(0, "admin"), "start succeeds")
        Forms.frmGuide.Show()
        Forms.frmGuide.btnClose.PerformClick()
        ' Closing the guide is what shows the main window; DoEvents lets the queued window
        ' messages run before Visible is read.
        Application.DoEvents()
        Check.IsTrue(Forms.frmMain.Visible, "main window shown")
        ' Row 0, column 2 of the ship grid holds the code of the first listed ship.
        Check.AreEqual("OPR", CStr(Forms.frmMain.sprSHIP_SBS.Sheets(0).Cells(0, 2).Value), "ship list")
        ' The window is only hidden here; the next TestEnv.Start sets the instance to Nothing
        ' anyway.
        Forms.frmMain.Hide()
    End Sub
End Class
