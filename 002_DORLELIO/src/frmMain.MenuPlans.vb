' Handles the main form's menu-tab buttons and the LTP and STP tab controls. Most menu handlers do
' their work by writing shared globals such as glbBrinkMode, glbTabChangeAction,
' glbWorkProcOpenMode/Event and glbWorkRepOpenMode/Event, and then changing tabMain.SelectedIndex
' or opening a modal form, so the flags must be set before the switch or dialog. Import, export
' and department changes each finish with a fixed run of refresh calls for marks, import/export
' history and custom data. glbSkipEvnt lets code change controls without re-entering these
' handlers. On the STP grid, clicks on the report icon add or delete a work report for the day in
' dtpWorkDate_STP, depending on the Shift key and on whether input mode is on (btnQuit_STP
' visible).
Option Strict Off
Option Explicit On

Imports FarPoint.Win
Imports FarPoint.Win.Spread       '2012/09/04 Changed Namespace
Imports FarPoint.Win.Spread.Model ' 2012/09/04 Changed Namespace
Imports TKFP
Imports BackupLib

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "メニュータブ"
    ''' <summary>
    ''' The SBS and PICS check and input buttons share this handler, which branches on the control's
    ''' Name string, so renaming one of these buttons in the designer silently drops it from the
    ''' Select. The flag is written before SelectedIndex changes, so it is already in place when the
    ''' tab switch fires.
    ''' </summary>
    Private Sub btnChkSTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChkSTP_SBS.Click, btnInpWR_SBS.Click, btnChkSTP_PICS.Click, btnInpWR_PICS.Click
        Select Case DirectCast(sender, Button).Name
            Case "btnChkSTP_SBS", "btnChkSTP_PICS"
                glbBrinkMode = 5
            Case "btnInpWR_SBS", "btnInpWR_PICS"
                'ver2.0.0 Changed From Here------------------------------------------>>>>
                If dtpWorkDate_STP.MinDate > Now() Then
                    glbMSG = setIfLangText("Please carry out after delivery date.", "就航日以降に実行してください。")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, _
                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    'ver2.0.0 Changed To Here <<<<------------------------------------------
                    Exit Sub
                Else
                    glbTabChangeAction = 1
                End If
        End Select
        ' Both check and permitted input end on tab index 2; the refused input path has already
        ' left through Exit Sub.
        tabMain.SelectedIndex = 2
    End Sub

    ''' <summary>
    ''' Approve and confirm buttons set glbTabChangeAction to 2, while the HQS input-CC button sets
    ''' glbBrinkMode to 6 instead; all four land on tab index 3.
    ''' </summary>
    Private Sub btnApvWR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInpCC_HQS.Click, btnCfmWR_HQS.Click, btnApvWR_SBS.Click, btnApvWR_PICS.Click
        Select Case DirectCast(sender, Button).Name
            Case "btnApvWR_SBS", "btnApvWR_PICS", "btnCfmWR_HQS"
                glbTabChangeAction = 2
            Case "btnInpCC_HQS"
                glbBrinkMode = 6
        End Select
        tabMain.SelectedIndex = 3
    End Sub

    '----- ver1.0.2 Smart Phone Interface -----
    Private Sub btUpdRH_SBS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btUpdRH_SBS.Click, btUpdRH_PICS.Click
        ' Both update buttons share action 3 and tab index 4; no mode or permission check is made
        ' here.
        glbTabChangeAction = 3
        tabMain.SelectedIndex = 4
    End Sub

    ''' <summary>
    ''' The system mode decides which global is written: SBS and PICS set glbTabChangeAction to 4,
    ''' and any other SYSMODE sets glbBrinkMode to 1. Both paths open tab index 1.
    ''' </summary>
    Private Sub btnLTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApvLTP_HQS.Click, btnUpdLTP_SBS.Click, btnUpdLTP_PICS.Click
        Select Case glbAppInfo.SYSMODE
            Case SBS_MODE, PICS_MODE
                glbTabChangeAction = 4
            Case Else
                glbBrinkMode = 1
        End Select
        tabMain.SelectedIndex = 1
    End Sub


    ''' <summary>
    ''' Switches to tab index 1 without touching glbTabChangeAction or glbBrinkMode, so whatever
    ''' values they already hold stay in effect.
    ''' </summary>
    Private Sub btnModMI_SBS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModMI_SBS.Click, btnModMI_PICS.Click
        tabMain.SelectedIndex = 1
    End Sub

    Private Sub btnEXP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEXP_HQS.Click, btnEXP_SBS.Click
        ' A False result from chkServerInfo stops the export before anything runs or any history
        ' is refreshed.
        If chkServerInfo(glbAutoExpFlg, DIRECTION_EXPORT) = False Then Exit Sub
        Select Case glbAppInfo.SYSMODE
            Case SBS_MODE, PICS_MODE
                Call Export_SBS()       '2012/10/02 Changed.
            Case Else
                Call Export_HQS()       '2012/10/02 Changed.
        End Select

        ' History panels are refreshed after either export path; -1 is passed to the LTP history
        ' refresh as it stands.
        SetImpExpHistory_WR()           '2012/10/08 Add
        Call SetImpExpHistory_LTP(-1)   '2013/04/22 Add
    End Sub

    Private Sub btnIMP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIMP_HQS.Click, btnIMP_SBS.Click
        ' The server and import-data checks run only when glbAutoImpFlg is True; with the flag
        ' off, the import starts without either check.
        If glbAutoImpFlg = True Then
            If chkServerInfo(glbAutoImpFlg, DIRECTION_IMPORT) = False Then Exit Sub
            If checkImportData() = False Then Exit Sub
        End If
        Select Case glbAppInfo.SYSMODE
            Case SBS_MODE, PICS_MODE
                Call Import_SBS()       '2012/10/02 Changed.
                ' Only AUTHOR values 2 and 3 re-evaluate the LTP button after import; for any
                ' other author its Enabled state is left as it was.
                If glbAppInfo.AUTHOR = 2 Or glbAppInfo.AUTHOR = 3 Then
                    If chkLTP_UpdateApprove() = False Then
                        btnUpdLTP_SBS.Enabled = False
                    Else
                        btnUpdLTP_SBS.Enabled = True
                    End If
                End If
            Case Else
                Call Import_HQS()       '2012/10/02 Changed.
                If glbAppInfo.AUTHOR = 2 Or glbAppInfo.AUTHOR = 3 Then
                    If chkLTP_UpdateApprove() = False Then
                        btnApvLTP_HQS.Enabled = False
                    Else
                        btnApvLTP_HQS.Enabled = True
                    End If
                End If
        End Select
        ' Overdue, alert and imported-data marks, both history panels and custom data are reloaded
        ' after import so the menu reflects the new data. The same sequence closes the department
        ' handler below.
        Call SetOverDueMark()
        Call SetAlertmark()
        Call SetImportDataMark()
        SetImpExpHistory_WR()           '2012/10/08 Add
        Call SetImpExpHistory_LTP(-1)   '2013/04/22 Add

        Call SetImpExpHistory_OutStdg()   '2013/09/02 Add
        Call LoadCustomData()           '2013/03/06 V1.2.5.0 Add
    End Sub

    Private Sub optDept_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDeptDECK_HQS.CheckedChanged, optDeptENG_HQS.CheckedChanged, optDeptDECK_SBS.CheckedChanged, optDeptENG_SBS.CheckedChanged, optDeptDECK_PICS.CheckedChanged, optDeptENG_PICS.CheckedChanged
        Dim objOpt As RadioButton = DirectCast(sender, RadioButton)
        ' glbSkipEvnt is checked first so code that sets these radio buttons programmatically does
        ' not trigger a save and reload.
        If glbSkipEvnt = True Then Exit Sub
        ' CheckedChanged fires on both the radio being cleared and the one being set; acting only
        ' on the checked one means the work runs once per switch.
        If objOpt.Checked = False Then Exit Sub

        ' Any name not in the DECK list is treated as ENG. The choice is kept both in glbAppInfo
        ' and in the INI file, so it also applies on the next start.
        Select Case objOpt.Name
            Case "optDeptDECK_SBS", "optDeptDECK_PICS", "optDeptDECK_HQS"
                glbAppInfo.INIT_DEPT = DEPT_DECK
                Call SetINIValue(INI_SECT_SYSTEM, INI_INIT_DEPT, CStr(DEPT_DECK))
            Case Else
                glbAppInfo.INIT_DEPT = DEPT_ENG
                Call SetINIValue(INI_SECT_SYSTEM, INI_INIT_DEPT, CStr(DEPT_ENG))
        End Select

        ' Unlike the import handler, each mode here updates its own LTP button, and AUTHOR is not
        ' checked, so every user gets the button re-evaluated for the new department.
        Select Case glbAppInfo.SYSMODE
            Case SBS_MODE
                If chkLTP_UpdateApprove() = False Then
                    btnUpdLTP_SBS.Enabled = False
                Else
                    btnUpdLTP_SBS.Enabled = True
                End If
            Case PICS_MODE
                If chkLTP_UpdateApprove() = False Then
                    btnUpdLTP_PICS.Enabled = False
                Else
                    btnUpdLTP_PICS.Enabled = True
                End If
            Case Else
                If chkLTP_UpdateApprove() = False Then
                    btnApvLTP_HQS.Enabled = False
                Else
                    btnApvLTP_HQS.Enabled = True
                End If
        End Select
        Call SetOverDueMark()
        Call SetAlertmark()
        Call SetImportDataMark()
        SetImpExpHistory_WR()           '2012/10/08 Add
        Call SetImpExpHistory_LTP(-1)   '2013/04/22 Add
        Call SetImpExpHistory_OutStdg() '2013/09/02 Add
        Call LoadCustomData()           '2013/03/06 V1.2.5.0 Add
    End Sub

    Private Sub btnPassWD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPassWD_HQS.Click, btnPassWD_SBS.Click, btnPassWD_PICS.Click
        ' The dialog is modal and owned by this form; nothing is refreshed after it closes.
        dlgPassword.ShowDialog(Me)
    End Sub

    Private Sub btnCtrl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCtrl_HQS.Click, btnCtrl_SBS.Click, btnCtrl_PICS.Click
        dlgOption.ShowDialog(Me)
    End Sub

    Private Sub btnBkupRest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBkupRest_HQS.Click, btnBkupRest_SBS.Click, btnBkupRest_PICS.Click
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)

        ' The backup object is configured entirely through its properties before RunBackup is
        ' called.
        Dim sysBACKUP As New clsBackupLib()
        ' pSysType is always HQS_MODE here, whatever the actual SYSMODE is; the mode difference is
        ' expressed only through pShipCode below.
        sysBACKUP.pSysType = HQS_MODE
        sysBACKUP.pLANG = CShort(glbAppInfo.LANG)
        sysBACKUP.pAppPath = Application.StartupPath
        sysBACKUP.pApptitle = glbAppInfo.TITLE
        sysBACKUP.pINIPath = glbINIPATH
        sysBACKUP.pDBPath = glbAppInfo.DB_PATH
        'ver2.0.0 Add From Here ------------------------------------------------------>>>
        sysBACKUP.pCompanyID = glbCompanyID
        sysBACKUP.pCompanyCODE = glbCompanyCODE
        'ver2.0.0 Add To Here <<<------------------------------------------------------
        Select Case glbAppInfo.SYSMODE
            ' Only SBS passes a ship code. Every other mode passes an empty code and, for an MDB
            ' database, runs AlterTableMDB before the backup starts.
            Case SBS_MODE
                sysBACKUP.pShipCode = glbAppInfo.SHIP_CODE
            Case Else
                sysBACKUP.pShipCode = ""
                If glbAppInfo.DB_TYPE = DB_TYPE_MDB Then
                    Call AlterTableMDB()
                End If
        End Select
 
        ' Any exception from RunBackup is logged with its message and stack trace and then
        ' swallowed, so the form stays open and the user sees no error.
        Try
            sysBACKUP.RunBackup(Me)
        Catch ex As Exception
            log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
        End Try
        sysBACKUP = Nothing

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
#End Region

