Option Strict Off
Option Explicit On

Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Partial Public Class arShortTermPlan
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Declared WithEvents so Detail.Format can be handled below. PageHeader also holds the lblM1
    ''' to lblM45 and lblD1 to lblD45 day labels that MakeUnBoundData looks up by name.
    ''' </summary>
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter

    ''' <summary>
    ''' Read cursor into arField. FetchData hands out arField(cDataCnt), advances it, and ends the
    ''' data once it reaches arFCnt.
    ''' </summary>
    Private cDataCnt As Integer = 0
    ''' <summary>
    ''' Page counter raised at each PageStart, so the first page prints 1.
    ''' </summary>
    Private cPage As Integer = 0
    ''' <summary>
    ''' 64-bit, so running totals can pass the Integer limit without overflowing.
    ''' </summary>
    Private wTpln As Int64 = 0
    ''' <summary>
    ''' Footer totals built in MakeUnBoundData. wTcnt sums the left number of each row's OS text and
    ''' wTpln the right one, and txtTotal shows them as wTcnt / wTpln.
    ''' </summary>
    Private wTcnt As Int64 = 0
    ''' <summary>
    ''' Evaluated once per report instance, before InitializeComponent runs in the constructor.
    ''' </summary>
    Private m_SMSC As String = getCriticalCode()

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    ' sprSTP columns: 0-14 as sprLTP, 15 outstanding count (OS), 16 overdue mark (OD), 17- the days of the period
    Private Const COL_OS As Integer = 15
    Private Const COL_OD As Integer = 16
    Private Const COL_P1 As Integer = 17
    ''' <summary>
    ''' Number of day slots the report can print: fields P1 to P45, label pairs 1 to 45, and grid
    ''' columns 17 to 61 (COL_P1 + 0 to COL_P1 + 44).
    ''' </summary>
    Private Const DAY_CNT As Integer = 45

    ''' <summary>
    ''' One printed row, copied from frmMain.sprSTP before printing (cf. arLongTermPlan). Pln holds the
    ''' day cells of the period, and Post is "1" when the grid showed the overdue mark in blue.
    ''' </summary>
    Private Structure S_AFLD
        Public ECode As String
        Public ICode As String
        Public Item As String
        Public WorkProc As Boolean
        Public Dept As String
        Public Pic As String
        Public SMS As String
        Public WorkerD As Boolean
        Public WorkerS As Boolean
        Public WorkerL As Boolean
        Public Interval As String
        Public Unit As String
        Public Last As String
        Public Due As String
        ''' <summary>
        ''' Text of the OS column, read as two numbers split by "/" (for example "2/3") when the
        ''' footer totals are summed; any other text is printed but not counted.
        ''' </summary>
        Public OS As String
        Public Ov As String
        Public Pln() As String
        Public Post As String
    End Structure

    ''' <summary>
    ''' Defines the unbound fields that FetchData fills by name: 16 named columns, P1 to P45 for the
    ''' days, then POST.
    ''' </summary>
    Private Sub arShortTermPlan_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        Me.Fields.Add("EQUIP_CODE")
        Me.Fields.Add("ITEM_CODE")
        Me.Fields.Add("ITEM_NAME")
        Me.Fields.Add("WORK_PROC")
        Me.Fields.Add("DEPT")
        Me.Fields.Add("PIC")
        Me.Fields.Add("SMS")
        Me.Fields.Add("Worker_D")
        Me.Fields.Add("Worker_S")
        Me.Fields.Add("Worker_L")
        Me.Fields.Add("INTERVAL")
        Me.Fields.Add("UNIT")
        Me.Fields.Add("LAST_DATE")
        Me.Fields.Add("DUE_DATE")
        Me.Fields.Add("OS")
        Me.Fields.Add("OD")
        For iCnt As Integer = 1 To DAY_CNT
            Me.Fields.Add("P" & iCnt)
        Next
        Me.Fields.Add("POST")
    End Sub

    ''' <summary>
    ''' The report engine calls this once per detail row, after ReportStart has filled arField. With
    ''' arFCnt = 3, calls one to three return rows 0, 1 and 2 and the fourth sets EOF; when arFCnt
    ''' is 0 no row is printed.
    ''' </summary>
    Private Sub arShortTermPlan_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport.FetchEventArgs) Handles Me.FetchData
        If cDataCnt >= arFCnt Then
            eArgs.EOF = True
            Exit Sub
        End If

        Me.Fields("EQUIP_CODE").Value = arField(cDataCnt).ECode
        Me.Fields("ITEM_CODE").Value = arField(cDataCnt).ICode
        Me.Fields("ITEM_NAME").Value = arField(cDataCnt).Item
        Me.Fields("WORK_PROC").Value = arField(cDataCnt).WorkProc
        Me.Fields("DEPT").Value = arField(cDataCnt).Dept
        Me.Fields("PIC").Value = arField(cDataCnt).Pic
        Me.Fields("SMS").Value = arField(cDataCnt).SMS
        Me.Fields("Worker_D").Value = arField(cDataCnt).WorkerD
        Me.Fields("Worker_S").Value = arField(cDataCnt).WorkerS
        Me.Fields("Worker_L").Value = arField(cDataCnt).WorkerL
        Me.Fields("INTERVAL").Value = arField(cDataCnt).Interval
        Me.Fields("UNIT").Value = arField(cDataCnt).Unit
        Me.Fields("LAST_DATE").Value = arField(cDataCnt).Last
        Me.Fields("DUE_DATE").Value = arField(cDataCnt).Due
        Me.Fields("OS").Value = arField(cDataCnt).OS
        Me.Fields("OD").Value = arField(cDataCnt).Ov
        For iCnt As Integer = 1 To DAY_CNT
            ' Field numbers are 1-based and Pln is 0-based, so P1 takes Pln(0), the cell of grid
            ' column 17.
            Me.Fields("P" & iCnt).Value = arField(cDataCnt).Pln(iCnt - 1)
        Next
        Me.Fields("POST").Value = arField(cDataCnt).Post

        ' The cursor advances before returning so the next call reads the next row; EOF False
        ' tells the engine this call supplied a row.
        cDataCnt += 1
        eArgs.EOF = False
    End Sub

    Private Sub arShortTermPlan_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageStart
        cPage += 1
        lblPAGE.Text = cPage.ToString()
    End Sub

    Private Sub arShortTermPlan_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Me.PageSettings.PaperKind = Printing.PaperKind.A4
        Me.PageSettings.Orientation = PageOrientation.Landscape

        ' Margins: A4 landscape less 0.5 and 0.3 cm leaves room for the 11.32 in print width.
        Me.PageSettings.Margins.Top = Me.CmToInch(1.5)
        Me.PageSettings.Margins.Left = Me.CmToInch(0.5)
        Me.PageSettings.Margins.Right = Me.CmToInch(0.3)
        Me.PageSettings.Margins.Bottom = Me.CmToInch(0.5)

        lblSMS.Text = glbAppOpt.strCatTitle

        Dim strHead As String
        ' Language 1 relabels the column headings in Japanese through setJText; other languages
        ' keep the designer's heading text and set only the labels that carry run-time data.
        Select Case glbAppInfo.LANG
            Case 1
                setJText(lblPrintDate, "作成日 : " & convDateStr(Now), True, 0.5)
                setJText(lblCode, "コード", True, 0.5)
                setJText(lblItem, "作業項目", True, 0.5)
                setJText(lblInterval, "作業間隔", True, 0.5)
                setJText(lblPIC, "担当", True, 0.5)
                setJText(lblWorkProc, "手順", True, 0.5)
                setJText(lblLAST, "前回作業日", True, 0.5)
                setJText(lblDUE, "作業期日", True, 0.5)
                setJText(lblOS, "(*) 未実施", True, 0.5)
                setJText(lblPeriod, "期間 : " & frmMain.lblPeriodFrom_STP.Text & " - " & frmMain.lblPeriodTo_STP.Text, True, 0.5)
                setJText(lblTotal, "合計", True, 0.5)
                strHead = "短期作業計画"
                setJText(lblShipName, makeShipTitle(1), True, 0.5)
                setJText(lblCompany, GetCompanyName(), True, 0.5)
            Case Else
                lblPrintDate.Text = "Date : " & convDateStr(Now)
                lblPeriod.Text = "Period : " & frmMain.lblPeriodFrom_STP.Text & " - " & frmMain.lblPeriodTo_STP.Text
                strHead = "Short Term Plan"
                lblShipName.Text = makeShipTitle(1)
                lblCompany.Text = GetCompanyName()
        End Select
        ' The view option checked on the screen names the rows printed.
        For Each opt As RadioButton In New RadioButton() {frmMain.optAllItem_STP, frmMain.OptOverDue_STP, frmMain.optManthlyPlan_STP,
                                                          frmMain.optOutStanding_STP, frmMain.optPostpone_STP, frmMain.optIndicated_STP}
            ' Each checked option with a caption adds it in brackets; a checked option captioned
            ' Overdue gives "Short Term Plan (Overdue)".
            If opt.Checked AndAlso opt.Text <> "" Then strHead &= " (" & opt.Text & ")"
        Next
        lblHeader.Text = strHead

        ' Legend and outstanding summary as shown on the screen
        lblWCM.Text = frmMain.lblWCD_STP.Text
        lblDueM.Text = frmMain.lblDD_STP.Text
        lvlOD.Text = frmMain.lblOD_STP.Text
        lblPP.Text = frmMain.lblPOST_STP.Text
        lblOSS.Text = frmMain.lblOutStdg_STP.Text
        ' Copies the first row of the screen's outstanding summary grid. Header cells 0 and 3
        ' title the two groups, and each group is three cells printed as count / total and
        ' percent.
        With frmMain.sprOuts_STP.Sheets(0)
            lblOUTST1.Text = .ColumnHeader.Cells(0, 0).Text
            lblOUTST2.Text = .ColumnHeader.Cells(0, 3).Text
            If .RowCount > 0 Then
                ' Cells 0 to 2 holding 3, 10 and 30 print as "3 / 10  30 %". With no rows these
                ' labels keep their designer text.
                lblOUTSR1.Text = .Cells(0, 0).Text & " / " & .Cells(0, 1).Text & "  " & .Cells(0, 2).Text & " %"
                lblOUTSR2.Text = .Cells(0, 3).Text & " / " & .Cells(0, 4).Text & "  " & .Cells(0, 5).Text & " %"
            End If
        End With

        Me.Document.Name = glbAppInfo.TITLE_L2 & " " & lblHeader.Text

        lblLorrora.Text = glbAppInfo.TITLE_L2

        ' MakeUnBoundData must run here, before the first FetchData, because it fills arField and
        ' arFCnt. When the grid has no header rows, the report is cancelled instead of printed.
        If MakeUnBoundData() = False Then
            Me.Cancel()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Colours set here persist from row to row, so every control is first reset to white, as in
    ''' arLongTermPlan.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' o is declared Object so BackColor can be set late-bound on every control type in the
        ' section.
        Dim o As Object
        For Each o In Me.Detail.Controls
            o.BackColor = Color.White
            If o.Equals(txtOD) Then
                ' Pink marks a row whose SMS text contains m_SMSC and whose overdue text equals
                ' the legend mark in lvlODMark.
                If txtSMS.Text.IndexOf(m_SMSC) >= 0 And txtOD.Text = lvlODMark.Text Then txtOD.BackColor = Color.LightPink
            End If
        Next o
        ' POST carries the grid's font colour of the overdue cell, as captured in MakeUnBoundData:
        ' "1" prints blue and anything else prints red.
        If txtPOST.Text = "1" Then
            txtOD.ForeColor = Color.Blue
        Else
            txtOD.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Copies sheet 0 of frmMain.sprSTP into arField, the day headings into lblM/lblD, and sums the
    ''' outstanding column into wTcnt / wTpln. Returns False when the column header has no rows.
    ''' </summary>
    Private Function MakeUnBoundData() As Boolean
        With frmMain.sprSTP.Sheets(0)
            Dim row As Long
            Dim i As Integer

            With .ColumnHeader
                ' Without header rows there are no day headings, and False makes ReportStart
                ' cancel the report.
                If .RowCount = 0 Then
                    Return False
                End If
                ' Slot i uses labels lblM(i+1) and lblD(i+1) and grid column COL_P1 + i, so slot 0
                ' is column 17 and slot 44 is column 61.
                For i = 0 To DAY_CNT - 1
                    Dim lblM As DataDynamics.ActiveReports.Label = CType(Me.PageHeader.Controls("lblM" & (i + 1)), DataDynamics.ActiveReports.Label)
                    Dim lblD As DataDynamics.ActiveReports.Label = CType(Me.PageHeader.Controls("lblD" & (i + 1)), DataDynamics.ActiveReports.Label)
                    ' A column that does not exist or is hidden gives blank headings. With a
                    ' 31-day period in columns 17 to 47, slots 31 to 44 (labels 32 to 45) are
                    ' blank.
                    If COL_P1 + i >= frmMain.sprSTP.Sheets(0).ColumnCount OrElse Not frmMain.sprSTP.Sheets(0).Columns(COL_P1 + i).Visible Then
                        ' days past the end of the period
                        lblM.Text = ""
                        lblD.Text = ""
                    ElseIf .RowCount > 1 Then
                        lblM.Text = .Cells(0, COL_P1 + i).Text
                        lblD.Text = .Cells(1, COL_P1 + i).Text
                    Else
                        ' one header row holds "month" & vbNewLine & "day"
                        Dim sMD() As String = .Cells(0, COL_P1 + i).Text.Split(New String() {vbNewLine}, StringSplitOptions.None)
                        ' Text without a line break goes entirely to lblD and lblM stays blank;
                        ' with one break, the two parts go to lblM and lblD.
                        lblM.Text = If(sMD.Length > 1, sMD(0), "")
                        lblD.Text = sMD(sMD.Length - 1)
                    End If
                Next i
            End With

            ' Counters and totals restart here so a second run on the same report does not add to
            ' the first.
            arFCnt = 0
            wTpln = 0
            wTcnt = 0
            ' arFCnt, not the array length, gives how many entries hold data. It counts the rows
            ' copied below and bounds FetchData.
            ReDim arField(.RowCount)
            For row = 0 To .RowCount - 1
                ' Grid columns 1 to 14 map in order to the structure fields; column 0 is not
                ' printed.
                arField(arFCnt).ECode = .GetValue(row, 1)
                arField(arFCnt).ICode = .GetValue(row, 2)
                arField(arFCnt).Item = .GetValue(row, 3)
                arField(arFCnt).WorkProc = .GetValue(row, 4)
                arField(arFCnt).Dept = .GetValue(row, 5)
                arField(arFCnt).Pic = DECODE_Str(.GetValue(row, 6), 0)
                arField(arFCnt).SMS = DECODE_Str(.GetValue(row, 7), 0)
                arField(arFCnt).WorkerD = .GetValue(row, 8)
                arField(arFCnt).WorkerS = .GetValue(row, 9)
                arField(arFCnt).WorkerL = .GetValue(row, 10)
                arField(arFCnt).Interval = DECODE_Str(.GetValue(row, 11), 0)
                arField(arFCnt).Unit = DECODE_Str(.GetValue(row, 12), 0)
                arField(arFCnt).Last = DECODE_Date(.GetValue(row, 13), 6)
                arField(arFCnt).Due = DECODE_Date(.GetValue(row, 14), 6)
                arField(arFCnt).OS = DECODE_Str(.GetValue(row, COL_OS), 0)
                arField(arFCnt).Ov = DECODE_Str(.GetValue(row, COL_OD), 0)
                ' Only an exact Color.Blue font on the overdue cell gives "1"; any other colour
                ' gives "0".
                If .Cells(row, COL_OD).ForeColor = Color.Blue Then
                    arField(arFCnt).Post = "1"
                Else
                    arField(arFCnt).Post = "0"
                End If

                ' "done/planned" of the row adds to the totals in the footer
                Dim sOS() As String = arField(arFCnt).OS.Split("/"c)
                ' "2/3" adds 2 to wTcnt and 3 to wTpln. Blank text, a single number, or a
                ' non-numeric part adds nothing.
                If sOS.Length = 2 AndAlso IsNumeric(sOS(0)) AndAlso IsNumeric(sOS(1)) Then
                    wTcnt += CLng(sOS(0))
                    wTpln += CLng(sOS(1))
                End If

                ' Each row gets its own day array, filled by position so that Pln(i) matches slot
                ' i of the headings.
                ReDim arField(arFCnt).Pln(DAY_CNT)
                For i = 0 To DAY_CNT - 1
                    ' Missing or hidden day columns give "", so the row's day cells stay blank
                    ' under the blank headings.
                    If COL_P1 + i < .ColumnCount AndAlso .Columns(COL_P1 + i).Visible Then arField(arFCnt).Pln(i) = .Cells(row, COL_P1 + i).Text Else arField(arFCnt).Pln(i) = ""
                Next i
                arFCnt += 1
            Next row
        End With
        ' Rows "2/3" and "1/4" give "3 / 7".
        txtTotal.Text = wTcnt & " / " & wTpln

        Return True
    End Function
End Class
