' Builds a printable fleet outstanding-work report for the next month, using unbound data copied
' from sheet index 3 of the spread grid on frmFleetOutstanding. ReportStart sets an A4 landscape
' page and margins, labels the layout in Japanese or English, and finally calls MakeUnBoundData to
' fill arField from the grid. DataInitialize registers the fifteen report fields, and FetchData
' then hands out one arField entry per call until cDataCnt reaches arFCnt. PageStart numbers the
' pages from its own counter. Both counters only ever increase, so a second run on the same
' instance would continue from where the first stopped.
Imports FarPoint.Win.Spread.Model

Public Class arFleetOSNextMonth

    ''' <summary>
    ''' Index of the next arField entry that FetchData will emit, which is also the number of rows
    ''' already emitted.
    ''' </summary>
    Private cDataCnt As Integer = 0
    Private cPage As Integer = 0
    ''' <summary>
    ''' Number of usable entries in arField, set by MakeUnBoundData. FetchData tests against this
    ''' rather than the array length, because ReDim arField(arFCnt) creates one element more than is
    ''' filled.
    ''' </summary>
    Private arFCnt As Long
    Private arField() As S_AFLD

    ''' <summary>
    ''' These names must match the keys that FetchData writes to, or those lookups will fail.
    ''' </summary>
    Private Sub arFleetOSLatestMonth_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        Me.Fields.Add("NAME")
        Me.Fields.Add("YEAR")
        Me.Fields.Add("MONTH")
        Me.Fields.Add("DNO")
        Me.Fields.Add("DNP")
        Me.Fields.Add("DNR")
        Me.Fields.Add("DCO")
        Me.Fields.Add("DCP")
        Me.Fields.Add("DCR")
        Me.Fields.Add("ENO")
        Me.Fields.Add("ENP")
        Me.Fields.Add("ENR")
        Me.Fields.Add("ECO")
        Me.Fields.Add("ECP")
        Me.Fields.Add("ECR")
    End Sub

    Private Sub arFleetOSLatestMonth_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles MyBase.FetchData
        ' End of data is reached when every filled entry has been sent. For example, with arFCnt =
        ' 5, calls 0 to 4 each return a row and the sixth call sets EOF. If arFCnt is 0 or less,
        ' the report has no detail rows.
        If cDataCnt >= arFCnt Then
            eArgs.EOF = True
        Else
            Me.Fields("NAME").Value = arField(cDataCnt).Name
            Me.Fields("YEAR").Value = arField(cDataCnt).Year
            Me.Fields("MONTH").Value = arField(cDataCnt).Month
            Me.Fields("DNO").Value = arField(cDataCnt).DNO
            Me.Fields("DNP").Value = arField(cDataCnt).DNP
            ' Ratios are rounded to one decimal with midpoint away from zero, so 12.25 prints as
            ' 12.3 rather than the banker's 12.2.
            Me.Fields("DNR").Value = System.Math.Round(arField(cDataCnt).DNR, 1, MidpointRounding.AwayFromZero)
            Me.Fields("DCO").Value = arField(cDataCnt).DCO
            Me.Fields("DCP").Value = arField(cDataCnt).DCP
            Me.Fields("DCR").Value = System.Math.Round(arField(cDataCnt).DCR, 1, MidpointRounding.AwayFromZero)
            Me.Fields("ENO").Value = arField(cDataCnt).ENO
            Me.Fields("ENP").Value = arField(cDataCnt).ENP
            Me.Fields("ENR").Value = System.Math.Round(arField(cDataCnt).ENR, 1, MidpointRounding.AwayFromZero)
            Me.Fields("ECO").Value = arField(cDataCnt).ECO
            Me.Fields("ECP").Value = arField(cDataCnt).ECP
            Me.Fields("ECR").Value = System.Math.Round(arField(cDataCnt).ECR, 1, MidpointRounding.AwayFromZero)
            ' The index is advanced only after the row has been copied, so the next call reads the
            ' following entry.
            cDataCnt += 1
            eArgs.EOF = False
        End If
    End Sub

    Private Sub arFleetOSLatestMonth_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PageStart
        ' The counter is incremented before it is shown, so the first page prints as 1.
        cPage += 1
        Me.lblPAGE.Text = cPage.ToString()
    End Sub

    Private Sub arFleetOSLatestMonth_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' Initialise Print Page Margin
        Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.A4
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape

        ' Margins are given in centimetres and converted, because the page settings take inches.
        Me.PageSettings.Margins.Top = DataDynamics.ActiveReports.ActiveReport.CmToInch(0.5)
        Me.PageSettings.Margins.Left = DataDynamics.ActiveReports.ActiveReport.CmToInch(1)
        Me.PageSettings.Margins.Right = DataDynamics.ActiveReports.ActiveReport.CmToInch(0.5)
        Me.PageSettings.Margins.Bottom = DataDynamics.ActiveReports.ActiveReport.CmToInch(0.5)


        'Set Print Date
        Dim lang As Byte = glbAppInfo.LANG
        ' A value of 1 selects Japanese text, set through setJText. Any other value sets only the
        ' date, header and company, and every other label keeps its designer text.
        If lang = 1 Then

            mdlCommon.setJText(Me.lblPrintDate, "作成日:" & mdlCommon.convDateStr(Now), True, 0.5)
            mdlCommon.setJText(Me.lblName, "船名", True, 0.5)
            mdlCommon.setJText(Me.lblYear, "年", True, 0.5)
            mdlCommon.setJText(Me.lblMonth, "月", True, 0.5)
            mdlCommon.setJText(Me.lblDeck, "甲板部", True, 0.5)
            mdlCommon.setJText(Me.lblEngine, "機関部", True, 0.5)
            mdlCommon.setJText(Me.lblNCritical, "重要機器以外", True, 0.5)
            mdlCommon.setJText(Me.lblCritical, "重要機器", True, 0.5)
            mdlCommon.setJText(Me.lblENCritical, "重要機器以外", True, 0.5)
            mdlCommon.setJText(Me.lblECritical, "重要機器", True, 0.5)
            mdlCommon.setJText(Me.lblNCritical, "重要機器以外", True, 0.5)
            mdlCommon.setJText(Me.lblCritical, "重要機器", True, 0.5)
            mdlCommon.setJText(Me.lblDNO, "未実施数", True, 0.5)
            mdlCommon.setJText(Me.lblDNP, "予定数", True, 0.5)
            mdlCommon.setJText(Me.lblDNR, "比率 (%)", True, 0.5)
            mdlCommon.setJText(Me.lblDCO, "未実施数", True, 0.5)
            mdlCommon.setJText(Me.lblDCP, "予定数", True, 0.5)
            mdlCommon.setJText(Me.lblDCR, "比率 (%)", True, 0.5)
            mdlCommon.setJText(Me.lblENO, "未実施数", True, 0.5)
            mdlCommon.setJText(Me.lblENP, "予定数", True, 0.5)
            mdlCommon.setJText(Me.lblENR, "比率 (%)", True, 0.5)
            mdlCommon.setJText(Me.lblECO, "未実施数", True, 0.5)
            mdlCommon.setJText(Me.lblECP, "予定数", True, 0.5)
            mdlCommon.setJText(Me.lblECR, "比率 (%)", True, 0.5)
            mdlCommon.setJText(Me.lblAve, "平均", True, 0.5)
            mdlCommon.setJText(Me.lblHeader, "未実施作業 (翌月)", True, 0.5)
            mdlCommon.setJText(Me.lblCompany, mdlCommon.GetCompanyName(), True, 0.5)
            mdlCommon.setJText(Me.txtName, "", True, 0.5)
        Else
            Me.lblPrintDate.Text = "Date:" & mdlCommon.convDateStr(Now)
            Me.lblHeader.Text = "Fleet Outstanding (Next Month)"
            Me.lblCompany.Text = mdlCommon.GetCompanyName()

        End If


        ' This reads lblHeader.Text after the language branch, so the document name follows the
        ' chosen language.
        Me.Document.Name = glbAppInfo.TITLE_L2 & " " & Me.lblHeader.Text
        Me.lblAdmax.Text = glbAppInfo.TITLE_L2

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Make Unbound Data to be passed to Detail Control
        MakeUnBoundData()

    End Sub

    ''' <summary>
    ''' Must complete before the first FetchData call. ReportStart calls it as its last step, so
    ''' arField and arFCnt are ready when data is fetched.
    ''' </summary>
    Private Sub MakeUnBoundData()
        Dim i As Integer
        With frmFleetOutstanding.sprFleetOutStandg.Sheets(3)
            'Viewを行数分確保
            arFCnt = .RowCount - 8
            ' Data rows begin at grid row 6, and the last two rows are left out. For example, a
            ' RowCount of 20 gives arFCnt 12, and rows 6 to 17 are copied. A sheet with 8 rows
            ' gives 0, and the loop does not run.
            ReDim arField(arFCnt)
            'SpreadのCellから値を取得して,Viewへ渡す.
            For i = 0 To arFCnt - 1
                ' Grid columns 0 to 14 map in order onto the structure fields, the same order in
                ' which DataInitialize registers the report fields.
                arField(i).Name = .GetValue(i + 6, 0)
                arField(i).Year = .GetValue(i + 6, 1)
                arField(i).Month = .GetValue(i + 6, 2)
                arField(i).DNO = .GetValue(i + 6, 3)
                arField(i).DNP = .GetValue(i + 6, 4)
                arField(i).DNR = .GetValue(i + 6, 5)
                arField(i).DCO = .GetValue(i + 6, 6)
                arField(i).DCP = .GetValue(i + 6, 7)
                arField(i).DCR = .GetValue(i + 6, 8)
                arField(i).ENO = .GetValue(i + 6, 9)
                arField(i).ENP = .GetValue(i + 6, 10)
                arField(i).ENR = .GetValue(i + 6, 11)
                arField(i).ECO = .GetValue(i + 6, 12)
                arField(i).ECP = .GetValue(i + 6, 13)
                arField(i).ECR = .GetValue(i + 6, 14)
            Next i
        End With


    End Sub

    ''' <summary>
    ''' Holds one grid row. The counts are Integer and the ratio columns are Double, so FetchData
    ''' can round the ratios before output.
    ''' </summary>
    Private Structure S_AFLD
        Dim Name As String


        Dim Year As String      'Year
        Dim Month As String      'Month

        Dim DNO As Integer      'Deck - Number N Outstanding
        Dim DNP As Integer      'Deck - Number N Planned
        Dim DNR As Double       'Deck - Number N Rete
        Dim DCO As Integer      'Deck - Number C Outstanding
        Dim DCP As Integer      'Deck - Number C Planned
        Dim DCR As Double       'Deck - Number C Rete

        Dim ENO As Integer      'Engine - Number N Outstanding
        Dim ENP As Integer      'Engine - Number N Planned
        Dim ENR As Double       'Engine - Number N Rete
        Dim ECO As Integer      'Engine - Number C Outstanding
        Dim ECP As Integer      'Engine - Number C Planned
        Dim ECR As Double       'Engine - Number C Rete

    End Structure


End Class
