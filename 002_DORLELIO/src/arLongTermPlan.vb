' Prints the rows of the first sheet of frmMain.sprLTP as an A4 landscape, unbound report, with
' header captions and legend text taken from labels and option buttons on frmMain. At report start
' the page and labels are laid out for the current language. MakeUnBoundData then copies every
' sheet row into the private arField array and the twelve month captions into lblM1 to lblM12, and
' the report is cancelled if the sheet has no column header rows. DataInitialize registers the
' field names, and FetchData hands out one arField entry per call, advancing cDataCnt until it
' reaches arFCnt. Detail_Format then colours the overdue cell of each printed row from its SMS
' text and its POST flag.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Public Class arLongTermPlan

    ''' <summary>
    ''' Index of the next arField entry FetchData will emit; it only grows, so each report instance
    ''' hands its rows out once.
    ''' </summary>
    Private cDataCnt As Integer = 0
    ''' <summary>
    ''' Page counter shown in lblPAGE; PageStart raises it before writing it, so the first page
    ''' reads 1.
    ''' </summary>
    Private cPage As Integer = 0

    ''' <summary>
    ''' Number of arField entries actually filled by MakeUnBoundData; FetchData stops here rather
    ''' than at the array bound, which is one larger than the sheet row count.
    ''' </summary>
    Private arFCnt As Long
    Private arField() As S_AFLD
    ''' <summary>
    ''' Holds the values of one sheet row in the shape of the report fields; Pln keeps the month
    ''' cells and Post records whether the overdue cell was drawn in blue.
    ''' </summary>
    Private Structure S_AFLD
        Public AppFlag As String
        Public ECode As String
        Public ICode As String
        Public Item As String
        Public WorkProc As Boolean
        Public Dept As String
        Public Pic As String
        Public SMS As String
        Public WorkerD As Boolean
        Public WorkerS As Boolean
        Public WorkerL As Boolean
        Public Interval As String
        Public Unit As String
        Public Last As String
        Public Due As String
        Public Ov As String
        Public Pln() As String
        Public Post As String
    End Structure

    ''' <summary>
    ''' Read once when the report object is created; Detail_Format searches each row's SMS text for
    ''' this code.
    ''' </summary>
    Private m_SMSC As String = getCriticalCode()

    ''' <summary>
    ''' Each name added here must match a name FetchData writes to; the loop adds P1 to P12, one per
    ''' month column.
    ''' </summary>
    Private Sub arLongTermPlan_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        Me.Fields.Add("APP_FLAG")
        Me.Fields.Add("EQUIP_CODE")
        Me.Fields.Add("ITEM_CODE")
        Me.Fields.Add("ITEM_NAME")
        Me.Fields.Add("WORK_PROC")
        Me.Fields.Add("DEPT")
        Me.Fields.Add("PIC")
        Me.Fields.Add("SMS")
        Me.Fields.Add("Worker_D")
        Me.Fields.Add("Worker_S")
        Me.Fields.Add("Worker_L")
        Me.Fields.Add("INTERVAL")
        Me.Fields.Add("UNIT")
        Me.Fields.Add("LAST_DATE")
        Me.Fields.Add("DUE_DATE")
        Me.Fields.Add("OD")
        For iCnt As Integer = 1 To 12
            Me.Fields.Add("P" & iCnt)
        Next
        Me.Fields.Add("POST")
    End Sub

    ''' <summary>
    ''' Each call copies arField(cDataCnt) into the fields and moves on. With three sheet rows
    ''' arFCnt is 3, the calls with cDataCnt 0, 1 and 2 emit rows, and the fourth call sets EOF,
    ''' ending the detail section.
    ''' </summary>
    Private Sub arLongTermPlan_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData
        If cDataCnt >= arFCnt Then
            eArgs.EOF = True
            Exit Sub
        End If

        Me.Fields("APP_FLAG").Value = arField(cDataCnt).AppFlag
        Me.Fields("EQUIP_CODE").Value = arField(cDataCnt).ECode
        Me.Fields("ITEM_CODE").Value = arField(cDataCnt).ICode
        Me.Fields("ITEM_NAME").Value = arField(cDataCnt).Item
        Me.Fields("WORK_PROC").Value = arField(cDataCnt).WorkProc
        Me.Fields("DEPT").Value = arField(cDataCnt).Dept
        Me.Fields("PIC").Value = arField(cDataCnt).Pic
        Me.Fields("SMS").Value = arField(cDataCnt).SMS
        Me.Fields("Worker_D").Value = arField(cDataCnt).WorkerD
        Me.Fields("Worker_S").Value = arField(cDataCnt).WorkerS
        Me.Fields("Worker_L").Value = arField(cDataCnt).WorkerL
        Me.Fields("INTERVAL").Value = arField(cDataCnt).Interval
        Me.Fields("UNIT").Value = arField(cDataCnt).Unit
        Me.Fields("LAST_DATE").Value = arField(cDataCnt).Last
        Me.Fields("DUE_DATE").Value = arField(cDataCnt).Due
        Me.Fields("OD").Value = arField(cDataCnt).Ov
        ' Field P1 takes Pln(0), which came from sheet column 16, so field P(n) holds column 15 +
        ' n.
        For iCnt As Integer = 1 To 12
            Me.Fields("P" & iCnt).Value = arField(cDataCnt).Pln(iCnt - 1)
        Next
        Me.Fields("POST").Value = arField(cDataCnt).Post

        cDataCnt += 1
        eArgs.EOF = False
    End Sub

    ''' <summary>
    ''' Numbers pages by counting PageStart events.
    ''' </summary>
    Private Sub arLongTermPlan_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageStart
        cPage += 1
        lblPAGE.Text = cPage.ToString()
    End Sub

    ''' <summary>
    ''' Sets paper, margins and every caption before loading the data; the header caption must be
    ''' final before Document.Name is built from it.
    ''' </summary>
    Private Sub arLongTermPlan_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Me.PageSettings.PaperKind = Printing.PaperKind.A4
        Me.PageSettings.Orientation = PageOrientation.Landscape

        ' Margins
        Me.PageSettings.Margins.Top = Me.CmToInch(1.5)
        Me.PageSettings.Margins.Left = Me.CmToInch(0.7)
        Me.PageSettings.Margins.Right = Me.CmToInch(0.5)
        Me.PageSettings.Margins.Bottom = Me.CmToInch(0.5)

        lblSMS.Text = glbAppOpt.strCatTitle

        Dim strHead As String
        ' LANG 1 sets Japanese captions through setJText and repositions the legend labels; any
        ' other value writes English text straight to the labels and shifts the update and
        ' approval labels 0.5 cm right.
        Select Case glbAppInfo.LANG
            Case 1
                ' 作成日
                setJText(lblPrintDate, "作成日 : " & convDateStr(Now), True, 0.5)
                ' コード
                setJText(lblCode, "コード", True, 0.5)
                ' 作業項目
                setJText(lblItem, "作業項目", True, 0.5)
                ' 作業間隔
                setJText(lblInterval, "作業間隔", True, 0.5)
                ' 担当
                setJText(lblPIC, "担当", True, 0.5)
                ' 手順
                setJText(lblWorkProc, "手順", True, 0.5)
                ' 前回作業日
                setJText(lblLAST, "前回作業日", True, 0.5)
                ' 実施期日
                setJText(lblDUE, "実施期日", True, 0.5)

                ' 更新者
                setJText(lblUpdate, frmMain.lblUpdateByT_LTP.Text, True, 0.5)
                ' 承認者
                setJText(lblApprove, frmMain.lblApprovedByT_LTP.Text, True, 0.5)
                ' 更新日
                setJText(lblUpdateOn, frmMain.lblUpdateOnT_LTP.Text, True, 0.5)
                ' 承認日
                setJText(lblApproveOn, frmMain.lblApprovedOnT_LTP.Text, True, 0.5)

                ' 作業完成日マーク
                lblWDMark.Left = CmToInch(17.9)
                ' 作業完成日
                lblWCM.Left = CmToInch(18.3)
                lblWCM.Width = CmToInch(1.8)
                lblWCM.Text = frmMain.lblWCD_LTP.Text
                ' 実施期日マーク
                lblDueMark.Left = CmToInch(20.2)
                ' 実施期日
                lblDueM.Left = CmToInch(20.6)
                lblDueM.Width = CmToInch(2.6)
                lblDueM.Text = frmMain.lblDD_LTP.Text
                ' 過期日超過
                lvlODMark.Left = CmToInch(23.3)
                lvlOD.Left = CmToInch(23.7)
                lvlOD.Width = CmToInch(1.5)
                lvlOD.Text = frmMain.lblOD_LTP.Text
                ' 期日延期マーク
                lblPPMark.Left = CmToInch(25.3)
                lblPP.Left = CmToInch(25.7)
                lblPP.Width = CmToInch(2.3)
                lblPP.Text = frmMain.lblPOST_LTP.Text

                ' Plan
                strHead = "作業計画"
                ' The period suffix follows the first checked option on frmMain; when none of the
                ' three tested options is checked, the 12-year caption is used.
                If frmMain.opt1Y_LTP.Checked = True Then
                    strHead &= " (1年)"
                ElseIf frmMain.optNext1Y_LTP.Checked Then
                    strHead &= " (来年)"
                ElseIf frmMain.opt6Y_LTP.Checked Then
                    strHead &= " (6年)"
                Else
                    strHead &= " (12年)"
                End If
                setJText(lblHeader, strHead, True, 0.5)
                ' 船名
                setJText(lblShipName, makeShipTitle(1), True, 0.5)

                ' 会社名
                setJText(lblCompany, GetCompanyName(), True, 0.5)

                ' Clears the month captions through setJText; MakeUnBoundData fills their text
                ' later.
                Dim i As Long
                For i = 0 To 11
                    setJText(CType(Me.PageHeader.Controls("lblM" & (i + 1)), DataDynamics.ActiveReports.Label), "", True, 0.5)
                Next i

                setJText(txtItemName, "", True, 0.5)
            Case Else
                ' 作成日
                lblPrintDate.Text = "Date : " & convDateStr(Now)
                ' 更新者
                lblUpdate.Left += CmToInch(0.5)
                lblUpdateBy.Left += CmToInch(0.5)
                ' 承認者
                lblApprove.Left += CmToInch(0.5)
                lblApproveBy.Left += CmToInch(0.5)

                ' PLan
                strHead = "Original Plan"
                ' Same period choice as the Japanese branch, with English wording.
                If frmMain.opt1Y_LTP.Checked = True Then
                    strHead &= " (1 Year)"
                ElseIf frmMain.optNext1Y_LTP.Checked Then
                    strHead &= " (Next 1 Year)"
                ElseIf frmMain.opt6Y_LTP.Checked Then
                    strHead &= " (6 Years)"
                Else
                    strHead &= " (12 Years)"
                End If
                lblHeader.Text = strHead
                ' 船名
                lblShipName.Text = makeShipTitle(1)

                lblCompany.Text = GetCompanyName()

        End Select

        ' Built after the Select so it uses the final header caption for either language.
        Me.Document.Name = glbAppInfo.TITLE_L2 & " " & lblHeader.Text

        lblAdmax.Text = glbAppInfo.TITLE_L2
        ' The footer keeps the application title unless option flag 17 is 1, SYSMODE is 1 and the
        ' original-plan footer text is not empty.
        If getOptionValue("OPTION_FLAG17") = 1 Then
            Select Case glbAppInfo.SYSMODE
                Case 1
                    If String.IsNullOrEmpty(glbFooterTxtOriginalPlan) = False Then
                        lblAdmax.Text = glbFooterTxtOriginalPlan
                    End If

            End Select
        End If

        ' Names and dates come from frmMain for both languages, after the per-language layout.
        lblUpdateBy.Text = frmMain.lblUpdatedBy_LTP.Text
        lblApproveBy.Text = frmMain.lblApplovedBy_LTP.Text
        lblUpdateDate.Text = frmMain.lblUpdatedOn_LTP.Text
        lblApproveDate.Text = frmMain.lblApplovedOn_LTP.Text

        ' False means the sheet had no column header rows; cancelling stops the report before any
        ' data is fetched.
        If MakeUnBoundData() = False Then
            Me.Cancel()
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Runs for each detail row after its fields are bound. Every control is first reset to white
    ''' so a colour set for an earlier row does not carry over.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim o As Object
        For Each o In Me.Detail.Controls
            o.BackColor = Color.White
            ' The overdue cell turns light pink only when the row's SMS text contains m_SMSC and
            ' its overdue text equals the legend mark in lvlODMark.
            If o.Equals(txtOD) Then
                If txtSMS.Text.IndexOf(m_SMSC) >= 0 And txtOD.Text = lvlODMark.Text Then txtOD.BackColor = Color.LightPink
            End If
        Next o
        ' POST "1" means the source cell was blue, so the overdue text prints blue; any other
        ' value prints red.
        If txtPOST.Text = "1" Then
            txtOD.ForeColor = Color.Blue
        Else
            txtOD.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Copies the first sheet of frmMain.sprLTP into arField and its header month captions into
    ''' lblM1 to lblM12. Returns False only when the column header has no rows, in which case
    ''' arField is left as it was.
    ''' </summary>
    Private Function MakeUnBoundData() As Boolean
        With frmMain.sprLTP.Sheets(0)
            Dim row As Long
            Dim i As Integer

            With .ColumnHeader
                If .RowCount = 0 Then
                    Return False
                End If

                ' Column header row 0, columns 16 to 27, holds the month captions; lblM1 gets
                ' column 16.
                For row = 0 To 11
                    CType(Me.PageHeader.Controls("lblM" & (row + 1)), DataDynamics.ActiveReports.Label).Text = .Cells(0, 16 + row).Value
                Next row
            End With

            ' 最終データ位置取得
            With frmMain.sprLTP.Sheets(0)
                ' Resetting the count and the array makes a repeated call refill from the start.
                arFCnt = 0
                ' Sized RowCount + 1 because VB array bounds are inclusive; arFCnt, not the array
                ' length, marks how many entries are valid.
                ReDim arField(.RowCount)
                For row = 0 To .RowCount - 1
                    ' Columns 0 to 15 map one to one onto the row members; some pass through
                    ' DECODE_Str or DECODE_Date first, the rest are stored as GetValue returns
                    ' them.
                    arField(arFCnt).AppFlag = DECODE_Str(.GetValue(row, 0), 0)
                    arField(arFCnt).ECode = .GetValue(row, 1)

                    arField(arFCnt).ICode = .GetValue(row, 2)
                    arField(arFCnt).Item = .GetValue(row, 3)
                    ' Columns 4 and 8 to 10 go into Boolean members, so their cell values must
                    ' convert to Boolean.
                    arField(arFCnt).WorkProc = .GetValue(row, 4)
                    arField(arFCnt).Dept = .GetValue(row, 5)
                    arField(arFCnt).Pic = DECODE_Str(.GetValue(row, 6), 0)
                    arField(arFCnt).SMS = DECODE_Str(.GetValue(row, 7), 0)

                    arField(arFCnt).WorkerD = .GetValue(row, 8)
                    arField(arFCnt).WorkerS = .GetValue(row, 9)
                    arField(arFCnt).WorkerL = .GetValue(row, 10)

                    arField(arFCnt).Interval = DECODE_Str(.GetValue(row, 11), 0)
                    arField(arFCnt).Unit = DECODE_Str(.GetValue(row, 12), 0)

                    arField(arFCnt).Last = DECODE_Date(.GetValue(row, 13), 6)
                    arField(arFCnt).Due = DECODE_Date(.GetValue(row, 14), 6)
                    arField(arFCnt).Ov = .GetValue(row, 15)

                    ' Post is read from the overdue cell's fore colour rather than its value;
                    ' Detail_Format turns it back into blue or red text.
                    If .Cells(row, 15).ForeColor = Color.Blue Then
                        arField(arFCnt).Post = "1"
                    Else
                        arField(arFCnt).Post = "0"
                    End If


                    ' Calendar by month
                    ReDim arField(arFCnt).Pln(12)
                    ' Month cells are copied as displayed text from columns 16 to 27; Pln is sized
                    ' 0 to 12, of which indexes 0 to 11 are used.
                    For i = 0 To 11
                        arField(arFCnt).Pln(i) = .Cells(row, 16 + i).Text
                    Next i
                    ' Advances once per sheet row, so every sheet row becomes one report row in
                    ' the same order.
                    arFCnt += 1
                Next row
            End With
        End With

        Return True
    End Function

End Class
