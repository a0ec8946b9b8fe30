' Prints one row per ship from the fleet outstanding grid, each with a name and deck, engine and
' average values in a plain and a _C set. ReportStart sets A4 portrait margins and the label text,
' then copies the grid rows of the fleet outstanding form into a private array. FetchData then
' hands out that array one entry per call until the stored count is reached, and PageStart numbers
' the pages. The form's grid must already be filled when the report starts.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Public Class arFleetOSEachShip

    ''' <summary>
    ''' cDataCnt is the index of the next array entry FetchData hands out, and cPage counts
    ''' PageStart events. Neither is reset, so both start at zero only on a new instance.
    ''' </summary>
    Private cDataCnt As Integer = 0
    Private cPage As Integer = 0

    Private arField() As S_AFLD
    ''' <summary>
    ''' arFCnt is the number of filled entries. The array is sized to arFCnt, so it has one spare
    ''' slot at the end.
    ''' </summary>
    Private arFCnt As Long

    Private Structure S_AFLD
        Dim Name As String
        Dim Deck As Double
        Dim Engine As Double
        Dim AVE As Double
        Dim Deck_C As Double
        Dim Engine_C As Double
        Dim AVE_C As Double
    End Structure

    ''' <summary>
    ''' These names are the unbound fields that FetchData fills on each row.
    ''' </summary>
    Private Sub arFleetOSEachShip_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize

        Me.Fields.Add("NAME")
        Me.Fields.Add("DECK")
        Me.Fields.Add("ENGINE")
        Me.Fields.Add("AVE")
        Me.Fields.Add("DECK_C")
        Me.Fields.Add("ENGINE_C")
        Me.Fields.Add("AVE_C")
    End Sub

    Private Sub arFleetOSEachShip_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles MyBase.FetchData

        ' Once the counter reaches arFCnt the report ends. A count of zero or less gives a report
        ' with no rows.
        If cDataCnt >= arFCnt Then
            eArgs.EOF = True
            Exit Sub
        End If

        Me.Fields("NAME").Value = arField(cDataCnt).Name
        Me.Fields("DECK").Value = arField(cDataCnt).Deck
        Me.Fields("ENGINE").Value = arField(cDataCnt).Engine
        Me.Fields("AVE").Value = arField(cDataCnt).AVE
        Me.Fields("DECK_C").Value = arField(cDataCnt).Deck_C
        Me.Fields("ENGINE_C").Value = arField(cDataCnt).Engine_C
        Me.Fields("AVE_C").Value = arField(cDataCnt).AVE_C

        ' Moving the counter past the copied entry and clearing EOF tells ActiveReports a row was
        ' supplied.
        cDataCnt += 1
        eArgs.EOF = False

    End Sub

    Private Sub arFleetOSEachShip_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PageStart

        cPage += 1
        lblPAGE.Text = cPage.ToString

    End Sub

    Private Sub arFleetOSEachShip_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.A4
        Me.PageSettings.Orientation = PageOrientation.Portrait
        Me.PageSettings.Margins.Top = ActiveReport.CmToInch(0.5)
        Me.PageSettings.Margins.Left = ActiveReport.CmToInch(1.0)
        Me.PageSettings.Margins.Right = ActiveReport.CmToInch(0.5)
        Me.PageSettings.Margins.Bottom = ActiveReport.CmToInch(0.5)

        ' Only LANG 1 sets every label. Other values set just the date, header and company, and
        ' leave the rest as laid out.
        Select Case glbAppInfo.LANG
            Case 1 'JAPANESE ONLY
                Call setJText(lblPrintDate, "作成日:" & convDateStr(Now), True, 0.5F)
                Call setJText(lblName, "船名", True, 0.5F)
                Call setJText(lblOutS, "未実施 (%)", True, 0.5F)
                Call setJText(lblNCritical, "重要機器以外", True, 0.5F)
                Call setJText(lblCritical, "重要機器", True, 0.5F)
                Call setJText(lblDeck, "甲板部", True, 0.5F)
                Call setJText(lblEngine, "機関部", True, 0.5F)
                Call setJText(lblAve, "平均", True, 0.5F)
                Call setJText(lblDeckC, "甲板部", True, 0.5F)
                Call setJText(lblEngineC, "機関部", True, 0.5F)
                Call setJText(lblAveC, "平均", True, 0.5F)
                Call setJText(lblHeader, "未実施作業 (各船)", True, 0.5F)
                Call setJText(lblCompany, GetCompanyName(), True, 0.5F)
                Call setJText(txtName, "", True, 0.5F)
            Case Else
                Me.lblPrintDate.Text = "Date:" & convDateStr(Now)
                Me.lblHeader.Text = "Fleet Outstanding (Each Ship)"
                Me.lblCompany.Text = GetCompanyName()
        End Select

        ' This reads lblHeader after the language switch, so the document name follows the chosen
        ' language.
        Me.Document.Name = glbAppInfo.TITLE_L2 & " " & Me.lblHeader.Text
        Me.lblLorrora.Text = glbAppInfo.TITLE_L2

        ' The data is loaded here so the array is filled before the first FetchData.
        Call MakeUnBoundData()

    End Sub
    Private Sub MakeUnBoundData()

        Dim sheet As FarPoint.Win.Spread.SheetView
        sheet = My.Forms.frmFleetOutstanding.sprFleetOutStandg.Sheets(0)

        Dim y As Integer

        ' The first five grid rows are skipped as headings. For example, RowCount 12 gives arFCnt
        ' 7, which reads sheet rows 5 to 11. Columns 0 to 6 map to the structure fields in order.
        arFCnt = sheet.RowCount - 5

        ReDim arField(arFCnt)

        For y = 0 To arFCnt - 1
            arField(y).Name = CStr(sheet.GetValue(y + 5, 0))
            arField(y).Deck = CDbl(sheet.GetValue(y + 5, 1))
            arField(y).Engine = CDbl(sheet.GetValue(y + 5, 2))
            arField(y).AVE = CDbl(sheet.GetValue(y + 5, 3))
            arField(y).Deck_C = CDbl(sheet.GetValue(y + 5, 4))
            arField(y).Engine_C = CDbl(sheet.GetValue(y + 5, 5))
            arField(y).AVE_C = CDbl(sheet.GetValue(y + 5, 6))
        Next

        sheet = Nothing

    End Sub

End Class
