Option Strict Off
Option Explicit On

'メッセージボックス (既定ボタンの -1 は第1ボタン)
Public Class clsMessageBox

    ''' <summary>
    ''' Any default other than Button2 or Button3, including an out-of-range value, becomes Button1
    ''' before MessageBox.Show. Overridable, so a subclass can replace the dialog.
    ''' </summary>
    Public Overridable Function Show(ByVal p_text As String, ByVal p_caption As String, ByVal p_buttons As MessageBoxButtons, ByVal p_icon As MessageBoxIcon, Optional ByVal p_default As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
        If p_default <> MessageBoxDefaultButton.Button2 AndAlso p_default <> MessageBoxDefaultButton.Button3 Then p_default = MessageBoxDefaultButton.Button1
        Return MessageBox.Show(p_text, p_caption, p_buttons, p_icon, p_default)
    End Function

End Class
