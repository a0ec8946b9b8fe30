' Helpers for the plan and report screens of the menu tab. makeExecuteSQLforPIC builds one INSERT
' or UPDATE statement that copies a source reader's current row into a table. It picks INSERT or
' UPDATE by whether a destination reader has rows, and the two escape functions quote its string
' values for the active database type. setDueDateSQL appends SET fragments for the due and plan
' dates, computed from an interval and unit. The remaining functions decide, from the job code's
' first letter, the system mode, option flags and the user's authority, whether a plan may be
' edited and which buttons on frmMain are shown.
Option Strict Off
Option Explicit On

Imports DORLELIO.clsDB
Imports System.Windows.Forms
Imports Newtonsoft.Json
Imports RestSharp
Imports DORLELIO.DORLELIO_DB
Imports DORLELIO.clsFsys
Imports DORLELIO.clsMenu
Imports DORLELIO.clsFusenDataAccess

Partial Module mdlMenuTab

    'Menu Tab
#Region "MenuTab_17"

    ''' <summary>
    ''' Members take implicit values 0 to 9 in declaration order, so NO is 0 and SEL is 9; inserting
    ''' a member shifts every later value.
    ''' </summary>
    Public Enum clmShipList
        NO
        SNAME
        SCODE
        DELIV
        OV
        PN
        IMPORT
        ID
        PICS
        SEL
    End Enum

    ''' <summary>
    ''' 内容：JobListテーブル用UPDATE文を作成する。（PICのみ）
    ''' 　　　主キーに該当する項目はUPDATEしない
    ''' </summary>
    ''' <param name="p_drS"></param>
    ''' <param name="p_drD"></param>
    ''' <param name="p_tblN"></param>
    ''' <param name="p_idxF">UPDATE対象外とする項目名CODE</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function makeExecuteSQLforPIC( _
                ByVal p_drS As Object, _
                ByVal p_drD As Object, _
                ByVal p_tblN As String, _
                ByVal p_idxF As String) As String
        Dim strCol As String                'フィールド名
        Dim strSQL As String                'SQL文
        Dim cntC As Integer
        Dim strVal As String                'フィールドの値

        ' Both readers are Object and, with Option Strict Off, bound late, so they must expose
        ' data-reader members (HasRows, FieldCount, GetName, GetFieldType, GetValue, Read, Item)
        ' at run time. An empty destination yields an INSERT, otherwise an UPDATE keyed on p_idxF.
        If Not p_drD.HasRows Then
            'INSERT INTO （共通部分）
            strSQL = "INSERT INTO " & p_tblN & " ("

            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            'フィールド部分作成
            For cntC = 0 To p_drS.FieldCount - 1
                strCol = p_drS.GetName(cntC)
                ' The key column is matched case-insensitively and left out of the column list, so
                ' the database supplies it on insert.
                If strCol.ToUpper <> p_idxF.ToUpper Then
                    strSQL = strSQL & strCol
                    strSQL = strSQL & ","
                End If
            Next cntC
            ' Drops the comma left after the last column name.
            strSQL = strSQL.Substring(0, strSQL.Length - 1)
            ' ") VALUES ("
            strSQL = strSQL & ") VALUES ("

            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            'Value部分作成
            For cntC = 0 To p_drS.FieldCount - 1
                strCol = p_drS.GetName(cntC)
                ' COMPANY_ID and SHIP_ID are inserted with the current application's company and
                ' ship rather than the source row's values, so the copied row belongs to this
                ' installation.
                Select Case strCol.ToUpper
                    Case "COMPANY_ID"
                        strSQL = strSQL & glbCompanyID.ToString
                    Case "SHIP_ID"
                        strSQL = strSQL & glbAppInfo.SHIP_ID.ToString
                    ' Select Case tests cases in order, so if p_idxF is COMPANY_ID or SHIP_ID the
                    ' earlier case wins. Continue For also skips the comma at the loop's end,
                    ' which keeps the value list aligned with the column list built above.
                    Case p_idxF.ToUpper
                        '主キーの場合
                        '（キーなので更新しない）とマーク
                        Continue For
                    Case Else
                        ' Columns are classed by the CLR type name. For columns ID, NAME, QTY with
                        ' key ID the result is "INSERT INTO T (NAME,QTY) VALUES ('x',5);".
                        If p_drS.GetFieldType(cntC).Name = "String" Then
                            If IsDBNull(p_drS.GetValue(cntC)) Then
                                ' A NULL string column is written as the empty literal '', not as
                                ' NULL.
                                strVal = ""
                            ElseIf glbAppInfo.DB_TYPE = DBServerType.ORACLE Then
                                'Oracleの時
                                strVal = chkEscapeStringOLEDB(p_drS.GetValue(cntC).ToString)
                            Else
                                strVal = chkEscapeString(p_drS.GetValue(cntC).ToString)
                            End If
                            strSQL = strSQL & "'" & strVal & "'"
                        Else
                            ' Non-string values go in unquoted, passed through NULLToZERO.
                            strSQL = strSQL & NULLToZERO(p_drS.GetValue(cntC))
                        End If
                End Select
                strSQL = strSQL & ","
            Next cntC
            ' Swaps the trailing comma for the closing parenthesis and semicolon.
            strSQL = strSQL.Substring(0, strSQL.Length - 1) & ");"
        Else
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            'UPDATE文
            p_drD.Read()

            ' UPDATE
            strSQL = "UPDATE " & p_tblN & " SET "

            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            'フィールド部分作成
            For cntC = 0 To p_drS.FieldCount - 1
                strCol = p_drS.GetName(cntC)
                Select Case strCol.ToUpper
                    ' COMPANY_ID, SHIP_ID and the key column add nothing to the SET list, so those
                    ' values are never changed by the update.
                    Case "COMPANY_ID"
                        'キューブの場合
                        '（どうするか決めていない。使用しない方針？）とマーク
                    Case "SHIP_ID"
                        '号船の場合
                        '（どうするか決めていない。使用しない方針）とマーク
                    Case p_idxF.ToUpper
                        '主キーの場合
                        '（キーなので更新しない）とマーク
                    Case Else
                        strSQL = strSQL & strCol & "="
                        If p_drS.GetFieldType(cntC).Name = "String" Then
                            If IsDBNull(p_drS.GetValue(cntC)) Then
                                strVal = ""
                            Else
                                If glbAppInfo.DB_TYPE = DBServerType.ORACLE Then
                                    strVal = chkEscapeStringOLEDB(p_drS.GetValue(cntC).ToString)
                                Else
                                    strVal = chkEscapeString(p_drS.GetValue(cntC).ToString)
                                End If
                            End If
                            strSQL = strSQL & "'" & strVal & "'"
                        Else
                            strSQL = strSQL & NULLToZERO(p_drS.GetValue(cntC))
                        End If
                        strSQL = strSQL & ","
                End Select
            Next cntC
            ' Replaces the last comma with a space.
            strSQL = strSQL.Substring(0, strSQL.Length - 1) & " "

            ' The key value is concatenated unquoted. For columns ID, NAME with key ID and a
            ' destination ID of 7 this gives "UPDATE T SET NAME='a'  WHERE ID=7;".
            strSQL = strSQL & " WHERE " & p_idxF & "=" & p_drD.Item(p_idxF) & ";"
        End If

        Return strSQL
    End Function

    ''' <summary>
    ''' Backslash escaping for the non-Oracle branch. Backslashes are doubled first so the
    ''' backslashes added for quotes are not doubled again: a'b\c becomes a\'b\\c. A count of -1
    ''' replaces every occurrence.
    ''' </summary>
    Public Function chkEscapeString(ByVal p_str As String) As String
        Dim strRet As String

        strRet = Replace(p_str, "\", "\\", 1, -1, CompareMethod.Text)
        strRet = Replace(strRet, "'", "\'", 1, -1, CompareMethod.Text)
        strRet = Replace(strRet, """", "\""", 1, -1, CompareMethod.Text)

        Return strRet
    End Function

    ''' <summary>
    ''' Used on the Oracle branch, where a quote inside a literal is written twice: it's becomes
    ''' it''s.
    ''' </summary>
    Public Function chkEscapeStringOLEDB(ByVal p_str As String) As String
        Dim strRet As String

        strRet = Replace(p_str, "'", "''", 1, -1, CompareMethod.Text)

        Return strRet
    End Function

    '614
    '///////////////////////////////////////////////////////////////////////////////
    '   関数名 : Public Sub setDueDateSQL
    '   機能   : Due Date設定に必要なSQL文がセットされる
    '   備考   : 
    '///////////////////////////////////////////////////////////////////////////////
    Public Sub setDueDateSQL(ByRef p_strSQL As String _
                        , ByVal pIntv As Double _
                        , ByVal pUnit As String _
                        , ByVal pLS As Date _
                        , ByVal pLL As Date _
                        , ByVal pTRunHRep As Double _
                        , ByVal pRunHUp As Date _
                        , ByVal pTRunH As Double _
                        , ByVal pExpRunH As Double _
                        , ByVal pDS As Date _
                        , ByVal pDL As Date)
        Dim dateS, dateL As Date

        ' A zero interval or missing unit clears all four date columns. Every fragment here and
        ' below ends in a comma, so the caller must add more columns or strip the last comma
        ' before running the SQL.
        If pIntv = 0 Or pUnit = "" Then
            p_strSQL &= "DUE_DATE_S=Null,"
            p_strSQL &= "PLAN_DATE_S=Null,"
            p_strSQL &= "DUE_DATE_L=Null,"
            p_strSQL &= "PLAN_DATE_L=Null,"
            Exit Sub
        End If

        ' The S and L dates are each derived from their own last-done date (pLS, pLL) with the
        ' same interval. For example, unit W with interval 2 adds 14 days to each.
        Select Case pUnit
            Case "M"
                dateS = DateAdd(DateInterval.Month, pIntv, pLS)
                dateL = DateAdd(DateInterval.Month, pIntv, pLL)
            Case "W"
                dateS = DateAdd(DateInterval.Day, pIntv * 7, pLS)
                dateL = DateAdd(DateInterval.Day, pIntv * 7, pLL)
            Case "D"
                dateS = DateAdd(DateInterval.Day, pIntv, pLS)
                dateL = DateAdd(DateInterval.Day, pIntv, pLL)
            ' Hour-based intervals need an expected run-hour rate; when it is 0 the dates are
            ' cleared rather than computed.
            Case "H"
                If pExpRunH = 0 Then
                    '2013.09.30 改修要望No.557
                    '計算できない場合も空は空のまま更新
                    p_strSQL &= "DUE_DATE_S=Null,"
                    p_strSQL &= "PLAN_DATE_S=Null,"
                    p_strSQL &= "DUE_DATE_L=Null,"
                    p_strSQL &= "PLAN_DATE_L=Null,"
                    Exit Sub
                End If
                ' Calc_DueDate gets the matching last date and existing due date (pDS for S, pDL
                ' for L) together with the shared run-hour figures.
                dateS = Calc_DueDate(pLS, pTRunHRep, pRunHUp, pTRunH, pIntv, pUnit, pExpRunH, pDS, False) '2018.12.21
                dateL = Calc_DueDate(pLL, pTRunHRep, pRunHUp, pTRunH, pIntv, pUnit, pExpRunH, pDL, False) '2018.12.21
            ' Any unit other than M, W, D or H clears the dates in the same way as a zero
            ' interval.
            Case Else
                '2013.09.30 改修要望No.557
                '計算できない場合も空は空のまま更新
                p_strSQL &= "DUE_DATE_S=Null,"
                p_strSQL &= "PLAN_DATE_S=Null,"
                p_strSQL &= "DUE_DATE_L=Null,"
                p_strSQL &= "PLAN_DATE_L=Null,"
                Exit Sub
        End Select

        ' The due date and plan date of each pair are set to the same computed value, formatted by
        ' DECODE_Date with style 7.
        p_strSQL &= "DUE_DATE_S=" & DECODE_Date(dateS, 7) & ","
        p_strSQL &= "PLAN_DATE_S=" & DECODE_Date(dateS, 7) & ","
        p_strSQL &= "DUE_DATE_L=" & DECODE_Date(dateL, 7) & ","
        p_strSQL &= "PLAN_DATE_L=" & DECODE_Date(dateL, 7) & ","

    End Sub

    'CODE,OWNERにより計画変更を許可するか確認する、許可する場合 True / False
    'Menu2.2
    Public Function checkUnableEditPLAN(ByVal aCode As String, aOutputMessage As Boolean) As Boolean
        ' Returns True when editing is refused, which happens only in HQS mode for codes whose
        ' first character is an upper-case H. Then the warning is shown when aOutputMessage is
        ' True. An empty or Nothing code returns False.
        checkUnableEditPLAN = False
        If Not String.IsNullOrEmpty(aCode) Then
            Select Case glbAppInfo.SYSMODE
                Case SYSMODE._HQS
                    If aCode(0) = "H" Then
                        If aOutputMessage = True Then
                            glbMSG = setIfLangText("The HQS job cannot be modified.", "本社作業項目は修正できません。")
                            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, CType(-1, MessageBoxDefaultButton))
                        End If
                        checkUnableEditPLAN = True
                    End If
                Case Else

            End Select
        End If
    End Function

    'CODE,OWNERによりJOBがHQSかを返す、JOBがHQSならTrue
    Public Function checkHQSJOB(ByVal aCode As String) As Boolean
        ' Unlike checkUnableEditPLAN, this test ignores the system mode. Only a code starting with
        ' upper-case H returns True; an empty or Nothing code returns False.
        checkHQSJOB = False
        If Not String.IsNullOrEmpty(aCode) Then
            If aCode(0) = "H" Then
                checkHQSJOB = True
            End If
        End If
    End Function

    Public Sub SetEnablePlan(ByVal aCode As String)
        With frmMain
            ' Authority levels not listed below keep the buttons hidden.
            Dim BtnVisible As Boolean = False
            '2013.08.07 drawer no.3
            Select Case glbAppInfo.AUTHOR
                Case Authority.Manager ' Manager
                    BtnVisible = True
                Case Authority.Manager_re ' Ship's Staff
                    BtnVisible = True
                Case Authority.ONE ' Ship's Staff
                    BtnVisible = True
                Case Authority.TWO ' Reader
                    BtnVisible = False
            End Select
            ' Button visibility is changed only in SHIP mode; in other modes the buttons keep
            ' whatever state they already had.
            Select Case glbAppInfo.SYSMODE
                Case SYSMODE._SHIP
                    ' For H codes, all three buttons follow the user's authority.
                    If aCode(0) = "H" Then
                        .btnModify_LTP.Visible = BtnVisible
                        .btnAppend_LTP.Visible = BtnVisible
                        .btnDelete_LTP.Visible = BtnVisible
                    Else
                        ' The option value is converted to Boolean implicitly under Option Strict
                        ' Off. When it is set, non-H jobs get the same rights as H jobs.
                        If getOptionValue("OPTION_FLAG7") Then
                            .btnModify_LTP.Visible = BtnVisible
                            .btnAppend_LTP.Visible = BtnVisible
                            .btnDelete_LTP.Visible = BtnVisible
                        Else
                            'Menu2.1
                            If getOptionValue("OPTION_FLAG13") = "1" Then
                                .btnModify_LTP.Visible = True
                                If glbAppInfo.SYSMODE = SYSMODE._SHIP Then
                                    .btnAppend_LTP.Visible = BtnVisible
                                Else
                                    .btnAppend_LTP.Visible = False
                                End If
                                .btnDelete_LTP.Visible = False
                            Else
                                ' Otherwise only Append is available, subject to authority.
                                .btnModify_LTP.Visible = False
                                .btnAppend_LTP.Visible = BtnVisible
                                .btnDelete_LTP.Visible = False
                            End If
                        End If
                    End If
                Case Else
            End Select
        End With
    End Sub

    Public Function SetEnableReport(ByVal aCode As String)
        ' The result starts as True and becomes False only in the crew-job warning branch below.
        ' The ship title label is refreshed on every call.
        SetEnableReport = True
        With frmMain
            .lblSHIP_STP.Text = makeShipTitle(1)
            Dim BtnVisible As Boolean = False
            '2013.08.07 drawer no.3
            Select Case glbAppInfo.AUTHOR
                Case Authority.Manager ' Manager
                    BtnVisible = True
                Case Authority.Manager_re ' Ship's Staff
                    BtnVisible = True
                Case Authority.ONE ' Ship's Staff
                    BtnVisible = True
                Case Authority.TWO ' Reader
                    BtnVisible = False
            End Select
            Select Case glbAppInfo.SYSMODE
                ' In HQS and MANILA modes the code is ignored. While the Quit button is hidden,
                ' both report buttons follow authority.
                Case SYSMODE._HQS, SYSMODE._MANILA
                    If .btnQuit_STP.Visible = False Then
                        .btnReportInput_STP.Visible = BtnVisible
                        .btnFreeReport_STP.Visible = BtnVisible
                    End If
                Case Else
                    ' An empty code hides both report buttons and returns True before the first
                    ' character is read.
                    If aCode = "" Then
                        .btnReportInput_STP.Visible = False
                        .btnFreeReport_STP.Visible = False
                        Return SetEnableReport
                    End If
                    ' For H codes only Report Input is changed; the Free Report button keeps its
                    ' current state.
                    If aCode(0) = "H" Then
                        If .btnQuit_STP.Visible = False Then
                            .btnReportInput_STP.Visible = BtnVisible
                        End If
                    Else
                        ' A non-H job with the Quit button visible is refused with a warning and
                        ' False is returned. Otherwise Report Input is hidden.
                        If .btnQuit_STP.Visible = True Then
                            glbMSG = setIfLangText("The Crew's job cannot be modified.", "本船作業項目は修正できません。")
                            gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Warning, CType(-1, MessageBoxDefaultButton))
                            SetEnableReport = False
                        Else
                            .btnReportInput_STP.Visible = False
                        End If
                    End If
            End Select

        End With
    End Function

    'Menu3.1
    '次回実施予定日算出用Classオブジェクト
    Private Class NextDueUpdateData
        ''' <summary>
        ''' 機器コード
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property EquipCode() As String

        ''' <summary>
        ''' 項目コード
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ItemCode() As String

        ''' <summary>
        ''' 報告書種類
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ReportId() As Integer

        ''' <summary>
        ''' 報告内容
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ReportType() As String

        ''' <summary>
        ''' 次回実施予定日
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property NextDueDate() As Date

        ''' <summary>
        ''' 作業実施日
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property WorkDate() As Date

        ''' <summary>
        ''' Run Hours
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property RunHours() As Double

    End Class

#End Region

End Module
