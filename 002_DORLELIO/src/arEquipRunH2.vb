' Prints an equipment run-hours list on A4 portrait pages from the rows of the first sheet of the
' main form's run-hours grid. ReportStart sets the page layout and the labels in English or
' Japanese, then copies each grid row into the arField array. FetchData then hands the report one
' array entry per call until the stored row count is reached. PageStart numbers the pages, and
' before each detail row prints, the value cells are resized to the name cell's height.
Imports DataDynamics.ActiveReports
Public Class arEquipRunH2
    ''' <summary>
    ''' Index of the next arField entry FetchData will return; it only rises, by one per fetched
    ''' row.
    ''' </summary>
    Dim cDataCnt As Integer = 0
    Dim cPage As Integer = 0
    ''' <summary>
    ''' Number of rows to print, set from the grid's row count in MakeUnBoundData.
    ''' </summary>
    Dim arFCnt As Long
    Dim arField() As S_AFLD
    Dim wH As Single
    Dim wE As String = "        "

    Private Structure S_AFLD
        Dim Code As String
        Dim Name As String
        Dim ActualH As Double
        Dim TotalH As Double
        Dim DiffTRH As Double
        Dim ExpectedH As Double
        Dim Rate As Double
    End Structure

    Private Sub arEquipRunH_DataInitialize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        ' These names must match the ones FetchData fills; MONTH carries the previous month's
        ' actual hours (ActualH).
        Me.Fields.Add("EQUIP_CODE")
        Me.Fields.Add("EQUIPMENT")
        Me.Fields.Add("MONTH")
        Me.Fields.Add("TOTAL_RUN")
        Me.Fields.Add("DIFF_TRH")
        Me.Fields.Add("EXPECTED")
        Me.Fields.Add("RATE")
    End Sub

    Private Sub arEquipRunH_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData
        ' Ends the data once every copied row has been returned: with 3 rows, the fourth call sets
        ' EOF, and with an empty grid the first call does.
        If cDataCnt >= arFCnt Then
            eArgs.EOF = True
            Exit Sub
        End If

        Me.Fields("EQUIP_CODE").Value = arField(cDataCnt).Code
        Me.Fields("EQUIPMENT").Value = arField(cDataCnt).Name
        Me.Fields("MONTH").Value = arField(cDataCnt).ActualH
        Me.Fields("TOTAL_RUN").Value = arField(cDataCnt).TotalH
        Me.Fields("DIFF_TRH").Value = arField(cDataCnt).DiffTRH
        Me.Fields("EXPECTED").Value = arField(cDataCnt).ExpectedH
        Me.Fields("RATE").Value = arField(cDataCnt).Rate

        ' Advancing only after the fields are filled makes the next call return the next row.
        cDataCnt += 1
        eArgs.EOF = False
    End Sub

    Private Sub arEquipRunH_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageStart
        ' The counter starts at 0, so the first page shows 1.
        cPage += 1
        lblPAGE.Text = cPage.ToString

        wE = "        "

    End Sub

    ''' <summary>
    ''' Copying the grid at the end of this handler fills arField and arFCnt, which FetchData reads.
    ''' </summary>
    Private Sub arEquipRunH_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait
        Me.PageSettings.Margins.Top = ActiveReport.CmToInch(0.5)
        Me.PageSettings.Margins.Left = ActiveReport.CmToInch(1.0)
        Me.PageSettings.Margins.Right = ActiveReport.CmToInch(0.1)
        Me.PageSettings.Margins.Bottom = ActiveReport.CmToInch(0.5)

        ' Only the Japanese branch relabels the column headers; the English branch keeps the
        ' layout's own captions.
        If glbAppInfo.LANG = PUB.SLNG.ENGLISH Then
            lblPrintDate.Text = "Date : " & convDateStr(Now)
            lblUpdateOn.Text = "Total Run Hours Update On : " & convDateStr(frmMain.dtpUpdateon_ERH.Value)
            lblHeader.Text = "Equipment Run Hours"
            lblShipName.Text = makeShipTitle(1)
            lblCompany.Text() = GetCompanyName()

        Else
            setJText(lblPrintDate, "作成日 : " & convDateStr(Now), True, 0.5)
            setJText(lblUpdateOn, "運転時間更新日 : " & convDateStr(frmMain.dtpUpdateon_ERH.Value), True, 0.5)

            setJText(lblCode, "コード", True, 0.5)
            setJText(lblName, "機器名称", True, 0.5)
            setJText(lblActualH, "前月実" & vbCrLf & _
                                "運転時間", True, 0.5)
            setJText(lblTotalH, "積算" & vbCrLf & _
                               "運転時間", True, 0.5)
            setJText(lblDiffTRH, "作業報告との" & vbCrLf & _
                                   "積算運転時間" & vbCrLf & _
                                   "差分", True, 0.5)
            setJText(lblExpectedH, "次月予想" & vbCrLf & _
                                  "運転時間", True, 0.5)
            setJText(lblExpectedV, "値", True, 0.5)
            setJText(lblExpectedR, "レート (%)", True, 0.5)

            setJText(lblHeader, "機器運転時間", True, 0.5)
            setJText(lblShipName, makeShipTitle(1), True, 0.5)
            setJText(lblCompany, GetCompanyName(), True, 0.5)

            setJText(txtName, "", True, 0.5)

        End If

        ' Runs after both branches, so it uses the header text set by whichever language applied.
        Me.Document.Name = glbAppInfo.TITLE_L2 & " " & lblHeader.Text
        lblAdmax.Text = glbAppInfo.TITLE_L2
        ' Mirrors the main form's rate checkbox into the report.
        chkRate.Checked = frmMain.chkRate.Checked

        '印刷するデータを作成
        MakeUnBoundData()

    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        makeHeight()
    End Sub
    '-------------------------------------------------------------------------------
    '　機能：帳票データを作成する
    '　引数：なし
    '　戻値：なし
    '-------------------------------------------------------------------------------
    Private Sub MakeUnBoundData()
        ' Fills arField from the grid by column position: columns 0 to 4 give code, name, actual,
        ' total and difference, column 5 is not read, and columns 6 and 7 give expected hours and
        ' rate.
        Dim I As Integer
        Dim cntRow As Long
        Dim sv As FarPoint.Win.Spread.SheetView

        sv = frmMain.sprERH.Sheets(0)
        cntRow = sv.RowCount
        ' ReDim with upper bound cntRow gives cntRow + 1 slots, for example 10 rows give indexes 0
        ' to 10; FetchData stops at arFCnt, so the last slot is never printed.
        ReDim arField(cntRow)
        arFCnt = cntRow

        For I = 0 To sv.RowCount - 1
            arField(I).Code = sv.GetValue(I, 0)
            arField(I).Name = sv.GetValue(I, 1)
            ' Cell values are assigned into Double fields, so these cells must hold values that
            ' convert to numbers.
            arField(I).ActualH = sv.GetValue(I, 2)
            arField(I).TotalH = sv.GetValue(I, 3)
            arField(I).DiffTRH = sv.GetValue(I, 4)
            arField(I).ExpectedH = sv.GetValue(I, 6)
            arField(I).Rate = sv.GetValue(I, 7)

        Next
        sv = Nothing
    End Sub

    ''' <summary>
    ''' txtName may grow to fit a long name. Stretching the other cells to its height keeps the row
    ''' borders aligned. Cells follow its height on every row, so they also shrink back.
    ''' </summary>
    Private Sub makeHeight()
        ' Runs from Detail.BeforePrint for each row, so each row's cells take that row's name
        ' height.
        wH = txtName.Height
        ' Comparing with txtCode alone is enough because all six cells are always set together.
        If wH <> txtCode.Height Then
            txtCode.Height = wH
            txtActualH.Height = wH
            txtDiffTRH.Height = wH
            txtExpectedH.Height = wH
            txtTotalH.Height = wH
            txtRunRate.Height = wH
        End If
    End Sub

End Class
