' Shows a ship's monthly run hours report in a Spread sheet and lets the user print it or save it
' as an Excel file. On Load the dialog builds the report folder path. Depending on SYSMODE,
' getXMLData then moves matching XML report files from the FTP/working folder into that report
' folder under normalized names. setRHcombo lists the report folder's files in the month combo
' box, and dispRHREport writes the selected file's editField values into sheet 0. m_skipEvent
' keeps the combo's change event from redrawing the sheet until Load has filled it once. Print and
' Excel export both act on sheet 0 as dispRHREport left it.
#Region "Option & Import"

Option Explicit On

Imports log4net
Imports System.IO
Imports System.Data.SqlClient
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports ActiveReports

#End Region

Partial Public Class dlgRunHReport
    Inherits System.Windows.Forms.Form

#Region "Enum & Const"
#End Region

#Region "Member Variable"

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnToXLS As System.Windows.Forms.Button
    Friend WithEvents cmbYMSel As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Sheet 0 holds the report layout. Row 1 carries title cells at columns 0, 3 and 7. Rows 5 to
    ''' 35 hold day 1 to 31, with the day number in column 0 and engine values in columns 1 to 8.
    ''' </summary>
    Friend WithEvents sprRunHRep As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SheetView1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog

    '定義ファイル用のログオブジェクト
    Private Shared ReadOnly log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' Folder scanned for incoming XML, read from INI section PATH key WD. It is only used by
    ''' getXMLData during Load, so a folder picked with the browse button takes effect the next time
    ''' the dialog loads.
    ''' </summary>
    Private m_FTPPath As String                 'FTPパス
    ''' <summary>
    ''' Built in Load as DB_PATH, company code, ship code and "\Report". It is both the destination
    ''' of moved XML files and the source for the combo box and the sheet.
    ''' </summary>
    Private m_REPPath As String                 '帳票パス
    ''' <summary>
    ''' While True, cmbYMSel_SelectedIndexChanged returns at once, so binding and preselecting the
    ''' combo in setRHcombo does not trigger dispRHREport. Load calls dispRHREport itself and then
    ''' clears the flag.
    ''' </summary>
    Private m_skipEvent As Boolean              '処理飛ばしフラグ
#End Region

#Region "Constructor"
    '--------------------------------------------------------------------------------
    '   機能：コンストラクタ
    '   引数：なし
    '   戻値：なし
    '   備考：
    '--------------------------------------------------------------------------------
    Public Sub New()
        ' Set before InitializeComponent so that events raised while the designer code builds the
        ' controls are also ignored.
        m_skipEvent = True
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod.Name)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' LANG 1 replaces the captions with Japanese text; any other value keeps the designer
        ' captions.
        If glbAppInfo.LANG = 1 Then
            Me.Text = "運転日報"

            'コントロールの日本語化
            Call setJText(btnClose, "閉じる", True, 0.5)    '閉じる
            Call setJText(btnToXLS, "エクセル出力", True, -0.5) 'EXCEL出力ボタン
            Call setJText(btnPrint, "印刷", True, 0.5)      '印刷
            Call setJText(btnBrowse, "フォルダ参照", True, -0.5)    'フォルダ参照ボタン

        End If
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
#End Region

