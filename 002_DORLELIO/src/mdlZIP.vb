' Creates and extracts ZIP archives with DotNetZip, using Shift_JIS for entry names in both
' directions so Japanese file names written by CreateZip read back correctly in GetZip. CreateZip
' picks what to archive from pFlag and then saves; GetZip reads an archive and extracts every
' entry into a folder. Neither lets an exception escape: each puts the exception text and a
' localized message into the shared glbMSG, logs it, shows a message box and returns False.
' Progress handlers are attached in both directions, but every case in them is empty.
Option Strict Off
Option Explicit On

Imports System.IO
Imports Ionic.Zip
Imports log4net

Module mdlZIP
    ''' <summary>
    ''' ログ出力オブジェクト
    ''' </summary>
    ''' <remarks></remarks>
    Private ReadOnly log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' 呼び出し先指定用
    ''' </summary>
    ''' <remarks></remarks>
    Public glbZIPFromForm As Integer

    ' ====================================================================================================
    '   機能：ＺＩＰファイルの作成
    '
    '   書式：CreateZip (targetFolderFile, ZipFile, pFlag)
    '
    '   戻値：True   = Ｓｕｃｃｅｅｄ
    '         False  = Ｆａｉｌｕｒｅ
    '
    '   備考：
    ' ====================================================================================================
    Public Function CreateZip(ByVal targetFolderFile As String, ByVal ZipFile As String, ByVal pFlag As Integer) As Boolean
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Try
            ' Shift_JIS must match the encoding GetZip reads with, or non-ASCII entry names come
            ' back garbled.
            Using zip As Ionic.Zip.ZipFile = New Ionic.Zip.ZipFile(System.Text.Encoding.GetEncoding("shift_jis"))

                AddHandler zip.SaveProgress, AddressOf zip_SaveProgress

                ' 0 adds one file or folder, 1 adds a folder's contents, 2 adds only the top
                ' folder's .mdb files, and 3 adds all of its files. Any other value adds no
                ' entries before Save runs.
                Select Case pFlag
                    Case 0
                        ' The empty directory-in-archive argument places the item at the archive
                        ' root rather than under its source path.
                        zip.AddItem(targetFolderFile, "")
                    Case 1
                        zip.AddDirectory(targetFolderFile, "")
                    Case 2
                        ' Directory.GetFiles searches only the top folder here, and a
                        ' three-character extension pattern also matches longer extensions that
                        ' start with "mdb".
                        Dim filePaths As String() = Directory.GetFiles(targetFolderFile, "*.mdb")
                        zip.AddFiles(filePaths, "")
                    Case 3
                        ' Unlike case 1, files in subfolders are not included.
                        Dim allFilePaths As String() = Directory.GetFiles(targetFolderFile, "*.*")
                        zip.AddFiles(allFilePaths, "")
                End Select
                zip.Save(ZipFile)
            End Using
        Catch er As Exception
            ' glbMSG is replaced rather than appended to, so the exception text always comes
            ' first.
            glbMSG = er.ToString() & vbCrLf
            glbMSG += setIfLangText("Failed in making the data compressed file.", "圧縮ファイルの作成に失敗しました。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)

            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            ' The traced 1 only marks the failure path in the log; callers see False.
            log.DebugFormat("[TRACE] Return {0} : {1}", 1, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Return False
        End Try

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        Return True
    End Function

    ' ====================================================================================================
    '   機能：ＺＩＰファイルの解凍
    '
    '   書式：GetZip (ZipFile, targetFolderFile)
    '
    '   戻値：True   = Ｓｕｃｃｅｅｄ
    '         False  = Ｆａｉｌｕｒｅ
    '
    '   備考：
    ' ====================================================================================================
    Public Function GetZip(ByVal ZipFile As String, ByVal targetFolderFile As String) As Boolean
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Try
            ' Reading with the same Shift_JIS encoding decodes the names that CreateZip wrote.
            Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(ZipFile, New ReadOptions With {.Encoding = System.Text.Encoding.GetEncoding("shift_jis")})

                AddHandler zip.ExtractProgress, AddressOf zip_ExtractProgress
                ' Existing files are replaced without asking. Entries keep their stored folder
                ' paths beneath targetFolderFile.
                zip.ExtractAll(targetFolderFile, ExtractExistingFileAction.OverwriteSilently)

            End Using

        Catch er As Exception
            glbMSG = er.ToString() & vbCrLf
            glbMSG += setIfLangText("Failed in the decompression in the data compressed file.", "圧縮ファイルの解凍に失敗しました。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)

            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            log.DebugFormat("[TRACE] Return {0} : {1}", 1, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Return False
        End Try

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        Return True
    End Function

    ''' <summary>
    ''' Every event type falls into an empty case, so saving progress has no effect here.
    ''' </summary>
    Private Sub zip_SaveProgress(ByVal sender As Object, ByVal e As SaveProgressEventArgs)
        Select Case e.EventType
            Case ZipProgressEventType.Saving_Started
            Case ZipProgressEventType.Saving_BeforeWriteEntry
            Case ZipProgressEventType.Saving_AfterWriteEntry
            Case ZipProgressEventType.Saving_Completed
            Case ZipProgressEventType.Saving_AfterSaveTempArchive
            Case ZipProgressEventType.Saving_BeforeRenameTempArchive
            Case ZipProgressEventType.Saving_AfterRenameTempArchive
            Case ZipProgressEventType.Saving_AfterCompileSelfExtractor
            Case ZipProgressEventType.Saving_EntryBytesRead
        End Select
    End Sub

    ''' <summary>
    ''' As with saving, all extraction events are received but ignored, including the
    ''' would-overwrite event, which OverwriteSilently already settles.
    ''' </summary>
    Private Sub zip_ExtractProgress(ByVal sender As Object, ByVal e As ExtractProgressEventArgs)
        Select Case e.EventType
            Case ZipProgressEventType.Extracting_BeforeExtractEntry
            Case ZipProgressEventType.Extracting_AfterExtractEntry
            Case ZipProgressEventType.Extracting_ExtractEntryWouldOverwrite
            Case ZipProgressEventType.Extracting_EntryBytesWritten
        End Select
    End Sub

End Module
