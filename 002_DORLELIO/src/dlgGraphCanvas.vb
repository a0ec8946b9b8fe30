Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread

''' <summary>
''' Draws the outstanding-rate chart (non-critical and critical rate in %, one point per month row
''' of frmMain's outstanding sheet) on chartPR, whose image arImpExpHistoryOS prints.
''' glbChart: 1 = ship modes (SBS/PICS sheet), 2 = HQS sheet.
''' </summary>
Public Class dlgGraphCanvas

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        Call drawChart()
    End Sub

    Private Sub drawChart()
        Dim sheet As SheetView
        Dim r As Integer

        If glbChart = 2 Then
            sheet = frmMain.sprIEHOS_HQS.Sheets(0)
        ElseIf glbAppInfo.SYSMODE = 2 Then
            sheet = frmMain.sprIEHOS_PICS.Sheets(0)
        Else
            sheet = frmMain.sprIEHOS_SBS.Sheets(0)
        End If

        With chartPR.ChartGroups(0).ChartData
            .SeriesList(0).Label = setIfLangText("Non-Critical", "重要機器以外")
            .SeriesList(1).Label = setIfLangText("Critical", "重要機器")
            .SeriesList(0).X.Clear()
            .SeriesList(0).Y.Clear()
            .SeriesList(1).X.Clear()
            .SeriesList(1).Y.Clear()
            ' Rows 2-14 hold the months as on the menu page; the first empty row ends the data.
            For r = 2 To Math.Min(14, sheet.RowCount - 1)
                If DECODE_Str(sheet.GetValue(r, 0), 0) = "" Then Exit For
                .SeriesList(0).X.Add(r - 1)
                .SeriesList(0).Y.Add(NULLToZERO(sheet.GetValue(r, 4)) * 100)
                .SeriesList(1).X.Add(r - 1)
                .SeriesList(1).Y.Add(NULLToZERO(sheet.GetValue(r, 7)) * 100)
            Next
        End With
    End Sub
End Class
