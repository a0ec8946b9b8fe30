' Lists the check-sheet workbooks in glbCheckSPATH that belong to the ECODE/ICODE/REPID set by the
' caller, and lets the user create, edit or delete them. Load fills the list through setListBox,
' which opens each file in Excel to read its title. Open copies the chosen file into the Temp
' folder under glbINIPATH and runs OpenCheckS. OpenCheckS starts Excel on that copy, copies it
' back when it was saved and, under option flag 10 = "1", sends it and shows the returned errors
' before reopening it. The Temp folder is emptied after editing and when the dialog is closed.
Imports log4net

Public Class dlgLCACheckSheet
#Region "Declare"
    Private Shared ReadOnly log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' Passed to getDoc together with ICODE, WKDATE and REPID when a new sheet is fetched; ECODE
    ''' and ICODE also form the file-name prefix that setListBox searches for.
    ''' </summary>
    Private m_ECODE As String
    Private m_ICODE As String
    Private m_WKDATE As DateTime

    ''' <summary>
    ''' -1 selects the "_New-" file pattern in setListBox; any other value is put into the pattern
    ''' as a number.
    ''' </summary>
    Private m_REPID As Long
    ''' <summary>
    ''' Path of the file in glbCheckSPATH that a saved working copy is copied back onto.
    ''' </summary>
    Private m_CURFNAME As String
    ''' <summary>
    ''' Working-copy path in Temp; after getDoc its existence decides whether the fetch worked.
    ''' </summary>
    Private m_ORGFNAME As String
#End Region

    Public Sub New()

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' Only LANG 1 replaces the captions with Japanese text; any other value keeps the
        ' designer's text.
        If glbAppInfo.LANG = 1 Then
            Me.Text = "計測シート"
            setJText(lblNote, "計測シートを保存する時には、ファイル名を変更しないでください。", True, 0)
            setJText(btnNew, "新規作成", True, 0)
            setJText(btnOpen, "参照/編集", True, 0)
            setJText(btnDelete, "削除", True, 0)
            setJText(btnClose, "閉じる", True, 0)

        End If
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

#Region "Property"
    Public Property ECODE() As String
        Get
            Return m_ECODE
        End Get
        Set(value As String)
            m_ECODE = value
        End Set
    End Property

    Public Property ICODE() As String
        Get
            Return m_ICODE
        End Get
        Set(value As String)
            m_ICODE = value
        End Set
    End Property

    Public Property WKDATE() As DateTime
        Get
            Return m_WKDATE
        End Get
        Set(value As DateTime)
            m_WKDATE = value
        End Set
    End Property

    Public Property REPID() As Long
        Get
            Return m_REPID
        End Get
        Set(value As Long)
            m_REPID = value
        End Set
    End Property

    Public Property CURFNAME() As String
        Get
            Return m_CURFNAME
        End Get
        Set(value As String)
            m_CURFNAME = value
        End Set
    End Property

    Public Property ORGFNAME() As String
        Get
            Return m_ORGFNAME
        End Get
        Set(value As String)
            m_ORGFNAME = value
        End Set
    End Property

