' Prints an equipment run-hours report from the first sheet of the run-hours spread grid on the
' main form. On ReportStart it sets an A4 portrait page and its margins, and writes the headings
' in English or Japanese according to the language setting. It then copies every grid row into an
' in-memory array. FetchData hands that array out one row per call as unbound fields. Before each
' detail row prints, the other text boxes are resized to the name box's height so the row stays
' even.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports FarPoint.Win.Spread

Public Class arEquipRunH
    Dim cDataCnt As Integer = 0
    Dim cPage As Integer = 0
    Dim arFCnt As Long
    ''' <summary>
    ''' Rows copied from the grid. arFCnt holds the real row count, and FetchData stops there, so
    ''' the extra element created by ReDim is never read.
    ''' </summary>
    Dim arField() As S_AFLD
    Dim wH As Single
    ''' <summary>
    ''' Zero means the base height is not yet captured. The first makeHeight call stores txtCode's
    ''' designed height here as the minimum row height.
    ''' </summary>
    Dim wBaseH As Single = 0
    Dim wE As String = "        "

    Private Structure S_AFLD 'セクション内固定項目
        Dim Code As String
        Dim Name As String
        Dim AverageH As Double
        Dim TotalH As Double
        Dim DiffTRH As Double
        Dim ExpectedH As Double
    End Structure

    Private Sub arEquipRunH_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize

        ' Declares the unbound fields that FetchData fills. The names must match the ones used
        ' there.
        Me.Fields.Add("EQUIP_CODE")
        Me.Fields.Add("EQUIPMENT")
        Me.Fields.Add("MONTH")
        Me.Fields.Add("TOTAL_RUN")
        Me.Fields.Add("DIFF_TRH")
        Me.Fields.Add("EXPECTED")

    End Sub
    Private Sub arEquipRunH_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData


        ' cDataCnt is the next row index. With 3 rows, calls return rows 0, 1 and 2, and the
        ' fourth call ends the report. With no rows, the first call ends it.
        If cDataCnt >= arFCnt Then
            eArgs.EOF = True
        Else
            Me.Fields("EQUIP_CODE").Value = arField(cDataCnt).Code
            Me.Fields("EQUIPMENT").Value = arField(cDataCnt).Name
            ' MONTH carries the average or previous-month hours from grid column 2, whichever the
            ' heading describes.
            Me.Fields("MONTH").Value = arField(cDataCnt).AverageH
            Me.Fields("TOTAL_RUN").Value = arField(cDataCnt).TotalH
            Me.Fields("DIFF_TRH").Value = arField(cDataCnt).DiffTRH
            Me.Fields("EXPECTED").Value = arField(cDataCnt).ExpectedH

            cDataCnt += 1
            eArgs.EOF = False
        End If

    End Sub
    Private Sub arEquipRunH_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageStart

        ' Counts pages from the start of the report for the page label.
        cPage += 1
        lblPAGE.Text = cPage.ToString
        wE = "       "
    End Sub
    Private Sub arEquipRunH_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        'ページ設定（Ａ4）
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.Orientation = PageOrientation.Portrait

        '上下左右マージン設定
        Me.PageSettings.Margins.Top = ActiveReport.CmToInch(0.5)
        Me.PageSettings.Margins.Left = ActiveReport.CmToInch(1.0)
        Me.PageSettings.Margins.Right = ActiveReport.CmToInch(0.1)
        Me.PageSettings.Margins.Bottom = ActiveReport.CmToInch(0.5)

        'ヘッダー（和文：英文　選択)
        If glbAppInfo.LANG = 0 Then
            lblPrintDate.Text = "Date : " & convDateStr(Now)
            lblUpdateOn.Text = "Total Run Hours Update On : " & convDateStr(frmMain.dtpUpdateon_ERH.Value)
            lblHeader.Text = "Equipment Run Hours"
            lblShipName.Text = makeShipTitle(1)
            lblCompany.Text = GetCompanyName()
            ' A non-zero option relabels this column as previous month's actual hours. Otherwise
            ' the designed English text stays.
            If getOptionValue("OPTION_FLAG4") <> "0" Then 'C14510対応
                lblAverageH.Text = "Actual" & ChrW(13) & ChrW(10) & "Run Hours" & ChrW(13) & ChrW(10) & "Prev. Month"
            End If
        Else
            ' Only the Japanese branch also rewrites the column headings.
            setJText(lblPrintDate, "作成日 : " & convDateStr(Now), True, 0.5)
            setJText(lblUpdateOn, "運転時間更新日 : " & convDateStr(frmMain.dtpUpdateon_ERH.Value), True, 0.5)
            setJText(lblCode, "コード", True, 0.5)
            setJText(lblName, "機器名称", True, 0.5)
            If getOptionValue("OPTION_FLAG4") <> "0" Then 'C14510対応
                setJText(lblAverageH, "前月実" & ChrW(13) & ChrW(10) & "運転時間", True, 0.5)
            Else
                setJText(lblAverageH, "月間平均" & ChrW(13) & ChrW(10) & "運転時間", True, 0.5)
            End If
            setJText(lblTotalH, "積算" & ChrW(13) & ChrW(10) & "運転時間", True, 0.5)
            setJText(lblDiffTRH, "作業報告との" & ChrW(13) & ChrW(10) & "積算運転時間" & ChrW(13) & ChrW(10) & "差分", True, 0.5)
            setJText(lblExpectedH, "次月予想" & ChrW(13) & ChrW(10) & "運転時間", True, 0.5)
            setJText(lblHeader, "機器運転時間", True, 0.5)
            setJText(lblShipName, makeShipTitle(1), True, 0.5)
            setJText(lblCompany, GetCompanyName(), True, 0.5)
            setJText(txtName, "", True, 0.5)
        End If

        ' Uses the header text, so it must run after either branch has set it.
        Me.Document.Name = glbAppInfo.TITLE_L2 & " " & lblHeader.Text
        lblAdmax.Text = glbAppInfo.TITLE_L2

        ' Loads the grid before the first FetchData call.
        Call MakeUnBoundData()

    End Sub
    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        makeHeight()
    End Sub
    Private Sub MakeUnBoundData()
        Dim cLoop As Integer
        Dim sV As SheetView = frmMain.sprERH.Sheets(0)

        ReDim arField(sV.RowCount)
        arFCnt = sV.RowCount

        For cLoop = 0 To sV.RowCount - 1
            arField(cLoop).Code = CStr(sV.GetValue(cLoop, 0))
            arField(cLoop).Name = CStr(sV.GetValue(cLoop, 1))
            ' Columns 2 to 5 must hold numbers. An empty cell becomes 0, and non-numeric text
            ' makes CDbl throw.
            arField(cLoop).AverageH = CDbl(sV.GetValue(cLoop, 2))
            arField(cLoop).TotalH = CDbl(sV.GetValue(cLoop, 3))
            arField(cLoop).DiffTRH = CDbl(sV.GetValue(cLoop, 4))
            arField(cLoop).ExpectedH = CDbl(sV.GetValue(cLoop, 5))
        Next cLoop
        sV = Nothing
    End Sub
    Private Sub makeHeight()
        wH = txtName.Height
        ' If txtCode's base is 0.2 and the name grows to 0.4, every box becomes 0.4. On the next
        ' row, a 0.2 name sets them back to 0.2. A name shorter than the base is raised to the
        ' base.
        If wBaseH = 0 Then wBaseH = txtCode.Height
        If wH < wBaseH Then wH = wBaseH
        If wH <> txtCode.Height Then
            txtCode.Height = wH
            txtAverageH.Height = wH
            txtTotalH.Height = wH
            txtDiffTRH.Height = wH
            txtExpectedH.Height = wH
        End If
    End Sub

End Class
