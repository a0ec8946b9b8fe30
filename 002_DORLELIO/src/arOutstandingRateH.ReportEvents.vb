' Feeds an ActiveReports report with twelve-column outstanding-work history, pulling rows from the
' arField array through a cDataCnt cursor and a page counter shared across events. DataInitialize
' declares the unbound field names, and FetchData copies one arField entry into them per call
' until cDataCnt reaches arFCnt. ReportStart sets the landscape A4 page and language-dependent
' labels, then, only if MakeUnBoundData returns True, fills the twelve year/month headers and the
' footer totals and percentages from w_DDate, w_TotalCnt and w_TotalPln. PageStart numbers pages,
' and Detail.Format whitens every detail control.
Option Strict Off
Option Explicit On

Imports DataDynamics.ActiveReports

Partial Public Class arOutstandingRateH
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Given text only in the Japanese branch of ReportStart; in other languages it keeps its
    ''' designer text.
    ''' </summary>
    Private WithEvents lblNote As DataDynamics.ActiveReports.Label

    '   日付

    Private Sub arOutstandingRateH_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        'フィールドの設定
        Fields.Add("EQUIP_CODE")
        Fields.Add("ITEM_CODE")
        Fields.Add("ITEM_NAME")
        Fields.Add("INTERVAL")
        Fields.Add("UNIT")
        Fields.Add("DEPT")
        Fields.Add("PIC")
        Fields.Add("SMS")
        Fields.Add("WORK_PROC")
        Fields.Add("Worker_D")
        Fields.Add("Worker_S")
        Fields.Add("Worker_L")

        ' Adds CNT1..CNT12 and PLN1..PLN12 as one pair per column; FetchData fills them by the
        ' same names from the zero-based Cnt and Pln arrays.
        Dim wk_cnt As Integer
        For wk_cnt = 1 To 12
            Fields.Add("CNT" & CStr(wk_cnt))
            Fields.Add("PLN" & CStr(wk_cnt))
        Next
    End Sub

    Private Sub arOutstandingRateH_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData
        Dim wk_Cnt As Integer

        ' Ends the data once the cursor reaches arFCnt, so a count of zero yields a report with no
        ' detail rows.
        If cDataCnt >= arFCnt Then
            eArgs.EOF = True
            Exit Sub
        End If

        Fields("EQUIP_CODE").Value = arField(cDataCnt).ECode
        Fields("ITEM_CODE").Value = arField(cDataCnt).ICode
        Fields("ITEM_NAME").Value = arField(cDataCnt).Item
        Fields("INTERVAL").Value = arField(cDataCnt).Interval
        Fields("UNIT").Value = arField(cDataCnt).Unit
        Fields("DEPT").Value = arField(cDataCnt).Dept
        Fields("PIC").Value = arField(cDataCnt).Pic
        Fields("SMS").Value = arField(cDataCnt).SMS
        Fields("WORK_PROC").Value = arField(cDataCnt).WorkProc
        Fields("Worker_D").Value = arField(cDataCnt).WorkerD
        Fields("Worker_S").Value = arField(cDataCnt).WorkerS
        Fields("Worker_L").Value = arField(cDataCnt).WorkerL

        ' Column n reads array index n-1, so CNT1 takes Cnt(0) and PLN12 takes Pln(11).
        For wk_Cnt = 1 To 12
            Fields("CNT" & CStr(wk_Cnt)).Value = arField(cDataCnt).Cnt(wk_Cnt - 1)
            Fields("PLN" & CStr(wk_Cnt)).Value = arField(cDataCnt).Pln(wk_Cnt - 1)
        Next

        ' Advancing the cursor moves to the next row; without it the same row would be returned on
        ' every fetch and EOF would never be reached.
        cDataCnt = cDataCnt + 1

        eArgs.EOF = False
    End Sub

    Private Sub arOutstandingRateH_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageStart
        ' Increments from whatever value cPage already holds, so the label shows that count plus
        ' one on the first page.
        cPage += 1
        lblPAGE.Text = cPage.ToString

    End Sub

    Private Sub arOutstandingRateH_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Dim wk_Year As Integer

        '用紙サイズの設定

        PageSettings.PaperKind = Drawing.Printing.PaperKind.A4
        PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        PageSettings.Margins.Top = CmToInch(1.5)        '1.50(cm)
        PageSettings.Margins.Left = CmToInch(0.75)      '0.75(cm)
        PageSettings.Margins.Right = CmToInch(0.5)      '0.50(cm)
        PageSettings.Margins.Bottom = CmToInch(0.5)     '0.50(cm)


        '   日本語対応
        If glbAppInfo.LANG = 1 Then
            setJText(lblPrintDate, "作成日 : " & convDateStr(Now), True, 0.5)
            setJText(lblCode, "コード", True, 0.5)
            setJText(lblItem, "作業項目", True, 0.5)
            setJText(lblInterval, "作業間隔", True, 0.5)
            setJText(lblPIC, "担当", True, 0.5)
            setJText(lblWorkProc, "手順", True, 0.5)
            setJText(lblTotal, "合計", True, 0.5)
            setJText(lblOutstanding, "未実施作業", True, 0.5)
            setJText(lblPlanned, "計画された作業", True, 0.5)
            ' glbCritical = 1 selects the non-critical caption; any other value selects the
            ' critical one.
            setJText(lblHeader, "未実施作業履歴 " & IIf(glbCritical = 1, "(重要機器以外)", "(重要機器)"), True, 0.5)
            setJText(lblShipName, makeShipTitle(1), True, 0.5)
            setJText(lblCompany, GetCompanyName(), True, 0.5)
            setJText(lblNote, "左列:未実施作業 右列:計画された作業", True, 0.5)
        Else
            lblPrintDate.Text = "Date:" & convDateStr(Now)
            lblHeader.Text = "Outstanding Rate History " & IIf(glbCritical = 1, "(Non-Critical)", "(Critical)")
            lblShipName.Text = makeShipTitle(1)
            lblCompany.Text = GetCompanyName()
        End If
        '   レポート Name と Title がReportManager に表示される
        Me.Document.Name = glbAppInfo.TITLE_L2 & " " & lblHeader.Text
        lblLorrora.Text = glbAppInfo.TITLE_L2
        lblSMS.Text = glbAppOpt.strCatTitle

        If MakeUnBoundData() = True Then

            Dim lblYear As DataDynamics.ActiveReports.Label
            Dim wk_Label As DataDynamics.ActiveReports.TextBox
            Dim w_Year As String

            w_Year = ""
            For wk_Year = 1 To 12

                '   年の表示
                lblYear = PageHeader.Controls.Item("lblY" & CStr(wk_Year))
                ' w_Year starts empty, so column 1 always shows its year; later columns show a
                ' year only when the first four characters of their date differ from the previous
                ' shown year, and stay blank otherwise.
                If w_Year <> w_DDate(wk_Year - 1, 0).Substring(0, 4) Then
                    '   時系列が次の年に変わった時
                    w_Year = w_DDate(wk_Year - 1, 0).Substring(0, 4)
                    lblYear.Text = w_Year
                Else
                    '   時系列が同じ年の時
                    lblYear.Text = ""
                End If

                '   月の表示
                lblYear = PageHeader.Controls.Item("lblM" & CStr(wk_Year))
                If glbAppInfo.LANG = 1 Then
                    ' The empty text passed here is replaced on the next line, so only setJText's
                    ' other effects on the label remain.
                    setJText(lblYear, "", True, 0.5)
                End If
                ' Characters 5 and 6 of the date string are parsed as the month number passed to
                ' setIfLangMonthName.
                lblYear.Text = setIfLangMonthName(CInt(w_DDate(wk_Year - 1, 0).Substring(5, 2)))

                '   実績の表示
                wk_Label = PageFooter.Controls.Item("txtTC" & CStr(wk_Year))
                wk_Label.Text = w_TotalCnt(wk_Year - 1).ToString

                '   予定の表示
                wk_Label = PageFooter.Controls.Item("txtTP" & CStr(wk_Year))
                wk_Label.Text = w_TotalPln(wk_Year - 1).ToString

                '   パーセントの表示
                wk_Label = PageFooter.Controls.Item("txtPE" & CStr(wk_Year))
                ' A zero planned total shows 0.00 instead of dividing by zero.
                If w_TotalPln(wk_Year - 1) = 0 Then
                    wk_Label.Text = "0.00"
                Else
                    ' Actual over planned as a percentage, e.g. 3 done of 4 planned gives 0.75 *
                    ' 100, shown as 75.00.
                    wk_Label.Text = Format(CDbl(w_TotalCnt(wk_Year - 1) / w_TotalPln(wk_Year - 1)) * 100, "0.00")
                End If

            Next wk_Year
        End If


    End Sub


    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        Dim con As Object
        ' con is typed Object, so BackColor is set through late binding, which Option Strict Off
        ' permits; the loop runs for every detail row.
        For Each con In Detail.Controls
            con.BackColor = System.Drawing.Color.White
        Next

    End Sub

End Class
