Option Strict Off
Option Explicit On

''' <summary>
''' The head office's attachments of the work report: dlgAttachment over cmnAttachment_HQS, files in
''' glbAttachPATH\HQS, edited in HQS mode.
''' </summary>
Public Class dlgAttachment_HQS
    Inherits dlgAttachment

    Public Sub New()
        MyBase.New()
        If glbAppInfo.LANG = 1 Then
            Me.Text = "添付ファイル(会社)"
        Else
            Me.Text = "Attached files (Head office)"
        End If
    End Sub
End Class
