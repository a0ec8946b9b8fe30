' Builds an unbound ActiveReports subreport that prints one postponed work report. ReportStart
' sets the captions, in Japanese when LANG is 1 and in English otherwise. It then shows or hides
' the second-confirmer controls and sets the date formats before calling MakeUnBoundData.
' MakeUnBoundData reads the plan row from M_PLAN and the report row from M_REPORT into the shared
' arField buffer and sets arFCnt to 1. DataInitialize declares the field names, and FetchData
' copies arField into those fields once before signalling EOF. Each step reads OPTION_FLAG17 on
' its own, and they rely on it giving the same answer every time.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Public Class arWorkRepSubP
    ''' <summary>
    ''' Number of records FetchData has already handed to the report; it starts at 0 and is compared
    ''' with arFCnt.
    ''' </summary>
    Private cDataCnt As Integer = 0
    ''' <summary>
    ''' Number of records available to FetchData; it stays 0 until MakeUnBoundData finishes, so a
    ''' fetch before then ends the data at once.
    ''' </summary>
    Private arFCnt As Long
    ''' <summary>
    ''' Single-record buffer filled by MakeUnBoundData and read field by field in FetchData.
    ''' </summary>
    Private arField As S_AFLD
    ''' <summary>
    ''' C_Flag2 and ConfirmUser2 are filled only when OPTION_FLAG17 is 1; otherwise they keep their
    ''' default False and Nothing.
    ''' </summary>
    Private Structure S_AFLD
        Dim Code As String
        Dim Item As String
        Dim DeptPic As String
        Dim SMS As String
        Dim RepUser As String
        Dim A_Flag As Boolean
        Dim ApproveUser As String
        Dim C_Flag As Boolean
        Dim ConfirmUser As String
        Dim C_Flag2 As Boolean
        Dim ConfirmUser2 As String
        Dim ReportDate As Date
        Dim OrgDueDate As Date
        Dim Postpone As Date
        Dim FileNo As String
        Dim VoyNo As String
        Dim TotalRunHRep As Double
        Dim OutlineTrouble As String
        Dim ShipsComment As String
        Dim CompanyComment As String
    End Structure

#Region "レポート・イベント"
	''' <summary>
	''' C_FLAG2 and CONFIRM_USER2 are declared only when OPTION_FLAG17 is 1, so every other place
	''' that touches them must test the same option.
	''' </summary>
	Private Sub arWorkRepSubP_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        Me.Fields.Add("CODE")
		Me.Fields.Add("DEPTPIC")
        Me.Fields.Add("SMS")
		Me.Fields.Add("ITEM_NAME")
		Me.Fields.Add("REPORT_USER")
		Me.Fields.Add("A_FLAG")
		Me.Fields.Add("APPROVE_USER")
		Me.Fields.Add("C_FLAG")
		Me.Fields.Add("CONFIRM_USER")
        If getOptionValue("OPTION_FLAG17") = 1 Then
            Me.Fields.Add("C_FLAG2")
            Me.Fields.Add("CONFIRM_USER2")
        End If
		Me.Fields.Add("REPORT_DATE")
		Me.Fields.Add("original_due_date")
		Me.Fields.Add("postpone")
		Me.Fields.Add("FILE_NO")
		Me.Fields.Add("VOY_NO")
		Me.Fields.Add("TOTAL_RUN_HOURS_REP")
		Me.Fields.Add("OUTLINE_TROUBLE")
		Me.Fields.Add("SHIPS_COMMENT")
		Me.Fields.Add("COMPANY_COMMENT")
	End Sub

	''' <summary>
	''' Trace with arFCnt = 1: the first call sees 0 &lt; 1, fills the fields, raises cDataCnt to 1
	''' and returns a record; the second call sees 1 &gt;= 1 and sets EOF, so exactly one detail
	''' record prints.
	''' </summary>
	Private Sub arWorkRepSubP_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData
		If cDataCnt >= arFCnt Then
			eArgs.EOF = True
		Else
			Fields("CODE").Value = arField.Code
            Fields("DEPTPIC").Value = arField.DeptPic
            Fields("SMS").Value = arField.SMS
			Fields("ITEM_NAME").Value = arField.Item
			Fields("REPORT_USER").Value = arField.RepUser
			Fields("A_FLAG").Value = arField.A_Flag
			Fields("APPROVE_USER").Value = arField.ApproveUser
			Fields("C_FLAG").Value = arField.C_Flag
			Fields("CONFIRM_USER").Value = arField.ConfirmUser
            ' Guarded by the same option as in DataInitialize, because those two fields exist only
            ' when it is 1.
            If getOptionValue("OPTION_FLAG17") = 1 Then
                Fields("C_FLAG2").Value = arField.C_Flag2
                Fields("CONFIRM_USER2").Value = arField.ConfirmUser2
            End If
			Fields("REPORT_DATE").Value = arField.ReportDate
			Fields("original_due_date").Value = arField.OrgDueDate
			Fields("postpone").Value = arField.Postpone
			Fields("FILE_NO").Value = arField.FileNo
			Fields("VOY_NO").Value = arField.VoyNo
			Fields("TOTAL_RUN_HOURS_REP").Value = arField.TotalRunHRep
			Fields("OUTLINE_TROUBLE").Value = arField.OutlineTrouble
			Fields("SHIPS_COMMENT").Value = arField.ShipsComment
			Fields("COMPANY_COMMENT").Value = arField.CompanyComment
			cDataCnt += 1
			eArgs.EOF = False
		End If
	End Sub

    Private Sub arWorkRepSubP_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

		' In Japanese mode every caption is set through setJText, and several text boxes are reset
		' to empty strings; in English mode only the header, the equipment name and the confirmer
		' captions change, and the other labels keep their designed text.
		If glbAppInfo.LANG = 1 Then
			setJText(lblHeader, "作業報告書 (作業期日の延伸)", True, 0.5!)
            setJText(lblReportedBy, "報告者", True, 0.5!)
            setJText(lblApprovedBy, "承認者", True, 0.5!)

            If getOptionValue("OPTION_FLAG17") = 1 Then    '会社選択に依ってMモード（ポストポンの分）も２人目の確認者を入った
                setJText(lblConfirmedBy, "確認者(1st)", True, 0.5!)
                setJText(lblConfirmedBy2, "確認者(2nd)", True, 0.5!)
            Else
                setJText(lblConfirmedBy, "確認者", True, 0.5!)
            End If

			setJText(lblCode, "コード", True, 0.5!)
			setJText(lblPIC, "担当", True, 0.5!)
			setJText(lblReportedDate, "報告日", True, 0.5!)
            setJText(lblOrgDueDate, "延伸前の作業期日", True, 0.5!)
            setJText(lblPostpone, "延伸後の作業期日", True, 0.5!)             '言語選択に依って延伸前後の期日のタイトルも自動転換
			setJText(lblItem, "作業項目", True, 0.5!)
			setJText(lblFileNo, "ファイルNo", True, 0.5!)
			setJText(lblVoyNo, "航海No", True, 0.5!)
			setJText(lblTotalRunH, "機器運転時間", True, 0.5!)
			setJText(lblShipsComment, "本船コメント及び要望", True, 0.5!)
			setJText(lblCompanyComment, "会社からのコメント", True, 0.5!)
			setJText(txtReportedBy, "", True, 0.5!)
			setJText(txtApprovedBy, "", True, 0.5!)
			setJText(txtConfirmedBy, "", True, 0.5!)

            If getOptionValue("OPTION_FLAG17") = 1 Then   '会社選択に依ってMモード（ポストポンの分）も２人目の確認者を入った
                setJText(txtConfirmedBy2, "", True, 0.5!)
            End If
			setJText(txtITEM, "", True, 0.5!)
			setJText(txtFileNo, "", True, 0.5!)
			setJText(txtVoyNo, "", True, 0.5!)
			setJText(txtShipsComment, "", True, 0.5!)
			setJText(txtCompanyComment, "", True, 0.5!)
			' The equipment caption comes from getEquipName for the global equipment code and
			' appears in both language branches.
			setJText(lblEQUIPXX, getEquipName(glbEquipCode, 0), True, 0.5!)

		Else
			lblHeader.Text = "Work Report (Postpone)"
            lblEQUIPXX.Text = getEquipName(glbEquipCode, 0)

            If getOptionValue("OPTION_FLAG17") = 1 Then
                setJText(lblConfirmedBy, "Confirmed(1st) By", True, 0.5!)            '会社選択に依ってMモード（ポストポンの分）も２人目の確認者を入った
                setJText(lblConfirmedBy2, "Confirmed(2nd) By", True, 0.5!)              '会社選択に依ってMモード（ポストポンの分）も２人目の確認者を入った
            Else
                setJText(lblConfirmedBy, "Confirmed By", True, 0.5!)
            End If


		End If
		' The SMS column title comes from the application options in either language.
		lblSMS.Text = glbAppOpt.strCatTitle

        ' Example: with OPTION_FLAG17 = 1, the check box, label and text box for the second
        ' confirmer are shown, and FetchData also fills C_FLAG2 and CONFIRM_USER2; any other value
        ' hides them.
        If getOptionValue("OPTION_FLAG17") = 1 Then
            chkConfirmedBy2.Visible = True                   '会社選択に依ってMモード（ポストポンの分）も２人目の確認者を入った
            lblConfirmedBy2.Visible = True               '会社選択に依ってMモード（ポストポンの分）も２人目の確認者を入った
            txtConfirmedBy2.Visible = True                 '会社選択に依ってMモード（ポストポンの分）も２人目の確認者を入った
        Else
            chkConfirmedBy2.Visible = False           '会社選択に依ってMモード（ポストポンの分）も２人目の確認者を入った
            lblConfirmedBy2.Visible = False           '会社選択に依ってMモード（ポストポンの分）も２人目の確認者を入った
            txtConfirmedBy2.Visible = False         '会社選択に依ってMモード（ポストポンの分）も２人目の確認者を入った
        End If

		' All three date boxes share the date format from the application options.
		txtReportedDate.OutputFormat = glbAppOpt.strDATE_FMT
		txtOrgDueDate.OutputFormat = glbAppOpt.strDATE_FMT
		txtPostpone.OutputFormat = glbAppOpt.strDATE_FMT
		' Runs last, after the captions and formats are set; it fills arField and arFCnt, which
		' FetchData needs.
		Call MakeUnBoundData()
	End Sub
