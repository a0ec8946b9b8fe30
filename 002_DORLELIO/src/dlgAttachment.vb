' Shows a work report's file attachments in a dialog, and lets the user open, add and remove them.
' The list box mirrors a shared string array (attachList) with cmnItemMax slots, and each named
' file is stored under attachFolder. dispAttachList fills the box from the array on load. Every
' add or delete changes the box first and then calls updateAttachment to write it back. Opening
' copies the stored file to a read-only copy under glbINIPATH\Temp and launches it through
' WScript.Shell. Subclasses change the list, folder, edit rule and file removal through the
' overridable members.
Imports System.IO
Imports System.Reflection
Imports log4net
Imports DORLELIO.My

Public Class dlgAttachment
    Private Shared ReadOnly log As ILog = LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)
    ''' <summary>
    ''' Option flag value read in the constructor; any nonzero value raises the limit to 10 and adds
    ''' the sound-file filter in btnAdd_Click.
    ''' </summary>
    Private cmnShinkou As Short = 0
    ''' <summary>
    ''' Upper bound on list entries, and also the number of array slots that dispAttachList reads
    ''' and updateAttachment writes.
    ''' </summary>
    Protected cmnItemMax As Short = 5
    '------------------------------------------------------------------------------
    ' dlgAttachment_HQS: the head office's list (cmnAttachment_HQS, files in glbAttachPATH\HQS), edited in HQS mode;
    ' dlgAttachmentWP overrides the list, the folder and the edit rule for the work procedure.
    Private ReadOnly Property isHQS As Boolean
        Get
            ' TypeOf is also true for any type derived from dlgAttachment_HQS.
            Return TypeOf Me Is dlgAttachment_HQS
        End Get
    End Property
    Private ReadOnly Property attachList As String()
        Get
            ' Returns the array itself rather than a copy, so the slot writes in updateAttachment
            ' change the shared list.
            Return If(isHQS, cmnAttachment_HQS, cmnAttachment)
        End Get
    End Property
    Protected Overridable ReadOnly Property attachFolder As String
        Get
            ' The path always ends with a separator so that callers append the bare file name
            ' directly, e.g. glbAttachPATH "C:\A" gives "C:\A\HQS\x.pdf" in HQS mode.
            Return glbAttachPATH & If(isHQS, "\HQS\", "\")
        End Get
    End Property
    '------------------------------------------------------------------------------
    Public Sub New()
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        cmnShinkou = getOptionValue("OPTION_FLAG11")

        ' LANG 1 replaces every caption with Japanese text; other languages keep the designer
        ' captions except for the label, which changes when the limit is 10.
        If glbAppInfo.LANG = 1 Then
            Me.Text = "添付ファイル"
            Call setJText(btnAdd, "追加")
            Call setJText(btnDelete, "削除")
            Call setJText(btnRefer, "参照")
            Call setJText(btnClose, "閉じる")
            If cmnShinkou = 0 Then
                Call setJText(lblAttachment, "添付ファイルリスト(最大5件)")
            Else
                Call setJText(lblAttachment, "添付ファイルリスト(最大10件)")
                cmnItemMax = 10
            End If
            Call setJText(lblNote, "使用中のPCにインストールされているアプリケーションソフトの有無により選択されたファイルを開くことができない場合があります。")
        Else
            If cmnShinkou <> 0 Then
                lblAttachment.Text = "Attached file list (Max.10)"
                cmnItemMax = 10
            End If
        End If

        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

    '------------------------------------------------------------------------------
    Private Sub dlgAttachment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)

        '当初Hide
        btnAdd.Visible = False
        btnDelete.Visible = False

        Call dispAttachList()

        ' dispAttachList has just selected the last entry; this moves the selection back so the
        ' dialog opens on the first entry.
        If lstAttachment.Items.Count > 0 Then
            lstAttachment.SelectedIndex = 0
        End If
        If lstAttachment.Items.Count > 0 Then
            btnRefer.Enabled = True
        Else
            btnRefer.Enabled = False
        End If

        If canEdit() Then
            btnAdd.Visible = True
            btnDelete.Visible = True
            If lstAttachment.Items.Count > 0 Then
                btnDelete.Enabled = True
            Else
                btnDelete.Enabled = False
            End If
            ' Add stays enabled only while below the limit, e.g. 5 entries with a limit of 5
            ' disables it.
            If lstAttachment.Items.Count < cmnItemMax Then
                btnAdd.Enabled = True
            Else
                btnAdd.Enabled = False
            End If
        End If

        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub
    '------------------------------------------------------------------------------
    ' Edit buttons show only in SYSMODE 0 or 2 (the head office's list: SYSMODE 1), for AUTHOR other than 5, when
    ' the report is not view-only and the edit mode is 1 or 2.
    Protected Overridable Function canEdit() As Boolean
        ' Comparing the two Booleans makes the first test pass when SYSMODE is 1 in the HQS
        ' dialog, or when it is anything other than 1 in the base dialog.
        Return (glbAppInfo.SYSMODE = 1) = isHQS AndAlso glbAppInfo.AUTHOR <> 5 And frmWorkRep.ViewOnlyAttachmensts = False AndAlso (frmWorkRep.cmnWorkRepEditMode = 1 Or frmWorkRep.cmnWorkRepEditMode = 2)
    End Function
    '------------------------------------------------------------------------------
    Private Sub dlgAttachment_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' The form is disposed once closed, so each showing needs a new instance.
        MyBase.Dispose()
    End Sub

    '------------------------------------------------------------------------------
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        '一時フォルダの削除
        Call subDeleteFile(glbINIPATH & "\Temp", "*.*")

        ' Closing through the window's close box skips the temp cleanup above, because FormClosed
        ' only disposes.
        Me.Close()

    End Sub
    '------------------------------------------------------------------------------
    Private Sub btnRefer_Click(sender As Object, e As EventArgs) Handles btnRefer.Click

        OpenAttachment()

    End Sub
    '------------------------------------------------------------------------------
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' Copies the chosen file into attachFolder under its bare name, appends that name to the
        ' list, and writes the list back; several prompts can end the method early with nothing
        ' added.
        Dim cnt As Integer
        Dim destFile As String
        Dim ret As Long

        With OpenFileDialog1
            If cmnShinkou = 0 Then
                .Filter = "Document Files (*.xls,*.xlsx,*.doc,*.docx,*.pdf,*.txt)|*.xls;*.xlsx;*.doc;*.docx;*.pdf;*.txt" & _
                     "|Picture Files (*.jpg,*.bmp,*.tif,*.gif,*.png)|*.jpg;*.bmp;*tif;*gif;*.png"
            Else
                .Filter = "Document Files (*.xls,*.xlsx,*.doc,*.docx,*.pdf,*.txt)|*.xls;*.xlsx;*.doc;*.docx;*.pdf;*.txt" & _
     "|Picture Files (*.jpg,*.bmp,*.tif,*.gif,*.png)|*.jpg;*.bmp;*tif;*gif;*.png|Sound Files (*.3gpp)|*.3gpp"

            End If
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            .FileName = ""

            ' Cancelling the picker leaves the list and the folder untouched.
            If .ShowDialog(frmMain) = DialogResult.Cancel Then Return
        End With

        ' The destination uses only the bare name, so files with the same name from different
        ' folders map to the same stored file.
        destFile = attachFolder & OpenFileDialog1.SafeFileName

        If OpenFileDialog1.SafeFileName.IndexOf("'") <> -1 Or OpenFileDialog1.SafeFileName.IndexOf(",") <> -1 Then
            glbMSG = setIfLangText("The file name contains characters that cannot be used.", "ファイル名に使用できない文字が含まれています。")
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        '
        '   添付リストのチェック(重複チェック)
        '
        For cnt = 0 To lstAttachment.Items.Count - 1
            ' Names match without regard to case, e.g. "A.PDF" matches "a.pdf". A different source
            ' file may overwrite the stored one; picking the stored file itself only shows a
            ' message.
            If OpenFileDialog1.SafeFileName.ToUpper = lstAttachment.Items(cnt).ToUpper Then
                If OpenFileDialog1.FileName.ToUpper <> destFile.ToUpper Then
                    glbMSG = setIfLangText("The file is already attached." & ControlChars.CrLf & "If you select [OK], the file is overwritten.", _
                                           "ファイルは既に添付されています。" & ControlChars.CrLf & "[OK]を選択すると上書きされます。")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    If gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.Cancel Then
                        log.WarnFormat("[UI] Click Cancel")
                        Return
                    End If
                    log.WarnFormat("[UI] Click OK")
                    ' Only the stored file is replaced; the name is already listed, so the method
                    ' returns before adding an entry or calling updateAttachment.
                    File.Copy(OpenFileDialog1.FileName, destFile, True)
                    Return
                End If
                glbMSG = setIfLangText("The file is already attached.", "ファイルは既に添付されています。")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)
                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return
            End If
        Next

        ' Picking the stored file itself (source path equals destFile) skips any copy but still
        ' adds the name to the list.
        If OpenFileDialog1.FileName.ToUpper = destFile.ToUpper Then
        Else
            ' Preset to 6 (DialogResult.Yes) so that, when nothing exists at destFile, the copy
            ' below happens without asking.
            ret = &H6

            If File.Exists(destFile) = True Then
                glbMSG = setIfLangText("The file is already existing for another report." & ControlChars.CrLf & "If you select [Yes], the existing file is overwritten." & ControlChars.CrLf & "If you select [No], the existing file isn't overwritten.", _
                                       "ファイルは他のレポートで既に登録されています。" & ControlChars.CrLf & "[Yes]を選択すると上書きされます。" & ControlChars.CrLf & "[No]を選択するとリストのみ登録されます。")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)
                ' Yes (6) overwrites the existing file. No (7) keeps the existing file and only
                ' lists the name.
                ret = gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                If (ret = DialogResult.Cancel) Then
                    log.WarnFormat("[UI] Click Cancel")
                    Return
                End If
            End If

            If ret = &H6 Then
                log.WarnFormat("[UI] Click Yes")
                File.Copy(OpenFileDialog1.FileName, destFile, True)
            ElseIf ret = &H7 Then
                log.WarnFormat("[UI] Click No")
            End If
        End If

        ' Every path that did not return reaches this line, so the name is listed whether or not a
        ' copy was made.
        lstAttachment.Items.Add(OpenFileDialog1.SafeFileName)

        Call updateAttachment()

        If lstAttachment.Items.Count > 0 Then
            btnRefer.Enabled = True
            btnDelete.Enabled = True
        End If
        ' Reaching the limit, e.g. the 10th entry with cmnItemMax 10, disables further adds.
        If lstAttachment.Items.Count >= cmnItemMax Then
            btnAdd.Enabled = False
        End If
        lstAttachment.SelectedIndex = lstAttachment.Items.Count - 1

    End Sub
    '------------------------------------------------------------------------------
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' Removes the selected entry after confirmation and writes the list back; the stored file
        ' is handed to removeStoredFile only if it exists in attachFolder.
        Dim tf As String

        If lstAttachment.SelectedItem = Nothing Then
            glbMSG = setIfLangText("Please select the item to delete.", "削除する項目を選択してください。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        tf = attachFolder

        glbMSG = setIfLangText("Are you sure to delete this attached file ?", "この添付ファイルを削除します。" & ControlChars.CrLf & "よろしいですか?")
        log.WarnFormat("[MESSAGE] {0}", glbMSG)
        If gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            log.WarnFormat("[UI] Click Yes")
            ' The list entry is removed whether or not the stored file goes.
            If File.Exists(tf & lstAttachment.Items(lstAttachment.SelectedIndex)) = True Then
                ' Subclasses override removeStoredFile to decide what happens to the stored file.
                Call removeStoredFile(tf)
            End If
            '
            lstAttachment.Items.RemoveAt(lstAttachment.SelectedIndex)
            '
            Call updateAttachment()
        Else
            log.WarnFormat("[UI] Click No")

        End If

        ' Button states are recomputed whichever answer was given, so Add comes back as soon as
        ' the count drops below the limit.
        If lstAttachment.Items.Count <= 0 Then
            btnRefer.Enabled = False
            btnDelete.Enabled = False
        End If
        If lstAttachment.Items.Count < cmnItemMax Then
            btnAdd.Enabled = True
        End If
        If lstAttachment.Items.Count > 0 Then
            ' The test holds for any index in range and for -1, so the last remaining entry ends
            ' up selected.
            If lstAttachment.SelectedIndex < lstAttachment.Items.Count Then
                lstAttachment.SelectedIndex = lstAttachment.Items.Count - 1
            End If
        End If
    End Sub
    '------------------------------------------------------------------------------
    ' The stored file of the selected entry is renamed or deleted only when checkAttachment returns False for this
    ' report's ID.
    Protected Overridable Sub removeStoredFile(ByVal tf As String)
        If checkAttachment(lstAttachment.Items(lstAttachment.SelectedIndex), frmWorkRep.m_ReportID) = False Then
            ' A file is renamed with the DEL#_ prefix, e.g. "a.pdf" becomes "DEL#_a.pdf". If that
            ' name is already taken, the file is deleted instead, because File.Move throws when
            ' the destination exists.
            If File.Exists(tf & "DEL#_" & lstAttachment.Items(lstAttachment.SelectedIndex)) = True Then
                File.Delete(tf & lstAttachment.Items(lstAttachment.SelectedIndex))
            Else
                File.Move(tf & lstAttachment.Items(lstAttachment.SelectedIndex), tf & "DEL#_" & lstAttachment.Items(lstAttachment.SelectedIndex))
            End If
        End If
    End Sub
    '------------------------------------------------------------------------------
    Private Sub lstAttachment_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lstAttachment.MouseDoubleClick
        OpenAttachment()
    End Sub
    '------------------------------------------------------------------------------
    Protected Overridable Sub dispAttachList()
        Dim i As Integer
        Dim cnt As Integer = 0

        lstAttachment.Items.Clear()

        ' The array must hold at least cmnItemMax slots. Empty slots are skipped, so gaps close
        ' up, e.g. {"a","","b","",""} lists a, b.
        For i = 0 To cmnItemMax - 1
            If attachList(i) <> "" Then
                lstAttachment.Items.Add(attachList(i))
                cnt = cnt + 1
            End If
        Next
        If lstAttachment.Items.Count > 0 Then
            If lstAttachment.SelectedIndex < lstAttachment.Items.Count Then
                lstAttachment.SelectedIndex = lstAttachment.Items.Count - 1
            End If
        End If

    End Sub
    '------------------------------------------------------------------------------
    Protected Overridable Sub updateAttachment()
        Dim i As Integer

        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)

        ' Box entries fill the slots in order and the remaining slots are blanked, so a removed
        ' name does not linger, e.g. 3 entries with a limit of 5 clear slots 3 and 4.
        For i = 0 To lstAttachment.Items.Count - 1
            attachList(i) = lstAttachment.Items(i)
        Next
        For i = lstAttachment.Items.Count To cmnItemMax - 1
            attachList(i) = ""
        Next

        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub
    '------------------------------------------------------------------------------
    Private Sub OpenAttachment()
        ' Validates the selection, copies the stored file into the temp folder, and launches the
        ' copy with its associated application; picture files fall back to mspaint.
        Dim tf As String
        Dim fn As String
        Dim wf As String

        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)

        If lstAttachment.SelectedItem = Nothing Then
            glbMSG = setIfLangText("Please select the item to refer.", "表示する項目を選択してください。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            log.DebugFormat("[TRACE] Return {0} : {1}", 1, MethodBase.GetCurrentMethod().Name)
            Return
        End If

        tf = attachFolder

        fn = tf & lstAttachment.Items(lstAttachment.SelectedIndex)
        If File.Exists(fn) = False Then
            glbMSG = setIfLangText("This attached file is not found.", "この添付ファイルは見つかりません。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            log.DebugFormat("[TRACE] Return {0} : {1}", 2, MethodBase.GetCurrentMethod().Name)
            Return
        End If

        ' Files with the .xlm extension are refused before anything is copied.
        If Path.GetExtension(fn).ToLower = ".xlm" Then
            glbMSG = setIfLangText("This attached file is not opend.", "この添付ファイルは開けません。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            log.DebugFormat("[TRACE] Return {0} : {1}", 3, MethodBase.GetCurrentMethod().Name)
            Return
        End If

        If Directory.Exists(glbINIPATH & "\Temp") = False Then
            Directory.CreateDirectory(glbINIPATH & "\Temp")
        End If

        ' The temp copy is keyed by name only. If a copy with that name already exists, it is
        ' opened as it is and not refreshed, until btnClose empties Temp.
        wf = glbINIPATH & "\Temp\" & lstAttachment.Items(lstAttachment.SelectedIndex)
        If File.Exists(wf) = False Then
            File.Copy(fn, wf)
            ' Marked read-only; the file in attachFolder itself is never launched.
            File.SetAttributes(wf, FileAttributes.ReadOnly)
        End If

        Dim wsh = CreateObject("Wscript.Shell")
        Dim cmdLine As String
        Dim err As Boolean = False
        ' In WScript.Shell Run, window style 1 opens a normal, activated window, and a False wait
        ' flag returns as soon as the program starts.
        Const winStyle As Integer = &H1
        Const waitFlag As Boolean = False
        Dim ret As Integer

        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Try
            ' The path is quoted so that names with spaces reach Run as one argument.
            cmdLine = """" & wf & """"
            ret = wsh.Run(cmdLine, winStyle, waitFlag)
        Catch ex As Exception
            log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
            err = True
        End Try

        If (err = True) Then
            Try
                Dim ext As String = System.IO.Path.GetExtension(wf).ToLower
                ' Only the listed picture extensions get the mspaint fallback; any other type, or
                ' a second failure, shows the not-opened message.
                If ext = ".jpg" OrElse ext = ".bmp" OrElse ext = ".tif" OrElse ext = ".gif" OrElse ext = ".png" Then
                    cmdLine = "mspaint.exe " & """" & wf & """"
                    ret = wsh.Run(cmdLine, winStyle, waitFlag)
                Else
                    glbMSG = setIfLangText("This attached file is not opened.", "この添付ファイルは開けませんでした。")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

            Catch ex As Exception
                glbMSG = setIfLangText("This attached file is not opened.", "この添付ファイルは開けませんでした。")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)
                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
        ' The cursor is restored after both the success path and the failure path.
        Windows.Forms.Cursor.Current = Cursors.Default

        wsh = Nothing
        lstAttachment.Focus()

        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

End Class
