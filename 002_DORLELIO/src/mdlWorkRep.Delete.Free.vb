' Marks a work report as deleted by setting APPLICATION_FLAG to 'D', and first removes its
' attachment files from disk unless another report still lists them. deleteWorkReportSub_Free
' reads the report through its own connection opened from glbCNN_SHPDB. It then runs the update on
' the caller's connection inside the caller's transaction, so the caller decides whether to
' commit. File deletions are not part of that transaction and stay done even if it is rolled back.
' cancelWorkRep issues the same update on a separate connection with no transaction.
Option Strict Off
Option Explicit On

Imports System.Reflection
Imports System.IO

Partial Module mdlWorkRep

    '''********************************************************************************
    ''' <summary>フリーコードを選択時に作業報告を削除する</summary>
    ''' <param name="p_conn">(I ) データベース接続オブジェクト</param>
    ''' <param name="p_tran">(I ) データベーストランザクションオブジェクト</param>
    ''' <param name="pSerial">(I ) シリアル番号</param>>
    ''' <returns>True  :成功,False :失敗</returns>
    ''' <remarks>作業報告をを削除する(フリーコードの場合)</remarks>
    '''********************************************************************************
    Public Function deleteWorkReportSub_Free(ByRef p_conn As Object, _
                                             ByRef p_tran As Object, _
                                             ByVal pSerial As Long) As Boolean

        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)

        Dim ObjCNN As Object = Nothing
        Dim Com1 As Object = Nothing
        Dim COM2 As Object = Nothing
        Dim RS1 As Object = Nothing
        Dim strSQL As String
        Dim i As Short

        ' Only the read of M_REPORT uses this connection; the update below goes through p_conn.
        ObjCNN = mdlDBCtl.openDatabase(mdlCommonTable.glbCNN_SHPDB)

        ' データセット生成 
        Call mdlDBCtl.setCommandObj(Com1, ObjCNN, "")
        Call mdlDBCtl.setCommandObj(COM2, p_conn, "")

        ' Binding p_tran makes the update commit or roll back together with the caller's other
        ' work in that transaction.
        COM2.Transaction = p_tran

        Try

            '（作業報告削除）============================================================
            '（項目）　作業報告番号

            '作業報告処理済削除
            strSQL = "SELECT * FROM M_REPORT" _
                        & " WHERE REPORT_ID=" & pSerial & ";"
            Call mdlDBCtl.setCommandObj(Com1, Nothing, strSQL)
            RS1 = mdlDBCtl.setDataReader(Com1)

            ' With no matching row, no files are touched, but the flag update below still runs.
            If RS1.Read Then
                Dim WorkInfStr As String()

                '作成添付ファイル消去
                WorkInfStr = Split(DECODE_Str(RS1.Item("Attachment"), 0), ",")
                For i = 0 To WorkInfStr.Length - 1
                    If WorkInfStr(i) = "" Then Continue For
                    ' A file is deleted only when no other report still lists it.
                    If checkAttachment(WorkInfStr(i), pSerial) = False Then
                        ' The path is the attachment folder, a backslash and the stored name;
                        ' File.Delete raises no error when the file is already gone.
                        File.Delete(mdlCommonTable.glbAttachPATH & "\" & WorkInfStr(i))
                    End If
                Next i

                'HQS添付ファイル消去
                WorkInfStr = Split(DECODE_Str(RS1.Item("Attachment_HQS"), 0), ",")
                For i = 0 To WorkInfStr.Length - 1
                    If WorkInfStr(i) = "" Then Continue For
                    If checkAttachment(WorkInfStr(i), pSerial) = False Then
                        File.Delete(mdlCommonTable.glbAttachPATH & "\" & WorkInfStr(i))
                    End If
                Next i

                '承認添付消去
                If RS1.Item("CONFIRM_FLAG") Then
                    ' モバイル連携関連は削除処理を外す
                End If
            End If

            ' The reader is closed before the update runs, so the result set is finished with by
            ' the time the flag changes.
            mdlDBCtl.closeDataReader(RS1)

            '作業報告（表示削除）
            strSQL = "UPDATE M_REPORT SET" _
                    & " APPLICATION_FLAG='D'" _
                    & " WHERE REPORT_ID=" & pSerial & ";"
            Call mdlDBCtl.setCommandObj(COM2, Nothing, strSQL)
            log.InfoFormat("[DB] {0}", strSQL)
            COM2.ExecuteNonQuery()

            ' True is returned only after the update ran; any earlier exception, including one
            ' from a file deletion, skips the update.
            deleteWorkReportSub_Free = True

        Catch ex As Exception
            ' The exception is not rethrown, so the caller must check the False result to decide
            ' on rollback.
            log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
            Call WriteTraceLog("mdlWorkrep : deleteWorkReportSub_Free()", ex)
            deleteWorkReportSub_Free = False
        End Try

        ' Only the connection opened here is closed; p_conn and p_tran belong to the caller.
        Call mdlDBCtl.closeDatabase(ObjCNN)
        Call subDispose(RS1)
        Call subDispose(Com1)
        Call subDispose(COM2)

        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Function

    '（作業報告削除）============================================================

    '''********************************************************************************
    ''' <summary>作業報告削除のキャンセルを実行する</summary>
    ''' <param name="pSerial">(I ) シリアル番号</param>>
    ''' <remarks>作業報告削除のキャンセル実行</remarks>
    '''********************************************************************************
    Public Sub cancelWorkRep(ByRef pSerial As Long)

        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)

        Dim objCNN As Object = Nothing
        Dim objCom As Object = Nothing

        '作業報告（表示）
        Dim strSQL As String = "UPDATE M_REPORT SET APPLICATION_FLAG='D' WHERE REPORT_ID=" & pSerial & ";"
        ' This connection has no transaction, so the update takes effect as soon as it executes.
        objCNN = mdlDBCtl.openDatabase(mdlCommonTable.glbCNN_SHPDB)
        ' There is no Catch, so a failure reaches the caller, while Finally still closes the
        ' connection and disposes the command.
        Try
            mdlDBCtl.setCommandObj(objCom, objCNN, strSQL)
            log.InfoFormat("[DB] {0}", strSQL)
            objCom.ExecuteNonQuery()
        Finally
            Call mdlDBCtl.closeDatabase(objCNN)

            Call subDispose(objCom)
        End Try
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

End Module
