' Lays out an ActiveReports import/export history report and fills in its headers. ReportStart
' sets A4 portrait page margins, writes the title labels in Japanese or English depending on the
' application language, and chooses which history subreports go into the three slots by system
' mode. PageStart numbers each page as it begins, and ReportEnd disposes the three subreport
' controls after rendering.
Option Strict Off
Option Explicit On

Public Class arImpExpHistoryMain
    ''' <summary>
    ''' Running page number; it starts at 0 so the first PageStart shows 1.
    ''' </summary>
    Dim cPage As Integer = 0

    Private Sub arImpExpHistoryMain_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageStart
        cPage += 1
        Me.lblPAGE.Text = cPage.ToString()
    End Sub
    Private Sub arImpExpHistoryMain_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.A4
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait
        ' Margins are given in centimetres and converted to inches.
        Me.PageSettings.Margins.Top = DataDynamics.ActiveReports.ActiveReport.CmToInch(0.5!)
        Me.PageSettings.Margins.Left = DataDynamics.ActiveReports.ActiveReport.CmToInch(1.0!)
        Me.PageSettings.Margins.Right = DataDynamics.ActiveReports.ActiveReport.CmToInch(0.1!)
        Me.PageSettings.Margins.Bottom = DataDynamics.ActiveReports.ActiveReport.CmToInch(0.5!)

        ' Language 1 sends the text through setJText; any other value sets plain English text.
        Select Case glbAppInfo.LANG
            Case 1 '日本語
                setJText(lblPrintDate, "作成日:" & convDateStr([Now]), True, 0.5!)
                setJText(lblHeader, "インポート/エクスポート履歴", True, 0.5!)
                setJText(lblShipName, makeShipTitle(1), True, 0.5!)
                setJText(lblCompany, GetCompanyName(), True, 0.5!)
            Case Else  '英語
                lblPrintDate.Text = "Date :" & convDateStr([Now])
                lblHeader.Text = "Import & Export History"
                lblShipName.Text = makeShipTitle(1)
                lblCompany.Text = GetCompanyName()
        End Select
        ' This runs after the Select so the document name uses the localized header text.
        Me.Document.Name = glbAppInfo.TITLE_L2 & " " & lblHeader.Text
        Me.lblAdmax.Text = glbAppInfo.TITLE_L2

        Select Case glbAppInfo.SYSMODE

            Case enuSysMode.WR
                Me.SubReport1.Report = New arImpExpHistoryWR
                Me.SubReport2.Report = New arImpExpHistoryLTP
                Me.SubReport3.Report = New arImpExpHistoryOS

            Case enuSysMode.TQ


                ' In TQ mode the layout depends on column 8 of the active row in the main form's
                ' ship grid. When that cell converts to True, the layout matches T100.
                If CBool(frmMain.sprSHIP_HQS.Sheets(0).Cells(frmMain.sprSHIP_HQS.Sheets(0).ActiveRowIndex, 8).Value) Then
                    Me.SubReport1.Report = New arImpExpHistoryLTP
                    Me.SubReport2.Report = New arImpExpHistoryOS
                    Me.GroupHeader3.Visible = False
                    Me.GroupFooter3.Visible = False
                Else
                    Me.SubReport1.Report = New arImpExpHistoryWR
                    Me.SubReport2.Report = New arImpExpHistoryLTP
                    Me.SubReport3.Report = New arImpExpHistoryOS
                End If


            ' Only slots 1 and 2 are filled, and group 3 is hidden, so slot 3 shows nothing.
            Case enuSysMode.T100
                Me.SubReport1.Report = New arImpExpHistoryLTP
                Me.SubReport2.Report = New arImpExpHistoryOS
                Me.GroupHeader3.Visible = False
                Me.GroupFooter3.Visible = False

        End Select


    End Sub

    Private Sub arImpExpHistoryMain_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        ' All three subreport controls are disposed, including slot 3 when it holds no report.
        Me.SubReport1.Dispose()
        Me.SubReport2.Dispose()
        Me.SubReport3.Dispose()
    End Sub
End Class
