' Shows fleet outstanding-work figures in a five-sheet Spread control. Load puts Japanese captions
' on the header cells when the language setting is 1, before Shown fills the sheets. Shown fills
' the sheets according to dlgSelectShip.reportMode: mode 0 fills sheets 0–3, and any other mode
' fills only sheet 4. Once the form is up, the active sheet index decides which report the print
' and preview buttons hand to dlgReportViewer. The Excel button writes the control to an .xls
' file, lifting protection and showing headers on sheets 0–3 only while it writes.
Imports log4net

Partial Public Class frmFleetOutstanding
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents sprFleetOutStandg As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SheetView0 As FarPoint.Win.Spread.SheetView
    Friend WithEvents SheetView1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnSaveExcel As System.Windows.Forms.Button
    Friend WithEvents SheetView3 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprFleetOutStandg_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprFleetOutStandg_Sheet2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents SheetView1_SpreadChart1 As FarPoint.Win.Spread.Chart.SpreadChart

    ''' <summary>
    ''' One logger is shared by all instances, and DeclaringType makes it resolve to this class, so
    ''' log entries carry the class name without it being typed in.
    ''' </summary>
    Private Shared ReadOnly log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Public Sub New()

        ' The BEGIN/END trace lines take the method name by reflection, so the same line can be
        ' pasted into any method unchanged.
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    '-------------------------------------------------------------------------------
    '   フォームロード
    '-------------------------------------------------------------------------------
    Private Sub frmFleetOutstanding_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' The captions are replaced only when LANG is 1; for any other value the designer text
        ' stays. Cells are addressed as (row, column), counting from zero; rows 2–5 hold the title
        ' and headers, so data rows start below them.
        If glbAppInfo.LANG = 1 Then
            ' タイトル
            setJText(Me, "未実施作業", True, 0)
            ' スプレッド各項目
            ' スプレッド(各船)
            With sprFleetOutStandg.Sheets(0)
                ' The per-ship layout puts the title in row 2, group headings in row 3 and
                ' department headings in row 4. Columns 1–3 are the non-critical equipment group
                ' and columns 4–6 the critical group, each ordered deck, engine, average.
                setJText(.Cells(2, 0), "未実施作業 (各船)", True, 0)
                setJText(.Cells(3, 0), "船名", True, 0)
                setJText(.Cells(3, 1), "未実施 (%)", True, 0)
                setJText(.Cells(3, 1), "重要機器以外", True, 0)
                setJText(.Cells(3, 4), "重要機器", True, 0)

                setJText(.Cells(4, 1), "甲板部", True, 0)
                setJText(.Cells(4, 2), "機関部", True, 0)
                setJText(.Cells(4, 3), "平均", True, 0)
                setJText(.Cells(4, 4), "甲板部", True, 0)
                setJText(.Cells(4, 5), "機関部", True, 0)
                setJText(.Cells(4, 6), "平均", True, 0)
            End With

            ' スプレッド(全船)
            With sprFleetOutStandg.Sheets(1)
                ' The monthly sheet keeps the per-ship column grouping but labels rows by month.
                ' The (N)/(C) suffixes separate the two groups in row 4, and the total label sits
                ' at fixed row 17.
                setJText(.Cells(2, 0), "未実施作業 (全船)", True, 0)
                setJText(.Cells(3, 0), "月", True, 0)
                setJText(.Cells(3, 1), "未実施 (%)", True, 0)
                setJText(.Cells(3, 1), "重要機器以外", True, 0)
                setJText(.Cells(3, 4), "重要機器", True, 0)

                setJText(.Cells(4, 1), "甲板部 (N)", True, 0)
                setJText(.Cells(4, 2), "機関部 (N)", True, 0)
                setJText(.Cells(4, 3), "平均 (N)", True, 0)
                setJText(.Cells(4, 4), "甲板部 (C)", True, 0)
                setJText(.Cells(4, 5), "機関部 (C)", True, 0)
                setJText(.Cells(4, 6), "平均 (C)", True, 0)

                setJText(.Cells(17, 0), "合計", True, 0)
            End With

            ' スプレッド(最新月)
            With sprFleetOutStandg.Sheets(2)
                ' The latest-month sheet has three header levels. Row 3 spans departments (deck
                ' from column 3, engine from column 9), row 4 switches equipment group every three
                ' columns, and row 5 repeats outstanding, scheduled and ratio. For example, column
                ' 11 is engine, non-critical, ratio.
                setJText(.Cells(2, 0), "未実施作業 (最新月)", True, 0)
                setJText(.Cells(3, 0), "船名", True, 0)
                setJText(.Cells(3, 1), "年", True, 0)
                setJText(.Cells(3, 2), "月", True, 0)
                setJText(.Cells(3, 3), "甲板部", True, 0)
                setJText(.Cells(3, 9), "機関部", True, 0)

                setJText(.Cells(4, 3), "重要機器以外", True, 0)
                setJText(.Cells(4, 6), "重要機器", True, 0)
                setJText(.Cells(4, 9), "重要機器以外", True, 0)
                setJText(.Cells(4, 12), "重要機器", True, 0)

                setJText(.Cells(5, 3), "未実施数", True, 0)
                setJText(.Cells(5, 4), "予定数", True, 0)
                setJText(.Cells(5, 5), "比率 (%)", True, 0)
                setJText(.Cells(5, 6), "未実施数", True, 0)
                setJText(.Cells(5, 7), "予定数", True, 0)
                setJText(.Cells(5, 8), "比率 (%)", True, 0)
                setJText(.Cells(5, 9), "未実施数", True, 0)
                setJText(.Cells(5, 10), "予定数", True, 0)
                setJText(.Cells(5, 11), "比率 (%)", True, 0)
                setJText(.Cells(5, 12), "未実施数", True, 0)
                setJText(.Cells(5, 13), "予定数", True, 0)
                setJText(.Cells(5, 14), "比率 (%)", True, 0)

                ' The average label sits at fixed row 8, column 1.
                setJText(.Cells(8, 1), "平均", True, 0)

            End With

            ' スプレッド(翌月)
            With sprFleetOutStandg.Sheets(3)
                ' The next-month sheet uses exactly the same cell positions as sheet 2, so a
                ' layout change to one sheet normally needs the same change to the other.
                setJText(.Cells(2, 0), "未実施作業 (翌月)", True, 0)
                setJText(.Cells(3, 0), "船名", True, 0)
                setJText(.Cells(3, 1), "年", True, 0)
                setJText(.Cells(3, 2), "月", True, 0)
                setJText(.Cells(3, 3), "甲板部", True, 0)
                setJText(.Cells(3, 9), "機関部", True, 0)

                setJText(.Cells(4, 3), "重要機器以外", True, 0)
                setJText(.Cells(4, 6), "重要機器", True, 0)
                setJText(.Cells(4, 9), "重要機器以外", True, 0)
                setJText(.Cells(4, 12), "重要機器", True, 0)

                setJText(.Cells(5, 3), "未実施数", True, 0)
                setJText(.Cells(5, 4), "予定数", True, 0)
                setJText(.Cells(5, 5), "比率 (%)", True, 0)
                setJText(.Cells(5, 6), "未実施数", True, 0)
                setJText(.Cells(5, 7), "予定数", True, 0)
                setJText(.Cells(5, 8), "比率 (%)", True, 0)
                setJText(.Cells(5, 9), "未実施数", True, 0)
                setJText(.Cells(5, 10), "予定数", True, 0)
                setJText(.Cells(5, 11), "比率 (%)", True, 0)
                setJText(.Cells(5, 12), "未実施数", True, 0)
                setJText(.Cells(5, 13), "予定数", True, 0)
                setJText(.Cells(5, 14), "比率 (%)", True, 0)

                setJText(.Cells(8, 1), "平均", True, 0)

            End With

            ' スプレッド(期日接近(各船))
            With sprFleetOutStandg.Sheets(4)
                ' On the due-date sheet, deck takes columns 1–2 and engine takes columns 3–4, each
                ' split into one month before the deadline and past the deadline. The average
                ' label is in row 7.
                setJText(.Cells(2, 0), "期日接近(各船)", True, 0)
                setJText(.Cells(3, 0), "船名", True, 0)
                setJText(.Cells(3, 1), "甲板部", True, 0)
                setJText(.Cells(3, 3), "機関部", True, 0)

                setJText(.Cells(4, 1), "期限1ヶ月前", True, 0)
                setJText(.Cells(4, 2), "期限切れ", True, 0)
                setJText(.Cells(4, 3), "期限1ヶ月前", True, 0)
                setJText(.Cells(4, 4), "期限切れ", True, 0)

                setJText(.Cells(7, 0), "平均", True, 0)


            End With

            ' ボタン
            setJText(btnPrint, "印刷", True, 0)
            setJText(btnPreview, "印刷プレビュー", True, -1)
            setJText(btnSaveExcel, "エクセル出力", True, -0.5F)
            setJText(btnClose, "閉じる", True, 0)

        End If

        ' Only the captions are set here; the sheets are filled later in Shown.
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    '-------------------------------------------------------------------------------
    '   このフォームがアクティブになった時に発生します。
    '-------------------------------------------------------------------------------
    Private Sub frmFleetOutstanding_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' Repainting first draws the form before the long fill starts, so the window is not left
        ' blank under the wait cursor.
        Me.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' reportMode is read from dlgSelectShip. A value of 0 selects the four outstanding sheets;
        ' every other value selects the due-date sheet alone.
        If dlgSelectShip.reportMode = 0 Then
            sprFleetOutStandg.Sheets(0).Visible = True
            sprFleetOutStandg.Sheets(1).Visible = True
            sprFleetOutStandg.Sheets(2).Visible = True
            sprFleetOutStandg.Sheets(3).Visible = True
            sprFleetOutStandg.Sheets(4).Visible = False

            ' The fill routines run one after another, all while sheets 0–3 are visible.
            EachShip_OverDue()

            '   スプレッドのレイアウト一時停止
            sprFleetOutStandg.SuspendLayout()
            ' SuspendLayout and ResumeLayout(True) bracket only this call, so the control skips
            ' layout work while Fleet_Monthly runs and does a single layout pass afterwards.
            Fleet_Monthly()
            '   スプレッドのレイアウト再開
            sprFleetOutStandg.ResumeLayout(True)

            Fleet_LatestMonth()

            Fleet_NextMonth()
            ' The active sheet moves to sheet 1 before sheet 0 is hidden, so the user lands on the
            ' monthly sheet. Print and preview therefore default to arFleetOSMonthly.
            sprFleetOutStandg.ActiveSheet = sprFleetOutStandg.Sheets(1)
            sprFleetOutStandg.Sheets(0).Visible = False

        Else
            ' The fill runs first, and then the visibility switch leaves sheet 4 as the only
            ' visible sheet.
            Fleet_Overdue()
            sprFleetOutStandg.Sheets(0).Visible = False
            sprFleetOutStandg.Sheets(1).Visible = False
            sprFleetOutStandg.Sheets(2).Visible = False
            sprFleetOutStandg.Sheets(3).Visible = False
            sprFleetOutStandg.Sheets(4).Visible = True

            ' The window title changes only in this mode; in mode 0 it keeps the caption set
            ' during Load.
            If glbAppInfo.LANG = 1 Then
                Me.Text = "期日接近"
            Else
                Me.Text = "Fleet Overdue"
            End If

        End If

        ' The wait cursor set at the start is cleared only here, after every fill call has
        ' returned.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    '------------------------------------------------------------------------------
    '   サブルーチン名 : frmFleetOutstanding_FormClosed
    '
    '   機能 :         フォームクローズイベント
    '
    '   備考 :
    '------------------------------------------------------------------------------
    Private Sub frmFleetOutstanding_FormClosed(ByVal sender As Object, _
                                               ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' Disposing on close releases the form and its Spread control, so a closed instance cannot
        ' be shown again.
        Me.Dispose()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        '   閉じるだけ
        Me.Close()

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' A new viewer is created on each click and disposed once the modal dialog returns.
        Dim report As New dlgReportViewer

        ' ActiveSheetIndex maps to a report class: 0 each ship, 1 monthly, 2 latest month, 3 next
        ' month, 4 overdue. An index outside 0–4 leaves p_targetReport unassigned.
        If Me.sprFleetOutStandg.ActiveSheetIndex = 0 Then
            report.p_targetReport = New arFleetOSEachShip
        ElseIf Me.sprFleetOutStandg.ActiveSheetIndex = 1 Then
            report.p_targetReport = New arFleetOSMonthly
        ElseIf Me.sprFleetOutStandg.ActiveSheetIndex = 2 Then
            report.p_targetReport = New arFleetOSLatestMonth
        ElseIf Me.sprFleetOutStandg.ActiveSheetIndex = 3 Then
            report.p_targetReport = New arFleetOSNextMonth
        ElseIf Me.sprFleetOutStandg.ActiveSheetIndex = 4 Then
            report.p_targetReport = New arFleetOverdue
        End If

        ' Apart from p_preview being False here and True in btnPreview_Click, the two handlers are
        ' identical, so the sheet-to-report mapping has to be kept the same in both.
        report.p_preview = False
        report.ShowDialog(Me)
        report.Dispose()
    End Sub

    ''' <summary>
    ''' Same sheet-to-report mapping as btnPrint_Click, but the viewer opens in preview mode.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim report As New dlgReportViewer

        If Me.sprFleetOutStandg.ActiveSheetIndex = 0 Then
            report.p_targetReport = New arFleetOSEachShip
        ElseIf Me.sprFleetOutStandg.ActiveSheetIndex = 1 Then
            report.p_targetReport = New arFleetOSMonthly
        ElseIf Me.sprFleetOutStandg.ActiveSheetIndex = 2 Then
            report.p_targetReport = New arFleetOSLatestMonth
        ElseIf Me.sprFleetOutStandg.ActiveSheetIndex = 3 Then
            report.p_targetReport = New arFleetOSNextMonth
        ElseIf Me.sprFleetOutStandg.ActiveSheetIndex = 4 Then
            report.p_targetReport = New arFleetOverdue
        End If

        report.p_preview = True
        report.ShowDialog(Me)
        report.Dispose()
    End Sub

    Private Sub btnSaveExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveExcel.Click

        ' エクセルへ出力
        With Me.SaveFileDialog
            ' The filter allows only .xls, and AddExtension appends .xls when the user types a
            ' bare name.
            .Filter = "Excel Files (*.xls)|*.xls"                   ' フィルタ
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            .AddExtension = True                                    ' 拡張子が無い場合、自動で付加するか
            ' The yyyyMMddHHmm stamp is 12 digits with minute precision, so two exports in the
            ' same minute suggest the same name.
            .FileName = "FleetOutStanding_" & Format(Now, "yyyyMMddHHmm") & ".xls"      ' 初期表示するファイル名

            ' The dialog is owned by frmMain. Cancel returns before any file is touched or any
            ' sheet state changes.
            If .ShowDialog(frmMain) = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            Cursor.Current = Cursors.WaitCursor
            Dim filename As String = Me.SaveFileDialog.FileName
            ' The existing file is deleted because FileMode.CreateNew throws an IOException when
            ' the target already exists. Without this, choosing an existing file in the dialog
            ' would fail when the stream opens.
            If System.IO.File.Exists(filename) Then
                System.IO.File.Delete(filename)
            End If
            Dim stream As New System.IO.FileStream(filename, System.IO.FileMode.CreateNew, System.IO.FileAccess.Write)
            ' Sheets 0–3 are unprotected and their row and column headers shown just for the
            ' export; sheet 4 is not touched in either direction.
            sprFleetOutStandg.Sheets(0).Protect = False
            sprFleetOutStandg.Sheets(0).ColumnHeaderVisible = True
            sprFleetOutStandg.Sheets(0).RowHeaderVisible = True
            sprFleetOutStandg.Sheets(1).Protect = False
            sprFleetOutStandg.Sheets(1).ColumnHeaderVisible = True
            sprFleetOutStandg.Sheets(1).RowHeaderVisible = True
            sprFleetOutStandg.Sheets(2).Protect = False
            sprFleetOutStandg.Sheets(2).ColumnHeaderVisible = True
            sprFleetOutStandg.Sheets(2).RowHeaderVisible = True
            sprFleetOutStandg.Sheets(3).Protect = False
            sprFleetOutStandg.Sheets(3).ColumnHeaderVisible = True
            sprFleetOutStandg.Sheets(3).RowHeaderVisible = True
            ' SaveExcel writes the whole control to the open stream with no extra flags. The
            ' stream is closed before the display state is restored.
            sprFleetOutStandg.SaveExcel(stream, FarPoint.Excel.ExcelSaveFlags.NoFlagsSet)
            stream.Close()
            ' The sheets are put back to protected with hidden headers, whatever state they were
            ' in before the export, which matches how they are shown on screen.
            sprFleetOutStandg.Sheets(0).Protect = True
            sprFleetOutStandg.Sheets(0).ColumnHeaderVisible = False
            sprFleetOutStandg.Sheets(0).RowHeaderVisible = False
            sprFleetOutStandg.Sheets(1).Protect = True
            sprFleetOutStandg.Sheets(1).ColumnHeaderVisible = False
            sprFleetOutStandg.Sheets(1).RowHeaderVisible = False
            sprFleetOutStandg.Sheets(2).Protect = True
            sprFleetOutStandg.Sheets(2).ColumnHeaderVisible = False
            sprFleetOutStandg.Sheets(2).RowHeaderVisible = False
            sprFleetOutStandg.Sheets(3).Protect = True
            sprFleetOutStandg.Sheets(3).ColumnHeaderVisible = False
            sprFleetOutStandg.Sheets(3).RowHeaderVisible = False
            Cursor.Current = Cursors.Default
        End With

    End Sub

End Class
