Option Strict Off
Option Explicit On

Imports log4net

''' <summary>
''' Asks for the work-date period of the export. It proposes the day after the last exported
''' period (T_WR_IMP_EXP_HISTORY) up to today. On OK it hands the dates over through
''' glbExpPeriodF and glbExpPeriodT.
''' </summary>
Public Class dlgExportPeriod
    Private Shared ReadOnly log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If glbAppInfo.LANG = 1 Then
            Call setJText(Me, "エクスポート期間", True, 0.0F)
            Call setJText(Me.lblGuide, "下記の実施期間の作業報告をエクスポートします、[OK]ボタンをクリックしてください。", True, 0.0F)
            Call setJText(Me.btnCancel, "キャンセル", True, 0.0F)
        End If
        If glbAppOpt.strDATE_FMT <> "" Then
            dtpFrom.CustomFormat = glbAppOpt.strDATE_FMT
            dtpFrom.Format = DateTimePickerFormat.Custom
            dtpTo.CustomFormat = glbAppOpt.strDATE_FMT
            dtpTo.Format = DateTimePickerFormat.Custom
        End If
    End Sub

    Private Sub dlgExportPeriod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)

        Dim cn As Object = Nothing
        Dim cm As Object = Nothing
        Dim mx As Object
        Dim sSQL As String

        cn = openDatabase(glbCNN_SHPDB)

        ' 前回エクスポートした期間の最終日
        sSQL = "SELECT MAX(TO_DATE) FROM T_WR_IMP_EXP_HISTORY WHERE COMPANY_ID=@COMPANY_ID AND SHIP_ID=@SHIP_ID AND DEPT_CODE='E';"
        If glbAppInfo.INIT_DEPT = 0 Then
            sSQL = Replace(sSQL, "='E'", "<>'E'")
        End If
        setCommandObj(cm, cn, sSQL)
        cm.Parameters.AddWithValue("@COMPANY_ID", glbCompanyID)
        cm.Parameters.AddWithValue("@SHIP_ID", glbAppInfo.SHIP_ID)
        mx = cm.ExecuteScalar

        closeDatabase(cn)
        subDispose(cm)

        dtpTo.Value = Today
        ' With no export yet, the period starts at the ship's delivery.
        If IsDate(mx) Then
            dtpFrom.Value = IIf(CDate(mx).Date.AddDays(1) > Today, Today, CDate(mx).Date.AddDays(1))
        Else
            dtpFrom.Value = IIf(getShipDelivery() > Today, Today, getShipDelivery())
        End If

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    Private Sub dlgExportPeriod_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The form is disposed as soon as it closes, so the next export gets a new instance.
        Me.Dispose()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If dtpFrom.Value.Date > dtpTo.Value.Date Then
            glbMSG = setIfLangText("The start date is after the end date.", "開始日が終了日より後になっています。")
            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        glbExpPeriodF = dtpFrom.Value.Date
        glbExpPeriodT = dtpTo.Value.Date

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
