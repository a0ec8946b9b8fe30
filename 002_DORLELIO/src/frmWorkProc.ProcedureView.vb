' Loads the work-procedure form for the plan row selected in the main window, then fills the
' consumed-parts grid for the same maintenance item. Set_WorkProc_View reads the selected row of
' the long-term or short-term plan grid on frmMain, chosen by glbWorkProcOpenMode. It converts
' that row's codes through GetOrgCode into orgEquipCode and orgItemCode, loads the matching M_PLAN
' record into the controls, and sets button visibility from job type, system mode and user
' authority. set_Csmd_View builds its parts query from those same orgEquipCode and orgItemCode
' fields, so it needs Set_WorkProc_View to have run first. Both queries switch to the non-'E'
' departments when INIT_DEPT is 0.
Imports System.Data.OleDb

Imports System.Drawing.Printing

Imports System.ComponentModel
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Partial Public Class frmWorkProc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the controls from the first M_PLAN record matching the selected plan row's codes, then
    ''' always ends in setNoEditMode unless the open mode is unknown.
    ''' </summary>
    Public Sub Set_WorkProc_View()
        log.DebugFormat("[TRACE] BEGIN : {0}", Reflection.MethodBase.GetCurrentMethod().Name)

        Dim equipCode As String
        Dim itemCode As String
        Dim RowIX As Long

        '-------------------------------------------------------
        ' (1)前処理:変数にデータを格納
        '-------------------------------------------------------
        'オープンモードに応じた画面の初期化
        Select Case glbWorkProcOpenMode
            ' 長期計画書メニューから開始
            Case 0
                ' Columns 1 and 2 of the active row hold the displayed equipment and item codes.
                ' GetOrgCode turns them into the stored codes, which are then read back from
                ' orgEquipCode and orgItemCode.
                RowIX = frmMain.sprLTP.Sheets(0).ActiveRowIndex
                Call GetOrgCode(CStr(frmMain.sprLTP.Sheets(0).Cells(RowIX, 1).Value), CStr(frmMain.sprLTP.Sheets(0).Cells(RowIX, 2).Value), _
                                orgEquipCode, orgItemCode)
                equipCode = orgEquipCode
                itemCode = orgItemCode
                ' 短期計画書メニューから開始
            Case 1
                RowIX = frmMain.sprSTP.Sheets(0).ActiveRowIndex
                Call GetOrgCode(CStr(frmMain.sprSTP.Sheets(0).Cells(RowIX, 1).Value), CStr(frmMain.sprSTP.Sheets(0).Cells(RowIX, 2).Value), _
                                orgEquipCode, orgItemCode)
                equipCode = orgEquipCode
                itemCode = orgItemCode
            ' Any open mode other than 0 or 1 closes the form and returns before anything is read.
            Case Else
                Call Me.Close()
                Exit Sub
        End Select

        '新規登録　以外の場合、各種データを読込む
        If Not (glbWorkProcOpenEvent = 2) Then
            ' Open event 2 (new registration) skips every database read, so the controls keep
            ' whatever they already hold.
            Dim cnn As Object = Nothing
            Dim cmd As Object = Nothing
            Dim rdr As Object = Nothing
            Dim sqlStr As String

            cnn = openDatabase(glbCNN_SHPDB)
            '-------------------------------------------------------
            ' (2)M_PLANデータの取得
            '-------------------------------------------------------
            sqlStr = "SELECT * FROM M_PLAN "
            ' Company and ship IDs are concatenated unquoted as numbers, while the two codes are
            ' quoted with any single quote doubled, so O'RING becomes 'O''RING'.
            sqlStr += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
            sqlStr += "AND EQUIP_CODE='" & Replace(equipCode, "'", "''") & "' AND ITEM_CODE='" & Replace(itemCode, "'", "''") & "'"
            ' With INIT_DEPT 0 the literal DEPT_CODE='E' is rewritten to DEPT_CODE<>'E', so the
            ' query matches every department except E.
            If glbAppInfo.INIT_DEPT = 0 Then
                sqlStr = Replace(sqlStr, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
            End If
            Call setCommandObj(cmd, cnn, sqlStr)
            rdr = setDataReader(cmd)

            '取得したデータのセット

            chkAttach.Checked = False                                   'チェック状態の初期化
            ' Only the first matching record is used. With no match the fields are left as they
            ' were and the attachment box stays unchecked.
            If rdr.Read Then
                ' Converts the stored codes back to the customer-facing codes shown on screen.
                Call GetCustomCode(rdr.Item("EQUIP_CODE"), rdr.Item("ITEM_CODE"), ctmEquipCode, ctmItemCode)

                Me.cmbEquipCode.SelectedValue = ctmEquipCode        '装置コード
                ' If the converted equipment code gives no selection in the combo, the stored
                ' EQUIP_CODE is tried instead.
                If IsNothing(Me.cmbEquipCode.SelectedValue) Then
                    Me.cmbEquipCode.SelectedValue = rdr.Item("EQUIP_CODE")
                End If
                Me.txtItemCode.Text = ctmItemCode                                       '品目コード
                Me.txtItemName.Text = rdr.Item("ITEM_NAME")                             '品目名
                ' A null interval is shown as an empty box instead of being assigned to Text.
                Me.txtInterval.Text = IIf(IsDBNull(rdr.Item("INTERV")), "", rdr.Item("INTERV"))                         '間隔
                Me.cmbUnit.Text = DECODE_Str(rdr.Item("UNIT"), 0)                           '単位
                Me.cmbDEPT.Text = rdr.Item("DEPT_CODE")                                                   '担当部門
                Me.cmbPIC.Text = DECODE_Str(rdr.Item("PIC_CODE"), 0)                        '担当
                Me.cmbSMS1.SelectedValue = DECODE_Str(rdr.Item("SMS_CODE"), 0)              'SMS
                Me.cmbSMS2.SelectedValue = DECODE_Str(rdr.Item("SMS_CODE2"), 0)             'SMS
                Me.cmbSMS3.SelectedValue = DECODE_Str(rdr.Item("SMS_CODE3"), 0)             'SMS
                Me.txtWorkProc.Text = DECODE_Str(rdr.Item("WORK_PROCEDURE"), 0)             '作業手順
                Me.chkDD.Checked = rdr.Item("WORKER_D")                                   '作業者(運航)
                Me.chkSC.Checked = rdr.Item("WORKER_S")                                   '作業者(本船)
                Me.chkPH.Checked = rdr.Item("WORKER_L")                                   '作業場所(本船区分)
                ' Only EXT_JOB_TYPE "HQS_JOB" marks the record as an HQS job. For such a job the
                ' interval, unit and first SMS controls are hidden, while the due date is loaded
                ' in both branches.
                m_HQSJobEditable = IIf(DECODE_Str(rdr("EXT_JOB_TYPE"), 0) = "HQS_JOB", True, False)
                Me.chkPointedI.Checked = IIf(rdr("POINTED_INSPECTOR"), True, False)
                If m_HQSJobEditable Then
                    dtpDueDate.Value = DECODE_Date(rdr.Item("DUE_DATE_L"), 2)
                    lblInterval.Visible = False
                    txtInterval.Visible = False
                    cmbUnit.Visible = False
                    lblSMS.Visible = False
                    cmbSMS1.Visible = False
                Else
                    Me.dtpDueDate.Value = DECODE_Date(rdr.Item("DUE_DATE_L"), 2)           '次回点検日
                    lblInterval.Visible = True
                    txtInterval.Visible = True
                    cmbUnit.Visible = True
                    lblSMS.Visible = True
                    cmbSMS1.Visible = True
                End If

                '船側編集不能(外部ジョブ)
                '   ユーザモード        :　船側
                '   ユーザー権限　      :　参照可・編集不能

                If m_HQSJobEditable And glbAppInfo.SYSMODE = 0 Then
                    ' An HQS job opened in system mode 0 hides all three edit buttons, whatever
                    ' the user's authority.
                    btnModify.Visible = False
                    btnAppend.Visible = False
                    btnDelete.Visible = False
                Else
                    ' Starts as False, so any authority not listed in the cases below leaves all
                    ' three edit buttons hidden.
                    Dim blnEditable As Boolean = False

                    Select Case glbAppInfo.AUTHOR
                        Case USER_AUTHOR.ADMIN, USER_AUTHOR.EDITOR      'システム管理者　編集者
                            blnEditable = True
                        Case USER_AUTHOR.BRIDGE                         '船舶
                            blnEditable = True
                        Case USER_AUTHOR.VIEWER                         '一般権限ユーザー
                            blnEditable = False
                        Case Else
                    End Select
                    btnModify.Visible = blnEditable
                    btnAppend.Visible = blnEditable
                    btnDelete.Visible = blnEditable
                End If

                ' The box is ticked only when ATTACHMENT holds a non-empty string.
                If DECODE_Str(rdr.Item("ATTACHMENT"), 0) <> "" Then
                    chkAttach.Checked = True
                Else
                    chkAttach.Checked = False
                End If

                ' Only system mode 0 touches the document buttons. They are first disabled, then
                ' re-enabled per OPTION_FLAG10, and other modes leave their state unchanged.
                Select Case glbAppInfo.SYSMODE
                    Case 0
                        btnMan.Enabled = False
                        btnOpe.Enabled = False
                        btnSrvice.Enabled = False
                        btnCodeBK.Enabled = False

                        ' "1" treats chkUseDoc's result as bit flags, enabling one button per
                        ' DOC_CODE bit. For example, a result holding only the
                        ' MaintenanceInstruction and CodeBook bits enables btnMan and btnCodeBK.
                        ' "2" enables a button when its column in the M_PLAN row is non-empty, and
                        ' any other value leaves all four disabled.
                        Select Case getOptionValue("OPTION_FLAG10")
                            Case "1"        '新添付文書に対応
                                Dim SetDoc As Short = chkUseDoc(rdr.Item("EQUIP_CODE"), rdr.Item("ITEM_CODE"))
                                If (SetDoc And DOC_CODE.MaintenanceInstruction) Then btnMan.Enabled = True
                                If (SetDoc And DOC_CODE.OperationInstruction) Then btnOpe.Enabled = True
                                If (SetDoc And DOC_CODE.ServiceInfomation) Then btnSrvice.Enabled = True
                                If (SetDoc And DOC_CODE.CodeBook) Then btnCodeBK.Enabled = True
                            Case "2"        '他社添付文書管理システムと連携中
                                If DECODE_Str(rdr("MaintenanceInstruction"), 0) <> "" Then btnMan.Enabled = True
                                If DECODE_Str(rdr("OperationInstruction"), 0) <> "" Then btnOpe.Enabled = True
                                If DECODE_Str(rdr("ServiceInfomation"), 0) <> "" Then btnSrvice.Enabled = True
                                If DECODE_Str(rdr("CodeBook"), 0) <> "" Then btnCodeBK.Enabled = True
                        End Select
                    Case Else
                End Select
            End If

            ' Runs whether or not a record was found; the reader is closed before the connection,
            ' then the reader and command are disposed.
            Call closeDataReader(rdr)
            Call closeDatabase(cnn)
            Call subDispose(rdr)
            Call subDispose(cmd)
        End If


        ' Also runs for new registration, since it sits outside the read block.
        Call setNoEditMode()

        '-------------------------------------------------------
        ' (4)後処理:変数の破棄
        '-------------------------------------------------------
        log.DebugFormat("[TRACE] END : {0}", Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Fills sprCSP with the parts consumed for this maintenance item and returns True. It returns
    ''' False when the parts data file is not found, the connection fails, or CODE_CONV is absent. A
    ''' p_RowIndex below zero takes the date from sprWorkH's active row.
    ''' </summary>
    Public Function set_Csmd_View(Optional p_RowIndex As Integer = -1) As Boolean
        log.DebugFormat("[TRACE] BEGIN : {0}", Reflection.MethodBase.GetCurrentMethod().Name)

        ' The parts INI sits beside the DORLELIO one. For example, "C:\X\DORLELIO\Cfg" becomes
        ' "C:\X\SPICS\Cfg\SPICSC.ini". Replace here is case-sensitive, so "\dorlelio\" is not changed.
        Dim strIniFile As String = Replace(glbINIPATH, "\DORLELIO\", "\SPICS\") & "\SPICSC.ini"
        ' Receives the data-file path from chkSPICSFile when DB_TYPE is 0.
        Dim MDBFile As String = ""
        Dim strProv As String
        Dim cnn As Object = Nothing
        Dim cmd As Object = Nothing
        Dim rdr As Object = Nothing
        Dim sqlStr As String
        Dim column As Long
        Dim SortKey(2) As SortInfo
        Dim ret As Boolean = False

        ' The grid is emptied before any check, so every early exit leaves it with no rows. fExit
        ' resumes layout on all paths.
        sprCSP.SuspendLayout()
        sprCSP.Sheets(0).RowCount = 0

        If glbAppInfo.DB_TYPE = 0 Then    'データ区分
            'CSMDデータファイルのパスを取得
            If chkSPICSFile("---", MDBFile, True) = False Then GoTo fExit
            'CSMDデータソース情報
            strProv = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & MDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Else    'MySQL
            ' For a DB_TYPE other than 0, the connection string is built from the server, user and
            ' password held in glbAppInfo.
            strProv = "Database=spics_db" &
                ";Data Source=" & glbAppInfo.MYSQL_DS &
                ";User Id=" & glbAppInfo.MYSQL_UID &
                ";Password=" & glbAppInfo.MYSQL_PWD
        End If

        'コンバータテーブル
        cnn = openDatabase(strProv)
        ' Nothing is open yet, so the method leaves without closing.
        If cnn Is Nothing Then GoTo fExit           'Spics_dataとの接続が不可の場合

        ' The query below joins CODE_CONV, so the connection is closed and the method returns
        ' False when that table is missing.
        If Not (isExistsTable(cnn, "CODE_CONV")) Then
            Call closeDatabase(cnn)
            GoTo fExit
        End If

        ' PARTSTYPE "1" selects Parts_Code_Txt; any other value, including an empty one, selects
        ' Parts_Code. The choice drives both the join column and the CUSTOM_ column read later.
        ' For example, "1" joins on CSMD_History.Parts_Code_Txt and reads CUSTOM_Parts_Code_Txt.
        Dim key As String = "PARTSTYPE"
        Dim val As String = GetINIValue("CONTROL", key, strIniFile)
        Select Case val
            Case "1"
                key = "Parts_Code_Txt"
            Case Else
                key = "Parts_Code"
        End Select

        Call setCommandObj(cmd, cnn, "")
        ' The inner join keeps only history rows with a list entry. The left join keeps parts that
        ' have no conversion row, whose CUSTOM_ columns then come back null and are handled in the
        ' loop.
        sqlStr = "SELECT CSMD_History.*, CSMD_List.* , CODE_CONV.* FROM ( CSMD_History "
        sqlStr &= "INNER JOIN CSMD_List ON CSMD_History.CSMD_List_ID=CSMD_List.CSMD_List_ID "
        sqlStr &= "AND CSMD_History.COMPANY_ID=CSMD_List.COMPANY_ID "
        sqlStr &= "AND CSMD_History.SHIP_ID=CSMD_List.SHIP_ID) "
        sqlStr &= "LEFT JOIN CODE_CONV "
        sqlStr &= "ON CSMD_History.COMPANY_ID=CODE_CONV.COMPANY_ID "
        sqlStr &= "AND CSMD_History.SHIP_ID=CODE_CONV.SHIP_ID "
        sqlStr &= "AND CSMD_History.DEPT_CODE=CODE_CONV.DEPT_CODE "
        sqlStr &= "AND CSMD_History.EQUIP_CODE=CODE_CONV.EQUIP_CODE "
        sqlStr &= "AND CSMD_History." & key & "=CODE_CONV." & key & " "
        sqlStr &= "WHERE CSMD_List.COMPANY_ID=" & glbCompanyID & " AND CSMD_List.SHIP_ID=" & glbAppInfo.SHIP_ID & " AND CSMD_List.DEPT_CODE='E' "
        ' Maintenance_Code is the equipment code followed by the item code, so equipment "ABC"
        ' with item "01" matches "ABC01".
        sqlStr &= "AND CSMD_List.Maintenance_Code='" & Replace(orgEquipCode & orgItemCode, "'", "''") & "' "

        ' When the work-history grid has rows, the parts are limited to the Consumed_Date of the
        ' chosen history row. With an empty history grid, every date is included.
        If sprWorkH.Sheets(0).RowCount > 0 Then
            Dim wk_date As Date
            If p_RowIndex < 0 Then
                wk_date = convStrDate(sprWorkH.Sheets(0).GetValue(sprWorkH.Sheets(0).ActiveRowIndex, 0))
            Else
                wk_date = convStrDate(sprWorkH.Sheets(0).GetValue(p_RowIndex, 0))
            End If
            sqlStr &= "AND Consumed_Date=" & DECODE_Date(wk_date, 7) & " "
        End If
        ' Only CSMD_List.DEPT_CODE='E' contains the searched text. The join condition on DEPT_CODE
        ' compares two columns and is not affected.
        If glbAppInfo.INIT_DEPT = 0 Then
            sqlStr = Replace(sqlStr, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        End If

        Call setCommandObj(cmd, Nothing, sqlStr)
        rdr = setDataReader(cmd)

        ' Rows are ordered by column 0 (equipment code) and then column 1 (parts code), both
        ' ascending.
        SortKey(0) = New SortInfo(0, True)
        SortKey(1) = New SortInfo(1, True)

        '使用部品追加
        column = 0
        ' Despite its name, column is the row index; the grid grows by one row per record.
        Do While (rdr.Read)
            sprCSP.Sheets(0).RowCount = column + 1
            ' With DB_TYPE 0 the shared column names must be read with their table prefix.
            ' CSMD_List_ID, Equip_Code and the parts code exist in more than one joined table.
            If glbAppInfo.DB_TYPE = 0 Then
                sprCSP.Sheets(0).SetValue(column, 8, rdr.Item("CSMD_History.CSMD_List_ID"))
            Else
                sprCSP.Sheets(0).SetValue(column, 8, rdr.Item("CSMD_List_ID"))
            End If

            ' A null CUSTOM_Equip_Code means CODE_CONV had no matching row, so GetEquipCode
            ' derives the display code from the history's Equip_Code.
            If Not (IsDBNull(rdr.Item("CUSTOM_Equip_Code"))) Then
                sprCSP.Sheets(0).SetValue(column, 0, rdr.Item("CUSTOM_Equip_Code"))
            Else
                Dim customEquipCode As String = ""
                If glbAppInfo.DB_TYPE = 0 Then
                    Call GetEquipCode(rdr.Item("CSMD_History.Equip_Code"), customEquipCode)
                Else
                    Call GetEquipCode(rdr.Item("Equip_Code"), customEquipCode)
                End If
                sprCSP.Sheets(0).SetValue(column, 0, customEquipCode)
            End If

            If Not (IsDBNull(rdr.Item("CUSTOM_" & key))) Then
                sprCSP.Sheets(0).SetValue(column, 1, rdr.Item("CUSTOM_" & key))
            Else
                If glbAppInfo.DB_TYPE = 0 Then
                    sprCSP.Sheets(0).SetValue(column, 1, rdr.Item("CSMD_History." & key))
                Else
                    sprCSP.Sheets(0).SetValue(column, 1, rdr.Item(key))
                End If
            End If

            sprCSP.Sheets(0).SetValue(column, 2, rdr.Item("Parts_Name"))       '部品名称
            sprCSP.Sheets(0).SetValue(column, 3, rdr.Item("Mfg_Code"))         'メーカー
            sprCSP.Sheets(0).SetValue(column, 4, rdr.Item("Unit"))             '単位
            sprCSP.Sheets(0).SetValue(column, 5, rdr.Item("WORKING"))          '員数
            sprCSP.Sheets(0).SetValue(column, 6, rdr.Item("STD"))              '標準在庫数
            sprCSP.Sheets(0).SetValue(column, 7, rdr.Item("CSMD"))             '現CSMD
            column += 1
        Loop
        Call closeDataReader(rdr)

        'CSMD_List_IDの非表示化
        sprCSP.Sheets(0).Columns(8).Visible = False

        ' Sorting happens after all rows are filled, across the full row count.
        Call sprCSP.Sheets(0).SortRows(0, sprCSP.Sheets(0).RowCount, SortKey)

        '部品発生ボタンは　『メニューからの起動』　&&　『本船権限の登録可ユーザー』でのみ表示
        Select Case glbAppInfo.SYSMODE
            ' In modes 0 and 2 the button appears only for authority values below VIEWER and only
            ' when at least one part was listed. Mode 1 always hides it, and other modes leave it
            ' unchanged.
            Case 0, 2
                btnMakeParts.Visible = False
                If glbAppInfo.AUTHOR < USER_AUTHOR.VIEWER Then
                    If sprCSP.Sheets(0).RowCount > 0 Then
                        btnMakeParts.Visible = True
                    End If
                End If
            Case 1
                btnMakeParts.Visible = False
        End Select

        ' Reached only on the success path, where the reader was already closed after the loop.
        Call closeDatabase(cnn)
        ret = True
' Every early exit jumps here, so layout is resumed and the reader and command are disposed
' whether ret is True or False.
fExit:
        sprCSP.ResumeLayout(True)
        Call subDispose(rdr)
        Call subDispose(cmd)
        log.DebugFormat("[TRACE] END : {0}", Reflection.MethodBase.GetCurrentMethod().Name)
        Return ret
    End Function

End Class
