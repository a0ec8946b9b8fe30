' Sets the Japanese captions on the main form. The form itself is labelled first, then the tab
' headers, then the menu controls for the mode held in glbAppInfo.SYSMODE (0, 1 or 2). After that
' come the plan, progress, history, running-hours and notice pages that every mode shares. Nearly
' every caption goes through setJText, and its last argument varies from control to control.
' Spread headers that sit on button cells get their caption through the ButtonCellType. Option
' flags read through getOptionValue choose the wording of a few buttons and which running-hours
' headers exist. Trace lines carrying the method name are logged at entry and exit.
Imports System.Reflection
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports DORLELIO.PmError
Partial Public Class frmMain
    Inherits Form

#Region "JP化処理"
    '*********************************************************************************
    '	[機能]	JP化処理
    '	[戻値]	無し
    '	[備考]
    '*********************************************************************************
    Private Sub setJPText()

        '2016.1.26 ログ出力
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodInfo.GetCurrentMethod.Name)

        ' Used only near the end, to hold the legend of two-letter codes shown on the work-history
        ' page.
        Dim strGuide As String

        'フォーム上のコントロールのテキストを設定
        setJText(Me, "", True, 0!)

        'Tabコントロール
        With Me.tabMain
            ' TabPages is indexed by position, so tabMain must hold at least six pages in this
            ' order: menu, plan, progress, history, running hours, preparation notice. If the
            ' pages are reordered, these captions land on the wrong pages.
            setJText(.TabPages(0), "メニュー", True, 0!)
            setJText(.TabPages(1), "作業計画", True, 0!)
            setJText(.TabPages(2), "作業進捗", True, 0!)
            setJText(.TabPages(3), "作業履歴", True, 0!)
            setJText(.TabPages(4), "機器運転時間", True, 0!)
            setJText(.TabPages(5), "準備通知", True, 0!)
        End With

        ' Each mode has its own set of menu controls, suffixed _SBS, _HQS or _PICS, and only the
        ' matching set is labelled. A SYSMODE outside 0 to 2 matches no case, so none of these
        ' controls gets a caption here.
        Select Case glbAppInfo.SYSMODE
            Case 0                                          'SHIP-SBS
                'スプレッドコントロール
                With Me.sprSHIP_SBS.Sheets(0).ColumnHeader
                    ' Header row 0 of the ship list is addressed by column, and column 0 is left
                    ' as it is.
                    setJText(.Cells(0, 1), "船名", True, 0.5!)
                    setJText(.Cells(0, 2), "コード", True, 0.5!)
                    setJText(.Cells(0, 3), "就航日", True, 0.5!)
                    ' Columns 4 to 6 get no header text, only a cell Note: the overdue
                    ' critical-equipment notice, the preparation notice and the import-received
                    ' notice.
                    .Cells(0, 4).Note = "重要機器の期限切れ通知"
                    .Cells(0, 5).Note = "準備通知"
                    .Cells(0, 6).Note = "インポートデータ受信通知"
                End With

                'ラベル
                setJText(lblGuide1_SBS, "システム使用方法" & ChrW(12288) & "[ ]は権限を示します。", True, 0!)
                ' This legend defines the letters [A] to [D] that are appended to the button
                ' captions below, so keep the letters in step with it.
                setJText(lblGuide2_SBS, "[A]:システム管理者 [B]:承認者 [C]:データ入力者 [D]:参照者", True, 0!)

                'グループボックス
                setJText(grpEveryday_SBS, "日常業務", True, 0!)           'グループ

                'ボタン
                setJText(btnChkSTP_SBS, "作業進捗の確認" & ChrW(160) & " [D]", True, 0!)
                setJText(lblSagyou, "定期整備および故障修理作業の実施", True, 0!)
                ' OPTION_FLAG11 picks the wording of the report button. A value that CDbl turns
                ' into 1, such as "1", gives the register wording; any other number, such as "0",
                ' gives the input wording. CDbl throws if the value cannot be converted to a
                ' number.
                If CDbl(getOptionValue("OPTION_FLAG11")) = 1 Then
                    setJText(btnInpWR_SBS, "作業報告書の登録" & ChrW(160) & " [C]", True, 0!)
                Else
                    setJText(btnInpWR_SBS, "作業報告書の入力" & ChrW(160) & " [C]", True, 0!)
                End If
                ' Each button caption joins its text to its permission letter with ChrW(160), a
                ' no-break space, followed by an ordinary space.
                setJText(btnApvWR_SBS, "作業報告書の承認" & ChrW(160) & " [B]", True, 0!)

                ' The month-start group holds the running-hours, plan-update and maintenance-data
                ' buttons. The export button after them stands outside any group caption.
                setJText(grpFistDay_SBS, "月初の作業", True, 0!)          'グループ

                setJText(btUpdRH_SBS, "運転時間の更新" & ChrW(160) & " [C]", True, 0!)
                setJText(btnUpdLTP_SBS, "作業計画の更新" & ChrW(160) & " [B]", True, 0!)
                setJText(btnModMI_SBS, "定期整備作業データの修正" & ChrW(160) & " [C]", True, 0!)

                setJText(lblIfNess, "( 必要時 )", True, 0!)

                setJText(btnEXP_SBS, "エクスポートファイルの作成" & ChrW(160) & " [C]", True, 0!)

                setJText(grpRecv_SBS, "本社からのデータ受信時", True, 0!)    'グループ

                setJText(btnIMP_SBS, "データのインポート" & ChrW(160) & " [C]", True, 0!)

                setJText(grpNecessary_SBS, "必要時", True, 0!)            'グループ

                setJText(btnPassWD_SBS, "パスワードの変更" & ChrW(160) & " [A]", True, 0!)
                setJText(btnCtrl_SBS, "オプション項目の設定" & ChrW(160) & " [B]", True, 0!)
                setJText(btnBkupRest_SBS, "データベースのバックアップおよび復旧" & ChrW(160) & " [C]", True, 0!)

                ' The department group and its two radio buttons pass 0.5 as the last argument,
                ' where the other menu buttons pass 0.
                setJText(grpDEPT_SBS, "所掌区分", True, 0.5!)            'グループ
                setJText(optDeptDECK_SBS, "甲板部", True, 0.5!)          'ラジオボタン
                setJText(optDeptENG_SBS, "機関部", True, 0.5!)           'ラジオボタン

                setJText(btnMenuPRT_SBS, "印刷", True, 0!)
                ' Print preview passes -2.5 rather than 0, the same value used for every preview
                ' and back-to-menu button further down; keep each control's own value when copying
                ' a line.
                setJText(btnMenuPrv_SBS, "印刷プレビュー", True, -2.5!)
                setJText(btnEnd_SBS, "終了", True, 0!)

                'グループボックス
                setJText(grpIHE_SBS, "データインポート/エクスポート履歴", True, 0!)

                'Tabコントロール. タブページ
                With Me.tabIEH_SBS
                    ' The three history pages (work report, plan, outstanding work) match the
                    ' three history spreads below: sprIEHWR, sprIEHLTP and sprIEHOS.
                    setJText(.TabPages(0), "作業報告", True, 0!)
                    setJText(.TabPages(1), "作業計画", True, 0!)
                    setJText(.TabPages(2), "未実施作業", True, 0!)
                End With

                'スプレッドコントロール
                With Me.sprIEHWR_SBS.Sheets(0).ColumnHeader
                    ' Only header columns 1 to 4 are labelled; column 0 keeps its existing text.
                    setJText(.Cells(0, 1), "インポート", True, 0.5!)
                    setJText(.Cells(0, 2), "エクスポート", True, 0.5!)
                    setJText(.Cells(0, 3), "作業期間", True, 0.5!)
                    setJText(.Cells(0, 4), "送信ステータス", True, 0.5!)
                End With

                'スプレッドコントロール
                With Me.sprIEHLTP_SBS.Sheets(0).ColumnHeader
                    setJText(.Cells(0, 1), "インポート", True, 0.5!)
                    setJText(.Cells(0, 2), "エクスポート", True, 0.5!)
                    setJText(.Cells(0, 3), "更新日", True, 0.5!)
                    setJText(.Cells(0, 4), "更新者", True, 0.5!)
                    setJText(.Cells(0, 5), "承認日", True, 0.5!)
                    setJText(.Cells(0, 6), "承認者", True, 0.5!)
                End With

                'ラベル
                setJText(lblNonCritical_SBS, "重要機器以外", True, 0.5!)
                ' The four colour labels read as bands of one percentage value. For example, 2%
                ' falls under blue (1% up to below 3%), and 6% or more falls under red.
                setJText(lblGR_SBS, "緑 : 値 < 1%", True, 0.5!)
                setJText(lblBR_SBS, "青 : 値 < 3%", True, 0.5!)
                setJText(lblBW_SBS, "茶 : 値 < 6%", True, 0.5!)
                setJText(lblRD_SBS, "赤 : 値 >= 6%", True, 0.5!)

                'スプレッドコントロール
                With Me.sprIEHOS_SBS.Sheets(0)

                    ' This spread is addressed through Sheets(0).Cells rather than ColumnHeader,
                    ' so data rows 0 and 1 form a two-row heading. Row 0 carries group buttons at
                    ' columns 2 and 5, and row 1 the sub-columns under each group. Row 14, column
                    ' 0 receives the total caption, so the sheet needs at least 15 rows.
                    setJText(.Cells(0, 1), "調査日", True, 0.5!)
                    ' The cell text is cleared and the group caption goes on its ButtonCellType.
                    ' The CType cast requires the cell to already be a button cell; otherwise it
                    ' throws at run time.
                    setJText(.Cells(0, 2), "", True, 0.5!)
                    CType(.Cells(0, 2).CellType, ButtonCellType).Text = "重要機器以外"

                    setJText(.Cells(1, 2), "未実施作業", True, 0.5!)
                    ' ControlChars.CrLf splits the planned-work caption over two lines within the
                    ' cell.
                    setJText(.Cells(1, 3), "計画された" & ControlChars.CrLf & "作業", True, 0.5!)
                    setJText(.Cells(1, 4), "値", True, 0.5!)

                    setJText(.Cells(0, 5), "", True, 0.5!)
                    CType(.Cells(0, 5).CellType, ButtonCellType).Text = "重要機器"

                    setJText(.Cells(1, 5), "未実施作業", True, 0.5!)
                    setJText(.Cells(1, 6), "計画された" & ControlChars.CrLf & "作業", True, 0.5!)
                    setJText(.Cells(1, 7), "値", True, 0.5!)

                    setJText(.Cells(14, 0), "合計", True, 0.5!)
                End With

                'チャート
                With Me.chartIEHOS_SBS
                    ' The legend style gets empty text. The series names come from the two
                    ' SeriesList labels: index 0 is non-critical and index 1 is critical, the same
                    ' left-to-right order as the spread's button groups.
                    setJText(.Legend.Style, "", True, 0.5!)

                    With .ChartGroups.Group0
                        .ChartData.SeriesList(0).Label = "重要機器以外"
                        .ChartData.SeriesList(1).Label = "重要機器"
                    End With

                End With

                'グループボックス
                setJText(grpIEHOSNOTE_SBS, "<注意>", True, 0!)
                ' The doubled quotes in the literal put quotation marks around the
                ' outstanding-work term. The note says the figures are computed from month-end
                ' data.
                setJText(lblOSTNOTE_SBS, """未実施作業""は月末時点でのデータを基に計算されています。", True, 0!)
                setJText(btnIndicatedItem_SBS, "検査官指摘項目", True, 0!)

            ' The HQS menu has no everyday-work group. It adds ship add, modify and delete
            ' buttons, the fleet-wide outstanding-work button and master data creation.
            Case 1                                          'SHIP-HQS
                'スプレッドコントロール
                With Me.sprSHIP_HQS.Sheets(0).ColumnHeader
                    setJText(.Cells(0, 1), "船名", True, 0.5!)
                    setJText(.Cells(0, 2), "コード", True, 0.5!)
                    setJText(.Cells(0, 3), "就航日", True, 0.5!)
                    .Cells(0, 4).Note = "重要機器の期限切れ通知"
                    .Cells(0, 5).Note = "準備通知"
                    .Cells(0, 6).Note = "インポートデータ受信通知"
                End With

                'ラベル
                setJText(lblGuide1_HQS, "システム使用方法" & ChrW(12288) & "[ ]は権限を示します。", True, 0!)
                setJText(lblGuide2_HQS, "[A]:システム管理者 [B]:承認者 [C]:データ入力者 [D]:参照者", True, 0!)

                setJText(grpFistDay_HQS, "月初の作業", True, 0!)
                ' The month-start group here holds import, plan approval, head-office comment
                ' entry and report confirmation, a different set from the SBS group of the same
                ' name.
                setJText(btnIMP_HQS, "データのインポート" & ChrW(160) & " [C]", True, 0!)
                setJText(btnApvLTP_HQS, "作業計画の承認" & ChrW(160) & " [B]", True, 0!)
                setJText(btnInpCC_HQS, "本社コメントの入力" & ChrW(160) & " [C]", True, 0!)
                setJText(btnCfmWR_HQS, "作業報告書の確認" & ChrW(160) & " [B]", True, 0!)

                setJText(btnEXP_HQS, "エクスポートファイルの作成" & ChrW(160) & " [C]", True, 0!)

                setJText(grpNecessary_HQS, "必要時", True, 0!)

                setJText(btnPassWD_HQS, "パスワードの変更" & ChrW(160) & " [A]", True, 0!)
                setJText(btnCtrl_HQS, "オプション項目の設定" & ChrW(160) & " [B]", True, 0!)
                setJText(btnBkupRest_HQS, "データベースのバックアップおよび復旧" & ChrW(160) & " [C]", True, 0!)

                setJText(grpDEPT_HQS, "所掌区分", True, 0.5!)            'グループ
                setJText(optDeptDECK_HQS, "甲板部", True, 0.5!)          'ラジオボタン
                setJText(optDeptENG_HQS, "機関部", True, 0.5!)           'ラジオボタン

                setJText(btnMenuPRT_HQS, "印刷", True, 0!)
                setJText(btnMenuPRV_HQS, "印刷プレビュー", True, -2.5!)
                setJText(btnEND_HQS, "終了", True, 0!)

                '船舶選択
                setJText(lblShip, "船舶：", True, 0!)

                '追加・修正・削除
                setJText(btnShipAppend, "追加", True, 0!)
                setJText(btnShipModify, "修正", True, 0!)
                setJText(btnShipDelete, "削除", True, 0!)

                '全船未実施作業集約
                setJText(btnFleetOS, "未実施作業(全船)", True, 0!)

                'マスターデータ作成
                setJText(btnMasterDC, "マスターデータ作成", True, 0!)

                setJText(btnEND_HQS, "終了", True, 0!)

                'グループボックス
                setJText(grpIHE_HQS, "データインポート/エクスポート履歴", True, 0!)

                'Tabコントロール. タブページ
                With Me.tabIEH_HQS
                    ' HQS passes 0.5 for its history tab pages, where SBS and PICS pass 0.
                    setJText(.TabPages(0), "作業報告", True, 0.5!)

                    ' lblIEH_HQS is written without a leading dot, so it is a form control, not a
                    ' member of the tab control in the With block.
                    setJText(lblIEH_HQS, "作業報告", True, -0.5!)

                    setJText(.TabPages(1), "作業計画", True, 0.5!)
                    setJText(.TabPages(2), "未実施作業", True, 0.5!)
                End With

                'スプレッドコントロール
                With Me.sprIEHWR_HQS.Sheets(0).ColumnHeader
                    setJText(.Cells(0, 1), "インポート", True, 0.5!)
                    setJText(.Cells(0, 2), "エクスポート", True, 0.5!)
                    setJText(.Cells(0, 3), "作業期間", True, 0.5!)
                    setJText(.Cells(0, 4), "送信ステータス", True, 0.5!)
                End With

                'スプレッドコントロール
                With Me.sprIEHLTP_HQS.Sheets(0).ColumnHeader
                    setJText(.Cells(0, 1), "インポート", True, 0.5!)
                    setJText(.Cells(0, 2), "エクスポート", True, 0.5!)
                    setJText(.Cells(0, 3), "更新日", True, 0.5!)
                    setJText(.Cells(0, 4), "更新者", True, 0.5!)
                    setJText(.Cells(0, 5), "承認日", True, 0.5!)
                    setJText(.Cells(0, 6), "承認者", True, 0.5!)
                End With

                'ラベル
                setJText(lblNonCritical_HQS, "重要機器以外", True, 0.5!)
                setJText(lblGR_HQS, "緑 : 値 < 1%", True, 0.5!)
                setJText(lblBR_HQS, "青 : 値 < 3%", True, 0.5!)
                setJText(lblBW_HQS, "茶 : 値 < 6%", True, 0.5!)
                setJText(lblRD_HQS, "赤 : 値 >= 6%", True, 0.5!)

                'スプレッドコントロール
                With Me.sprIEHOS_HQS.Sheets(0)

                    setJText(.Cells(0, 1), "調査日", True, 0.5!)
                    setJText(.Cells(0, 2), "", True, 0.5!)
                    CType(.Cells(0, 2).CellType, ButtonCellType).Text = "重要機器以外"

                    setJText(.Cells(1, 2), "未実施作業", True, 0.5!)
                    setJText(.Cells(1, 3), "計画された" & ControlChars.CrLf & "作業", True, 0.5!)
                    ' The HQS sheet heads its value sub-columns with % where the SBS and PICS
                    ' sheets use 値.
                    setJText(.Cells(1, 4), "%", True, 0.5!)

                    setJText(.Cells(0, 5), "", True, 0.5!)
                    CType(.Cells(0, 5).CellType, ButtonCellType).Text = "重要機器"

                    setJText(.Cells(1, 5), "未実施作業", True, 0.5!)
                    setJText(.Cells(1, 6), "計画された" & ControlChars.CrLf & "作業", True, 0.5!)
                    setJText(.Cells(1, 7), "%", True, 0.5!)

                    setJText(.Cells(14, 0), "合計", True, 0.5!)
                End With

                'チャート
                With Me.chartIEHOS_HQS
                    setJText(.Legend.Style, "", True, 0.5!)

                    With .ChartGroups.Group0
                        .ChartData.SeriesList(0).Label = "重要機器以外"
                        .ChartData.SeriesList(1).Label = "重要機器"
                    End With
                End With

                'グループボックス
                setJText(grpIEHOSNOTE_HQS, "<注意>", True, 0!)
                setJText(lblOSTNOTE_HQS, """未実施作業""は月末時点でのデータを基に計算されています。", True, 0!)
                setJText(btnIndicatedItem_HQS, "検査官指摘項目", True, 0!)

            ' PICS mode has no export, import or received-data controls. Its history tab has only
            ' two pages, so TabPages(0) is the plan page here, and no work-report history spread
            ' is labelled.
            Case 2                                          'SHIP-PICS
                'スプレッドコントロール
                With Me.sprSHIP_PICS.Sheets(0).ColumnHeader
                    setJText(.Cells(0, 1), "船名", True, 0.5!)
                    setJText(.Cells(0, 2), "コード", True, 0.5!)
                    setJText(.Cells(0, 3), "就航日", True, 0.5!)
                    ' Only two notes are set, because the PICS ship list has no import-received
                    ' column.
                    .Cells(0, 4).Note = "重要機器の期限切れ通知"
                    .Cells(0, 5).Note = "準備通知"
                End With

                'ラベル
                setJText(lblGuide1_PICS, "システム使用方法" & ChrW(12288) & "[ ]は権限を示します。", True, 0!)
                setJText(lblGuide2_PICS, "[A]:システム管理者 [B]:承認者 [C]:データ入力者 [D]:参照者", True, 0!)

                'グループボックス
                setJText(grpEveryday_PICS, "日常業務", True, 0!)           'グループ

                'ボタン
                setJText(btnChkSTP_PICS, "作業進捗の確認" & ChrW(160) & " [D]", True, 0!)
                setJText(lblSagyou_PICS, "定期整備および故障修理作業の実施", True, 0!)
                ' Same OPTION_FLAG11 choice as in SBS mode, applied to the PICS report button.
                If CDbl(getOptionValue("OPTION_FLAG11")) = 1 Then
                    setJText(btnInpWR_PICS, "作業報告書の登録" & ChrW(160) & " [C]", True, 0!)
                Else
                    setJText(btnInpWR_PICS, "作業報告書の入力" & ChrW(160) & " [C]", True, 0!)
                End If
                setJText(btnApvWR_PICS, "作業報告書の承認" & ChrW(160) & " [B]", True, 0!)

                setJText(grpFistDay_PICS, "月初の作業", True, 0!)          'グループ

                setJText(btUpdRH_PICS, "運転時間の更新" & ChrW(160) & " [C]", True, 0!)
                setJText(btnUpdLTP_PICS, "作業計画の更新" & ChrW(160) & " [B]", True, 0!)
                setJText(btnModMI_PICS, "定期整備作業データの修正" & ChrW(160) & " [C]", True, 0!)

                setJText(lblIfNess_PICS, "( 必要時 )", True, 0!)

                setJText(grpNecessary_PICS, "必要時", True, 0!)            'グループ

                setJText(btnPassWD_PICS, "パスワードの変更" & ChrW(160) & " [A]", True, 0!)
                setJText(btnCtrl_PICS, "オプション項目の設定" & ChrW(160) & " [B]", True, 0!)
                setJText(btnBkupRest_PICS, "データベースのバックアップおよび復旧" & ChrW(160) & " [C]", True, 0!)

                setJText(grpDEPT_PICS, "所掌区分", True, 0.5!)            'グループ
                setJText(optDeptDECK_PICS, "甲板部", True, 0.5!)          'ラジオボタン
                setJText(optDeptENG_PICS, "機関部", True, 0.5!)           'ラジオボタン

                setJText(btnMenuPRT_PICS, "印刷", True, 0!)
                setJText(btnMenuPrv_PICS, "印刷プレビュー", True, -2.5!)
                setJText(btnEnd_PICS, "終了", True, 0!)

                'グループボックス
                setJText(grpIHE_PICS, "データインポート/エクスポート履歴", True, 0!)

                'Tabコントロール. タブページ
                With Me.tabIEH_PICS
                    ' With two pages, indexes 0 and 1 are plan and outstanding; a third page would
                    ' stay unlabelled.
                    setJText(.TabPages(0), "作業計画", True, 0!)
                    setJText(.TabPages(1), "未実施作業", True, 0!)
                End With

                'スプレッドコントロール
                With Me.sprIEHLTP_PICS.Sheets(0).ColumnHeader
                    setJText(.Cells(0, 1), "インポート", True, 0.5!)
                    setJText(.Cells(0, 2), "エクスポート", True, 0.5!)
                    setJText(.Cells(0, 3), "更新日", True, 0.5!)
                    setJText(.Cells(0, 4), "更新者", True, 0.5!)
                    setJText(.Cells(0, 5), "承認日", True, 0.5!)
                    setJText(.Cells(0, 6), "承認者", True, 0.5!)
                End With
                '履歴_未実施作業
                'ラベル
                setJText(lblNonCritical_PICS, "重要機器以外", True, 0.5!)
                setJText(lblGR_PICS, "緑 : 値 < 1%", True, 0.5!)
                setJText(lblBR_PICS, "青 : 値 < 3%", True, 0.5!)
                setJText(lblBW_PICS, "茶 : 値 < 6%", True, 0.5!)
                setJText(lblRD_PICS, "赤 : 値 >= 6%", True, 0.5!)

                'スプレッドコントロール
                With Me.sprIEHOS_PICS.Sheets(0)

                    setJText(.Cells(0, 1), "調査日", True, 0.5!)
                    setJText(.Cells(0, 2), "", True, 0.5!)
                    CType(.Cells(0, 2).CellType, ButtonCellType).Text = "重要機器以外"

                    setJText(.Cells(1, 2), "未実施作業", True, 0.5!)
                    setJText(.Cells(1, 3), "計画された" & ControlChars.CrLf & "作業", True, 0.5!)
                    setJText(.Cells(1, 4), "値", True, 0.5!)

                    setJText(.Cells(0, 5), "", True, 0.5!)
                    CType(.Cells(0, 5).CellType, ButtonCellType).Text = "重要機器"

                    setJText(.Cells(1, 5), "未実施作業", True, 0.5!)
                    setJText(.Cells(1, 6), "計画された" & ControlChars.CrLf & "作業", True, 0.5!)
                    setJText(.Cells(1, 7), "値", True, 0.5!)

                    ' As in the other modes, the total caption sits at row 14, column 0 of the
                    ' outstanding-work sheet.
                    setJText(.Cells(14, 0), "合計", True, 0.5!)
                End With

                'チャート
                With Me.chartIEHOS_PICS
                    setJText(.Legend.Style, "", True, 0.5!)

                    With .ChartGroups.Group0
                        .ChartData.SeriesList(0).Label = "重要機器以外"
                        .ChartData.SeriesList(1).Label = "重要機器"
                    End With
                End With

                'グループボックス
                setJText(grpIEHOSNOTE_PICS, "<注意>", True, 0!)
                setJText(lblOSTNOTE_PICS, """未実施作業""は月末時点でのデータを基に計算されています。", True, 0!)

        End Select

        ' The running-hours daily report button exists once per mode, so each case labels its own
        ' copy. An unknown mode labels none of them.
        Select Case glbAppInfo.SYSMODE

            Case 0
                setJText(btnRunHRep_SBS, "運転日報", True, 0.5!)
            Case 1
                setJText(btnRunHRep_HQS, "運転日報", True, 0.5!)
            Case 2
                setJText(btnRunHRep_PICS, "運転日報", True, 0.5!)
        End Select

        'WPボタン
        setJText(btnWP_LTP, "作業手順", True, 0!)

        '作業計画の承認/承認
        Select Case glbAppInfo.SYSMODE

            ' btnUpdatePlan_LTP is one button shared by all modes. Its caption reads update in
            ' modes 0 and 2 and approve in mode 1; any other mode sets no caption here.
            Case 0, 2 'アプリケーション・モード=ship-sbs(0) ,ship-pics(2)
                setJText(btnUpdatePlan_LTP, "作業計画の更新", True, 0!)

            Case 1 'アプリケーション・モード=ship-HQS(1)
                setJText(btnUpdatePlan_LTP, "作業計画の承認", True, 0!)

        End Select

        ' The plan-page buttons from here on are labelled without any mode check.
        setJText(btnModify_LTP, "修正", True, 0!)
        setJText(btnAppend_LTP, "追加", True, 0!)
        setJText(btnDelete_LTP, "削除", True, 0!)

        'データ抽出
        setJText(btnFilter_LTP, "データ抽出", True, 0!)
        setJText(btnPrint_LTP, "印刷", True, 0!)
        setJText(btnPreview_LTP, "印刷プレビュー", True, -2.5!)
        setJText(btnMenu_LTP, "メニューに戻る", True, -2.5!)
        setJText(btnCodeSerch_LTP, "コード検索", True, 0!)

        'グループボックス
        setJText(grpViewterm_LTP, "表示切替", True, 0!)
        ' The group width is fixed in code after its caption is set: 240 here for the four period
        ' options, and 560 on the progress page for six filter options.
        grpViewterm_LTP.Width = 240

        'ラジオボタン
        setJText(opt1Y_LTP, "１年", True, 0!)
        setJText(optNext1Y_LTP, "来年", True, 0!)
        setJText(opt6Y_LTP, "６年", True, 0!)
        setJText(opt12Y_LTP, "１２年", True, 0!)
        setJText(lblUpdateByT_LTP, "更新者", True, 0!)
        setJText(lblUpdateOnT_LTP, "更新日", True, 0!)
        setJText(lblApprovedByT_LTP, "承認者", True, 0!)
        setJText(lblApprovedOnT_LTP, "承認日", True, 0!)

        'ラベル
        setJText(lblWCD_LTP, "作業実施日", True, 0.5!)
        setJText(lblDD_LTP, "作業実施予定日", True, 0.5!)
        setJText(lblOD_LTP, "期限切れ", True, 0.5!)
        setJText(lblPOST_LTP, "延伸された作業", True, 0.5!)

        ' The plan sheet labels header columns 1, 3, 4, 11, 13 and 14, uses column 5 as a button
        ' header and clears column 7. sprSTP and sprNotice repeat this layout, so a column change
        ' must be made in all three.
        With Me.sprLTP.Sheets(0).ColumnHeader
            setJText(.Cells(0, 1), "コード", True, 0.5!)
            setJText(.Cells(0, 3), "作業項目", True, 0.5!)
            setJText(.Cells(0, 4), "手順", True, 0.5!)
            setJText(.Cells(0, 5), "", True, 0!)
            CType(.Cells(0, 5).CellType, ButtonCellType).Text = "担当"
            setJText(.Cells(0, 7), "", True, 0!)
            setJText(.Cells(0, 11), "作業間隔", True, 0.5!)
            setJText(.Cells(0, 13), "前回作業日", True, 0.5!)
            setJText(.Cells(0, 14), "作業期日", True, 0.5!)
        End With

        'WP
        setJText(btnWP_STP, "作業手順の参照", True, 0!)

        ' The input and register buttons are both labelled here, whatever OPTION_FLAG11 holds.
        setJText(btnReportInput_STP, "作業報告の入力", True, 0!)
        setJText(btnReportRegist_STP, "作業報告の登録", True, 0!)
        setJText(btnQuit_STP, "入力の終了", True, 0!)

        'データ抽出
        setJText(btnFilter_STP, "データ抽出", True, 0!)
        setJText(btnPrint_STP, "印刷", True, 0!)
        setJText(btnPreview_STP, "印刷プレビュー", True, -2.5!)
        setJText(btnMenu_STP, "メニューに戻る", True, -2.5!)
        setJText(btnCodeSerch_STP, "コード検索", True, 0!)

        'グループボックス
        setJText(grpViewterm_STP, "表示切替", True, 0!)
        grpViewterm_STP.Width = 560

        'ラジオボタン
        setJText(optAllItem_STP, "全作業", True, -1.5!)
        ' All six filter options pass -1.5, unlike the radio buttons on the plan page, which pass
        ' 0.
        setJText(OptOverDue_STP, "期限切れ", True, -1.5!)
        setJText(optManthlyPlan_STP, "計画された作業", True, -1.5!)
        setJText(optOutStanding_STP, "未実施作業", True, -1.5!)
        setJText(optPostpone_STP, "延伸された作業", True, -1.5!)
        setJText(optIndicated_STP, "検査官指摘", True, -1.5!)

        setJText(btnPeriod_STP, "期間", True, 0.5!)

        setJText(lblReportInput_STP, "報告を入力する対象作業項目を選択してください。 ==> ", True, 0.5!)
        ' The year and month appear as dashes in this caption.
        setJText(lblOutStdg_STP, "未実施作業 : ----年--月", True, 0.5!)

        'スプレッドコントロール
        With Me.sprOuts_STP.Sheets(0).ColumnHeader

            ' This spread has two header rows. Row 0 places the non-critical and critical titles
            ' at columns 0 and 3. Row 1 gives each group three sub-columns: outstanding, planned
            ' and percentage, at columns 0 to 2 and 3 to 5.
            setJText(.Cells(0, 0), "重要機器以外", True, 0!)
            setJText(.Cells(0, 3), "重要機器", True, 0!)
            setJText(.Cells(1, 0), "未実施作業", True, 0!)
            setJText(.Cells(1, 1), "計画された作業", True, -1.0!)
            setJText(.Cells(1, 2), "(%)", True, 0!)
            setJText(.Cells(1, 3), "未実施作業", True, 0!)
            setJText(.Cells(1, 4), "計画された作業", True, -1.0!)
            setJText(.Cells(1, 5), "(%)", True, 0!)
        End With

        'ラベル
        setJText(lblWCD_STP, "作業実施日", True, 0.5!)
        setJText(lblDD_STP, "作業実施予定日", True, 0.5!)
        setJText(lblOD_STP, "期限切れ", True, 0.5!)
        setJText(lblPOST_STP, "延伸された作業", True, 0.5!)

        With Me.sprSTP.Sheets(0).ColumnHeader
            setJText(.Cells(0, 1), "コード", True, 0.5!)
            setJText(.Cells(0, 3), "作業項目", True, 0.5!)
            setJText(.Cells(0, 4), "手順", True, 0.5!)
            setJText(.Cells(0, 5), "", True, 0!)
            CType(.Cells(0, 5).CellType, ButtonCellType).Text = "担当"
            setJText(.Cells(0, 7), "", True, 0!)
            setJText(.Cells(0, 11), "作業間隔", True, 0.5!)
            setJText(.Cells(0, 13), "前回作業日", True, 0.5!)
            setJText(.Cells(0, 14), "作業期日", True, 0.5!)
            ' Only the progress sheet labels column 15; its caption is split over two lines.
            setJText(.Cells(0, 15), "未実施" & ControlChars.CrLf & "作業 (*)", True, 0.5!)
        End With

        'ボタン
        setJText(btnDetailWR_WH, "作業報告書", True, 0!)
        ' The history page uses the same buttons in every mode. Modes 0 and 2 show approve and
        ' edit; mode 1 shows confirm and comment.
        Select Case glbAppInfo.SYSMODE

            Case 0, 2 'アプリケーション・モード=ship-sbs ,ship-pics
                setJText(btnApprove_WH, "作業報告の承認", True, 0!)
                setJText(btnModify_WH, "編集", True, 0!)

            Case 1 'アプリケーション・モード=ship-HQS
                setJText(btnApprove_WH, "作業報告の確認", True, 0!)
                setJText(btnModify_WH, "コメント", True, 0!)
        End Select
        setJText(btnDelete_WH, "削除", True, 0!)
        setJText(btnFilter_WH, "データ抽出", True, 0!)
        setJText(btnPrint_WH, "印刷", True, 0!)
        setJText(btnPreview_WH, "印刷プレビュー", True, -2.5!)
        setJText(btnMenu_WH, "メニューに戻る", True, -2.5!)
        setJText(btnCodeSerch_WH, "コード 検索", True, 0!)
        '承認・承認終了の切替
        Select Case glbAppInfo.SYSMODE
            Case 0, 2
                setJText(btnApproveAll_WH, "全項目の一括承認", True, 0!)
                setJText(btnQuit_WH, "承認終了", True, 0!)
                setJText(lblApprovedBy_WH, "承認する作業報告を選択してください。", True, 0!)
                setJText(chklbl_WH, "承認済", True, 0.5!)
            Case 1
                ' In mode 1, an OPTION_FLAG17 value of 1 labels two bulk-confirm buttons, first
                ' and second pass. Otherwise only btnApproveAll_WH gets a caption, and
                ' btnConfirm2All_WH is left untouched here.
                If CDbl(getOptionValue("OPTION_FLAG17")) = 1 Then
                    setJText(btnApproveAll_WH, "全項目の一括確認(1st)", True, 0!)
                    setJText(btnConfirm2All_WH, "全項目の一括確認(2nd)", True, 0!)
                Else
                    setJText(btnApproveAll_WH, "全項目の一括確認", True, 0!)
                End If
                setJText(btnQuit_WH, "確認終了", True, 0!)
                setJText(lblApprovedBy_WH, "確認する作業報告を選択してください。", True, 0!)
                setJText(chklbl_WH, "確認済", True, 0.5!)
        End Select

        setJText(btnSort_WH, "並び換え", True, 0!)
        '2020.04.04 この時点でアプリケーション・モードは取得済
        strGuide = "DR:入渠修理  PR:未解決項目  CL:未解決事項の解決  SC:本船からのコメント  CC:会社からのコメント  AT:添付ファイル"
        ' Legend of the two-letter codes: dock repair, pending item, pending-item resolution, ship
        ' comment, company comment, attachment.
        setJText(lblGuide_WH, strGuide, True, 0.5!)
        'スプレッドコントロール
        With Me.sprWH.Sheets(0).ColumnHeader
            ' The history sheet's layout differs from the plan sheets. Code is in column 2, item
            ' in column 4 and the button header in column 5, with columns 8 to 11 holding the done
            ' date, report, file number and voyage number.
            setJText(.Cells(0, 2), "コード", True, 0.5!)
            setJText(.Cells(0, 4), "作業項目", True, 0.5!)
            setJText(.Cells(0, 5), "", True, 0!)
            CType((.Cells(0, 5).CellType), ButtonCellType).Text = "担当"


            setJText(.Cells(0, 7), "", True, 0!)
            setJText(.Cells(0, 8), "実施日", True, 0.5!)
            setJText(.Cells(0, 9), "報告書", True, 0.5!)
            setJText(.Cells(0, 10), "ファイルNo", True, 0.5!)
            setJText(.Cells(0, 11), "航海No", True, 0.5!)

        End With

        'ボタン
        setJText(btnDetail_ERH, "機器詳細", True, 0!)
        setJText(btnUpdate_ERH, "運転時間入力", True, 0!)
        setJText(btnSave_ERH, "データ保存", True, 0!)
        setJText(btnCancel_ERH, "キャンセル", True, 0!)
        setJText(btnPrint_ERH, "印刷", True, 0!)
        ' Preview and back-to-menu on the running-hours page also pass -2.5, like their
        ' counterparts on the other pages.
        setJText(btnPreview_ERH, "印刷プレビュー", True, -2.5!)
        setJText(btnMenu_ERH, "メニューに戻る", True, -2.5!)
        'ラベル
        setJText(lblUpdateon_ERH, "運転時間更新日 :", True, 0!)

        'グループボックス
        setJText(grpRunHView, "表示切替", True, 0!)
        'ラジオボタン
        setJText(rbtnRunH1, "全機器", True, 0!)
        ' The two radio buttons switch the view between all equipment and equipment tracked by
        ' running hours.
        setJText(rbtnRunH2, "運転時間機器", True, 0!)
        setJText(btnSN2Link, "SeaNaviデータ連携", True, 0!)


        'スプレッドコントロール
        With Me.sprERH.Sheets(0).ColumnHeader
            ' Columns 0 and 1 are labelled for every option value; the remaining headers depend on
            ' OPTION_FLAG4.
            setJText(.Cells(0, 0), "コード", True, 0.5!)
            setJText(.Cells(0, 1), "機器名称", True, 0.5!)

            '2015.1.27 運転時間
            Select Case getOptionValue("OPTION_FLAG4")
                Case CStr(PmConst.NUM_FIXEDOPF4.CREATE_MONTHLY_RA_RETURN_TYPE_DATA)
                    ' Both monthly data types head column 2 as last month's actual hours. Column 3
                    ' is a button header in modes 0 and 2, captioned on its ButtonCellType, and
                    ' plain text in every other mode.
                    setJText(.Cells(0, 2), "前月実" & ControlChars.CrLf & "運転時間", True, 0.5!)
                    Select Case glbAppInfo.SYSMODE
                        Case 0, 2
                            CType((.Cells(0, 3).CellType), ButtonCellType).Text = "積算" & ControlChars.CrLf & "運転時間"
                        Case Else
                            setJText(.Cells(0, 3), "積算" & ControlChars.CrLf & "運転時間", True, 0.5!)
                    End Select
                Case CStr(PmConst.NUM_FIXEDOPF4.CREATE_MONTHLY_REPORT_TYPE_DATA)
                    setJText(.Cells(0, 2), "前月実" & ControlChars.CrLf & "運転時間", True, 0.5!)
                    Select Case glbAppInfo.SYSMODE
                        Case 0, 2
                            CType((.Cells(0, 3).CellType), ButtonCellType).Text = "積算" & ControlChars.CrLf & "運転時間"
                        Case Else
                            setJText(.Cells(0, 3), "積算" & ControlChars.CrLf & "運転時間", True, 0.5!)
                    End Select
                    ' Only the report type labels columns 6 and 7, as a two-row heading:
                    ' next-month forecast over the value and rate sub-columns.
                    setJText(.Cells(0, 6), "次月予想運転時間", True, 0.5!)
                    setJText(.Cells(1, 6), "値", True, 0.5!)
                    setJText(.Cells(1, 7), "レート (%)", True, 0.5!)
                Case Else
                    ' Otherwise column 2 is the monthly average, and column 3 is always plain text
                    ' with no button cast.
                    setJText(.Cells(0, 2), "月間平均" & ControlChars.CrLf & "運転時間", True, 0.5!)
                    setJText(.Cells(0, 3), "積算" & ControlChars.CrLf & "運転時間", True, 0.5!)
            End Select
            '2015.1.22
            setJText(.Cells(0, 4), "作業報告との" & ControlChars.CrLf & "積算運転時間差分", True, 0.5!)
            ' Columns 4 and 5 are labelled under every OPTION_FLAG4 value. Column 4's note says it
            ' holds the difference between cumulative hours and those in the latest work report.
            .Cells(0, 4).Note = "積算運転時間と最新作業報告書の積算運転時間の差分"
            setJText(.Cells(0, 5), "次月予想" & ControlChars.CrLf & "運転時間", True, 0.5!)

        End With

        'チェックボックス
        setJText(chkRate, "レート換算を使用する。", True, 0.5!)

        Select Case glbAppInfo.SYSMODE

            ' The acknowledge buttons are labelled only in mode 1; the checked label just after is
            ' set in every mode.
            Case 1
                setJText(btnAcknowledged, "確認", True, 0!)
                setJText(btnAcknowledgedQuit, "確認終了", True, 0!)

        End Select
        setJText(chklblNotice, "確認済", True, 0.5!)

        'データ抽出
        setJText(btnFilter_Notice, "データ抽出", True, 0!)
        ' The notice page repeats the filter, print, preview, menu and code-search buttons of the
        ' plan page with the same arguments.
        setJText(btnPrint_Notice, "印刷", True, 0!)
        setJText(btnPreview_Notice, "印刷プレビュー", True, -2.5!)
        setJText(btnMenu_Notice, "メニューに戻る", True, -2.5!)
        setJText(btnCodeSerch_Notice, "コード検索", True, 0!)

        'ラベル
        setJText(lblOD_Notice, "期限切れ", True, 0.5!)

        'ラベル
        setJText(lblUpdateOn_Notice, "作業計画更新日：", True, 0.5!)


        'スプレッドコントロール
        With Me.sprNotice.Sheets(0).ColumnHeader
            ' The same column layout as sprLTP, without the extra column 15 that sprSTP has.
            setJText(.Cells(0, 1), "コード", True, 0.5!)
            setJText(.Cells(0, 3), "作業項目", True, 0.5!)
            setJText(.Cells(0, 4), "手順", True, 0.5!)
            setJText(.Cells(0, 5), "", True, 0!)
            CType(.Cells(0, 5).CellType, ButtonCellType).Text = "担当"
            setJText(.Cells(0, 7), "", True, 0!)
            setJText(.Cells(0, 11), "作業間隔", True, 0.5!)
            setJText(.Cells(0, 13), "前回作業日", True, 0.5!)
            setJText(.Cells(0, 14), "作業期日", True, 0.5!)
        End With
        '2016.1.26 ログ出力
        log.DebugFormat("[TRACE] END : {0}", MethodInfo.GetCurrentMethod.Name)

    End Sub

#End Region
End Class