#End Region

    Private Sub dlgLCACheckSheet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        setListBox()
        ' New is enabled only while no sheet exists; Open and Delete only while at least one does.
        ' Selecting index 0 lets Open work without a click in the list.
        If (ListBox.Items.Count <= 0) Then
            btnNew.Enabled = True
            btnOpen.Enabled = False
            btnDelete.Enabled = False
        Else
            btnNew.Enabled = False
            btnOpen.Enabled = True
            btnDelete.Enabled = True
            ListBox.SelectedIndex = 0

        End If

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    Private Sub dlgLCACheckSheet_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing on close means a closed instance cannot be shown again.
        Me.Dispose()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Removes working copies left in Temp.
        subDeleteFile(glbINIPATH & "\Temp", "*.*")
        Me.Close()

    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        ' Only "1" fetches a sheet, as document type 5 from getDoc; "2" and other values just
        ' refresh the list.
        Select Case getOptionValue("OPTION_FLAG10")
            Case "1"
                ' LC-A連携
                getDoc(5, m_ECODE, m_ICODE, m_WKDATE, m_ORGFNAME, m_REPID)

                ' No file at m_ORGFNAME is treated as a failed fetch, and the dialog closes.
                If (System.IO.File.Exists(m_ORGFNAME) = False) Then
                    ' check sheet can't be acquired from LC-A.
                    ' "LC-Aから計測シートを取得できません。"
                    glbMSG = setIfLangText("The 'Check Sheet' can't be acquired from 'LC-A'.", "LC-Aから計測シートを取得できません。")
                    log.WarnFormat("[MESSAGE] {0}", glbMSG)
                    gclsMessageBox.Show(glbMSG, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Hand, -1)
                    Me.Close()
                    Return
                End If
            Case "2"
        End Select

        ' List Update
        setListBox()
        ' When the list is still empty, the button states stay as they were.
        If (ListBox.Items.Count > 0) Then
            btnNew.Enabled = False
            btnOpen.Enabled = True
            btnDelete.Enabled = True
            ListBox.SelectedIndex = 0
        End If

    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click

        If (ListBox.SelectedIndex < 0) Then
            ' please select a check sheet
            ' "計測シートを選択してください。"
            glbMSG = setIfLangText("Please select a 'Check Sheet'.", "計測シートを選択してください。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information, -1)
            Return
        End If

        Dim fname As String
        fname = ListBox.SelectedItem

        ' Items have the form "Title [file]", so the text after the first "[" without its last
        ' character is the file name, e.g. "Free [E1_I2_New-a.xlsx]" gives "E1_I2_New-a.xlsx".
        fname = fname.Substring((fname.IndexOf("[")) + 1)
        fname = fname.Substring(0, (fname.Length) - 1)
        ' 編集元ファイル
        m_CURFNAME = glbCheckSPATH & "\" & fname
        ' 編集先ファイル
        m_ORGFNAME = glbINIPATH & "\Temp\" & fname.Substring(fname.IndexOf("-") + 1)

        ' The Temp copy is named by the part after the first "-", e.g. "a.xlsx". Overwrite is on
        ' so a leftover copy is replaced.
        System.IO.File.Copy(m_CURFNAME, m_ORGFNAME, True)

        ' The dialog stays hidden while Excel runs.
        Me.Visible = False

        ' Blocks until the edit loop ends, so the Temp folder is cleared only afterwards.
        OpenCheckS()
        subDeleteFile(glbINIPATH & "\Temp", "*.*")

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If (ListBox.SelectedIndex < 0) Then
            Return
        End If
        Dim fname As String
        fname = ListBox.SelectedItem
        fname = fname.Substring((fname.IndexOf("[")) + 1)
        fname = fname.Substring(0, (fname.Length) - 1)
        ' Same "[file]" parsing as in btnOpen_Click. When the file no longer exists, the click
        ' does nothing.
        fname = glbCheckSPATH & "\" & fname
        If (System.IO.File.Exists(fname) = True) Then
            'この計測シートを削除します。
            'よろしいですか?
            glbMSG = setIfLangText("Are you sure to delete this 'Check Sheet' ?", "この計測シートを削除します。" & vbCrLf & "よろしいですか?")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)

            If gclsMessageBox.Show(glbMSG, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, -1) = Windows.Forms.DialogResult.Yes Then
                log.WarnFormat("[UI] Click Yes")
                System.IO.File.Delete(fname)
                ' When the last item goes, the buttons fall back to the New-only state.
                ListBox.Items.RemoveAt(ListBox.SelectedIndex)
                If (ListBox.Items.Count <= 0) Then
                    btnNew.Enabled = True
                    btnOpen.Enabled = False
                    btnDelete.Enabled = False
                End If
            Else
                log.WarnFormat("[UI] Click No")

            End If
        End If

    End Sub

    '** OSに関連付けられているアプリケーションで編集する。

    Private Sub OpenCheckS()

        'プロセス
        Using ps As New System.Diagnostics.Process()
        'アプリケーションパス
        ps.StartInfo.FileName = "excel.exe"
        '実行する文字列(コマンドラインパラメータ)
        ps.StartInfo.Arguments = """" & m_ORGFNAME & """"
        ' ウィンドウスタイルを指定する
        ps.StartInfo.WindowStyle = ProcessWindowStyle.Maximized

        ' The last-write times of the working copy before and after each Excel session show
        ' whether the user saved it.
        Dim chkTime As DateTime
        Dim chkNew As DateTime

        Do
            ' 現在のファイルの更新日を取得
            chkTime = System.IO.File.GetLastWriteTime(m_ORGFNAME)

            Try
                ps.Start()
                ' Waits on the UI thread until the started Excel process exits.
                ps.WaitForExit()

            Catch ex As Exception
                ' Error accord when Excel is opend.
                ' "ファイルを開くときに、エラーが発生しました。"
                glbMSG = setIfLangText("An error occurred when opening the file.", "ファイルを開くときに、エラーが発生しました。")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)
                gclsMessageBox.Show(glbMSG, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning, -1)
                ' A failed start ends the loop with nothing copied back.
                Exit Do

            End Try

            ' 開いたファイルを保存したか確認（再度日付を取得し直す）
            chkNew = System.IO.File.GetLastWriteTime(m_ORGFNAME)
            ' An unchanged time means no save, which ends the loop.
            If chkTime = chkNew Then
                ' 保存されていない（日付に変化無し）場合
                Exit Do

                '　保存したファイルを定位置に上書きコピー
            Else
                ' The saved copy replaces the file in glbCheckSPATH before any sending.
                System.IO.File.Copy(m_ORGFNAME, m_CURFNAME, True)

                Select Case getOptionValue("OPTION_FLAG10")
                    Case "1"
                        ' LC-A連携

                        ' チェックシートを送信する
                        Dim orgFname = System.IO.Path.GetFileName(m_ORGFNAME)
                        ' Gives the path of a result workbook; "" signals failure and ends the
                        ' loop.
                        Dim rstFname = sendChecksheet(m_ORGFNAME)
                        If (rstFname = "") Then
                            ' データ作成でエラーが発生した場合は処理を終了する。
                            Exit Do
                        End If

                        ' 警告メッセージを設定する。
                        Dim msg = getCheckSerrMSG(rstFname)
                        ' There is a blank or a slip in an input field.
                        ' "入力欄に未記入または、誤りがあります。"
                        glbMSG = setIfLangText("There is a blank or a slip in an input field.", "入力欄に未記入または、誤りがあります。")
                        ' The cell messages follow the general warning after one blank line.
                        If (msg <> "") Then
                            glbMSG = glbMSG & vbCrLf & vbCrLf & msg
                        End If

                        ' 警告内容を表示する。
                        log.WarnFormat("[MESSAGE] {0}", glbMSG)
                        gclsMessageBox.Show(glbMSG, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information, -1)

                        ' The loop then goes back to the start and reopens the same copy, so
                        ' editing repeats until a session ends without saving.
                        System.IO.File.Delete(rstFname)


                    Case Else
                        Exit Do
                End Select

            End If
        Loop
        End Using

    End Sub

    ''' <summary>
    ''' Reads column 16 of sheet 1 from row 3 down and stops at the first empty cell. The values are
    ''' joined with CRLF, e.g. "A" and "B" in rows 3 and 4 with row 5 empty give "A" CRLF "B". A
    ''' missing file gives "".
    ''' </summary>
    Private Function getCheckSerrMSG(ByVal p_fname As String) As String
        Dim msg As String = ""
        Dim s As String = ""

        Const v_SheetNo As Integer = 1
        Dim i As Short = 3

        If System.IO.File.Exists(p_fname) = False Then
            Return msg
        End If

        Dim xlApp, xlBook, xlSheet As Object
        xlApp = CreateObject("Excel.Application")
        Dim xlBooks = xlApp.Workbooks
        xlBook = xlBooks.Open(p_fname)
        xlSheet = xlBook.Sheets(v_SheetNo)

        msg = ""
        While True
            s = xlsGetValue(xlSheet.Cells(i, 16))
            If (s = "") Then
                Exit While
            End If

            If (msg = "") Then
                msg = s
            Else
                msg = msg & vbCrLf & s
            End If
            i = i + 1
        End While

        'ブックを閉じる
        xlBook.Close()

        '★EXCELを終了する
        xlApp.Quit()

        ' Sheet, book, Workbooks collection and application are released in that order after Quit.
        releaseComObj(xlSheet)
        releaseComObj(xlBook)
        releaseComObj(xlBooks)
        releaseComObj(xlApp)

        Return msg

    End Function

    ''' <summary>
    ''' Returns cell A6 of the first sheet, shown as "Free" when it holds the placeholder "Input
    ''' subtitle". A missing file gives "". Each call starts and quits its own Excel instance.
    ''' </summary>
    Private Function getCheckSTitle(ByVal p_Fname As String) As String
        Dim Title As String = ""

        If System.IO.File.Exists(p_Fname) = False Then
            Return Title
        End If

        Dim xlApp, xlBook, xlSheet As Object
        xlApp = CreateObject("Excel.Application")
        Dim xlBooks = xlApp.Workbooks
        xlBook = xlBooks.Open(p_Fname)
        xlSheet = xlBook.Sheets(1)
        xlSheet.Select()
        Title = xlsGetValue(xlSheet.Cells(6, 1))

        If (Title = "Input subtitle") Then
            Title = "Free"
        End If

        '★ブックを閉じる
        xlBook.Close()

        '★EXCELを終了する
        xlApp.Quit()

        releaseComObj(xlSheet)
        releaseComObj(xlBook)
        releaseComObj(xlBooks)
        releaseComObj(xlApp)

        Return Title

    End Function

    ''' <summary>
    ''' The function name first holds the cell only so that the cell can be released; the value
    ''' actually returned is v_ret. When reading fails, the error is logged and Nothing is returned,
    ''' which the callers' = "" tests treat as an empty cell.
    ''' </summary>
    Private Function xlsGetValue(ByRef p_Cell As Object) As Object
        xlsGetValue = p_Cell
        Dim v_ret As Object = Nothing

        Try
            v_ret = p_Cell.Value

        Catch ex As Exception
            log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)

        End Try

        releaseComObj(xlsGetValue)
        Return v_ret

    End Function

    ''' <summary>
    ''' Lists files named ECODE_ICODE_New-* when REPID is -1, otherwise ECODE_ICODE_REPID-*, e.g.
    ''' ECODE "E1", ICODE "I2" and REPID 15 give "E1_I2_15-*.*". Each item is written as "Title
    ''' [file name]", the form btnOpen_Click and btnDelete_Click parse.
    ''' </summary>
    Private Sub setListBox()
        ListBox.Items.Clear()

        Dim filelist() As String = New String() {}

        If (m_REPID = -1) Then
            filelist = System.IO.Directory.GetFiles(glbCheckSPATH, m_ECODE & "_" & m_ICODE & "_New-*.*")
        Else
            filelist = System.IO.Directory.GetFiles(glbCheckSPATH, m_ECODE & "_" & m_ICODE & "_" & CStr(m_REPID) & "-*.*")
        End If

        For j = 0 To filelist.Length - 1
            ListBox.Items.Add(getCheckSTitle(filelist(j)) & " [" & System.IO.Path.GetFileName(filelist(j)) & "]")
        Next

    End Sub

End Class
