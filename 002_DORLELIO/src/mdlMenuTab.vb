' Sets up the main form's menu tab for the current system mode (SBS, HQ or PIC) and the user's
' AUTHOR value by enabling, disabling, showing and hiding buttons, then fills the ship list and
' the mark and history panels. SetShipList reads M_SHIP into the mode's spread sheet and ticks
' rows whose ship code is in the comma-separated INI key SHIPDISP/SEL. It then calls
' ShipListDispChange, which drops the unticked rows when a "selected ships" radio button is
' checked. SaveShipListSelData writes the ticks and the display mode back to the same INI keys, so
' the next load restores them. setMainMenuTab must run SetShipList before it reads the active ship
' row to pick the HQ start tab.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.IO
Imports System.Data.SqlClient
Imports log4net

Partial Module mdlMenuTab

    ' ログ設定
    Private ReadOnly log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    '起動時：システムの状態に応じたメニューに設定
    '-----------------------------------------------------------------------------------
    '   機能：メニュータブ初期設定　（権限に応じたボタンの使用可否設定）
    '       ：船リスト・各種マーク・履歴データの読み込み
    '   入力：なし
    '   出力：なし
    '   備考：
    '-----------------------------------------------------------------------------------
    Public Sub setMainMenuTab()

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' Each mode branch only touches the controls of its own mode, keyed by the _SBS, _HQS or
        ' _PICS suffix. The role table runs first, and the option and approval checks after it can
        ' only turn buttons off.
        Select Case glbAppInfo.SYSMODE

            Case SYSTEM_MODE.SYS_MODE_SBS               '==============【SBS版】
                With frmMain
                    Select Case glbAppInfo.AUTHOR

                        ' AUTHOR_SYS gets every SBS button, including the password and modify
                        ' buttons that no other role has.
                        Case AUTHOR_DIV.AUTHOR_SYS
                            .btnChkSTP_SBS.Enabled = True
                            .btnInpWR_SBS.Enabled = True
                            .btnApvWR_SBS.Enabled = True
                            .btUpdRH_SBS.Enabled = True
                            .btnUpdLTP_SBS.Enabled = True
                            .btnModMI_SBS.Enabled = True
                            .btnEXP_SBS.Enabled = True
                            .btnIMP_SBS.Enabled = True
                            .btnPassWD_SBS.Enabled = True
                            .btnCtrl_SBS.Enabled = True
                            .btnBkupRest_SBS.Enabled = True

                        ' Same as AUTHOR_SYS except the password button. btnModMI_SBS is not
                        ' assigned here, so it keeps its state from the designer or from an
                        ' earlier call.
                        Case AUTHOR_DIV.AUTHOR_GEN
                            .btnChkSTP_SBS.Enabled = True
                            .btnInpWR_SBS.Enabled = True
                            .btnApvWR_SBS.Enabled = True
                            .btUpdRH_SBS.Enabled = True
                            .btnUpdLTP_SBS.Enabled = True
                            .btnEXP_SBS.Enabled = True
                            .btnIMP_SBS.Enabled = True
                            .btnPassWD_SBS.Enabled = False
                            .btnCtrl_SBS.Enabled = True
                            .btnBkupRest_SBS.Enabled = True

                        ' AUTHOR_MNG loses approve, LTP update, password and control. As with
                        ' AUTHOR_GEN, btnModMI_SBS is left as it was.
                        Case AUTHOR_DIV.AUTHOR_MNG
                            .btnChkSTP_SBS.Enabled = True
                            .btnInpWR_SBS.Enabled = True
                            .btnApvWR_SBS.Enabled = False
                            .btUpdRH_SBS.Enabled = True
                            .btnUpdLTP_SBS.Enabled = False
                            .btnEXP_SBS.Enabled = True
                            .btnIMP_SBS.Enabled = True
                            .btnPassWD_SBS.Enabled = False
                            .btnCtrl_SBS.Enabled = False
                            .btnBkupRest_SBS.Enabled = True

                        ' AUTHOR_OBS keeps only the STP check button. Every other SBS button,
                        ' including modify, is disabled.
                        Case AUTHOR_DIV.AUTHOR_OBS
                            .btnChkSTP_SBS.Enabled = True
                            .btnInpWR_SBS.Enabled = False
                            .btnApvWR_SBS.Enabled = False
                            .btUpdRH_SBS.Enabled = False
                            .btnUpdLTP_SBS.Enabled = False
                            .btnModMI_SBS.Enabled = False
                            .btnEXP_SBS.Enabled = False
                            .btnIMP_SBS.Enabled = False
                            .btnPassWD_SBS.Enabled = False
                            .btnCtrl_SBS.Enabled = False
                            .btnBkupRest_SBS.Enabled = False
                    End Select

                    ' Overrides the role table: OPTION_FLAG7 = "0" disables the modify button even
                    ' for AUTHOR_SYS.
                    If getOptionValue("OPTION_FLAG7") = "0" Then
                        .btnModMI_SBS.Enabled = False
                    End If

                    ' The LTP update button also depends on chkLTP_UpdateApprove. A False result
                    ' disables it whatever the role allowed.
                    If chkLTP_UpdateApprove() = False Then
                        .btnUpdLTP_SBS.Enabled = False
                    End If

                    ' The LCA button appears only when OPTION_FLAG10 is "1"; for any other value
                    ' its Visible property is not changed here. Once visible, it is enabled only
                    ' when INI LCA/USE is "1" and the file named by LCA/EXEC exists. For example,
                    ' USE "1" with a missing file shows the button disabled.
                    If getOptionValue("OPTION_FLAG10") = "1" Then

                        .btnLCA.Visible = True

                        Select Case GetINIValue("LCA", "USE", "")
                            Case "1"
                                If File.Exists(GetINIValue("LCA", "EXEC", "")) = True Then
                                    .btnLCA.Enabled = True
                                Else
                                    .btnLCA.Enabled = False
                                End If

                            Case Else
                                .btnLCA.Enabled = False
                        End Select

                    End If
                End With

            ' Besides the menu buttons, HQ roles control the ship maintenance controls. Only
            ' AUTHOR_SYS sees the ship label and the modify button, and append and delete are
            ' hidden for all four roles.
            Case SYSTEM_MODE.SYS_MODE_HQ    '==============【HQS版】

                With frmMain
                    Select Case glbAppInfo.AUTHOR

                        Case AUTHOR_DIV.AUTHOR_SYS
                            .btnIMP_HQS.Enabled = True
                            .btnApvLTP_HQS.Enabled = True
                            .btnInpCC_HQS.Enabled = True
                            .btnCfmWR_HQS.Enabled = True
                            .btnEXP_HQS.Enabled = True
                            .btnPassWD_HQS.Enabled = True
                            .btnCtrl_HQS.Enabled = True
                            .btnBkupRest_HQS.Enabled = True

                            .lblShip.Visible = True
                            .btnShipAppend.Visible = False
                            .btnShipModify.Visible = True
                            .btnShipDelete.Visible = False

                        Case AUTHOR_DIV.AUTHOR_GEN

                            .btnIMP_HQS.Enabled = True
                            .btnApvLTP_HQS.Enabled = True
                            .btnInpCC_HQS.Enabled = True
                            .btnCfmWR_HQS.Enabled = True
                            .btnEXP_HQS.Enabled = True
                            .btnPassWD_HQS.Enabled = False
                            .btnCtrl_HQS.Enabled = True
                            .btnBkupRest_HQS.Enabled = True

                            .lblShip.Visible = False
                            .btnShipAppend.Visible = False
                            .btnShipModify.Visible = False
                            .btnShipDelete.Visible = False

                        ' AUTHOR_MNG loses LTP approval, WR confirm, password and control, but
                        ' keeps import, export and backup.
                        Case AUTHOR_DIV.AUTHOR_MNG
                            .btnIMP_HQS.Enabled = True
                            .btnApvLTP_HQS.Enabled = False
                            .btnInpCC_HQS.Enabled = True
                            .btnCfmWR_HQS.Enabled = False
                            .btnEXP_HQS.Enabled = True
                            .btnPassWD_HQS.Enabled = False
                            .btnCtrl_HQS.Enabled = False
                            .btnBkupRest_HQS.Enabled = True

                            .lblShip.Visible = False
                            .btnShipAppend.Visible = False
                            .btnShipModify.Visible = False
                            .btnShipDelete.Visible = False

                        Case AUTHOR_DIV.AUTHOR_OBS
                            .btnIMP_HQS.Enabled = False
                            .btnApvLTP_HQS.Enabled = False
                            .btnInpCC_HQS.Enabled = False
                            .btnCfmWR_HQS.Enabled = False
                            .btnEXP_HQS.Enabled = False
                            .btnPassWD_HQS.Enabled = False
                            .btnCtrl_HQS.Enabled = False
                            .btnBkupRest_HQS.Enabled = False

                            .lblShip.Visible = False
                            .btnShipAppend.Visible = False
                            .btnShipModify.Visible = False
                            .btnShipDelete.Visible = False
                    End Select

                    ' As in SBS, a False from chkLTP_UpdateApprove disables LTP approval even when
                    ' the role enabled it.
                    If chkLTP_UpdateApprove() = False Then
                        .btnApvLTP_HQS.Enabled = False
                    End If

                    '[#1299] UIボタンの置換
                    .btnMasterDC.Visible = False
                End With

            ' The PICS role table mirrors SBS without the export and import buttons. Again only
            ' AUTHOR_SYS and AUTHOR_OBS set the modify button.
            Case SYSTEM_MODE.SYS_MODE_PIC   '==============【PICS版】

                With frmMain
                    Select Case glbAppInfo.AUTHOR

                        Case AUTHOR_DIV.AUTHOR_SYS
                            .btnChkSTP_PICS.Enabled = True
                            .btnInpWR_PICS.Enabled = True
                            .btnApvWR_PICS.Enabled = True
                            .btUpdRH_PICS.Enabled = True
                            .btnUpdLTP_PICS.Enabled = True
                            .btnModMI_PICS.Enabled = True
                            .btnPassWD_PICS.Enabled = True
                            .btnCtrl_PICS.Enabled = True
                            .btnBkupRest_PICS.Enabled = True

                        Case AUTHOR_DIV.AUTHOR_GEN
                            .btnChkSTP_PICS.Enabled = True
                            .btnInpWR_PICS.Enabled = True
                            .btnApvWR_PICS.Enabled = True
                            .btUpdRH_PICS.Enabled = True
                            .btnUpdLTP_PICS.Enabled = True
                            .btnPassWD_PICS.Enabled = False
                            .btnCtrl_PICS.Enabled = True
                            .btnBkupRest_PICS.Enabled = True

                        Case AUTHOR_DIV.AUTHOR_MNG
                            .btnChkSTP_PICS.Enabled = True
                            .btnInpWR_PICS.Enabled = True
                            .btnApvWR_PICS.Enabled = False
                            .btUpdRH_PICS.Enabled = True
                            .btnUpdLTP_PICS.Enabled = False
                            .btnPassWD_PICS.Enabled = False
                            .btnCtrl_PICS.Enabled = False
                            .btnBkupRest_PICS.Enabled = True

                        Case AUTHOR_DIV.AUTHOR_OBS
                            .btnChkSTP_PICS.Enabled = True
                            .btnInpWR_PICS.Enabled = False
                            .btnApvWR_PICS.Enabled = False
                            .btUpdRH_PICS.Enabled = False
                            .btnUpdLTP_PICS.Enabled = False
                            .btnModMI_PICS.Enabled = False
                            .btnPassWD_PICS.Enabled = False
                            .btnCtrl_PICS.Enabled = False
                            .btnBkupRest_PICS.Enabled = False

                    End Select

                    ' And is not short-circuit, so both flags are always read. The modify button
                    ' is disabled only when both are "0"; for example, FLAG7 "0" with FLAG13 "1"
                    ' leaves the role setting in place.
                    If getOptionValue("OPTION_FLAG7") = "0" And getOptionValue("OPTION_FLAG13") = "0" Then
                        .btnModMI_PICS.Enabled = False
                    End If

                    If chkLTP_UpdateApprove() = False Then
                        .btnUpdLTP_PICS.Enabled = False
                    End If
                End With
        End Select

        ' SetShipList comes first because it rebuilds the ship sheet and sets its active row,
        ' which the HQ branch below reads.
        SetShipList()
        SetOverDueMark()
        SetAlertmark()
        SetImportDataMark()
        SetImpExpHistory_WR()
        SetImpExpHistory_LTP(-1)
        SetImpExpHistory_OutStdg()

        '顧客専用機能項目設定
        LoadCustomData()

        ' Chooses the opening import/export history tab for each mode.
        With frmMain
            Select Case glbAppInfo.SYSMODE
                Case SYSTEM_MODE.SYS_MODE_SBS
                    '初期：SBS
                    .tabIEH_SBS.SelectedIndex = 0

                ' The status cell holds SYSTEM_FLAG10, which SetShipList stores only in HQ mode.
                ' When it is true, import and export are disabled, tab 1 opens and the label is
                ' shown. Otherwise both buttons are enabled and tab 0 opens. Either way this
                ' replaces the import and export Enabled values from the role table, even for
                ' AUTHOR_OBS.
                Case SYSTEM_MODE.SYS_MODE_HQ
                    '初期：HQS
                    If .sprSHIP_HQS.Sheets(0).GetValue(.sprSHIP_HQS.Sheets(0).ActiveRowIndex, COL_SHIP_WAIHI_KAI_STAT) Then
                        .btnIMP_HQS.Enabled = False
                        .btnEXP_HQS.Enabled = False
                        .tabIEH_HQS.SelectedIndex = 1
                        .lblIEH_HQS.Visible = True

                    Else
                        .btnIMP_HQS.Enabled = True
                        .btnEXP_HQS.Enabled = True
                        .tabIEH_HQS.SelectedIndex = 0
                        .lblIEH_HQS.Visible = False
                    End If

                Case SYSTEM_MODE.SYS_MODE_PIC
                    '初期：PICS
                    .tabIEH_PICS.SelectedIndex = 0

            End Select

            ' The database size status text is always cleared, because the size is not needed in
            ' this system.
            .stsDBSIZE.Text = "" 'サイズ取得システム上必要ないため
        End With

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    ' 作業GroupBox タイトル変更
    ' 引数
    '       なし
    ' 戻り値
    '       なし
    Public Sub setWorkFlowTitle()

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' TitleStr stays Nothing if SYSMODE matches none of the three cases, and the assignments
        ' below need it set.
        Dim TitleStr As GroupBox = Nothing                          '初日作業GroupBox タイトル

        '----------------------------------------------------------
        '初日作業GroupBox タイトル設定
        Select Case glbAppInfo.SYSMODE
            Case SYSTEM_MODE.SYS_MODE_SBS
                TitleStr = frmMain.grpFistDay_SBS

            Case SYSTEM_MODE.SYS_MODE_HQ
                TitleStr = frmMain.grpFistDay_HQS

            Case SYSTEM_MODE.SYS_MODE_PIC
                TitleStr = frmMain.grpFistDay_PICS
        End Select

        'インターバルにより変更
        If glbAppInfo.LANG = 1 Then

            ' LANG = 1 selects the Japanese captions, and any other value selects the English
            ' ones. A valWR_INTV of 1 gives the monthly title, and any other value gives the
            ' weekly title.
            If glbAppOpt.valWR_INTV = 1 Then

                '[#1764対応] 対象箇所表記変更のため
                TitleStr.Text = "月初の作業"

            Else
                TitleStr.Text = "毎週の作業"

            End If
        Else

            ' English captions, using the same interval rule as the Japanese branch.
            If glbAppOpt.valWR_INTV = 1 Then

                '[#1764対応] 対象箇所表記変更のため
                TitleStr.Text = "At first day of every month"

            Else
                TitleStr.Text = "At every week"
            End If
        End If

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    '[#1961, #1960] 船選択タブの指定船の自動選択　（無効のときは先頭行）
    '船リストの読み込み
    Public Sub SetShipList()

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim sprSHIP As FpSpread = Nothing
        Dim Dtls As SheetView

        'DB
        Dim Cnn As Object = Nothing
        Dim Cmd As Object = Nothing
        Dim SQL As String = ""
        Dim Rs As Object = Nothing
        Dim idxSHIP As Long 'row

        '[#1663] 選択船リストの読込
        Dim shipSel As String() = Split(GetINIValue("SHIPDISP", "SEL", ""), ",")

        ' SBS and HQ read the same rows: ships of glbCompanyID with SYSTEM_FLAG1 set, in ship-name
        ' order. PIC also requires SYSTEM_FLAG10, so its list is a subset.
        Select Case glbAppInfo.SYSMODE

            Case SYSTEM_MODE.SYS_MODE_SBS
                sprSHIP = frmMain.sprSHIP_SBS
                '[#1961]
                SQL = "SELECT * FROM M_SHIP WHERE COMPANY_ID=" & glbCompanyID & " AND SYSTEM_FLAG1=TRUE" &
                        " ORDER BY SHIP_NAME;"

            Case SYSTEM_MODE.SYS_MODE_HQ
                sprSHIP = frmMain.sprSHIP_HQS
                '[#1961]
                SQL = "SELECT * FROM M_SHIP WHERE COMPANY_ID=" & glbCompanyID & " AND SYSTEM_FLAG1=TRUE" &
                        " ORDER BY SHIP_NAME;"

            Case SYSTEM_MODE.SYS_MODE_PIC
                sprSHIP = frmMain.sprSHIP_PICS
                '[#1961]
                SQL = "SELECT * FROM M_SHIP WHERE COMPANY_ID=" & glbCompanyID & " AND SYSTEM_FLAG1=TRUE AND SYSTEM_FLAG10=TRUE" &
                        " ORDER BY SHIP_NAME;"
        End Select

        ' Layout is suspended while rows are rebuilt and resumed only after ShipListDispChange has
        ' filtered them.
        sprSHIP.SuspendLayout()     '[#1540]

        Dtls = sprSHIP.Sheets(0)

        idxSHIP = Dtls.ActiveRowIndex

        ' Setting RowCount to 0 drops all old rows and their tick marks. Each call therefore
        ' rebuilds the list from the database and the INI selection.
        Dtls.Columns(COL_SHIP_ID).Visible = False
        Dtls.RowCount = 0
        ' Every second row gets a light yellow background.
        Dtls.AlternatingRows(1).BackColor = ColorTranslator.FromOle(RGB(255, 255, 192))          '行の色

        'DB-OPEN
        Cnn = openDatabase(glbCNN_SYSDB)

        'SQL文設定
        setCommandObj(Cmd, Cnn, SQL)

        'SQL読込
        Rs = setDataReader(Cmd)

        '取得したレコード数だけ以下を繰り返し-----------------------------------------------------------------
        If Rs.HasRows Then   '存在する場合
            ' idx is both the sheet row being written and the count of rows written so far.
            Dim idx As Long = 0

            While Rs.Read()

                ' The sheet grows by one row per record before that row's cells are set.
                Dtls.RowCount = idx + 1

                ' The displayed number is 1-based; for example, the third record shows "3".
                Dtls.SetValue(idx, COL_SHIP_NO, (idx + 1).ToString())                       '行（シーケンス）     '[#1662][#1678]
                Dtls.SetValue(idx, COL_SHIP_NAME, Rs.Item("SHIP_NAME"))                     '船名
                Dtls.SetValue(idx, COL_SHIP_ABR, Rs.Item("SHIP_CODE"))                      '頭文字               '[#1662][#1678]
                Dtls.SetValue(idx, COL_SHIP_OP_YMD_SHIP, Rs.Item("SHIP_DELIV"))             '航海開始日           '[#1662][#1678]
                Dtls.SetValue(idx, COL_SHIP_ID, Rs.Item("SHIP_ID"))                         '船ID

                ' In SBS only the first ship by name is kept: RowCount is forced to 1 and the loop
                ' ends before the selection check and the idx increment. HQ stores SYSTEM_FLAG10
                ' as the ship status. PIC adds nothing.
                Select Case glbAppInfo.SYSMODE  '船状態                     '[#1540][#1678]
                    Case SYSTEM_MODE.SYS_MODE_SBS
                        Dtls.RowCount = 1
                        Exit While

                    Case SYSTEM_MODE.SYS_MODE_HQ
                        Dtls.SetValue(idx, COL_SHIP_WAIHI_KAI_STAT, Rs.Item("SYSTEM_FLAG10"))

                    Case SYSTEM_MODE.SYS_MODE_PIC
                End Select


                '********************************************************************************************************
                '[#1663] 選択船の状態設定

                For j As Int16 = 0 To shipSel.Length - 1

                    ' The row's ship code is compared with each INI entry, and the first match
                    ' ticks the row. For example, with SEL "AB,CD", rows coded AB and CD are
                    ' ticked and all others stay unticked.
                    If Dtls.Cells(idx, COL_SHIP_ABR).Value = shipSel(j) Then    ' 選択対象かを頭文字で対比

                        Dtls.SetValue(idx, COL_SHIP_WAIHI_KAI_SEL, True)       ' 選択状態

                        Exit For
                    End If

                Next
                '********************************************************************************************************

                idx += 1

            End While
        End If

        'DB-CLOSE
        closeDataReader(Rs)
        ' The reader is closed before its connection, and then the reader and command objects are
        ' disposed.
        closeDatabase(Cnn)

        'subDispose
        subDispose(Rs)
        subDispose(Cmd)

        With Dtls
            ' Column settings are applied after filling: the ship name column cannot be edited,
            ' and the voyage start date column uses the date format in glbAppOpt.strDATE_FMT.
            CType(.Columns(COL_SHIP_NAME).CellType, GeneralCellType).ReadOnly = True

            ' 「航海開始日」の書式設定を変更                        '[#1911] 船選択タブの「航海開始日」を、日付のみの表示に変更
            CType(.Columns(COL_SHIP_OP_YMD_SHIP).CellType, GeneralCellType).FormatString = glbAppOpt.strDATE_FMT

            ' The ship ID column is hidden again, because it is still needed for matching rows to
            ' glbAppInfo.SHIP_ID.
            .Columns(COL_SHIP_ID).Visible = False      '[#1641]
        End With

        '船名リストの状態読込・設定
        ShipListDispChange()

        ' Resumed after ShipListDispChange, which nests its own suspend/resume pair inside this
        ' one.
        sprSHIP.ResumeLayout(True) '[#1540]

        ' [#1904] シートの表示枠が更新されない対応　暫定処置：スプレッドの選択処理
        Dtls.ActiveRowIndex = glbselSHIP      '[#1959]

        ' HQ and PIC move the active row to the ship whose ID equals glbAppInfo.SHIP_ID. With no
        ' match, nobtiRow stays 0 and the first row is used. For example, with rows holding IDs 5,
        ' 9 and 12 and SHIP_ID 9, row 1 becomes active.
        Select Case glbAppInfo.SYSMODE
            Case SYSTEM_MODE.SYS_MODE_HQ, SYSTEM_MODE.SYS_MODE_PIC

                ' 位置合わせバグの対応     順序が逆だった
                Dim nobtiRow As Long = 0
                ' The loop runs over the rows left after filtering, so the row found is a position
                ' in the displayed list.
                For index As Short = 0 To Dtls.RowCount - 1 Step 1

                    If Dtls.Cells(index, COL_SHIP_ID).Value = glbAppInfo.SHIP_ID Then

                        nobtiRow = index
                        Exit For
                    End If
                Next

                Dtls.ActiveRowIndex = nobtiRow              '    ■■■■："-1"に注意
                Dtls.ActiveColumnIndex = COL_SHIP_NO

                setOperationMode(Dtls, 2)  '- 参照

                ' The sheet selects by columns, then the single cell at the active row's number
                ' column is selected and scrolled into view.
                sprSHIP.SelectionBlockOptions = SelectionBlockOptions.Columns

                Dtls.AddSelection(Dtls.ActiveRowIndex, COL_SHIP_NO, 1, 1)
                sprSHIP.ShowActiveCell(VerticalPosition.Nearest, HorizontalPosition.Left)

            ' In SBS the sheet has at most one row, so row 0 is the only choice.
            Case Else

                Dtls.ActiveRowIndex = 0              '    ■■■■："-1"に注意
                Dtls.ActiveColumnIndex = COL_SHIP_NO

        End Select

        ' The spread gets focus, so the chosen ship row is what the user sees active.
        CType(sprSHIP, Control).Select()

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    ' *** マスタメンテでUPD時にメニュータブをRefreshする***
    '-----------------------------------------------------------------------------------
    '   機能：船リスト再表示
    '   入力：
    '   出力：
    '   説明：選択リスト表示の場合、選択された船のみ表示
    '-----------------------------------------------------------------------------------
    Public Sub ShipListDispChange()

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim sprSHIP As FpSpread = Nothing

        With frmMain
            Select Case glbAppInfo.SYSMODE

                ' SBS returns before SuspendLayout, so no matching ResumeLayout is needed on this
                ' path.
                Case SYSTEM_MODE.SYS_MODE_SBS
                    ' SBSでは行なう処理はない
                    log.DebugFormat("[TRACE] Return {0} : {1}", 1, System.Reflection.MethodBase.GetCurrentMethod().Name)
                    Exit Sub

                Case SYSTEM_MODE.SYS_MODE_HQ
                    sprSHIP = .sprSHIP_HQS

                Case SYSTEM_MODE.SYS_MODE_PIC
                    sprSHIP = .sprSHIP_PICS
            End Select
        End With

        sprSHIP.SuspendLayout()     '[#1540]

        With frmMain
            '[#1961] 選択リスト表示の場合　選択された船のみ表示
            If (.rbtnSHIPdisp2_PICS.Checked) OrElse (.rbtnSHIPdisp2_HQS.Checked) Then

                ' An empty SEL value leaves the full list. Layout is resumed before this early
                ' exit so the suspend/resume calls stay paired.
                If GetINIValue("SHIPDISP", "SEL", "") = "" Then
                    sprSHIP.ResumeLayout(True)
                    log.DebugFormat("[TRACE] Return {0} : {1}", 2, System.Reflection.MethodBase.GetCurrentMethod().Name)
                    Exit Sub
                End If

                ' Rows are walked from last to first because Remove shifts later rows up. For
                ' example, with rows 0–3 and rows 1 and 2 unticked, removing 2 and then 1 never
                ' skips a row; a forward walk would.
                For i As Integer = sprSHIP.Sheets(0).RowCount - 1 To 0 Step -1
                    ' Rows whose selection cell does not hold a true value are removed. The ticks
                    ' come from SetShipList's match against the same SEL value.
                    If Not sprSHIP.Sheets(0).Cells(i, COL_SHIP_WAIHI_KAI_SEL).Value Then
                        sprSHIP.Sheets(0).Rows(i).Remove()
                    End If
                Next

            End If
        End With

        sprSHIP.ResumeLayout(True)     '[#1540]

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    '船名リストの選択状態をファイルへ保存
    Public Sub SaveShipListSelData()

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim sprSHIP As FpSpread = Nothing

        Dim shipSel As String = ""     '選択船
        ' shipDisp is 0 for the full list and 1 for the selected-ships list.
        Dim shipDisp As Short = 0      '船表示状態値

        With frmMain
            Select Case glbAppInfo.SYSMODE

                Case SYSTEM_MODE.SYS_MODE_SBS
                    ' SBSでは行なう処理はない
                    log.DebugFormat("[TRACE] Return {0} : {1}", 1, System.Reflection.MethodBase.GetCurrentMethod().Name)
                    Exit Sub

                Case SYSTEM_MODE.SYS_MODE_HQ
                    sprSHIP = .sprSHIP_HQS

                Case SYSTEM_MODE.SYS_MODE_PIC
                    sprSHIP = .sprSHIP_PICS
            End Select
        End With


        ' Either radio button counts, matching the test in ShipListDispChange.
        If frmMain.rbtnSHIPdisp2_PICS.Checked OrElse frmMain.rbtnSHIPdisp2_HQS.Checked Then
            shipDisp = 1
        End If

        Dim idx As Integer
        ' Ticked ship codes are joined in sheet order. For example, ticks on AB and EF but not CD
        ' give "AB,EF". In selected-list mode the sheet holds only the filtered rows, so only
        ' those rows can be saved.
        For idx = 0 To sprSHIP.Sheets(0).RowCount - 1
            If CBool(sprSHIP.Sheets(0).Cells(idx, COL_SHIP_WAIHI_KAI_SEL).Value) Then
                ' A comma is added only between entries, so the string has no leading or trailing
                ' comma.
                If shipSel <> "" Then
                    shipSel = shipSel & ","
                End If
                shipSel = shipSel & sprSHIP.Sheets(0).Cells(idx, COL_SHIP_ABR).Value
            End If
        Next idx

        ' MODE and SEL are written together. SetShipList and ShipListDispChange read SEL back on
        ' the next load.
        SetINIValue("SHIPDISP", "MODE", shipDisp, "")
        SetINIValue("SHIPDISP", "SEL", shipSel, "")

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

End Module
