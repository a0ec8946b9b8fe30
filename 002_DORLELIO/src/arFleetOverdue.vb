' Builds a printable fleet-overdue report from rows in a spreadsheet sheet, using ActiveReports'
' unbound data mode. ReportStart sets the page layout and labels for the chosen language, then
' calls MakeUnBoundData to copy the sheet rows into the arField array. DataInitialize registers
' the five field names. FetchData then hands out one array entry per record. PageStart numbers
' each page and fills the average boxes from the last copied row. The cDataCnt cursor, the page
' counter and the array are shared across these events.
Imports System
Imports System.Drawing.Printing

Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Public Class arFleetOverdue

    ''' <summary>
    ''' Read position in arField, advanced once for each record FetchData supplies.
    ''' </summary>
    Private cDataCnt As Integer = 0
    ''' <summary>
    ''' Page counter, raised by one at each PageStart and shown in lblPAGE.
    ''' </summary>
    Private cPage As Integer = 0

    '艦船IDのアイテム配列を定義
    Structure S_AFLD
        Dim Name As String
        Dim DeckRate_i As Double
        Dim DeckRate_w As Double
        Dim EngineRate_i As Double
        Dim EngineRate_w As Double
    End Structure
    'レコードセット
    Dim arFCnt As Long
    'フィールド項目数分配列
    Dim arField() As S_AFLD

    ''' <summary>
    ''' The names registered here must match the keys FetchData assigns by name.
    ''' </summary>
    Private Sub arFleetOverdue_DataInitialize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.DataInitialize
        Fields.Add("NAME")
        Fields.Add("DECKRATE_I")
        Fields.Add("DECKRATE_W")
        Fields.Add("ENGINERATE_I")
        Fields.Add("ENGINERATE_W")
    End Sub

    Private Sub arFleetOverdue_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData

        ' arFCnt is the number of copied rows, so the valid indices run from 0 to arFCnt - 1.
        If cDataCnt >= arFCnt Then
            eArgs.EOF = True
            Exit Sub
        End If

        ' A blank name ends the detail rows. So does the row named "Average" below, which keeps
        ' that summary row out of the listing.
        If arField(cDataCnt).Name = "" Then
            eArgs.EOF = True
            Exit Sub
        End If

        '集計行は中止
        If arField(cDataCnt).Name = "Average" Then
            eArgs.EOF = True
            Exit Sub
        End If

        Fields.Item("NAME").Value = arField(cDataCnt).Name
        Fields.Item("DECKRATE_I").Value = arField(cDataCnt).DeckRate_i
        Fields.Item("DECKRATE_W").Value = arField(cDataCnt).DeckRate_w
        Fields.Item("ENGINERATE_I").Value = arField(cDataCnt).EngineRate_i
        Fields.Item("ENGINERATE_W").Value = arField(cDataCnt).EngineRate_w
        ' Advancing here makes the next FetchData call read the following entry.
        cDataCnt += 1

        eArgs.EOF = False   'EOF = True の時はデータセットを全て表示

    End Sub

    Private Sub arFleetOverdue_PageStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.PageStart
        cPage += 1
        lblPAGE.Text = cPage.ToString()

        ' Index arFCnt - 1 is the last row copied from the sheet, so at least one row must have
        ' been copied.
        txtDeckRate_i_Ave.Value = arField(arFCnt - 1).DeckRate_i
        txtDeckRate_w_Ave.Value = arField(arFCnt - 1).DeckRate_w
        txtEngineRate_i_Ave.Value = arField(arFCnt - 1).EngineRate_i
        txtEngineRate_w_Ave.Value = arField(arFCnt - 1).EngineRate_w

    End Sub

    Private Sub arFleetOverdue_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        '-----------------------------------------------------------------------------
        '   機能：レポートの初期化
        '-----------------------------------------------------------------------------
        Dim strPrintDate As String

        '----------------------------------------
        'セクションの初期設定
        '----------------------------------------
        'A4
        Me.PageSettings.PaperKind = Printing.PaperKind.A4

        'ページの向き
        Me.PageSettings.Orientation = PageOrientation.Portrait

        '余白設定(PageMargin 単位inch)
        Me.PageSettings.Margins.Top = CmToInch(0.5)
        Me.PageSettings.Margins.Left = CmToInch(1.0)
        Me.PageSettings.Margins.Right = CmToInch(0.5)
        Me.PageSettings.Margins.Bottom = CmToInch(0.5)

        '----------------------------------------
        '各レポート固有処理
        '----------------------------------------
        '言語で分岐
        Select Case glbAppInfo.LANG
            ' Only the Japanese branch sets the column labels. Case Else sets just the date, the
            ' header and the company, and leaves the other labels as designed.
            Case 1 '  1:日本語（デフォルト）
                '作成日
                strPrintDate = convDateStr(Now)
                Call setJText(lblPrintDate, "作成日:" & strPrintDate, True, 0.5)

                '船名
                Call setJText(lblName, "船名", True, 0.5)
                '甲板部
                Call setJText(lblDeck, "甲板部", True, 0.5)
                '機関部
                Call setJText(lblEngine, "機関部", True, 0.5)
                '期限1ヶ月前
                Call setJText(lblDeckRate_i, "期限1ヶ月前", True, 0.5)
                '期限切れ
                Call setJText(lblDeckRate_w, "期限切れ", True, 0.5)
                '期限1ヶ月前
                Call setJText(lblEngineRate_i, "期限1ヶ月前", True, 0.5)
                '期限切れ
                Call setJText(lblEngineRate_w, "期限切れ", True, 0.5)
                '期日接近(各船)
                Call setJText(lblHeader, "期日接近(各船)", True, 0.5)
                '平均
                Call setJText(lblAve, "平均", True, 0.5)

                Call setJText(lblCompany, mdlCommon.GetCompanyName(), True, 0.5)
                Call setJText(txtName, "", True, 0.5)
            Case Else
                'ラベル設定
                lblPrintDate.Text = "Date:" & convDateStr(Now)
                lblHeader.Text = "Fleet Overdue"
                lblCompany.Text = GetCompanyName()
        End Select
        '----------------------------------------
        '共通項目
        '----------------------------------------
        '
        'ドキュメント名称設定
        Me.Document.Name = glbAppInfo.TITLE_L2 & " " & lblHeader.Text

        'ADMAX
        lblAdmax.Text = glbAppInfo.TITLE_L2

        'データ追加
        Call MakeUnBoundData()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Reads the fifth sheet (index 4) of the form's spread control and skips its first five rows.
    ''' Sheet row i + 5 becomes entry i, and columns 0 to 4 fill the name and the four rates. For
    ''' example, a RowCount of 12 gives arFCnt 7, so rows 5 to 11 are read.
    ''' </summary>
    Private Sub MakeUnBoundData()
        Dim Sheet As FarPoint.Win.Spread.SheetView
        Dim i As Integer
        Sheet = frmFleetOutstanding.sprFleetOutStandg.Sheets(4)

        arFCnt = Sheet.RowCount - 5
        ' ReDim allocates arFCnt + 1 slots, so the extra last slot stays empty.
        ReDim arField(arFCnt)

        ' With a RowCount of 5, arFCnt is 0, this loop does not run, and FetchData ends at once.
        For i = 0 To arFCnt - 1
            ' GetValue returns Object, which is converted implicitly to the String and Double
            ' fields.
            arField(i).Name = Sheet.GetValue(i + 5, 0)
            arField(i).DeckRate_i = Sheet.GetValue(i + 5, 1)
            arField(i).DeckRate_w = Sheet.GetValue(i + 5, 2)
            arField(i).EngineRate_i = Sheet.GetValue(i + 5, 3)
            arField(i).EngineRate_w = Sheet.GetValue(i + 5, 4)
        Next i

        Sheet = Nothing

    End Sub
End Class
