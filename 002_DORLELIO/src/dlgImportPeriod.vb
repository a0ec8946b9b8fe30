' Shows the period of work reports to import and lets the user confirm it. On load, the dates come
' from the most recent import/export history row, or both default to today when the table is
' empty. OK parses both texts into glbImpPeriodF and glbImpPeriodT and returns DialogResult.OK.
' Cancel returns DialogResult.Cancel without touching those globals.
Imports Ionic.Zip
Imports log4net

Public Class dlgImportPeriod
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' One logger is shared by all instances, named after this class.
    ''' </summary>
    Private Shared ReadOnly log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Public Sub New()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If glbAppInfo.LANG = 1 Then
            Call setJText(Me, "インポート期間", True, 0.0F)
            Call setJText(Me.lblGuide, "インポートする作業報告の実施期間は下記となります、[OK]ボタンをクリックしてください。", True, 0.0F)
            Call setJText(Me.btnCancel, "キャンセル", True, 0.0F)
        End If
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    Private Sub frmImportPeriod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)

        Dim cn As Object = Nothing
        Dim cm As Object = Nothing
        Dim rs As Object = Nothing
        Dim sSQL As String

        cn = openDatabaseOLEDB(glbCNN_IMPDB)
        ' The Finally block closes and disposes the reader, connection and command even when the
        ' query or read throws.
        Try

        ' TOP 1 with EXECUTE_DATE DESC picks the latest history row.
        sSQL = "SELECT TOP 1 * FROM T_WR_IMP_EXP_HISTORY "
        sSQL = sSQL + "ORDER BY EXECUTE_DATE DESC;"

        setCommandObjOLEDB(cm, cn, sSQL)
        rs = setDataReaderOLEDB(cm)

        If Not rs.Read Then
            ' Both fields start from today's date in the configured date format, so OK can still
            ' parse them.
            Me.PeriodFrom.Text = Format(Now, glbAppOpt.strDATE_FMT)
            Me.PeriodTo.Text = Me.PeriodFrom.Text
        Else
            Me.PeriodFrom.Text = convDateStr(rs.Item("FROM_DATE"))
            Me.PeriodTo.Text = convDateStr(rs.Item("TO_DATE"))
        End If
        Finally
            closeDataReaderOLEDB(rs)
            closeDatabaseOLEDB(cn)

            subDispose(rs)
            subDispose(cm)
        End Try

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    Private Sub dlgImportPeriod_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The form is disposed as soon as it closes, so the caller should read the chosen period
        ' from the globals, not from the form.
        Me.Dispose()
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' CDate must be able to parse both texts. The dates are stored before DialogResult is set,
        ' so the caller sees them once OK returns.
        glbImpPeriodF = CDate(Me.PeriodFrom.Text)
        glbImpPeriodT = CDate(Me.PeriodTo.Text)

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