#End Region

#Region "未接続データ作成"
	''' <summary>
	''' Runs two queries over one connection and command, keyed by the global company, ship,
	''' equipment, item and serial values, and takes only the first row of each result.
	''' </summary>
	Private Sub MakeUnBoundData()
		Dim cnn As Object = Nothing
		Dim cmd As Object = Nothing
		Dim adp As Object = Nothing
		Dim dtSub As DataTable = Nothing
		Dim SQLStr As String
		Dim strCat1 As String = ""
		Dim strCat2 As String = ""

		'データベースオープン
		cnn = openDatabase(glbCNN_SHPDB)

		'コマンドオブジェクト設定
		setCommandObj(cmd, cnn, "")

		'*************************************
		' 自社データ →Ｍ＿ＰＬＡＮ
		'*************************************
		'SQL文作成
		SQLStr = "SELECT EQUIP_CODE & ITEM_CODE AS CODE, DEPT_CODE & PIC_CODE AS DEPTPIC,"
		' In the SELECT, & joins columns into one string, so DEPTPIC is the department code
		' followed by the PIC code.
		SQLStr = SQLStr & "SMS_CODE, SMS_CODE2, SMS_CODE3, ITEM_NAME, EQUIP_CODE, ITEM_CODE "
		SQLStr = SQLStr & "FROM M_PLAN "
		SQLStr = SQLStr & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
		' Equipment and item codes are quoted string literals with single quotes doubled; the
		' company and ship IDs are inserted unquoted as numbers.
		SQLStr = SQLStr & "AND EQUIP_CODE='" & Replace(glbEquipCode, "'", "''") & "' AND ITEM_CODE='" & Replace(glbItemCode, "'", "''") & "';"
        If glbAppInfo.INIT_DEPT = 0 Then
            ' When INIT_DEPT is 0, every department except 'E' is selected. The Replace rewrites
            ' only the DEPT_CODE test, so an equipment or item code E is left as it is.
            SQLStr = Replace(SQLStr, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        End If
		setCommandObj(cmd, Nothing, SQLStr)

		'アダプタオブジェクト設定
		adp = setDataAdapter(cmd, dtSub)

		'SQL発行（計画実績）
		GetCustomCode(glbEquipCode, glbItemCode, strCat1, strCat2)
        ' Code is built from the two outputs of GetCustomCode, not from the query. Rows(0) raises
        ' an exception if no plan row matches, and DEPTPIC and ITEM_NAME are assigned without
        ' DECODE_Str, so they must not be null.
        With arField
            .Code = strCat1 & strCat2
            .DeptPic = dtSub.Rows(0).Item("DEPTPIC")
            ' The three SMS code columns are each passed through DECODE_Str and joined in order
            ' into a single string.
            .SMS = DECODE_Str(dtSub.Rows(0).Item("SMS_CODE"), 0) & DECODE_Str(dtSub.Rows(0).Item("SMS_CODE2"), 0) & DECODE_Str(dtSub.Rows(0).Item("SMS_CODE3"), 0)
            .Item = dtSub.Rows(0).Item("ITEM_NAME")
        End With

		'*************************************
		' 航海日誌 →Ｍ＿ＲＥＰＯＲＴ
		'*************************************
		SQLStr = "SELECT REPORT_USER, APPROVE_FLAG, APPROVE_USER, CONFIRM_FLAG, CONFIRM_USER,"
        ' The second-confirmer columns are added only under the option; otherwise reading
        ' CONFIRM_FLAG2 below would refer to a column that was not selected.
        If getOptionValue("OPTION_FLAG17") = 1 Then
            SQLStr = SQLStr & " CONFIRM_FLAG2, CONFIRM_USER2,"
        End If
		SQLStr = SQLStr & "REPORT_DATE, original_due_date, DUE_DATE, FILE_NO, VOY_NO, TOTAL_RUN_HOURS_REP,"
		SQLStr = SQLStr & "SHIPS_COMMENT, COMPANY_COMMENT "
		SQLStr = SQLStr & "FROM M_REPORT "
		SQLStr = SQLStr & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
		' REPORT_ID is matched against glbSerial, so one specific report is chosen for the
		' equipment and item.
		SQLStr = SQLStr & "AND EQUIP_CODE='" & Replace(glbEquipCode, "'", "''") & "' AND ITEM_CODE='" & Replace(glbItemCode, "'", "''") & "' AND REPORT_ID=" & glbSerial & ";"

		'コマンドオブジェクト設定
		setCommandObj(cmd, Nothing, SQLStr)

		'アダプタオブジェクト設定
		adp = setDataAdapter(cmd, dtSub)

		'SQL発行（過去航海）
        With arField
            .RepUser = DECODE_Str(dtSub.Rows(0).Item("REPORT_USER"), 0)
            ' APPROVE_FLAG, CONFIRM_FLAG, REPORT_DATE and TOTAL_RUN_HOURS_REP are converted
            ' straight to Boolean, Date and Double, so these columns must hold values.
            .A_Flag = dtSub.Rows(0).Item("APPROVE_FLAG")
            .ApproveUser = DECODE_Str(dtSub.Rows(0).Item("APPROVE_USER"), 0)
            .C_Flag = dtSub.Rows(0).Item("CONFIRM_FLAG")
            .ConfirmUser = DECODE_Str(dtSub.Rows(0).Item("CONFIRM_USER"), 0)
            If getOptionValue("OPTION_FLAG17") = 1 Then
                .C_Flag2 = dtSub.Rows(0).Item("CONFIRM_FLAG2")
                .ConfirmUser2 = DECODE_Str(dtSub.Rows(0).Item("CONFIRM_USER2"), 0)
            End If
            .ReportDate = dtSub.Rows(0).Item("REPORT_DATE")
            .OrgDueDate = DECODE_Date(dtSub.Rows(0).Item("original_due_date"), 5)
            ' The printed "postpone" date is the report's current DUE_DATE, and original_due_date
            ' supplies the date before the postponement.
            .Postpone = DECODE_Date(dtSub.Rows(0).Item("DUE_DATE"), 5)
            .FileNo = DECODE_Str(dtSub.Rows(0).Item("FILE_NO"), 0)
            .VoyNo = DECODE_Str(dtSub.Rows(0).Item("VOY_NO"), 0)
            .TotalRunHRep = dtSub.Rows(0).Item("TOTAL_RUN_HOURS_REP")
            .ShipsComment = DECODE_Str(dtSub.Rows(0).Item("SHIPS_COMMENT"), 0)
            .CompanyComment = DECODE_Str(dtSub.Rows(0).Item("COMPANY_COMMENT"), 0)
        End With

        'データベースクローズ
		closeDatabase(cnn)

		'メモリ解放
		subDispose(dtSub)
		subDispose(adp)
		subDispose(cmd)

		' Set after both reads succeed, which gives FetchData exactly one record to emit.
		arFCnt = 1
	End Sub
#End Region

End Class
