''' <summary>
''' Shows the logged-in user's name and ticks the permission boxes that match their authority level,
''' and translates the captions into Japanese when that display language is selected. It then hands
''' off to the main form. The constructor sets the captions and the provider version. Load fills in
''' the user, the permissions and the auto-close flag read from the INI file. The first Activated
''' event, when the auto-close flag is ticked, or a click on the close button then runs
''' Initial_load, shows frmMain and disposes this form. State moves between steps only through the
''' shared glbAppInfo, glbAppOpt and related globals.
''' </summary>
Public Class frmGuide

    Private Shared ReadOnly log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ' 初期display
    Private w_Init As Boolean = False

#Region " form "

    Public Sub New()

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)


        ' setJText takes an Object, so each control is passed through this variable and then
        ' assigned back to its field.
        Dim myObj As Object

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' 表示言語対応
        If (glbAppInfo.LANG = 1) Then
            myObj = Me
            setJText(myObj, " - [ガイダンス]", True, 0)
            myObj = Me.lblGuide1
            setJText(myObj, "あなたは", True, 0)
            Me.lblGuide1 = myObj
            Me.lblPERSON.Location.Offset(-133, 0)
            myObj = Me.lblGuide2
            setJText(myObj, "でログインしており、下記の権限があります。", True, 0)
            Me.lblGuide2 = myObj
            myObj = Me.chkAdmin
            setJText(myObj, "システム管理", True, 0)
            Me.chkAdmin = myObj
            myObj = Me.chkApprov
            setJText(myObj, "承認", True, 0)
            Me.chkApprov = myObj
            myObj = Me.chkInput
            setJText(myObj, "データ入力", True, 0)
            Me.chkInput = myObj
            myObj = Me.chkReview
            setJText(myObj, "データ参照", True, 0)
            Me.chkReview = myObj
            myObj = Me.lblGuide3
            setJText(myObj, "システム管理者により""パスワード変更""画面において" & vbCrLf & _
                "パスワード及び権限の変更が可能です。", True, 0)
            Me.lblGuide3 = myObj
            myObj = Me.chkGuide
            setJText(myObj, "次回よりこの画面を自動で閉じる。", True, 0)
            Me.chkGuide = myObj
            myObj = Me.btnClose
            setJText(myObj, "閉じる", True, 0)
            Me.btnClose = myObj
        End If

        ' FILEDSN が存在していない場合は、PROVIDERのバージョンを取得する
        If (glbAppInfo.DB_TYPE <> 1) Then
            ' Runs only when DB_TYPE is not 1, and stores the provider check result in glbOledbVer
            ' for later use.
            glbOledbVer = IsExistOleDbProvider()
        End If

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    Private Sub frmGuide_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        If w_Init = True Then
            Exit Sub
        End If
        w_Init = True

        ' Paints the form before Initial_load, which can take a while, so the user sees it during
        ' loading.
        Me.Refresh()

        ' Load has already run by now, so chkGuide reflects the INI flag, and a checked box skips
        ' waiting for the close button.
        If (chkGuide.Checked = True) Then
            If (Initial_load() = False) Then
                Application.Exit()
            End If
            glbSkipEvnt = True
            frmMain.Show()
            Me.Dispose()
        End If

    End Sub

    Private Sub frmGuide_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' システムモードの表示 2012/2/15
        Select Case (glbAppInfo.SYSMODE)
            Case 0       ' SBS
                ' For example, with TITLE "X" and Japanese text the caption becomes "X [SBS] -
                ' [ガイダンス]". Any other SYSMODE leaves the caption unchanged.
                Me.Text = glbAppInfo.TITLE & " [SBS]" & Me.Text
            Case 1       ' HQS
                Me.Text = glbAppInfo.TITLE & " [HQS]" & Me.Text
            Case 2       ' PICS
                Me.Text = glbAppInfo.TITLE & " [PICS]" & Me.Text
        End Select

        Me.lblPERSON.Text = "'" & glbAppInfo.USER & "'"

        ' Places the user name right after the first label's right edge, so it follows that label
        ' whatever its width.
        Me.lblPERSON.Left = Me.lblGuide1.Left + Me.lblGuide1.Width

        ' Permissions are cumulative: 2 ticks all four boxes, 3 drops admin, 4 keeps input and
        ' review, 5 keeps review only, and any other value leaves all unticked.
        Select Case (glbAppInfo.AUTHOR)
            Case 2
                Me.chkAdmin.Checked = True
                Me.chkApprov.Checked = True
                Me.chkInput.Checked = True
                Me.chkReview.Checked = True
            Case 3
                Me.chkApprov.Checked = True
                Me.chkInput.Checked = True
                Me.chkReview.Checked = True
            Case 4
                Me.chkInput.Checked = True
                Me.chkReview.Checked = True
            Case 5
                Me.chkReview.Checked = True
        End Select

        ' 次回よりこの画面を自動で閉じる
        glbAppOpt.valGUID_VIEW = GetINIValue("SYSTEM", "INIT_GUIDE", "")
        ' Only the value 1 ticks the box, and an empty or other value leaves it unticked.
        If (glbAppOpt.valGUID_VIEW = 1) Then
            Me.chkGuide.Checked = True
        Else
            Me.chkGuide.Checked = False
        End If

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click

        If (Initial_load() = False) Then
            Application.Exit()
        End If
        ' Initial_load only writes "1" when the box is ticked, so this step also saves "0" when
        ' the user has unticked it.
        glbAppOpt.valGUID_VIEW = 0
        If (Me.chkGuide.Checked = True) Then
            glbAppOpt.valGUID_VIEW = 1
        End If
        SetINIValue("SYSTEM", "INIT_GUIDE", glbAppOpt.valGUID_VIEW.ToString(), "")

        glbSkipEvnt = True
        frmMain.Show()
        Me.Dispose()

    End Sub

#End Region

#Region " Initial Load Function "

    'IniFile 情報読込み処理
    Private Function Initial_load() As Boolean

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' ボタン接続不能
        Me.btnClose.Enabled = False

        ' ｶｰｿﾙをビジー状態に
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' 次回よりこの画面を自動で閉じる
        If (Me.chkGuide.Checked = True) Then
            SetINIValue("SYSTEM", "INIT_GUIDE", "1", "")
            glbAppOpt.valGUID_VIEW = 1
        End If

        ' テーブル更新処理
        AlterTable()
        AlterTableWK()
        CreateAttacheFolder()

        ' SPICS連携環境情報読込
        glbAppInfo.SPICS_LINK = chkSPICSLINK()

        ' PMS用に作成したストアド実行  ログイン名と該当データで存在する場合は実行 2019/12/27 補助データ対応
        ChkUseDORLELIO()

        ' 共通フォルダチェック SBS未連携分
        If (glbAppInfo.SYSMODE = 0) Then
            ' The common folder check runs only in SBS mode (0) and when OPTION_FLAG10 is anything
            ' other than "0".
            If (getOptionValue("OPTION_FLAG10") <> "0") Then
                CreateCheckSFolder()
            End If
        End If

        Call getControlOption()

        ' 設備は8バイト固定長D2ITC対応 2010/3/20
        ' iniファイルの設備データ長取得
        glbEquipLen = NULLToZERO(getOptionValue("OPTION_DATA5"))
        ' 0の場合、8(デフォルト)をセットする
        If glbEquipLen = 0 Then glbEquipLen = 8

        ' The INI value is the default, and the M_PERSON row below can override it.
        glbAppInfo.INIT_DEPT = GetINIValue("SYSTEM", "INIT_DEPT", "")

        ' ログイン者所属部署データが存在する場合は、初期選択データをセット
        Dim obj As Object = Nothing, cmd As Object = Nothing, reader As Object = Nothing
        obj = openDatabase(glbCNN_SYSDB)
        setCommandObj(cmd, obj, "")
        ' Single quotes in the user name are doubled, for example a'b becomes a''b, so the name
        ' stays inside the SQL literal.
        Dim sqlstr As String = "SELECT * FROM M_PERSON WHERE COMPANY_ID=" & glbCompanyID & " AND USER_NAME='" & Replace(glbAppInfo.USER, "'", "''") & "';"
        setCommandObj(cmd, obj, sqlstr)
        reader = cmd.ExecuteReader()
        If reader.Read() Then
            ' DEPT_CODE "E" gives 1, any other non-empty code gives 0, and an empty code keeps the
            ' INI value. If no row is found, INIT_DEPT and INIT_PIC keep their earlier values.
            If (DECODE_Str(reader("DEPT_CODE"), 0) = "E") Then
                glbAppInfo.INIT_DEPT = 1
            ElseIf (DECODE_Str(reader("DEPT_CODE"), 0) <> "") Then
                glbAppInfo.INIT_DEPT = 0
            End If
            If (DECODE_Str(reader("PIC_CODE"), 0) <> "") Then
                glbAppInfo.INIT_PIC = DECODE_Str(reader("PIC_CODE"), 0)
            Else
                glbAppInfo.INIT_PIC = ""
            End If
        End If
        ' The reader is closed before its connection.
        closeDataReader(reader)

        closeDatabase(obj)

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Return True

    End Function

#End Region

End Class
