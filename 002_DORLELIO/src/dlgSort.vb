Option Strict Off
Option Explicit On

Imports log4net

''' <summary>
''' Picks up to three sort keys from the columns of frmMain.sprWH and hands them over in glbSort
''' (Condition(i).Key = column index, -1 when unused; Asc = ascending). Cancel sets glbSort.Enable False.
''' </summary>
Public Class dlgSort

    Private Shared ReadOnly log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ' Column index of each combo item; item 0 is "no key" (-1).
    Private m_Cols As New List(Of Integer)

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' ＵＩ文言設定
        If glbAppInfo.LANG = 1 Then
            ' Japanese texts are set only when LANG is 1.
            setJText(Me, "並べ替え", True, 0)
            setJText(lblKey1, "第１キー:", True, 0)
            setJText(lblKey2, "第２キー:", True, 0)
            setJText(lblKey3, "第３キー:", True, 0)
            setJText(btnCancel, "キャンセル", True, 0)
        End If
    End Sub

    Private Sub dlgSort_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim cmbKey() As ComboBox = {cmbKey1, cmbKey2, cmbKey3}
        Dim cmbOrder() As ComboBox = {cmbOrder1, cmbOrder2, cmbOrder3}
        Dim i As Integer, c As Integer
        Dim hdr As String

        ' The list is rebuilt on each load with -1 first, so item k of every key combo maps to
        ' m_Cols(k), and the blank item 0 means no key.
        m_Cols.Clear()
        m_Cols.Add(-1)
        For i = 0 To 2
            cmbKey(i).Items.Clear()
            cmbKey(i).Items.Add("")
            cmbOrder(i).Items.Clear()
            cmbOrder(i).Items.Add(setIfLangText("Ascending", "昇順"))
            cmbOrder(i).Items.Add(setIfLangText("Descending", "降順"))
        Next

        ' 作業履歴の表示列を並べ替えキーとする
        With frmMain.sprWH.Sheets(0)
            ' Only visible columns with header text are offered, so a combo index differs from a
            ' column index: with 0 "Date", 1 hidden, 2 "Ship", m_Cols is {-1, 0, 2} and "Ship" is
            ' item 2.
            For c = 0 To .ColumnCount - 1
                ' Line breaks in two-line headers become spaces so each header fits one combo
                ' entry.
                hdr = Replace(DECODE_Str(.ColumnHeader.Cells(0, c).Text, 0), vbCrLf, " ")
                If .Columns(c).Visible AndAlso hdr <> "" Then
                    m_Cols.Add(c)
                    For i = 0 To 2
                        cmbKey(i).Items.Add(hdr)
                    Next
                End If
            Next
        End With

        ' Condition is allocated with three entries, 0 to 2, on first use so the indexing below
        ' works.
        If glbSort.Condition Is Nothing Then ReDim glbSort.Condition(2)
        For i = 0 To 2
            cmbKey(i).SelectedIndex = 0
            cmbOrder(i).SelectedIndex = 0
            ' A previous key is restored only while sorting is enabled and its column is still
            ' listed; IndexOf > 0 rules out both the blank item and a column that is no longer
            ' present.
            If glbSort.Enable AndAlso m_Cols.IndexOf(glbSort.Condition(i).Key) > 0 Then
                cmbKey(i).SelectedIndex = m_Cols.IndexOf(glbSort.Condition(i).Key)
                cmbOrder(i).SelectedIndex = IIf(glbSort.Condition(i).Asc, 0, 1)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Disposing here means the next show builds a new form, whose Load reads glbSort again.
    ''' </summary>
    Private Sub dlgSort_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim cmbKey() As ComboBox = {cmbKey1, cmbKey2, cmbKey3}
        Dim cmbOrder() As ComboBox = {cmbOrder1, cmbOrder2, cmbOrder3}
        Dim i As Integer

        If glbSort.Condition Is Nothing Then ReDim glbSort.Condition(2)
        ' Enable becomes True only if at least one key is set, so OK with all three blank disables
        ' sorting just like Cancel.
        glbSort.Enable = False
        For i = 0 To 2
            ' Math.Max treats a combo with nothing selected (-1) as the blank item.
            glbSort.Condition(i).Key = m_Cols(Math.Max(cmbKey(i).SelectedIndex, 0))
            ' Ascending unless item 1 (Descending) is selected, so an unselected order counts as
            ' ascending.
            glbSort.Condition(i).Asc = (cmbOrder(i).SelectedIndex <> 1)
            If glbSort.Condition(i).Key <> -1 Then glbSort.Enable = True
        Next
        log.DebugFormat("[UI] Sort {0}", glbSort.Enable)

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The stored keys are left as they were, but because Enable is False the next Load does
        ' not restore them.
        glbSort.Enable = False
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
