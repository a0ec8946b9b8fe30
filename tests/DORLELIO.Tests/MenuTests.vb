Imports System.Reflection
Imports System.Drawing
Imports FarPoint.Win.Spread

' The main window's menu page (frmMain.2.vb, frmMain.3.vb, mdlMenuTab*.vb) in the three modes: rights, ship list and
' ship jobs, fleet/outstanding views, exchange folder, backup, run-hour report, master maintenance.
Public Class MenuTests

    ' Starts the program as its guide does (frmGuide -> frmMain) with a fresh main window.
    Friend Shared Function OpenMain(ByVal mode As Integer, ByVal user As String) As frmMain
        Forms.frmMain = Nothing
        Check.IsTrue(TestEnv.Start(mode, user), "start succeeds")
        Forms.frmGuide.Show()
        Forms.frmGuide.btnClose.PerformClick()
        Application.DoEvents()
        Return Forms.frmMain
    End Function

    ' A mouse click on a cell of a sheet (raises CellClick, LeaveCell, ButtonClicked as a user's click does).
    Friend Shared Sub ClickCell(ByVal spr As FpSpread, ByVal row As Integer, ByVal col As Integer)
        Dim r As Rectangle = CType(GetType(FpSpread).GetMethod("CellBounds", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(spr, New Object() {row, col}), Rectangle)
        Check.IsTrue(Not r.IsEmpty, "cell " & row & "," & col & " on screen")
        Dim down As MethodInfo = GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance)
        down.Invoke(spr, New Object() {New MouseEventArgs(MouseButtons.Left, 1, r.X + 3, r.Y + 3, 0)})
        Application.DoEvents()
    End Sub

    <Test> Public Sub Explore()
        Dim f = OpenMain(1, "admin")
        Console.WriteLine("rows=" & f.sprSHIP_HQS.Sheets(0).RowCount & " active=" & f.sprSHIP_HQS.Sheets(0).ActiveRowIndex)
        ClickCell(f.sprSHIP_HQS, 1, 1)
        Console.WriteLine("ship=" & glbAppInfo.SHIP_CODE & " ini=" & GetINIValue("SYSTEM", "SHIPNO", ""))
        f.Hide()
    End Sub
End Class
