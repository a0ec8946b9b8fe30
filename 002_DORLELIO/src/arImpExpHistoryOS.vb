' Builds a printable report of outstanding-work rates from one of three spread grids on frmMain,
' picked by glbAppInfo.SYSMODE. ReportStart sets captions by language and calls MakeUnBoundData,
' which copies the grid's body rows into arField and sets arFCnt. FetchData then hands those
' records to the report one at a time, and Detail_Format colours each row's rates. Totals come
' from the grid's last row. A chart image is taken from dlgGraphCanvas.
Imports FarPoint.Win.Spread

Public Class arImpExpHistoryOS
    ''' <summary>
    ''' Index of the next arField record that FetchData will hand out.
    ''' </summary>
    Private cDataCnt As Integer = 0
    ''' <summary>
    ''' Number of filled arField entries. FetchData reports EOF once cDataCnt reaches it.
    ''' </summary>
    Private arFCnt As Long
    Private arField() As S_AFLD

    Private Sub arImpExpHistoryOS_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        Me.Fields.Add("No")
        Me.Fields.Add("STATUS_ON")
        Me.Fields.Add("OUTS")
        Me.Fields.Add("MONTHLY")
        Me.Fields.Add("RATE")
        Me.Fields.Add("OUTS_C")
        Me.Fields.Add("MONTHLY_C")
        Me.Fields.Add("RATE_C")
    End Sub

    Private Sub arImpExpHistoryOS_FetchData(ByVal sender As System.Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles MyBase.FetchData
        ' With no buffered rows (arFCnt = 0), the first call ends the report with no detail lines.
        If cDataCnt >= arFCnt Then
            eArgs.EOF = True
            Exit Sub
        End If

        Me.Fields("No").Value = arField(cDataCnt).No
        Me.Fields("STATUS_ON").Value = arField(cDataCnt).StatusOn
        Me.Fields("OUTS").Value = arField(cDataCnt).Outs
        Me.Fields("MONTHLY").Value = arField(cDataCnt).Monthly
        Me.Fields("RATE").Value = arField(cDataCnt).Rate
        Me.Fields("OUTS_C").Value = arField(cDataCnt).OutsC
        Me.Fields("MONTHLY_C").Value = arField(cDataCnt).MonthlyC
        Me.Fields("RATE_C").Value = arField(cDataCnt).RateC

        ' Advancing only after the copy makes each call emit exactly one record, in grid order.
        cDataCnt += 1

        eArgs.EOF = False
    End Sub

    Private Sub arImpExpHistoryOS_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        '----- 言語切替 -----
        Select Case glbAppInfo.LANG
            ' Language 1 replaces every caption with Japanese text. Any other value changes only
            ' the header and leaves the other captions as designed.
            Case 1
                setJText(lblHeader, "未実施作業", True, 0.5!)

                setJText(lblNote1, "重要機器以外", True, 0.5!)
                setJText(lblNote2, "緑 : 値 < 1%", True, 0.5!)
                setJText(lblNote3, "青 : 値 < 3%", True, 0.5!)
                setJText(lblNote4, "茶 : 値 < 6%", True, 0.5!)
                setJText(lblNote5, "赤 : 値 >= 6%", True, 0.5!)
                setJText(lblStatusOn, "調査日", True, 0.5!)
                setJText(lblNonCritical, "重要機器以外", True, 0.5!)
                setJText(lblOuts, "未実施作業", True, 0.5!)
                setJText(lblMothly, "計画された作業", True, 0.5!)
                setJText(lblRate, "値", True, 0.5!)
                setJText(lblCritical, "重要機器", True, 0.5!)
                setJText(lblOutsC, "未実施作業", True, 0.5!)
                setJText(lblMonthlyC, "計画された作業", True, 0.5!)
                setJText(lblRateC, "値", True, 0.5!)

            Case Else
                lblHeader.Text = "Outstanding Rate"
        End Select

        ' Fills arField and arFCnt before FetchData reads them.
        Call MakeUnBoundData()

        Dim ShtView As SheetView = Nothing
        Select Case glbAppInfo.SYSMODE
            ' Each SYSMODE chooses one grid, and MakeUnBoundData repeats the same choice.
            Case 0
                ShtView = frmMain.sprIEHOS_SBS.Sheets(0)

            Case 1
                ShtView = frmMain.sprIEHOS_HQS.Sheets(0)

            Case 2
                ShtView = frmMain.sprIEHOS_PICS.Sheets(0)

        End Select

        '--- Grid ----------------------------------
        txtOutsT.Value = NULLToZERO(ShtView.GetValue(ShtView.RowCount - 1, 2))
        ' The grid's last row (RowCount - 1) holds the totals. Columns 2 to 4 are the non-critical
        ' figures and 5 to 7 the critical ones.
        txtMonthlyT.Value = NULLToZERO(ShtView.GetValue(ShtView.RowCount - 1, 3))
        txtRateT.Value = NULLToZERO(ShtView.GetValue(ShtView.RowCount - 1, 4))

        ' The first matching bound wins. For example, 0.025 fails < 0.01 but meets < 0.03, so it
        ' shows blue. Anything of 0.06 or more is red.
        Select Case txtRateT.Value
            Case Is < 0.01
                txtRateT.ForeColor = System.Drawing.Color.Green

            Case Is < 0.03
                txtRateT.ForeColor = System.Drawing.Color.Blue

            Case Is < 0.06
                txtRateT.ForeColor = System.Drawing.Color.Brown

            Case Else
                txtRateT.ForeColor = System.Drawing.Color.Red

        End Select

        txtOutsTC.Value = NULLToZERO(ShtView.GetValue(ShtView.RowCount - 1, 5))
        txtMonthlyTC.Value = NULLToZERO(ShtView.GetValue(ShtView.RowCount - 1, 6))
        txtRateTC.Value = NULLToZERO(ShtView.GetValue(ShtView.RowCount - 1, 7))

        ' For critical equipment, any rate above zero is red.
        If txtRateTC.Value > 0.0 Then
            txtRateTC.ForeColor = System.Drawing.Color.Red
        Else
            txtRateTC.ForeColor = System.Drawing.Color.Green
        End If

        '----- グラフ -----
        Select Case glbAppInfo.SYSMODE
            Case 0, 2
                ' glbChart is set just before dlgGraphCanvas is shown.
                glbChart = 1
            Case Else
                glbChart = 2
        End Select

        dlgGraphCanvas.Show()
        ' Keeps the chart's aspect ratio at the picture's width, plus a CmToInch(0.2!) margin. For
        ' example, a width of 7 and an 800 by 400 chart give 3.5 plus that margin.
        Picture1.Height = Picture1.Width * (dlgGraphCanvas.chartPR.Height / dlgGraphCanvas.chartPR.Width) + CmToInch(0.2!)
        Picture1.Image = dlgGraphCanvas.chartPR.GetImage()
        ' The canvas is disposed only after GetImage has taken its picture.
        dlgGraphCanvas.Dispose()

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Uses the same colour bands as the totals in ReportStart. For example, 0.05 is brown.
        Select Case txtRate.Value
            Case Is < 0.01
                txtRate.ForeColor = System.Drawing.Color.Green

            Case Is < 0.03
                txtRate.ForeColor = System.Drawing.Color.Blue

            Case Is < 0.06
                txtRate.ForeColor = System.Drawing.Color.Brown

            Case Else
                txtRate.ForeColor = System.Drawing.Color.Red

        End Select

        If txtRateC.Value > 0.0 Then
            txtRateC.ForeColor = System.Drawing.Color.Red
        Else
            txtRateC.ForeColor = System.Drawing.Color.Green
        End If

    End Sub

    Private Sub MakeUnBoundData()
        Dim sheet As SheetView = Nothing

        Select Case glbAppInfo.SYSMODE
            Case 0
                sheet = frmMain.sprIEHOS_SBS.Sheets(0)

            Case 1
                sheet = frmMain.sprIEHOS_HQS.Sheets(0)

            Case 2
                sheet = frmMain.sprIEHOS_PICS.Sheets(0)

        End Select

        '--- Grid ----------------------------------
        ' Fieldクリア 
        ReDim arField(sheet.RowCount)
        arFCnt = 0

        ' Skips rows 0 and 1 and the final totals row. With RowCount = 10, rows 2 to 8 are copied,
        ' so arFCnt ends at 7.
        For i As Integer = 2 To sheet.RowCount - 2
            arField(arFCnt).No = DECODE_Str(sheet.GetValue(i, 0), 0)
            ' The date is read through DECODE_Date with argument 6, and the ID through DECODE_Str
            ' with argument 0.
            arField(arFCnt).StatusOn = DECODE_Date(sheet.GetValue(i, 1), 6)
            arField(arFCnt).Outs = NULLToZERO(sheet.GetValue(i, 2))
            arField(arFCnt).Monthly = NULLToZERO(sheet.GetValue(i, 3))
            arField(arFCnt).Rate = NULLToZERO(sheet.GetValue(i, 4))
            arField(arFCnt).OutsC = NULLToZERO(sheet.GetValue(i, 5))
            arField(arFCnt).MonthlyC = NULLToZERO(sheet.GetValue(i, 6))
            arField(arFCnt).RateC = NULLToZERO(sheet.GetValue(i, 7))

            arFCnt += 1
        Next
    End Sub

#Region " *** Structure定義 ***************************************** "
    ''' <summary>
    ''' One grid row as copied for the report. The Object fields carry whatever NULLToZERO or
    ''' DECODE_Date return.
    ''' </summary>
    Private Structure S_AFLD
        Public No As String
        Public StatusOn As Object
        Public Outs As Object
        Public Monthly As Object
        Public Rate As Object
        Public OutsC As Object
        Public MonthlyC As Object
        Public RateC As Object

    End Structure
#End Region
End Class
