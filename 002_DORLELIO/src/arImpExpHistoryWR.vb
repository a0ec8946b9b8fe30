Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class arImpExpHistoryWR
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Index into arField of the next row FetchData hands out. It starts at 0, only goes up, and
    ''' nothing in this class resets it.
    ''' </summary>
    Private cDataCnt As Integer = 0
    ''' <summary>
    ''' Count of filled arField entries, set by MakeUnBoundData. It is at most 20, and FetchData
    ''' compares cDataCnt against it.
    ''' </summary>
    Private arFCnt As Long
    ''' <summary>
    ''' Row buffer copied from the grid during ReportStart and read back one entry per FetchData
    ''' call.
    ''' </summary>
    Private arField() As S_AFLD

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Only forwards to the base report, because this class holds nothing of its own to release.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

#Region "ActiveReports デザイナの生成コード "
    'コード エディタを使用して、このプロシージャを変更しないでください。
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    'ActiveReports デザイナで必要です。
    'ActiveReports デザイナを使用し変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arImpExpHistoryWR))
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtNo = New DataDynamics.ActiveReports.TextBox
        Me.txtExp = New DataDynamics.ActiveReports.TextBox
        Me.txtImp = New DataDynamics.ActiveReports.TextBox
        Me.txtPeriod = New DataDynamics.ActiveReports.TextBox
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.lblHeader = New DataDynamics.ActiveReports.Label
        Me.lblNo = New DataDynamics.ActiveReports.Label
        Me.lblImp = New DataDynamics.ActiveReports.Label
        Me.lblExp = New DataDynamics.ActiveReports.Label
        Me.lblPeriod = New DataDynamics.ActiveReports.Label
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.txtNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtImp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblImp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtNo, Me.txtExp, Me.txtImp, Me.txtPeriod})
        Me.Detail.Height = 0.1968504!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtNo
        '
        Me.txtNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtNo.DataField = "No"
        Me.txtNo.Height = 0.1968504!
        Me.txtNo.Left = 0.0!
        Me.txtNo.MultiLine = False
        Me.txtNo.Name = "txtNo"
        Me.txtNo.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtNo.Text = "No"
        Me.txtNo.Top = 0.0!
        Me.txtNo.Width = 0.3937008!
        '
        'txtExp
        '
        Me.txtExp.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtExp.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtExp.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtExp.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtExp.DataField = "IMPORT_DATE"
        Me.txtExp.Height = 0.1968504!
        Me.txtExp.Left = 0.3937008!
        Me.txtExp.MultiLine = False
        Me.txtExp.Name = "txtExp"
        Me.txtExp.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtExp.Text = Nothing
        Me.txtExp.Top = 0.0!
        Me.txtExp.Width = 0.984252!
        '
        'txtImp
        '
        Me.txtImp.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtImp.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtImp.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtImp.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtImp.DataField = "EXPORT_DATE"
        Me.txtImp.Height = 0.1968504!
        Me.txtImp.Left = 1.377953!
        Me.txtImp.MultiLine = False
        Me.txtImp.Name = "txtImp"
        Me.txtImp.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtImp.Text = Nothing
        Me.txtImp.Top = 0.0!
        Me.txtImp.Width = 0.984252!
        '
        'txtPeriod
        '
        Me.txtPeriod.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPeriod.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPeriod.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPeriod.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtPeriod.DataField = "PERIOD"
        Me.txtPeriod.Height = 0.1968504!
        Me.txtPeriod.Left = 2.362205!
        Me.txtPeriod.MultiLine = False
        Me.txtPeriod.Name = "txtPeriod"
        Me.txtPeriod.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtPeriod.Text = "2001/10/25"
        Me.txtPeriod.Top = 0.0!
        Me.txtPeriod.Width = 1.968504!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblHeader, Me.lblNo, Me.lblImp, Me.lblExp, Me.lblPeriod, Me.Shape1})
        Me.GroupHeader1.Height = 0.472441!
        Me.GroupHeader1.KeepTogether = True
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'lblHeader
        '
        Me.lblHeader.Height = 0.2362205!
        Me.lblHeader.HyperLink = Nothing
        Me.lblHeader.Left = 0.0!
        Me.lblHeader.MultiLine = False
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: center; vertic" & _
            "al-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblHeader.Text = "Work Report"
        Me.lblHeader.Top = 0.0!
        Me.lblHeader.Width = 1.968504!
        '
        'lblNo
        '
        Me.lblNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNo.Height = 0.1968504!
        Me.lblNo.HyperLink = Nothing
        Me.lblNo.Left = 0.0!
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; v" & _
            "ertical-align: middle; ddo-char-set: 0"
        Me.lblNo.Text = "No"
        Me.lblNo.Top = 0.2755905!
        Me.lblNo.Width = 0.3937008!
        '
        'lblImp
        '
        Me.lblImp.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblImp.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblImp.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblImp.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblImp.Height = 0.1968504!
        Me.lblImp.HyperLink = Nothing
        Me.lblImp.Left = 0.3937008!
        Me.lblImp.Name = "lblImp"
        Me.lblImp.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; v" & _
            "ertical-align: middle; ddo-char-set: 0"
        Me.lblImp.Text = "Import"
        Me.lblImp.Top = 0.2748033!
        Me.lblImp.Width = 0.984252!
        '
        'lblExp
        '
        Me.lblExp.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExp.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExp.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExp.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblExp.Height = 0.1968504!
        Me.lblExp.HyperLink = Nothing
        Me.lblExp.Left = 1.377953!
        Me.lblExp.Name = "lblExp"
        Me.lblExp.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; v" & _
            "ertical-align: middle; ddo-char-set: 0"
        Me.lblExp.Text = "Export"
        Me.lblExp.Top = 0.2755905!
        Me.lblExp.Width = 0.984252!
        '
        'lblPeriod
        '
        Me.lblPeriod.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPeriod.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPeriod.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPeriod.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblPeriod.Height = 0.1968504!
        Me.lblPeriod.HyperLink = Nothing
        Me.lblPeriod.Left = 2.362205!
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; v" & _
            "ertical-align: middle; ddo-char-set: 0"
        Me.lblPeriod.Text = "Report Period"
        Me.lblPeriod.Top = 0.2755905!
        Me.lblPeriod.Width = 1.968504!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.2283465!
        Me.Shape1.Left = 0.0!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = CType(30.0!, Single)
        Me.Shape1.Style = DataDynamics.ActiveReports.ShapeType.RoundRect
        Me.Shape1.Top = -1.862645E-09!
        Me.Shape1.Width = 1.968504!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.09842519!
        Me.GroupFooter1.KeepTogether = True
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'arImpExpHistoryWR
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 4.333416!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; color: Black; font-family: ""Aria" & _
            "l""; ddo-char-set: 204; font-size: 9pt", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtImp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblImp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

    Private WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader

    Private WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Private WithEvents lblHeader As DataDynamics.ActiveReports.Label
    Private WithEvents lblNo As DataDynamics.ActiveReports.Label
    Private WithEvents lblImp As DataDynamics.ActiveReports.Label
    Private WithEvents lblExp As DataDynamics.ActiveReports.Label
    Private WithEvents lblPeriod As DataDynamics.ActiveReports.Label
    Private WithEvents txtNo As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtExp As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtImp As DataDynamics.ActiveReports.TextBox
    Private WithEvents txtPeriod As DataDynamics.ActiveReports.TextBox
    Private WithEvents Shape1 As DataDynamics.ActiveReports.Shape

    Private Sub arImpExpHistoryWR_DataInitialize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.DataInitialize
        ' These names must match the DataField of each detail text box.
        Fields.Add("No")
        Fields.Add("IMPORT_DATE")
        Fields.Add("EXPORT_DATE")
        Fields.Add("PERIOD")
    End Sub

    ''' <summary>
    ''' Example: with 3 copied rows, calls one to three fill fields from entries 0, 1 and 2 and set
    ''' EOF to False. The fourth call sees cDataCnt = 3 &gt;= arFCnt and ends the detail rows.
    ''' </summary>
    Private Sub arImpExpHistoryWR_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData
        ' cDataCnt is the index of the next row to hand out. Once it reaches arFCnt the report
        ' ends, so an empty grid prints only the heading and footer.
        If cDataCnt >= arFCnt Then
            eArgs.EOF = True
            Exit Sub
        End If

        ' txtExp is bound to IMPORT_DATE and sits under the Import label, while txtImp is bound to
        ' EXPORT_DATE under the Export label, so each date lines up with its heading by position.
        Fields("No").Value = arField(cDataCnt).No
        Fields("IMPORT_DATE").Value = arField(cDataCnt).Imp
        Fields("EXPORT_DATE").Value = arField(cDataCnt).Exp
        Fields("PERIOD").Value = arField(cDataCnt).Period
        cDataCnt += 1
        eArgs.EOF = False
    End Sub

    Private Sub arImpExpHistoryWR_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        ' Only LANG 1 replaces the column labels. Otherwise they keep their English designer text.
        Select Case glbAppInfo.LANG
            Case 1
                Call setJText(lblHeader, "作業報告書", True, 0.5!)
                Call setJText(lblImp, "インポート", True, 0.5!)
                Call setJText(lblExp, "エクスポート", True, 0.5!)
                Call setJText(lblPeriod, "作業期間", True, 0.5!)
            Case Else
                lblHeader.Text = "Work Report"
        End Select
        ' The period column is hidden in both languages.
        lblPeriod.Visible = False
        txtPeriod.Visible = False

        ' This must run here, before the first FetchData, which reads arField and arFCnt.
        Call MakeUnBoundData()
    End Sub


    ''' <summary>
    ''' One printed row. Imp and Exp are Object so they keep whatever DECODE_Date returns,
    ''' unchanged.
    ''' </summary>
    Private Structure S_AFLD
        Dim No As Integer
        Dim Imp As Object
        Dim Exp As Object
        Dim Period As String
    End Structure

    ''' <summary>
    ''' Fills arField and arFCnt from the first sheet of one of three frmMain grids.
    ''' </summary>
    Private Sub MakeUnBoundData()
        Dim sheet As FarPoint.Win.Spread.SheetView = Nothing


        ' SYSMODE picks the frmMain grid. Columns 0 to 3 hold the number, import, export and
        ' period.
        Select Case glbAppInfo.SYSMODE
            ' For a SYSMODE other than 0, 1 or 2, sheet stays Nothing and the RowCount read below
            ' raises a NullReferenceException.
            Case 0
                sheet = frmMain.sprIEHWR_SBS.Sheets(0)
            Case 1
                sheet = frmMain.sprIEHWR_HQS.Sheets(0)
            Case 2
                sheet = frmMain.sprIEHWR_PICS.Sheets(0)
        End Select


        ' This gives RowCount + 1 slots, but only the first arFCnt are used.
        ReDim arField(sheet.RowCount)
        ' With RowCount 0 the loop body never runs and arFCnt stays 0.
        For lp1 As Integer = 0 To sheet.RowCount - 1
            arField(lp1).No = sheet.GetValue(lp1, 0)
            ' Both date columns pass through DECODE_Date with the same second argument, so the
            ' report prints the decoded value rather than the raw cell.
            arField(lp1).Imp = DECODE_Date(sheet.GetValue(lp1, 1), 6)
            arField(lp1).Exp = DECODE_Date(sheet.GetValue(lp1, 2), 6)
            arField(lp1).Period = sheet.GetValue(lp1, 3)

            ' Counted after the copy, so arFCnt always equals the number of filled slots. Example:
            ' with 25 grid rows, the loop exits at lp1 = 19 with arFCnt = 20, and grid rows 20 to
            ' 24 are not printed.
            arFCnt += 1

            ' Stops after 20 rows. arFCnt counts only the filled entries, so FetchData never reads
            ' the spare slots of arField.
            If arFCnt >= 20 Then Exit For
        Next
    End Sub

End Class
