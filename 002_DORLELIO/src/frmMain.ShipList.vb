' Drives the main form's ship-list grids (HQS, SBS and PICS screens), the tabs around them and the
' menu buttons beside them. A ship becomes current when the active cell moves, when a link cell is
' clicked, when the all/selected-ships option changes, or after a ship is added, edited or
' deleted. Each of these paths writes the ship's code and id into glbAppInfo. When the database
' type is MDB it also rebuilds the per-ship database path and connection string. It then calls
' AlterTable, CreateAttacheFolder, chkSPICSLINK and SetINIValue before refreshing the
' import/export history panes. The shared flag glbSkipEvnt is raised around tab and radio-button
' changes made in code, so the matching event handlers return early instead of reloading. The
' print, upload, report and master-maintenance buttons only open dialogs or start a program
' configured in the INI file.
Option Strict Off
Option Explicit On

Imports log4net
Imports System.IO
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType

Imports ExchangeDataAccessLib.DataAccessModel
Imports ExchangeDataAccessLib.DataAccessUtil

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "タブコントロール操作制御"

    ''' <summary>
    ''' メインタブコントロール タブ選択前イベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tabMain_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tabMain.Selecting

        ' If any of the three edit-mode buttons is visible, an editor is open, and the tab change
        ' is refused so the user stays on the tab being edited. Or is used rather than OrElse, so
        ' all three Visible flags are always read, but the outcome is the same.
        If btnQuit_STP.Visible = True Or btnQuit_WH.Visible = True Or btnSave_ERH.Visible = True Then
            ' メッセージボックスを表示する
            glbMSG = setIfLangText("Please quit the edit mode.", "編集モードを終了してください。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK,
                              MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
            ' Setting Cancel stops the TabControl from moving to the requested page.
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' 入出力ヒストリータブコントロール タブ選択時(HQS/SBS/PICS)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tabIEH_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) _
                                            Handles tabIEH_HQS.Selected, tabIEH_SBS.Selected, tabIEH_PICS.Selected

        ' glbSkipEvnt is raised by sprSHIP_LeaveCell and rbtnSHIPdisp_CheckedChanged while they
        ' set tabIEH_HQS.SelectedIndex themselves, so a page change made in code does not reload
        ' the history here.
        If glbSkipEvnt Then Exit Sub
        ' In HQ and SB modes page 0 is the work-list history, which shifts the other pages up by
        ' one. For example, index 1 loads the LTP history in HQ/SB but the OutStanding list in
        ' every other mode.
        Select Case glbAppInfo.SYSMODE
            Case EnumSysMode.SYSMODE_HQ, EnumSysMode.SYSMODE_SB
                Select Case e.TabPageIndex
                    Case 0
                        '入出力履歴（ワークリスト）
                        SetImpExpHistory_WR()
                    Case 1
                        '入出力履歴（本船管理台帳）
                        SetImpExpHistory_LTP(-1)
                    Case 2
                        'OutStanding
                        SetImpExpHistory_OutStdg()
                    Case Else
                        Exit Select
                End Select

            Case Else
                Select Case e.TabPageIndex
                    Case 0
                        '入出力履歴（本船管理台帳）
                        SetImpExpHistory_LTP(-1)
                    Case 1
                        'OutStanding
                        SetImpExpHistory_OutStdg()
                    Case Else
                        Exit Select
                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Uses the active row of the HQS grid: when its COLSHIP_DATACHECK cell converts to True,
    ''' moving to page 0 is cancelled. An empty cell converts to False, so the move is allowed.
    ''' </summary>
    Private Sub tabIEH_HQS_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tabIEH_HQS.Selecting

        '入出力データのチェックタブは選択させない
        If CBool(sprSHIP_HQS.Sheets(0).GetValue(sprSHIP_HQS.Sheets(0).ActiveRowIndex, COLSHIP_DATACHECK)) = True AndAlso e.TabPageIndex = 0 Then
            e.Cancel = True
        End If

    End Sub

#End Region

#Region "船リスト操作"
    ''' <summary>
    ''' 船リストのセル移動イベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub sprSHIP_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles sprSHIP_HQS.LeaveCell, sprSHIP_SBS.LeaveCell, sprSHIP_PICS.LeaveCell

        ' Works out which grid raised the event. Any sender that is neither the SBS nor the HQS
        ' grid is treated as the PICS grid.
        Dim actSheet As FarPoint.Win.Spread.SheetView
        If sender.Equals(sprSHIP_SBS) Then
            actSheet = sprSHIP_SBS.Sheets(0)
        ElseIf sender.Equals(sprSHIP_HQS) Then
            actSheet = sprSHIP_HQS.Sheets(0)
        Else
            actSheet = sprSHIP_PICS.Sheets(0)
        End If

        If glbSkipEvnt Then Exit Sub
        ' Per-ship state is reloaded only when the new row holds a different ship code. Moving
        ' between columns of the same ship skips this block, but the history panes below are still
        ' refreshed.
        If glbAppInfo.SHIP_CODE <> actSheet.GetValue(e.NewRow, COLSHIP_SHIP_CODE) Then
            glbselSHIP = e.NewRow
            glbAppInfo.SHIP_CODE = actSheet.GetValue(e.NewRow, COLSHIP_SHIP_CODE)
            glbAppInfo.SHIP_ID = actSheet.GetValue(e.NewRow, COLSHIP_SHIP_ID)
            If glbAppInfo.DB_TYPE = EnumDBType.DBTYPE_MDB Then
                ' The per-ship file name comes from FILENAME_DBPMSC with every "xxx" replaced by
                ' the ship code (code A01 turns each "xxx" into "A01"), appended to DB_PATH.
                glbAppInfo.SHIP_DB = glbAppInfo.DB_PATH + Replace(FILENAME_DBPMSC, "xxx", glbAppInfo.SHIP_CODE)
                glbCNN_SHPDB = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & glbAppInfo.SHIP_DB & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
            End If
            ' Runs only after the ship code, id, database path and connection string have all been
            ' switched to the new ship.
            AlterTable()
            LoadCustomData()
            CreateAttacheFolder()

            glbAppInfo.SPICS_LINK = chkSPICSLINK()
            ' Stores the current ship id under SYSTEM/SHIPNO in the INI file.
            Call SetINIValue("SYSTEM", "SHIPNO", glbAppInfo.SHIP_ID, "")
        End If

        ' Only HQ mode controls the LTP approve button; its Enabled state follows
        ' chkLTP_UpdateApprove for the current ship.
        Select Case glbAppInfo.SYSMODE
            Case EnumSysMode.SYSMODE_HQ


                'LTP承認ボタンの制御
                If chkLTP_UpdateApprove() = False Then
                    btnApvLTP_HQS.Enabled = False
                Else
                    btnApvLTP_HQS.Enabled = True
                End If

        End Select

        ' These three refreshes run on every cell leave, whether or not the ship changed.
        SetImpExpHistory_WR()
        SetImpExpHistory_LTP(e.NewRow)
        SetImpExpHistory_OutStdg()

        ' Called here unconditionally, in addition to the call inside the ship-change block above.
        LoadCustomData()

        '無題ページ表示制御
        Select Case glbAppInfo.SYSMODE
            Case EnumSysMode.SYSMODE_HQ
                ' Raised so that the SelectedIndex assignments below do not make tabIEH_Selected
                ' reload history that was just loaded.
                glbSkipEvnt = True
                ' For a data-checked ship, import and export are disabled, page 1 is forced and
                ' lblIEH_HQS is shown. Otherwise page 0 is shown and the label hidden.
                If CBool(actSheet.GetValue(e.NewRow, COLSHIP_DATACHECK)) = True Then
                    btnIMP_HQS.Enabled = False
                    btnEXP_HQS.Enabled = False
                    tabIEH_HQS.SelectedIndex = 1
                    lblIEH_HQS.Visible = True
                Else
                    btnIMP_HQS.Enabled = True
                    btnEXP_HQS.Enabled = True
                    tabIEH_HQS.SelectedIndex = 0
                    lblIEH_HQS.Visible = False
                End If
                glbSkipEvnt = False
        End Select

    End Sub

    Private Sub sprSHIP_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSHIP_HQS.CellClick, sprSHIP_SBS.CellClick, sprSHIP_PICS.CellClick
        ' Takes the sheet from the clicked view rather than from sender.
        Dim actSheet As FarPoint.Win.Spread.SheetView = e.View.Sheets(0)

        ' Holds the text of lblMarkOD_LTP. The link columns react only to cells whose value equals
        ' this text.
        Dim Today As String = lblMarkOD_LTP.Text

        ' Header clicks do nothing.
        If e.ColumnHeader = False Then
            Select Case e.Column
                ' These three columns act as links: a click goes on only if the clicked cell
                ' equals the label text. Any other content, including a mark from another day,
                ' ends the handler.
                Case COLSHIP_MARK_OD_LTP, 5, 6
                    If e.Column = COLSHIP_MARK_OD_LTP Then
                        If actSheet.GetValue(e.Row, COLSHIP_MARK_OD_LTP) <> Today Then
                            Exit Sub
                        End If
                    ElseIf e.Column = 5 Then
                        If actSheet.GetValue(e.Row, 5) <> Today Then
                            Exit Sub
                        End If
                    ElseIf e.Column = 6 Then
                        If actSheet.GetValue(e.Row, 6) <> Today Then
                            Exit Sub
                        End If
                    End If

                    ' Same ship switch as in sprSHIP_LeaveCell, but without LoadCustomData and
                    ' without refreshing the history panes.
                    If glbAppInfo.SHIP_CODE <> actSheet.GetValue(e.Row, COLSHIP_SHIP_CODE) Then
                        glbselSHIP = e.Row
                        glbAppInfo.SHIP_CODE = actSheet.GetValue(e.Row, COLSHIP_SHIP_CODE)
                        glbAppInfo.SHIP_ID = actSheet.GetValue(e.Row, COLSHIP_SHIP_ID)
                        If glbAppInfo.DB_TYPE = EnumDBType.DBTYPE_MDB Then
                            glbAppInfo.SHIP_DB = glbAppInfo.DB_PATH + Replace(FILENAME_DBPMSC, "xxx", glbAppInfo.SHIP_CODE)
                            glbCNN_SHPDB = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & glbAppInfo.SHIP_DB & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
                        End If
                        AlterTable()
                        CreateAttacheFolder()

                        glbAppInfo.SPICS_LINK = chkSPICSLINK()
                        Call SetINIValue("SYSTEM", "SHIPNO", glbAppInfo.SHIP_ID, "")
                    End If

                    If e.Column = COLSHIP_MARK_OD_LTP Then
                        ' A non-empty code turns on a filter on M_PLAN.SMS_CODE. Single quotes are
                        ' doubled so the code stays one SQL literal; for example O'B becomes
                        ' 'O''B'. prv_clearFilterSkip records whether this click set the filter.
                        Dim operation As String = getCriticalCode()
                        If operation <> "" Then
                            '重要OPEの場合フィルタリング
                            glbFilter.Enable = True
                            glbFilter.StrWhere = "M_PLAN.SMS_CODE='" & Replace(operation, "'", "''") & "'"
                            prv_clearFilterSkip = True
                        Else
                            glbFilter.Enable = False
                            prv_clearFilterSkip = False
                        End If

                        'LTP_船舶計画メンテへ
                        tabMain.SelectedIndex = EnumMainTab.LTP_ShipPlan

                    ElseIf e.Column = 5 Then
                        'LTP_コンディションメンテへ
                        tabMain.SelectedIndex = EnumMainTab.LTP_CndMaintenance
                        ' The condition-maintenance link leaves glbFilter as it is but clears
                        ' prv_clearFilterSkip.
                        prv_clearFilterSkip = False

                    ElseIf e.Column = 6 Then
                        'ドックモードに入る
                        btnIMP_Click(Me, New System.EventArgs)
                    End If

                ' Clicking the selection column flips its check, saves all checks and, in
                ' selected-ships view, rebuilds the list.
                Case COLSHIP_SELCHK
                    '選択チェック切り替え
                    If CBool(actSheet.GetValue(e.Row, COLSHIP_SELCHK)) = True Then
                        '全てのチェックを外そうとしていたらそのままにする
                        If (rbtnSHIPdisp2_PICS.Checked OrElse rbtnSHIPdisp2_HQS.Checked) AndAlso actSheet.RowCount <= 1 Then
                            ' In selected-ships view, unchecking is refused when the grid has at
                            ' most one row, so that view is not left with no ship.
                            Exit Sub
                        End If
                        actSheet.SetValue(e.Row, COLSHIP_SELCHK, False)
                    Else
                        actSheet.SetValue(e.Row, COLSHIP_SELCHK, True)
                    End If

                    'チェック状態保存
                    SaveShipListSelData()

                    If rbtnSHIPdisp2_PICS.Checked OrElse rbtnSHIPdisp2_HQS.Checked Then
                        '船選択ラジオボタンが選択中なら再設定
                        SetShipList()
                    End If

                ' Clicks on any other column are ignored.
                Case Else
                    Exit Sub
            End Select
        End If

    End Sub

    ''' <summary>
    ''' 船リストのテキストチップ表示設定
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub sprSHIP_TextTipFetch(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles sprSHIP_HQS.TextTipFetch, sprSHIP_SBS.TextTipFetch, sprSHIP_PICS.TextTipFetch
        ' Tooltip style shared by all three grids: 300 wide, navy, bold 10-point in the form's
        ' font family.
        e.TipWidth = 300
        e.View.TextTipAppearance.ForeColor = Color.Navy
        e.View.TextTipAppearance.Font = New System.Drawing.Font(Me.Font.Name, 10, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' When the user switches options, both buttons of a pair raise this event, one going
    ''' unchecked. Only the newly checked button gets past the Checked test further down.
    ''' </summary>
    Private Sub rbtnSHIPdisp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnSHIPdisp1_PICS.CheckedChanged, rbtnSHIPdisp2_PICS.CheckedChanged, rbtnSHIPdisp1_HQS.CheckedChanged, rbtnSHIPdisp2_HQS.CheckedChanged
        Dim rbtnSend As RadioButton

        rbtnSend = CType(sender, RadioButton)

        ' The handler sets this flag itself when it reverts its own radio buttons, so the revert
        ' returns here without running the rest.
        If glbSkipEvnt Then Exit Sub

        Dim shipSheet As FarPoint.Win.Spread.FpSpread
        ' The button name picks the grid. Only HQS and PICS have this option, so any other name
        ' returns.
        Select Case rbtnSend.Name
            Case "rbtnSHIPdisp1_PICS", "rbtnSHIPdisp2_PICS" : shipSheet = sprSHIP_PICS
            Case "rbtnSHIPdisp1_HQS", "rbtnSHIPdisp2_HQS" : shipSheet = sprSHIP_HQS
            Case Else
                Exit Sub
        End Select

        '全船舶モード⇒選択船舶モードへの切り替え
        If rbtnSend.Name = "rbtnSHIPdisp2_PICS" OrElse rbtnSend.Name = "rbtnSHIPdisp2_HQS" Then
            If rbtnSend.Checked Then
                Dim shipSheetView As FarPoint.Win.Spread.SheetView = shipSheet.Sheets(0)
                Dim msScrCount, msDesCount As Short
                '選択船の件数を確認
                msScrCount = 0
                For msDesCount = 0 To shipSheetView.RowCount - 1
                    If CBool(shipSheetView.GetValue(msDesCount, COLSHIP_SELCHK)) = True Then
                        msScrCount = msScrCount + 1
                    End If
                Next

                ' With no checked row, the choice is reverted to all-ships under glbSkipEvnt, and
                ' nothing is saved or rebuilt.
                If msScrCount <= 0 Then
                    'エラーチェック⇒いずれもない時はなにもしない
                    glbSkipEvnt = True
                    rbtnSend.Checked = False
                    If rbtnSend.Name = "rbtnSHIPdisp2_PICS" Then
                        rbtnSHIPdisp1_PICS.Checked = True
                    ElseIf rbtnSend.Name = "rbtnSHIPdisp2_HQS" Then
                        rbtnSHIPdisp1_HQS.Checked = True
                    End If
                    glbSkipEvnt = False
                    Exit Sub
                End If
            End If
        End If

        ' Both directions (to all ships and to selected ships) continue from here and may change
        ' the current ship.
        If rbtnSend.Checked Then
            'アクティブな船がチェックが入っていなかった場合、別船に変える
            If CBool(shipSheet.Sheets(0).GetValue(shipSheet.Sheets(0).ActiveRowIndex, COLSHIP_SELCHK)) = True Then
                glbAppInfo.SHIP_CODE = shipSheet.Sheets(0).GetValue(shipSheet.Sheets(0).ActiveRowIndex, COLSHIP_SHIP_CODE)
                glbAppInfo.SHIP_ID = shipSheet.Sheets(0).GetValue(shipSheet.Sheets(0).ActiveRowIndex, COLSHIP_SHIP_ID)
            Else
                Dim msScrCount As Short
                Dim flgExists As Boolean

                '前方にチェックが入っている船から設定
                flgExists = False
                For msScrCount = CShort(shipSheet.Sheets(0).ActiveRowIndex) To 0 Step -1
                    If CBool(shipSheet.Sheets(0).GetValue(msScrCount, COLSHIP_SELCHK)) = True Then
                        glbAppInfo.SHIP_CODE = shipSheet.Sheets(0).GetValue(msScrCount, COLSHIP_SHIP_CODE)
                        glbAppInfo.SHIP_ID = shipSheet.Sheets(0).GetValue(msScrCount, COLSHIP_SHIP_ID)
                        flgExists = True
                        Exit For
                    End If
                Next

                '後方にチェックが入っている船を探す
                If flgExists = False Then
                    For msScrCount = CShort(shipSheet.Sheets(0).ActiveRowIndex) To shipSheet.Sheets(0).RowCount - 1
                        If CBool(shipSheet.Sheets(0).GetValue(msScrCount, COLSHIP_SELCHK)) = True Then
                            glbAppInfo.SHIP_CODE = shipSheet.Sheets(0).GetValue(msScrCount, COLSHIP_SHIP_CODE)
                            glbAppInfo.SHIP_ID = shipSheet.Sheets(0).GetValue(msScrCount, COLSHIP_SHIP_ID)
                            flgExists = True
                            Exit For
                        End If
                    Next

                    '↑にも無かった場合⇒先頭船に
                    If flgExists = False Then
                        glbAppInfo.SHIP_CODE = shipSheet.Sheets(0).GetValue(0, COLSHIP_SHIP_CODE)
                        glbAppInfo.SHIP_ID = shipSheet.Sheets(0).GetValue(0, COLSHIP_SHIP_ID)
                    End If
                End If
            End If


            'チェック状態保存
            SaveShipListSelData()
            'チェック状態再設定
            SetShipList()

            'OVD/ALを再取得する
            SetOverDueMark()
            ' The rebuild and the overdue/alert marks run before the row lookup below, so the
            ' search looks at the rebuilt grid.
            SetAlertmark()

            'アクティブセルの変更
            Dim msRowIndex As Short
            ' Finds the chosen ship by code in the rebuilt grid and makes that row active and
            ' glbselSHIP. If no row matches, both stay as they were.
            For msRowIndex = 0 To shipSheet.Sheets(0).RowCount - 1
                If shipSheet.Sheets(0).GetValue(msRowIndex, COLSHIP_SHIP_CODE) = glbAppInfo.SHIP_CODE Then
                    glbselSHIP = msRowIndex
                    shipSheet.Sheets(0).ActiveRowIndex = msRowIndex
                    Exit For
                End If
            Next

            ' Unlike the other ship-switch paths, this one creates a missing per-ship MDB file by
            ' copying the base FILENAME_DBPMSC file from DB_PATH.
            If glbAppInfo.DB_TYPE = EnumDBType.DBTYPE_MDB Then
                glbAppInfo.SHIP_DB = glbAppInfo.DB_PATH + Replace(FILENAME_DBPMSC, "xxx", glbAppInfo.SHIP_CODE)
                '---------------------------------------------------------------------------------------------------------
                'データベース未作成時はコピー
                '---------------------------------------------------------------------------------------------------------
                If File.Exists(glbAppInfo.SHIP_DB) = False Then
                    File.Copy(glbAppInfo.DB_PATH + FILENAME_DBPMSC, glbAppInfo.SHIP_DB)
                End If

                glbCNN_SHPDB = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & glbAppInfo.SHIP_DB & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
            End If
            ' These run every time an option is checked, even when the ship did not change.
            AlterTable()
            CreateAttacheFolder()
            glbAppInfo.SPICS_LINK = chkSPICSLINK()
            Call SetINIValue("SYSTEM", "SHIPNO", glbAppInfo.SHIP_ID, "")

            Select Case glbAppInfo.SYSMODE
                Case EnumSysMode.SYSMODE_HQ

                    'LTP承認ボタンの制御
                    If chkLTP_UpdateApprove() = False Then
                        btnApvLTP_HQS.Enabled = False
                    Else
                        btnApvLTP_HQS.Enabled = True
                    End If

            End Select

            SetImpExpHistory_WR()
            ' Uses the row found by the lookup above rather than an event row.
            SetImpExpHistory_LTP(CInt(glbselSHIP))
            SetImpExpHistory_OutStdg()

            LoadCustomData()

            '無題ページ表示制御
            Select Case glbAppInfo.SYSMODE
                Case EnumSysMode.SYSMODE_HQ
                    ' Same page control as in sprSHIP_LeaveCell, but the data-check flag is read
                    ' from row glbselSHIP.
                    glbSkipEvnt = True
                    If CBool(shipSheet.Sheets(0).GetValue(CInt(glbselSHIP), COLSHIP_DATACHECK)) = True Then
                        btnIMP_HQS.Enabled = False
                        btnEXP_HQS.Enabled = False
                        tabIEH_HQS.SelectedIndex = 1
                        lblIEH_HQS.Visible = True
                    Else
                        btnIMP_HQS.Enabled = True
                        btnEXP_HQS.Enabled = True
                        tabIEH_HQS.SelectedIndex = 0
                        lblIEH_HQS.Visible = False
                    End If
                    glbSkipEvnt = False
            End Select
        End If

    End Sub


#End Region

#Region "クイックアクセスタブ"

    Private Sub btnLCA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLCA.Click

        ' Launches the command line stored under LCA/EXEC in the INI file and does not wait for it
        ' to finish.
        Shell(GetINIValue("LCA", "EXEC", ""), AppWinStyle.NormalFocus, False)

    End Sub

#End Region

#Region "船舶(HQS/PICS)"
    Private Sub btnRunHRep_Click(sender As Object, e As EventArgs) Handles btnRunHRep_PICS.Click, btnRunHRep_HQS.Click, btnRunHRep_SBS.Click
        Dim run_report As New dlgRunHReport
        run_report.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' 船舶追加ボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnModifyAppend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShipModify.Click, btnShipAppend.Click

        ' One handler serves both Append and Modify. The mode is stored in glbShipOpenMode before
        ' frmShipEdit is shown.
        If sender.Equals(btnShipAppend) Then
            glbShipOpenMode = EnumOpeMode.OPEMODE_ADD
        Else
            glbShipOpenMode = EnumOpeMode.OPEMODE_EDT
        End If

        ' Only an OK result rebuilds the list and its marks. After that, the HQS grid's active row
        ' decides the current ship, in every system mode.
        If frmShipEdit.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            SetShipList()
            'OVD/ALを再取得する
            SetOverDueMark()
            SetAlertmark()

            With sprSHIP_HQS.Sheets(0)
                Dim msCurRow As Integer

                msCurRow = .ActiveRowIndex
                ' The ship is switched only when the active row now holds a different ship code
                ' than the current one.
                If glbAppInfo.SHIP_CODE <> .GetValue(msCurRow, COLSHIP_SHIP_CODE) Then
                    glbselSHIP = msCurRow
                    glbAppInfo.SHIP_CODE = .GetValue(msCurRow, COLSHIP_SHIP_CODE)
                    glbAppInfo.SHIP_ID = .GetValue(msCurRow, COLSHIP_SHIP_ID)
                    If glbAppInfo.DB_TYPE = EnumDBType.DBTYPE_MDB Then
                        glbAppInfo.SHIP_DB = glbAppInfo.DB_PATH + Replace(FILENAME_DBPMSC, "xxx", glbAppInfo.SHIP_CODE)
                        glbCNN_SHPDB = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & glbAppInfo.SHIP_DB & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
                    End If
                    AlterTable()
                    CreateAttacheFolder()
                    glbAppInfo.SPICS_LINK = chkSPICSLINK()
                    Call SetINIValue("SYSTEM", "SHIPNO", glbAppInfo.SHIP_ID, "")
                End If

                'LTP承認ボタンの制御
                If chkLTP_UpdateApprove() = False Then
                    btnApvLTP_HQS.Enabled = False
                Else
                    btnApvLTP_HQS.Enabled = True
                End If

                SetImpExpHistory_WR()
                SetImpExpHistory_LTP(-1)
                SetImpExpHistory_OutStdg()

                '無題ページ表示制御
                Select Case glbAppInfo.SYSMODE
                    ' Only the import/export buttons follow the data-check flag here; the history
                    ' page and lblIEH_HQS are left unchanged.
                    Case EnumSysMode.SYSMODE_HQ
                        If CBool(.GetValue(msCurRow, COLSHIP_DATACHECK)) = True Then
                            btnIMP_HQS.Enabled = False
                            btnEXP_HQS.Enabled = False
                        Else
                            btnIMP_HQS.Enabled = True
                            btnEXP_HQS.Enabled = True
                        End If
                End Select

            End With

        End If
    End Sub

    ''' <summary>
    ''' 船舶削除ボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnShipDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShipDelete.Click
        Dim rtn As Integer
        Dim msCurRow As Integer, msCount As Integer

        With sprSHIP_HQS.Sheets(0)
            ' At least one ship must remain, so deleting the only row is refused with a message.
            If .RowCount = 1 Then
                glbMSG = setIfLangText("The last one cannot be deleted.", "船舶データは最低１件必要ですので削除できません。")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)
                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
                Exit Sub
            End If

            ' The dialog result is compared as an Integer. Anything other than OK leaves the grid
            ' untouched.
            rtn = frmShipDelete.ShowDialog()
            If rtn <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            msCurRow = .ActiveRowIndex
            ' Removes the active row from the HQS grid.
            .Rows(msCurRow).Remove()
            ' When the last row was deleted, the index is pulled back to the new last row. For
            ' example, with 5 rows and index 4 deleted, 4 rows remain and 4 > 3, so the index
            ' becomes 3.
            If msCurRow > .RowCount - 1 Then msCurRow = .RowCount - 1

            ' Renumbers the COLSHIP_NUM column 1-based after the removal.
            For msCount = 0 To .RowCount - 1
                .SetValue(msCount, COLSHIP_NUM, msCount + 1)
            Next

            ' The ship is switched unconditionally, because the deleted row may have held the
            ' current ship.
            glbAppInfo.SHIP_CODE = .GetValue(msCurRow, COLSHIP_SHIP_CODE)
            glbAppInfo.SHIP_ID = .GetValue(msCurRow, COLSHIP_SHIP_ID)
            If glbAppInfo.DB_TYPE = EnumDBType.DBTYPE_MDB Then
                glbAppInfo.SHIP_DB = glbAppInfo.DB_PATH + Replace(FILENAME_DBPMSC, "xxx", glbAppInfo.SHIP_CODE)
                glbCNN_SHPDB = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & glbAppInfo.SHIP_DB & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
            End If
            AlterTable()
            CreateAttacheFolder()
            glbAppInfo.SPICS_LINK = chkSPICSLINK()
            Call SetINIValue("SYSTEM", "SHIPNO", glbAppInfo.SHIP_ID, "")

            'LTP承認ボタンの制御
            If chkLTP_UpdateApprove() = False Then
                btnApvLTP_HQS.Enabled = False
            Else
                btnApvLTP_HQS.Enabled = True
            End If

            SetImpExpHistory_WR()
            SetImpExpHistory_LTP(-1)
            SetImpExpHistory_OutStdg()

            '船マスタの再取得
            LoadCustomData()
        End With

    End Sub

    ''' <summary>
    ''' メニュー>印刷 & プレビュー(SBS)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnMenuPRTPRV_SBS_Click(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) _
    Handles btnMenuPrv_SBS.Click, _
            btnMenuPRT_SBS.Click

        ' The SBS screen has no print menu: it always shows the import/export history report,
        ' previewing when the Preview button was the sender. The viewer is disposed after it
        ' closes.
        Dim btnSend As System.Windows.Forms.Button = CType(sender, System.Windows.Forms.Button)

        Dim prtPrvForm As New dlgReportViewer
        prtPrvForm.p_targetReport = New arImpExpHistoryMain
        prtPrvForm.p_preview = btnSend.Equals(btnMenuPrv_SBS)
        prtPrvForm.ShowDialog(Me)
        prtPrvForm.Dispose()

    End Sub

    ''' <summary>
    ''' メニュー>印刷 & プレビュー(HQS/PICS)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnMenuPRTPRV_Click(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) _
    Handles btnMenuPRV_HQS.Click, _
            btnMenuPRT_HQS.Click, _
            btnMenuPrv_PICS.Click, _
            btnMenuPRT_PICS.Click

        Dim rtn As Integer
        Dim btnSend As System.Windows.Forms.Button = CType(sender, System.Windows.Forms.Button)

        ' After the menu closes with OK, glbPrintMode chooses between the ship-list report and the
        ' history report.
        rtn = dlgPrintMenu.ShowDialog(Me)
        If rtn <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        Dim prtPrvForm As New dlgReportViewer
        If glbPrintMode = EnumPrintMode.PRTMODE_SHIP Then
            prtPrvForm.p_targetReport = New arShipList
        Else
            prtPrvForm.p_targetReport = New arImpExpHistoryMain
        End If

        ' The preview flag is set only in HQ and SP modes. Other modes leave p_preview at the
        ' viewer's own value.
        Select Case glbAppInfo.SYSMODE
            Case EnumSysMode.SYSMODE_HQ : prtPrvForm.p_preview = btnSend.Equals(btnMenuPRV_HQS)
            Case EnumSysMode.SYSMODE_SP : prtPrvForm.p_preview = btnSend.Equals(btnMenuPrv_PICS)
        End Select

        prtPrvForm.ShowDialog(Me)
        prtPrvForm.Dispose()

    End Sub

    ''' <summary>
    '''　メニュー>アップロード
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        Dim ftpSendForm As New dlgFtpSend
        ftpSendForm.ShowDialog(Me)
        ftpSendForm.Dispose()
    End Sub

    ''' <summary>
    ''' メニュー>船隊別(Fleet)稼動率照会
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnFleetOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFleetOS.Click
        ' Shown as the default form instance, not a new one.
        dlgSelectShip.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' メニュー>マスタメンテナンス(Data)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnMasterDC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMasterDC.Click
        Dim prgPath() As String
        Dim iniVal As String

        '取込を行う
        iniVal = GetINIValue("MasterMainte", "EXE", "")
        ' The INI value must split on spaces into exactly two parts: the program path relative to
        ' the startup folder, and one argument. For example, "Mnt.exe /x" starts
        ' StartupPath\Mnt.exe with "/x". A value with no argument, or with spaces in the path,
        ' shows the message instead.
        prgPath = Split(iniVal, " ")
        If prgPath.Length = 2 Then
            ' glbprocNo is set before procStart, so it names the process being started.
            glbprocNo = EnumProcNo.prcMasterMainte
            procStart(Me, Application.StartupPath + "\" + prgPath(0), prgPath(1))
        Else
            glbMSG = setIfLangText("Please check 'PMSC.ini'.", "PMSC.iniファイルが正しく設定されていません。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, _
                              MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' メニュー>OutStanding→印刷 & Export
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub sprIEHOS_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprIEHOS_SBS.ButtonClicked, sprIEHOS_HQS.ButtonClicked, sprIEHOS_PICS.ButtonClicked
        ' Only the buttons in row 0 of an OutStanding grid are handled. The column picks print or
        ' export, stored in glbOutStdMode before frmOutStanding opens.
        With e
            If .Row = 0 Then
                Select Case .Column
                    Case COLOUTSTDG_PRT
                        glbOutStdMode = EnumOutputMode.OUT_PRINT
                    Case COLOUTSTDG_EXP
                        glbOutStdMode = EnumOutputMode.OUT_EXPORT
                    Case Else
                        Exit Sub
                End Select
                frmOutStanding.ShowDialog(Me)
            End If
        End With
    End Sub

#End Region


End Class
