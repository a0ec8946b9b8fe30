' Shows and edits the application's options. The load handler reads each setting from INI
' sections, option values and control values into radio buttons, numeric boxes and text boxes.
' Most change handlers write the user's choice straight back, so there is no separate save step.
' The shared flag glbSkipEvnt is set True in the constructor and during loading, so that filling
' the controls in code does not echo back as writes; only a full load clears it. Several groups
' are shown only when a SYSMODE value and an option flag both allow it, and the close button
' refreshes the main form's lists before closing.
Imports System.IO
Imports log4net

Public Class dlgOption
    ''' <summary>
    ''' Class-wide logger named after the declaring type, used for BEGIN/END trace lines, warnings,
    ''' UI answers and database statements.
    ''' </summary>
    Private Shared ReadOnly log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' Builds the dialog's controls and, when the language setting asks for it, swaps their
    ''' captions.
    ''' </summary>
    Public Sub New()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' Set before InitializeComponent so that change events raised while the designer assigns
        ' initial control states leave the guarded handlers without writing any setting.
        glbSkipEvnt = True

        ' この呼び出しはデザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        If glbAppInfo.LANG = 1 Then
            ' Runs only when glbAppInfo.LANG is 1. Each setJText call replaces one caption with
            ' Japanese text; in every other case the designer captions stay.
            setJText(Me, "オプション項目")
            setJText(grpGV, "ガイダンス")
            setJText(optGV1, "常に表示")
            setJText(optGV2, "自動で閉じる")
            setJText(grpSTPT, "作業進捗のタイトル")
            setJText(optSTPT1, "航海")
            setJText(optSTPT2, "月間")
            setJText(grpRepIntV, "作業の報告周期")
            setJText(optRI1, "月単位")
            setJText(optRI2, "週単位")
            setJText(grpSTPI, "作業進捗の初期表示方法設定")
            setJText(optSTPI1, "全作業")
            setJText(optSTPI2, "期限切れ")
            setJText(optSTPI3, "計画された作業")
            setJText(optSTPI4, "延伸された作業")
            setJText(grpLTP, "作業計画の年度開始月")
            setJText(grpCategory, "カテゴリーのタイトル")
            setJText(grpDF, "日付書式")
            setJText(grpEmail, "E-Mail機能")
            setJText(chkEM, "機能を有効にする。")
            setJText(btnEM, "設定")
            setJText(grpExport, "エクスポートファイルのサイズ制限")
            setJText(lblExport, "最大ファイルサイズ (KByte)")
            setJText(grpLCA, "LC-A")
            setJText(chkLCA, "機能を有効にする。")
            setJText(lblLCAPG, "メインプログラムの場所")
            setJText(lblLCAF, "連携用フォルダ")
            setJText(btnBrowsLCAPG, "参照")
            setJText(btnBrowsLCAF, "参照")

            setJText(grpImpExpType, "インポート/エクスポート種別")
            setJText(grpImp, "インポート")
            setJText(rbAuto_I, "自動")
            setJText(rbManual_I, "手動")

            setJText(grpExp, "エクスポート")
            setJText(rbAuto_E, "自動")
            setJText(rbManual_E, "手動")
            setJText(btnEM, "設定")

            ' #### 632 Start ####
            setJText(grpFooter, "フッタタイトル")
            setJText(lblFooterTroubleReport, "故障修理")
            setJText(lblFooterOriginalPlan, "計画作業")
            setJText(btnClose, "閉じる")
            ' #### 632 End ####
        End If

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Fills every visible group from stored settings. Missing or unknown values fall to Case Else,
    ''' which selects the first button of the group; the category group is the exception and selects
    ''' its second button.
    ''' </summary>
    Private Sub frmOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' Set again so that the Checked and Value assignments below do not trigger writes from the
        ' guarded handlers; it is cleared only after the last group has been filled.
        glbSkipEvnt = True

        Dim Sec As String
        Dim Key As String
        Dim Val As String

        '
        ' 画面表示(初期表示処理：ガイダンス表示)
        '
        Sec = "SYSTEM"
        Key = "INIT_GUIDE"
        Val = ""

        ' Only "1" selects automatic closing of the guidance, so an empty, missing or other value
        ' selects optGV1.
        Select Case GetINIValue(Sec, Key, Val)
            Case "1"
                optGV2.Checked = True
            Case Else
                optGV1.Checked = True
        End Select

        '
        ' 画面表示(初期表示処理：作業進捗のタイトル設定)
        '
        Sec = "CONTROL"
        ' "2" selects optSTPT2; any other value, including an empty one, selects optSTPT1.
        Key = "ShortTermTitle"
        Val = ""
        Select Case GetINIValue(Sec, Key, Val)
            Case "2"
                optSTPT2.Checked = True
            Case Else
                optSTPT1.Checked = True
        End Select

        '
        ' 画面表示(初期表示処理：作業進捗の初期表示方法設定)
        '
        Sec = "CONTROL"
        ' Maps "2", "3" and "4" to their buttons; anything else selects optSTPI1, which the
        ' handler stores as "1".
        Key = "ShortTermInitial"
        Val = ""
        Select Case GetINIValue(Sec, Key, Val)
            Case "2"
                optSTPI2.Checked = True
            Case "3"
                optSTPI3.Checked = True
                ' #### 503 Start ####
            Case "4"
                optSTPI4.Checked = True
                ' #### 503 End ####
            Case Else
                optSTPI1.Checked = True
        End Select

        '
        ' 画面表示(初期表示処理：作業計画の年度開始月)
        '
        Dim LTP_val As Short
        ' The month comes from option value OPTION_DATA2, with NULLToZERO turning a null into zero
        ' before the Short conversion.
        LTP_val = CShort(NULLToZERO(getOptionValue("OPTION_DATA2")))

        ' Clamps the month into the numeric box's 1..12 range. For example, 0 or a negative value
        ' shows 1, 15 shows 12, and 4 stays 4.
        If LTP_val <= 0 Then
            numtxtLTP.Value = 1
        Else

            If LTP_val >= 12 Then
                LTP_val = 12
            End If

            numtxtLTP.Value = LTP_val

        End If

        '
        ' 画面表示(初期表示処理：作業計画の日付書式)
        '
        Sec = "CONTROL"
        Key = "DATEFORMAT"
        Val = ""

        ' "2" and "3" select their date formats; any other value selects optDF1.
        Select Case GetINIValue(Sec, Key, Val)
            Case "2"
                optDF2.Checked = True
            Case "3"
                optDF3.Checked = True
            Case Else
                optDF1.Checked = True
        End Select

        '
        ' 画面表示(初期表示処理：作業計画の報告周期)
        '
        Sec = "CONTROL"
        Key = "report_interval"
        Val = ""
        ' "2" selects optRI2; any other value selects optRI1.
        Select Case GetINIValue(Sec, Key, Val)
            Case "2"
                optRI2.Checked = True
            Case Else
                optRI1.Checked = True
        End Select


        '
        ' 画面表示(カテゴリーのタイトル)
        '
        Dim tmpStr As String
        ' The category title is read from control value CONTROL_VAL1 rather than from the INI
        ' file. "TYPE" and "TMSA" select their own buttons, and any other value, including the
        ' "SMS" that optCat2 stores, selects optCat2.
        tmpStr = getControlValue("CONTROL_VAL1")

        Select Case tmpStr
            Case "TYPE"
                optCat1.Checked = True
            Case "TMSA"
                optCat3.Checked = True
            Case Else
                optCat2.Checked = True
        End Select


        '
        ' 画面表示(初期表示処理：E-Mail機能)
        '

        grpEmail.Visible = False
        ' The e-mail and LC-A groups start hidden. They are shown only for SYSMODE 0 or 2, and
        ' then only when OPTION_FLAG9 or OPTION_FLAG10 respectively is "1".
        grpLCA.Visible = False
        Select Case glbAppInfo.SYSMODE
            Case 0, 2
                '
                ' E-Mail機能：初期表示処理(使用可否)
                '
                If getOptionValue("OPTION_FLAG9") = "1" Then

                    grpEmail.Visible = True

                    Sec = "EMAIL"
                    Key = "CID"
                    Val = ""

                    ' A missing CID is written as "1" first, so the user number box is filled from
                    ' a stored value rather than an empty string. TYPE and the import/export types
                    ' below use the same default-then-read pattern.
                    If GetINIValue(Sec, Key, Val) = "" Then
                        SetINIValue("EMAIL", "CID", "1")
                    End If

                    numtxtUID.Value = GetINIValue("EMAIL", "CID")

                    Sec = "EMAIL"
                    Key = "TYPE"
                    Val = ""

                    If GetINIValue(Sec, Key, Val) = "" Then
                        SetINIValue("EMAIL", "TYPE", "0")
                    End If

                    Sec = "EMAIL"
                    Key = "TYPE"
                    Val = ""
                    ' TYPE "0" selects the first mail type; any other stored value selects the
                    ' second.
                    If GetINIValue(Sec, Key, Val) = "0" Then
                        rbtnMailType1.Checked = True
                        rbtnMailType2.Checked = False
                    Else
                        rbtnMailType1.Checked = False
                        rbtnMailType2.Checked = True
                    End If
                    ' If the e-mail database is not under glbAppInfo.DB_PATH, an error in the
                    ' current language is shown and the form closes. The groups after this point
                    ' are then never filled.
                    If File.Exists(glbAppInfo.DB_PATH & "ADMAXC_EmailInf_PMSC.mdb") = False Then
                        glbMSG = setIfLangText("It does not exist in the place where the 'ADMAXC_EmailInf_PMSC.mdb' was specified." & vbCrLf & "Please confirm PMSC.ini, and specify a correct place. " _
                                               , "指定された場所に'ADMAXC_EmailInf_PMSC.mdb'が存在しません。" & vbCrLf _
                                               & "PMSC.iniファイルを確認し、正しいパスを指定してください。")
                        log.WarnFormat("[MESSAGE] {0}", glbMSG)
                        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Me.Close()
                        log.DebugFormat("[TRACE] Return {0} : {1}", 1, System.Reflection.MethodBase.GetCurrentMethod().Name)
                        Exit Sub
                    End If

                    Sec = "EMAIL"
                    Key = "USE"
                    Val = ""

                    ' USE "1" checks the box and enables the user number, the settings button and
                    ' both mail types. This mirrors chkEM_CheckedChanged, which is suppressed
                    ' during load.
                    If GetINIValue(Sec, Key, Val) = "1" Then
                        chkEM.Checked = True
                        numtxtUID.Enabled = True
                        btnEM.Enabled = True
                        rbtnMailType1.Enabled = True
                        rbtnMailType2.Enabled = True
                    Else
                        chkEM.Checked = False
                        numtxtUID.Enabled = False
                        btnEM.Enabled = False
                        rbtnMailType1.Enabled = False
                        rbtnMailType2.Enabled = False
                    End If
                End If

                ' #### 607 Start ####

                If getOptionValue("OPTION_FLAG10") = "1" Then

                    grpLCA.Visible = True

                    Sec = "LCA"
                    Key = "USE"
                    Val = ""

                    ' LCA USE "1" checks chkLCA and allows chkMODLCA to be ticked; any other value
                    ' leaves both off.
                    If GetINIValue(Sec, Key, Val) = "1" Then
                        chkMODLCA.Enabled = True
                        chkLCA.Checked = True
                    Else
                        chkMODLCA.Enabled = False
                        chkLCA.Checked = False
                    End If

                    ' The browse buttons always start disabled; only a Yes answer in
                    ' chkMODLCA_CheckedChanged enables them.
                    btnBrowsLCAPG.Enabled = False
                    btnBrowsLCAF.Enabled = False

                    ' Filling these boxes raises TextChanged. Those handlers do not check
                    ' glbSkipEvnt, so they write the same EXEC and DTPATH values back to the LCA
                    ' section.
                    txtLCAPG.Text = GetINIValue("LCA", "EXEC")
                    txtLCAF.Text = GetINIValue("LCA", "DTPATH")

                End If

                ' #### 607 End ####

        End Select

        '
        ' 画面表示(初期表示処理：エクスポートファイルのサイズ制限)
        '
        grpExport.Visible = False

        ' The export size limit is shown only for SysDiv.Ship when OPTION_FLAG6 is "1".
        Select Case glbAppInfo.SYSMODE
            Case SysDiv.Ship
                If getOptionValue("OPTION_FLAG6") = "1" Then
                    grpExport.Visible = True
                    ' Reads OPTION_DATA1, with null shown as 0. Setting Value raises
                    ' txtMaxsize_ValueChanged, which stores the value back because it has no
                    ' glbSkipEvnt check.
                    txtMaxsize.Value = NULLToZERO(getOptionValue("OPTION_DATA1"))
                End If
        End Select

        ' ADD 20140620 BUG No.658 ---------------------------------------------->>>>
        '
        ' 画面表示(処理：インポート/エクスポート種別)
        '
        Select Case glbAppInfo.SYSMODE
            ' The import/export type group is shown only for SYSMODE 0 or 1 when OPTION_FLAG16 is
            ' "1"; every other case hides it.
            Case 0, 1
                If getOptionValue("OPTION_FLAG16") = "1" Then

                    grpImpExpType.Visible = True

                    Sec = "CONTROL"
                    Key = "IMPORT_TYPE"
                    Val = ""

                    ' A missing IMPORT_TYPE is stored as "0" before it is read back, so the manual
                    ' button is the default.
                    If GetINIValue(Sec, Key, Val) = "" Then
                        SetINIValue("CONTROL", "IMPORT_TYPE", "0")
                    End If

                    Sec = "CONTROL"
                    Key = "IMPORT_TYPE"
                    Val = ""

                    ' "0" means manual and any other value means automatic, the same coding
                    ' rbAutoManual_CheckedChanged writes.
                    If GetINIValue(Sec, Key, Val) = "0" Then
                        rbAuto_I.Checked = False
                        rbManual_I.Checked = True
                    Else
                        rbAuto_I.Checked = True
                        rbManual_I.Checked = False
                    End If

                    Sec = "CONTROL"
                    Key = "EXPORT_TYPE"
                    Val = ""

                    ' EXPORT_TYPE gets the same "0" default and the same manual/automatic reading
                    ' as IMPORT_TYPE.
                    If GetINIValue(Sec, Key, Val) = "" Then
                        SetINIValue("CONTROL", "EXPORT_TYPE", "0")
                    End If

                    Sec = "CONTROL"
                    Key = "EXPORT_TYPE"
                    Val = ""
                    If GetINIValue(Sec, Key, Val) = "0" Then
                        rbAuto_E.Checked = False
                        rbManual_E.Checked = True
                    Else
                        rbAuto_E.Checked = True
                        rbManual_E.Checked = False
                    End If

                Else
                    grpImpExpType.Visible = False
                End If
            Case Else
                grpImpExpType.Visible = False
        End Select
        ' ADD 20140620 BUG No.658 ----------------------------------------------<<<<

        ' #### 632 Start ####
        '
        ' 画面表示(処理：フッタータイトル表示)
        '
        If getOptionValue("OPTION_FLAG17") = "1" Then
            ' The footer titles are shown only when OPTION_FLAG17 is "1" and the mode is
            ' SysDiv.Head_Office. Filling the two boxes raises their TextChanged handlers, which
            ' store the values and update the footer globals.
            Select Case glbAppInfo.SYSMODE
                Case SysDiv.Head_Office
                    grpFooter.Visible = True

                    txtFooterOriginalPlan.Text = GetINIValue("CONTROL", "PRINT_FOOTER_ORIGINAL_PLAN")
                    txtFooterTroubleReport.Text = GetINIValue("CONTROL", "PRINT_FOOTER_TROUBLE_REPORT")
                Case Else
                    grpFooter.Visible = False
            End Select
        Else
            grpFooter.Visible = False
        End If
        ' #### 632 End ####

        glbSkipEvnt = False

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Disposes the form once it has closed, so every opening needs a new dlgOption instance.
    ''' </summary>
    Private Sub dlgOption_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Applies the edited options to the main form. getControlOption and setWorkFlowTitle run
    ''' first, then the ship list and its marks are rebuilt.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dim Index As Integer

        getControlOption()

        setWorkFlowTitle()

        ' Saves the active row of the sheet for the current mode, because rebuilding the list with
        ' SetShipList would lose the user's selection. For a mode outside these three cases, Index
        ' stays 0 and no row is restored.
        Select Case glbAppInfo.SYSMODE
            Case SysDiv.Ship
                Index = frmMain.sprSHIP_SBS.Sheets(0).ActiveRowIndex
            Case SysDiv.Head_Office
                Index = frmMain.sprSHIP_HQS.Sheets(0).ActiveRowIndex
            Case SysDiv.PIC
                Index = frmMain.sprSHIP_PICS.Sheets(0).ActiveRowIndex
        End Select

        SetShipList()
        SetOverDueMark()
        SetAlertmark()
        SetImportDataMark() ' ADD 2013/11/28 課題No.25

        ' Restores the saved row on the same sheet it was read from. The history lists below are
        ' reloaded only after the selection is back.
        Select Case glbAppInfo.SYSMODE
            Case SysDiv.Ship
                frmMain.sprSHIP_SBS.Sheets(0).ActiveRowIndex = Index
            Case SysDiv.Head_Office
                frmMain.sprSHIP_HQS.Sheets(0).ActiveRowIndex = Index
            Case SysDiv.PIC
                frmMain.sprSHIP_PICS.Sheets(0).ActiveRowIndex = Index
        End Select

        SetImpExpHistory_WR()
        SetImpExpHistory_LTP()
        SetImpExpHistory_OutStdg() ' ## 508(2015/04/03) ADD

        ' #### 607 Start ####
        Select Case glbAppInfo.SYSMODE
            ' Only in Ship mode with OPTION_FLAG10 "1", the main form's LC-A button is enabled
            ' when USE is "1" and the stored EXEC path names an existing file. Otherwise the
            ' button is disabled, and without the flag it is left unchanged.
            Case SysDiv.Ship
                If getOptionValue("OPTION_FLAG10") = "1" Then
                    If GetINIValue("LCA", "USE") = "1" Then
                        If File.Exists(GetINIValue("LCA", "EXEC")) = True Then
                            frmMain.btnLCA.Enabled = True
                        Else
                            frmMain.btnLCA.Enabled = False
                        End If
                    Else
                        frmMain.btnLCA.Enabled = False
                    End If
                End If
        End Select
        ' #### 607 End ####

        Me.Close()
    End Sub

    ''' <summary>
    ''' Both buttons share this handler. Unchecking one also raises CheckedChanged, so only the
    ''' newly checked button writes: optGV1 stores "0" and optGV2 stores "1", the values the load
    ''' handler reads.
    ''' </summary>
    Private Sub optGV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optGV2.CheckedChanged, optGV1.CheckedChanged
        Dim optGVx As RadioButton
        optGVx = CType(sender, RadioButton)

        If glbSkipEvnt = True Then
            Exit Sub
        End If

        If optGVx.Checked = True Then
            Select Case optGVx.Name
                Case "optGV1"
                    SetINIValue("SYSTEM", "INIT_GUIDE", "0")
                Case "optGV2"
                    SetINIValue("SYSTEM", "INIT_GUIDE", "1")
                Case Else
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Writes "1" or "2" for the checked title button; load treats any value other than "2" as the
    ''' first button.
    ''' </summary>
    Private Sub optSTPT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSTPT1.CheckedChanged, optSTPT2.CheckedChanged
        Dim optSTPTx As RadioButton

        optSTPTx = CType(sender, RadioButton)

        If glbSkipEvnt = True Then
            Exit Sub
        End If

        If optSTPTx.Checked = True Then
            Select Case optSTPTx.Name
                Case "optSTPT1"
                    SetINIValue("CONTROL", "ShortTermTitle", "1")
                Case "optSTPT2"
                    SetINIValue("CONTROL", "ShortTermTitle", "2")
                Case Else
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Same checked-only pattern as the other option groups; "1" is monthly and "2" weekly, and
    ''' load maps unknown values to "1".
    ''' </summary>
    Private Sub optRI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRI1.CheckedChanged, optRI2.CheckedChanged
        Dim optRIx As RadioButton

        optRIx = CType(sender, RadioButton)

        If glbSkipEvnt = True Then
            Exit Sub
        End If

        If optRIx.Checked = True Then
            Select Case optRIx.Name
                Case "optRI1"
                    SetINIValue("CONTROL", "report_interval", "1")
                Case "optRI2"
                    SetINIValue("CONTROL", "report_interval", "2")
                Case Else
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Maps the four buttons to "1" through "4", matching the cases the load handler selects from.
    ''' </summary>
    Private Sub optSTPI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSTPI1.CheckedChanged, optSTPI2.CheckedChanged, optSTPI3.CheckedChanged, optSTPI4.CheckedChanged
        Dim optSTPIx As RadioButton

        optSTPIx = CType(sender, RadioButton)

        If glbSkipEvnt = True Then
            Exit Sub
        End If

        If optSTPIx.Checked = True Then
            Select Case optSTPIx.Name
                Case "optSTPI1"
                    SetINIValue("CONTROL", "ShortTermInitial", "1")
                Case "optSTPI2"
                    SetINIValue("CONTROL", "ShortTermInitial", "2")
                Case "optSTPI3"
                    SetINIValue("CONTROL", "ShortTermInitial", "3")
                    ' #### 503 Start ####
                Case "optSTPI4"
                    SetINIValue("CONTROL", "ShortTermInitial", "4")
                    ' #### 503 End ####
                Case Else

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Stores the month as text in OPTION_DATA2. When it is read back, load clamps it to 1..12
    ''' again.
    ''' </summary>
    Private Sub numtxtLTP_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numtxtLTP.ValueChanged
        If glbSkipEvnt = True Then
            Exit Sub
        End If

        setOptionValue("OPTION_DATA2", CStr(numtxtLTP.Value))
    End Sub

    ''' <summary>
    ''' Stores "1", "2" or "3" for the checked date format.
    ''' </summary>
    Private Sub optDF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDF1.CheckedChanged, optDF2.CheckedChanged, optDF3.CheckedChanged
        Dim optDFx As RadioButton

        optDFx = CType(sender, RadioButton)

        If glbSkipEvnt = True Then
            Exit Sub
        End If

        If optDFx.Checked = True Then
            Select Case optDFx.Name
                Case "optDF1"
                    SetINIValue("CONTROL", "DATEFORMAT", "1")
                Case "optDF2"
                    SetINIValue("CONTROL", "DATEFORMAT", "2")
                Case "optDF3"
                    SetINIValue("CONTROL", "DATEFORMAT", "3")
                Case Else
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Writes control value CONTROL_VAL1 instead of the INI file. optCat2 stores "SMS", which load
    ''' reaches through Case Else.
    ''' </summary>
    Private Sub optCat1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optCat1.CheckedChanged, optCat2.CheckedChanged, optCat3.CheckedChanged

        Dim optCatx As RadioButton

        optCatx = CType(sender, RadioButton)

        If glbSkipEvnt = True Then
            Exit Sub
        End If

        If optCatx.Checked = True Then
            Select Case optCatx.Name
                Case "optCat1"
                    setControlValue("CONTROL_VAL1", "TYPE")
                Case "optCat2"
                    setControlValue("CONTROL_VAL1", "SMS")
                Case "optCat3"
                    setControlValue("CONTROL_VAL1", "TMSA")
                Case Else
            End Select
        End If


    End Sub

    ''' <summary>
    ''' Stores EMAIL USE as "1" or "0", the value the load handler reads to set the same enabled
    ''' state.
    ''' </summary>
    Private Sub chkEM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEM.CheckedChanged
        If glbSkipEvnt = True Then
            Exit Sub
        End If

        ' The user number, the settings button and the mail type buttons follow the check box.
        If chkEM.Checked = True Then
            SetINIValue("EMAIL", "USE", "1")
            numtxtUID.Enabled = True
            btnEM.Enabled = True
            rbtnMailType1.Enabled = True
            rbtnMailType2.Enabled = True
        Else
            SetINIValue("EMAIL", "USE", "0")
            numtxtUID.Enabled = False
            btnEM.Enabled = False
            rbtnMailType1.Enabled = False
            rbtnMailType2.Enabled = False
        End If
    End Sub
    '//----------------------------------------------------------------------------------------------------------------
    Private Sub numtxtUID_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numtxtUID.ValueChanged
        ' Stores the chosen number as CID and makes sure EMAIL_INF1 holds a row with that ID. A
        ' COUNT query checks for the row, and an INSERT of just the ID runs when the count is 0,
        ' so each number visited in the box leaves exactly one row.
        Dim strSQL As String
        Dim objDB As Object
        Dim objCMD As Object

        If glbSkipEvnt = True Then
            Exit Sub
        End If

        SetINIValue("EMAIL", "CID", CStr(numtxtUID.Value))
        '
        ' DB:EMAIL_INF1テーブルには、ユーザー数分のレコードでなければならないため、ここで対応
        '
        objDB = Nothing
        objCMD = Nothing

        objDB = openDatabaseOLEDB("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & glbAppInfo.DB_PATH & "ADMAXC_EmailInf_PMSC.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' The first call gives the command the open connection with empty text; the later calls
        ' pass Nothing for the connection and supply only new SQL.
        setCommandObjOLEDB(objCMD, objDB, "")

        strSQL = "SELECT COUNT(*) FROM EMAIL_INF1 WHERE ID=" & CStr(numtxtUID.Value) & ";"

        setCommandObjOLEDB(objCMD, Nothing, strSQL)

        ' ExecuteScalar returns the row count; zero means this user number has no row yet.
        If objCMD.ExecuteScalar = 0 Then

            strSQL = "INSERT INTO EMAIL_INF1 (ID) VALUES (" & CStr(numtxtUID.Value) & ")"

            setCommandObjOLEDB(objCMD, Nothing, strSQL)

            log.InfoFormat("[DB] {0}", strSQL)
            objCMD.ExecuteNonQuery()
        End If

        ' Closes the connection and disposes the command after the query and any insert have run.
        closeDatabase(objDB)
        subDispose(objCMD)
    End Sub

    ''' <summary>
    ''' Opens the e-mail settings dialog modally, owned by this form, so the option dialog waits
    ''' until it closes.
    ''' </summary>
    Private Sub btnEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEM.Click
        Dim dlg As New dlgEmailSetting
        dlg.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Both buttons share this handler, and the value comes from rbtnMailType1 alone: "0" when it
    ''' is checked, else "1". One switch raises two events, and both write the same value.
    ''' </summary>
    Private Sub rbtnMailType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnMailType1.CheckedChanged, rbtnMailType2.CheckedChanged
        If glbSkipEvnt = True Then
            Exit Sub
        End If

        If rbtnMailType1.Checked = True Then
            SetINIValue("EMAIL", "TYPE", "0")
        Else
            SetINIValue("EMAIL", "TYPE", "1")
        End If
    End Sub

    ''' <summary>
    ''' Writes OPTION_DATA1 on every value change, including the assignment made while loading.
    ''' </summary>
    Private Sub txtMaxsize_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaxsize.ValueChanged
        setOptionValue("OPTION_DATA1", CStr(txtMaxsize.Value))
    End Sub

    ' #### 607 Start ####
    Private Sub chkLCA_CheckedChanged(sender As Object, e As EventArgs) Handles chkLCA.CheckedChanged
        ' Stores LCA USE and lets chkMODLCA be used only while the feature is on. There is no
        ' glbSkipEvnt check here, so the assignment during load also writes USE.
        If chkLCA.Checked = True Then
            SetINIValue("LCA", "USE", "1")
            chkMODLCA.Enabled = True
        Else
            SetINIValue("LCA", "USE", "0")
            chkMODLCA.Enabled = False
        End If
    End Sub

    Private Sub chkMODLCA_CheckedChanged(sender As Object, e As EventArgs) Handles chkMODLCA.CheckedChanged
        ' Ticking asks for confirmation first. Yes enables both browse buttons. No unticks the
        ' box, which re-enters this handler through the Else branch and keeps the buttons
        ' disabled.
        If chkMODLCA.Checked = True Then

            glbMSG = setIfLangText("If you change the item, there is a possibility that the system can't be operated normally." & vbCrLf _
                                   & "Would you like to change this item? (You aren't supposed to change this ordinary item.)", _
                                    "この項目を変更するとしシステムが正常に動作しない可能性があります。" & vbCrLf _
                                   & "この項目を変更しますか？　（通常はこの項目を変更しないでください。）")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)

            If gclsMessageBox.Show(glbMSG, Me.Text & " LC-A", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                log.WarnFormat("[UI] Click Yes")
                btnBrowsLCAPG.Enabled = True
                btnBrowsLCAF.Enabled = True
            Else
                log.WarnFormat("[UI] Click No")
                chkMODLCA.Checked = False
            End If
        Else
            btnBrowsLCAPG.Enabled = False
            btnBrowsLCAF.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Every edit, whether typed or set by the browse dialog, is written straight to LCA EXEC,
    ''' which btnClose_Click later checks with File.Exists.
    ''' </summary>
    Private Sub txtLCAPG_TextChanged(sender As Object, e As EventArgs) Handles txtLCAPG.TextChanged
        SetINIValue("LCA", "EXEC", txtLCAPG.Text)
    End Sub

    ''' <summary>
    ''' Every edit is written straight to LCA DTPATH, including each intermediate text the folder
    ''' browser sets.
    ''' </summary>
    Private Sub txtLCAF_TextChanged(sender As Object, e As EventArgs) Handles txtLCAF.TextChanged
        SetINIValue("LCA", "DTPATH", txtLCAF.Text)
    End Sub

    ''' <summary>
    ''' Lets the user pick the LC-A program. The filter and default file name limit the choice to
    ''' REPORT_SYSTEM*.exe, and any result except Cancel copies the chosen path into txtLCAPG, whose
    ''' handler stores it.
    ''' </summary>
    Private Sub btnBrowsLCAPG_Click(sender As Object, e As EventArgs) Handles btnBrowsLCAPG.Click
        With OpenFileDialog
            .Filter = "LC-A main Program (REPORT_SYSTEM*.exe)|REPORT_SYSTEM*.exe"
            .AddExtension = True
            ' OrElse skips GetDirectoryName for an empty box, which it would reject. Otherwise the
            ' dialog opens in the current file's folder when that folder exists, else in My
            ' Documents.
            If txtLCAPG.Text = "" OrElse Directory.Exists(Path.GetDirectoryName(txtLCAPG.Text)) = False Then
                .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            Else
                .InitialDirectory = System.IO.Path.GetDirectoryName(txtLCAPG.Text)
            End If
            .FileName = "REPORT_SYSTEM*.exe"
            If .ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel Then
                txtLCAPG.Text = .FileName
            End If
        End With
    End Sub

    Private Sub btnBrowsLCAF_Click(sender As Object, e As EventArgs) Handles btnBrowsLCAF.Click

        With FolderBrowserDlg
            ' The browser starts at the stored folder only when it exists; otherwise it starts at
            ' My Documents.
            If Directory.Exists(txtLCAF.Text) = False Then
                .SelectedPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            Else
                .SelectedPath = txtLCAF.Text
            End If

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtLCAF.Text = .SelectedPath
                ' Appends a backslash when the chosen path lacks one, so DTPATH always ends with a
                ' separator. A root such as C:\ already ends with one and is left unchanged.
                If Not txtLCAF.Text.Substring(txtLCAF.Text.Length - 1, 1) = "\" Then
                    txtLCAF.Text &= "\"
                End If
            End If
        End With
    End Sub

    ' #### 607 End ####


    ' ADD 20140620 BUG No.658 ---------------------------------------------->>>>
    Private Sub rbAutoManual_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAuto_I.CheckedChanged, rbAuto_E.CheckedChanged, rbManual_I.CheckedChanged, rbManual_E.CheckedChanged
        ' Each of the four buttons writes its own key and also sets glbAutoImpFlg or
        ' glbAutoExpFlg, so the new mode is in memory without rereading the INI file. "1" stores
        ' automatic and "0" stores manual.
        Dim r As RadioButton

        r = CType(sender, RadioButton)

        If glbSkipEvnt = True Then
            Exit Sub
        End If

        If r.Checked = True Then
            Select Case r.Name
                Case "rbAuto_I"
                    SetINIValue("CONTROL", "IMPORT_TYPE", "1")
                    glbAutoImpFlg = True
                Case "rbAuto_E"
                    SetINIValue("CONTROL", "EXPORT_TYPE", "1")
                    glbAutoExpFlg = True
                Case "rbManual_I"
                    SetINIValue("CONTROL", "IMPORT_TYPE", "0")
                    glbAutoImpFlg = False
                Case "rbManual_E"
                    SetINIValue("CONTROL", "EXPORT_TYPE", "0")
                    glbAutoExpFlg = False
                Case Else
            End Select
        End If
    End Sub
    ' ADD 20140620 BUG No.658 ----------------------------------------------<<<<

    ' #### 632 Start ####
    Private Sub txtFooter_TextChanged(sender As Object, e As EventArgs) Handles txtFooterOriginalPlan.TextChanged

        ' Stores the footer text in the INI file and in glbFooterTxtOriginalPlan on every change,
        ' including when load fills the box.
        SetINIValue("CONTROL", "PRINT_FOOTER_ORIGINAL_PLAN", txtFooterOriginalPlan.Text)

        glbFooterTxtOriginalPlan = txtFooterOriginalPlan.Text

    End Sub
    Private Sub txtFooterTroubleReport_TextChanged(sender As Object, e As EventArgs) Handles txtFooterTroubleReport.TextChanged

        ' Same as the original plan footer: the INI key and glbFooterTxtTroubleReport are updated
        ' on every change.
        SetINIValue("CONTROL", "PRINT_FOOTER_TROUBLE_REPORT", txtFooterTroubleReport.Text)

        glbFooterTxtTroubleReport = txtFooterTroubleReport.Text

    End Sub

    ' #### 632 End ####
End Class
