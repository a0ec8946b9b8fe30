Option Strict Off
Option Explicit On

Imports log4net

''' <summary>
''' Changes the password of the logged-in user (glbAppInfo.USER) in M_PERSON.
''' </summary>
Public Class dlgPassword

    Private Shared ReadOnly log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' ＵＩ文言設定
        If glbAppInfo.LANG = 1 Then
            ' Japanese texts are set only when LANG is 1.
            setJText(Me, "パスワードの変更", True, 0)
            setJText(lblOld, "現在のパスワード:", True, 0)
            setJText(lblNew, "新しいパスワード:", True, 0)
            setJText(lblConfirm, "パスワードの確認:", True, 0)
            setJText(btnCancel, "キャンセル", True, 0)
        End If
    End Sub

    Private Sub dlgPassword_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The default instance is renewed on the next use, with empty boxes.
        Me.Dispose()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The variables are late-bound Objects, so Parameters and ExecuteScalar resolve at run
        ' time; setCommandObj assigns cmSYS, which then carries the command.
        Dim cnSYS As Object = Nothing
        Dim cmSYS As Object = Nothing
        Dim curPass As Object

        ' The two new boxes are compared before the database is opened, so a mismatch costs no
        ' connection.
        If txtNew.Text <> txtConfirm.Text Then
            glbMSG = setIfLangText("The new password and its confirmation do not match.", "新しいパスワードと確認用のパスワードが一致しません。")
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtConfirm.Focus()
            Exit Sub
        End If

        ' openDatabase is called outside the Try, so its failure is not handled by this Catch or
        ' Finally.
        cnSYS = openDatabase(glbCNN_SYSDB)
        Try
            setCommandObj(cmSYS, cnSYS, "SELECT USER_PASSWORD FROM M_PERSON WHERE COMPANY_ID=@COMPANY_ID AND USER_NAME=@USER_NAME;")
            cmSYS.Parameters.AddWithValue("@COMPANY_ID", glbCompanyID)
            cmSYS.Parameters.AddWithValue("@USER_NAME", glbAppInfo.USER)
            curPass = cmSYS.ExecuteScalar
            ' Nothing means no row for this company and user; either that or a stored value
            ' different from the typed one stops here, and Exit Sub still runs the Finally.
            If curPass Is Nothing OrElse DECODE_Str(curPass, 0) <> txtOld.Text Then
                glbMSG = setIfLangText("The current password is not correct.", "現在のパスワードが正しくありません。")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)
                gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtOld.Focus()
                Exit Sub
            End If

            ' The SELECT command is disposed before the variable is reused for the UPDATE on the
            ' same open connection.
            subDispose(cmSYS)
            cmSYS = Nothing
            setCommandObj(cmSYS, cnSYS, "UPDATE M_PERSON SET USER_PASSWORD=@USER_PASSWORD WHERE COMPANY_ID=@COMPANY_ID AND USER_NAME=@USER_NAME;")
            cmSYS.Parameters.AddWithValue("@USER_PASSWORD", txtNew.Text)
            cmSYS.Parameters.AddWithValue("@COMPANY_ID", glbCompanyID)
            cmSYS.Parameters.AddWithValue("@USER_NAME", glbAppInfo.USER)
            log.InfoFormat("[DB] {0}", cmSYS.CommandText)
            cmSYS.ExecuteNonQuery()
            ' The in-memory password changes only after ExecuteNonQuery returns without an
            ' exception.
            glbAppInfo.PASS = txtNew.Text
        Catch ex As Exception
            log.WarnFormat("[MESSAGE] {0}", ex.Message)
            gclsMessageBox.Show(ex.Message, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' On an error the dialog stays open with no DialogResult set, so the user can try
            ' again.
            Exit Sub
        Finally
            ' Finally runs on every exit from the Try, including both Exit Sub paths, closing the
            ' connection and disposing whichever command is current.
            closeDatabase(cnSYS)
            subDispose(cmSYS)
        End Try

        glbMSG = setIfLangText("The password has been changed.", "パスワードを変更しました。")
        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' DialogResult is OK only on a completed change; Cancel sets Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
