Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread

''' <summary>
''' Finds the next row of the grid on frmMain's current tab whose equipment code and item code
''' begin with the codes entered, and makes it the active row.
''' </summary>
Public Class dlgCodeSearch

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' ＵＩ文言設定
        If glbAppInfo.LANG = 1 Then
            setJText(Me, "コード検索", True, 0)
            setJText(lblEquip, "機器コード:", True, 0)
            setJText(lblItem, "項目コード:", True, 0)
            setJText(btnSearch, "検索", True, 0)
            setJText(btnClose, "閉じる", True, 0)
        End If
    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim spr As FpSpread = Nothing
        Dim eCol As Integer = 1
        Dim iCol As Integer = 2
        Dim r As Integer, n As Integer

        ' 表示中のタブのスプレッド（作業履歴はコード列が１列右）
        With frmMain.tabMain.SelectedTab
            If .Contains(frmMain.sprLTP) Then
                spr = frmMain.sprLTP
            ElseIf .Contains(frmMain.sprSTP) Then
                spr = frmMain.sprSTP
            ElseIf .Contains(frmMain.sprWH) Then
                spr = frmMain.sprWH
                eCol = 2
                iCol = 3
            ElseIf .Contains(frmMain.sprNotice) Then
                spr = frmMain.sprNotice
            End If
        End With
        If spr Is Nothing Then Exit Sub

        With spr.Sheets(0)
            ' Searches forward from the row after the active one and wraps round once.
            For n = 1 To .RowCount
                r = (.ActiveRowIndex + n) Mod .RowCount
                If .Rows(r).Visible AndAlso _
                   DECODE_Str(.GetValue(r, eCol), 0).ToUpper.StartsWith(txtEquip.Text.ToUpper) AndAlso _
                   DECODE_Str(.GetValue(r, iCol), 0).ToUpper.StartsWith(txtItem.Text.ToUpper) Then
                    .SetActiveCell(r, eCol)
                    spr.ShowActiveCell(VerticalPosition.Nearest, HorizontalPosition.Left)
                    Exit Sub
                End If
            Next
        End With

        glbMSG = setIfLangText("The code was not found.", "該当するコードが見つかりません。")
        gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
