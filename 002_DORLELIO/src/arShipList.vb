' Builds an unbound ship list report from the first sheet of a spread grid on the main form.
' ReportStart sets up an A4 portrait page and language-dependent labels, then copies every grid
' row into an array of records. FetchData passes one record to the report fields on each call
' until the count is reached, and PageStart numbers the pages. The copy must finish before
' fetching begins, because FetchData reads the array and count that MakeUnBoundData fills.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Public Class arShipList

    ''' <summary>
    ''' One grid row, with sheet columns 0 to 4 mapped in order to No, Name, Code, Deliv and CMark.
    ''' </summary>
    Private Structure S_AFLD
        Dim No As Integer
        Dim Name As String
        Dim Code As String
        Dim Deliv As Date
        Dim CMark As String
    End Structure

    ''' <summary>
    ''' Index of the next record FetchData returns; it advances by one for each row handed to the
    ''' report.
    ''' </summary>
    Private cDataCnt As Integer = 0
    Private cPage As Integer = 0
    ''' <summary>
    ''' Number of filled records; it stays 0 when the system mode matches neither grid, so the first
    ''' fetch reports EOF and the report has no rows.
    ''' </summary>
    Private arFCnt As Long
    Private arField() As S_AFLD


    Private Sub arShipList_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        Me.Fields.Add("No")
        Me.Fields.Add("SHIP'S NAME")
        Me.Fields.Add("CODE")
        Me.Fields.Add("DELIVERY DATE")
        Me.Fields.Add("C_OVERDUE")
    End Sub

    Private Sub arShipList_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles MyBase.FetchData
        ' With 3 rows, the calls with the counter at 0, 1 and 2 fill the fields, and the fourth
        ' call sets EOF.
        If cDataCnt >= arFCnt Then
            eArgs.EOF = True
            Exit Sub
        Else
            Me.Fields("No").Value = arField(cDataCnt).No
            Me.Fields("SHIP'S NAME").Value = arField(cDataCnt).Name
            Me.Fields("CODE").Value = arField(cDataCnt).Code
            Me.Fields("DELIVERY DATE").Value = arField(cDataCnt).Deliv
            Me.Fields("C_OVERDUE").Value = arField(cDataCnt).CMark
            cDataCnt += 1
            eArgs.EOF = False
        End If
    End Sub

    Private Sub arShipList_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.A4
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait

        Me.PageSettings.Margins.Top = CmToInch(0.5F)
        Me.PageSettings.Margins.Left = CmToInch(1.4F)
        Me.PageSettings.Margins.Right = CmToInch(0.1F)
        Me.PageSettings.Margins.Bottom = CmToInch(0.5F)

        ' Japanese text goes through setJText, while the other branch sets only the date, header
        ' and company, leaving the column labels as designed.
        Select Case glbAppInfo.LANG
            Case mdlCommon.enmLang.JAPANESE
                Me.lblPrintDate.Text = "作成日 : " & convDateStr(Now)

                setJText(Me.lblNmae, "船舶名称", True, 0.5F)
                setJText(Me.lblCode, "コード", True, 0.5F)
                setJText(Me.lblDeliv, "就航日", True, 0.5F)
                setJText(Me.txtName, "", True, 0.5F)
                setJText(Me.lblHeader, "船舶リスト", True, 0.5F)
                setJText(Me.lblCompany, GetCompanyName(), True, 0.5F)
            Case Else
                Me.lblPrintDate.Text = "Date : " & convDateStr(Now)
                Me.lblHeader.Text = "Ship List"
                Me.lblCompany.Text = GetCompanyName()
        End Select

        ' The document name uses the header text, so it follows the language chosen above.
        Me.Document.Name = glbAppInfo.TITLE_L2 & " " & Me.lblHeader.Text
        Me.lblAdmax.Text = glbAppInfo.TITLE_L2
        Me.txtDeliv.OutputFormat = glbAppOpt.strDATE_FMT

        Call MakeUnBoundData()                  'Un-Bound データの設定
    End Sub

    Private Sub arShipList_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PageStart
        cPage += 1
        Me.lblPAGE.Text = cPage.ToString
    End Sub

    Private Sub MakeUnBoundData()
        Dim fpObj As FarPoint.Win.Spread.FpSpread = Nothing
        Dim sptSheet As FarPoint.Win.Spread.SheetView
        Dim Idx As Integer

        Select Case glbAppInfo.SYSMODE
            Case mdlCommonTable.enmSYSMODE.SYSMODE_HQS
                fpObj = My.Forms.frmMain.sprSHIP_HQS
            Case mdlCommonTable.enmSYSMODE.SYSMODE_PICS
                fpObj = My.Forms.frmMain.sprSHIP_PICS
            Case Else
                Exit Sub
        End Select

        sptSheet = fpObj.Sheets(0)
        ' ReDim makes RowCount + 1 slots, but arFCnt limits fetching to the filled ones.
        ReDim arField(sptSheet.RowCount)
        arFCnt = sptSheet.RowCount
        For Idx = 0 To sptSheet.RowCount - 1
            arField(Idx).No = CInt(sptSheet.GetValue(Idx, 0))
            arField(Idx).Name = CStr(sptSheet.GetValue(Idx, 1))
            arField(Idx).Code = CStr(sptSheet.GetValue(Idx, 2))
            ' A cell value that cannot convert raises an exception that propagates out of
            ' ReportStart.
            arField(Idx).Deliv = CDate(sptSheet.GetValue(Idx, 3))
            arField(Idx).CMark = CStr(sptSheet.GetValue(Idx, 4))
        Next Idx

        sptSheet = Nothing

    End Sub

End Class
