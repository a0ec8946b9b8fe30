''' <summary>
''' Prints a work-history report as an unbound ActiveReports report whose rows are copied from the
''' first sheet of the main form's sprWH grid. ReportStart sets the A4 portrait page, the captions
''' in Japanese or English and the approval checkbox text. It then calls MakeUnBoundData to snapshot
''' the grid into the arField array. DataInitialize registers the field names, and FetchData fills
''' them from one array row per call, advancing cDataCnt until arFCnt rows are done. PageStart
''' numbers the pages through cPage, and Detail_BeforePrint resizes the approval checkbox on each
''' row.
''' </summary>
Public Class arWorkHistory
    ''' <summary>
    ''' Index of the next arField row that FetchData will feed; it starts at 0 and only ever grows.
    ''' </summary>
    Private cDataCnt As Integer = 0
    Private cPage As Integer = 0
    ''' <summary>
    ''' Number of real rows in arField, taken from the grid row count; FetchData stops here rather
    ''' than at the array length, which is one longer.
    ''' </summary>
    Private arFCnt As Long
    Private arField() As S_AFLD

    Private Structure S_AFLD
        Dim Flag As Boolean
        Dim Flag2 As Boolean
        Dim ECode As String
        Dim ICode As String
        Dim Name As String
        Dim DEPT As String
        Dim PIC As String
        Dim SMS As String
        Dim WorkDate As Date
        Dim Status As String    'real report_type
        Dim FileNo As String    'real file type
        Dim VoyNo As String
        ''' <summary>
        ''' DR, PR and CL feed the TEMP_REPAIR, PENDING_REPAIR and allPendingCleared report fields,
        ''' not fields of the same names.
        ''' </summary>
        Dim DR As Boolean
        Dim PR As Boolean
        Dim CL As Boolean
        Dim SC As Boolean
        Dim CC As Boolean
        Dim AT As Boolean
        Dim ATH As Boolean
    End Structure

    ''' <summary>
    ''' These names must match exactly the names FetchData writes through Me.Fields and the names
    ''' the report controls are bound to.
    ''' </summary>
    Private Sub arWorkHistory_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        Me.Fields.Add("FLAG")
        Me.Fields.Add("FLAG2")
        Me.Fields.Add("EQUIP_CODE")
        Me.Fields.Add("ITEM_CODE")
        Me.Fields.Add("ITEM_NAME")
        Me.Fields.Add("DEPT")
        Me.Fields.Add("PIC")
        Me.Fields.Add("SMS")
        Me.Fields.Add("WORK_DATE")
        Me.Fields.Add("REPORT_TYPE")
        Me.Fields.Add("FILE_NO")
        Me.Fields.Add("VOY_NO")
        Me.Fields.Add("TEMP_REPAIR")
        Me.Fields.Add("PENDING_REPAIR")
        Me.Fields.Add("allPendingCleared")
        Me.Fields.Add("SC")
        Me.Fields.Add("CC")
        Me.Fields.Add("AT")
        Me.Fields.Add("ATH")
    End Sub

    Private Sub arWorkHistory_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles MyBase.FetchData

        ' Ends the data stream once every copied row has been fed; with an empty grid arFCnt is 0,
        ' so the first call returns EOF and no detail rows print.
        If cDataCnt >= arFCnt Then
            eArgs.EOF = True
            Exit Sub
        End If

        Me.Fields("FLAG").Value = arField(cDataCnt).Flag
        Me.Fields("FLAG2").Value = arField(cDataCnt).Flag2
        Me.Fields("EQUIP_CODE").Value = arField(cDataCnt).ECode
        Me.Fields("ITEM_CODE").Value = arField(cDataCnt).ICode
        Me.Fields("ITEM_NAME").Value = arField(cDataCnt).Name
        Me.Fields("DEPT").Value = arField(cDataCnt).DEPT
        Me.Fields("PIC").Value = arField(cDataCnt).PIC
        Me.Fields("SMS").Value = arField(cDataCnt).SMS
        Me.Fields("WORK_DATE").Value = arField(cDataCnt).WorkDate
        Me.Fields("REPORT_TYPE").Value = arField(cDataCnt).Status
        Me.Fields("FILE_NO").Value = arField(cDataCnt).FileNo
        Me.Fields("VOY_NO").Value = arField(cDataCnt).VoyNo
        Me.Fields("TEMP_REPAIR").Value = arField(cDataCnt).DR
        Me.Fields("PENDING_REPAIR").Value = arField(cDataCnt).PR
        Me.Fields("allPendingCleared").Value = arField(cDataCnt).CL
        Me.Fields("SC").Value = arField(cDataCnt).SC
        Me.Fields("CC").Value = arField(cDataCnt).CC
        Me.Fields("AT").Value = arField(cDataCnt).AT
        Me.Fields("ATH").Value = arField(cDataCnt).ATH
        ' Advances after copying so the next call reads the following row; for example, with 3
        ' rows, calls 1 to 3 feed rows 0 to 2 and call 4 hits EOF.
        cDataCnt += 1

        eArgs.EOF = False
    End Sub

    Private Sub arWorkHistory_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PageStart
        ' Incremented before it is shown, so the first page prints as 1.
        cPage += 1
        lblPAGE.Text = cPage.ToString
    End Sub

    Private Sub arWorkHistory_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        'set margins
        Me.PageSettings.PaperKind = Drawing.Printing.PaperKind.A4
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait
        ' Margins are given in centimetres and converted because PageSettings takes inches; the
        ' right margin is only 0.1 cm.
        Me.PageSettings.Margins.Top = Me.CmToInch(0.5)
        Me.PageSettings.Margins.Left = Me.CmToInch(1)
        Me.PageSettings.Margins.Right = Me.CmToInch(0.1)
        Me.PageSettings.Margins.Bottom = Me.CmToInch(0.5)

        '---------------------------------------------------------
        'set HEADER
        '---------------------------------------------------------
        lblSMS.Text = glbAppOpt.strCatTitle

        'DATE
        If glbAppInfo.LANG = 1 Then
            lblPrintDate.Text = "作成日 : " & mdlCommon.convDateStr(Now)
            Select Case glbAppInfo.SYSMODE
                Case 0, 2  '0=ship's office
                    setJText(chkApproveT, "承認済み", True, 0.5)
                Case Else
                    ' In modes other than 0 and 2, option flag 17 equal to 1 switches the caption
                    ' to the two-stage confirmation wording.
                    If getOptionValue("OPTION_FLAG17") = 1 Then
                        setJText(chkApproveT, "確認済み(1st,2nd)", True, 0.5)
                    Else
                        setJText(chkApproveT, "確認済み", True, 0.5)
                    End If
            End Select

            'note
            Dim strNote As String = "DR:入渠修理  PR:未解決項目  CL:解決済項目  SC:本船からのコメント  CC:会社からのコメント  AT:添付ファイル(S:本船から C:会社から)"
            setJText(lblNote, strNote, True, 0.5)
            setJText(lblCode, "コード", True, 0.5)
            setJText(lblItem, "作業項目", True, 0.5)
            setJText(lblPIC, "担当", True, 0.5)
            setJText(lblWorkDate, "実施日", True, 0.5)
            setJText(lblStatus, "報告書種別", True, 0.5)
            setJText(lblFileNo, "ファイルNo", True, 0.5)
            setJText(lblVoyNo, "航海No", True, 0.5)

            setJText(lblHeader, "作業履歴", True, 0.5)
            setJText(lblShipName, mdlCommon.makeShipTitle(1), True, 0.5)
            setJText(lblCompany, mdlCommon.GetCompanyName, True, 0.5)

            'detail
            setJText(txtItemName, "", True, 0.5)
            ' Only the Japanese branch passes the detail text boxes through setJText with empty
            ' text; their content comes later from the bound fields.
            setJText(txtStatus, "", True, 0.5)
            setJText(txtFileNo, "", True, 0.5)
        Else
            lblPrintDate.Text = "Date : " & mdlCommon.convDateStr(Now)
            Select Case glbAppInfo.SYSMODE
                Case 0, 2  '0=ship's office
                    chkApproveT.Text = "Approved Report"
                Case Else
                    If getOptionValue("OPTION_FLAG17") = 1 Then
                        chkApproveT.Text = "Confirmed Report(1st,2nd)"
                    Else
                        chkApproveT.Text = "Confirmed Report"
                    End If
            End Select

            'note
            lblNote.Text = "DR:Docking Repair  PR:Pending for Repair  CL:All Pending Cleared  " & _
                    "SC:Ship's Comment  CC:Company's Comment  AT:Attachment(S:Ship's C:Company's)"

            lblHeader.Text = "Work History"
            lblShipName.Text = mdlCommon.makeShipTitle(1)
            lblCompany.Text = mdlCommon.GetCompanyName
        End If


        ' Relies on lblHeader.Text having been set above in whichever language branch ran.
        Me.Document.Name = glbAppInfo.TITLE_L2 & " " & lblHeader.Text
        lblLorrora.Text = glbAppInfo.TITLE_L2

        txtWorkDate.OutputFormat = glbAppOpt.strDATE_FMT


        Select Case glbAppInfo.SYSMODE
            Case 1
                ' chkConfirm2 shows only in mode 1 with flag 17 equal to 1. This is narrower than
                ' the condition that picks the "(1st,2nd)" caption, which also covers modes other
                ' than 0, 1 and 2.
                If getOptionValue("OPTION_FLAG17") = 1 Then
                    chkConfirm2.Visible = True
                Else
                    chkConfirm2.Visible = False
                End If
            Case Else
                chkConfirm2.Visible = False
        End Select

        '---------------------------------------------------------

        MakeUnBoundData()

    End Sub

    ''' <summary>
    ''' Copies the grid by column position, using columns 0 to 17 and then 19 for ATH; column 18 is
    ''' not read. ReportStart calls it last, so arField is full before the first FetchData call.
    ''' </summary>
    Private Sub MakeUnBoundData()

        'copy from spread
        Dim mSHEET As FarPoint.Win.Spread.SheetView
        mSHEET = frmMain.sprWH.Sheets(0)

        ' ReDim takes an upper bound, so the array gets RowCount + 1 slots. The last slot stays
        ' unused because arFCnt caps reads at RowCount; an empty sheet still yields one unused
        ' slot.
        ReDim arField(mSHEET.RowCount)

        arFCnt = mSHEET.RowCount

        For i As Integer = 0 To mSHEET.RowCount - 1

            arField(i).Flag = mSHEET.GetValue(i, 0)
            arField(i).Flag2 = mSHEET.GetValue(i, 1)
            arField(i).ECode = mSHEET.GetValue(i, 2)
            arField(i).ICode = mSHEET.GetValue(i, 3)
            arField(i).Name = mSHEET.GetValue(i, 4)
            arField(i).DEPT = mSHEET.GetValue(i, 5)
            ' PIC, SMS, FileNo and VoyNo pass through DECODE_Str with 0; the other cells are
            ' assigned with implicit conversion to each field's type.
            arField(i).PIC = DECODE_Str(mSHEET.GetValue(i, 6), 0)
            arField(i).SMS = DECODE_Str(mSHEET.GetValue(i, 7), 0)
            arField(i).WorkDate = mSHEET.GetValue(i, 8)
            arField(i).Status = mSHEET.GetValue(i, 9)
            arField(i).FileNo = DECODE_Str(mSHEET.GetValue(i, 10), 0)
            arField(i).VoyNo = DECODE_Str(mSHEET.GetValue(i, 11), 0)
            arField(i).DR = mSHEET.GetValue(i, 12)
            arField(i).PR = mSHEET.GetValue(i, 13)
            arField(i).CL = mSHEET.GetValue(i, 14)
            arField(i).SC = mSHEET.GetValue(i, 15)
            arField(i).CC = mSHEET.GetValue(i, 16)
            arField(i).AT = mSHEET.GetValue(i, 17)
            arField(i).ATH = mSHEET.GetValue(i, 19)
        Next i

        ' Drops only the local reference; the grid itself stays on the form.
        mSHEET = Nothing

    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        '< added 2013.4.5 DORLELIO UT-00008 ＰＭＳ改修(ＤＲ追加)
        Select Case glbAppInfo.SYSMODE
            Case 1
                ' On every detail row the approval checkbox is given the item-name box's height.
                ' The exception is mode 1 with flag 17 equal to 1, where it keeps its designed
                ' height; this is the same case in which chkConfirm2 is visible.
                If getOptionValue("OPTION_FLAG17") <> 1 Then chkApprove.Height = txtItemName.Height
            Case Else
                chkApprove.Height = txtItemName.Height
        End Select
        '>
    End Sub
End Class
