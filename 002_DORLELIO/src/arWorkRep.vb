' Builds a one-record work report for a single row of the main window's work grid and chooses the
' sub-report layout from that row's work type. ReportStart runs first and sets A4 landscape
' margins, the language-dependent header labels and the document name. FetchData then sets the
' global serial for the row, passes the row's codes to GetOrgCode and attaches the matching
' sub-report. PageStart numbers the pages, and ReportEnd disposes both sub-report controls. The
' page2_1st flag is kept across FetchData calls and limits the report to one detail record.
Option Strict Off
Option Explicit On

Public Class arWorkRep
    Dim cDataCnt As Integer = 0
    Dim cPage As Integer = 0

    Dim rptT2 As arWorkRepSubTHistory = Nothing
    ''' <summary>
    ''' Stays True until the first fetch finishes, so any later FetchData call ends the data with
    ''' EOF.
    ''' </summary>
    Dim page2_1st As Boolean = True

    Private Sub arWorkRep_FetchData(ByVal sender As System.Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData
        Dim rptT1 As arWorkRepSubT
        Dim rptP As arWorkRepSubP
        Dim rptR As arWorkRepSubR

        Dim type2 As Object

        If page2_1st = False Then
            eArgs.EOF = True
            Exit Sub
        End If

        ' The row is glbStartNo offset by cDataCnt; columns 2 and 3 go to GetOrgCode together with
        ' the equipment and item globals.
        Call GetOrgCode(CStr(frmMain.sprWH.Sheets(0).GetValue(glbStartNo + cDataCnt, 2)), CStr(frmMain.sprWH.Sheets(0).GetValue(glbStartNo + cDataCnt, 3)), glbEquipCode, glbItemCode)

        glbSerial = CLng(frmMain.sprWH.Sheets(0).GetValue(glbStartNo + cDataCnt, 21))
        type2 = frmMain.sprWH.Sheets(0).GetValue(glbStartNo + cDataCnt, 9)
        ' Column 9 picks the layout. The English and Japanese trouble labels, with or without
        ' "(F)", get the trouble sub-report, and the postpone labels get the postpone one. Any
        ' other value, including an empty cell, falls to arWorkRepSubR.
        If type2 = "Trouble" OrElse type2 = "故障修理" OrElse type2 = "Trouble(F)" OrElse type2 = "故障修理(F)" Then
            rptT1 = New arWorkRepSubT
            Me.SubReport1.Report = rptT1

            ' The history sub-report is shown only when option 17 is 1. In system mode 1, a
            ' non-empty trouble footer text replaces the title that ReportStart put in lblLorrora.
            If getOptionValue("OPTION_FLAG17") = 1 Then 'Jan.09.2019
                rptT2 = New arWorkRepSubTHistory
                Me.SubReport2.Report = rptT2

                Select Case glbAppInfo.SYSMODE
                    Case 1
                        If Not String.IsNullOrEmpty(glbFooterTxtTroubleReport) Then lblLorrora.Text = glbFooterTxtTroubleReport
                End Select
            Else
                Me.SubReport2.Visible = False
            End If
        ElseIf type2 = "Postpone" OrElse type2 = "延伸作業" Then
            rptP = New arWorkRepSubP
            Me.SubReport1.Report = rptP
            Me.SubReport2.Visible = False
        Else
            rptR = New arWorkRepSubR
            Me.SubReport1.Report = rptR
            Me.SubReport2.Visible = False
        End If

        ' Cleared only after a sub-report is attached, so exactly one record is produced.
        page2_1st = False

        eArgs.EOF = False
    End Sub

    Private Sub arWorkRep_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageStart
        cPage += 1
        Me.lblPAGE.Text = cPage.ToString
    End Sub

    Private Sub arWorkRep_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim sWKTitile As String = ""

        Me.PageSettings.PaperName = "A4"
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        Me.PageSettings.Margins.Top = DataDynamics.ActiveReports.ActiveReport.CmToInch(1.5!)
        Me.PageSettings.Margins.Left = DataDynamics.ActiveReports.ActiveReport.CmToInch(0.75!)
        Me.PageSettings.Margins.Right = DataDynamics.ActiveReports.ActiveReport.CmToInch(0.5!)
        Me.PageSettings.Margins.Bottom = DataDynamics.ActiveReports.ActiveReport.CmToInch(0.5!)

        '言語対応
        Select Case glbAppInfo.LANG
            ' Language 1 sets labels through setJText; every other language writes the Text
            ' property directly.
            Case 1
                setJText(Me.lblPrintDate, "作成日:" & Format(Now, glbAppOpt.strDATE_FMT), True, 0.5!)
                sWKTitile = "作業報告"
                setJText(Me.lblShipName, makeShipTitle(1), True, 0.5!)
                setJText(Me.lblCompany, GetCompanyName(), True, 0.5!)
            Case Else
                Me.lblPrintDate.Text = "Date :" & Format(Now, glbAppOpt.strDATE_FMT)
                sWKTitile = "Work Report"
                Me.lblShipName.Text = makeShipTitle(1)
                Me.lblCompany.Text = GetCompanyName()

        End Select
        Me.Document.Name = glbAppInfo.TITLE_L2 & " " & sWKTitile

        lblLorrora.Text = glbAppInfo.TITLE_L2
    End Sub

    Private Sub arWorkRep_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        SubReport1.Dispose()
        SubReport2.Dispose()
    End Sub
End Class