#Region "No Class"

    '--------------------------------------------------------------------------------
    '   機能：ロード処理
    '   引数：sende     :イベントの発生元
    '       ：e         :イベント引数
    '   戻値：なし
    '   備考：
    '--------------------------------------------------------------------------------
    Private Sub dlgRunHReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod.Name)

        ' No separator is added between DB_PATH and the company code, so DB_PATH must end with
        ' one. For example, DB_PATH "C:\Data\", company "A01" and ship "S1" give
        ' C:\Data\A01\S1\Report.
        m_REPPath = glbAppInfo.DB_PATH & glbCompanyCODE & "\" & glbAppInfo.SHIP_CODE & "\Report"

        'レポートパスが存在しない場合、パスを作成する
        If Not Directory.Exists(m_REPPath) Then
            Directory.CreateDirectory(m_REPPath)
        End If

        ' Mode 0 shows the browse button and falls back to My Documents when the INI path is
        ' empty. Mode 2 requires the INI folder to exist. Any other mode imports nothing, leaves
        ' m_FTPPath unset and only lists reports already in the report folder.
        Select Case glbAppInfo.SYSMODE
            Case 0
                btnBrowse.Visible = True
                m_FTPPath = GetINIValue("PATH", "WD", "")
                If m_FTPPath = "" Then
                    m_FTPPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                End If
                Call getXMLData()       'XMLファイルを一括取得する

            ' Unlike mode 0 there is no fallback here: a missing folder ends the dialog.
            Case 2
                m_FTPPath = GetINIValue("PATH", "WD", "")

                'FTPパスが存在しない場合、エラーメッセージを表示する
                If Not Directory.Exists(m_FTPPath) Then
                    glbMSG = setIfLangText("A designated FTP folder isn't found. " & vbCrLf & "Please ask a management center.", "指定されたFTPフォルダーが見つかりません。" & vbCrLf & "管理センターにお問い合わせください。")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    gclsMessageBox.Show(glbMSG, glbAppInfo.TITLE, MessageBoxButtons.OK, MessageBoxIcon.Error, CType(-1, MessageBoxDefaultButton))
                    ' Closing from Load does not stop Load by itself. The Return skips filling the
                    ' combo box and the sheet. The close is queued: closed (and disposed) inside Load, ShowDialog would go on with a disposed form.
                    Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
                    log.DebugFormat("[TRACE] Return {0} : {1}", 1, System.Reflection.MethodBase.GetCurrentMethod.Name)
                    Return
                End If
                Call getXMLData()       'XMLファイルを一括取得する

        End Select


        ' Runs after getXMLData so that files moved in during this Load are listed.
        Call setRHcombo()          '月間報告書の月選択コンボボックスを設定
        ' With no reports, export and print are disabled. dispRHREport then returns early on
        ' SelectedIndex -1, so the sheet keeps its designer contents.
        If cmbYMSel.Items.Count <= 0 Then
            'setRHcomboでcmbYMSelに要素がない場合
            btnToXLS.Enabled = False
            btnPrint.Enabled = False
        End If
        Call dispRHREport()        '運転日報を表示する
        ' Cleared only after the first display, so from now on each user selection redraws the
        ' sheet.
        m_skipEvent = False

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
    '--------------------------------------------------------------------------------
    '   機能：フォームが閉じた時の処理(メモリ開放処理)
    '   引数：
    '       ：
    '   戻値：なし
    '   備考：
    '--------------------------------------------------------------------------------
    Private Sub dlgRunHReport_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes the form as soon as it closes, so this instance cannot be shown again after
        ' closing.
        MyBase.Dispose()     'メモリ開放処理
    End Sub

    '--------------------------------------------------------------------------------
    '   機能：フォームを閉じる
    '   引数：sende     :イベントの発生元
    '       ：e         :イベント引数
    '   戻値：なし
    '   備考：
    '--------------------------------------------------------------------------------
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    '--------------------------------------------------------------------------------
    '   機能：フォルダ参照
    '   引数：sende     :イベントの発生元
    '       ：e         :イベント引数
    '   戻値：なし
    '   備考：
    '--------------------------------------------------------------------------------
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' des refers to the designer's dialog rather than a new one; setting it to Nothing below
        ' only drops this local reference.
        Dim des As System.Windows.Forms.FolderBrowserDialog = FolderBrowserDialog
        ' A stale or unset path would leave the dialog without a sensible start folder, so My
        ' Documents is used instead.
        If Not Directory.Exists(m_FTPPath) Then
            des.SelectedPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Else
            des.SelectedPath = m_FTPPath
        End If

        ' Only OK changes the folder. The choice is written to INI PATH/WD, which Load reads in
        ' mode 0 on the next opening.
        If des.ShowDialog = DialogResult.OK Then
            m_FTPPath = des.SelectedPath
            Call SetINIValue("PATH", "WD", m_FTPPath, "")
        End If

        des = Nothing
    End Sub

    '--------------------------------------------------------------------------------
    '   機能：印刷ボタン押下時のイベント
    '   引数：send      :イベントの発生元
    '       ：e         :イベント引数
    '   戻値：
    '   備考：
    '--------------------------------------------------------------------------------
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim dlg As New PrintPreviewDialog
        dlg.WindowState = FormWindowState.Maximized
        sprRunHRep.SetPrintPreview(dlg)

        Dim pfi As New PrintInfo
        ' Works on a clone of the sheet's PrintInfo and assigns it back at the end. Settings not
        ' overridden below keep their sheet values, while the sheet sees only the finished object.
        pfi = CType(sprRunHRep.Sheets(0).PrintInfo.Clone, PrintInfo)
        pfi.JobName = setIfLangText("Run Hours Report", "運転日報")
        pfi.UseMax = False
        pfi.PrintShapes = True
        pfi.UseSmartPrint = False
        pfi.Preview = False
        pfi.PrintType = FarPoint.Win.Spread.PrintType.All
        pfi.PageOrder = FarPoint.Win.Spread.PrintPageOrder.OverThenDown
        pfi.Centering = FarPoint.Win.Spread.Centering.Both
        ' The print dialog lets the user pick the printer before sheet 0 is printed.
        pfi.ShowPrintDialog = True
        sprRunHRep.Sheets(0).PrintInfo = pfi
        sprRunHRep.PrintSheet(0)

    End Sub

    '--------------------------------------------------------------------------------
    '   機能：運転日報をEXCELに出力する
    '   引数：send      : イベントの発生元
    '       ：e         : イベント引数
    '   戻値：なし
    '   備考：
    '--------------------------------------------------------------------------------
    Private Sub btnToXLS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToXLS.Click
        ' The month for the default file name is read from title cell (1,7), which dispRHREport
        ' fills with the year and month of the shown report.
        Dim mDate As Date = CType(sprRunHRep.Sheets(0).GetValue(1, 7), Date)
        Dim savefilename As String

        ' The last export folder is stored in INI PATH/XLS; on first use the dialog starts in My
        ' Documents.
        Dim INIFile As String = GetINIValue("PATH", "XLS", "")      '前回のダウンロードパス取得
        If INIFile = "" Then
            INIFile = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        End If

        With SaveFileDialog
            .Filter = "Excel Files (*.xls)|*.xls"
            .InitialDirectory = INIFile        '前回参照フォルダが使える場合は、指定する。
            .AddExtension = True
            ' The default name is the language-dependent prefix, the ship code and the month as
            ' yyyyMM. For example, ship S1 and month 5 give "RunHoursReport-S1-" followed by the
            ' four-digit year, "05" and ".xls".
            .FileName = setIfLangText("RunHoursReport", "運転日報") & "-" & glbAppInfo.SHIP_CODE & "-" & mDate.ToString("yyyyMM") & ".xls"
            ' Cancel leaves before anything is written or saved to the INI.
            If .ShowDialog(frmMain) = DialogResult.Cancel Then
                Exit Sub
            End If
            savefilename = .FileName
            '前回参照フォルダ保存
            INIFile = Path.GetDirectoryName(savefilename)
            SetINIValue("PATH", "XLS", INIFile, "")
        End With
        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        ' The existing file is removed first because FileMode.CreateNew below throws if the file
        ' is already there.
        If File.Exists(savefilename) Then
            File.Delete(savefilename)
        End If
        Dim strm As New FileStream(savefilename, FileMode.CreateNew, FileAccess.Write)
        ' Spread を Excel フォーマットのストリームへ書き込む
        sprRunHRep.Sheets(0).Protect = False
        sprRunHRep.Sheets(0).ColumnHeaderVisible = True
        sprRunHRep.Sheets(0).RowHeaderVisible = True
        sprRunHRep.SaveExcel(strm, FarPoint.Excel.ExcelSaveFlags.NoFlagsSet)
        strm.Close()
        sprRunHRep.Sheets(0).Protect = True
        sprRunHRep.Sheets(0).ColumnHeaderVisible = False
        sprRunHRep.Sheets(0).RowHeaderVisible = False
        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default

    End Sub

    '--------------------------------------------------------------------------------
    '   機能：コンボボックスのインデックスが変わる時のイベント
    '   引数：sender        :イベントの発生元
    '       ：e             :イベント引数
    '   戻値：なし
    '   備考：
    '--------------------------------------------------------------------------------
    Private Sub cmbYMSel_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbYMSel.SelectedIndexChanged
        ' Set during construction and Load; see m_skipEvent.
        If m_skipEvent Then
            Return
        End If

        ' SelectedIndex is -1 while the list is cleared or rebound, and there is no file to show
        ' then.
        If cmbYMSel.SelectedIndex >= 0 Then
            Call dispRHREport()        '運転日報を表示する
        End If
    End Sub
