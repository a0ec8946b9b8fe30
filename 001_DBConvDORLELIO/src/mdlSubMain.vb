'****************************************************************************************************
'	機能．	
'		新規DB作成＆データ引継ぎツールのメインモジュール
'
'	機能説明．	
'		なし
'
'	備考．	
'		なし
'****************************************************************************************************
Imports System.Data.OleDb
Imports System.Data.Odbc
Module mdlSubMain

    Public g_TargetDir As String
    Public g_InstDir As String
    Public g_Lang As String             '"Japan" / "en-US"
    Public g_RUNType As Integer         '0:対話(ツール画面) 1:インストール(DBConvINST.ini)
    Public g_SYSMODE As Integer
    Public g_AsmName As String
    Public g_oldPGPath As String
    Public g_strMsg As String

    'DB種別 (0:MDB その他:MySQL)。共通部品(mdlDBCtl)が参照する glbAppInfo.DB_TYPE と同じ設定
    Public Property g_DBType As Integer
        Get
            ' No backing field: reads and writes go straight to glbAppInfo.DB_TYPE, so this module
            ' and mdlDBCtl cannot hold different values.
            Return glbAppInfo.DB_TYPE
        End Get
        Set(ByVal value As Integer)
            glbAppInfo.DB_TYPE = value
        End Set
    End Property

    '****************************************************************************************************
    '	Sub . 
    '		Main
    '
    '	機能説明．	
    '	    メイン処理
    '
    '	備考．	
    '		なし
    '****************************************************************************************************
    Sub Main()

        Dim l_strParam() As String
        Dim l_strTmp As String
        Dim i As Short

        '2013.12.09 多重起動を抑止
        If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
            End
        End If
        '2013.12.09 END

        If GetUserDefaultLCID() = 1041 Then
            ' Only locale 1041 selects Japanese; every other LCID falls back to English.
            g_Lang = "Japan"
        Else
            g_Lang = "en-US"
        End If


        With My.Application.CommandLineArgs
            ' With no arguments the interactive tool runs; any argument at all switches to install
            ' mode.
            If .Count <= 0 Then
                frmTool.ShowDialog()
                ' Disposed here: a closed dialog left to the finalizer crashes Mono at End.
                frmTool.Dispose()
            Else

                ' Rejoins the arguments with spaces so that a path the shell split at a space is
                ' whole again, then splits on commas. Example: C:\Program Files\App,D:\Inst
                ' arrives as two arguments, rejoins to the full text, and yields target C:\Program
                ' Files\App and install D:\Inst.
                l_strTmp = .Item(0)
                For i = 1 To .Count - 1
                    l_strTmp = l_strTmp & " " & .Item(i)
                Next


                l_strParam = Split(l_strTmp, ",")
                g_TargetDir = l_strParam(0)
                ' The joined text must contain at least one comma; otherwise element 1 does not
                ' exist and this line throws.
                g_InstDir = l_strParam(1)

                frmInstDB.ShowDialog()
                frmInstDB.Dispose()
            End If
        End With

        End

    End Sub

    'ユーザーのロケールID (1041:日本語)
    Function GetUserDefaultLCID() As Integer
        Return Globalization.CultureInfo.CurrentCulture.LCID
    End Function

    'DBフォルダのアクセス権設定 (フォルダを作成し、中のファイルを書込み可能にする)
    Sub SetFolderAccess(ByVal p_path As String)
        ' CreateDirectory does nothing if the folder already exists.
        System.IO.Directory.CreateDirectory(p_path)
        For Each strFile As String In System.IO.Directory.GetFiles(p_path)
            ' Clears only the ReadOnly bit and keeps the file's other attributes; files in
            ' subfolders are not touched.
            System.IO.File.SetAttributes(strFile, System.IO.File.GetAttributes(strFile) And (Not System.IO.FileAttributes.ReadOnly))
        Next
    End Sub

End Module
