Imports System.Reflection
Imports FarPoint.Win.Spread

' The main window's menu page (frmMain.ShipList.vb, frmMain.MenuPlans.vb, mdlMenuTab.vb) in the three modes: rights, ship list,
' ship switch, ship add/modify/delete, fleet outstanding and outstanding views. Exchange, backup, run-hour report
' and master maintenance are in MenuJobTests.vb.
Public Class MenuTests

    ' Starts the program as its guide does (frmGuide -> frmMain) with a fresh main window; prepare runs before the guide.
    Friend Shared Function OpenMain(ByVal mode As Integer, ByVal user As String, Optional ByVal prepare As Action = Nothing) As frmMain
        ' Clearing the shared window makes the guide's close build a new main window, so no tab,
        ' ship list or button state from an earlier test carries over.
        Forms.frmMain = Nothing
        Check.IsTrue(TestEnv.Start(mode, user), "start succeeds")
        ' prepare runs after the environment has started but before the main window loads, so any
        ' database row or INI value it changes is what the window reads as it fills its menu and
        ' lists.
        If prepare IsNot Nothing Then prepare()
        Forms.frmGuide.Show()
        ' Closing the guide is what opens the main window, and DoEvents lets the queued load and
        ' layout messages run before the window is handed back to the test.
        Forms.frmGuide.btnClose.PerformClick()
        Application.DoEvents()
        Return Forms.frmMain
    End Function

    ' A left mouse click on a cell, as a user gives it (CellClick, LeaveCell, ButtonClicked).
    Friend Shared Sub ClickCell(ByVal spr As FpSpread, ByVal row As Integer, ByVal col As Integer)
        ' CellBounds is not public on FpSpread, so it is reached by reflection. It gives the
        ' cell's rectangle in the control's own coordinates, and the next check treats an empty
        ' rectangle as a cell that is not on screen.
        Dim r As Rectangle = CType(GetType(FpSpread).GetMethod("CellBounds", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(spr, New Object() {row, col}), Rectangle)
        Check.IsTrue(Not r.IsEmpty, "cell " & row & "," & col & " on screen")
        ' OnMouseDown is protected on Control, so it is also invoked by reflection. This sends the
        ' press through the spread's own mouse handling, so its handlers run as they do for a real
        ' click. The point 3 pixels in from the cell's top-left corner keeps the press inside that
        ' cell.
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(spr, New Object() {New MouseEventArgs(MouseButtons.Left, 1, r.X + 3, r.Y + 3, 0)})
        ' DoEvents lets the handlers and any repaint the click queued finish before the caller
        ' checks the result.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Joins column c of the first sheet from top to bottom with commas. For example, rows OPR and
    ''' PST give "OPR,PST", an empty sheet gives "", and an empty cell gives an empty item because
    ''' CStr(Nothing) is "".
    ''' </summary>
    Private Shared Function Col(ByVal spr As FpSpread, ByVal c As Integer) As String
        Dim sh = spr.Sheets(0)
        Return String.Join(",", Enumerable.Range(0, sh.RowCount).Select(Function(r) CStr(sh.GetValue(r, c))))
    End Function

    ''' <summary>
    ''' Each OpenMain builds a fresh window for one mode and user, so the button states of the three
    ''' modes are checked in turn. By the messages, mode 0 is SBS, mode 1 is HQS and mode 2 is PICS.
    ''' </summary>
    <Test> Public Sub MenuButtonsFollowAuthority()
        Dim f = OpenMain(0, "admin")
        Check.IsTrue(f.btnInpWR_SBS.Enabled AndAlso f.btnEXP_SBS.Enabled AndAlso f.btnPassWD_SBS.Enabled AndAlso f.btnBkupRest_SBS.Enabled, "SBS admin: input, export, password, backup")
        Check.IsTrue(Not f.btnModMI_SBS.Enabled, "SBS: modify off by OPTION_FLAG7=0")
        ' The plan update and approve buttons follow the state of the test data, not the user's
        ' rights, so these two checks rely on the seeded last-update rows.
        Check.IsTrue(f.btnUpdLTP_SBS.Enabled, "SBS: plan update due (last update in April)")
        f = OpenMain(0, "viewer")
        Check.IsTrue(f.btnChkSTP_SBS.Enabled, "SBS viewer: check")
        Check.IsTrue(Not (f.btnInpWR_SBS.Enabled OrElse f.btnEXP_SBS.Enabled OrElse f.btnIMP_SBS.Enabled OrElse f.btnBkupRest_SBS.Enabled), "SBS viewer: no input, exchange or backup")
        f = OpenMain(1, "approver")
        Check.IsTrue(f.btnCfmWR_HQS.Enabled AndAlso f.btnCtrl_HQS.Enabled AndAlso Not f.btnPassWD_HQS.Enabled, "HQS approver: confirm and settings, no password")
        Check.IsTrue(Not f.btnApvLTP_HQS.Enabled, "HQS: nothing to approve (last update approved)")
        Check.IsTrue(Not f.btnShipModify.Visible AndAlso Not f.btnMasterDC.Visible, "HQS approver: no ship maintenance")
        f = OpenMain(2, "input")
        Check.IsTrue(f.btnInpWR_PICS.Enabled AndAlso f.btUpdRH_PICS.Enabled, "PICS input: report and run hours")
        Check.IsTrue(Not (f.btnApvWR_PICS.Enabled OrElse f.btnUpdLTP_PICS.Enabled OrElse f.btnCtrl_PICS.Enabled), "PICS input: no approve, plan update or settings")
        ' Only the last window is hidden, because each earlier one was dropped when the next
        ' OpenMain cleared the shared window.
        f.Hide()
    End Sub

    <Test> Public Sub SbsMenuFitsTheWindowAndOffersUpload()
        Dim f = OpenMain(0, "admin")
        ' The department group and the end button must both lie within Panel2's client height, so
        ' nothing at the bottom of the SBS menu is cut off.
        Check.IsTrue(f.grpDEPT_SBS.Bottom <= f.Panel2.ClientSize.Height AndAlso f.btnEnd_SBS.Bottom <= f.Panel2.ClientSize.Height, "department, print and end within the window")
        ' Column 9 of the SBS ship sheet is the Sel column.
        Check.IsTrue(TypeOf f.sprSHIP_SBS.Sheets(0).Columns(9).CellType Is CellType.CheckBoxCellType, "Sel is a check box")
        Dim opened As String = Nothing
        ' The handler takes the next dialog shown, records its name and closes it, so the Upload
        ' click returns instead of waiting on a modal dialog.
        TestEnv.OnDialogs(Sub(d)
                              opened = d.Name
                              d.Close()
                          End Sub)
        f.btnUpload.PerformClick()
        Check.AreEqual("dlgFtpSend", opened, "Upload opens the FTP dialog")
        f.Hide()
    End Sub

    <Test> Public Sub ShipListFollowsMode()
        Dim f = OpenMain(0, "admin")
        Check.AreEqual("OPR", Col(f.sprSHIP_SBS, COL_SHIP_ABR), "SBS: only the first ship by name")
        ' ship 1's SYSTEM_FLAG10 is cleared before the window loads, so the PICS list, which
        ' leaves out unflagged ships, shows PST alone.
        f = OpenMain(2, "admin", Sub() TestEnv.Exec("UPDATE M_SHIP SET SYSTEM_FLAG10=0 WHERE SHIP_ID=1", "admax_db"))
        Check.AreEqual("PST", Col(f.sprSHIP_PICS, COL_SHIP_ABR), "PICS: ships without SYSTEM_FLAG10 left out")
        ' SHIPDISP/MODE 0 makes HQS open on all ships, and SEL names PST as the only selected ship
        ' for the switch below.
        f = OpenMain(1, "admin", Sub()
                                     SetINIValue("SHIPDISP", "MODE", "0")
                                     SetINIValue("SHIPDISP", "SEL", "PST")
                                 End Sub)
        Check.AreEqual("OPR,PST", Col(f.sprSHIP_HQS, COL_SHIP_ABR), "HQS: all ships")
        ' Setting Checked runs the radio's handler, which reloads the list with only the selected
        ' ships. Since OPR is no longer listed, the current ship moves to PST, and MODE 1 and
        ' SHIPNO 2 are written to the INI.
        f.rbtnSHIPdisp2_HQS.Checked = True
        Check.AreEqual("PST", Col(f.sprSHIP_HQS, COL_SHIP_ABR), "HQS selected ships: only those of SHIPDISP/SEL")
        Check.AreEqual("PST", glbAppInfo.SHIP_CODE, "current ship moved to a selected one")
        Check.AreEqual("1,2", GetINIValue("SHIPDISP", "MODE", "") & "," & GetINIValue("SYSTEM", "SHIPNO", ""), "display mode and ship saved")
        f.Hide()
    End Sub

    <Test> Public Sub SwitchingShipPersistsAndReloads()
        ' The flag change on ship 1 comes before load. The checks that follow expect OPR with
        ' import open and PST with exchange closed.
        Dim f = OpenMain(1, "admin", Sub() TestEnv.Exec("UPDATE M_SHIP SET SYSTEM_FLAG10=0 WHERE SHIP_ID=1", "admax_db"))
        Check.AreEqual(2, f.sprIEHWR_HQS.Sheets(0).RowCount, "OPR engine exchange history")
        Check.IsTrue(f.btnIMP_HQS.Enabled, "OPR: import open")
        ' In the list, row 0 is OPR and row 1 is PST. The click on row 1 switches the current
        ' ship, saves SYSTEM/SHIPNO and reloads PST's exchange history, which has one row against
        ' OPR's two.
        ClickCell(f.sprSHIP_HQS, 1, 1)
        Check.AreEqual("PST", glbAppInfo.SHIP_CODE, "current ship")
        Check.AreEqual("2", GetINIValue("SYSTEM", "SHIPNO", ""), "SYSTEM/SHIPNO")
        Check.AreEqual(1, f.sprIEHWR_HQS.Sheets(0).RowCount, "PST engine exchange history")
        Check.IsTrue(Not f.btnIMP_HQS.Enabled AndAlso Not f.btnEXP_HQS.Enabled AndAlso f.tabIEH_HQS.SelectedIndex = 1, "PST has data check: exchange closed")
        ' The press on OPR's Sel box unticks it. SHIPDISP/SEL is then rewritten from the rows
        ' still ticked, which leaves only PST.
        ClickCell(f.sprSHIP_HQS, 0, COLSHIP_SELCHK)
        Check.AreEqual("PST", GetINIValue("SHIPDISP", "SEL", ""), "unticked OPR left out of SHIPDISP/SEL")
        Check.IsTrue(Not CBool(f.sprSHIP_HQS.Sheets(0).GetValue(0, COLSHIP_SELCHK)), "OPR's box stays empty")
        ' Switching to selected ships after that shows PST alone, which shows that the untick was
        ' saved before the reload.
        f.rbtnSHIPdisp2_HQS.Checked = True
        Check.AreEqual("PST", Col(f.sprSHIP_HQS, COL_SHIP_ABR), "Selected Ships: the ticked ship alone")
        f.Hide()
    End Sub

    <Test> Public Sub ShipAddAndModifyThroughEditForm()
        Dim f = OpenMain(1, "admin", Sub() SetINIValue("SHIPDISP", "MODE", "0"))
        f.btnShipAppend.Visible = True  ' setMainMenuTab hides it for every authority; the handler is what it runs
        ' The handler presses OK twice. The first press uses "opr" and is refused as a duplicate
        ' of OPR although it was typed in lower case. The second uses "nhp", which is stored as
        ' NHP, so the code is upper-cased both before the duplicate check and before saving.
        TestEnv.OnDialogs(Sub(d)
                              Dim e = DirectCast(d, frmShipEdit)
                              e.txtName.Text = "NEW HOPE" : e.txtCode.Text = "opr"
                              e.btnOK.PerformClick()
                              e.txtCode.Text = "nhp"
                              e.btnOK.PerformClick()
                          End Sub)
        f.btnShipAppend.PerformClick()
        Check.IsTrue(TestEnv.Messages.Any(Function(m) m.Contains("already registered")), "duplicate code refused")
        Check.AreEqual("NEW HOPE", CStr(TestEnv.Scalar("SELECT SHIP_NAME FROM M_SHIP WHERE SHIP_CODE='NHP'", "admax_db")), "ship added")
        Check.AreEqual("NHP,OPR,PST", Col(f.sprSHIP_HQS, COL_SHIP_ABR), "list reloaded")
        ' This second handler checks that the edit form opens on the ship the list click made
        ' current, then renames it.
        TestEnv.OnDialogs(Sub(d)
                              Dim e = DirectCast(d, frmShipEdit)
                              Check.AreEqual("OCEAN PIONEER", e.txtName.Text, "edit form shows the active ship")
                              e.txtName.Text = "OCEAN PIONEER II"
                              e.btnOK.PerformClick()
                          End Sub)
        ' With NHP now in row 0, row 1 is OPR (SHIP_ID 1), so the modify button edits OCEAN
        ' PIONEER.
        ClickCell(f.sprSHIP_HQS, 1, 1)
        f.btnShipModify.PerformClick()
        Check.AreEqual("OCEAN PIONEER II", CStr(TestEnv.Scalar("SELECT SHIP_NAME FROM M_SHIP WHERE SHIP_ID=1", "admax_db")), "ship renamed")
        ' After the reload, the renamed ship is still in row 1 because the row order is unchanged.
        Check.AreEqual("OCEAN PIONEER II", CStr(f.sprSHIP_HQS.Sheets(0).GetValue(1, COL_SHIP_NAME)), "list shows the new name")
        f.Hide()
    End Sub

    <Test> Public Sub ShipDeleteKeepsTheLastShip()
        Dim f = OpenMain(1, "admin")
        f.btnShipDelete.Visible = True  ' hidden for every authority by setMainMenuTab
        ' The delete dialog is confirmed by typing the code of the ship to delete.
        TestEnv.OnDialogs(Sub(d)
                              Dim e = DirectCast(d, frmShipDelete)
                              e.txtCode.Text = "PST"
                              e.btnDelete.PerformClick()
                          End Sub)
        ' A second company's ship with the same code PST is added after the window has loaded, so
        ' the delete must match on the company as well as the code.
        TestEnv.Exec("INSERT INTO M_SHIP (COMPANY_ID, SHIP_NAME, SHIP_CODE) VALUES (2, 'OTHER STAR', 'PST')", "admax_db")
        f.btnShipDelete.PerformClick()
        Check.AreEqual(0L, CLng(TestEnv.Scalar("SELECT COUNT(*) FROM M_SHIP WHERE COMPANY_ID=1 AND SHIP_CODE='PST'", "admax_db")), "M_SHIP row deleted")
        Check.AreEqual(1L, CLng(TestEnv.Scalar("SELECT COUNT(*) FROM M_SHIP WHERE COMPANY_ID=2", "admax_db")), "other company's ship of that code kept")
        ' Once PST is gone, both the list and the current ship fall back to OPR, the only ship
        ' left.
        Check.AreEqual("OPR", Col(f.sprSHIP_HQS, COL_SHIP_ABR), "row removed from the list")
        Check.AreEqual("OPR", glbAppInfo.SHIP_CODE, "current ship is the remaining one")
        ' Clearing the messages lets the next check see only what the second attempt shows.
        TestEnv.Messages.Clear()
        ' The OnDialogs handler above was used up by the first delete. This attempt, with one ship
        ' left, is expected to end in the refusal message, and the row count shows nothing was
        ' deleted.
        f.btnShipDelete.PerformClick()
        Check.IsTrue(TestEnv.Messages.Any(Function(m) m.Contains("last one cannot be deleted")), "last ship refused")
        Check.AreEqual(1L, CLng(TestEnv.Scalar("SELECT COUNT(*) FROM M_SHIP WHERE COMPANY_ID=1", "admax_db")), "last ship kept")
        f.Hide()
    End Sub

    <Test> Public Sub FleetOutstandingFillsTheSheets()
        Dim f = OpenMain(1, "admin")
        ' The values are read inside the handlers while the modal forms are open, and kept in
        ' these locals for the checks after the click returns.
        Dim ships As String = "", deck As Object = Nothing, engine As Object = Nothing, months As Integer
        ' The ship dialog ticks all ships. A second handler is registered before its OK, so the
        ' fleet outstanding form that OK opens is caught and read.
        TestEnv.OnDialogs(Sub(d)
                              Dim s = DirectCast(d, dlgSelectShip)
                              s.chkBox_ALL.Checked = True
                              TestEnv.OnDialogs(Sub(o)
                                                    Dim v = DirectCast(o, frmFleetOutstanding).sprFleetOutStandg.Sheets(0)
                                                    ' The ship rows start at row 5 of the first sheet,
                                                    ' one row per ticked ship in name order.
                                                    ships = v.GetValue(5, 0) & "," & v.GetValue(6, 0)
                                                    deck = v.GetValue(5, 1) : engine = v.GetValue(6, 2)
                                                    months = DirectCast(o, frmFleetOutstanding).sprFleetOutStandg.ActiveSheetIndex
                                                    DirectCast(o, frmFleetOutstanding).btnClose.PerformClick()
                                                End Sub)
                              s.btn_ok.PerformClick()
                          End Sub)
        f.btnFleetOS.PerformClick()
        Check.AreEqual("OCEAN PIONEER,PACIFIC STAR", ships, "one row per ticked ship")
        ' Worked rates: 1 outstanding of 3 planned is 1/3 × 100, which is 33.33 at two places. 1
        ' of 5 is 20.0.
        Check.AreEqual(33.33, CDbl(deck), "OPR deck outstanding 1 of 3")
        Check.AreEqual(20.0, CDbl(engine), "PST engine outstanding 1 of 5")
        Check.AreEqual(1, months, "monthly sheet shown")
        f.Hide()
    End Sub

    <Test> Public Sub OutstandingViewOpensTheChosenSheet()
        Dim f = OpenMain(0, "admin")
        ' Tab 2 of the SBS history tabs shows the outstanding sheet sprIEHOS_SBS, and DoEvents
        ' lets it fill before the click.
        f.tabIEH_SBS.SelectedIndex = 2
        Application.DoEvents()
        Dim sheet As Integer = -1, critical As String = "", total As String = ""
        TestEnv.OnDialogs(Sub(d)
                              Dim o = DirectCast(d, frmOutStanding)
                              sheet = o.sprOutStandg.ActiveSheetIndex
                              Dim v0 = o.sprOutStandg.Sheets(0), v1 = o.sprOutStandg.Sheets(1)
                              ' On the critical sheet (index 1), rows 5, 7 and 9 of column 0 hold
                              ' the equipment codes of its jobs.
                              critical = v1.GetValue(5, 0) & "," & v1.GetValue(7, 0) & "," & v1.GetValue(9, 0)
                              ' On the non-critical sheet, row 12 columns 29 and 30 hold the
                              ' outstanding and planned counts, and row 14 column 29 holds the
                              ' rate. For example, 1 of 5 gives 20.
                              total = v0.GetValue(12, 29) & "/" & v0.GetValue(12, 30) & " " & v0.GetValue(14, 29)
                              o.btnClose.PerformClick()
                          End Sub)
        ClickCell(f.sprIEHOS_SBS, 0, COLOUTSTDG_EXP + 2)   ' the third column of the button's span
        Check.AreEqual(1, sheet, "critical button opens the critical sheet")
        Check.AreEqual("E1010000,E1010000,E1020000", critical, "critical sheet: the critical equipment's jobs")
        Check.AreEqual("1/5 20", total, "October total of the non-critical sheet: 1 outstanding of 5 planned")
        f.Hide()
    End Sub
End Class

