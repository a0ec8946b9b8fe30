Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports FarPoint.Win.Spread
Partial Module mdlWorkRep

    Public Sub deleteWorkReport()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)

        Dim wkDB, wkTR As Object
        Dim intCurRange As Integer
        Dim gridRangeList() As FarPoint.Win.Spread.Model.CellRange = Nothing
        Dim startRowIdx As Integer
        Dim i As Integer
        Dim tmpAutoSID As Long
        Dim strORG_CD As String
        Dim strSTF_CD As String
        Dim dtWORKDATE As Date
        Dim flgENDTIME_EDIT As Boolean
        Dim flgSTAFFTIME_EDIT As Boolean
        Dim flgOT_EDIT As Boolean

        Dim valREP_TYPE As Object
        Dim delCheckSheets As New List(Of String)
        strORG_CD = ""
        strSTF_CD = ""

        gridRangeList = frmMain.sprWH.Sheets(0).GetSelections()
        ' Here we need to start a transaction
        wkDB = openDatabase(glbCNN_SHPDB)

        If (glbAppInfo.DB_TYPE = 0) Then
            wkTR = wkDB.BeginTransaction(IsolationLevel.ReadUncommitted)
        Else
            wkTR = wkDB.BeginTransaction()
        End If

        With frmMain.sprWH.Sheets(0)
            ' With an empty selection no row is touched and an empty transaction is committed.
            For intCurRange = 0 To gridRangeList.Count - 1
                ' what is the actual range of rows we need to delete
                startRowIdx = gridRangeList(intCurRange).Row

                For i = 0 To gridRangeList(intCurRange).RowCount - 1
                    ' We could use the RemoveRows() method of the spread object
                    ' However, if we also have other sheets that are connected to this sheet, then some complicated operations to
                    ' will have to be carried out but we can't do it automatically, the developer has to do that
                    Call GetOrgCode((.GetValue(startRowIdx + i, 2)), (.GetValue(startRowIdx + i, 3)), strORG_CD, strSTF_CD)
                    tmpAutoSID = .GetValue(startRowIdx + i, 21)
                    dtWORKDATE = CDate(.GetValue(startRowIdx + i, 8))
                    flgENDTIME_EDIT = CBool(.GetValue(startRowIdx + i, 14))
                    flgSTAFFTIME_EDIT = CBool(.GetValue(startRowIdx + i, 12))
                    flgOT_EDIT = CBool(.GetValue(startRowIdx + i, 13))

                    glbMSG = "[Code] : " & .GetValue(startRowIdx + i, 2) & " " & .GetValue(startRowIdx + i, 3) & " [Date] : " & Format(dtWORKDATE, glbAppOpt.strDATE_FMT) & vbNewLine & vbNewLine
                    glbMSG &= setIfLangText("Are you sure to delete this report data?", "この作業レポートを削除してもよろしいですか？")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)

                    If (gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Question, CType(-1, MessageBoxDefaultButton)) = DialogResult.Yes) Then
                        log.WarnFormat("[UI] Click Yes")

                        ' Set per confirmed row; the exit path resets it if a delete fails.
                        frmMain.Cursor = Cursors.WaitCursor

                        valREP_TYPE = frmMain.sprWH.Sheets(0).Cells(startRowIdx + i, 9).Value
                        ' An empty type, or the Trouble and Postpone labels in either UI language,
                        ' goes through the full delete with the edit flags. Every other type uses
                        ' the free-form delete, which needs only the SID.
                        If (valREP_TYPE = "" OrElse valREP_TYPE = "Trouble" OrElse valREP_TYPE = "Postpone" OrElse valREP_TYPE = "故障修理" OrElse valREP_TYPE = "延伸作業") Then
                            If deleteWorkReportSub(wkDB, wkTR, tmpAutoSID, strORG_CD, strSTF_CD, dtWORKDATE, flgENDTIME_EDIT, flgSTAFFTIME_EDIT, flgOT_EDIT) Then
                                'OK
                            Else
                                GoTo RollbackAndExit
                            End If
                        Else
                            If deleteWorkReportSub_Free(wkDB, wkTR, tmpAutoSID) Then

                            Else
                                GoTo RollbackAndExit
                            End If
                        End If

                        ''PDF OR OFFICE
                        Select Case glbAppInfo.SYSMODE
                            Case 0
                                If getOptionValue("OPTION_FLAG10") > 0 Then
                                    ' Files named by the row's codes and SID with any suffix are
                                    ' removed after the commit. For example, ORG "A1", STF "S2",
                                    ' SID 15 gives "A1-S2_15-*.*".
                                    delCheckSheets.Add(strORG_CD & "-" & strSTF_CD & "_" & CStr(tmpAutoSID) & "-*" & ".*")
                                End If
                        End Select

                        frmMain.Cursor = Cursors.Default
                    Else
                        log.WarnFormat("[UI] Click No")
                    End If
                Next i
            Next intCurRange
        End With
        ' end the whole tran
        Call wkTR.Commit()
        For Each delCheckSheet As String In delCheckSheets
            subDeleteFile(glbCheckSPATH, delCheckSheet)
        Next
CommitAndExit:
        frmMain.Cursor = Cursors.Default
        closeDatabase(wkDB)

        log.DebugFormat("[TRACE] Return {0} : {1}", 1, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        Exit Sub
' Undoes every delete made so far in this run, including rows already confirmed. It then jumps to
' the shared exit only to reset the cursor and close the connection; Commit is not called again.
RollbackAndExit:
        Call wkTR.Rollback()
        GoTo CommitAndExit
    End Sub

End Module
