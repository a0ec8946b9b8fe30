''' <summary>
''' Prints a landscape A4 list of per-ship outstanding-work figures for the latest month, read from
''' the third sheet of the spreadsheet sprFleetOutStandg on frmFleetOutstanding. ReportStart sets up
''' the page and headings in Japanese or English, then calls MakeUnBoundData. MakeUnBoundData copies
''' each data row of that sheet into the arField array and stores the row count in arFCnt. FetchData
''' then passes one array entry per call to the unbound fields registered in DataInitialize,
''' advancing cDataCnt until it reaches arFCnt. PageStart numbers the pages through cPage.
''' </summary>
Public Class arFleetOSLatestMonth
#Region "局数宣言"
    ''' <summary>
    ''' Index of the next arField entry for FetchData to hand out. It starts at zero and only
    ''' FetchData changes it.
    ''' </summary>
    Private cDataCnt As Integer = 0                     'データカウント
    ''' <summary>
    ''' Running page number. PageStart raises it before showing it, so the first page prints 1.
    ''' </summary>
    Private cPage As Integer = 0                    'ページカウント

#End Region

#Region "セクション　イベント"

  ''' <summary>
  ''' Filled by MakeUnBoundData. It holds one slot more than arFCnt, and FetchData never reads the
  ''' last slot.
  ''' </summary>
  Private arField() As S_AFLD         '印刷データ配列
  ''' <summary>
  ''' Number of records FetchData may supply. This count, not the array length, ends the data.
  ''' </summary>
  Private arFCnt As Long              '印刷データ数
  ''' <summary>
  ''' Registers one unbound field per S_AFLD member, which FetchData then fills using the same
  ''' names.
  ''' </summary>
  Private Sub arFleetOSLatestMonth_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
    Me.Fields.Add("NAME")       ''船舶名
    Me.Fields.Add("YEAR")       ''年
    Me.Fields.Add("MONTH")      ''月
    Me.Fields.Add("DNO")       ''未実施数（甲板部全体）
    Me.Fields.Add("DNP")       ''予定数(甲板部全体)
    Me.Fields.Add("DNR")       ''比率（甲板部全体）
    Me.Fields.Add("DCO")       ''未実施数（甲板部全体）重要機器
    Me.Fields.Add("DCP")       ''予定数(甲板部全体)重要機器
    Me.Fields.Add("DCR")       ''比率（甲板部全体)重要機器
    Me.Fields.Add("ENO")       ''未実施数（エンジン部全体）
    Me.Fields.Add("ENP")       ''予定数(エンジン部全体)
    Me.Fields.Add("ENR")       ''比率（エンジン部全体）
    Me.Fields.Add("ECO")       ''未実施数（エンジン部全体）重要機器
    Me.Fields.Add("ECP")       ''予定数(エンジン部全体)重要機器
    Me.Fields.Add("ECR")       ''比率（エンジン部全体）重要機器
  End Sub

    ''' <summary>
    ''' Each call supplies one record from arField.
    ''' </summary>
    Private Sub arFleetOSLatestMonth_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData

        ' Once every entry has been supplied, EOF stops the report. With arFCnt at zero, the first
        ' call ends it with no detail rows.
        If cDataCnt >= arFCnt Then
            eArgs.EOF = True
            Exit Sub
        End If
    Me.Fields("NAME").Value = arField(cDataCnt).Name
    Me.Fields("YEAR").Value = arField(cDataCnt).Year            '暦年
    Me.Fields("MONTH").Value = arField(cDataCnt).Month      '集計日を月に表示
    Me.Fields("DNO").Value = arField(cDataCnt).DNO       ''未実施数（甲板部全体）
        Me.Fields("DNP").Value = arField(cDataCnt).DNP       ''予定数(甲板部全体)
        ' Ratios are rounded to one decimal with halves away from zero, so 12.25 prints as 12.3
        ' rather than 12.2. DCR, ENR and ECR are rounded the same way.
        Me.Fields("DNR").Value = Math.Round(arField(cDataCnt).DNR, 1, MidpointRounding.AwayFromZero)      ''比率（甲板部全体）
      Me.Fields("DCO").Value = arField(cDataCnt).DCO       ''未実施数（甲板部全体）重要機器
      Me.Fields("DCP").Value = arField(cDataCnt).DCP       ''予定数(甲板部全体)重要機器
      Me.Fields("DCR").Value = Math.Round(arField(cDataCnt).DCR, 1, MidpointRounding.AwayFromZero)       ''比率（甲板部全体)重要機器
      Me.Fields("ENO").Value = arField(cDataCnt).ENO      ''未実施数（エンジン部全体）
      Me.Fields("ENP").Value = arField(cDataCnt).ENP       ''予定数(エンジン部体)
      Me.Fields("ENR").Value = Math.Round(arField(cDataCnt).ENR, 1, MidpointRounding.AwayFromZero)       ''比率（エンジン部全体）
      Me.Fields("ECO").Value = arField(cDataCnt).ECO       ''未実施数（エンジン部全体）重要機器
      Me.Fields("ECP").Value = arField(cDataCnt).ECP       ''予定数(エンジン部全体)重要機器
      Me.Fields("ECR").Value = Math.Round(arField(cDataCnt).ECR, 1, MidpointRounding.AwayFromZero)       ''比率（エンジン部全体)重要機器
    ' The counter advances only after all fields are set, so the next call reads the following
    ' entry. EOF False tells the report a record was supplied.
    cDataCnt += 1
        eArgs.EOF = False
  End Sub

  ''' <summary>
  ''' Runs at each new page, so the label shows 1, 2, 3 in page order.
  ''' </summary>
  Private Sub arFleetOSLatestMonth_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageStart
    cPage += 1
    Me.lblPAGE.Text = cPage.ToString
  End Sub

  ''' <summary>
  ''' Runs before any FetchData call, so the data must be loaded here. MakeUnBoundData is therefore
  ''' called last, after the page layout and headings.
  ''' </summary>
  Private Sub arFleetOSLatestMonth_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
    Me.PageSettings.PaperKind = Printing.PaperKind.A4
    Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape

    Me.PageSettings.Margins.Top = CmToInch(0.5)
    Me.PageSettings.Margins.Left = CmToInch(1.0)
    Me.PageSettings.Margins.Right = CmToInch(0.5)
    Me.PageSettings.Margins.Bottom = CmToInch(0.5)

    ' Language 1 sets every heading through setJText. Any other value sets only the date, title
    ' and company texts directly and leaves the other labels unchanged here.
    Select Case glbAppInfo.LANG
      Case 1
        setJText(Me.lblPrintDate, "作成日:" & convDateStr(Now), True, 0.5!)
        setJText(Me.lblName, "船名", True, 0.5!)
        setJText(Me.lblYear, "年", True, 0.5!)
        setJText(Me.lblMonth, "月", True, 0.5!)
        setJText(Me.lblDeck, "甲板部", True, 0.5!)
        setJText(Me.lblEngine, "機関部", True, 0.5!)
        setJText(Me.lblNCritical, "重要機器以外", True, 0.5!)
        setJText(Me.lblCritical, "重要機器", True, 0.5!)
        setJText(Me.lblENCritical, "重要機器以外", True, 0.5!)
        setJText(Me.lblECritical, "重要機器", True, 0.5!)
        setJText(Me.lblNCritical, "重要機器以外", True, 0.5!)
        setJText(Me.lblCritical, "重要機器", True, 0.5!)
    setJText(Me.lblDNO, "未実施数", True, 0.5!)
    setJText(Me.lblDNP, "予定数", True, 0.5!)
    setJText(Me.lblDNR, "比率 (%)", True, 0.5!)
    setJText(Me.lblDCO, "未実施数", True, 0.5!)
    setJText(Me.lblDCP, "予定数", True, 0.5!)
    setJText(Me.lblDCR, "比率 (%)", True, 0.5!)
    setJText(Me.lblENO, "未実施数", True, 0.5!)
    setJText(Me.lblENP, "予定数", True, 0.5!)
    setJText(Me.lblENR, "比率 (%)", True, 0.5!)
    setJText(Me.lblECO, "未実施数", True, 0.5!)
    setJText(Me.lblECP, "予定数", True, 0.5!)
    setJText(Me.lblECR, "比率 (%)", True, 0.5!)
    setJText(Me.lblAve, "平均", True, 0.5!)



    setJText(Me.lblHeader, "未実施作業 (最新月)", True, 0.5!)
        setJText(Me.lblCompany, GetCompanyName, True, 0.5!)
        setJText(Me.txtName, "", True, 0.5!)
      Case Else
        Me.lblPrintDate.Text = "Date:" & convDateStr(Now)
        Me.lblHeader.Text = "Fleet Outstanding (Latest Month)"
        Me.lblCompany.Text = GetCompanyName()
    End Select

    'ヘッダータイトル
    Me.Document.Name = glbAppInfo.TITLE_L2 & " " & lblHeader.Text

    'ページフッダー
    lblLorrora.Text = glbAppInfo.TITLE_L2
    'データセット用にデータ取り込み
    MakeUnBoundData()

  End Sub

  '未実施データバインド
  Private Sub MakeUnBoundData()
    'スプレッドからUnBoundData作成
    Dim sh As FarPoint.Win.Spread.SheetView = frmFleetOutstanding.sprFleetOutStandg.Sheets(2)


    ' Eight sheet rows are not read: the six before row 6, where data starts, and the last two.
    ' For example, 18 rows give arFCnt 10, read from sheet rows 6 to 15.
    arFCnt = sh.RowCount - 8              '表示行数を取得

    ' ReDim takes an upper bound, so the array gets arFCnt plus one slots.
    ReDim arField(arFCnt)           '配列数を設定

    Dim w As Object = sh.GetValue(8, 3)

    For rCnt As Integer = 0 To arFCnt - 1  '行数分データ取り出し
      ' Entry 0 comes from sheet row 6. Columns 0 to 14 map in order to the S_AFLD members.
      Dim i As Integer = rCnt + 6
      arField(rCnt).Name = CStr(sh.GetValue(i, 0))
      arField(rCnt).Year = CStr(sh.GetValue(i, 1))
            arField(rCnt).Month = CStr(sh.GetValue(i, 2))    '集計日を月に表示
            ' Counts go through CInt and ratios through CDbl, so a cell holding non-numeric text
            ' throws here and stops the report start.
            arField(rCnt).DNO = CInt(sh.GetValue(i, 3))    ''未実施数（甲板部全体）
            arField(rCnt).DNP = CInt(sh.GetValue(i, 4))    ''予定数(甲板部全体)
            arField(rCnt).DNR = CDbl(sh.GetValue(i, 5))    ''比率（甲板部全体）
            arField(rCnt).DCO = CInt(sh.GetValue(i, 6))    ''未実施数（甲板部全体）重要機器
            arField(rCnt).DCP = CInt(sh.GetValue(i, 7))    ''予定数(甲板部全体)重要機器
            arField(rCnt).DCR = CDbl(sh.GetValue(i, 8))    ''比率（甲板部全体)重要機器
            arField(rCnt).ENO = CInt(sh.GetValue(i, 9))    ''未実施数（エンジン部全体）
            arField(rCnt).ENP = CInt(sh.GetValue(i, 10))    ''予定数(エンジン部体)
            arField(rCnt).ENR = CDbl(sh.GetValue(i, 11))    ''比率（エンジン部全体）
            arField(rCnt).ECO = CInt(sh.GetValue(i, 12))    ''未実施数（エンジン部全体）重要機器
            arField(rCnt).ECP = CInt(sh.GetValue(i, 13))    ''予定数(エンジン部全体)重要機器
            arField(rCnt).ECR = CDbl(sh.GetValue(i, 14))    ''比率（エンジン部全体)重要機器

        Next
    sh = Nothing
  End Sub

  '値渡し用構造体
  Private Structure S_AFLD
    ''' <summary>
    ''' Holds one sheet row: three text columns, then for deck and engine in turn the outstanding
    ''' count, planned count and ratio, first for all equipment and then for critical equipment.
    ''' </summary>
    Public Name As String           '船舶名
    Public Year As String           ''年
    Public Month As String          ''月
    Public DNO As Integer       ''未実施数（甲板部全体）
    Public DNP As Integer       ''予定数(甲板部全体)
    Public DNR As Double        ''比率（甲板部全体）
    Public DCO As Integer       ''未実施数（甲板部全体）重要機器
    Public DCP As Integer       ''予定数(甲板部全体)重要機器
    Public DCR As Double        ''比率（甲板部全体)重要機器
    Public ENO As Integer       ''未実施数（エンジン部全体）
    Public ENP As Integer       ''予定数(エンジン部体)
    Public ENR As Double        ''比率（エンジン部全体）
    Public ECO As Integer       ''未実施数（エンジン部全体）重要機器
    Public ECP As Integer       ''予定数(エンジン部全体)重要機器
    Public ECR As Double        ''比率（エンジン部全体)重要機器
  End Structure

#End Region

End Class
