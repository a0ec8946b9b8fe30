' Switches the work report form between a locked browse layout and per-mode editing layouts by
' setting Visible, Enabled, ReadOnly, AutoCheck and BackColor on its controls. setDefaultView
' builds the locked baseline: it shows either equipment-code text boxes or combos depending on
' glbWorkReportType, locks the data fields and picks the command buttons from AUTHOR,
' cmnWorkRepEditMode, SYSMODE and glbHQSJob. setEditMode reads cmnWorkRepEditMode and mostly only
' unlocks controls, so a field it does not touch keeps the state an earlier call left, such as the
' baseline from setDefaultView. Both methods hold glbSkipEvnt True while they run. When
' getOptionValue("OPTION_FLAG17") returns 1, both also handle the extra _TR2 and Confirm 2
' controls and call setTRHistoryEdit.
Imports DORLELIO.DORLELIO.Domain
Imports DORLELIO.CommService
Imports System.Reflection

Partial Public Class frmWorkRep
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the form into its read-only browse layout. Tab pages go to ButtonFace, data fields are
    ''' disabled or made ReadOnly, and check and option boxes stop responding to clicks. The button
    ''' row is chosen from AUTHOR, cmnWorkRepEditMode, SYSMODE and glbHQSJob. It never sets
    ''' cmbEquipCode_*.Enabled or the Enabled flags of optRepair, optTrouble and optPostpone, so
    ''' those keep whatever setEditMode set last.
    ''' </summary>
    Private Sub setDefaultView()
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        'Edit Mode クリア
        RepairTabP1.BackColor = System.Drawing.SystemColors.ButtonFace
        RepairTabP2.BackColor = System.Drawing.SystemColors.ButtonFace
        TroubleTabP1.BackColor = System.Drawing.SystemColors.ButtonFace
        TroubleTabP2.BackColor = System.Drawing.SystemColors.ButtonFace
        TroubleTabP3.BackColor = System.Drawing.SystemColors.ButtonFace
        PostponeTabP1.BackColor = System.Drawing.SystemColors.ButtonFace

        ' glbSkipEvnt stays True from here until the end of the method; there is no early exit, so
        ' every normal run clears it again.
        glbSkipEvnt = True

        ' With AutoCheck False, a click on these radio buttons no longer changes Checked, so the
        ' current report type stays shown but cannot be switched. setEditMode turns AutoCheck back
        ' on for registration and, when SYSMODE is ALL or HEAD, for modification.
        optRepair.AutoCheck = False
        optTrouble.AutoCheck = False
        optPostpone.AutoCheck = False

        '作業報告・不具合報告種類に依存する項目抑制
        Dim visible_fee As Boolean
        ' Worked case: with glbWorkReportType = FreeRepair, the equipment code is shown in the
        ' txtlEquipCode_* text boxes, the title label and combos are hidden, and visible_fee
        ' becomes True. Any other type shows lblFreeRepTitle and the combos instead, and
        ' visible_fee becomes False.
        If (glbWorkReportType = DorlelioWorkRepType.FreeRepair) Then                    'Work Type: FreeRepair
            ' FreeRepair
            lblFreeRepTitle.Visible = False
            cmbEquipCode_RM.Visible = False
            cmbEquipCode_TR.Visible = False
            txtlEquipCode_RM.Visible = True
            txtlEquipCode_TR.Visible = True
            visible_fee = True

        Else            'Work Type: Feed Reqair
            ' Repair
            lblFreeRepTitle.Visible = True
            cmbEquipCode_RM.Visible = True
            cmbEquipCode_TR.Visible = True
            txtlEquipCode_RM.Visible = False
            txtlEquipCode_TR.Visible = False
            visible_fee = False
        End If

        'Liner Hour関連の項目の Visible 属性はワーク時と同じ
        optPostpone.Visible = visible_fee
        lblPIC_RM.Visible = visible_fee
        lblPIC_RM2.Visible = visible_fee
        txtlDept_RM.Visible = visible_fee
        txtlDept_RM2.Visible = visible_fee
        txtlPIC_RM.Visible = visible_fee
        txtlPIC_RM2.Visible = visible_fee
        lblSMS_RM.Visible = visible_fee
        lblSMS_RM2.Visible = visible_fee
        txtlSMS_RM.Visible = visible_fee
        txtlSMS_RM2.Visible = visible_fee
        '-----
        lblPIC_TR.Visible = visible_fee
        lblPIC_TR3.Visible = visible_fee
        txtlDept_TR.Visible = visible_fee
        txtlDept_TR3.Visible = visible_fee
        txtlPIC_TR.Visible = visible_fee
        txtlPIC_TR3.Visible = visible_fee
        lblSMS_TR.Visible = visible_fee
        lblSMS_TR3.Visible = visible_fee
        txtlSMS_TR.Visible = visible_fee
        txtlSMS_TR3.Visible = visible_fee
        '-----
        lblNextDueDate_TR.Visible = visible_fee
        dtpNextDueDate_TR.Visible = visible_fee
        dtptNextDueDate_TR.Visible = visible_fee

        '入力不能項目
        '機器名称
        txtlItem_RM.Enabled = False
        txtlItem_RM.BackColor = System.Drawing.SystemColors.ButtonFace
        txtlItem_RM.ReadOnly = True

        txtlItem_TR.Enabled = False
        txtlItem_TR.BackColor = System.Drawing.SystemColors.ButtonFace
        txtlItem_TR.ReadOnly = True

        '報告日
        dtpReportedDate_RM.Enabled = False
        ' Each date is held by a pair, a dtp picker and a dtpt text box; the picker is disabled
        ' and the text box made ReadOnly, so neither one accepts a change.
        dtpReportedDate_TR.Enabled = False
        dtpReportedDate_PS.Enabled = False
        dtptReportedDate_RM.ReadOnly = True
        dtptReportedDate_TR.ReadOnly = True
        dtptReportedDate_PS.ReadOnly = True
        dtpReportedDate_RM.MinDate = GetMinDate()
        dtpReportedDate_TR.MinDate = GetMinDate()
        dtpReportedDate_PS.MinDate = GetMinDate()

        '作業日
        dtpWorkDate_RM.Enabled = False
        dtpWorkDate_TR.Enabled = False
        dtptWorkDate_RM.ReadOnly = True
        dtptWorkDate_TR.ReadOnly = True
        dtpWorkDate_RM.MinDate = GetMinDate()
        dtpWorkDate_TR.MinDate = GetMinDate()

        'Approve
        chkApprovedBy_RM.Enabled = False
        chkApprovedBy_TR.Enabled = False
        chkApprovedBy_PS.Enabled = False

        'Confirm
        chkConfirmedBy_RM.Enabled = False
        chkConfirmedBy_TR.Enabled = False
        chkConfirmedBy_PS.Enabled = False

        'File No
        txtFileNo_RM.ReadOnly = True
        ' File No, Voy. No, run hours, place and machinery name are plain text boxes, so ReadOnly
        ' blocks edits while still letting the text be selected and copied.
        txtFileNo_TR.ReadOnly = True
        txtFileNo_PS.ReadOnly = True

        'Voy. No 
        txtVoyNo_RM.ReadOnly = True
        txtVoyNo_TR.ReadOnly = True
        txtVoyNo_PS.ReadOnly = True

        '単元運転時間
        txtTotalRunH_RM.ReadOnly = True
        txtTotalRunH_TR.ReadOnly = True
        txtTotalRunH_PS.ReadOnly = True

        '場所
        txtPlace_RM.ReadOnly = True
        txtPlace_TR.ReadOnly = True

        '機器名称
        txtMachineryName_RM.ReadOnly = True
        txtMachineryName_TR.ReadOnly = True

        'WR
        cmbWR_RM.Enabled = False
        ' A ComboBox has no ReadOnly property, so the WR combos are disabled instead.
        cmbWR_TR.Enabled = False

        '作業概要
        txtOutLine_RM.ReadOnly = True
        txtOutLine_TR.ReadOnly = True

        '備考
        txtShipsComment_RM.ReadOnly = True
        txtShipsComment_TR.ReadOnly = True
        txtShipsComment_PS.ReadOnly = True

        '備考
        txtCompanyComment_RM.ReadOnly = True
        txtCompanyComment_TR.ReadOnly = True
        txtCompanyComment_PS.ReadOnly = True

        'Ship's Hand Working time (H)
        txtHandWorkingH_RM.ReadOnly = True
        txtHandWorkingH_TR.ReadOnly = True

        'Ship's Hand Working time (M)
        txtHandWorkingM_RM.ReadOnly = True
        txtHandWorkingM_TR.ReadOnly = True

        '手配連絡
        chkAllPC_RM.AutoCheck = False
        chkAllPC_TR.AutoCheck = False
        chkDR_RM.AutoCheck = False
        chkDR_TR.AutoCheck = False
        chkPR_RM.AutoCheck = False
        chkPR_TR.AutoCheck = False

        ''Repair
        If (glbWorkReportType = DorlelioWorkRepType.FreeRepair) Then
            ' For FreeRepair, the All PC boxes are disabled once chkAllPC_RM is checked together
            ' with DR or PR on the repair tab. For example, AllPC and PR checked with DR clear
            ' disables them, while AllPC alone leaves them enabled. Only the _RM boxes are read,
            ' yet the _TR boxes, and with OPTION_FLAG17 = 1 the _TR2 box, follow the same result.
            If (chkAllPC_RM.Checked = True) And ((chkDR_RM.Checked = True) Or (chkPR_RM.Checked = True)) Then
                chkAllPC_RM.Enabled = False
                chkAllPC_TR.Enabled = False
                If (getOptionValue("OPTION_FLAG17") = 1) Then
                    chkAllPC_TR2.Enabled = False
                End If
            Else
                chkAllPC_RM.Enabled = True
                chkAllPC_TR.Enabled = True
                If (getOptionValue("OPTION_FLAG17") = 1) Then
                    chkAllPC_TR2.Enabled = True
                End If

            End If
        Else
            ' Every other report type leaves the All PC boxes enabled, whatever is checked.
            chkAllPC_RM.Enabled = True
            chkAllPC_TR.Enabled = True
            If (getOptionValue("OPTION_FLAG17") = 1) Then
                chkAllPC_TR2.Enabled = True
            End If
        End If

        ''Trouble
        'SMS Trouble Report 履歴　Confirm By 2
        If (getOptionValue("OPTION_FLAG17") = 1) Then
            ' When OPTION_FLAG17 is 1, the second trouble page and its Confirm 2, hand working
            ' time, arrangement and WR controls get the same browse locking as the main trouble
            ' controls. With any other value they are left untouched.
            TroubleTabP2_2.BackColor = System.Drawing.SystemColors.ButtonFace
            chkConfirmed2By_RM.Enabled = False
            chkConfirmed2By_TR.Enabled = False
            chkConfirmed2By_PS.Enabled = False

            txtHandWorkingH_TR2.ReadOnly = True
            txtHandWorkingM_TR2.ReadOnly = True

            chkAllPC_TR2.AutoCheck = False
            chkDR_TR2.AutoCheck = False
            chkPR_TR2.AutoCheck = False

            chkRepairbyShipHand_TR2.AutoCheck = False
            chkRepairbyShore_TR2.AutoCheck = False

            cmbNKWR_TR2.Enabled = False
        End If

        '劣化の原因となった機器等の部品
        txtTroubleParts_RM.ReadOnly = True

        '不具合個所
        txtTroublePoint_RM.ReadOnly = True

        '停止時間
        txtStopH_TR.ReadOnly = True

        '減速時間
        txtSpeedReductionH_TR.ReadOnly = True

        '遅れの時間
        txtDeleyH_TR.ReadOnly = True

        'カーゴ作業の遅れ時間
        txtCargoWorkDelayH_TR.ReadOnly = True

        '機器の不具合を防止するために講じようとする策
        txtCountermeasuresDisposal_TR.ReadOnly = True

        '不具合の原因となった要因又は行為
        txtReason_TR.ReadOnly = True

        '不具合の直接的原因と推定される事項
        txtPresumedCause_TR.ReadOnly = True

        'N/R Next Repair Date
        dtpNextDueDate_TR.Enabled = False
        ' The next due date is locked here unconditionally; setEditMode reopens it only when its
        ' text is accepted as a date.
        dtptNextDueDate_TR.ReadOnly = True
        dtpNextDueDate_TR.MinDate = GetMinDate()

        '手配連絡
        chkRepairbyShipHand_TR.AutoCheck = False
        chkRepairbyShore_TR.AutoCheck = False

        'Connection Status
        cmbNKCS_TR.Enabled = False
        cmbNKDP_TR.Enabled = False
        cmbNKTR_TR.Enabled = False
        cmbNKWR_TR.Enabled = False

        ''Postpone
        '作業実施日、作業場所、作業区分、作業概要、Ship's Hand Working time (H)、Ship's Hand Working time (M)、手配連絡、備考
        'Post Date
        dtpPostDate_PS.Enabled = False
        ' The post date is reopened by setEditMode unconditionally in registration, but in
        ' modification only when dtptPostDate_PS holds a date.
        dtpPostDate_PS.MinDate = GetMinDate()
        dtptPostDate_PS.ReadOnly = True

        '
        ' Command Button Setting
        '
        btnPrev.Visible = True
        ' Prev and Next are always visible in browse; only registration in setEditMode hides them.
        btnNext.Visible = True

        ' Captain authority or BrowserVessel mode gets no Modify or Delete buttons. When
        ' SPICS_LINK is also True, btnInpCsmP_RM and btnInpCsmP_TR are hidden too; otherwise their
        ' visibility is left unchanged.
        If (glbAppInfo.AUTHOR = UserAuthority.Captain) OrElse (cmnWorkRepEditMode = WorkRepEditModeX.BrowserVessel) Then
            btnModify.Visible = False
            btnDelete.Visible = False
            If (glbAppInfo.SPICS_LINK = True) Then
                btnInpCsmP_RM.Visible = False
                btnInpCsmP_TR.Visible = False
            End If
        Else
            btnModify.Visible = True

            ' On board, an HQS job hides both Modify and Delete. Ashore, Delete is hidden and
            ' Modify stays visible. A SYSMODE other than ALL, HEAD or VESSEL leaves btnDelete as
            ' it was.
            Select Case (glbAppInfo.SYSMODE)
                '【陸上】
                '-------------------------------------------
                Case AppSysMode.ALL, _
                     AppSysMode.HEAD
                    ' IIf returns an Object that is converted to Boolean here, so each assignment
                    ' equals Not glbHQSJob.
                    btnDelete.Visible = IIf(glbHQSJob, False, True)
                    btnModify.Visible = IIf(glbHQSJob, False, True)

                    '【船内】
                    '-------------------------------------------
                Case AppSysMode.VESSEL
                    btnDelete.Visible = False

            End Select
        End If

        ' Save and Cancel belong only to the registration and modification layouts set by
        ' setEditMode, so browse always hides them.
        btnSave.Visible = False
        btnCancel.Visible = False

        btnPrint.Visible = True
        btnPreview.Visible = True
        btnClose.Visible = True

        If (getOptionValue("OPTION_FLAG17") = 1) Then
            ' setTRHistoryEdit is called with 0 here, while setEditMode passes the current
            ' cmnWorkRepEditMode.
            Call setTRHistoryEdit(0)
        End If
        glbSkipEvnt = False
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Applies the layout for cmnWorkRepEditMode in two passes. The first Select Case sets tab
    ''' colors, option-button AutoCheck and the command buttons; its Case Else does the whole job
    ''' for the remaining modes and returns early. The second Select Case unlocks the data fields
    ''' for RegistVessel and ModifiedVessel, and only the approve or confirm boxes for
    ''' ApprovalVessel or ConfirmVessel. Afterwards glbHQSJob restricts the option buttons to
    ''' Repair, and with OPTION_FLAG17 = 1 setTRHistoryEdit is called.
    ''' </summary>
    Private Sub setEditMode()
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)
        ' glbSkipEvnt is cleared on both exits: the early return in the first Case Else and the
        ' end of the method.
        glbSkipEvnt = True

        '項目位置の初期化
        Select Case (cmnWorkRepEditMode)
            '新規登録時
            Case WorkRepEditModeX.RegistVessel
                ' Registration and modification paint every tab page PaleGreen. TroubleTabP2_2 is
                ' painted only when OPTION_FLAG17 is 1, the only case in which this form handles
                ' it.
                RepairTabP1.BackColor = System.Drawing.Color.PaleGreen
                RepairTabP2.BackColor = System.Drawing.Color.PaleGreen
                TroubleTabP1.BackColor = System.Drawing.Color.PaleGreen
                TroubleTabP2.BackColor = System.Drawing.Color.PaleGreen
                If (getOptionValue("OPTION_FLAG17") = 1) Then
                    TroubleTabP2_2.BackColor = System.Drawing.Color.PaleGreen
                End If
                TroubleTabP3.BackColor = System.Drawing.Color.PaleGreen
                PostponeTabP1.BackColor = System.Drawing.Color.PaleGreen

                ' In registration, all three option buttons respond to clicks again regardless of
                ' SYSMODE, so the report type can be chosen.
                optRepair.AutoCheck = True
                optTrouble.AutoCheck = True
                optPostpone.AutoCheck = True

                ' ナビゲーションボタンを非表示とする.
                btnPrev.Visible = False
                btnNext.Visible = False

                ' Commond Button
                '----------------------------------------
                ' 【編集モード】
                ' [修正]　[削除]　[保存]　[キャンセル]　[印刷]　[プレビュー]　[閉じる]
                '
                ' 【登録モード】
                ' [修正]　[削除]　[保存]　[キャンセル]　[印刷]　[プレビュー]　[閉じる]
                '----------------------------------------
                btnModify.Visible = False
                ' Registration shows only Save and Cancel; Modify, Delete, Print, Preview and
                ' Close are all hidden.
                btnDelete.Visible = False

                btnSave.Visible = True
                btnCancel.Visible = True

                btnPrint.Visible = False
                btnPreview.Visible = False
                btnClose.Visible = False

                '修正時（全てを手動回し)
            Case WorkRepEditModeX.ModifiedVessel
                RepairTabP1.BackColor = System.Drawing.Color.PaleGreen
                RepairTabP2.BackColor = System.Drawing.Color.PaleGreen
                TroubleTabP1.BackColor = System.Drawing.Color.PaleGreen
                TroubleTabP2.BackColor = System.Drawing.Color.PaleGreen
                If (getOptionValue("OPTION_FLAG17") = 1) Then
                    TroubleTabP2_2.BackColor = System.Drawing.Color.PaleGreen
                End If
                TroubleTabP3.BackColor = System.Drawing.Color.PaleGreen
                PostponeTabP1.BackColor = System.Drawing.Color.PaleGreen

                ' The report type can be switched during a modify only on board. Ashore the option
                ' buttons keep the AutoCheck value they already had, which setDefaultView sets to
                ' False.
                Select Case (glbAppInfo.SYSMODE)
                    Case AppSysMode.ALL, AppSysMode.HEAD
                        optRepair.AutoCheck = True
                        optTrouble.AutoCheck = True
                        optPostpone.AutoCheck = True
                End Select

                ' ナビゲーションボタンを表示する（他は除く)
                btnPrev.Visible = True
                btnNext.Visible = True

                ' Commond Button
                '----------------------------------------
                ' 【編集モード】
                ' [修正]　[削除]　[保存]　[キャンセル]　[印刷]　[プレビュー]　[閉じる]
                '
                ' 【登録モード】
                ' [修正]　[削除]　[保存]　[キャンセル]　[印刷]　[プレビュー]　[閉じる]
                '----------------------------------------
                btnModify.Visible = False
                btnDelete.Visible = False

                ' Modification uses the same button set as registration but keeps Prev and Next
                ' visible.
                btnSave.Visible = True
                btnCancel.Visible = True

                btnPrint.Visible = False
                btnPreview.Visible = False
                btnClose.Visible = False

                '照会　又は　承認　又は　確認
            Case WorkRepEditModeX.ApprovalVessel, WorkRepEditModeX.ConfirmVessel
                '色もグレーに初期化	
                RepairTabP1.BackColor = System.Drawing.SystemColors.ButtonFace
                RepairTabP2.BackColor = System.Drawing.SystemColors.ButtonFace
                TroubleTabP1.BackColor = System.Drawing.SystemColors.ButtonFace
                TroubleTabP2.BackColor = System.Drawing.SystemColors.ButtonFace
                If (getOptionValue("OPTION_FLAG17") = 1) Then
                    TroubleTabP2_2.BackColor = System.Drawing.SystemColors.ButtonFace
                End If
                TroubleTabP3.BackColor = System.Drawing.SystemColors.ButtonFace
                PostponeTabP1.BackColor = System.Drawing.SystemColors.ButtonFace

                '確認、承認チェックボックスのみ操作可能
                'それ以外の項目は表示のみ	

                ' ナビゲーションボタンを表示する（他は除く)
                btnPrev.Visible = True
                btnNext.Visible = True

                ' Commond Button
                '----------------------------------------
                ' 【編集モード】
                ' [修正]　[削除]　[保存]　[キャンセル]　[印刷]　[プレビュー]　[閉じる]
                '
                ' 【登録モード】
                ' [修正]　[削除]　[保存]　[キャンセル]　[印刷]　[プレビュー]　[閉じる]
                '----------------------------------------
                btnModify.Visible = False
                btnDelete.Visible = False
                btnSave.Visible = False
                btnCancel.Visible = False

                btnPrint.Visible = False
                btnPreview.Visible = False
                btnClose.Visible = True

            Case Else
                '色もグレーに初期化	
                RepairTabP1.BackColor = System.Drawing.SystemColors.ButtonFace
                RepairTabP2.BackColor = System.Drawing.SystemColors.ButtonFace
                TroubleTabP1.BackColor = System.Drawing.SystemColors.ButtonFace
                TroubleTabP2.BackColor = System.Drawing.SystemColors.ButtonFace
                If (getOptionValue("OPTION_FLAG17") = 1) Then
                    TroubleTabP2_2.BackColor = System.Drawing.SystemColors.ButtonFace
                End If
                TroubleTabP3.BackColor = System.Drawing.SystemColors.ButtonFace
                PostponeTabP1.BackColor = System.Drawing.SystemColors.ButtonFace

                ' ナビゲーションボタンを表示する（他は除く)
                btnPrev.Visible = True
                btnNext.Visible = True

                ' Commond Button
                '----------------------------------------
                ' 【編集モード】
                ' [修正]　[削除]　[保存]　[キャンセル]　[印刷]　[プレビュー]　[閉じる]
                '
                ' 【登録モード】
                ' [修正]　[削除]　[保存]　[キャンセル]　[印刷]　[プレビュー]　[閉じる]
                '----------------------------------------

                If (glbAppInfo.AUTHOR = UserAuthority.Captain) OrElse (cmnWorkRepEditMode = WorkRepEditModeX.BrowserVessel) Then
                    btnModify.Visible = False
                    btnDelete.Visible = False
                    If (glbAppInfo.SPICS_LINK = True) Then
                        btnInpCsmP_RM.Visible = False
                        btnInpCsmP_TR.Visible = False
                    End If
                Else
                    btnModify.Visible = True
                    Select Case (glbAppInfo.SYSMODE)
                        '【陸上】
                        '-------------------------------------------
                        Case AppSysMode.ALL, _
                             AppSysMode.HEAD
                            btnDelete.Visible = IIf(glbHQSJob, False, True)
                            btnModify.Visible = IIf(glbHQSJob, False, True)

                            '【船内】
                            '-------------------------------------------
                        Case Else
                            btnDelete.Visible = False

                    End Select
                End If

                btnSave.Visible = False
                btnCancel.Visible = False
                ' Print and Preview are offered in this branch for every mode except
                ' BrowserVessel.
                If (cmnWorkRepEditMode <> WorkRepEditModeX.BrowserVessel) Then
                    btnPrint.Visible = True
                    btnPreview.Visible = True
                Else
                    btnPrint.Visible = False
                    btnPreview.Visible = False
                End If
                btnClose.Visible = True

                '-------------------------------------------
                If (getOptionValue("OPTION_FLAG17") = 1) Then
                    Call setTRHistoryEdit(cmnWorkRepEditMode)
                End If
                glbSkipEvnt = False
                log.DebugFormat("[TRACE] Return {0} : {1}", 1, MethodBase.GetCurrentMethod().Name)
                ' Exiting here skips the field unlocking, the glbHQSJob restriction on the option
                ' buttons and the final setTRHistoryEdit call below.
                Exit Sub

        End Select

        '------------------------------------------------------
        '新規登録モード,修正モードはここから処理	
        '------------------------------------------------------
        If (glbHQSJob = True) And (cmnWorkRepEditMode = WorkRepEditModeX.ModifiedVessel) Then
        End If

        'HQS表示（船内Only)の時編集不可
        '----------------------------------------------
        '項目のEnabled&風景為の処理を記述	
        '船内新規登録
        Select Case (cmnWorkRepEditMode)
            ' Registration unlocks nearly every data field on all three tabs whatever SYSMODE is.
            ' Fields it does not mention, such as the approve and confirm boxes, keep their
            ' earlier state.
            Case WorkRepEditModeX.RegistVessel
                '作業報告初期値設定項目の制限(Com109でセットした項目は制限する)
                '船内Only	
                If (glbWorkReportType = 1) Then            'Work Type: Feed Reqair
                    '機器コードModiify
                    cmbEquipCode_RM.Enabled = True
                    ' When glbWorkReportType is 1, the equipment combos and item boxes are
                    ' reopened, reversing the three-way lock from setDefaultView; any other value
                    ' leaves them as they were.
                    cmbEquipCode_TR.Enabled = True
                    '機器名称
                    txtlItem_RM.Enabled = True
                    txtlItem_RM.BackColor = System.Drawing.SystemColors.Window
                    txtlItem_RM.ReadOnly = False
                    txtlItem_TR.Enabled = True
                    txtlItem_TR.BackColor = System.Drawing.SystemColors.Window
                    txtlItem_TR.ReadOnly = False

                End If

                '報告日
                dtpReportedDate_RM.Enabled = True
                dtpReportedDate_TR.Enabled = True
                dtpReportedDate_PS.Enabled = True
                dtptReportedDate_RM.ReadOnly = False
                dtptReportedDate_TR.ReadOnly = False
                dtptReportedDate_PS.ReadOnly = False

                '作業日
                dtpWorkDate_RM.Enabled = True
                dtpWorkDate_TR.Enabled = True
                dtptWorkDate_RM.ReadOnly = False
                dtptWorkDate_TR.ReadOnly = False

                ' FileNo
                txtFileNo_RM.ReadOnly = False
                txtFileNo_TR.ReadOnly = False
                txtFileNo_PS.ReadOnly = False

                'Voy. No 
                txtVoyNo_RM.ReadOnly = False
                txtVoyNo_TR.ReadOnly = False
                txtVoyNo_PS.ReadOnly = False

                '単元運転時間
                txtTotalRunH_RM.ReadOnly = False
                txtTotalRunH_TR.ReadOnly = False
                txtTotalRunH_PS.ReadOnly = False

                '場所
                txtPlace_RM.ReadOnly = False
                txtPlace_TR.ReadOnly = False

                '機器名称
                txtMachineryName_RM.ReadOnly = False
                txtMachineryName_TR.ReadOnly = False

                'WR
                cmbWR_RM.Enabled = True
                cmbWR_TR.Enabled = True

                '作業概要
                txtOutLine_RM.ReadOnly = False
                txtOutLine_TR.ReadOnly = False

                '備考
                If (glbHQSJob = True) And (glbAppInfo.SYSMODE = AppSysMode.VESSEL) Then
                    ' With glbHQSJob set and SYSMODE VESSEL, the company comments open and the
                    ' ship's comments are set ReadOnly. In every other case the ship's comments
                    ' open and the company comments are not touched, keeping their earlier
                    ' ReadOnly state.
                    txtCompanyComment_RM.ReadOnly = False
                    txtCompanyComment_TR.ReadOnly = False
                    txtCompanyComment_PS.ReadOnly = False
                    txtShipsComment_RM.ReadOnly = True
                    txtShipsComment_TR.ReadOnly = True
                    txtShipsComment_PS.ReadOnly = True
                Else
                    txtShipsComment_RM.ReadOnly = False
                    txtShipsComment_TR.ReadOnly = False
                    txtShipsComment_PS.ReadOnly = False
                End If
                '船内 ，陸上　Both	
                'Ship's Hand Working time (H)
                txtHandWorkingH_RM.ReadOnly = False
                txtHandWorkingH_TR.ReadOnly = False

                'Ship's Hand Working time (M)
                txtHandWorkingM_RM.ReadOnly = False
                txtHandWorkingM_TR.ReadOnly = False

                '手配連絡
                chkAllPC_RM.AutoCheck = True
                chkAllPC_TR.AutoCheck = True
                chkDR_RM.AutoCheck = True
                chkDR_TR.AutoCheck = True
                chkPR_RM.AutoCheck = True
                chkPR_TR.AutoCheck = True

                ''Trouble
                '劣化の原因となった機器等の部品
                txtTroubleParts_RM.ReadOnly = False
                '不具合個所
                txtTroublePoint_RM.ReadOnly = False
                '停止時間
                txtStopH_TR.ReadOnly = False
                '減速時間
                txtSpeedReductionH_TR.ReadOnly = False
                '遅れの時間
                txtDeleyH_TR.ReadOnly = False
                'カーゴ作業の遅れ時間
                txtCargoWorkDelayH_TR.ReadOnly = False
                '機器の不具合を防止するために講じようとする策
                txtCountermeasuresDisposal_TR.ReadOnly = False
                '不具合の原因となった要因又は行為
                txtReason_TR.ReadOnly = False
                '不具合の直接的原因と推定される事項
                txtPresumedCause_TR.ReadOnly = False
                'N/R Next Repair Date
                If (IsDate(convStrDate(dtptNextDueDate_TR.Text)) = True) Then
                    ' The next due date opens only when IsDate accepts the convStrDate result for
                    ' the current text; otherwise the picker and its text box keep their earlier
                    ' state.
                    dtpNextDueDate_TR.Enabled = True
                    dtptNextDueDate_TR.ReadOnly = False
                End If
                '手配連絡
                chkRepairbyShipHand_TR.AutoCheck = True
                chkRepairbyShore_TR.AutoCheck = True
                'Connection Status
                cmbNKCS_TR.Enabled = True
                cmbNKDP_TR.Enabled = True
                cmbNKTR_TR.Enabled = True
                cmbNKWR_TR.Enabled = True

                'SMS Trouble Report 履歴　Confirm By 2
                If (getOptionValue("OPTION_FLAG17") = 1) Then
                    '船内 ，陸上　Both	
                    'Ship's Hand Working time (M)
                    txtHandWorkingM_TR2.ReadOnly = False
                    '手配連絡
                    chkAllPC_TR2.AutoCheck = True
                    chkDR_TR2.AutoCheck = True
                    chkPR_TR.AutoCheck = True
                    chkPR_TR2.AutoCheck = True
                    chkRepairbyShipHand_TR2.AutoCheck = True
                    chkRepairbyShore_TR2.AutoCheck = True
                    'Connection Status
                    cmbNKWR_TR2.Enabled = True

                    'Ship's Hand Working time (H)
                    txtHandWorkingH_TR2.ReadOnly = False
                    'Ship's Hand Working time (M)
                    txtHandWorkingM_TR2.ReadOnly = False
                End If

                ''Postpone
                ''Post Date
                dtpPostDate_PS.Enabled = True
                dtptPostDate_PS.ReadOnly = False

            Case WorkRepEditModeX.ModifiedVessel
                ' In modification, what opens depends on SYSMODE. ALL and HEAD open almost the
                ' same fields as registration. Other modes open the company comments and confirm
                ' boxes, and, only for a glbHQSJob run on VESSEL, a set of repair-tab fields.
                Select Case (glbAppInfo.SYSMODE)
                    Case AppSysMode.ALL, AppSysMode.HEAD
                        '作業報告初期値設定項目の制限(Com109でセットした項目は制限する)
                        '船内Only	
                        If (glbWorkReportType = 1) Then            'Work Type: Feed Reqair
                            '機器コードModiify
                            cmbEquipCode_RM.Enabled = True
                            cmbEquipCode_TR.Enabled = True
                            '機器名称
                            txtlItem_RM.Enabled = True
                            txtlItem_RM.BackColor = System.Drawing.SystemColors.Window
                            txtlItem_RM.ReadOnly = False
                            txtlItem_TR.Enabled = True
                            txtlItem_TR.BackColor = System.Drawing.SystemColors.Window
                            txtlItem_TR.ReadOnly = False
                        End If

                        '報告日
                        dtpReportedDate_RM.Enabled = True
                        dtpReportedDate_TR.Enabled = True
                        dtpReportedDate_PS.Enabled = True
                        dtptReportedDate_RM.ReadOnly = False
                        dtptReportedDate_TR.ReadOnly = False
                        dtptReportedDate_PS.ReadOnly = False

                        '作業日
                        dtpWorkDate_RM.Enabled = True
                        dtpWorkDate_TR.Enabled = True
                        dtptWorkDate_RM.ReadOnly = False
                        dtptWorkDate_TR.ReadOnly = False

                        ' FileNo
                        txtFileNo_RM.ReadOnly = False
                        txtFileNo_TR.ReadOnly = False
                        txtFileNo_PS.ReadOnly = False

                        'Voy. No 
                        txtVoyNo_RM.ReadOnly = False
                        txtVoyNo_TR.ReadOnly = False
                        txtVoyNo_PS.ReadOnly = False

                        '単元運転時間
                        txtTotalRunH_RM.ReadOnly = False
                        txtTotalRunH_TR.ReadOnly = False
                        txtTotalRunH_PS.ReadOnly = False

                        '場所
                        txtPlace_RM.ReadOnly = False
                        txtPlace_TR.ReadOnly = False

                        '機器名称
                        txtMachineryName_RM.ReadOnly = False
                        txtMachineryName_TR.ReadOnly = False

                        'WR
                        cmbWR_RM.Enabled = True
                        cmbWR_TR.Enabled = True

                        '作業概要
                        txtOutLine_RM.ReadOnly = False
                        txtOutLine_TR.ReadOnly = False

                        '備考
                        txtShipsComment_RM.ReadOnly = False
                        txtShipsComment_TR.ReadOnly = False
                        txtShipsComment_PS.ReadOnly = False

                        '船内 ，陸上　Both	
                        'Ship's Hand Working time (H)
                        txtHandWorkingH_RM.ReadOnly = False
                        txtHandWorkingH_TR.ReadOnly = False

                        'Ship's Hand Working time (M)
                        txtHandWorkingM_RM.ReadOnly = False
                        txtHandWorkingM_TR.ReadOnly = False

                        '手配連絡
                        chkAllPC_RM.AutoCheck = True
                        chkAllPC_TR.AutoCheck = True
                        chkDR_RM.AutoCheck = True
                        chkDR_TR.AutoCheck = True
                        chkPR_RM.AutoCheck = True
                        chkPR_TR.AutoCheck = True

                        ''Trouble
                        '劣化の原因となった機器等の部品
                        txtTroubleParts_RM.ReadOnly = False
                        '不具合個所
                        txtTroublePoint_RM.ReadOnly = False
                        '停止時間
                        txtStopH_TR.ReadOnly = False
                        '減速時間
                        txtSpeedReductionH_TR.ReadOnly = False
                        '遅れの時間
                        txtDeleyH_TR.ReadOnly = False
                        'カーゴ作業の遅れ時間
                        txtCargoWorkDelayH_TR.ReadOnly = False
                        '機器の不具合を防止するために講じようとする策
                        txtCountermeasuresDisposal_TR.ReadOnly = False
                        '不具合の原因となった要因又は行為
                        txtReason_TR.ReadOnly = False
                        '不具合の直接的原因と推定される事項
                        txtPresumedCause_TR.ReadOnly = False
                        'N/R Next Repair Date
                        If (IsDate(convStrDate(dtptNextDueDate_TR.Text)) = True) Then
                            dtpNextDueDate_TR.Enabled = True
                            dtptNextDueDate_TR.ReadOnly = False
                        End If
                        '手配連絡
                        chkRepairbyShipHand_TR.AutoCheck = True
                        chkRepairbyShore_TR.AutoCheck = True
                        'Connection Status
                        cmbNKCS_TR.Enabled = True
                        cmbNKDP_TR.Enabled = True
                        cmbNKTR_TR.Enabled = True
                        cmbNKWR_TR.Enabled = True


                        ''Postpone
                        'Post Date
                        If (IsDate(convStrDate(dtptPostDate_PS.Text)) = True) Then
                            dtpPostDate_PS.Enabled = True
                            dtptPostDate_PS.ReadOnly = False
                        End If

                        ' The approve boxes open only while chkConfirmedBy_RM is unchecked and
                        ' AUTHOR compares at or below UserAuthority.Manger. For example, an AUTHOR
                        ' equal to Manger with the RM confirm box already checked keeps all three
                        ' approve boxes disabled. The TR and PS boxes follow the RM confirm state
                        ' alone.
                        If (chkConfirmedBy_RM.Checked = False) And (glbAppInfo.AUTHOR <= UserAuthority.Manger) Then
                            chkApprovedBy_RM.Enabled = True
                            chkApprovedBy_TR.Enabled = True
                            chkApprovedBy_PS.Enabled = True
                        End If

                        'SMS Trouble Report 履歴　Confirm By 2
                        If (getOptionValue("OPTION_FLAG17") = 1) Then
                            '船内 ，陸上　Both	
                            'Ship's Hand Working time (H)
                            txtHandWorkingH_TR2.ReadOnly = False
                            'Ship's Hand Working time (M)
                            txtHandWorkingM_TR2.ReadOnly = False
                            '手配連絡
                            chkAllPC_TR2.AutoCheck = True
                            chkDR_TR2.AutoCheck = True
                            chkPR_TR2.AutoCheck = True
                            chkRepairbyShipHand_TR2.AutoCheck = True
                            chkRepairbyShore_TR2.AutoCheck = True
                            'Connection Status
                            cmbNKWR_TR2.Enabled = True
                        End If

                    ' Ashore, a modify explicitly re-locks the equipment code and item, because
                    ' this method does not reset them and an earlier call may have left them
                    ' unlocked.
                    Case Else
                        '船内Only	
                        If (glbWorkReportType = 1) Then            'Work Type: Feed Reqair
                            '機器コードModiify
                            cmbEquipCode_RM.Enabled = False
                            cmbEquipCode_TR.Enabled = False
                            '機器名称
                            txtlItem_RM.Enabled = False
                            txtlItem_RM.BackColor = System.Drawing.SystemColors.ButtonFace
                            txtlItem_RM.ReadOnly = True
                            txtlItem_TR.Enabled = False
                            txtlItem_TR.BackColor = System.Drawing.SystemColors.ButtonFace
                            txtlItem_TR.ReadOnly = True
                        End If

                        ' In this branch only an HQS job ashore unlocks fields, and almost all
                        ' of them are on the repair tab. The trouble and postpone tabs keep their
                        ' read-only state, apart from the two trouble fields below.
                        If (glbHQSJob = True) And (glbAppInfo.SYSMODE = AppSysMode.VESSEL) Then
                            '報告日
                            dtpReportedDate_RM.Enabled = True
                            dtptReportedDate_RM.ReadOnly = False

                            '作業日
                            dtpWorkDate_RM.Enabled = True
                            dtptWorkDate_RM.ReadOnly = False

                            ' FileNo
                            txtFileNo_RM.ReadOnly = False

                            'Voy. No 
                            txtVoyNo_RM.ReadOnly = False

                            '単元運転時間
                            txtTotalRunH_RM.ReadOnly = False

                            '場所
                            txtPlace_RM.ReadOnly = False

                            '機器名称
                            txtMachineryName_RM.ReadOnly = False

                            'WR
                            cmbWR_RM.Enabled = True

                            '作業概要
                            txtOutLine_RM.ReadOnly = False

                            '船内 ，陸上　Both	
                            'Ship's Hand Working time (H)
                            txtHandWorkingH_RM.ReadOnly = False

                            'Ship's Hand Working time (M)
                            txtHandWorkingM_RM.ReadOnly = False

                            '手配連絡
                            chkAllPC_RM.AutoCheck = True
                            chkDR_RM.AutoCheck = True
                            chkPR_RM.AutoCheck = True

                            '備考
                            txtShipsComment_RM.ReadOnly = True
                            txtShipsComment_TR.ReadOnly = True
                            txtShipsComment_PS.ReadOnly = True

                            ''Trouble
                            '劣化の原因となった機器等の部品
                            txtTroubleParts_RM.ReadOnly = False
                            '不具合個所
                            txtTroublePoint_RM.ReadOnly = False
                        End If

                        '備考
                        txtCompanyComment_RM.ReadOnly = False
                        ' The company comments open in every modification outside ALL and HEAD,
                        ' whether or not glbHQSJob is set.
                        txtCompanyComment_TR.ReadOnly = False
                        txtCompanyComment_PS.ReadOnly = False

                        ' The confirm boxes, and with OPTION_FLAG17 = 1 the Confirm 2 boxes, open
                        ' only for AUTHOR values at or below UserAuthority.Manger. Unlike the
                        ' approve boxes in the ALL/HEAD branch, the current confirm state is not
                        ' checked.
                        If (glbAppInfo.AUTHOR <= UserAuthority.Manger) Then
                            chkConfirmedBy_RM.Enabled = True
                            chkConfirmedBy_TR.Enabled = True
                            chkConfirmedBy_PS.Enabled = True

                            'SMS Trouble Report 履歴　Confirm By 2
                            If (getOptionValue("OPTION_FLAG17") = 1) Then
                                chkConfirmed2By_RM.Enabled = True
                                chkConfirmed2By_TR.Enabled = True
                                chkConfirmed2By_PS.Enabled = True
                            End If
                        End If

                End Select


            ' Approval mode opens only the three approve boxes; every data field keeps the state
            ' it had when this method was entered.
            Case WorkRepEditModeX.ApprovalVessel
                'Approve
                chkApprovedBy_RM.Enabled = True
                chkApprovedBy_TR.Enabled = True
                chkApprovedBy_PS.Enabled = True

            ' Confirmation mode opens the confirm boxes, and with OPTION_FLAG17 = 1 the Confirm 2
            ' boxes; nothing else changes.
            Case WorkRepEditModeX.ConfirmVessel
                'Confirm
                chkConfirmedBy_RM.Enabled = True
                chkConfirmedBy_TR.Enabled = True
                chkConfirmedBy_PS.Enabled = True

                'SMS Trouble Report 履歴　Confirm By 2
                If (getOptionValue("OPTION_FLAG17") = 1) Then
                    chkConfirmed2By_RM.Enabled = True
                    chkConfirmed2By_TR.Enabled = True
                    chkConfirmed2By_PS.Enabled = True
                End If

        End Select
        '----------------------------------
        '陸上
        If (glbHQSJob = True) Then
            ' When glbHQSJob is True in registration, modification, approval or confirmation, only
            ' the Repair option stays enabled, so the report type cannot move to Trouble or
            ' Postpone. When it is False, these Enabled flags are left as they were, not reset to
            ' True.
            optRepair.Enabled = True
            optTrouble.Enabled = False
            optPostpone.Enabled = False
        End If

        'SMS Trouble Report 履歴　Confirm By 2
        If (getOptionValue("OPTION_FLAG17") = 1) Then
            ' With OPTION_FLAG17 = 1, setTRHistoryEdit receives the current mode as the last step,
            ' after every control above has been set.
            Call setTRHistoryEdit(cmnWorkRepEditMode)
        End If
        glbSkipEvnt = False
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

End Class
