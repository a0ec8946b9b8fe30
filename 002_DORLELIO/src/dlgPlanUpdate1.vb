' Confirmation dialog for a work plan update: the constructor localises captions, the OK handler
' checks the sign-in field against the ship code before accepting, Cancel closes with a cancel
' result, and the FormClosed handler disposes the form. Closing through either button sets
' DialogResult first, so the caller can tell the two outcomes apart. Because the form disposes
' itself when closed, a new instance is needed for each display.
Imports System.Windows.Forms

Public Class dlgPlanUpdate1
    '******************************************************************************
    ''' <summary>Instantiates the logger for this class. </summary>
    Private Shared ReadOnly log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    '******************************************************************************
    '*                      Constructors
    '******************************************************************************
    ''' <summary>Class Constructor.</summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        '>>>>>>>>>>
        ' Language Identification (initialize)
        '<<<<<<<<<<
        If (glbAppInfo.LANG = 1) Then
            ' The Japanese captions replace the designer text only when glbAppInfo.LANG equals 1;
            ' for any other value the controls keep their designer captions.
            setJText(Me, "作業計画の更新", True, 0)
            setJText(Me.lblGuide, "[OK]ボタンを選択すると、作業計画が更新されます。" & vbCrLf & "また、下表の計算結果が確定し、以後の修正はできなくなります。" & vbCrLf & "入力していない作業報告があれば、[キャンセル]ボタンを" & vbCrLf & "選択した後に、それらを入力してください。", True, 0)
            setJText(Me.lblStatusOn, "調査日 : ", True, 0)
            setJText(Me.lblItem, "項目", True, 0)
            setJText(Me.lblOS, "未実施作業", True, 0)
            setJText(Me.lblMP, "計画された" & vbCrLf & "作業", True, 0)
            setJText(Me.lblRate, "(%)", True, 0)
            setJText(Me.lblNonCritical, "重要機器以外", True, 0)
            setJText(Me.lblCritical, "重要機器", True, 0)
            setJText(Me.btnCancel, "キャンセル", True, 0)
            setJText(Me.lblSignin, "サインイン(船コード)", True, 0)
        End If
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    '******************************************************************************
    '*                      PRIVATE Methods
    '******************************************************************************
    '** Name: dlgPlanUpdate_FormClosed
    '** Description: Releases the dialog once it is closed.
    '******************************************************************************
    Private Sub dlgPlanUpdate_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing here releases the form's resources as soon as it closes, so this instance
        ' cannot be shown again after it returns.
        Me.Dispose()
    End Sub
    '******************************************************************************
    '** Name: btnOK_Click
    '** Description: Confirms the plan update after the ship code has been entered.
    '******************************************************************************
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The sign-in text must equal glbAppInfo.SHIP_CODE exactly; an empty or different value
        ' shows a warning, logs it, and returns with the dialog still open and DialogResult
        ' unchanged.
        If (Me.txtSCODE.Text <> glbAppInfo.SHIP_CODE) Then
            glbMSG = setIfLangText("Please input ship code to ""Sign in"" field.", "続行するためにはサインイン欄に船コードを入力してください。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk, CType(-1, MessageBoxDefaultButton))
            Exit Sub
        End If
        ' Setting DialogResult to OK before Close reports a confirmed update to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    '******************************************************************************
    '** Name: btnCancel_Click
    '** Description: Closes the dialog without updating the plan.
    '******************************************************************************
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult to Cancel before Close tells the caller that no update should
        ' happen.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
