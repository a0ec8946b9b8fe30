' Assigns Japanese captions to the work report form: the window title, tab pages, option buttons,
' labels, check boxes, buttons and the column headers of the parts grids. Most controls go through
' setJText, while grid headers are written straight into header cells. Controls on the TR2 layout
' and the second confirmer are only touched when getOptionValue("OPTION_FLAG17") returns 1, so
' with that option off they keep the text they already had. The approver and confirmer labels and
' check boxes are also moved right by 35 and 40 units. Each move adds to the current Left, so
' running setJPText twice on one form would shift them twice.
Partial Public Class frmWorkRep
    Inherits System.Windows.Forms.Form

#Region "声名エリア"

#End Region

#Region "メソッド"
    '******************************************************************************
    '機能 :フォームの日本語構築
    '
    '返り :なし
    '
    '備考 :なし
    '******************************************************************************
    Private Sub setJPText()
        ' Logs entry with the method name taken by reflection, so the trace shows "setJPText" and
        ' pairs with the END line at the bottom.
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod.Name)

        '-- フォームのテキスト
        setJText(Me, "作業報告", True)

        '-- タブ
        '１ページ
        setJText(RepairTabP1, "ページ１")
        setJText(RepairTabP2, "ページ２")

        '-- タブ
        '２ページ
        setJText(TroubleTabP1, "ページ１")
        setJText(TroubleTabP2, "ページ２")

        '３ページ
        setJText(TroubleTabP3, "ページ３")

        '-- タブ
        '１ページ(作業期日の延伸)
        setJText(PostponeTabP1, "ページ１")
        ' TroubleTabP2_2 gets its caption only when flag 17 is 1; for any other value its existing
        ' text is left as it is.
        If getOptionValue("OPTION_FLAG17") = 1 Then
            setJText(TroubleTabP2_2, "ページ２")
        End If

        '-- オプションボタン
        setJText(optRepair, "定期整備", True)
        setJText(optTrouble, "故障処理", True)
        setJText(optPostpone, "作業期日の延伸", True)

        '-- 添付ファイル
        setJText(chkAttach_SBS_RM, "添付ファイル", True)

        '-- 点検シート
        setJText(chkCheckS, "点検シート", True)

        '-- 報告者ラベル
        setJText(lblReportedBy_RM, "報告者", True)
        ' Each report section (RM, TR, PS, plus the RM2 and TR3 pages) has its own copy of each
        ' label, so a caption change must be repeated for every suffix or the sections will read
        ' differently.
        setJText(lblReportedBy_RM2, "報告者", True)
        setJText(lblReportedBy_TR, "報告者", True)
        setJText(lblReportedBy_TR3, "報告者", True)
        setJText(lblReportedBy_PS, "報告者", True)

        '-- 報告者
        setJText(txtlReportedBy_RM, "", True)
        setJText(txtlReportedBy_RM2, "", True)
        setJText(txtlReportedBy_TR, "", True)
        setJText(txtlReportedBy_TR3, "", True)
        setJText(txtlReportedBy_PS, "", True)

        '-- 承認者ラベル
        setJText(lblApprovedBy_RM, "承認者", True)
        setJText(lblApprovedBy_TR, "承認者", True)
        setJText(lblApprovedBy_PS, "承認者", True)
        '-- 承認者チェックボックス位置調整
        With chkApprovedBy_RM
            ' Moves the approver check boxes 35 units right, then the matching labels below by the
            ' same amount, so each pair stays aligned. The shift is relative to the current
            ' position, so it assumes this runs once per form.
            .Left = .Left + 35
        End With
        With chkApprovedBy_TR
            .Left = .Left + 35
        End With
        With chkApprovedBy_PS
            .Left = .Left + 35
        End With
        '-- 承認者ラベル位置調整
        With lblApprovedBy_RM
            .Left = .Left + 35
        End With
        With lblApprovedBy_TR
            .Left = .Left + 35
        End With
        With lblApprovedBy_PS
            .Left = .Left + 35
        End With

        '-- 承認者
        setJText(txtlApprovedBy_RM, "", True)
        setJText(txtlApprovedBy_TR, "", True)
        setJText(txtlApprovedBy_PS, "", True)

        '-- 確認者ラベル
        If getOptionValue("OPTION_FLAG17") = 1 Then
            ' With flag 17 set, confirmation has two levels: the first label is marked (1st) and
            ' the Confirmed2By labels get (2nd). Otherwise the Confirmed2By labels are not
            ' captioned here.
            setJText(lblConfirmedBy_RM, "確認者(1st)", True)
            setJText(lblConfirmedBy_TR, "確認者(1st)", True)
            setJText(lblConfirmedBy_PS, "確認者(1st)", True)
            setJText(lblConfirmed2By_RM, "確認者(2nd)", True)
            setJText(lblConfirmed2By_TR, "確認者(2nd)", True)
            setJText(lblConfirmed2By_PS, "確認者(2nd)", True)
        Else
            setJText(lblConfirmedBy_RM, "確認者", True)
            setJText(lblConfirmedBy_TR, "確認者", True)
            setJText(lblConfirmedBy_PS, "確認者", True)
        End If
        '-- 確認者チェックボックス位置調整
        With chkConfirmedBy_RM
            ' Confirmer controls shift 40 units instead of 35. The shift happens whether or not
            ' flag 17 is set, so the "(1st)" caption and the plain one both start from the same
            ' moved position.
            .Left = .Left + 40
        End With
        With chkConfirmedBy_TR
            .Left = .Left + 40
        End With
        With chkConfirmedBy_PS
            .Left = .Left + 40
        End With
        '-- 確認者ラベル位置調整
        With lblConfirmedBy_RM
            .Left = .Left + 40
        End With
        With lblConfirmedBy_TR
            .Left = .Left + 40
        End With
        With lblConfirmedBy_PS
            .Left = .Left + 40
        End With

        '-- 確認者
        setJText(txtlConfirmedBy_RM, "", True)
        setJText(txtlConfirmedBy_TR, "", True)
        setJText(txtlConfirmedBy_PS, "", True)
        ' The second confirmer text box is captioned only in the trouble section, and only when
        ' flag 17 is 1 and SYSMODE is 1. In any other mode it keeps its existing text.
        If getOptionValue("OPTION_FLAG17") = 1 And glbAppInfo.SYSMODE = 1 Then
            setJText(txtlConfirmed2By_TR, "", True)
        End If

        '-- コード
        setJText(lblCode_RM, "コード", True)
        setJText(lblCode_RM2, "コード", True)
        setJText(lblCode_TR, "コード", True)
        setJText(lblCode_TR3, "コード", True)
        setJText(lblCode_PS, "コード", True)

        '-- 作業項目
        setJText(lblItem_RM, "作業項目", True)
        setJText(lblItem_RM2, "作業項目", True)
        setJText(lblItem_TR, "作業項目", True)
        setJText(lblItem_TR3, "作業項目", True)
        setJText(lblItem_PS, "作業項目", True)

        '-- 担当
        setJText(lblPIC_RM, "担当", True)
        setJText(lblPIC_RM2, "担当", True)
        setJText(lblPIC_TR, "担当", True)
        setJText(lblPIC_TR3, "担当", True)
        setJText(lblPIC_PS, "担当", True)

        '-- 報告日
        setJText(lblReportedDate_RM, "報告日", True)
        setJText(lblReportedDate_RM2, "報告日", True)
        setJText(lblReportedDate_TR, "報告日", True)
        setJText(lblReportedDate_TR3, "報告日", True)
        setJText(lblReportedDate_PS, "報告日", True)

        '-- 作業日
        setJText(lblWorkDate_RM, "作業日", True)
        setJText(lblWorkDate_RM2, "作業日", True)
        setJText(lblWorkDate_TR, "作業日", True)
        setJText(lblWorkDate_TR3, "作業日", True)

        '-- 次回作業期日
        setJText(lblNextDueDate_TR, "次回作業期日", True)

        '-- ファイルNo
        setJText(lblFileNo_RM, "ファイルNo", True)
        setJText(lblFileNo_TR, "ファイルNo", True)
        setJText(lblFileNo_PS, "ファイルNo", True)

        '-- 航海No
        setJText(lblVoyNo_RM, "航海No", True)
        setJText(lblVoyNo_TR, "航海No", True)
        setJText(lblVoyNo_PS, "航海No", True)

        '-- 機器運転時間
        setJText(lblTotalRunH_RM, "機器運転時間", True)
        setJText(lblTotalRunH_TR, "機器運転時間", True)
        setJText(lblTotalRunH_PS, "機器運転時間", True)
        setJText(lblTotalRunHEquip_RM, "", True)
        setJText(lblTotalRunHEquip_TR, "", True)
        setJText(lblTotalRunHEquip_PS, "", True)

        '-- 場所
        setJText(lblPlace_RM, "場所", True)
        setJText(lblPlace_TR, "場所", True)

        '-- 機器名
        setJText(lblMachineryName_RM, "機器名", True)
        setJText(lblMachineryName_TR, "機器名", True)

        '-- 作業結果
        setJText(lblWR_RM, "作業結果", True)
        setJText(lblWR_TR, "作業結果", True)

        '-- 定期整備の概要
        '-- 故障処理の概要
        setJText(lblOutline_RM, "定期整備の概要", True)
        ' Here the repair and trouble outline labels differ in wording, unlike most pairs in this
        ' method, which share one caption.
        setJText(lblOutLine_TR, "故障処理の概要", True)

        '-- 本船コメント及び要望
        setJText(lblShipsComment_RM, "本船コメント及び要望", True)
        setJText(lblShipsComment_TR, "本船コメント及び要望", True)
        setJText(lblShipsComment_PS, "本船コメント及び要望", True)

        '-- 会社コメント及び要望
        setJText(lblcompanyComment_RM, "会社からのコメント", True)
        setJText(lblCompanyComment_TR, "会社からのコメント", True)
        setJText(lblCompanyComment_PS, "会社からのコメント", True)

        '-- 本船作業時間
        setJText(lblHandWorkingH_RM, "本船作業時間", True)
        setJText(lblHandWorkingH_TR, "本船作業時間", True)
        ' The TR2 copies of these labels and check boxes are captioned only when flag 17 is 1.
        ' getOptionValue is called again for each block rather than being read once into a
        ' variable.
        If getOptionValue("OPTION_FLAG17") = 1 Then
            setJText(lblHandWorkingH_TR2, "本船作業時間", True)
        End If

        '-- 本船作業人数
        setJText(lblHandWorkingM_RM, "本船作業人数", True)
        setJText(lblHandWorkingM_TR, "本船作業人数", True)
        If getOptionValue("OPTION_FLAG17") = 1 Then
            setJText(lblHandWorkingM_TR2, "本船作業人数", True)
        End If

        '-- 未解決事項の解決
        setJText(chkAllPC_RM, "未解決事項の解決", True)
        setJText(chkAllPC_TR, "未解決事項の解決", True)
        If getOptionValue("OPTION_FLAG17") = 1 Then
            setJText(chkAllPC_TR2, "未解決事項の解決", True)
        End If

        '-- 入渠修理
        setJText(chkDR_RM, "入渠修理", True)
        setJText(chkDR_TR, "入渠修理", True)
        If getOptionValue("OPTION_FLAG17") = 1 Then
            setJText(chkDR_TR2, "入渠修理", True)
        End If

        '-- 未解決項目
        setJText(chkPR_RM, "未解決項目", True)
        setJText(chkPR_TR, "未解決項目", True)
        If getOptionValue("OPTION_FLAG17") = 1 Then
            setJText(chkPR_TR2, "未解決項目", True)
        End If
        '-- 不具合部品
        '-- 不具合箇所
        setJText(lblTroubleParts_RM, "不具合部品" & vbNewLine & "(メーカ/モデル)", True)
        setJText(lblTroublePointy_RM, "不具合箇所", True)

        '-- 主機停止時間
        setJText(lblStopH_TR, "主機停止時間", True)

        '-- 主機減速時間
        setJText(lblSpeedReductionH_TR, "主機減速時間", True)

        '-- 修理による遅延時間
        setJText(lblDeleyH_TR, "修理による遅延時間", True)

        '-- 荷役の遅延時間
        setJText(lblCargoWorkDelayH_TR, "荷役の遅延時間", True)

        '-- 対策及び処置
        setJText(lblCountermeasuresDisposal_TR, "対策及び処置", True)

        '-- 作業実施理由
        setJText(lblReason_TR, "作業実施理由", True)

        '-- 推定原因
        setJText(lblPresumedCause_TR, "推定原因", True)

        '-- 陸上修理
        setJText(chkRepairbyShore_TR, "陸上修理", True)

        '-- 本船修理
        setJText(chkRepairbyShipHand_TR, "本船修理", True)

        ' Both TR2 repair check boxes share a single flag check and follow the same rule as the
        ' TR2 controls above.
        If getOptionValue("OPTION_FLAG17") = 1 Then
            setJText(chkRepairbyShore_TR2, "陸上修理", True)
            setJText(chkRepairbyShipHand_TR2, "本船修理", True)
        End If

        '-- 延伸前の作業期日
        setJText(lblOrgDueDate_PS, "延伸前の作業期日", True)

        '-- 延伸後の作業期日
        setJText(lblPostDate_PS, "延伸後の作業期日", True)


        '-- 使用部品
        setJText(lblCsmSpareParts_RM, "使用部品", True)
        setJText(lblCsmSpareParts_TR, "使用部品", True)

        '-- 使用部品入力及び数量入力
        setJText(btnInpCsmP_RM, "使用部品入力及び数量入力", True)
        setJText(btnInpCsmP_TR, "使用部品入力及び数量入力", True)

        'SpredView
        '-- コード
        sprCSP_RM.Sheets(0).ColumnHeader.Cells(0, 0).Text = "コード"
        ' Grid headers are written into row 0 of the first sheet's column header, not through
        ' setJText. Columns 0 and 2 to 7 are set on both grids; column 1 is skipped and keeps
        ' whatever header the grid already has. For example, Cells(0, 3) is the fourth column.
        sprCSP_TR.Sheets(0).ColumnHeader.Cells(0, 0).Text = "コード"
        '-- 名前
        sprCSP_RM.Sheets(0).ColumnHeader.Cells(0, 2).Text = "名称"
        sprCSP_TR.Sheets(0).ColumnHeader.Cells(0, 2).Text = "名称"
        '-- 部品コード
        sprCSP_RM.Sheets(0).ColumnHeader.Cells(0, 3).Text = "部品コード"
        sprCSP_TR.Sheets(0).ColumnHeader.Cells(0, 3).Text = "部品コード"
        '-- 単位
        sprCSP_RM.Sheets(0).ColumnHeader.Cells(0, 4).Text = "単位"
        sprCSP_TR.Sheets(0).ColumnHeader.Cells(0, 4).Text = "単位"
        '-- 使用中
        sprCSP_RM.Sheets(0).ColumnHeader.Cells(0, 5).Text = "使用中"
        sprCSP_TR.Sheets(0).ColumnHeader.Cells(0, 5).Text = "使用中"
        '-- 標準在庫
        sprCSP_RM.Sheets(0).ColumnHeader.Cells(0, 6).Text = "標準在庫"
        sprCSP_TR.Sheets(0).ColumnHeader.Cells(0, 6).Text = "標準在庫"
        '-- 使用数
        sprCSP_RM.Sheets(0).ColumnHeader.Cells(0, 7).Text = "使用数"
        sprCSP_TR.Sheets(0).ColumnHeader.Cells(0, 7).Text = "使用数"
        ' sprCSP_TR2 uses at least three header rows. Row 0 holds two group titles at columns 0
        ' and 4, splitting the columns into 0 to 3 and 4 onward. Rows 1 and 2 then label columns
        ' inside each group with the same offsets: date at 0 and 4, comment at 2 and 6, attachment
        ' at 3 and 7.
        If getOptionValue("OPTION_FLAG17") = 1 Then
            sprCSP_TR2.Sheets(0).ColumnHeader.Cells(0, 0).Text = "本船"
            sprCSP_TR2.Sheets(0).ColumnHeader.Cells(0, 4).Text = "本社"

            sprCSP_TR2.Sheets(0).ColumnHeader.Cells(1, 0).Text = "日付"
            sprCSP_TR2.Sheets(0).ColumnHeader.Cells(1, 3).Text = "添付"
            sprCSP_TR2.Sheets(0).ColumnHeader.Cells(1, 2).Text = "コメント"
            sprCSP_TR2.Sheets(0).ColumnHeader.Cells(2, 0).Text = "入力"
            sprCSP_TR2.Sheets(0).ColumnHeader.Cells(2, 1).Text = "作業"


            sprCSP_TR2.Sheets(0).ColumnHeader.Cells(1, 4).Text = "日付"
            sprCSP_TR2.Sheets(0).ColumnHeader.Cells(1, 6).Text = "コメント"
            sprCSP_TR2.Sheets(0).ColumnHeader.Cells(1, 7).Text = "添付"
            sprCSP_TR2.Sheets(0).ColumnHeader.Cells(2, 4).Text = "入力"
            sprCSP_TR2.Sheets(0).ColumnHeader.Cells(2, 5).Text = "次回期限"

        End If
        '========================================================================================
        '　ボタン
        '========================================================================================

        '-- 戻る
        setJText(btnPrev, "<< 戻る", True)

        '-- 次へ
        setJText(btnNext, "次へ >>", True)

        '-- 修正
        Select Case glbAppInfo.SYSMODE
            ' SYSMODE 0 or 2 shows the button as modify and 1 shows it as comment; any other value
            ' leaves the caption untouched.
            Case 0, 2
                setJText(btnModify, "修正", True)

            Case 1
                setJText(btnModify, "コメント", True)

        End Select

        '-- 添付ファイルボタン
        setJText(btnAttachment_SBS_RM, "本船からの添付ファイル", True)
        ' Each section has two attachment buttons, one captioned for files from the ship and one
        ' for files from the company. All six are set without any flag check.
        setJText(btnAttachment_SBS_TR, "本船からの添付ファイル", True)
        setJText(btnAttachment_SBS_PS, "本船からの添付ファイル", True)
        '-- 会社添付ファイルボタン
        setJText(btnAttachment_HQS_RM, "会社からの添付ファイル", True)
        setJText(btnAttachment_HQS_TR, "会社からの添付ファイル", True)
        setJText(btnAttachment_HQS_PS, "会社からの添付ファイル", True)

        '-- 削除
        setJText(btnDelete, "削除", True)

        '-- 保存
        setJText(btnSave, "保存", True)

        '-- キャンセル
        setJText(btnCancel, "キャンセル", True)
        '-- 点検シート
        setJText(btnCheckS, "点検シート", True)
        '-- 印刷
        setJText(btnPrint, "印刷", True)

        '-- 印刷プレビュー
        setJText(btnPreview, "印刷プレビュー", True, -1.5F)

        '-- 閉じる
        setJText(btnClose, "閉じる", True)

        ' Logs exit. An exception thrown by setJText or a grid call skips this line, so a BEGIN
        ' entry with no matching END shows the method did not complete.
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
#End Region

End Class
