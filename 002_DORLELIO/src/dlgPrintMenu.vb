Option Strict Off
Option Explicit On

''' <summary>
''' Picks what the menu page prints (HQS/PICS): the ship list or the import/export history.
''' The choice is handed over in glbPrintMode.
''' </summary>
Public Class dlgPrintMenu

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' ＵＩ文言設定
        If glbAppInfo.LANG = 1 Then
            setJText(Me, "印刷メニュー", True, 0)
            setJText(grpPrint, "印刷項目", True, 0)
            setJText(optShipList, "船舶一覧", True, 0)
            setJText(optHistory, "インポート/エクスポート履歴", True, 0)
            setJText(btnCancel, "キャンセル", True, 0)
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If optShipList.Checked Then
            glbPrintMode = EnumPrintMode.PRTMODE_SHIP
        Else
            ' Any other value prints the import/export history.
            glbPrintMode = 0
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
