''' <summary>
''' Lets the user pick report work-data XML files from a folder and either import them into the ship
''' database or delete them with their attached files. m_Folder is the folder every handler reads.
''' Load sets it from the INI file, and Browse replaces and saves it; both then call setDataGrid to
''' fill the grid. Import runs FetchData for each checked row: it checks the dates, inserts or
''' updates the M_REPORT row, updates M_PLAN for a new report, and moves the XML and its attachments
''' into glbAttachPATH. Load disables the main form and FormClosed re-enables it, so the main form
''' stays locked while the dialog is open.
''' </summary>
Public Class dlgSelectWorkData
	' ログ出力用
	Private Shared log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
	''' <summary>
	''' Folder whose XML files are listed, imported and deleted. Set in Load, replaced in
	''' btnBrowse_Click, read by setDataGrid, btnImport_Click and deleteWorkData.
	''' </summary>
	Private m_Folder As String

	Public Sub New()
		log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
		Call InitializeComponent()

		' When LANG is 1, the captions, grid font and column headers are replaced with the texts
		' below; otherwise the texts set by InitializeComponent remain. The grid columns are used
		' by index throughout: 0 is the import checkbox, 1 the file name and 2 the work name.
		If glbAppInfo.LANG = 1 Then
			Me.Text = "作業データ"
			Call setJText(lblTitle, "取り込む作業データを選択してください。", True, 0.5!)
			Call setJText(btnImport, "取込", True, 0.5!)
			Call setJText(btnClose, "取消", True, 0.5!)
			Call setJText(btnSelAll, "全選択", True, 0.5!)
			Call setJText(btnDeselAll, "全選択解除", True, 0.5!)
			Call setJText(btnBrowse, "フォルダ参照", True, 0.5!)
			Call setJText(btnDelete, "削除", True, 0.5!)
			With dgvSELFILE
				' Keeps the current style and grows the font by half a point.
				.Font = New System.Drawing.Font("MS UI Gothic", .Font.Size + 0.5, .Font.Style, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
				.Columns.Item(0).HeaderText = "取込対象"
				.Columns.Item(1).HeaderText = "ファイル名"
				.Columns.Item(2).HeaderText = "作業名"
			End With
		End If

		Select Case glbAppInfo.SYSMODE
			Case 0
				btnBrowse.Visible = True	' 履歴データ参照モード(事務所)はフォルダ参照機能を提供
		End Select
		log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
	End Sub

	Private Sub dlgSelectWorkData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
		' The main form is disabled here and re-enabled only in FormClosed, so the two handlers
		' must stay paired.
		Me.TopMost = True
		frmMain.Enabled = False

		' Falls back to My Documents when the INI entry is empty or names a folder that no longer
		' exists.
		m_Folder = GetINIValue("PATH", "WD", "")
		If m_Folder = "" OrElse Not IO.Directory.Exists(m_Folder) Then
			m_Folder = My.Computer.FileSystem.SpecialDirectories.MyDocuments
		End If
		Call setDataGrid()
		log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
	End Sub

	Private Sub dlgSelectWorkData_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
		' Undoes the disabling done in Load.
		frmMain.Enabled = True
		' メモリを解放
		Call MyBase.Dispose()
	End Sub

	Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
		Call Me.Close()
	End Sub

	Private Sub btnSelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelAll.Click
		Dim i As Short = 0
		For i = 0 To dgvSELFILE.RowCount - 1
			' Rows that setDataGrid marked read-only (no usable related work) are skipped, so
			' Select All never checks them.
			If dgvSELFILE.Rows(i).Cells(0).ReadOnly = False Then
				dgvSELFILE.Rows(i).Cells(0).Value = True
			End If
		Next
	End Sub

	Private Sub btnDeselAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeselAll.Click
		Dim i As Short = 0
		For i = 0 To dgvSELFILE.RowCount - 1
			' Clears every row, read-only ones included; for those this changes nothing, since
			' they were never checkable.
			dgvSELFILE.Rows(i).Cells(0).Value = False
		Next
	End Sub


	Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
		With FolderBrowserDialog
			' Opens the dialog at the current folder only if it still exists.
			If IO.Directory.Exists(m_Folder) = False Then
				.SelectedPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
			Else
				.SelectedPath = m_Folder
			End If
			If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
				m_Folder = .SelectedPath
				' Saves the new folder under the same INI key that Load reads, so the next opening
				' starts there, then lists the new folder.
				Call SetINIValue("PATH", "WD", m_Folder, "")
				Call setDataGrid()
			End If
		End With
	End Sub

	Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
		Dim ans As DialogResult
		glbMSG = setIfLangText("Selected Work data and the Work data which has no relation are deleted." & vbCrLf _
							& "Is it deleted?", "選択された作業データ、および関連のない作業データを削除します。" & vbCrLf _
							& "削除しますか?")
		log.WarnFormat("[MESSAGE] {0}", glbMSG)
		ans = gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.YesNo, MessageBoxIcon.Question, CType(-1, MessageBoxDefaultButton))
		If ans = System.Windows.Forms.DialogResult.Yes Then
			log.WarnFormat("[UI] Click Yes")
			' The grid is reloaded because the deleted files must drop off the list, and the
			' buttons are disabled if nothing remains.
			Call deleteWorkData()
			Call setDataGrid()
		Else
			log.WarnFormat("[UI] Click No")
		End If
	End Sub

	Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
		Dim i As Short = 0
		Dim fName As String
		Dim wfName As String = ""
		Dim strMSG As String = ""
		With dgvSELFILE
			Dim p_Folder = m_Folder
			For i = 0 To .RowCount - 1
				' A checkbox the user never touched holds Nothing, which VB converts to False, so
				' the row is skipped.
				If .Rows(i).Cells(0).Value Then
					fName = p_Folder & "\" & .Rows(i).Cells(1).Value
					' FetchData returns an empty string on success, or a message naming the file
					' on refusal.
					strMSG = FetchData(fName)
					If strMSG <> "" Then
						wfName = wfName & vbCrLf & strMSG
					End If
				End If
			Next
		End With
		' Each failure message is appended after a line break. For two refused files the warning
		' reads the headline, then one line per file.
		If wfName = "" Then
			glbMSG = setIfLangText("Work data import has completed.", "作業データは正常に取込まれました。")
			log.WarnFormat("[MESSAGE] {0}", glbMSG)
			gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, CType(-1, MessageBoxDefaultButton))
			Call Me.Close()
		Else
			glbMSG = setIfLangText("Work data import was abnormal.", "取り込めない作業データがあります。")
			glbMSG = glbMSG + wfName
			log.WarnFormat("[MESSAGE] {0}", glbMSG)
			gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, CType(-1, MessageBoxDefaultButton))
			' Imported files were moved out of the folder, so after reloading the grid lists only
			' the files that remain.
			Call setDataGrid()
		End If
	End Sub

	Private Sub setDataGrid()
		log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
		Dim clsXML As New clsXmlLib
		Dim fi() As System.IO.FileInfo
		Dim FOLDER_PATH As String

		FOLDER_PATH = m_Folder
		If FOLDER_PATH = "" Then
			FOLDER_PATH = My.Computer.FileSystem.SpecialDirectories.MyDocuments
		End If
		Call dgvSELFILE.SuspendLayout()
		dgvSELFILE.Rows.Clear()
		' Only XML files directly in the folder are read; subfolders are not searched.
		fi = My.Computer.FileSystem.GetDirectoryInfo(FOLDER_PATH).GetFiles("*.xml")

		Dim i As Short = 0
		For i = 0 To fi.Length - 1
			' A file is listed only if its id tag contains 報告書 and its SHIP_CODE combo value
			' matches this ship's code; all other XML files are ignored.
			If CStr(clsXML.readTagSingle(fi(i).FullName, "id")).IndexOf("報告書") >= 0 Then
				If DECODE_Str(clsXML.readTagListS(fi(i).FullName, "comboField", "SHIP_CODE"), 0) = glbAppInfo.SHIP_CODE Then
					dgvSELFILE.Rows.Add()
					dgvSELFILE.Item(1, dgvSELFILE.Rows.Count - 1).Value = fi(i).Name
					Dim item_equip_code As String = DECODE_Str(clsXML.readTagListS(fi(i).FullName, "comboField", "EQUIP_CODE"), 0)
					Dim item_item_code As String = DECODE_Str(clsXML.readTagListS(fi(i).FullName, "comboField", "ITEM_CODE"), 0)
					Dim mdl_no As String = getItemName(item_equip_code, item_item_code, 1)
					' With no related work item, the row is shown in red and its checkbox is made
					' read-only and grey, so it cannot be imported. deleteWorkData still removes
					' such rows.
					If mdl_no = "" Then
						dgvSELFILE.Item(2, dgvSELFILE.Rows.Count - 1).Style.ForeColor = Color.Red
						dgvSELFILE.Item(2, dgvSELFILE.Rows.Count - 1).Value = setIfLangText("Without related work", "関連作業なし")
						dgvSELFILE.Item(0, dgvSELFILE.Rows.Count - 1).ReadOnly = True
						dgvSELFILE.Item(0, dgvSELFILE.Rows.Count - 1).Style.BackColor = Color.LightGray
					ElseIf mdl_no = "甲板部作業データ" Or mdl_no = "機関部作業データ" Then
						dgvSELFILE.Item(2, dgvSELFILE.Rows.Count - 1).Style.ForeColor = Color.Red
						dgvSELFILE.Item(0, dgvSELFILE.Rows.Count - 1).ReadOnly = True
						dgvSELFILE.Item(0, dgvSELFILE.Rows.Count - 1).Style.BackColor = Color.LightGray
						dgvSELFILE.Item(2, dgvSELFILE.Rows.Count - 1).Value = mdl_no
					Else
						dgvSELFILE.Item(2, dgvSELFILE.Rows.Count - 1).Style.ForeColor = System.Drawing.SystemColors.ControlText
						dgvSELFILE.Item(2, dgvSELFILE.Rows.Count - 1).Value = mdl_no
					End If
				End If
			End If
		Next
		Call dgvSELFILE.ResumeLayout(True)
		Call dgvSELFILE.ClearSelection()
		' Import and Delete are only enabled when at least one file is listed.
		If dgvSELFILE.RowCount > 0 Then
			dgvSELFILE.Rows(0).Selected = True
			btnImport.Enabled = True
			btnDelete.Enabled = True
		Else
			btnImport.Enabled = False
			btnDelete.Enabled = False
		End If
		log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
	End Sub

	''' <summary>
	''' Doubles single quotes for SQL string literals; when DB_TYPE is not 0, backslashes are
	''' doubled first. Example: O'Neil\x becomes O''Neil\\x. Doing quotes first would leave the
	''' result unchanged here, but backslashes must never be introduced after they are doubled.
	''' </summary>
	Private Function EscapeSqlText(ByVal value As String) As String
		If glbAppInfo.DB_TYPE <> 0 Then
			value = Replace(value, "\", "\\")
		End If
		Return Replace(value, "'", "''")
	End Function

	''' <summary>
	''' Resolves both paths to full form and checks that the combined path still starts with baseDir
	''' plus a separator, ignoring case. Example: baseDir C:\wd with fileName ..\a.jpg resolves to
	''' C:\a.jpg, which does not start with C:\wd\, so the result is False. An invalid path makes
	''' GetFullPath throw, which also gives False.
	''' </summary>
	Private Function IsInFolder(ByVal baseDir As String, ByVal fileName As String) As Boolean
		Try
			Dim root As String = System.IO.Path.GetFullPath(baseDir & "\")
			Return System.IO.Path.GetFullPath(baseDir & "\" & fileName).StartsWith(root, StringComparison.OrdinalIgnoreCase)
		Catch ex As Exception
			Return False
		End Try
	End Function

	''' <summary>
	''' Imports one XML file. On success it returns an empty string. On a refusal it returns a
	''' message prefixed with the equipment code, item code and file name, and it closes the
	''' connection before returning.
	''' </summary>
	Private Function FetchData(ByVal p_Fname As String) As String
		log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
		Dim clsXML As New clsXmlLib
		Dim er As DORLELIO.WD_Editfield
		Dim vVal As String
		Dim vRepDate As Date
		Dim vWorkDate As Date
		Dim rTYPE As String
		Dim vEquip As String
		Dim vItem As String
		Dim imgField As ArrayList
		Dim audField As ArrayList
		Dim freeimgField As ArrayList
		Dim i As Short

		Dim strDir As String = System.IO.Path.GetDirectoryName(p_Fname)
		Dim strFName As String = System.IO.Path.GetFileNameWithoutExtension(p_Fname)

		Dim strMSG As String = ""
		Dim EF As ArrayList = clsXML.readTagList(p_Fname, "editField")
		Dim CF As ArrayList = clsXML.readTagList(p_Fname, "comboField")
		imgField = clsXML.readImageFList(p_Fname, "cameraImageFile")
		freeimgField = clsXML.readImageFList(p_Fname, "freeImageFile")
		audField = clsXML.readAudioFList(p_Fname, "audioFile")

		vEquip = clsXML.readTagListS(p_Fname, "comboField", "EQUIP_CODE")
		vItem = clsXML.readTagListS(p_Fname, "comboField", "ITEM_CODE")
		vVal = clsXML.readTagListS(p_Fname, "editField", "WORK_DATE")

		' A missing or non-date WORK_DATE, or one after today, refuses the file before the
		' database is opened.
		If Not IsDate(vVal) Then
			strMSG = "[" & vEquip & vItem & " (" & System.IO.Path.GetFileName(p_Fname) & ")] : "
			strMSG = strMSG & setIfLangText("Work date is not input.", "作業日が入力されていません。")
			log.DebugFormat("[TRACE] Return {0} : {1}", 1, System.Reflection.MethodBase.GetCurrentMethod().Name)
			FetchData = strMSG
			Exit Function
		ElseIf CDate(vVal) > Today Then
			strMSG = "[" & vEquip & vItem & " (" & System.IO.Path.GetFileName(p_Fname) & ")] : "
			strMSG = strMSG & setIfLangText("The future report can't be import.", "当日より未来の報告書は取り込めません。")
			log.DebugFormat("[TRACE] Return {0} : {1}", 2, System.Reflection.MethodBase.GetCurrentMethod().Name)
			FetchData = strMSG
			Exit Function
		End If
		vWorkDate = vVal
		vVal = clsXML.readTagListS(p_Fname, "editField", "REPORT_DATE")
		If Not IsDate(vVal) Then
			' A missing or invalid REPORT_DATE defaults to today instead of refusing the file.
			vRepDate = Today
		Else
			vRepDate = vVal
		End If

		vVal = clsXML.readTagSingle(p_Fname, "id")
		' An id containing 故障 or Trouble makes this a T report; any other id makes it R. The type
		' decides which fields the UPDATE writes and how M_PLAN is updated.
		If vVal.IndexOf("故障") >= 0 Or vVal.IndexOf("Trouble") >= 0 Then
			rTYPE = "T"
		Else
			rTYPE = "R"
		End If

		Dim CN As Object = Nothing
		Dim CMD1 As Object = Nothing
		Dim CMD2 As Object = Nothing
		Dim DR As Object = Nothing
		Dim strSQL As String
		Dim curID As Long
		Dim val As String = ""
		Dim newRecord As Boolean = False
		Dim postpone_date As Date
		Dim total_run_hour As Double
		Dim next_due_date As Date

		CN = openDatabase(glbCNN_SHPDB)

		Call setCommandObj(CMD1, CN, "")

		' If a postpone record exists and the work date falls before its date, the file is
		' refused; both dates are compared after the same convDate conversion.
		If getPostponReport(vEquip, vItem, postpone_date) Then
			If convDate(vWorkDate, 1).CompareTo(convDate(postpone_date, 1)) < 0 Then
				strMSG = "[" & vEquip & vItem & " (" & System.IO.Path.GetFileName(p_Fname) & ")] : "
				strMSG = strMSG & setIfLangText("'Postpone' has been already registered. Please enter Work Data after deleting 'Postpone'.", "延伸日が既に登録されています。延伸報告を削除した後に作業データを取り込んでください。")
				Call subDispose(CMD1)
				closeDatabase(CN)
				log.DebugFormat("[TRACE] Return {0} : {1}", 3, System.Reflection.MethodBase.GetCurrentMethod().Name)
				Return strMSG
			End If
		End If

		Call setCommandObj(CMD2, CN, "")
		strSQL = "SELECT * FROM M_PLAN "
		strSQL = strSQL & "WHERE DEPT_CODE='E' AND COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
		strSQL = strSQL & "AND EQUIP_CODE='" & EscapeSqlText(vEquip) & "' AND ITEM_CODE='" & EscapeSqlText(vItem) & "';"
		' Selects the plan row from the E department, or from any other department when INIT_DEPT
		' is 0.
		If glbAppInfo.INIT_DEPT = 0 Then		' 船舶のデフォルト設定が甲板部の場合
			strSQL = Replace(strSQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
		End If
		Call setCommandObj(CMD1, Nothing, strSQL)
		DR = setDataReader(CMD1)
		' If no plan row matches, next_due_date keeps its default value and total_run_hour stays
		' 0.
		If DR.Read Then
			next_due_date = getNextDueDate(0, DR, convDate(vWorkDate, 1))
			total_run_hour = calcTotalRunHRep(DR, convDate(vWorkDate, 1))
		End If
		Call closeDataReader(DR)

		' A report is identified by company, ship, equipment, item and work date. A file with the
		' same key as an existing row updates that row instead of adding one.
		strSQL = "SELECT REPORT_ID FROM M_REPORT "
		strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
		strSQL = strSQL & "AND EQUIP_CODE='" & EscapeSqlText(vEquip) & "' AND ITEM_CODE='" & EscapeSqlText(vItem) & "' "
		strSQL = strSQL & "AND " & "WORK_DATE=" & DECODE_Date(vWorkDate, 8) & ";"
		Call setCommandObj(CMD1, Nothing, strSQL)
		curID = NULLToZERO(CMD1.ExecuteScalar)

		If curID = 0 Then
			newRecord = True
			' INSERT
			strSQL = "INSERT INTO M_REPORT (COMPANY_ID, SHIP_ID, EQUIP_CODE, ITEM_CODE, REPORT_DATE, WORK_DATE, REPORT_TYPE) "
			strSQL = strSQL & "VALUES ("
			strSQL = strSQL & glbCompanyID & ","
			strSQL = strSQL & glbAppInfo.SHIP_ID & ","
			strSQL = strSQL & "'" & EscapeSqlText(vEquip) & "',"
			strSQL = strSQL & "'" & EscapeSqlText(vItem) & "',"
			strSQL = strSQL & DECODE_Date(vRepDate, 8) & ","
			strSQL = strSQL & DECODE_Date(vWorkDate, 8) & ","
			strSQL = strSQL & "'" & rTYPE & "');"
			Call setCommandObj(CMD2, Nothing, strSQL)
			log.InfoFormat("[DB] {0}", strSQL)		' INFOレベル以上(ログ出力対象の場合)だけ出力する
			CMD2.ExecuteNonQuery()

			' Reads back the key of the row just inserted: @@IDENTITY when DB_TYPE is 0,
			' LAST_INSERT_ID() otherwise. Both run on the same connection as the INSERT.
			If glbAppInfo.DB_TYPE = 0 Then
				strSQL = "SELECT @@IDENTITY;"
			Else	 '  DB_TYPE = DB_MYSQL
				strSQL = "SELECT LAST_INSERT_ID() FROM M_REPORT;"
			End If
			Call setCommandObj(CMD1, Nothing, strSQL)
			curID = CMD1.ExecuteScalar
		Else
			' 既に作成された報告書の更新時，承認済み報告書を再度取り込もうとしていないかチェック
			strSQL = "SELECT APPROVE_FLAG FROM M_REPORT "
			strSQL = strSQL & "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " "
			strSQL = strSQL & "AND EQUIP_CODE='" & EscapeSqlText(vEquip) & "' AND ITEM_CODE='" & EscapeSqlText(vItem) & "' "
			strSQL = strSQL & "AND " & "WORK_DATE=" & DECODE_Date(vWorkDate, 8) & ";"
			Call setCommandObj(CMD1, Nothing, strSQL)
			If CMD1.ExecuteScalar Then
				strMSG = "[" & vEquip & vItem & " (" & System.IO.Path.GetFileName(p_Fname) & ")] : "
				strMSG = strMSG & setIfLangText("I tried to take the Work data which is already approved in once again.", "承認済みの作業データを再度取り込もうとしました。")
				Call subDispose(CMD1)
				Call subDispose(CMD2)
				closeDatabase(CN)
				log.DebugFormat("[TRACE] Return {0} : {1}", 4, System.Reflection.MethodBase.GetCurrentMethod().Name)
				Return strMSG
			End If
		End If

		' ｲﾒｰｼﾞﾌｧｲﾙを削除
		Call subDeleteFile(glbAttachPATH, glbAppInfo.SHIP_CODE & "-" & vEquip & vItem & "-" & vWorkDate.ToString("yyyyMMdd") & "*.*")
		' checkReportNewest decides whether next_due_date is written in the UPDATE below; when it
		' is false, that column is left as it was.
		Dim repNewest As Boolean
		repNewest = checkReportNewest(vEquip, vItem, curID)

		' UPDATE
		strSQL = "UPDATE M_REPORT SET "
		' Each editField whose ID matches a column for this report type adds one assignment ending
		' in ", ". IDs that do not match are ignored. Text goes through DECODE_Str and numbers
		' through NULLToZERO. ATTACHMENT is always appended last, so the SET list never ends with
		' a stray comma.
		For i = 0 To EF.Count - 1
			er = EF(i)
			If rTYPE = "R" Then
				Select Case er.ID
					Case "REPORT_USER"
						strSQL = strSQL & "REPORT_USER=" & DECODE_Str(er.Value, 2) & ", "
					Case "FILE_NO"
						strSQL = strSQL & "FILE_NO=" & DECODE_Str(er.Value, 2) & ", "
					Case "VOY_NO"
						strSQL = strSQL & "VOY_NO=" & DECODE_Str(er.Value, 2) & ", "
					Case "PLACE"
						strSQL = strSQL & "PLACE=" & DECODE_Str(er.Value, 2) & ", "
					Case "next_due_date"
						If repNewest Then
							strSQL = strSQL & "next_due_date=" & DECODE_Date(next_due_date, 8) & ", "
						End If
					Case "TROUBLE_POINT"
						strSQL = strSQL & "TROUBLE_POINT=" & DECODE_Str(er.Value, 2) & ", "
					Case "TROUBLE_PARTS"
						strSQL = strSQL & "TROUBLE_PARTS=" & DECODE_Str(er.Value, 2) & ", "
					Case "WORKING_HOURS"
						strSQL = strSQL & "WORKING_HOURS=" & NULLToZERO(er.Value) & ", "
					Case "TOTAL_RUN_HOURS_REP"
						strSQL = strSQL & "TOTAL_RUN_HOURS_REP=" & NULLToZERO(er.Value) & ", "
					Case "WORKING_MEMBERS"
						strSQL = strSQL & "WORKING_MEMBERS=" & NULLToZERO(er.Value) & ", "
					Case "OUTLINE_TROUBLE"
						strSQL = strSQL & "OUTLINE_TROUBLE=" & DECODE_Str(er.Value, 2) & ", "
					Case "SHIPS_COMMENT"
						strSQL = strSQL & "SHIPS_COMMENT=" & DECODE_Str(er.Value, 2) & ", "
				End Select
			Else
				Select Case er.ID
					Case "REPORT_USER"
						strSQL = strSQL & "REPORT_USER=" & DECODE_Str(er.Value, 2) & ", "
					Case "FILE_NO"
						strSQL = strSQL & "FILE_NO=" & DECODE_Str(er.Value, 2) & ", "
					Case "VOY_NO"
						strSQL = strSQL & "VOY_NO=" & DECODE_Str(er.Value, 2) & ", "
					Case "PLACE"
						strSQL = strSQL & "PLACE=" & DECODE_Str(er.Value, 2) & ", "
					Case "REASON"
						strSQL = strSQL & "REASON=" & DECODE_Str(er.Value, 2) & ", "
					Case "next_due_date"
						If repNewest Then
							strSQL = strSQL & "next_due_date=" & DECODE_Date(next_due_date, 8) & ", "
						End If
					Case "TOTAL_RUN_HOURS_REP"
						' For T reports this value is written through NULLToNULLStr rather than
						' NULLToZERO as in the R branch.
						strSQL = strSQL & "TOTAL_RUN_HOURS_REP=" & NULLToNULLStr(er.Value) & ", "
					Case "ME_STOP_HOURS"
						strSQL = strSQL & "ME_STOP_HOURS=" & NULLToZERO(er.Value) & ", "
					Case "ME_REDUC_HOUR"
						strSQL = strSQL & "ME_REDUC_HOUR=" & NULLToZERO(er.Value) & ", "
					Case "DELAY_HOUR"
						strSQL = strSQL & "DELAY_HOUR=" & NULLToZERO(er.Value) & ", "
					Case "CARGO_DELAY_HOUR"
						strSQL = strSQL & "CARGO_DELAY_HOUR=" & NULLToZERO(er.Value) & ", "
					Case "WORKING_HOURS"
						strSQL = strSQL & "WORKING_HOURS=" & NULLToZERO(er.Value) & ", "
					Case "WORKING_MEMBERS"
						strSQL = strSQL & "WORKING_MEMBERS=" & NULLToZERO(er.Value) & ", "
					Case "OUTLINE_TROUBLE"
						strSQL = strSQL & "OUTLINE_TROUBLE=" & DECODE_Str(er.Value, 2) & ", "
					Case "PRESUMED_CAUSE"
						strSQL = strSQL & "PRESUMED_CAUSE=" & DECODE_Str(er.Value, 2) & ", "
					Case "SHIPS_COMMENT"
						strSQL = strSQL & "SHIPS_COMMENT=" & DECODE_Str(er.Value, 2) & ", "
				End Select
			End If
		Next
		' A combo value of V, in any case, is written as TRUE; any other value is written as
		' FALSE.
		For i = 0 To CF.Count - 1
			er = CF(i)
			If rTYPE = "R" Then
				Select Case er.ID
					Case "allPendingCleared"
						strSQL = strSQL & "allPendingCleared=" & IIf(er.Value.ToUpper = "V", "TRUE", "FALSE") & ", "
					Case "TEMP_REPAIR"
						strSQL = strSQL & "TEMP_REPAIR=" & IIf(er.Value.ToUpper = "V", "TRUE", "FALSE") & ", "
					Case "PENDING_REPAIR"
						strSQL = strSQL & "PENDING_REPAIR=" & IIf(er.Value.ToUpper = "V", "TRUE", "FALSE") & ", "
				End Select
			Else
				Select Case er.ID
					Case "REPAIR_SHIPSHAND"
						strSQL = strSQL & "REPAIR_SHIPSHAND=" & IIf(er.Value.ToUpper = "V", "TRUE", "FALSE") & ", "
					Case "allPendingCleared"
						strSQL = strSQL & "allPendingCleared=" & IIf(er.Value.ToUpper = "V", "TRUE", "FALSE") & ", "
					Case "TEMP_REPAIR"
						strSQL = strSQL & "TEMP_REPAIR=" & IIf(er.Value.ToUpper = "V", "TRUE", "FALSE") & ", "
					Case "PENDING_REPAIR"
						strSQL = strSQL & "PENDING_REPAIR=" & IIf(er.Value.ToUpper = "V", "TRUE", "FALSE") & ", "
				End Select
			End If
		Next
		Dim idx As Short
		Dim f1 As String
		' The attachment list starts with the XML file name. Because idx starts at 1, every
		' attachment name is preceded by a comma, and at most nine attachments are listed, images
		' first, then audio.
		idx = 1
		val = strFName & ".xml"
		For i = 0 To imgField.Count - 1
			er = imgField(i)
			f1 = glbAppInfo.SHIP_CODE & "-" & vEquip & vItem & "-" & vWorkDate.ToString("yyyyMMdd") & "_" & er.Value
			' A source file is named after the XML file's base name plus _ and the tag value; its
			' new name is ship code, equipment and item codes, work date and the same tag value.
			' Both paths must stay inside their folders, and the source must exist.
			If IsInFolder(strDir, strFName & "_" & er.Value) AndAlso IsInFolder(glbAttachPATH, f1) AndAlso System.IO.File.Exists(strDir & "\" & strFName & "_" & er.Value) Then ' 添付ファイルあり
				If idx < 10 Then
					If idx > 0 Then
						val = val & ","
					End If
					val = val & f1
					idx += 1
				Else
					' After nine attachments, any further source file is deleted instead of
					' listed. For example, with eleven camera images, the tenth and eleventh are
					' removed and no audio file is kept.
					System.IO.File.Delete(strDir & "\" & strFName & "_" & er.Value)
				End If
			End If
		Next
		For i = 0 To audField.Count - 1
			er = audField(i)
			f1 = glbAppInfo.SHIP_CODE & "-" & vEquip & vItem & "-" & vWorkDate.ToString("yyyyMMdd") & "_" & er.Value
			If IsInFolder(strDir, strFName & "_" & er.Value) AndAlso IsInFolder(glbAttachPATH, f1) AndAlso System.IO.File.Exists(strDir & "\" & strFName & "_" & er.Value) Then ' 添付ファイルあり
				If idx < 10 Then
					If idx > 0 Then
						val = val & ","
					End If
					val = val & f1
					idx += 1
				Else
					System.IO.File.Delete(strDir & "\" & strFName & "_" & er.Value)
				End If
			End If
		Next

		strSQL = strSQL & "ATTACHMENT='" & EscapeSqlText(val) & "' "

		' curID is either the existing report or the row inserted above, so the UPDATE always
		' targets a single report.
		strSQL = strSQL & "WHERE REPORT_ID=" & curID & ";"
		Call setCommandObj(CMD2, Nothing, strSQL)
		log.InfoFormat("[DB] {0}", strSQL)		' INFOレベル以上(ログ出力対象の場合)だけ出力する
		CMD2.ExecuteNonQuery()

		' M_PLAN and the schedule display are only updated for a newly inserted report;
		' re-importing over an existing one leaves them alone. R passes the work date three times,
		' while T passes next_due_date in the second date slot.
		If newRecord Then
			If rTYPE = "R" Then
				Call updateMPlan(CN, vEquip, vItem, curID, rTYPE, vWorkDate, vWorkDate, vWorkDate, total_run_hour)
			Else
				Call updateMPlan(CN, vEquip, vItem, curID, rTYPE, vWorkDate, next_due_date, vWorkDate, total_run_hour)
			End If
			Call RedispTargetSTP(CN, vEquip, vItem, vWorkDate, vWorkDate, rTYPE, "")
		End If

		If strMSG = "" Then
			For i = 0 To imgField.Count - 1
				er = imgField(i)
				val = glbAppInfo.SHIP_CODE & "-" & vEquip & vItem & "-" & vWorkDate.ToString("yyyyMMdd") & "_" & er.Value
				If IsInFolder(strDir, strFName & "_" & er.Value) AndAlso IsInFolder(glbAttachPATH, val) AndAlso System.IO.File.Exists(strDir & "\" & strFName & "_" & er.Value) Then ' 添付ファイルあり
					' Moves each listed attachment into glbAttachPATH under its new name. The
					' earlier subDeleteFile pattern, ship code, codes and work date followed by
					' any suffix, covers these names, which keeps File.Move from finding an
					' existing target. Surplus files were already deleted, so only up to nine
					' remain.
					Call System.IO.File.Move(strDir & "\" & strFName & "_" & er.Value, glbAttachPATH & "\" & val)
				End If
			Next
			For i = 0 To audField.Count - 1
				er = audField(i)
				val = glbAppInfo.SHIP_CODE & "-" & vEquip & vItem & "-" & vWorkDate.ToString("yyyyMMdd") & "_" & er.Value
				If IsInFolder(strDir, strFName & "_" & er.Value) AndAlso IsInFolder(glbAttachPATH, val) AndAlso System.IO.File.Exists(strDir & "\" & strFName & "_" & er.Value) Then ' 添付ファイルあり
					Call System.IO.File.Move(strDir & "\" & strFName & "_" & er.Value, glbAttachPATH & "\" & val)
				End If
			Next
			' Free images are not kept: they are deleted from the work folder and never listed in
			' ATTACHMENT.
			For i = 0 To freeimgField.Count - 1
				er = freeimgField(i)
				If IsInFolder(strDir, strFName & "_" & er.Value) AndAlso System.IO.File.Exists(strDir & "\" & strFName & "_" & er.Value) Then ' 添付ファイルあり
					System.IO.File.Delete(strDir & "\" & strFName & "_" & er.Value)
				End If
			Next
			' The XML itself is moved into glbAttachPATH under the same ship, codes and date
			' prefix, keeping its extension; this removes it from the grid on the next reload.
			val = glbAppInfo.SHIP_CODE & "-" & vEquip & vItem & "-" & vWorkDate.ToString("yyyyMMdd") & System.IO.Path.GetExtension(p_Fname)
			If IsInFolder(glbAttachPATH, val) Then
				Call System.IO.File.Move(p_Fname, glbAttachPATH & "\" & val)
			End If
		End If

		' The reader, both commands and the connection are released in this order on the success
		' path.
		Call subDispose(DR)
		Call subDispose(CMD1)
		Call subDispose(CMD2)
		closeDatabase(CN)
		clsXML = Nothing
		log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
		FetchData = strMSG
	End Function

	''' <summary>
	''' Deletes each row that is checked or locked (no related work), except rows with the two work
	''' names kept by setDataGrid. Each deleted file loses its camera, audio and free-image
	''' attachments first; the caller reloads the grid afterwards.
	''' </summary>
	Private Sub deleteWorkData()
		log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
		Dim clsXML As New clsXmlLib
		Dim imgField As ArrayList
		Dim audField As ArrayList
		Dim freeimgField As ArrayList
		Dim i As Short
		Dim j As Short
		Dim path As String
		Dim strDir As String
		Dim strFName As String
		strDir = m_Folder
		With dgvSELFILE
			For i = 0 To .RowCount - 1
				' Locked rows are deleted even though their checkbox cannot be ticked, matching
				' the confirmation text that unrelated work data is also removed.
				If .Rows(i).Cells(0).Value = True OrElse .Rows(i).Cells(0).ReadOnly = True Then
					If Not (.Rows(i).Cells(2).Value = "甲板部作業データ" Or .Rows(i).Cells(2).Value = "機関部作業データ") Then
						path = strDir & "\" & .Rows(i).Cells(1).Value         ' ファイル名の設定
						strFName = System.IO.Path.GetFileNameWithoutExtension(path)
						imgField = clsXML.readImageFList(path, "cameraImageFile")
						freeimgField = clsXML.readImageFList(path, "freeImageFile")
						audField = clsXML.readAudioFList(path, "audioFile")
						For j = 0 To imgField.Count - 1
							path = strDir & "\" & strFName & "_" & CType(imgField(j), WD_Editfield).Value
							' Each attachment path must resolve inside the work folder and exist
							' before it is deleted; missing files are skipped without error.
							If IsInFolder(strDir, strFName & "_" & CType(imgField(j), WD_Editfield).Value) AndAlso System.IO.File.Exists(path) Then
								System.IO.File.Delete(path)
							End If
						Next
						For j = 0 To audField.Count - 1
							path = strDir & "\" & strFName & "_" & CType(audField(j), WD_Editfield).Value
							If IsInFolder(strDir, strFName & "_" & CType(audField(j), WD_Editfield).Value) AndAlso System.IO.File.Exists(path) Then
								System.IO.File.Delete(path)
							End If
						Next
						For j = 0 To freeimgField.Count - 1
							path = strDir & "\" & strFName & "_" & CType(freeimgField(j), WD_Editfield).Value
							If IsInFolder(strDir, strFName & "_" & CType(freeimgField(j), WD_Editfield).Value) AndAlso System.IO.File.Exists(path) Then
								System.IO.File.Delete(path)
							End If
						Next
						' The XML file is deleted last, after its attachment lists have been read
						' from it.
						Call System.IO.File.Delete(strDir & "\" & .Rows(i).Cells(1).Value)
					End If
				End If
			Next
		End With
		log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
	End Sub
End Class
