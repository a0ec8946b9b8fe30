' Lets the user choose the start and end of the short-term planning period for the current company
' and ship, and stores it as a row in M_PERIOD. On load, two date pickers are filled from the
' stored row, or from the ship's delivery date when there is no row. The Prev/Next buttons move
' both dates together. OK checks the span, then inserts or updates the row inside a transaction,
' rebuilds the short-term plan on the main form, and closes. Every query filters on department
' through glbAppInfo.INIT_DEPT, so a row written under one INIT_DEPT value is found again by reads
' under that same value.
Imports log4net
Imports System.Reflection

Public Class dlgPeriod

    'ログ出力
    Private Shared ReadOnly log As ILog = LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

    '**********************************************
    '機能: コンストラクタ
    '引数: なし
    '戻値: なし
    '**********************************************
    Public Sub New()

        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod.Name)

        ' この呼び出しはデザイナで必要です。
        InitializeComponent()

        ' Only Japanese replaces the captions here; for other languages the designer captions stay
        ' and only the English tooltips are set.
        If (mdlCommonTable.glbAppInfo.LANG = mdlCommonTable.enumLang.Japanese) Then
            ' 初期表示文字列の設定（日本語）
            setJText(Me, "期間", True, 0.0F)
            setJText(Me.lblGuide, "期間を指定してください。", True, 0.0F)
            setJText(Me.btnClose, "キャンセル", True, 0.0F)

            ' ヘルプ文字列の設定（日本語）
            Me.ToolTip.SetToolTip(Me.btnPrev, "前月へ")
            Me.ToolTip.SetToolTip(Me.btnNext, "次月へ")
        Else
            ' ヘルプ文字列の設定（英語）
            Me.ToolTip.SetToolTip(Me.btnPrev, "Previous Month")
            Me.ToolTip.SetToolTip(Me.btnNext, "Next Month")
        End If

        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod.Name)

    End Sub

    '**********************************************
    '機能: フォームロード処理メソッド
    '引数: なし
    '戻値: なし
    '**********************************************
    Private Sub dlgPeriod_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod.Name)

        'ローカル変数の宣言
        Dim objCNN As Object = Nothing
        Dim objSTPMD As Object = Nothing
        Dim objDR As Object = Nothing
        Dim strSQL As String

        ' 日付形式
        Me.dtpPeriodFrom.CustomFormat = glbAppOpt.strDATE_FMT
        Me.dtpPeriodTo.CustomFormat = glbAppOpt.strDATE_FMT

        ' Both pickers share the lower bound from GetMinDate, and btnPrevNext_Click reads that
        ' bound back from dtpPeriodFrom.MinDate to clamp its result.
        Me.dtpPeriodFrom.MinDate = GetMinDate()
        Me.dtpPeriodTo.MinDate = GetMinDate()

        'データベースのオープン
        objCNN = openDatabase(glbCNN_SHPDB)

        'SQL文の作成,設定･･･自船のみ
        strSQL = "SELECT * FROM M_PERIOD "
        ' The query is built for engineering rows (DEPT_CODE 'E'). When INIT_DEPT is 0, the
        ' Replace turns the single "='E'" in the text into "<>'E'", so every department except 'E'
        ' matches instead. btnOK_Click repeats this pattern twice, and all three copies must stay
        ' in step.
        strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"
        If glbAppInfo.INIT_DEPT = 0 Then
            strSQL = Replace(strSQL, "='E'", "<>'E'")
        End If

        'データセットの設定
        setCommandObj(objSTPMD, objCNN, strSQL)
        objDR = setDataReader(objSTPMD)

        'レコードあり?
        If Not (objDR.Read()) Then
            '期間が存在しない場合は、初期値として船舶の引渡日を取得
            Me.dtpPeriodFrom.Value = getShipDelivery()
            ' With no stored row, both pickers start on the delivery date, so the user must move
            ' To forward before OK will accept the span.
            Me.dtpPeriodTo.Value = Me.dtpPeriodFrom.Value
        Else
            ' Only the first row the reader returns is used; any further matching rows are
            ' ignored.
            Me.dtpPeriodFrom.Value = DECODE_Date(objDR.Item("PERIOD_FROM"), 2)
            Me.dtpPeriodTo.Value = DECODE_Date(objDR.Item("PERIOD_TO"), 2)
        End If

        'DataReaderのクローズ
        closeDataReader(objDR)

        'データベースのクローズ
        closeDatabase(objCNN)

        'オブジェクトの開放
        subDispose(objDR)
        subDispose(objSTPMD)

        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod.Name)

    End Sub

    '**********************************************
    '機能: フォームのCLOSEメソッド
    '引数: なし
    '戻値: なし
    '**********************************************
    Private Sub dlgPeriod_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the form as soon as it closes, whether it was closed by OK or Cancel.
        MyBase.Dispose()
    End Sub

    '**********************************************
    '機能: OKボタンクリックメソッド
    '引数: なし
    '戻値: なし
    '**********************************************
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim lngDATEDB As Long

        ' 期間チェック
        ' 2016.6実装の設備作業計画工程フローの設備作事予定表では45日間表示を超えた期間データも持てる。
        lngDATEDB = DateDiff("d", Me.dtpPeriodFrom.Value, Me.dtpPeriodTo.Value)
        ' The check requires To to be 1 to 44 days after From. For example, 1 Jan to 14 Feb gives
        ' 44 and passes, 1 Jan to 15 Feb gives 45 and is rejected, and From equal to To gives 0
        ' and is rejected. Counting both end days, the longest accepted period is 45 days.
        If lngDATEDB < 1 Then
            ' 期間不正エラー
            glbMSG = setIfLangText("The input period was not correct.", "入力した期間は正しくありません。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        ElseIf lngDATEDB > 44 Then
            ' 期間超過エラー
            glbMSG = setIfLangText("The input period should be within 45 days or equal to.", "46日以上の日付間隔は設定できません。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'ローカル変数の宣言
        Dim objCNN = Nothing
        Dim objCMD = Nothing
        Dim objDR1 = Nothing
        Dim objTRN = Nothing
        Dim strSQL As String

        'データベースのオープン
        objCNN = openDatabase(glbCNN_SHPDB)

        'データセットの設定
        setCommandObj(objCMD, objCNN, "")

        'SQL文の作成,設定･･･自船のみ
        strSQL = "SELECT * FROM M_PERIOD "
        strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"
        If glbAppInfo.INIT_DEPT = 0 Then
            strSQL = Replace(strSQL, "='E'", "<>'E'")
        End If
        ' The select runs again at save time, rather than relying on what Load saw, and its result
        ' decides between INSERT and UPDATE.
        setCommandObj(objCMD, objCNN, strSQL)

        'データリーダーの設定
        objDR1 = setDataReader(objCMD)

        'レコードあり?
        If Not (objDR1.Read()) Then
            'INSERT用のSQL作成･･･自船のみ
            strSQL = "INSERT M_PERIOD (COMPANY_ID, SHIP_ID, DEPT_CODE, PERIOD_FROM, PERIOD_TO) "
            strSQL = strSQL & "VALUES("
            strSQL = strSQL & glbCompanyID & ","
            strSQL = strSQL & glbAppInfo.SHIP_ID & ","
            ' A new row gets 'D' when INIT_DEPT is 0, which the "<>'E'" filter finds on the next
            ' load, and 'E' otherwise.
            strSQL = strSQL & IIf(glbAppInfo.INIT_DEPT = 0, "'D'", "'E'") & ","
            ' Each date is converted with convDate mode 1 and then DECODE_Date mode 7 to become
            ' its SQL literal; the UPDATE branch below uses the same pair.
            strSQL = strSQL & DECODE_Date(convDate(Me.dtpPeriodFrom.Value, 1), 7) & ","
            strSQL = strSQL & DECODE_Date(convDate(Me.dtpPeriodTo.Value, 1), 7) & ");"
        Else
            'UPDATE用のSQL作成･･･自船のみ
            strSQL = "UPDATE M_PERIOD SET "
            strSQL = strSQL & "PERIOD_FROM=" & DECODE_Date(convDate(Me.dtpPeriodFrom.Value, 1), 7) & ","
            strSQL = strSQL & "PERIOD_TO=" & DECODE_Date(convDate(Me.dtpPeriodTo.Value, 1), 7) & ""
            strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E';"
            If glbAppInfo.INIT_DEPT = 0 Then
                ' The UPDATE uses the same INIT_DEPT rule as the select above, so it targets the
                ' row that select just read.
                strSQL = Replace(strSQL, "='E'", "<>'E'")
            End If
        End If

        'レコードクローズ
        closeDataReader(objDR1)

        'トランザクションの開始
        objTRN = setTransaction(objCNN, objCMD)

        ' If the statement fails it is rolled back and logged; the user is shown a message and the
        ' dialog stays open without rebuilding the plan.
        Dim blnSaved As Boolean = False
        ' Only the execute and commit are guarded. Any exception leaves blnSaved False and rolls
        ' back, and the connection is closed after the Try in both cases.
        Try
            'SQL文の実行
            setCommandObj(objCMD, Nothing, strSQL)
            log.InfoFormat("[DB] {0}", strSQL)
            objCMD.ExecuteNonQuery()

            'コミット
            objTRN.Commit()
            blnSaved = True

        Catch ex As Exception

            log.ErrorFormat("[MESSAGE] An exception occurred and the transaction was rolled back.")
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
            WriteTraceLog(Me.Name & " : btnOK_Click()", ex)

            'ロールバック
            objTRN.Rollback()

        End Try

        'データベースのクローズ
        closeDatabase(objCNN)

        'オブジェクトの開放
        subDispose(objDR1)
        subDispose(objCMD)

        If Not blnSaved Then
            glbMSG = setIfLangText("The period could not be saved.", "期間を保存できませんでした。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The dialog and the main form both show the wait cursor while the plan is rebuilt from
        ' the newly saved period.
        Me.Cursor = Cursors.WaitCursor
        frmMain.Cursor = Cursors.WaitCursor

        '短期計画書作成
        setShortTermPlan()

        ' Input mode is reapplied only while the main form's short-term plan quit button is
        ' visible.
        If frmMain.btnQuit_STP.Visible = True Then
            '短期計画書入力モード設定
            setWorkReportInputModeSTP(True)
        End If

        Me.Cursor = Cursors.Default
        frmMain.Cursor = Cursors.Default

        '画面のクローズ
        Me.Close()

    End Sub

    '**********************************************
    '機能: キャンセルボタンクリックメソッド
    '引数: なし
    '戻値: なし
    '**********************************************
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    '**********************************************
    '機能: DateTimePickerでエンターキーを検知するメソッド(開始日)
    '引数: なし
    '戻値: なし
    '**********************************************
    Private Sub dtpPeriodFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpPeriodFrom.KeyDown
        ' Enter only reselects the same picker; it does not move focus to another control or
        ' submit the dialog.
        If e.KeyCode = Keys.Enter Then
            Me.dtpPeriodFrom.Select()
        End If
    End Sub

    '**********************************************
    '機能: DateTimePickerでエンターキーを検知するメソッド(終了日)
    '引数: なし
    '戻値: なし
    '**********************************************
    Private Sub dtpPeriodTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpPeriodTo.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.dtpPeriodTo.Select()
        End If
    End Sub

    '**********************************************
    '機能: 前後月ボタンクリックメソッド
    '引数: なし
    '戻値: なし
    '**********************************************
    Private Sub btnPrevNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrev.Click, btnNext.Click

        Dim btnTarget As Button
        Dim dtTargetDate As DateTime

        btnTarget = CType(sender, System.Windows.Forms.Button)
        dtTargetDate = #12:00:00 AM#

        ' Both buttons share this handler and are told apart by comparing the sender with btnPrev.
        If btnTarget.Equals(Me.btnPrev) Then
            ' Prev takes the date that convDate mode 2 derives from From and steps one day back;
            ' for example, if convDate gives 1 March, the result is 28 or 29 February.
            dtTargetDate = convDate(Me.dtpPeriodFrom.Value, 2)
            dtTargetDate = DateAdd(DateInterval.Day, -1, dtTargetDate)
        Else
            ' Next goes two months forward and one day back from the same convDate result; for
            ' example, 1 March becomes 1 May, then 30 April.
            dtTargetDate = convDate(Me.dtpPeriodFrom.Value, 2)
            dtTargetDate = DateAdd(DateInterval.Month, 2, dtTargetDate)
            dtTargetDate = DateAdd(DateInterval.Day, -1, dtTargetDate)
        End If

        ' The result is checked against two lower bounds in turn: first the fixed date 1 Jan 1900,
        ' then the picker's MinDate. In both cases From is rebuilt from the bound, and To is set
        ' one month later less a day, so 1 Jan 1900 gives To 31 Jan 1900.
        If dtTargetDate < #1/1/1900# Then
            ' 年度<1900年の場合は、1900/1/1に置換える(2012/10/29)
            dtTargetDate = #1/1/1900#
            Me.dtpPeriodFrom.Value = convDate(dtTargetDate, 2)
            dtTargetDate = DateAdd(DateInterval.Month, 1, dtTargetDate)
            dtTargetDate = DateAdd(DateInterval.Day, -1, dtTargetDate)
            Me.dtpPeriodTo.Value = dtTargetDate

        ElseIf dtTargetDate < Me.dtpPeriodFrom.MinDate Then
            ' 前年度のクリック時、最小日付より前の場合は、最小日付に補正(2012/10/05)
            dtTargetDate = Me.dtpPeriodFrom.MinDate
            Me.dtpPeriodFrom.Value = convDate(dtTargetDate, 2)
            ' Here To is derived from the adjusted From value, not from MinDate itself.
            dtTargetDate = DateAdd(DateInterval.Month, 1, Me.dtpPeriodFrom.Value)
            dtTargetDate = DateAdd(DateInterval.Day, -1, dtTargetDate)
            Me.dtpPeriodTo.Value = dtTargetDate

        Else
            ' In the normal case, To takes the computed date and From is derived from that date
            ' through convDate mode 2.
            Me.dtpPeriodFrom.Value = convDate(dtTargetDate, 2)
            Me.dtpPeriodTo.Value = dtTargetDate
        End If
    End Sub
End Class
