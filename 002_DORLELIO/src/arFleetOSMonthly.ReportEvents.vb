' Builds an A4 landscape monthly outstanding-work report by copying figures and a chart from the
' second sheet of the spreadsheet control on frmFleetOutstanding. ReportStart sets the page layout
' and the labels for the chosen language, then calls MakeData to fill twelve month rows and a
' totals row. Detail_Format renders the sheet's first chart into Picture1. PageStart numbers each
' page.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports DataDynamics.ActiveReports.Toc

Partial Public Class arFleetOSMonthly
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents Picture1 As DataDynamics.ActiveReports.Picture

    Private Sub arFleetOSMonthly_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageStart
        ' The shared counter is raised before it is shown, so the first page reads 1 when cPage
        ' starts at zero.
        cPage += 1
        Me.lblPAGE.Text = cPage.ToString
    End Sub

    Private Sub arFleetOSMonthly_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        'ﾍﾟｰｼﾞ設定
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        Me.PageSettings.Margins.Top = Me.CmToInch(0.5)
        Me.PageSettings.Margins.Left = Me.CmToInch(1.0)
        Me.PageSettings.Margins.Right = Me.CmToInch(0.5)
        Me.PageSettings.Margins.Bottom = Me.CmToInch(0.5)

        ' Language 1 sets every header label through setJText and blanks the twelve month boxes.
        ' Any other value sets only the date, header and company text, so the other labels keep
        ' their designer text.
        Select Case glbAppInfo.LANG
            Case 1
                '作成日
                Call setJText(lblPrintDate, "作成日:" & convDateStr(Now), True, 0.5F)
                '月
                Call setJText(lblName, "月", True, 0.5F)
                '重要機器以外
                Call setJText(lblNCritical, "重要機器以外", True, 0.5F)
                '重要機器
                Call setJText(lblCritical, "重要機器", True, 0.5F)
                '甲板部
                Call setJText(lblDeck, "甲板部", True, 0.5F)
                '機関部
                Call setJText(lblEngine, "機関部", True, 0.5F)
                Call setJText(lblAve, "平均", True, 0.5F)
                '甲板部
                Call setJText(lblDeckC, "甲板部", True, 0.5F)
                '機関部
                Call setJText(lblEngineC, "機関部", True, 0.5F)
                Call setJText(lblAveC, "平均", True, 0.5F)
                '未実施作業 (全船の月平均計)
                Call setJText(lblHeader, "未実施作業 (全船の月平均計)", True, 0.5F)
                Call setJText(lblCompany, GetCompanyName, True, 0.5F)
                For j As Integer = 0 To 11
                    Call setJText(CType(Detail.Controls("txtName" & CStr(j + 1)), TextBox), "", True, 0.5F)
                Next

            Case Else
                lblPrintDate.Text = "Date:" & convDateStr(Now)

                lblHeader.Text = "Fleet Outstanding (Fleet's Monthly)"
                lblCompany.Text = GetCompanyName()
        End Select

        ' Runs after the Select because it uses the header text chosen there.
        Me.Document.Name = glbAppInfo.TITLE_L2 + " " + lblHeader.Text
        Me.lblLorrora.Text = glbAppInfo.TITLE_L2
        ' Data is copied once, at report start, before any page is formatted, so the form's
        ' spreadsheet must already be filled.
        MakeData()

    End Sub

    Private Sub MakeData()
        Dim cRow As Integer
        Dim sh1 As FarPoint.Win.Spread.SheetView
        sh1 = frmFleetOutstanding.sprFleetOutStandg.Sheets(1)
        ' Sheet rows 5 to 16 map to box suffixes 1 to 12. For example, cRow 0 reads sheet row 5
        ' into txtName1, txtDeck1 and the rest. Columns 0 to 6 feed the name, Deck, Engine, AVE,
        ' DeckC, EngineC and AVEC boxes.
        For cRow = 0 To 11
            With CType(Me.Detail.Controls("txtName" & CStr(cRow + 1)), TextBox)
                ' The month box shows its value in the application's year-month format.
                .OutputFormat = glbAppOpt.strYM_FMT
                .Value = sh1.GetValue(cRow + 5, 0)
            End With
            CType(Me.Detail.Controls("txtDeck" & CStr(cRow + 1)), TextBox).Value = sh1.GetValue(cRow + 5, 1)
            CType(Me.Detail.Controls("txtEngine" & CStr(cRow + 1)), TextBox).Value = sh1.GetValue(cRow + 5, 2)
            CType(Me.Detail.Controls("txtAVE" & CStr(cRow + 1)), TextBox).Value = sh1.GetValue(cRow + 5, 3)
            CType(Me.Detail.Controls("txtDeckC" & CStr(cRow + 1)), TextBox).Value = sh1.GetValue(cRow + 5, 4)
            CType(Me.Detail.Controls("txtEngineC" & CStr(cRow + 1)), TextBox).Value = sh1.GetValue(cRow + 5, 5)
            CType(Me.Detail.Controls("txtAVEC" & CStr(cRow + 1)), TextBox).Value = sh1.GetValue(cRow + 5, 6)
        Next
        ' Sheet row 17 follows the twelve month rows and holds the totals, in the same columns 1
        ' to 6.
        txtDeckT.Value = sh1.GetValue(17, 1)
        txtEngineT.Value = sh1.GetValue(17, 2)
        txtAVET.Value = sh1.GetValue(17, 3)
        txtDeckCT.Value = sh1.GetValue(17, 4)
        txtEngineCT.Value = sh1.GetValue(17, 5)
        txtAVECT.Value = sh1.GetValue(17, 6)
        sh1 = Nothing
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        ' The chart image is rendered again each time the detail section is formatted.
        Me.Picture1.Image = CType(frmFleetOutstanding.sprFleetOutStandg.Sheets(1).Charts(0), FarPoint.Win.Spread.Chart.ChartShape).RenderImage()

    End Sub

End Class