#End Region

#Region "Function&Sub"
    '--------------------------------------------------------------------------------
    '   機能：FTPフォルダから運転日報XMLファイルを読み込んでレポートフォルダに移す
    '   引数：なし
    '   戻値：なし
    '   備考：
    '--------------------------------------------------------------------------------
    Private Sub getXMLData()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod.Name)
        Dim mXML As New clsXmlLib

        Dim flist() As System.IO.FileInfo
        Dim mPath As String
        mPath = m_FTPPath
        ' An empty or missing path falls back to My Documents, as the browse button does.
        If mPath = "" OrElse Not Directory.Exists(mPath) Then
            mPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        End If
        ' Only the top level of the folder is scanned, and only *.xml files.
        flist = My.Computer.FileSystem.GetDirectoryInfo(mPath).GetFiles("*.xml")

        For i As Short = 0 To flist.Length - 1 Step 1
            ' A file is taken only if its id tag contains "運転日報" and its SHIP_CODE combo field,
            ' passed through DECODE_Str with 0, equals the current ship code. Other XML files are
            ' left where they are.
            If CType(mXML.readTagSingle(flist(i).FullName, "id"), String).IndexOf("運転日報") >= 0 Then
                If DECODE_Str(mXML.readTagListS(flist(i).FullName, "comboField", "SHIP_CODE"), 0) = glbAppInfo.SHIP_CODE Then
                    Dim mYear As String = CType(mXML.readTagListS(flist(i).FullName, "editField", "year"), String)
                    Dim mMonth As String = CType(mXML.readTagListS(flist(i).FullName, "editField", "month"), String)
                    ' The new name pads the year to four digits and the month to two, so month "5"
                    ' becomes "05". The prefix follows the current language, and setRHcombo
                    ' filters on the same prefix, so files imported under one language are not
                    ' listed under the other.
                    Dim Name As String = setIfLangText("RunHoursReport", "運転日報") & "-" & glbAppInfo.SHIP_CODE & "-" & CType(mYear, Short).ToString("0000") & CType(mMonth, Short).ToString("00") & ".xml"
                    ' Copying with overwrite and then deleting the source acts as a move. A second
                    ' file for the same ship and month replaces the report already stored for that
                    ' month.
                    File.Copy(flist(i).FullName, m_REPPath & "\" & Name, True)
                    File.Delete(flist(i).FullName)
                End If
            End If
        Next

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    '--------------------------------------------------------------------------------
    '   機能：月間運転報告書 月選択のコンボボックスの要素を設定する
    '   引数：なし
    '   戻値：なし
    '   備考：
    '--------------------------------------------------------------------------------
    Private Sub setRHcombo()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod.Name)
        Dim mXML As New clsXmlLib
        Dim flist() As System.IO.FileInfo
        Dim ymDt As New DataTable
        Dim mYr As String
        Dim mM As String

        ' Clearing first prevents the rows of an earlier call from mixing with the new binding.
        cmbYMSel.Items.Clear()

        ymDt.Columns.Add("DATE", GetType(String))
        ymDt.Columns.Add("FNAME", GetType(String))

        ' The file pattern uses the same language-dependent prefix that getXMLData gives the files
        ' it renames.
        flist = My.Computer.FileSystem.GetDirectoryInfo(m_REPPath).GetFiles(setIfLangText("RunHoursReport", "運転日報") & "-*.xml")

        For i As Short = 0 To flist.Length - 1 Step 1
            mYr = CType(mXML.readTagListS(flist(i).FullName, "editField", "year"), String)
            mM = CType(mXML.readTagListS(flist(i).FullName, "editField", "month"), String)
            Dim row As DataRow = ymDt.NewRow
            ' The display text is the year and month as stored in the file, joined with 年 and 月
            ' and not padded.
            row.Item("DATE") = mYr & "年" & mM & "月"
            ' Only the file name is kept; dispRHREport puts m_REPPath in front of it.
            row.Item("FNAME") = flist(i).Name
            ymDt.Rows.Add(row)
        Next

        ' Binding raises SelectedIndexChanged, which m_skipEvent suppresses during Load.
        cmbYMSel.DataSource = ymDt
        cmbYMSel.DisplayMember = "DATE"
        cmbYMSel.ValueMember = "FNAME"

        ' Preselects the last row, which is the last file GetFiles returned; an empty list keeps
        ' SelectedIndex at -1.
        If cmbYMSel.Items.Count > 0 Then
            cmbYMSel.SelectedIndex = cmbYMSel.Items.Count - 1
        End If

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

    '--------------------------------------------------------------------------------
    '   機能：コンボボックスの値に応じた値を読み込み、データを表示
    '   引数：なし
    '   戻値：なし
    '   備考：
    '--------------------------------------------------------------------------------
    Private Sub dispRHREport()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod.Name)

        Dim mPath As String
        Dim mXML As New clsXmlLib

        ' Without a selection there is no file to read, and the sheet is left unchanged.
        If cmbYMSel.SelectedIndex < 0 Then
            log.DebugFormat("[TRACE] Return {0} : {1}", 1, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Return
        End If

        Cursor = Cursors.WaitCursor

        mPath = m_REPPath & "\" & cmbYMSel.SelectedValue.ToString
        ' Returns the file's editField entries; each one is cast to WD_Editfield below.
        Dim cList As ArrayList = mXML.readTagList(mPath, "editField")

        ' Layout is suspended during the bulk of cell writes and resumed with a single layout pass
        ' at the end.
        Me.sprRunHRep.SuspendLayout()
        'エディットフィールドに対しての処理
        Dim wk_Editfield As WD_Editfield
        Dim mValue As String
        Dim itemID As Short
        Dim cc As Short
        ' The first step clears rows 5 to 35 in columns 0 to 8, which covers 31 day rows, so
        ' values from a longer previous month do not linger.
        With Me.sprRunHRep.Sheets(0)
            'すべての値をクリア
            .Cells(5, 0, 35, 8).Value = ""

            '船名タイトル
            .SetValue(1, 0, makeShipTitle(0))

            ' Year and month are read as text and shown in title cell (1,7); they are also
            ' converted to numbers for DaysInMonth below.
            Dim mYear As String = CType(mXML.readTagListS(mPath, "editField", "year"), String)
            Dim mMonth As String = CType(mXML.readTagListS(mPath, "editField", "month"), String)
            .SetValue(1, 7, mYear & "年" & mMonth & "月")

            'その月の最終日を求める
            Dim mLastDay As Short = CShort(Date.DaysInMonth(CType(mYear, Integer), CType(mMonth, Integer)))
            For j As Short = 1 To mLastDay Step 1
                .SetValue(4 + j, 0, j)
            Next

            ' The shiptype field fills title cell (1,3). Engine fields are named PREFIX-runhour_N
            ' or PREFIX-runhourT_N, where N is the day and selects row 4+N. ME1, ME2, DG and HYD
            ' map runhour to columns 1, 3, 5, 7 and runhourT to columns 2, 4, 6, 8. For example,
            ' "ME2-runhourT_12" gives row 16, column 4.
            For i As Short = 0 To CShort(cList.Count - 1) Step 1
                wk_Editfield = CType(cList.Item(i), WD_Editfield)
                Select Case wk_Editfield.ID
                    Case "shiptype"
                        '船種項目のデータ
                        .SetValue(1, 3, DECODE_Str(wk_Editfield.Value, 0) & " 運転日報")
                    Case Else
                        'エンジン項目のデータ
                        If wk_Editfield.ID.IndexOf("-") >= 0 Then
                            Try
                                mValue = CType(NULLToZERO(wk_Editfield.Value), String)
                                Select Case wk_Editfield.ID.Substring(0, wk_Editfield.ID.IndexOf("-"))
                                    Case "ME1"
                                        ' runhourT is tested first because "runhour" alone would
                                        ' also match runhourT IDs. The Substring length of the
                                        ' prefix leaves only the day number.
                                        If wk_Editfield.ID.IndexOf("runhourT") >= 0 Then
                                            itemID = CType(wk_Editfield.ID.Substring("ME1-runhourT_".Length), Short)
                                            cc = 2
                                        Else
                                            itemID = CType(wk_Editfield.ID.Substring("ME1-runhour_".Length), Short)
                                            cc = 1
                                        End If
                                    Case "ME2"
                                        If wk_Editfield.ID.IndexOf("runhourT") >= 0 Then
                                            itemID = CType(wk_Editfield.ID.Substring("ME2-runhourT_".Length), Short)
                                            cc = 4
                                        Else
                                            itemID = CType(wk_Editfield.ID.Substring("ME2-runhour_".Length), Short)
                                            cc = 3
                                        End If
                                    Case "DG"
                                        If wk_Editfield.ID.IndexOf("runhourT") >= 0 Then
                                            itemID = CType(wk_Editfield.ID.Substring("DG-runhourT_".Length), Short)
                                            cc = 6
                                            .SetValue(4 + (itemID), 6, IIf(mValue Is Nothing, "", CDbl(mValue)))
                                        Else
                                            itemID = CType(wk_Editfield.ID.Substring("DG-runhour_".Length), Short)
                                            cc = 5
                                        End If
                                    Case "HYD"
                                        If wk_Editfield.ID.IndexOf("runhourT") >= 0 Then
                                            itemID = CType(wk_Editfield.ID.Substring("HYD-runhourT_".Length), Short)
                                            cc = 8
                                        Else
                                            itemID = CType(wk_Editfield.ID.Substring("HYD-runhour_".Length), Short)
                                            cc = 7
                                        End If
                                    Case Else
                                        ' Unknown prefixes write nothing, because Continue For
                                        ' skips the SetValue below.
                                        Continue For
                                End Select
                                .SetValue(4 + (itemID), cc, IIf(mValue Is Nothing, "", CDbl(mValue)))
                            Catch ex As Exception
                                log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
                                log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
                                log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
                            End Try
                        End If
                End Select
            Next
            ' Turned on after all values are written, so any formulas on the sheet recalculate
            ' with the new data.
            .AutoCalculation = True
        End With
        Me.sprRunHRep.ResumeLayout(True)

        Cursor = Cursors.Default

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub


#End Region


End Class
