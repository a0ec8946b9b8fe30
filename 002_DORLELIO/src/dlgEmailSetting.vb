Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports log4net

''' <summary>
''' Edits the e-mail settings row of the current user number (INI EMAIL/CID) in EMAIL_INF1 of
''' &lt;DB_PATH&gt;ADMAXC_EmailInf_PMSC.mdb. Opened by dlgOption's Setting button.
''' </summary>
Public Class dlgEmailSetting

    Private Shared ReadOnly log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' The connection stays open while the dialog is shown, because btnSave_Click writes back
    ''' through m_Adapter; FormClosed closes it.
    ''' </summary>
    Private m_Conn As OleDbConnection
    Private m_Adapter As OleDbDataAdapter
    ''' <summary>
    ''' Holds the rows of the current user number, loaded in Load and bound to dgvEmail.
    ''' </summary>
    Private m_Table As New DataTable

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' ＵＩ文言設定
        If glbAppInfo.LANG = 1 Then
            setJText(Me, "E-Mail設定", True, 0)
            setJText(btnSave, "保存", True, 0)
            setJText(btnCancel, "キャンセル", True, 0)
        End If
    End Sub

    Private Sub dlgEmailSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            m_Conn = openDatabaseOLEDB("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & glbAppInfo.DB_PATH & "ADMAXC_EmailInf_PMSC.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
            m_Adapter = New OleDbDataAdapter("SELECT * FROM EMAIL_INF1 WHERE ID=?", m_Conn)
            ' The user number is the INI value EMAIL/CID, with default "1"; Val turns non-numeric
            ' text into 0.
            m_Adapter.SelectCommand.Parameters.AddWithValue("@ID", CInt(Val(GetINIValue("EMAIL", "CID", "1"))))
            ' The builder generates the update, insert and delete commands from the SELECT, and
            ' Update uses them on save.
            Dim builder As New OleDbCommandBuilder(m_Adapter)
            m_Adapter.Fill(m_Table)
            dgvEmail.DataSource = m_Table
            ' ID is the key the generated commands use, so it is not editable.
            If dgvEmail.Columns.Contains("ID") Then dgvEmail.Columns("ID").ReadOnly = True
        Catch ex As Exception
            log.WarnFormat("[MESSAGE] {0}", ex.Message)
            gclsMessageBox.Show(ex.Message, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' After a failed load there is nothing to save back, so Save is disabled.
            btnSave.Enabled = False
        End Try
    End Sub

    Private Sub dlgEmailSetting_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If m_Conn IsNot Nothing Then closeDatabaseOLEDB(m_Conn)
        Me.Dispose()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' Commits the cell being edited to m_Table so that Update sees it.
            dgvEmail.EndEdit()
            ' On error the dialog stays open and the edits are kept.
            m_Adapter.Update(m_Table)
        Catch ex As Exception
            log.WarnFormat("[MESSAGE] {0}", ex.Message)
            gclsMessageBox.Show(ex.Message, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
