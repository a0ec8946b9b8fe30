Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Net
Imports log4net

''' <summary>
''' Uploads the chosen files (by default the export archives of INI PATH/EXP) by FTP to the server
''' set in PMSC.ini: section FTP, keys HOST, PORT (21), USER, PASS, DIR (remote folder).
''' </summary>
Public Class dlgFtpSend

    ''' <summary>
    ''' Each upload writes one Info line with the URL and the server's status reply, and each failed
    ''' one writes a Warn line with the error text.
    ''' </summary>
    Private Shared ReadOnly log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' The Load handler fills these three once and each uploadFile call reads them, so the server
    ''' stays as it was when the dialog opened, while USER and PASS are read again for every file.
    ''' </summary>
    Private m_Host As String
    Private m_Port As String
    Private m_Dir As String

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' ＵＩ文言設定
        If glbAppInfo.LANG = 1 Then
            ' Japanese texts are set only when LANG is 1; otherwise the designer texts stay.
            setJText(Me, "アップロード", True, 0)
            setJText(btnAdd, "追加", True, 0)
            setJText(btnRemove, "削除", True, 0)
            setJText(btnSend, "送信", True, 0)
            setJText(btnClose, "閉じる", True, 0)
        End If
    End Sub

    Private Sub dlgFtpSend_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        m_Host = GetINIValue("FTP", "HOST", "")
        m_Port = GetINIValue("FTP", "PORT", "")
        If m_Port = "" Then m_Port = "21"
        ' Spaces are trimmed first, then slashes at both ends, so " /in/exp/ " becomes "in/exp"
        ' and uploadFile can join it with exactly one slash on each side.
        m_Dir = Trim(GetINIValue("FTP", "DIR", "")).Trim("/"c)
        lblServer.Text = setIfLangText("Server : ", "サーバー : ") & "ftp://" & m_Host & ":" & m_Port & "/" & m_Dir
        lblStatus.Text = ""
        ' Send and Remove stay disabled until the list holds at least one file; Add and Remove
        ' keep both buttons in step with the list count.
        btnSend.Enabled = False
        btnRemove.Enabled = False
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        With OpenFileDialog1
            .Filter = "Export Files (*.cmx)|*.cmx|All Files (*.*)|*.*"
            .InitialDirectory = GetINIValue("PATH", "EXP", "")
            .FileName = ""
            ' Cancel returns before the button update, leaving the list and buttons unchanged.
            If .ShowDialog(Me) <> DialogResult.OK Then Return
            For Each fn As String In .FileNames
                ' Contains compares full path strings, so picking the same path again does not
                ' list it twice.
                If Not lstFiles.Items.Contains(fn) Then lstFiles.Items.Add(fn)
            Next
        End With
        btnSend.Enabled = (lstFiles.Items.Count > 0)
        btnRemove.Enabled = (lstFiles.Items.Count > 0)
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        ' The loop runs from the last selected index down, so each removal leaves the lower
        ' indices still to be removed unchanged; with rows 1 and 3 selected, row 3 goes first and
        ' row 1 is still row 1.
        For i As Integer = lstFiles.SelectedIndices.Count - 1 To 0 Step -1
            lstFiles.Items.RemoveAt(lstFiles.SelectedIndices(i))
        Next
        btnSend.Enabled = (lstFiles.Items.Count > 0)
        btnRemove.Enabled = (lstFiles.Items.Count > 0)
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        Dim fn As String
        Dim sent As Integer = 0

        ' Only the host is required; the port has a default, and an empty USER or PASS is passed
        ' on as it is.
        If m_Host = "" Then
            glbMSG = setIfLangText("The FTP server is not set in PMSC.ini.", "PMSC.iniにFTPサーバーが設定されていません。")
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Each file is removed from the list once it is on the server, so a failure leaves the rest to send again.
        Do While lstFiles.Items.Count > 0
            ' The loop always takes item 0, because each successful upload removes it below, so
            ' the loop ends when the list is empty or at the first failure.
            fn = lstFiles.Items(0)
            lblStatus.Text = Path.GetFileName(fn)
            ' Refresh repaints the label at once, as the loop runs on the UI thread without
            ' letting queued paint messages through.
            lblStatus.Refresh()
            Try
                uploadFile(fn)
            Catch ex As Exception
                log.WarnFormat("[MESSAGE] {0}", ex.Message)
                ' The cursor is reset before the message box, and Exit Do stops at the first
                ' failure, leaving the failed file and all files after it listed.
                Windows.Forms.Cursor.Current = Cursors.Default
                glbMSG = setIfLangText("The file could not be sent.", "ファイルを送信できませんでした。") & vbCrLf & Path.GetFileName(fn) & vbCrLf & ex.Message
                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Do
            End Try
            log.InfoFormat("[FTP] sent {0}", fn)
            lstFiles.Items.RemoveAt(0)
            sent += 1
        Loop
        Windows.Forms.Cursor.Current = Cursors.Default

        ' The count covers this click only: with five files listed and the third failing, it shows
        ' 2 and three files stay.
        lblStatus.Text = setIfLangText("Sent : ", "送信済み : ") & sent
        btnSend.Enabled = (lstFiles.Items.Count > 0)
        btnRemove.Enabled = (lstFiles.Items.Count > 0)
        ' The completion message appears only when every listed file was sent.
        If lstFiles.Items.Count = 0 Then
            glbMSG = setIfLangText("Upload completed.", "アップロードが完了しました。")
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub uploadFile(ByVal pFile As String)
        Dim url As String = "ftp://" & m_Host & ":" & m_Port & "/"
        If m_Dir <> "" Then url = url & m_Dir & "/"
        url = url & Uri.EscapeDataString(Path.GetFileName(pFile))

        Dim req As FtpWebRequest = CType(WebRequest.Create(New Uri(url)), FtpWebRequest)
        req.Method = WebRequestMethods.Ftp.UploadFile
        req.Credentials = New NetworkCredential(GetINIValue("FTP", "USER", ""), GetINIValue("FTP", "PASS", ""))
        ' Binary mode sends the bytes unchanged, and passive mode has the client open the data
        ' connection.
        req.UseBinary = True
        req.UsePassive = True
        ' The whole file is read into memory, and ContentLength is set to its byte count.
        Dim data() As Byte = File.ReadAllBytes(pFile)
        req.ContentLength = data.Length
        Using st As Stream = req.GetRequestStream()
            st.Write(data, 0, data.Length)
        End Using
        ' GetResponse waits for the server's reply after the data stream is closed; any exception
        ' raised here goes up to btnSend_Click, which keeps the file in the list.
        Using resp As FtpWebResponse = CType(req.GetResponse(), FtpWebResponse)
            log.InfoFormat("[FTP] {0} {1}", url, resp.StatusDescription)
        End Using
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
