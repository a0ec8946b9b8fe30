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
            g_Lang = "Japan"
        Else
            g_Lang = "en-US"
        End If


        With My.Application.CommandLineArgs
            If .Count <= 0 Then
                frmTool.ShowDialog()
            Else

                ' The arguments are joined back with spaces because a path containing spaces
                ' arrives as several arguments.
                l_strTmp = .Item(0)
                For i = 1 To .Count - 1
                    l_strTmp = l_strTmp & " " & .Item(i)
                Next


                ' Expects "target,install", e.g. "C:\a b,C:\c". Without a comma, index 1 throws.
                l_strParam = Split(l_strTmp, ",")
                g_TargetDir = l_strParam(0)
                g_InstDir = l_strParam(1)

                frmInstDB.ShowDialog()
            End If
        End With

        End

    End Sub


End Module
