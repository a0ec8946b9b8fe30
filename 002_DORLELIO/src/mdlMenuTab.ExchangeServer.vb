Option Strict Off
Option Explicit On

Imports System.IO

Partial Module mdlMenuTab

    ' 自動送受信の向き (chkServerInfo)
    Public Const DIRECTION_EXPORT As Integer = 0
    ''' <summary>
    ''' Only DIRECTION_EXPORT changes what chkServerInfo does; any other value, including
    ''' DIRECTION_IMPORT, just checks the root folder.
    ''' </summary>
    Public Const DIRECTION_IMPORT As Integer = 1

    ' The exchange server is the folder INI PATH/SERVER. Each side sends into its own subfolder
    ' (SBS for ships, HQS for the head office) and receives from the other side's one:
    '   <name>.cmx  the archive, <name>.txt  its notice, <name>.sts  the receiver's import result.
    ' <name> (the archive name without extension) is the SendID of the exporting side and the
    ' CODE_NO of the importing side.
    Private Function exchangeFolder(ByVal p_sysmode As Integer) As String
        ' An unset PATH/SERVER gives "", and every caller treats "" as meaning there is no
        ' exchange server.
        Dim root As String = GetINIValue("PATH", "SERVER", "")
        If root = "" Then Return ""
        ' HQ mode maps to HQS and every other mode maps to SBS. For example, root D:\X in HQ mode
        ' gives D:\X\HQS.
        Return root & "\" & IIf(p_sysmode = SYSTEM_MODE.SYS_MODE_HQ, "HQS", "SBS")
    End Function

    Private Function receiveFolder() As String
        ' This returns the other side's send folder. An HQ instance receives from SBS, and any
        ' other mode receives from HQS.
        Return exchangeFolder(IIf(glbAppInfo.SYSMODE = SYSTEM_MODE.SYS_MODE_HQ, SYSTEM_MODE.SYS_MODE_SBS, SYSTEM_MODE.SYS_MODE_HQ))
    End Function

    '-----------------------------------------------------------------------------------
    '   機能：自動送受信時、交換サーバー(INI PATH/SERVER)が使えるか確認する
    '   入力：p_auto 自動フラグ、p_direction DIRECTION_EXPORT/DIRECTION_IMPORT
    '   出力：True 続行可
    '-----------------------------------------------------------------------------------
    Public Function chkServerInfo(ByVal p_auto As Boolean, ByVal p_direction As Integer) As Boolean
        ' Manual runs skip the check entirely and always continue.
        If Not p_auto Then Return True
        Dim root As String = GetINIValue("PATH", "SERVER", "")
        ' Only an existing root counts, and this function never creates the root itself.
        If root <> "" AndAlso Directory.Exists(root) Then
            Try
                ' Only an export needs this side's own send folder, so it is created before
                ' sending. Directory.CreateDirectory does nothing if the folder already exists. An
                ' import only reads the other side's folder.
                If p_direction = DIRECTION_EXPORT Then Directory.CreateDirectory(exchangeFolder(glbAppInfo.SYSMODE))
                Return True
            Catch ex As Exception
                ' A failure to create the folder falls through to the same warning as a missing
                ' root.
                log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            End Try
        End If
        ' Every failing path ends here. The message is stored in glbMSG, logged and shown, and
        ' then False is returned.
        glbMSG = setIfLangText("The exchange server is not available. Please check 'PMSC.ini' (PATH/SERVER).", "交換サーバーに接続できません。PMSC.ini (PATH/SERVER) を確認してください。")
        log.WarnFormat("[MESSAGE] {0}", glbMSG)
        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
        Return False
    End Function

    '-----------------------------------------------------------------------------------
    '   機能：受信側の最新の未取込アーカイブを返す (無ければ "")
    '   入力：p_shipCode 船舶コード、p_dept 0:甲板部 1:機関部
    '   出力：p_code アーカイブ名 (RegistImportResult に渡す)
    '-----------------------------------------------------------------------------------
    Public Function getNewestInfo(ByVal p_shipCode As String, ByVal p_dept As Integer, ByRef p_code As String) As String
        Dim newest As FileInfo = Nothing
        Dim folder As String = receiveFolder()
        ' The sender side in the pattern is the opposite of this instance. A p_dept of 0 selects
        ' Deck and any other value selects Engine, giving for example PMSC_SBS_S01_Deck_*.cmx.
        Dim pattern As String = "PMSC_" & IIf(glbAppInfo.SYSMODE = SYSTEM_MODE.SYS_MODE_HQ, "SBS", "HQS") & "_" & p_shipCode & "_" & IIf(p_dept = 0, "Deck", "Engine") & "_*.cmx"
        ' p_code is cleared first so that callers see "" whenever no archive path is returned.
        p_code = ""
        If folder <> "" AndAlso Directory.Exists(folder) Then
            For Each f As FileInfo In New DirectoryInfo(folder).GetFiles(pattern)
                ' Files stamped later than now are skipped, so an archive with a skewed clock
                ' cannot hide the real newest one.
                If f.LastWriteTime > Now Then Continue For
                ' The comparison is strictly greater-than, so when two files share a timestamp the
                ' first one enumerated is kept.
                If newest Is Nothing OrElse f.LastWriteTime > newest.LastWriteTime Then newest = f
            Next
        End If
        ' Once the newest archive has a result (.sts), older ones are not taken any more.
        If newest Is Nothing OrElse File.Exists(folder & "\" & Path.GetFileNameWithoutExtension(newest.Name) & ".sts") Then Return ""
        ' The name without extension is the one RegistImportResult writes back as <name>.sts,
        ' which closes this archive for later calls. For example, PMSC_SBS_S01_Deck_x.cmx gives
        ' PMSC_SBS_S01_Deck_x.
        p_code = Path.GetFileNameWithoutExtension(newest.Name)
        Return folder & "\" & newest.Name
    End Function

    ' 取込待ちデータの有無 (メッセージ無し)
    Public Function checkImportDataNoMsg(ByVal p_shipCode As String) As Boolean
        ' Only the returned path matters here; the archive name is discarded. The department comes
        ' from glbAppInfo.INIT_DEPT.
        Return getNewestInfo(p_shipCode, glbAppInfo.INIT_DEPT, "") <> ""
    End Function

    ' 取込待ちデータの有無 (無ければメッセージ)
    Public Function checkImportData() As Boolean
        If checkImportDataNoMsg(glbAppInfo.SHIP_CODE) Then Return True
        glbMSG = setIfLangText("Import data was not found.", "インポートデータが見付かりません。")
        log.WarnFormat("[MESSAGE] {0}", glbMSG)
        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, CType(-1, MessageBoxDefaultButton))
        Return False
    End Function

    '-----------------------------------------------------------------------------------
    '   機能：取込結果を交換サーバーに登録する
    '   入力：p_code getNewestInfo のアーカイブ名、p_status 結果
    '-----------------------------------------------------------------------------------
    Public Function RegistImportResult(ByVal p_code As String, ByVal p_status As ExchangeDataAccessLib.DataStatus) As Boolean
        ' Without an archive name or a configured server there is nothing to write, so the
        ' function returns False without touching the disk.
        If p_code = "" OrElse receiveFolder() = "" Then Return False
        Try
            ' The file holds "<status name>,<timestamp>" and overwrites any earlier result.
            ' GetDataStatus on the sending side reads only the part before the first comma.
            File.WriteAllText(receiveFolder() & "\" & p_code & ".sts", p_status.ToString() & "," & Format(Now, "yyyy/MM/dd HH:mm:ss"))
            Return True
        Catch ex As Exception
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            WriteTraceLog("mdlMenuTab : RegistImportResult()", ex)
            Return False
        End Try
    End Function

    '-----------------------------------------------------------------------------------
    '   機能：送信済データ(SendID)の相手側での取込状況を返す
    '-----------------------------------------------------------------------------------
    Public Function GetDataStatus(ByVal p_sendId As Object, ByVal p_serial As Object) As String
        ' Results are looked up in this side's own send folder, because the receiver writes
        ' <SendID>.sts there next to the sent archive.
        Dim sendDir As String = exchangeFolder(glbAppInfo.SYSMODE)
        Dim sts As String = sendDir & "\" & DECODE_Str(p_sendId, 0) & ".sts"
        If sendDir = "" Then Return ""
        Try
            If File.Exists(sts) Then
                ' Only the first comma-separated field, the status name, is compared.
                Select Case File.ReadAllText(sts).Split(","c)(0)
                    ' STS_OK_IMPORT_SBS and UpdateInfo count as imported. Any other text,
                    ' including an empty file, reads as an import error.
                    Case ExchangeDataAccessLib.DataStatus.STS_OK_IMPORT_SBS.ToString(), ExchangeDataAccessLib.DataStatus.UpdateInfo.ToString()
                        Return setIfLangText("Imported", "取込済")
                    Case Else
                        Return setIfLangText("Import error", "取込エラー")
                End Select
            End If
            ' With no result yet, an archive that is still present means it was sent but not
            ' imported. When neither file exists, the function falls through to "".
            If File.Exists(sendDir & "\" & DECODE_Str(p_sendId, 0) & ".cmx") Then Return setIfLangText("Sent", "送信済")
        Catch ex As Exception
            ' Errors are logged together with the serial, and the status falls back to "".
            log.ErrorFormat("[MESSAGE] SERIAL={0} Exception occurred. Message :{1}", p_serial, ex.Message)
        End Try
        Return ""
    End Function

    '-----------------------------------------------------------------------------------
    '   機能：export.info を一時フォルダに作成する (アーカイブに同梱)
    '   出力：送信通知の文面
    '-----------------------------------------------------------------------------------
    Public Function SetExportInfo(ByVal p_date As Date) As String
        ' The Deck/Engine word matches the department word that getNewestInfo uses in its archive
        ' pattern.
        Dim dept As String = IIf(glbAppInfo.INIT_DEPT = 0, "Deck", "Engine")
        ' The lines use key=value form, and SYSMODE is written as its integer value. chkExportInfo
        ' on the receiving side reads only SYSMODE and SHIP_CODE.
        File.WriteAllLines(glbINIPATH & "\Temp\export.info", New String() {
            "SYSMODE=" & glbAppInfo.SYSMODE,
            "SHIP_CODE=" & glbAppInfo.SHIP_CODE,
            "DEPT=" & dept,
            "EXPORT_DATE=" & Format(p_date, "yyyy/MM/dd HH:mm:ss"),
            "PERIOD=" & Format(glbExpPeriodF, "yyyy/MM/dd") & "-" & Format(glbExpPeriodT, "yyyy/MM/dd"),
            "USER=" & glbAppInfo.USER})
        ' The returned text becomes the notice that ExportNotice saves as <SendID>.txt.
        Return setIfLangText(glbAppInfo.SHIP_CODE & " " & dept & " data exported on " & Format(p_date, "yyyy/MM/dd HH:mm") & " by " & glbAppInfo.USER & " (work period " & Format(glbExpPeriodF, glbAppOpt.strDATE_FMT) & " - " & Format(glbExpPeriodT, glbAppOpt.strDATE_FMT) & ").",
                             glbAppInfo.SHIP_CODE & " " & IIf(glbAppInfo.INIT_DEPT = 0, "甲板部", "機関部") & "のデータを " & Format(p_date, "yyyy/MM/dd HH:mm") & " に " & glbAppInfo.USER & " がエクスポートしました (作業期間 " & Format(glbExpPeriodF, glbAppOpt.strDATE_FMT) & " - " & Format(glbExpPeriodT, glbAppOpt.strDATE_FMT) & ")。")
    End Function

    '-----------------------------------------------------------------------------------
    '   機能：展開したアーカイブの export.info が相手側から当船宛てか確認する
    '-----------------------------------------------------------------------------------
    Public Function chkExportInfo(ByVal p_folder As String) As Boolean
        Dim info As String = p_folder & "\export.info"
        ' An archive that has no export.info is rejected.
        If Not File.Exists(info) Then Return False
        Dim sysmode As String = "", shipCode As String = ""
        For Each line As String In File.ReadAllLines(info)
            ' Substring(8) and Substring(10) strip exactly the prefixes "SYSMODE=" and
            ' "SHIP_CODE=". If a key appears more than once, the last line wins.
            If line.StartsWith("SYSMODE=") Then sysmode = line.Substring(8)
            If line.StartsWith("SHIP_CODE=") Then shipCode = line.Substring(10)
        Next
        If shipCode <> glbAppInfo.SHIP_CODE Then Return False
        ' Data is accepted only from the opposite side, meaning exactly one of the sender and this
        ' instance is HQ. For example, an HQ sender and an SBS receiver give True <> False, which
        ' is True, while HQ to HQ gives False.
        Return (sysmode = CStr(SYSTEM_MODE.SYS_MODE_HQ)) <> (glbAppInfo.SYSMODE = SYSTEM_MODE.SYS_MODE_HQ)
    End Function

    '-----------------------------------------------------------------------------------
    '   機能：自動エクスポートのアーカイブを交換サーバーへ送り、通知を置く。SendID を履歴に記録する
    '   入力：p_file アーカイブ、p_message 通知文、p_dir 自動出力フォルダ、p_sysmode 送信側
    '-----------------------------------------------------------------------------------
    Public Sub ExportNotice(ByVal p_file As String, ByVal p_message As String, ByVal p_dir As String, ByVal p_sysmode As Integer)
        Dim sendDir As String = exchangeFolder(p_sysmode)
        Dim sendId As String = Path.GetFileNameWithoutExtension(p_file)
        Dim cnn As Object = Nothing
        Dim cmd As Object = Nothing
        Try
            ' The notice is written to the local auto-output folder first and then copied, so a
            ' local copy stays behind.
            Dim notice As String = p_dir.TrimEnd("\"c) & "\" & sendId & ".txt"
            File.WriteAllText(notice, p_message)
            Directory.CreateDirectory(sendDir)
            ' Overwrite is on, so resending the same SendID replaces the earlier files on the
            ' server.
            File.Copy(p_file, sendDir & "\" & Path.GetFileName(p_file), True)
            ' The archive is copied before the notice, so a notice on the server means its archive
            ' is already there.
            File.Copy(notice, sendDir & "\" & sendId & ".txt", True)

            ' The export just written is the newest exported row of this ship and department.
            cnn = openDatabase(glbCNN_SHPDB)
            setCommandObj(cmd, cnn, "SELECT MAX(SERIAL) FROM T_WR_IMP_EXP_HISTORY WHERE COMPANY_ID=@COMPANY_ID AND SHIP_ID=@SHIP_ID AND DEPT_CODE=@DEPT_CODE AND EXPORT_FLAG=True;")
            cmd.Parameters.AddWithValue("@COMPANY_ID", glbCompanyID)
            cmd.Parameters.AddWithValue("@SHIP_ID", glbAppInfo.SHIP_ID)
            cmd.Parameters.AddWithValue("@DEPT_CODE", IIf(glbAppInfo.INIT_DEPT = 0, "D", "E"))
            Dim serial As Object = cmd.ExecuteScalar()
            ' A NULL result, meaning no export history row, leaves the SendID unrecorded without
            ' raising an error.
            If Not IsDBNull(serial) AndAlso serial IsNot Nothing Then
                setCommandObj(cmd, Nothing, "UPDATE T_WR_IMP_EXP_HISTORY SET SendID=@SendID WHERE SERIAL=@SERIAL;")
                ' The three SELECT parameters are removed so that only the two UPDATE parameters
                ' stay bound.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@SendID", sendId)
                cmd.Parameters.AddWithValue("@SERIAL", serial)
                log.InfoFormat("[DB] {0} SendID={1} SERIAL={2}", cmd.CommandText, sendId, serial)
                cmd.ExecuteNonQuery()
            End If
        Catch ex As Exception
            ' Any failing step stops the remaining steps. For example, if a copy fails, no SendID
            ' is recorded, and the caller only gets the message box.
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            WriteTraceLog("mdlMenuTab : ExportNotice()", ex)
            glbMSG = setIfLangText("The export file could not be sent to the exchange server.", "エクスポートファイルを交換サーバーへ送信できませんでした。")
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
        Finally
            ' The connection and the command are released on both the success path and the failure
            ' path.
            closeDatabase(cnn)
            subDispose(cmd)
        End Try
    End Sub

    ' インポート期間の確認 (dlgImportPeriod が glbImpPeriodF/T を設定)
    Public Function SetImportDate() As Boolean
        ' Only OK counts as confirmed; any other dialog result returns False.
        Return dlgImportPeriod.ShowDialog(frmMain) = DialogResult.OK
    End Function

    ' エクスポート期間の入力 (dlgExportPeriod が glbExpPeriodF/T を設定)
    Public Function SetExportDate() As Boolean
        Return dlgExportPeriod.ShowDialog(frmMain) = DialogResult.OK
    End Function

    '-----------------------------------------------------------------------------------
    '   機能：外部プログラムを起動し、終了まで p_owner を無効にして待つ。終了後 glbprocNo に応じて再表示
    '-----------------------------------------------------------------------------------
    Public Sub procStart(ByVal p_owner As Form, ByVal p_exe As String, ByVal p_args As String)
        ' A missing executable is treated as a settings error, so nothing is started and p_owner
        ' stays enabled.
        If Not File.Exists(p_exe) Then
            glbMSG = setIfLangText("Please check 'PMSC.ini'.", "PMSC.iniファイルが正しく設定されていません。")
            log.WarnFormat("[MESSAGE] {0} : {1}", glbMSG, p_exe)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CType(-1, MessageBoxDefaultButton))
            Exit Sub
        End If
        p_owner.Enabled = False
        Try
            Using p As Process = Process.Start(New ProcessStartInfo(p_exe, p_args) With {.WorkingDirectory = Path.GetDirectoryName(p_exe), .UseShellExecute = False})
                ' The loop waits in 100 ms slices and calls DoEvents in between, so the window
                ' keeps repainting while the owner is disabled.
                Do Until p.WaitForExit(100)
                    Application.DoEvents()
                Loop
            End Using
        Catch ex As Exception
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            WriteTraceLog("mdlMenuTab : procStart() " & p_exe, ex)
        Finally
            ' The owner is re-enabled in Finally, so a failed start does not leave it locked.
            p_owner.Enabled = True
        End Try

        ' マスタメンテナンス後はマスタ由来の表示を読み直す
        If glbprocNo = EnumProcNo.prcMasterMainte Then
            Call SetShipList()
            Call SetOverDueMark()
            Call SetAlertmark()
            Call SetImportDataMark()
            Call LoadCustomData()
        End If
        ' glbprocNo is reset whether or not a refresh ran, so a later call does not repeat the
        ' master refresh by mistake.
        glbprocNo = 0
    End Sub

End Module