#Region "インジケートされたWRを今すぐ入力する。"
    Private Sub btnIndicatedItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIndicatedItem_SBS.Click, btnIndicatedItem_HQS.Click
        ' glbIndicateClick is raised before tab index 2 is selected, so it is already set when the
        ' tab change happens.
        glbIndicateClick = True
        tabMain.SelectedIndex = 2
    End Sub

    '***** メニューに戻る *******************************************************
    Private Sub btnMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu_LTP.Click, btnMenu_STP.Click, btnMenu_WH.Click, btnMenu_ERH.Click, btnMenu_Notice.Click
        ' The menu buttons on every sub-tab share this handler and all return to tab index 0.
        tabMain.SelectedIndex = 0
    End Sub
#End Region

#Region "LTP(Long-Term Plan)タブ"
    Private Sub btnWP_LTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWP_LTP.Click
        'Check Workprocess Data
        If sprLTP.Sheets(0).RowCount = 0 Then Exit Sub

        ' Opens the work-process form read-only for the LTP grid; it is skipped when the grid has
        ' no rows. BringToFront and Activate run after the modal form closes so focus returns to
        ' the main form.
        glbWorkProcOpenMode = LTP_TAB '0:LTP Tab
        glbWorkProcOpenEvent = WP_SEL_VIEW
        frmWorkProc.ShowDialog(Me)
        Me.BringToFront()
        Me.Activate()
    End Sub

    Private Sub btnUpdatePlan_LTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdatePlan_LTP.Click
        Select Case glbAppInfo.SYSMODE
            Case SBS_MODE, PICS_MODE
                ' SBS and PICS update the plan while other modes approve it. The LTP tab is
                ' rebuilt only when the call returns True.
                If LTP_Update() = True Then
                    Call setLTPTab()    '2005/4/22Changed.

                    If glbAppInfo.SYSMODE = SBS_MODE Then
                        Dim tblFlg As String = getOptionValue(OPTION_FLAG10)
                        Dim iniFlg As String
                        iniFlg = GetINIValue(INI_SECT_LCA, INI_LCA_USE)

                        ' Both the option-table flag and the INI flag must be exactly "1" for
                        ' makeTable to run; any other value, including empty, skips it.
                        If tblFlg = "1" And iniFlg = "1" Then
                            Call makeTable()
                            Exit Sub
                        End If

                    End If
                End If
            Case Else
                If LTP_Approve() = True Then
                    Call setLTPTab()
                End If
        End Select
    End Sub

    Private Sub btnUpdatePlan_LTPR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdatePlan_LTPR.Click
        ' Does nothing in HQS mode. Otherwise it re-enables the plan update button and hides
        ' itself, but only when that button is currently disabled.
        If glbAppInfo.SYSMODE = HQS_MODE Then Exit Sub
        If btnUpdatePlan_LTP.Enabled = False Then
            btnUpdatePlan_LTP.Enabled = True
            btnUpdatePlan_LTPR.Visible = False
        End If
    End Sub

    Private Sub btnModify_LTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify_LTP.Click
        'スプレッドシートに行が無ければ処理を抜ける。
        If sprLTP.Sheets(0).RowCount = 0 Then Exit Sub

        '選択中の行の"RowType" を調査
        If checkUnableEditPLAN(DECODE_Str(sprLTP.Sheets(0).GetValue(sprLTP.Sheets(0).ActiveRowIndex, SS_LTP_COL.ROW_TYPE), DECODE_BASIC), True) = True Then Exit Sub
        ' A value of "D" in the ACTIVE column marks a deleted item; modifying it is refused with a
        ' warning. This check runs after checkUnableEditPLAN has accepted the row type.
        If DECODE_Str(sprLTP.Sheets(0).GetValue(sprLTP.Sheets(0).ActiveRowIndex, SS_LTP_COL.ACTIVE), DECODE_BASIC) = "D" Then
            glbMSG = setIfLangText("Select one item which should be deleted.", "削除済みの作業項目が選択されています。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, _
                                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Opens the work-process form in modify mode for the LTP grid's active row.
        glbWorkProcOpenMode = LTP_TAB '0:LTP Tab
        glbWorkProcOpenEvent = WP_MOD_VIEW
        frmWorkProc.ShowDialog(Me)
        Me.BringToFront()
        Me.Activate()
    End Sub

    Private Sub btnAppend_LTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAppend_LTP.Click
        Dim sender_dlg As New dlgSelectJobMode()

        ' Cancelling the job-mode dialog disposes it and adds nothing.
        If sender_dlg.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then
            sender_dlg.Dispose()
            Exit Sub
        End If
        glbWorkProcOpenMode = LTP_TAB '0:LTP Tab
        ' The dialog's HQSJob answer picks between the two new-item modes, and it is read before
        ' the dialog is disposed.
        glbWorkProcOpenEvent = CInt(IIf(sender_dlg.HQSJob = True, WP_NEW_VIEW_CMP, WP_NEW_VIEW_PLN))
        sender_dlg.Dispose()
        frmWorkProc.ShowDialog(Me)

        Me.BringToFront()
        Me.Activate()
    End Sub

    Private Sub btnDelete_LTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete_LTP.Click
        'スプレッドシートに行が無ければ処理を抜ける。
        If sprLTP.Sheets(0).RowCount = 0 Then Exit Sub

        '選択中の行の"RowType" を調査
        If checkUnableEditPLAN(DECODE_Str(sprLTP.Sheets(0).GetValue(sprLTP.Sheets(0).ActiveRowIndex, SS_LTP_COL.ROW_TYPE), DECODE_BASIC), True) = True Then Exit Sub

        deleteWorkProc()
        ' The selection is cleared after deleteWorkProc so no highlight is left on a row whose
        ' content has changed.
        sprLTP.Sheets(0).ClearSelection()
    End Sub

    Private Sub btnPrint_LTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview_LTP.Click, btnPrint_LTP.Click
        Dim frmReportViewer As New dlgReportViewer
        frmReportViewer.p_targetReport = New arLongTermPlan
        ' The clicked button decides between preview and direct print; both use the same report
        ' object.
        frmReportViewer.p_preview = CType(sender, Button).Equals(btnPreview_LTP)
        frmReportViewer.ShowDialog(Me)
        frmReportViewer.Dispose()
    End Sub

    Private Sub sprLTP_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprLTP.CellClick
        ' Plan buttons are enabled according to the row type of the clicked row before any header
        ' handling. Clicks on the PIC or REP_CAT headers open their dialogs.
        setEnablePlan(DECODE_Str(sprLTP.Sheets(0).Cells(e.Row, SS_LTP_COL.ROW_TYPE).Value.ToString, DECODE_BASIC))
        If e.ColumnHeader = True Then
            Select Case e.Column
                Case SS_LTP_COL.PIC
                    dlgPIC.ShowDialog(Me) 'Show PIC Dialog
                Case SS_LTP_COL.REP_CAT
                    '----- ver1.0.2 Smart Phone Interface -----
                    dlgSMS.ShowDialog(Me)
            End Select
        End If
    End Sub

    Private Sub sprLTP_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprLTP.CellDoubleClick
        If e.ColumnHeader = True Then
            ' Double-clicks on a column header are cancelled and open nothing. A double-click on a
            ' cell opens the work-process form read-only.
            e.Cancel = True
            Exit Sub
        End If

        glbWorkProcOpenMode = LTP_TAB '0:LTP Tab
        glbWorkProcOpenEvent = WP_SEL_VIEW
        frmWorkProc.ShowDialog(Me)
        Me.BringToFront()
        Me.Activate()
    End Sub


    Private Sub optViewitem_LTP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        opt12Y_LTP.CheckedChanged, opt6Y_LTP.CheckedChanged, optNext1Y_LTP.CheckedChanged, opt1Y_LTP.CheckedChanged

        Dim btn As RadioButton = DirectCast(sender, RadioButton)
        If glbSkipEvnt = True Then Exit Sub
        If btn.Checked = False Then Exit Sub

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' The filter is switched off and its WHERE text emptied, so the new range is shown
        ' unfiltered rather than reusing the previous search.
        glbFilter.Enable = False    '2006/5/13 Add
        glbFilter.StrWhere = "" '2006/2/6 Changed.

        '検索条件受領後 Longーterm表示。
        setLongTermPlan()

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnCSV_LTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCSV_LTP.Click
        outputCSV_PLAN_LTP()
    End Sub


#End Region

#Region "STP(Short-Term Plan)タブ"
    Private Sub optViewitem_STP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        OptOverDue_STP.CheckedChanged, optOutStanding_STP.CheckedChanged, optManthlyPlan_STP.CheckedChanged, optAllItem_STP.CheckedChanged, _
        optPostpone_STP.CheckedChanged, optIndicated_STP.CheckedChanged
        Dim objOpt As RadioButton = DirectCast(sender, RadioButton)
        If glbSkipEvnt = True Then Exit Sub
        If objOpt.Checked = False Then Exit Sub
        ' Timestamps are written to the console before and after the reload, bracketing the time
        ' the STP rebuild takes.
        Console.WriteLine("STP {0}", Now().ToString("HH:mm:ss"))

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The filter label is hidden and glbFilter is reset, so a new view always starts
        ' unfiltered.
        lblFilterSMS.Visible = False

        glbFilter.Enable = False       '2006/5/13 Add
        glbFilter.StrWhere = "" '2006/2/6 Changed.

        '検索条件受領後 Shortーterm表示。
        setShortTermPlan()

        ' When input mode is on, it is applied again after setShortTermPlan rebuilds the grid, so
        ' a view change does not drop the user out of input mode.
        If btnQuit_STP.Visible = True Then
            '2004/04/21
            Call setWorkReportInputModeSTP(True)
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default
        Console.WriteLine("STP {0}", Now().ToString("HH:mm:ss"))
    End Sub

    Private Sub btnWP_STP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWP_STP.Click
        'Check Workprocess Data
        If sprSTP.Sheets(0).RowCount = 0 Then Exit Sub

        glbWorkProcOpenMode = STP_TAB '1:STP Tab
        glbWorkProcOpenEvent = WP_SEL_VIEW
        frmWorkProc.ShowDialog(Me)
        Me.BringToFront()
        Me.Activate()
    End Sub

    '2005/11/10 Move.
    Private Sub btnReportInput_STP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReportInput_STP.Click
        ' Input mode is entered only when the grid has rows and the active row's type passes
        ' checkUnableEditPLAN.
        If sprSTP.Sheets(0).RowCount = 0 Then Exit Sub

        If checkUnableEditPLAN(DECODE_Str(sprSTP.Sheets(0).GetValue(sprSTP.Sheets(0).ActiveRowIndex, SS_STP_COL.ROW_TYPE), DECODE_BASIC), True) = True Then Exit Sub
        setWorkReportInputModeSTP(True) '2010/04/29 Add
    End Sub

    '2005/11/10 Move.
    Private Sub btnFreeReport_STP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFreeReport_STP.Click
        ' The row-type check applies only in SBS mode; other modes open a free report for any row.
        If sprSTP.Sheets(0).RowCount = 0 Then Exit Sub

        'ver2.0.0 Changed From Here ------------------------------------------------------>>>>
        Select Case glbAppInfo.SYSMODE
            Case SBS_MODE
                If checkUnableEditPLAN(DECODE_Str(sprSTP.Sheets(0).GetValue(sprSTP.Sheets(0).ActiveRowIndex, SS_STP_COL.ROW_TYPE), DECODE_BASIC), True) = True Then Exit Sub
        End Select
        'ver2.0.0 Changed To Here <<<---------------------------------------------------------
        glbWorkRepOpenMode = REPORT_STP '2004/04/19
        glbWorkRepOpenEvent = 1

        ' Report type 1 marks a free report; the icon click in sprSTP_CellClick opens the same
        ' form with type 0.
        glbWorkReportType = 1
        frmWorkRep.ShowDialog(Me)
        Me.BringToFront()
        Me.Activate()
    End Sub


    '***** ReportRegist ***********************************************************
    Private Sub btnReportRegist_STP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReportRegist_STP.Click
        If sprSTP.Sheets(0).RowCount = 0 Then Exit Sub
        Dim frmDialog As New dlgSelectWorkData
        ' Show rather than ShowDialog leaves the dialog modeless, so the main form stays usable
        ' while it is open; no refresh follows here.
        frmDialog.Show(Me)
    End Sub


    Private Sub btnQuit_STP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuit_STP.Click

        '2004/4/26Changed.
        Me.Cursor = Cursors.WaitCursor
        ' Input mode is switched off first, then the viewport top row and active row are saved to
        ' globals, and only then is the grid rebuilt by setShortTermPlan.
        Call setWorkReportInputModeSTP(False) '2008/09/11
        glbCurrTopRow = sprSTP.GetViewportTopRow(0) '2007/5/6 Add.
        glbCurrRow = sprSTP.Sheets(0).ActiveRowIndex '2007/5/6 Add.

        '2004/4/26Changed.
        Call setShortTermPlan()
        Me.Cursor = Cursors.Default

    End Sub

    '＜All PLANが表示されている時に WRレポートの作成日が変更された場合、該当IDのPLANの表示色を変える。2004/04/15＞
    Private Sub dtpWorkDate_STP_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpWorkDate_STP.ValueChanged
        ' Reacts only in input mode. -1 is passed instead of a row index, unlike the single-row
        ' call made after the report dialog below.
        If btnQuit_STP.Visible = False Then Exit Sub
        '2013/07/22 Changed From Here ------------------------------------------------------>>>>
        setShortTermReport(-1)
        '2013/07/22 Changed To Here <<<------------------------------------------------------

    End Sub

    '----- ver1.0.4 Bug No.51 -----
    Private Sub dtpWorkDate_STP_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpWorkDate_STP.CloseUp
        If glbSkipEvnt = True Then Exit Sub
        ' Forwards to the Validating handler as soon as the drop-down closes, so a future day is
        ' caught then, not only when focus leaves. Passing Nothing is fine because that handler
        ' does not use e.
        Call dtpWorkDate_STP_Validating(sender, Nothing)
    End Sub

    '＜作成日は未来の日付は選択できない様にする＞ 2014.01.30
    Private Sub dtpWorkDate_STP_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpWorkDate_STP.Validating
        If glbSkipEvnt = True Then Exit Sub
        'ver2.0.0 Changed From Here ------------------------------------------------------>>>>
        'Check Validate
        If dtpWorkDate_STP.Value > Now() Then
            glbMSG = setIfLangText("The date of the future can't be selected.", "未来の日付は選択できません。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, _
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            glbSkipEvnt = True
            dtpWorkDate_STP.Value = convDate(Now(), CONV_DATE_OBJ)
            glbSkipEvnt = False
            Exit Sub
        End If
        'ver2.0.0 Changed To Here <<<------------------------------------------------------
    End Sub

    Private Sub btnPeriod_STP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPeriod_STP.Click
        dlgPeriod.ShowDialog(Me)
    End Sub

    '***Ver1.1.10 ＰＤＦ出力対応***
    Private Sub btnPrint_STP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview_STP.Click, btnPrint_STP.Click, btnPDF_STP.Click
        Dim frmReportViewer As New dlgReportViewer
        ' Builds the PDF name prefix as ship code, department word in the current language, and a
        ' trailing dash. For example, ship code A1 with DECK in English gives "A1-DECK-".
        Dim sp As String = glbAppInfo.SHIP_CODE & "-" & _
                          CType(IIf(glbAppInfo.INIT_DEPT = DEPT_DECK, setIfLangText("DECK", "甲板部"), setIfLangText("ENGINE", "機関部")), String) & "-"
        frmReportViewer.p_targetReport = New arShortTermPlan
        frmReportViewer.p_preview = CType(sender, Button).Equals(btnPreview_STP)
        frmReportViewer.p_pdf = CType(sender, Button).Equals(btnPDF_STP)
        frmReportViewer.p_pdfView = False
        ' Browsing is turned off only in PICS mode; every other mode allows it.
        frmReportViewer.p_Browse = CType(IIf(glbAppInfo.SYSMODE = PICS_MODE, False, True), Boolean)

        If frmReportViewer.p_pdf = True Then
            ' The PDF folder comes from the INI file and falls back to My Documents when the INI
            ' value is empty.
            frmReportViewer.p_pdfOUTF = GetINIValue(INI_SECT_PATH, INI_PATH_PDF, "")
            If frmReportViewer.p_pdfOUTF = "" Then
                frmReportViewer.p_pdfOUTF = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            End If
            '----- ver1.0.4 PICS対応 -----
            If glbAppInfo.SYSMODE = PICS_MODE Then
                '既存ファイルを削除
                Call subDeleteFile(frmReportViewer.p_pdfOUTF, sp & "*.pdf")
            End If
            ' The file name is the prefix, the STP tab's caption, and the text of the checked view
            ' radio. For example: "A1-DECK-" & tab text & "-" & the all-items radio text. The
            ' Indicated radio has no branch, so in that view the name ends at the tab caption.
            frmReportViewer.p_pdfFNAM = sp & tabMain.TabPages(TAB_SHORT_TERM_PLAN).Text
            If optAllItem_STP.Checked = True Then
                frmReportViewer.p_pdfFNAM &= "-" & optAllItem_STP.Text

            ElseIf OptOverDue_STP.Checked = True Then
                frmReportViewer.p_pdfFNAM &= "-" & OptOverDue_STP.Text

            ElseIf optManthlyPlan_STP.Checked = True Then
                frmReportViewer.p_pdfFNAM &= "-" & optManthlyPlan_STP.Text

            ElseIf optOutStanding_STP.Checked = True Then
                frmReportViewer.p_pdfFNAM &= "-" & optOutStanding_STP.Text

            ElseIf optPostpone_STP.Checked = True Then      '----- ver1.0.5 Postpone -----
                frmReportViewer.p_pdfFNAM &= "-" & optPostpone_STP.Text

            End If
        End If

        frmReportViewer.ShowDialog(Me)
        ' Whatever folder p_pdfOUTF holds after the viewer closes is written back to the INI file,
        ' so it is offered on the next PDF output.
        If frmReportViewer.p_pdf = True Then
            SetINIValue(INI_SECT_PATH, INI_PATH_PDF, frmReportViewer.p_pdfOUTF)
        End If
        frmReportViewer.Dispose()
    End Sub

    '----- ver1.0.4 Bug No.37 -----
    Private Sub btnCSV_STP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCSV_STP.Click
        outputCSV_PLAN_STP()
    End Sub

    '****** Short Term PLAN Spread ************************************************************
    Private Sub sprSTP_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSTP.CellClick
        ' Header clicks on PIC or REP_CAT open their dialogs; any header click ends here without
        ' touching report data.
        If e.ColumnHeader = True Then
            Select Case e.Column
                Case SS_STP_COL.PIC
                    dlgPIC.ShowDialog(Me) 'Show PIC Dialog
                Case SS_STP_COL.REP_CAT
                    dlgSMS.ShowDialog(Me) 'Show Status Message Dialog
            End Select
            Exit Sub
        End If

        ' When SetEnableReport rejects the row type, the click is cancelled so the grid does not
        ' handle it either.
        If Not SetEnableReport(DECODE_Str(sprSTP.Sheets(0).Cells(e.Row, SS_STP_COL.ROW_TYPE).Value.ToString, DECODE_BASIC)) Then
            e.Cancel = True
            Exit Sub

        End If
        ' Only left clicks on the report icon in input mode change data. The CHK column tells
        ' whether a report already exists for the row. Shift acts at once, no modifier asks first
        ' or opens the report form, and any other modifier does nothing.
        If e.Column = SS_STP_COL.REP_ICON Then
            Dim iRow As Long = e.Row
            If e.Button = Windows.Forms.MouseButtons.Left Then
                If btnQuit_STP.Visible = True Then 'フラグ"REPORT-INPUT MODE"が ONなら・・・。
                    '----- ver1.0.3 bug No.2 -----
                    If checkUnableEditPLAN(DECODE_Str(sprSTP.Sheets(0).Cells(iRow, SS_STP_COL.ROW_TYPE).Value.ToString, DECODE_BASIC), True) = True Then Exit Sub
                    If CBool(sprSTP.Sheets(0).Cells(iRow, SS_STP_COL.CHK).Value) = True Then  '測定済みなら・・・
                        If Control.ModifierKeys = Keys.Shift Then
                            '測定済みのレポートから測定値未記入状態へ遷移する時、チェックを外す。
                            sprSTP.Sheets(0).ActiveRowIndex = iRow '2006/2/6 Add.
                            sprSTP.Enabled = False
                            deleteWorkRep_STP(dtpWorkDate_STP.Value, iRow)
                            sprSTP.Enabled = True
                            sprSTP.Sheets(0).SetValue(iRow, SS_STP_COL.CHK, False)
                        ElseIf Control.ModifierKeys = Keys.None Then
                            glbMSG = setIfLangText("Are you sure to delete this report data?", "このレポートを削除してもよろしいですか?")
                            log.WarnFormat("[MESSAGE] {0}", glbMSG)
                            If gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, _
                                              MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                log.WarnFormat("[UI] Click Yes")
                                '測定済みのレポートから測定値未記入状態へ遷移する時、チェックを外す。
                                sprSTP.Sheets(0).ActiveRowIndex = iRow '2006/2/6 Add.
                                ' After a Yes answer, the report for the picker's day is deleted
                                ' and CHK is cleared. After No, only the answer is logged.
                                deleteWorkRep_STP(dtpWorkDate_STP.Value, iRow)
                                sprSTP.Sheets(0).SetValue(iRow, SS_STP_COL.CHK, False)
                            Else
                                log.WarnFormat("[UI] Click No")
                            End If
                        End If

                    Else 'まだ測定されてなければ・・・
                        '測定済みのレポートが未測定状態に変化した時、チェックを入れる。2005/08/31 Add.
                        If Control.ModifierKeys = Keys.Shift Then
                            sprSTP.Sheets(0).ActiveRowIndex = iRow '2006/2/6 Add.
                            sprSTP.Enabled = False
                            ' Shift on an unreported row appends a report directly, using the
                            ' row's REP_TYPE and PLAN_ID and the picker's day. CHK is set only
                            ' while iRow is still non-negative.
                            appendWorkRep(CStr(sprSTP.Sheets(0).GetValue(CInt(iRow), SS_STP_COL.REP_TYPE)), _
                                       CStr(sprSTP.Sheets(0).GetValue(CInt(iRow), SS_STP_COL.PLAN_ID)), _
                                       dtpWorkDate_STP.Value, iRow)
                            sprSTP.Enabled = True
                            If iRow >= 0 Then
                                sprSTP.Sheets(0).SetValue(iRow, SS_STP_COL.CHK, True)
                            End If
                        ElseIf Control.ModifierKeys = Keys.None Then
                            'Ver2.0.0 Add From Here
                            glbWorkRepOpenMode = REPORT_STP '1 : Report From STP
                            glbWorkRepOpenEvent = 1

                            ' With no modifier, the report form opens as type 0 on the clicked
                            ' row, and only that row is refreshed when the form returns OK.
                            glbWorkReportType = 0
                            sprSTP.Sheets(0).ActiveRowIndex = iRow
                            If frmWorkRep.ShowDialog = Windows.Forms.DialogResult.OK Then
                                setShortTermReport(iRow)
                            End If
                            Me.BringToFront()
                            Me.Activate()
                            'Ver2.0.0 Add To Here
                        End If
                    End If
                End If
            End If

            ' Adding or deleting may change the row count, so the saved row is clamped before it
            ' is made active again. For example, with 10 rows left and iRow = 10, the active row
            ' becomes 9.
            If sprSTP.Sheets(0).RowCount > 0 Then                          '2005/08/31 Add.
                If sprSTP.Sheets(0).RowCount <= iRow Then
                    iRow = sprSTP.Sheets(0).RowCount - 1
                End If
                sprSTP.Sheets(0).ActiveRowIndex = iRow
            End If
            ' The click is cancelled so the grid's own handling does not act on the icon cell
            ' after this handler.
            e.Cancel = True
        End If

    End Sub

#End Region


End Class
