' Runs an ActiveReports report handed in through the public p_ fields and then either previews it
' in the viewer, exports it to PDF, or prints it straight away. The constructor sets the viewer's
' toolbar text for the language. The Load handler checks that a printer exists, runs the report
' and picks one path in the order preview, PDF, print. Callers must set the report and flags
' before the form loads, because Load reads them only once. OnPdfExport reads p_Browse, p_pdfOUTF,
' p_pdfFNAM and p_pdfView to choose the target file and what follows the export.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Toolbar
Imports DataDynamics.ActiveReports.Document
Imports log4net
Imports System.IO

Public Class dlgReportViewer

    Private Shared ReadOnly log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

#Region " 共有変数 "

    ''' <summary>
    ''' Report to run; when it is Nothing, the Load handler does nothing after the printer check.
    ''' </summary>
    Public p_targetReport As ActiveReport
    ''' <summary>
    ''' p_preview wins over p_pdf; when both are False the report is printed directly.
    ''' </summary>
    Public p_preview As Boolean
    Public p_pdf As Boolean
    Public p_pdfView As Boolean
    Public p_Browse As Boolean
    ''' <summary>
    ''' Folder and base file name for the PDF; OnPdfExport appends ".pdf" to p_pdfFNAM.
    ''' </summary>
    Public p_pdfOUTF As String
    Public p_pdfFNAM As String

#End Region

#Region "フォーム開始処理"

    Public Sub New()
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        'この呼び出しはデザイナで必要です。
        InitializeComponent()

        '文言プロパティ参照
        If glbAppInfo.LANG = 1 Then
            ' With LANG 1, setJText handles the form text; the toolbar overrides below run only
            ' for LANG 0 with glbLCL "Japan", and no other case changes the toolbar.
            Call setJText(Me, "印刷プレビュー", True, 0.0F)
        Else
            If glbLCL = "Japan" AndAlso glbAppInfo.LANG = 0 Then
                ' Tools indices are fixed positions in the viewer's built-in toolbar; indices not
                ' set here keep their default text.
                With arReportView.Toolbar
                    .Tools(2).Caption = "Print(&P)..."
                    .Tools(2).ToolTip = "Print..."
                    .Tools(4).ToolTip = "Copy"
                    .Tools(6).ToolTip = "Search"
                    .Tools(8).ToolTip = "Single Page"
                    .Tools(9).ToolTip = "Multiple Page"
                    .Tools(10).ToolTip = "Continuous Scroll"
                    .Tools(12).ToolTip = "Zoom Out"
                    .Tools(13).ToolTip = "Zoom In"
                    .Tools(14).ToolTip = "Zoom Value"
                    ' The zoom combo sits at position 14 of the ToolStrip, so its entries 8 and 9
                    ' are renamed through the ToolStrip rather than through Tools.
                    Dim swork As ToolStripComboBox = CType(.ToolStrip.Items(14), ToolStripComboBox)
                    swork.Items(8) = "Page Width"
                    swork.Items(9) = "Whole Page"
                    .Tools(16).ToolTip = "Previous Page"
                    .Tools(17).ToolTip = "Next Page"
                    .Tools(18).ToolTip = "Page Index"
                    .Tools(20).Caption = "Back(&B)"
                    .Tools(20).ToolTip = "Back"
                    .Tools(21).Caption = "Forward(&F)"
                    .Tools(21).ToolTip = "Forward"
                End With
            End If
        End If
        ' Defaults to showing a save dialog on PDF export; a caller must clear it after
        ' construction to write straight to p_pdfOUTF.
        p_Browse = True
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    Private Sub dlgReportView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles arReportView.Load

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        ' This check comes before the mode switch, so PDF export is refused too when no printer is
        ' installed.
        If chkPrinter() = False Then
            '印刷出来るプリンターがない場合は終了する
            glbMSG = setIfLangText("The printer which can be used is not found.",
                                   "利用可能なプリンターが見つかりません。")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG, _
                             "Print", _
                             MessageBoxButtons.OK, _
                             MessageBoxIcon.Warning, _
                             CType(-1, MessageBoxDefaultButton))

            Me.Close()
            log.DebugFormat("[TRACE] Return {0} : {1}", 1, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Exit Sub
        End If

        If p_preview = False Then
            Me.Visible = False
            ' Mono's modal loop does not end when the dialog is hidden, so it is closed once this run is done.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        End If

        'レポートオブジェクトが存在する場合
        If Not p_targetReport Is Nothing Then

            '実行中カーソルに変更
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' The report must be run here so that Document.Pages is filled before the page count
            ' is tested.
            p_targetReport.Run(False)

            'データがない場合は終了
            If p_targetReport.Document.Pages.Count = 0 Then
                Cursor.Current = System.Windows.Forms.Cursors.Default
                ' An empty report is neither attached, printed nor exported; in non-preview mode
                ' the queued Close still ends the form.
                log.DebugFormat("[TRACE] Return {0} : {1}", 2, System.Reflection.MethodBase.GetCurrentMethod().Name)
                Exit Sub
            End If

            ' OnPdfExport exports from the viewer's Document, so it must be attached before the
            ' PDF branch.
            arReportView.Document = p_targetReport.Document

            'プレビューの時はプレビュー
            If p_preview = True Then
                'Preview時に印刷を不可にする
                arReportView.Toolbar.Tools(0).Visible = False
                arReportView.Toolbar.Tools(1).Visible = False
                arReportView.Toolbar.Tools(22).Visible = False
                arReportView.Toolbar.Tools(23).Visible = False

                'プレビュー画面終了ボタン追加
                Dim seq As New Separator
                ' Id 24 follows the last built-in tool index used above (23).
                arReportView.Toolbar.Tools.Add(seq) '区切り線追加
                Dim btnClose As New Button
                ' These captions must match the strings tested in arReportView_ToolClick, or the
                ' button will not close the form.
                If glbAppInfo.LANG = 0 Then
                    btnClose.Caption = "Close(&X)"
                    btnClose.ToolTip = "Close"
                Else
                    btnClose.Caption = "閉じる(&X)"
                    btnClose.ToolTip = "閉じる"
                End If
                btnClose.Shortcut = Keys.X Or Keys.Control
                btnClose.Id = 24
                arReportView.Toolbar.Tools.Add(btnClose)
                Me.Show()
            ElseIf p_pdf = True Then

                'pdfの場合はPDF変換する
                Cursor.Current = System.Windows.Forms.Cursors.Default
                OnPdfExport(sender, e)

            Else
                p_targetReport.Document.Print(True, True)
            End If

            Cursor.Current = System.Windows.Forms.Cursors.Default
        End If

        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    'レポートビューア操作イベント
    Private Sub arReportView_ToolClick(ByVal sender As Object, ByVal e As DataDynamics.ActiveReports.Toolbar.ToolClickEventArgs) _
        Handles arReportView.ToolClick
        'Print Preview時、閉じるボタンが押された時
        If e.Tool.Caption = "Close(&X)" _
            OrElse e.Tool.Caption = "閉じる(&X)" Then
            Me.Close()
        End If
    End Sub

#End Region

#Region "プリンターチェック"
    ''' <summary>
    ''' True when at least one printer is installed.
    ''' </summary>
    Private Function chkPrinter() As Boolean
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
        If Drawing.Printing.PrinterSettings.InstalledPrinters.Count > 0 Then
            log.DebugFormat("[TRACE] END {0} : {1}", 1, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Return True
        Else
            log.DebugFormat("[TRACE] END {0} : {1}", 2, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Return False
        End If
    End Function
#End Region

#Region "PDF変換"
    ''' <summary>
    ''' With p_Browse, the save dialog opens on p_pdfOUTF with the name preset; cancelling leaves
    ''' strPDF empty, which skips everything after the Try. Otherwise the path is built directly,
    ''' e.g. p_pdfOUTF "C:\out" and p_pdfFNAM "R1" give "C:\out\R1.pdf".
    ''' </summary>
    Private Sub OnPdfExport(ByVal sender As Object, ByVal e As EventArgs)
        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim strPDF As String = ""

        Try
            Using export As New DataDynamics.ActiveReports.Export.Pdf.PdfExport()
                Using dlg As New System.Windows.Forms.SaveFileDialog
                    dlg.Filter = "PDF File(*.pdf)|*.pdf"
                    dlg.InitialDirectory = p_pdfOUTF
                    dlg.FileName = p_pdfFNAM & ".pdf"
                    If p_Browse Then
                        If dlg.ShowDialog() = DialogResult.OK Then
                            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                            strPDF = dlg.FileName
                        Else
                            Exit Try
                        End If
                    Else
                        strPDF = p_pdfOUTF & "\" & p_pdfFNAM & ".pdf"
                    End If

                    export.Export(Me.arReportView.Document, strPDF)

                End Using
            End Using
        Catch exp As Exception
            glbMSG = setIfLangText("PDF output error!!",
                                   "PDF出力エラー!!")
            log.WarnFormat("[MESSAGE] {0}", glbMSG)
            gclsMessageBox.Show(glbMSG & vbCrLf & exp.ToString(), _
                                setIfLangText("PDF output",
                                           "PDF出力"), _
                             MessageBoxButtons.OK, _
                             MessageBoxIcon.Error, _
                             CType(-1, MessageBoxDefaultButton))

            'エラーの場合、空のファイルは削除する
            If System.IO.File.Exists(strPDF) = True Then
                System.IO.File.Delete(strPDF)
            End If
            strPDF = ""

        Finally
            ' Runs on every exit from the Try, including Exit Try on cancel, so the wait cursor is
            ' always reset.
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
        'PDF出力がキャンセルされた場合は何もしない
        If strPDF <> "" Then
            ' p_pdfView chooses between opening the new file with clsPDFLib and showing a success
            ' message.
            If p_pdfView = True Then
                'PDF出力したファイルを閲覧
                Dim clsPDF As New clsPDFLib
                clsPDF.dispPDF(strPDF)
            Else
                glbMSG = setIfLangText("PDF was output normally.",
                                       "PDFは正常に出力されました。")
                log.WarnFormat("[MESSAGE] {0}", glbMSG)
                gclsMessageBox.Show(glbMSG,
                                    setIfLangText("PDF output",
                                               "PDF出力"),
                                 MessageBoxButtons.OK,
                                 MessageBoxIcon.Exclamation,
                                 CType(-1, MessageBoxDefaultButton))
            End If
        End If
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
#End Region

End Class
