' Modal dialog that asks whether a new job is an HQS job or a normal one. Load sets the default
' choice and the enabled choices from the system mode and an option flag. Callers read HQSJob once
' the dialog closes with OK or Cancel.
Imports DORLELIO.mdlCommonTable

Public Class dlgSelectJobMode
    Public ReadOnly Property HQSJob() As Boolean
        Get
            ' Reflects only the HQS button's current state, so it returns False whenever that
            ' button is unchecked.
            If rbtnHQSJob.Checked = True Then
                HQSJob = True
            Else
                HQSJob = False
            End If
        End Get
    End Property

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' When LANG is 1, the caption and both button labels are replaced through setJText.
        If glbAppInfo.LANG = 1 Then
            Me.Text = "作業の新規作成"
            setJText(rbtnHQSJob, "本社作業", True, 0.0F)
            setJText(rbtnNormalJob, "乗組員作業", True, 0.0F)
        End If
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub dlgSelectJobMode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.rbtnNormalJob.Checked = True
        Me.rbtnHQSJob.Checked = False
        ' With SYSMODE 1 and the flag at 0, HQS is forced and normal is locked. Any other SYSMODE
        ' disables HQS and leaves normal checked.
        Select Case glbAppInfo.SYSMODE
            Case 1
                rbtnHQSJob.Enabled = True
                If getOptionValue("OPTION_FLAG7") = 0 Then
                    rbtnHQSJob.Checked = True
                    rbtnNormalJob.Enabled = False
                End If
            Case Else
                rbtnHQSJob.Enabled = False
        End Select
    End Sub


    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
