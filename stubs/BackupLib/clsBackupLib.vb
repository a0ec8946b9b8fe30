' Stand-in for the maker's BackupLib (not in the tree): backs up the program's MySQL/MariaDB databases and its
' settings file (PMSC.ini) to a folder the user picks, or restores such a backup, handing on to mysqldump / mysql.
Imports System.IO

Namespace Global.BackupLib

    Public Class clsBackupLib
        Public pSysType As Integer
        Public pLANG As Short
        Public pAppPath As String = ""
        Public pApptitle As String = ""
        Public pINIPath As String = ""
        Public pDBPath As String = ""
        Public pCompanyID As Integer
        Public pCompanyCODE As String = ""
        Public pShipCode As String = ""

        Private Const INI_FILE As String = "PMSC.ini"
        Private Const DUMP_FILE As String = "backup.sql"

        Private Function T(ByVal en As String, ByVal jp As String) As String
            Return If(pLANG = 1, jp, en)
        End Function

        ' Asks backup or restore, then the folder, then runs it and tells the result.
        Public Sub RunBackup(ByVal owner As Form)
            Dim ans As DialogResult = MessageBox.Show(owner,
                T("Yes: back up the database and settings" & vbCrLf & "No: restore a backup",
                  "はい: データベースと設定をバックアップします" & vbCrLf & "いいえ: バックアップから復元します"),
                pApptitle, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If ans = DialogResult.Cancel Then Exit Sub

            Using dlg As New FolderBrowserDialog()
                dlg.Description = If(ans = DialogResult.Yes, T("Folder to save the backup in", "バックアップ先フォルダ"),
                                                             T("Backup folder to restore", "復元するバックアップフォルダ"))
                If dlg.ShowDialog(owner) <> DialogResult.OK Then Exit Sub
                If ans = DialogResult.Yes Then
                    Dim dest As String = Backup(dlg.SelectedPath)
                    MessageBox.Show(owner, T("Backup finished.", "バックアップが完了しました。") & vbCrLf & dest, pApptitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    If MessageBox.Show(owner, T("The current data will be replaced. Continue?", "現在のデータは置き換えられます。よろしいですか？"),
                                       pApptitle, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) <> DialogResult.OK Then Exit Sub
                    Restore(dlg.SelectedPath)
                    MessageBox.Show(owner, T("Restore finished. Please restart the program.", "復元が完了しました。プログラムを再起動してください。"), pApptitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Sub

        ' Writes <folder>\<title>_<company>[_<ship>]_yyyyMMddHHmmss\ holding backup.sql and PMSC.ini; returns that folder.
        Public Function Backup(ByVal folder As String) As String
            Dim name As String = If(pApptitle = "", "Backup", pApptitle) & "_" & pCompanyCODE & If(pShipCode <> "", "_" & pShipCode, "") & "_" & Now.ToString("yyyyMMddHHmmss")
            For Each c As Char In Path.GetInvalidFileNameChars()
                name = name.Replace(c, "_"c)
            Next
            Dim dbs As String = String.Join(" ", Databases())
            Dim dest As String = Path.Combine(folder, name)
            Directory.CreateDirectory(dest)
            RunTool("mysqldump", "--single-transaction --routines --databases " & dbs & " --result-file=""" & Path.Combine(dest, DUMP_FILE) & """", Nothing)
            File.Copy(IniFile(), Path.Combine(dest, INI_FILE), True)
            Return dest
        End Function

        ' Loads backup.sql of the folder into the server and puts its PMSC.ini back.
        Public Sub Restore(ByVal folder As String)
            Dim dump As String = Path.Combine(folder, DUMP_FILE)
            If Not File.Exists(dump) Then Throw New FileNotFoundException(T("No backup in this folder.", "このフォルダにバックアップがありません。"), dump)
            RunTool("mysql", "", dump)
            If File.Exists(Path.Combine(folder, INI_FILE)) Then File.Copy(Path.Combine(folder, INI_FILE), IniFile(), True)
        End Sub

        Private Function IniFile() As String
            If pINIPath.EndsWith(".ini", StringComparison.OrdinalIgnoreCase) Then Return pINIPath
            Return Path.Combine(pINIPath, INI_FILE)
        End Function

        ' Reads key of section from the settings file ("" when absent).
        Private Function IniValue(ByVal section As String, ByVal key As String) As String
            Dim cur As String = ""
            For Each raw As String In File.ReadAllLines(IniFile(), Text.Encoding.Default)
                Dim line As String = raw.Trim()
                If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                    cur = line.Substring(1, line.Length - 2).Trim()
                ElseIf String.Equals(cur, section, StringComparison.OrdinalIgnoreCase) AndAlso line.Contains("=") Then
                    Dim p As Integer = line.IndexOf("="c)
                    If String.Equals(line.Substring(0, p).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return line.Substring(p + 1).Trim()
                End If
            Next
            Return ""
        End Function

        Private Function Databases() As String()
            Dim sysDb As String = IniValue("DB", "SYSDB")
            Dim shpDb As String = IniValue("DB", "SHPDB")
            Return {If(sysDb = "", "admax_db", sysDb), If(shpDb = "", "dorlelio_db", shpDb)}
        End Function

        ' Runs the server's client tool with the connection from [DB] MYSQL_DS/MYSQL_PORT/MYSQL_UID/MYSQL_PWD; input is fed from a file.
        Private Sub RunTool(ByVal tool As String, ByVal args As String, ByVal inputFile As String)
            Dim host As String = IniValue("DB", "MYSQL_DS")
            Dim port As String = IniValue("DB", "MYSQL_PORT")
            Dim psi As New ProcessStartInfo(tool)
            psi.Arguments = "--host=" & If(host = "", "127.0.0.1", host) & If(port <> "", " --port=" & port, "") &
                            " --user=" & IniValue("DB", "MYSQL_UID") & " --default-character-set=utf8mb4 " & args
            psi.EnvironmentVariables("MYSQL_PWD") = IniValue("DB", "MYSQL_PWD")
            psi.UseShellExecute = False
            psi.CreateNoWindow = True
            psi.RedirectStandardError = True
            psi.RedirectStandardInput = inputFile IsNot Nothing
            Using p As Process = Process.Start(psi)
                Dim errTask = p.StandardError.ReadToEndAsync()
                If inputFile IsNot Nothing Then
                    Using r As New StreamReader(inputFile)
                        Dim buf(65535) As Char
                        Dim n As Integer = r.Read(buf, 0, buf.Length)
                        While n > 0
                            p.StandardInput.Write(buf, 0, n)
                            n = r.Read(buf, 0, buf.Length)
                        End While
                    End Using
                    p.StandardInput.Close()
                End If
                p.WaitForExit()
                If p.ExitCode <> 0 Then Throw New ApplicationException(tool & " failed (" & p.ExitCode & "): " & errTask.Result)
            End Using
        End Sub
    End Class

End Namespace
