' Builds a twelve-month history of outstanding against planned maintenance work on a two-sheet
' spreadsheet and lets the user print, preview or export it to Excel. Sheet 0 holds items without
' the critical code and sheet 1 holds items with it. On the form's first Shown event,
' MakeOutstanding and then DisplayOutStanding run for each sheet in turn. MakeOutstanding fills
' this class's month table and totals and rebuilds the shared arField array and arFCnt counter.
' Print and preview set glbCritical from the active sheet before opening the report viewer.
Imports System
Imports System.IO
Imports System.Data
Imports System.Math
Imports System.ComponentModel

Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Chart
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Excel

Partial Public Class frmOutStanding
    Inherits System.Windows.Forms.Form

    '----- [ 領域宣言 ] ----------------------------------------------------------------

    Dim w_DDate(12, 2) As String                '対象年月（12ヶ月分）
    ''' <summary>
    ''' Slots 0 to 11 are filled together with w_DDate by MakeOutstanding, and slot 12 is never
    ''' used. In w_DDate, column 0 holds a "yyyy/MM" month and column 1 holds the 1-based row number
    ''' of that month's export record, or -1. This array and w_TotalPln take that record's overdue
    ''' and all-item totals.
    ''' </summary>
    Dim w_TotalCnt(12) As Long                  '合計
    Dim w_TotalPln(12) As Long                  '合計

    '--------------------------------------------------------------------------------
    '   初期処理
    '--------------------------------------------------------------------------------
    Sub New()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        '多国語対応
        If glbAppInfo.LANG = 1 Then
            ' Captions are replaced only when LANG is 1; any other value keeps the designer text.
            setJText(Me, "未実施作業履歴", True, 0)

            Dim wSheet As FarPoint.Win.Spread.SheetView
            ' Both sheets share one layout, so the same cells get the same captions; only the
            ' title in row 2 differs.
            For i1 As Integer = 0 To 1
                wSheet = sprOutStandg.Sheets(i1)
                If i1 = 0 Then
                    setJText(wSheet.Cells(2, 0), "未実施作業履歴 (重要機器以外)", True, 0)
                Else
                    setJText(wSheet.Cells(2, 0), "未実施作業履歴 (重要機器)", True, 0)
                End If

                ' The creation date is stamped once, when the form is constructed.
                setJText(wSheet.Cells(0, 9), "作成日 : " & convDateStr(Now), True, 0.5)
                setJText(wSheet.Cells(2, 9), "左列:未実施作業 右列:計画された作業", True, 0.5)
                setJText(wSheet.Cells(3, 0), "コード", True, 0.5)
                setJText(wSheet.Cells(3, 1), "作業項目", True, 0.5)
                setJText(wSheet.Cells(3, 3), "手順", True, 0.5)
                setJText(wSheet.Cells(3, 4), "担当", True, 0.5)
                setJText(wSheet.Cells(4, 6), "作業間隔", True, 0.5)
                setJText(wSheet.Cells(8, 2), "合計", True, 0.5)
                setJText(wSheet.Cells(8, 3), "未実施作業", True, 0.5)
                setJText(wSheet.Cells(9, 3), "計画された作業", True, 0.5)
            Next
            setJText(btnPrint, "印刷", True, 0)
            setJText(btnPreview, "印刷プレビュー", True, -0.5)
            setJText(btnSaveExcel, "エクセル出力", True, -0.5)
            setJText(btnClose, "閉じる", True, 0)
        End If

        ' The category title is set whatever the language, on both sheets.
        sprOutStandg.Sheets(0).Cells(4, 4).Text = glbAppOpt.strCatTitle
        sprOutStandg.Sheets(1).Cells(4, 4).Text = glbAppOpt.strCatTitle

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    Private Sub frmOutStanding_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' Setting the flag here makes the heavy loading in Shown run only once per load.
        frmIni = True

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    Private Sub frmOutStanding_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If frmIni Then
            frmIni = False

            ' Repainting first lets the form appear before the long loading work blocks the UI
            ' thread.
            Me.Refresh()
            Cursor.Current = Cursors.WaitCursor

            ProgressBar1.Visible = True
            If glbAppInfo.LANG = 0 Then
                lblMSG.Text = "Now calculating ... Please wait."
            Else
                setJText(lblMSG, "計算中です ... お待ちください。", True, 0)
            End If
            lblMSG.Visible = True

            sprOutStandg.SuspendLayout()

            ' Each MakeOutstanding call rebuilds the shared arField data, so its
            ' DisplayOutStanding call must come right after it, before the next build. False
            ' (non-critical) fills sheet 0 and True fills sheet 1.
            MakeOutstanding(False)                      'データセットの生成
            DisplayOutStanding(False)             'データ表示

            MakeOutstanding(True)                      'データセットの生成
            DisplayOutStanding(True)             'データ表示

            sprOutStandg.ResumeLayout(True)
            ' glbOutStdMode is used directly as a sheet index, so it must be 0 or 1.
            sprOutStandg.ActiveSheet = sprOutStandg.Sheets(glbOutStdMode)

            ProgressBar1.Visible = False
            lblMSG.Visible = False
            Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub frmOutStanding_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The form disposes itself once closed, so the instance cannot be shown again.
        Me.Dispose()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        ' Sheet 0 maps to glbCritical 1 and sheet 1 to 2; any other index returns without opening
        ' a report.
        Select Case sprOutStandg.ActiveSheetIndex
            Case 0
                glbCritical = 1
            Case 1
                glbCritical = 2
            Case Else
                Exit Sub
        End Select

        Dim Vwr As New dlgReportViewer()
        Vwr.p_targetReport = New arOutstandingRateH
        ' False prints directly; the preview handler differs only by passing True.
        Vwr.p_preview = False
        Vwr.ShowDialog(Me)
        Vwr.Dispose()
    End Sub
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click

        Select Case sprOutStandg.ActiveSheetIndex
            Case 0
                glbCritical = 1
            Case 1
                glbCritical = 2
            Case Else
                Exit Sub
        End Select

        Dim Vwr As New dlgReportViewer()
        Vwr.p_targetReport = New arOutstandingRateH
        Vwr.p_preview = True
        Vwr.ShowDialog(Me)
        Vwr.Dispose()
    End Sub

    Private Sub btnSaveExcel_Click(sender As Object, e As EventArgs) Handles btnSaveExcel.Click
        Me.SaveFileDialog.Filter = "Excel Files (*.xls)|*.xls"
        Me.SaveFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Me.SaveFileDialog.AddExtension = True
        ' INIT_DEPT 0 gives a "_Deck_" file name and any other value "_Engine_", followed by a
        ' timestamp down to the minute in yyyyMMddHHmm form.
        If glbAppInfo.INIT_DEPT = 0 Then
            Me.SaveFileDialog.FileName = "OutStandingHistory_" & glbAppInfo.SHIP_CODE & "_Deck_" & _
                                            Format(Now, "yyyyMMddHHmm") & ".xls"
        Else
            Me.SaveFileDialog.FileName = "OutStandingHistory_" & glbAppInfo.SHIP_CODE & "_Engine_" & _
                                            Format(Now, "yyyyMMddHHmm") & ".xls"
        End If

        Dim ret As DialogResult
        ret = Me.SaveFileDialog.ShowDialog(frmMain)
        ' Only Cancel aborts; any other dialog result goes on to write the file.
        If ret = System.Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        Dim File_Path As String
        Dim Stream As System.IO.FileStream

        Cursor.Current = Cursors.WaitCursor

        If glbAppInfo.LANG = 0 Then
            lblMSG.Text = "Now outputting to the Excel file ... Please wait."
        Else
            setJText(lblMSG, "エクセルファイルに出力中です ... お待ちください。", True, 0)
        End If
        lblMSG.Visible = True
        lblMSG.Refresh()

        File_Path = SaveFileDialog.FileName
        ' An existing file is deleted first because FileMode.CreateNew throws if the file already
        ' exists.
        If File.Exists(File_Path) = True Then
            File.Delete(File_Path)
        End If
        Stream = New FileStream(File_Path, FileMode.CreateNew, FileAccess.Write)
        ' Both sheets are unprotected and show their headers only while the workbook is written.
        sprOutStandg.Sheets(0).Protect = False
        sprOutStandg.Sheets(0).ColumnHeaderVisible = True
        sprOutStandg.Sheets(0).RowHeaderVisible = True
        sprOutStandg.Sheets(1).Protect = False
        sprOutStandg.Sheets(1).ColumnHeaderVisible = True
        sprOutStandg.Sheets(1).RowHeaderVisible = True

        Me.sprOutStandg.SaveExcel(Stream, FarPoint.Excel.ExcelSaveFlags.NoFlagsSet)

        Stream.Close()
        ' The sheets are put back to protected with headers hidden, the state the form uses on
        ' screen.
        sprOutStandg.Sheets(0).Protect = True
        sprOutStandg.Sheets(0).ColumnHeaderVisible = False
        sprOutStandg.Sheets(0).RowHeaderVisible = False
        sprOutStandg.Sheets(1).Protect = True
        sprOutStandg.Sheets(1).ColumnHeaderVisible = False
        sprOutStandg.Sheets(1).RowHeaderVisible = False
        lblMSG.Visible = False
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnClose_Click(sender As Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Critical selects the C_-prefixed total columns and keeps only M_PLAN rows whose SMS_CODE
    ''' equals the critical code. Otherwise it keeps the other rows, including those with a NULL
    ''' SMS_CODE.
    ''' </summary>
    Private Sub MakeOutstanding(ByVal Critical As Boolean)
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim cnn As Object = Nothing
        Dim cmd As Object = Nothing
        Dim dr As Object = Nothing
        Dim dt As DataTable = Nothing
        Dim strSQL As String
        Dim w_work As String
        Dim Key_M As String
        Dim Key_S As String
        Dim S_DATE As Date = Now

        ' The connection opens before Try, and Finally closes it and disposes the reader, table
        ' and command even if a query fails.
        cnn = openDatabase(glbCNN_SHPDB)
        Try

        setCommandObj(cmd, cnn, "")

        strSQL = "SELECT * FROM T_OVERDUE_RATE "

        ' 'E' selects engine records; when INIT_DEPT is 0, the Replace below turns the test into
        ' <>'E' for every other department.
        strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "

        ' Descending order makes row 0 the latest export, which anchors the twelve-month window.
        strSQL = strSQL & "ORDER BY EXPORT_DATE DESC;"

        If glbAppInfo.INIT_DEPT = 0 Then
            strSQL = Replace(strSQL, "='E'", "<>'E'")
        End If

        setCommandObj(cmd, Nothing, strSQL)
        dr = setDataAdapter(cmd, dt)

        ' With no export rows, w_DDate, the totals and arField keep whatever a previous call left
        ' in them.
        If dt.Rows.Count <> 0 Then
            ' Slot 11 is the latest export month and slot j is 11-j months earlier. If the latest
            ' export falls in month M, slot 8 is M-3 and slot 0 is M-11.
            For j As Integer = 11 To 0 Step -1
                w_DDate(j, 0) = Format(DateAdd(DateInterval.Month, j - 11, dt.Rows(0).Item("EXPORT_DATE")), "yyyy/MM")
                ' w_DDate is a String array, so -1 is stored as "-1"; CInt later turns it back
                ' into a number.
                w_DDate(j, 1) = -1                                  '対象レコード行番号の初期化
                w_TotalCnt(j) = 0
                w_TotalPln(j) = 0
                Console.WriteLine(w_DDate(j, 0))
                ' Rows are newest first, so the first match is the latest export within that
                ' month. Exit For stops the search there, and i+1 stores a 1-based row number.
                For i As Int64 = 0 To dt.Rows.Count - 1 Step 1
                    If w_DDate(j, 0) <> "" Then
                        If w_DDate(j, 0) = Format(dt.Rows(CInt(i)).Item("EXPORT_DATE"), "yyyy/MM") Then
                            w_DDate(j, 1) = i + 1
                            ' INIT_DEPT 0 reads the _D columns and any other value the _E columns.
                            ' Critical picks the C_ variants.
                            If glbAppInfo.INIT_DEPT = 0 Then
                                If Critical = True Then
                                    w_TotalCnt(j) = NULLToZERO(dt.Rows(CInt(i)).Item("C_OVERDUE_D"))
                                    w_TotalPln(j) = NULLToZERO(dt.Rows(CInt(i)).Item("C_ALLITEM_D"))
                                Else
                                    w_TotalCnt(j) = NULLToZERO(dt.Rows(CInt(i)).Item("OVERDUE_D"))
                                    w_TotalPln(j) = NULLToZERO(dt.Rows(CInt(i)).Item("ALLITEM_D"))
                                End If
                            Else
                                If Critical = True Then
                                    w_TotalCnt(j) = NULLToZERO(dt.Rows(CInt(i)).Item("C_OVERDUE_E"))
                                    w_TotalPln(j) = NULLToZERO(dt.Rows(CInt(i)).Item("C_ALLITEM_E"))
                                Else
                                    w_TotalCnt(j) = NULLToZERO(dt.Rows(CInt(i)).Item("OVERDUE_E"))
                                    w_TotalPln(j) = NULLToZERO(dt.Rows(CInt(i)).Item("ALLITEM_E"))
                                End If
                            End If
                            Exit For
                        End If
                    End If
                Next
            Next

            ' The same department filter is rebuilt for M_PLAN, using the same 'E' / <>'E' swap.
            Dim sw_company = "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
            If glbAppInfo.INIT_DEPT = 0 Then
                sw_company = Replace(sw_company, "='E'", "<>'E'")
            End If

            Key_M = getCriticalCode()
            ' An empty critical code adds no SMS_CODE filter, so both sheets then get the same
            ' rows. Single quotes in the code are doubled to keep the SQL literal intact.
            If Key_M <> "" Then
                If Critical = True Then
                    sw_company = sw_company & " AND SMS_CODE='" & Replace(Key_M, "'", "''") & "'"                          '重要度評価点
                Else
                    ' The IS NULL branch is needed because SMS_CODE<>'x' is not true for NULL in
                    ' SQL.
                    sw_company = sw_company & " AND (SMS_CODE<>'" & Replace(Key_M, "'", "''") & "' OR SMS_CODE IS NULL)"
                End If
            End If
            strSQL = "SELECT * FROM M_PLAN "                           '●メンテナンス機器データ

            strSQL = strSQL & sw_company

            strSQL = strSQL & " ORDER BY EQUIP_CODE, ITEM_CODE;"

            setCommandObj(cmd, Nothing, strSQL)
            ' dt is refilled with the plan rows, and the export table is no longer needed.
            dr = setDataAdapter(cmd, dt)

            ProgressBar1.Value = 0
            ProgressBar1.Maximum = (dt.Rows.Count)
            ' ReDim with an upper bound of Rows.Count allocates one spare element; arFCnt counts
            ' the filled entries and ends equal to Rows.Count.
            ReDim arField(dt.Rows.Count)                    'レポート用のフィールドの個数を定義
            arFCnt = 0                                      'レポート用のフィールドの番号（初期値）

            For i As Int64 = 0 To dt.Rows.Count - 1
                arField(arFCnt).ECode = dt.Rows(CInt(i)).Item("EQUIP_CODE")                                                 '機器コード
                arField(arFCnt).ICode = dt.Rows(CInt(i)).Item("ITEM_CODE")                                                  '作業コード
                arField(arFCnt).Item = dt.Rows(CInt(i)).Item("ITEM_NAME")                                                   '作業名
                ' Intervals get thousands separators, so 12000 becomes "12,000"; a NULL interval
                ' becomes an empty string.
                arField(arFCnt).Interval = IIf(IsDBNull(dt.Rows(i).Item("INTERV")), "", String.Format("{0:#,##0}", dt.Rows(i).Item("INTERV")))      '作業間隔
                arField(arFCnt).Unit = DECODE_Str(dt.Rows(CInt(i)).Item("UNIT"), 0)                                         '単位
                arField(arFCnt).Dept = dt.Rows(CInt(i)).Item("DEPT_CODE")                                                   '部指定
                arField(arFCnt).Pic = DECODE_Str(dt.Rows(CInt(i)).Item("PIC_CODE"), 0)                                      '担当
                arField(arFCnt).SMS = DECODE_Str(dt.Rows(CInt(i)).Item("SMS_CODE"), 0) & _
                                      DECODE_Str(dt.Rows(CInt(i)).Item("SMS_CODE2"), 0) & _
                                      DECODE_Str(dt.Rows(CInt(i)).Item("SMS_CODE3"), 0)                                     '（主機関、軸系等）指定
                arField(arFCnt).WorkerD = dt.Rows(CInt(i)).Item("WORKER_D")                                                 '要員数
                arField(arFCnt).WorkerS = dt.Rows(CInt(i)).Item("WORKER_S")                                                 '要員数
                arField(arFCnt).WorkerL = dt.Rows(CInt(i)).Item("WORKER_L")                                                 '要員数
                ' WorkProc is True whenever the procedure text is non-empty.
                arField(arFCnt).WorkProc = IIf(DECODE_Str(dt.Rows(CInt(i)).Item("WORK_PROCEDURE"), 0) = "", False, True)    '作業手順
                ' Each item gets 13 slots, of which 0 to 11 are used; an empty string means no
                ' figure for that month.
                ReDim arField(arFCnt).Cnt(12)               'Ｅレポート用のフィールドの個数を定義
                ReDim arField(arFCnt).Pln(12)               'Ｅレポート用のフィールドの個数を定義
                For w1 As Integer = 0 To 11
                    arField(arFCnt).Cnt(w1) = ""
                    arField(arFCnt).Pln(w1) = ""
                Next

                For w1 As Integer = 0 To 11
                    If CInt(w_DDate(w1, 1)) > 0 Then                              '対象レコードがあれば
                        ' The stored row number picks the M_PLAN month columns. Row number 3 reads
                        ' cnt_03 and pln_03, so the column suffix follows the export's position in
                        ' the descending T_OVERDUE_RATE result.
                        w_work = "cnt_" & Format(CInt(w_DDate(w1, 1)), "00")
                        Key_S = "pln_" & Format(CInt(w_DDate(w1, 1)), "00")

                        ' With COUNT_METHOD "1", the value shown is planned minus the cnt column,
                        ' so pln 5 and cnt 2 give 3. Otherwise the cnt column is used as it is.
                        If glbAppOpt.valCOUNT_METHOD = "1" Then
                            arField(arFCnt).Cnt(w1) = NULLToZERO(dt.Rows(i).Item(Key_S)) - NULLToZERO(dt.Rows(i).Item(w_work))
                        Else
                            arField(arFCnt).Cnt(w1) = NULLToZERO(dt.Rows(i).Item(w_work))
                        End If
                        arField(arFCnt).Pln(w1) = NULLToZERO(dt.Rows(i).Item(Key_S))

                        ' A month with nothing planned is blanked in both columns rather than
                        ' shown as zero.
                        If CDbl(arField(arFCnt).Pln(w1)) = 0 Then
                            arField(arFCnt).Cnt(w1) = ""
                            arField(arFCnt).Pln(w1) = ""
                        End If
                    End If
                Next
                ' The counter advances once per row, so arFCnt and the progress bar both end at
                ' Rows.Count.
                arFCnt += 1
                ProgressBar1.Value += 1
                ProgressBar1.Refresh()
            Next
        End If

        Finally
        ' The connection is closed before the data objects are disposed.
        closeDatabase(cnn)

        subDispose(dr)
        subDispose(dt)
        subDispose(cmd)
        End Try

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

End Class
