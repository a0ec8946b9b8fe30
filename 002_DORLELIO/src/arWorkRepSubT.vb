''' <summary>
''' Prints one work report record through ActiveReports with unbound data. ReportStart sets the
''' captions for the language and shows or hides the second confirmer controls by OPTION_FLAG17. It
''' then calls MakeUnBoundData, which reads one plan row and one report row from the ship database
''' into the shared arField structure and sets arFCnt to 1. DataInitialize registers the field
''' names, and FetchData copies arField into those fields until cDataCnt reaches arFCnt. PageStart
''' reads arField.Code on each page to switch the free-report layout, so it relies on ReportStart
''' having filled arField first.
''' </summary>
Public Class arWorkRepSubT

  ''' <summary>
  ''' Counts the records FetchData has already handed to the report and is compared against arFCnt.
  ''' It is only ever incremented in this class.
  ''' </summary>
  Private cDataCnt As Integer = 0                                 '印刷中のREPORTデータCOUNT
  ''' <summary>
  ''' Stays 0 until MakeUnBoundData finishes all its reads and sets it to 1, the single record this
  ''' report prints.
  ''' </summary>
  Private arFCnt As Int64                                      'REPORTデータCOUNT
  ''' <summary>
  ''' The one record shared by three methods: MakeUnBoundData fills it, FetchData copies it into the
  ''' report fields, and PageStart reads its Code.
  ''' </summary>
  Private arField As S_AFLD                                    'REPORT用DATASET

  '***************************************************
  '内部構造体宣言
  '***************************************************
  Private Structure S_AFLD
    Dim Code As String                        'コード
    Dim Item As String                        '作業項目
    Dim DeptPic As String                     '担当
    Dim SMS As String                         'SMS
    Dim RepUser As String                     '報告者
    Dim A_Flag As Boolean                     '承認フラグ
    Dim ApproveUser As String                 '承認者
    Dim C_Flag As Boolean                     '確認フラグ
    Dim ConfirmUser As String                 '確認者
    ''' <summary>
    ''' MakeUnBoundData fills this pair and FetchData passes it on only when OPTION_FLAG17 is 1.
    ''' Otherwise both keep their default values.
    ''' </summary>
    Dim C_Flag2 As Boolean
    Dim ConfirmUser2 As String
    Dim ReportDate As Date                    '報告日
    Dim WorkDate As Date                      '作業日

    ''' <summary>
    ''' Left at the default Date value for reports of type FT, because MakeUnBoundData reads
    ''' next_due_date only for other report types.
    ''' </summary>
    Dim NextDueDate As Date                   '次回作業日
    Dim FileNo As String                      'ファイルNo
    Dim VoyNo As String                       '航海No
    Dim Place As String                       '場所
    Dim Machinary As String                   '機器名
    Dim Reason As String                      '作業理由
    Dim TotalRunHRep As Double                '機器運転時間
    Dim MeStopH As Double                     '主機停止時間
    Dim MeReductionH As Double                '主機減速時間
    Dim DelayH As Double                      '修理による遅延時間
    Dim CargoDelayH As Double                 '荷役業務による遅延時間
    Dim TroubleParts As String                '故障部品
    Dim TroublePoint As String                '故障点
    Dim OutlineTrouble As String              '故障の状況
    Dim PresumedCause As String               '推定原因
    Dim ConterMeasure As String               '対策および処置
    Dim ShipsComment As String                '本船のコメント
    Dim WorkingHours As Double                '本船作業時間
    Dim WorkingMember As Double               '作業人数
    Dim CompanyComment As String              '会社のコメント
    Dim SH As Boolean                         '本船修理フラグ
    Dim SO As Boolean                         '陸上修理フラグ
    Dim AllPC As Boolean                      'すべて除去フラグ
    Dim TR As Boolean                         'Temporary Repair　フラグ
    Dim PR As Boolean                         'Pending Repair フラグ
    ''' <summary>
    ''' This field and the four NK_ fields below hold the text that getNKCODE returns for the report
    ''' row's code columns, not the raw column values.
    ''' </summary>
    Dim WK_CODE As String                      'Working Level
    Dim NK_TRCODE As String
    Dim NK_CSCODE As String
    Dim NK_DPCODE As String
    Dim NK_WRCODE As String
  End Structure
  ''' <summary>
  ''' Registers the unbound field names. Each name must match exactly the string FetchData later
  ''' uses in Me.Fields, including the lower-case next_due_date.
  ''' </summary>
  Private Sub arWorkRepSubT_DataInitialize(ByVal sender As Object, _
 ByVal e As System.EventArgs) Handles Me.DataInitialize
    '*******************************************************************************
    '[機能]   Report用DataSource定義
    '*******************************************************************************
    Me.Fields.Add("CODE")
    Me.Fields.Add("DEPTPIC")
    Me.Fields.Add("SMS")
    Me.Fields.Add("ITEM_NAME")
    Me.Fields.Add("REPORT_USER")
    Me.Fields.Add("A_FLAG")
    Me.Fields.Add("APPROVE_USER")
    Me.Fields.Add("C_FLAG")
    Me.Fields.Add("C_FLAG2")
    Me.Fields.Add("CONFIRM_USER")
    Me.Fields.Add("CONFIRM_USER2")
    Me.Fields.Add("REPORT_DATE")
    Me.Fields.Add("WORK_DATE")
    Me.Fields.Add("next_due_date")
    Me.Fields.Add("FILE_NO")
    Me.Fields.Add("VOY_NO")
    Me.Fields.Add("PLACE")
    Me.Fields.Add("MACHINARY")
    Me.Fields.Add("REASON")
    Me.Fields.Add("TOTAL_RUN_HOURS_REP")
    Me.Fields.Add("ME_STOP_HOURS")
    Me.Fields.Add("ME_REDUC_HOUR")
    Me.Fields.Add("DELAY_HOUR")
    Me.Fields.Add("CARGO_DELAY_HOUR")
    Me.Fields.Add("TROUBLE_PARTS")
    Me.Fields.Add("TROUBLE_POINT")
    Me.Fields.Add("OUTLINE_TROUBLE")
    Me.Fields.Add("PRESUMED_CAUSE")
    Me.Fields.Add("COUNTERMEASURES")
    Me.Fields.Add("SHIPS_COMMENT")
    Me.Fields.Add("WORKING_HOURS")
    Me.Fields.Add("WORKING_MEMBERS")
    Me.Fields.Add("COMPANY_COMMENT")
    Me.Fields.Add("REPAIR_SHIPSHAND_FLAG")
    Me.Fields.Add("REPAIR_SHORE_FLAG")
    Me.Fields.Add("ALL_PENDING_CLEARED_FLAG")
    Me.Fields.Add("TEMP_REPAIR_FLAG")
    Me.Fields.Add("PENDING_REPAIR_FLAG")
    Me.Fields.Add("WK_CODE")
    Me.Fields.Add("NK_TRCODE")
    Me.Fields.Add("NK_CSCODE")
    Me.Fields.Add("NK_DPCODE")
    Me.Fields.Add("NK_WRCODE")
  End Sub
  ''' <summary>
  ''' Example with arFCnt at 1: the first call finds cDataCnt 0 &lt; 1, fills every field, raises
  ''' cDataCnt to 1 and sets EOF False. The second call finds 1 &gt;= 1 and sets EOF True, so the
  ''' record prints once.
  ''' </summary>
  Private Sub arWorkRepSubT_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData
    '*************************************************************************
    '機能：終了でない時にDataSourceを設定
    '*************************************************************************
    If cDataCnt >= arFCnt Then
      'raise event when rerun report
      eArgs.EOF = True
    Else
      'ファイトがある時次レコード
      Me.Fields("CODE").Value = arField.Code  'コード
      Me.Fields("DEPTPIC").Value = arField.DeptPic    '担当
      Me.Fields("SMS").Value = arField.SMS            'SMS
      Me.Fields("ITEM_NAME").Value = arField.Item     '作業項目
      Me.Fields("REPORT_USER").Value = arField.RepUser  '報告者
      Me.Fields("A_FLAG").Value = arField.A_Flag              '承認フラグ
      Me.Fields("APPROVE_USER").Value = arField.ApproveUser  '承認者
      Me.Fields("C_FLAG").Value = arField.C_Flag              '確認フラグ
      Me.Fields("CONFIRM_USER").Value = arField.ConfirmUser  '確認者
      ' Written only under OPTION_FLAG17 = 1, the same condition under which MakeUnBoundData reads
      ' these columns. Otherwise C_FLAG2 and CONFIRM_USER2 are not assigned for the record.
      If getOptionValue("OPTION_FLAG17") = 1 Then
        Me.Fields("C_FLAG2").Value = arField.C_Flag2              '確認フラグ2
        Me.Fields("CONFIRM_USER2").Value = arField.ConfirmUser2  '確認者2
      End If
      Me.Fields("REPORT_DATE").Value = arField.ReportDate  '報告日
      Me.Fields("WORK_DATE").Value = arField.WorkDate    '作業日
      Me.Fields("next_due_date").Value = arField.NextDueDate  '次回作業日
      Me.Fields("FILE_NO").Value = arField.FileNo        'ファイルNo
      Me.Fields("VOY_NO").Value = arField.VoyNo          '航海No
      Me.Fields("PLACE").Value = arField.Place         '場所
      Me.Fields("MACHINARY").Value = arField.Machinary     '機器（装置）
      Me.Fields("REASON").Value = arField.Reason       '理由
      Me.Fields("TOTAL_RUN_HOURS_REP").Value = arField.TotalRunHRep '機器運転時間
      Me.Fields("ME_STOP_HOURS").Value = arField.MeStopH        '主機運転時間
      Me.Fields("ME_REDUC_HOUR").Value = arField.MeReductionH '主機減速時間
      Me.Fields("DELAY_HOUR").Value = arField.DelayH         '修理による遅延時間
      Me.Fields("CARGO_DELAY_HOUR").Value = arField.CargoDelayH  '荷役による遅延時間
      Me.Fields("TROUBLE_PARTS").Value = arField.TroubleParts   '故障部品/機種
      Me.Fields("TROUBLE_POINT").Value = arField.TroublePoint   '故障点
      Me.Fields("OUTLINE_TROUBLE").Value = arField.OutlineTrouble '故障状況の概要
      Me.Fields("PRESUMED_CAUSE").Value = arField.PresumedCause  '推定原因
      Me.Fields("COUNTERMEASURES").Value = arField.ConterMeasure '対策及び処置
      Me.Fields("SHIPS_COMMENT").Value = arField.ShipsComment   '本船のコメント
      Me.Fields("WORKING_HOURS").Value = arField.WorkingHours    '本船作業時間
      Me.Fields("WORKING_MEMBERS").Value = arField.WorkingMember  '本船作業人員
      Me.Fields("COMPANY_COMMENT").Value = arField.CompanyComment   '会社のコメント
      Me.Fields("REPAIR_SHIPSHAND_FLAG").Value = arField.SH   '本船修理フラグ
      Me.Fields("REPAIR_SHORE_FLAG").Value = arField.SO      '陸上修理フラグ
      Me.Fields("ALL_PENDING_CLEARED_FLAG").Value = arField.AllPC '解決ずみ項目
      Me.Fields("TEMP_REPAIR_FLAG").Value = arField.TR     'Temp.Repair
      Me.Fields("PENDING_REPAIR_FLAG").Value = arField.PR   'Pending Repair
      Me.Fields("WK_CODE").Value = arField.WK_CODE   'Working Level
      Me.Fields("NK_TRCODE").Value = arField.NK_TRCODE
      Me.Fields("NK_CSCODE").Value = arField.NK_CSCODE
      Me.Fields("NK_DPCODE").Value = arField.NK_DPCODE
      Me.Fields("NK_WRCODE").Value = arField.NK_WRCODE
      ' This increment is what ends the data on the next call. Without it FetchData would keep
      ' returning the same record.
      cDataCnt += 1 'レコードカウントのインクリメント
      eArgs.EOF = False
    End If
  End Sub

  ''' <summary>
  ''' Runs at the start of every page, so both visibility switches are reapplied on each page. The
  ''' OPTION_FLAG17 part sets the same two controls that ReportStart already sets.
  ''' </summary>
  Private Sub arWorkRepSubT_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageStart
    '*************************************************************************
    '機能：フリーレポートの時ラベル書き換え
    '*************************************************************************
    'フリーレポートの処理 2009.04.15
    If Right(arField.Code, 3) = "F00" Then
      ' A code whose last three characters are "F00" is treated as a free report. It shows the
      ' free-report label and hides the next due date pair. The check reads the report's code,
      ' which is set before the first page starts.
      lblFree.Visible = True
      lblNextDate.Visible = False
      txtNextDate.Visible = False
    Else
      lblFree.Visible = False
      lblNextDate.Visible = True
      txtNextDate.Visible = True
    End If
    'OptionValueだけで判断する。
    If getOptionValue("OPTION_FLAG17") = 1 Then
      lblConfirmedBy2.Visible = True
      txtConfirmedBy2.Visible = True
    Else
      lblConfirmedBy2.Visible = False
      txtConfirmedBy2.Visible = False
    End If
  End Sub
  ''' <summary>
  ''' Sets captions, visibility and formats before anything prints. It ends by loading the record,
  ''' so arField and arFCnt are ready before FetchData and PageStart use them.
  ''' </summary>
  Private Sub arWorkRepSubT_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
    '*************************************************************************
    '備考：日・英処理を追加
    '*************************************************************************

    Select Case glbAppInfo.LANG
      ' LANG 1 gives every caption Japanese text through setJText. The data text boxes near the
      ' end of this branch go through setJText with an empty string.
      Case 1
        'ヘ゛ンタイトル
        setJText(lblHeader, "作業報告書 (故障修理)", True, 0.5)
        setJText(lblFree, "(フリー　レポート)", True, 0.5)
        '報告者
        setJText(lblReportedBy, "報告者", True, 0.5)
        '承認者
        setJText(lblApprovedBy, "承認者", True, 0.5)
        ' The confirmer caption gets a 1st/2nd wording only when the second confirmer is enabled.
        ' Otherwise a single plain caption is used.
        If getOptionValue("OPTION_FLAG17") = 1 Then
          '確認者(1st)
          setJText(lblConfirmedBy, "確認者(1st)", True, 0.5)
          '確認者(2nd)
          setJText(lblConfirmedBy2, "確認者(2nd)", True, 0.5)
        Else
          '確認者
          setJText(lblConfirmedBy, "確認者", True, 0.5)
        End If

        'コード
        setJText(lblCode, "コード", True, 0.5)
        '担当
        setJText(lblPIC, "担当", True, 0.5)
        '報告日
        setJText(lblReportedDate, "報告日", True, 0.5)
        '作業日
        setJText(lblWorkDate, "作業日", True, 0.5)
        '次回作業日
        setJText(lblNextDate, "次回作業日", True, 0.5)
        '作業項目
        setJText(lblItem, "作業項目", True, 0.5)
        'ﾌｧｲﾙNo
        setJText(lblFileNo, "ファイルNo", True, 0.5)
        '航海No
        setJText(lblVoyNo, "航海No", True, 0.5)
        '機器運転時間
        setJText(lblTotalRunH, "機器運転時間", True, 0.5)
        '主機停止時間
        setJText(lblStopH, "主機停止時間", True, 0.5)
        '主機回転数減時間
        setJText(lblReductionH, "主機減速時間", True, 0.5)
        '修理による遅延時間
        setJText(lblDelayH, "修理による遅延時間", True, 0.5)
        '荷役業務による遅延時間
        setJText(lblCargoDelayH, "荷役の遅延時間", True, 0.5)
        '場所
        setJText(lblPlace, "場所", True, 0.5)
        '機器（装置）
        setJText(lblMachineryName, "機器名", True, 0.5)
        '結果（NK CODE NO 1）
        setJText(lblWR, "作業結果", True, 0.5)
        '理由（NK CODE NO 2）
        setJText(lblReason, "作業実施" & vbCrLf & "理由", True, 0.5)
        '故障状況の概要
        setJText(lblOutline, "故障修理の概要", True, 0.5)
        '推定原因
        setJText(lblPresumedCause, "推定原因", True, 0.5)
        '対策および処置
        setJText(lblCounterMeasure, "対策及び処置", True, 0.5)
        '本船コメント
        setJText(lblShipsComment, "本船コメント及び要望", True, 0.5)
        '本船作業時間
        setJText(lblShipsHandWH, "本船作業時間", True, 0.5)
        '作業人数
        setJText(lblShipsHandMem, "本船作業人数", True, 0.5)
        '本船修理
        setJText(chkSH, "本船修理", True, 0.5)
        '陸上修理
        setJText(chkSO, "陸上修理", True, 0.5)
        'すべての項目が除去された
        setJText(chkPC, "解決済項目", True, 0.5)
        'TEMP./PENDING 修理
        setJText(chkDR, "入渠修理", True, 0.5)
        'TEMP./PENDING の
        setJText(chkPR, "未解決項目", True, 0.5)
        '会社のコメント
        setJText(lblCompanyComment, "会社からのコメント", True, 0.5)
        'fields use name
        setJText(txtReportedBy, "", True, 0.5)
        setJText(txtApprovedBy, "", True, 0.5)
        setJText(txtConfirmedBy, "", True, 0.5)
        If getOptionValue("OPTION_FLAG17") = 1 Then
          setJText(txtConfirmedBy2, "", True, 0.5)
        End If
        setJText(txtITEM, "", True, 0.5)
        setJText(txtFileNo, "", True, 0.5)
        setJText(txtVoyNo, "", True, 0.5)
        setJText(txtPlace, "", True, 0.5)
        setJText(txtMachineryName, "", True, 0.5)
        setJText(txtReason, "", True, 0.5)
        setJText(txtOutLine, "", True, 0.5)
        setJText(txtPresumedCause, "", True, 0.5)
        setJText(txtCounterMeasure, "", True, 0.5)
        setJText(txtShipsComment, "", True, 0.5)
        setJText(txtCompanyComment, "", True, 0.5)
      ' For other languages, all captions keep their designer text except three: the header, the
      ' chkDR check box and the confirmer labels, whose wording depends on OPTION_FLAG17.
      Case Else
        lblHeader.Text = "Work Report (Trouble)"
        chkDR.Text = "Docking Repair"
        If getOptionValue("OPTION_FLAG17") = 1 Then
          '確認者
          setJText(lblConfirmedBy, "Confirmed(1st) By", True, 0.5)
          setJText(lblConfirmedBy2, "Confirmed(2nd) By", True, 0.5)
        Else
          '確認者
          setJText(lblConfirmedBy, "Confirmed By", True, 0.5)
        End If
    End Select
    ' chkConfirmedBy2 is shown or hidden only here. lblConfirmedBy2 and txtConfirmedBy2 are set
    ' again at each PageStart under the same condition.
    If getOptionValue("OPTION_FLAG17") = 1 Then
      chkConfirmedBy2.Visible = True
      lblConfirmedBy2.Visible = True
      txtConfirmedBy2.Visible = True
    Else
      chkConfirmedBy2.Visible = False
      lblConfirmedBy2.Visible = False
      txtConfirmedBy2.Visible = False
    End If

    ' The SMS caption comes from the application options rather than from a fixed text per
    ' language.
    lblSMS.Text = glbAppOpt.strCatTitle        'SHIP　OPTION
    'レポート出力日付形式設定
    txtReportedDate.OutputFormat = glbAppOpt.strDATE_FMT
    txtWorkDate.OutputFormat = glbAppOpt.strDATE_FMT
    txtNextDate.OutputFormat = glbAppOpt.strDATE_FMT
    '機器（装置）
    lblEQUIPXX.Text = getEquipName(glbEquipCode, 0)  '機器名称を取得

    ' Must stay last: it fills arField and sets arFCnt, and FetchData and PageStart read both of
    ' them.
    MakeUnBoundData()
  End Sub

  ''' <summary>
  ''' Reads two single rows: one from M_PLAN for the current equipment and item, and one from
  ''' M_REPORT for the report picked by glbSerial. It copies them into arField. Only row 0 of each
  ''' result is used, so an empty result makes Rows(0) throw. The exception leaves after Finally has
  ''' closed the connection, and arFCnt stays 0.
  ''' </summary>
  Private Sub MakeUnBoundData()
    '*************************************************************************
    '機能：データセット作成
    '*************************************************************************
    Dim cnn As Object = Nothing
    Dim cmd As Object = Nothing
    Dim adp As Object = Nothing
    Dim dTbl As DataTable = Nothing
    Dim cSql As String
    Dim strCode As String = ""
    Dim stritem As String = ""

    ' The connection is opened before Try, so a failure in openDatabase skips the Finally cleanup.
    ' Once inside Try, the connection is closed however the block ends.
    cnn = openDatabase(glbCNN_SHPDB)                            'SHIPDBの場合
    Try
    setCommandObj(cmd, cnn, "")                                 'SQLCMD作成

    'CODE、ITEM取得
    cSql = "SELECT EQUIP_CODE & ITEM_CODE As CODE, DEPT_CODE & PIC_CODE As DEPTPIC,"
    ' The SQL uses & to join columns, so CODE is EQUIP_CODE followed by ITEM_CODE and DEPTPIC is
    ' DEPT_CODE followed by PIC_CODE.
    cSql &= "SMS_CODE, SMS_CODE2, SMS_CODE3, ITEM_NAME, EQUIP_CODE, ITEM_CODE "
    cSql &= "FROM M_PLAN "
    cSql &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
    ' Single quotes in the equipment and item codes are doubled before they go into the quoted
    ' literals. The company and ship ids go in unquoted.
    cSql &= "AND EQUIP_CODE='" & Replace(glbEquipCode, "'", "''") & "' And ITEM_CODE='" & Replace(glbItemCode, "'", "''") & "';"
    ' With INIT_DEPT 0, the query text is rewritten to select every department except E. The
    ' filter text in the query and the search text in Replace must stay identical, or the rewrite
    ' silently does nothing.
    If glbAppInfo.INIT_DEPT = 0 Then cSql = Replace(cSql, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
    setCommandObj(cmd, Nothing, cSql)                           'SQLCMD作成
    adp = setDataAdapter(cmd, dTbl)                             'DataTable作成

    ' The printed code comes from GetCustomCode, not from the CODE column the query builds. Its
    ' two output strings are joined without a separator.
    mdlCustomCode.GetCustomCode(glbEquipCode, glbItemCode, strCode, stritem)
    arField.Code = strCode & stritem
    'CODE、ITEM取得

    arField.DeptPic = dTbl.Rows(0)("DEPTPIC")                   '担当

    ' The three SMS columns each pass through DECODE_Str and are joined into one string with no
    ' separator between them.
    arField.SMS = DECODE_Str(dTbl.Rows(0)("SMS_CODE"), 0) & _
                  DECODE_Str(dTbl.Rows(0)("SMS_CODE2"), 0) & _
                  DECODE_Str(dTbl.Rows(0)("SMS_CODE3"), 0)
    arField.Item = dTbl.Rows(0)("ITEM_NAME")                     '作業項目

    ' The second query reuses cmd and dTbl. It narrows M_REPORT by company, ship, equipment, item
    ' and the report id glbSerial.
    cSql = "SELECT * FROM M_REPORT "
    cSql &= "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
    cSql &= "AND EQUIP_CODE='" & Replace(glbEquipCode, "'", "''") & "' AND ITEM_CODE='" & Replace(glbItemCode, "'", "''") & "' AND REPORT_ID=" & glbSerial & ";"
    setCommandObj(cmd, Nothing, cSql)                           'SQLCMD作成
    adp = setDataAdapter(cmd, dTbl)                             'DataTable作成

    '分岐追加 項目･FREE専用
    If dTbl.Rows(0)("REPORT_TYPE") = "FT" Then
      arField.Item = dTbl.Rows(0)("FREE_NAME")  '作業項目
    End If

    arField.RepUser = DECODE_Str(dTbl.Rows(0)("REPORT_USER"), 0)          '報告者
    arField.A_Flag = dTbl.Rows(0)("APPROVE_FLAG")             '承認フラグ
    arField.ApproveUser = DECODE_Str(dTbl.Rows(0)("APPROVE_USER"), 0)    '承認者
    arField.C_Flag = dTbl.Rows(0)("CONFIRM_FLAG")             '確認フラグ
    arField.ConfirmUser = DECODE_Str(dTbl.Rows(0)("CONFIRM_USER"), 0)    '確認者
    ' The second confirmation columns are read only when the option is on, the same condition
    ' FetchData uses to pass them to the report.
    If getOptionValue("OPTION_FLAG17") = 1 Then
      arField.C_Flag2 = dTbl.Rows(0)("CONFIRM_FLAG2")             '確認フラグ
      arField.ConfirmUser2 = DECODE_Str(dTbl.Rows(0)("CONFIRM_USER2"), 0)    '確認者
    End If
    arField.ReportDate = dTbl.Rows(0)("REPORT_DATE")          '報告日
    arField.WorkDate = dTbl.Rows(0)("WORK_DATE")             '作業日

    '分岐追加 項目･FREE専用
    If dTbl.Rows(0)("REPORT_TYPE") <> "FT" Then
      arField.NextDueDate = dTbl.Rows(0)("next_due_date")       '次回作業日
    End If

    arField.FileNo = DECODE_Str(dTbl.Rows(0)("FILE_NO"), 0)              'ファイルNo
    arField.VoyNo = DECODE_Str(dTbl.Rows(0)("VOY_NO"), 0)                '航海No
    arField.Place = DECODE_Str(dTbl.Rows(0)("PLACE"), 0)                 '場所
    arField.Machinary = DECODE_Str(dTbl.Rows(0)("MACHINARY"), 0)         '機器（装置）
    arField.Reason = DECODE_Str(dTbl.Rows(0)("REASON"), 0)               '理由
    ' The numeric hours and the flag columns are assigned straight from the row, while the text
    ' columns go through DECODE_Str first.
    arField.TotalRunHRep = dTbl.Rows(0)("TOTAL_RUN_HOURS_REP")  '機器運転時間
    arField.MeStopH = dTbl.Rows(0)("ME_STOP_HOURS")             '主機運転時間
    arField.MeReductionH = dTbl.Rows(0)("ME_REDUC_HOUR")        '主機減速時間
    arField.DelayH = dTbl.Rows(0)("DELAY_HOUR")                 '修理による遅延時間
    arField.CargoDelayH = dTbl.Rows(0)("CARGO_DELAY_HOUR")      '荷役による遅延時間
    arField.TroubleParts = DECODE_Str(dTbl.Rows(0)("TROUBLE_PARTS"), 0)        '故障部品
    arField.TroublePoint = DECODE_Str(dTbl.Rows(0)("TROUBLE_POINT"), 0)        '故障点
    arField.OutlineTrouble = DECODE_Str(dTbl.Rows(0)("OUTLINE_TROUBLE"), 0)    '故障状況の概要
    arField.PresumedCause = DECODE_Str(dTbl.Rows(0)("PRESUMED_CAUSE"), 0)       '推定原因
    arField.ConterMeasure = DECODE_Str(dTbl.Rows(0)("COUNTERMEASURES"), 0)      '対策及び処置
    arField.ShipsComment = DECODE_Str(dTbl.Rows(0)("SHIPS_COMMENT"), 0)         '本船のコメント
    arField.WorkingHours = dTbl.Rows(0)("WORKING_HOURS")        '本船作業時間
    arField.WorkingMember = dTbl.Rows(0)("WORKING_MEMBERS")     '作業人数
    arField.CompanyComment = DECODE_Str(dTbl.Rows(0)("COMPANY_COMMENT"), 0)     '会社のコメント
    arField.SH = dTbl.Rows(0)("REPAIR_SHIPSHAND")                       '本船修理フラグ
    arField.SO = dTbl.Rows(0)("REPAIR_SHORE")                           '陸上修理フラグ
    arField.AllPC = dTbl.Rows(0)("allPendingCleared")                   'すべて除去フラグ
    arField.TR = dTbl.Rows(0)("TEMP_REPAIR")                            'Temporary Repair　フラグ
    arField.PR = dTbl.Rows(0)("PENDING_REPAIR")                         'Pending Repair フラグ

    ' Each of the five code columns goes through getNKCODE with its own first argument, 1 to 5,
    ' and the results are stored as text.
    arField.WK_CODE = getNKCODE(1, dTbl.Rows(0)("WORK_RESULT_CODE"))     '00:OK　1:HOLD  2:NG
    arField.NK_TRCODE = getNKCODE(2, dTbl.Rows(0)("NK_TROUBLE_CODE"))
    arField.NK_CSCODE = getNKCODE(3, dTbl.Rows(0)("NK_CAUSE_CODE"))
    arField.NK_DPCODE = getNKCODE(4, dTbl.Rows(0)("NK_DISPOSAL_CODE"))
    arField.NK_WRCODE = getNKCODE(5, dTbl.Rows(0)("NK_WORKRESULT_CODE"))

    Finally
    ' Runs whether or not a read failed. The connection is closed first, then the table, adapter
    ' and command are disposed.
    closeDatabase(cnn)                                          'DBの切断
    Call subDispose(dTbl)                                       'DataTable破棄
    Call subDispose(adp)                                        'DataAdapter破棄
    Call subDispose(cmd)                                        'SQLCMD破棄
    End Try

    ' Reached only when every read above succeeded. Setting 1 lets FetchData deliver exactly one
    ' record before it reports the end of data.
    arFCnt = 1
  End Sub

End Class
