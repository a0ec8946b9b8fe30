' Builds an ActiveReports subreport from unbound data, one detail row per work history entry, each
' with a ship side (SBS) and a head office side (HQS). ReportStart relabels the headings when the
' language setting is 1. It then calls MakeUnBoundData, which copies dates and comments from the
' first sheet of a spread grid on frmWorkRep, and attachment lists from its history manager, into
' the arField array. FetchData then hands out one arField record per call until arFCnt is reached.
' Detail_BeforePrint gives all eight cells in a row the same height.
Imports System.Math

Public Class arWorkRepSubTHistory
    
    ''' <summary>
    ''' One record per history row. Every value is held as a string, because FetchData copies each
    ''' member straight into the report field of the same name.
    ''' </summary>
    Private Structure S_AFLD
        Dim SBSINPUTDATE As String
        Dim SBSWORKDATE As String
        Dim SBSCOMMENT As String
        Dim SBSATTACHMENTS As String
        Dim HQSINPUTDATE As String
        Dim HQSNEXTDUEDATE As String
        Dim HQSCOMMENT As String
        Dim HQSATTACHMENTS As String

    End Structure

    ''' <summary>
    ''' cDataCnt is the index of the next record FetchData returns. arFCnt is the number of valid
    ''' records and is the limit on reads.
    ''' </summary>
    Private cDataCnt As Integer = 0
    Private arFCnt As Long
    Private arField() As S_AFLD

    ''' <summary>
    ''' Public flag that becomes True once FetchData has run out of records. MakeUnBoundData sets it
    ''' back to False.
    ''' </summary>
    Public P2_EOF As Boolean = False

    Private wH As Single

    Private Sub arWorkRepSubTHistory_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize
        ' データ フィールドの追加
        Me.Fields.Add("SBSINPUTDATE")
        ' These names must match the keys FetchData writes to.
        Me.Fields.Add("SBSWORKDATE")
        Me.Fields.Add("SBSCOMMENT")
        Me.Fields.Add("SBSATTACHMENTS")
        Me.Fields.Add("HQSINPUTDATE")
        Me.Fields.Add("HQSNEXTDUEDATE")
        Me.Fields.Add("HQSCOMMENT")
        Me.Fields.Add("HQSATTACHMENTS")
    End Sub

    Private Sub arWorkRepSubTHistory_FetchData(sender As Object, eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData
        ' With 3 histories, calls 1 to 3 return rows 0 to 2, and the fourth call ends the data.
        If cDataCnt >= arFCnt Then
            P2_EOF = True
            eArgs.EOF = True
            Exit Sub
        End If

        Me.Fields("SBSINPUTDATE").Value = arField(cDataCnt).SBSINPUTDATE
        Me.Fields("SBSWORKDATE").Value = arField(cDataCnt).SBSWORKDATE
        Me.Fields("SBSCOMMENT").Value = arField(cDataCnt).SBSCOMMENT
        Me.Fields("SBSATTACHMENTS").Value = arField(cDataCnt).SBSATTACHMENTS
        Me.Fields("HQSINPUTDATE").Value = arField(cDataCnt).HQSINPUTDATE
        Me.Fields("HQSNEXTDUEDATE").Value = arField(cDataCnt).HQSNEXTDUEDATE
        Me.Fields("HQSCOMMENT").Value = arField(cDataCnt).HQSCOMMENT
        Me.Fields("HQSATTACHMENTS").Value = arField(cDataCnt).HQSATTACHMENTS
        ' The index advances here so that the next call reads the following record.
        cDataCnt += 1
        eArgs.EOF = False
    End Sub

    Private Sub arWorkRepSubTHistory_PageStart(sender As Object, e As EventArgs) Handles Me.PageStart

    End Sub


    Private Sub arWorkRepSubTHistory_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' 言語処理
        Select Case glbAppInfo.LANG
            ' Only language 1 replaces the labels. Any other value keeps the labels set in the
            ' designer.
            Case 1
                setJText(lblSBS, "本船", True, 0.5!)
                setJText(lblDateSBS, "日付", True, 0.5!)
                setJText(lblInputDateSBS, "報告日", True, 0.5!)
                setJText(lblWorkDateSBS, "作業日", True, 0.5!)
                setJText(lblCommentSBS, "コメント", True, 0.5!)
                setJText(lblAttachmentSBS, "添付", True, 0.5!)

                setJText(lblHQS, "本社", True, 0.5!)
                setJText(lblDateHQS, "日付", True, 0.5!)
                setJText(lblInputDateHQS, "報告日", True, 0.5!)
                setJText(lblNextDueDateHQS, "次回期限日", True, 0.5!)
                setJText(lblCommentHQS, "コメント", True, 0.5!)
                setJText(lblAttachmentHQS, "添付", True, 0.5!)
        End Select

        ' Without this call arFCnt stays 0, and the first FetchData ends the report at once.
        MakeUnBoundData()
    End Sub

    Private Sub MakeUnBoundData()
        P2_EOF = False
        Dim idx As Integer

        ' Both sources are read with the same idx, so row n of the grid is paired with history n.
        ' Grid rows must therefore follow the order of the history list.
        Dim table = frmWorkRep.trhManager.GetHistories()
        Dim sp1 As FarPoint.Win.Spread.SheetView = frmWorkRep.sprCSP_TR2.Sheets(0)

        ' ReDim with Count creates Count+1 slots. The last slot is never filled or read, because
        ' arFCnt equals Count.
        ReDim arField(table.Count)
        arFCnt = table.Count
        For idx = 0 To table.Count - 1
            arField(idx).SBSINPUTDATE = sp1.GetValue(idx, 0)    ' 報告日
            arField(idx).SBSWORKDATE = sp1.GetValue(idx, 1)     ' 作業日
            arField(idx).SBSCOMMENT = sp1.GetValue(idx, 2)      ' ｺﾒﾝﾄ
            ' String.Join turns {"a.pdf","b.jpg"} into "a.pdf, b.jpg", and an empty list into an
            ' empty string.
            arField(idx).SBSATTACHMENTS = String.Join(", ", table(idx).sbs_attachments)

            ' The HQS values come from grid columns 4 to 6. Column 3 is not read.
            arField(idx).HQSINPUTDATE = sp1.GetValue(idx, 4)    ' 報告日
            arField(idx).HQSNEXTDUEDATE = sp1.GetValue(idx, 5)  ' 期限日
            arField(idx).HQSCOMMENT = sp1.GetValue(idx, 6)      ' ｺﾒﾝﾄ
            arField(idx).HQSATTACHMENTS = String.Join(", ", table(idx).hqs_attachments)
        Next

        sp1 = Nothing
    End Sub

    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint
        Dim ch As Single    ' コメント部の高さ
        Dim ah As Single    ' 添付部分の高さ

        ' The height is the tallest of the comment and attachment boxes. For example, comments of
        ' 0.4 and attachments of 0.6 give 0.6 to all eight boxes, so the row's cells line up.
        ch = Max(txtCommentSBS.Height, txtCommentHQS.Height)
        ah = Max(txtAttachmentSBS.Height, txtAttachmentHQS.Height)
        wH = Max(ch, ah)

        txtInputDateSBS.Height = wH
        txtWorkDateSBS.Height = wH
        txtCommentSBS.Height = wH
        txtAttachmentSBS.Height = wH
        txtInputDateHQS.Height = wH
        txtNextDueDateHQS.Height = wH
        txtCommentHQS.Height = wH
        txtAttachmentHQS.Height = wH
    End Sub
End Class
