<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class arShipList
    Inherits DataDynamics.ActiveReports.ActiveReport


    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(arShipList))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.lblCompany = New DataDynamics.ActiveReports.Label
        Me.lblPrintDate = New DataDynamics.ActiveReports.Label
        Me.lblHeader = New DataDynamics.ActiveReports.Label
        Me.lblNo = New DataDynamics.ActiveReports.Label
        Me.lblNmae = New DataDynamics.ActiveReports.Label
        Me.lblCode = New DataDynamics.ActiveReports.Label
        Me.lblDeliv = New DataDynamics.ActiveReports.Label
        Me.lblOV = New DataDynamics.ActiveReports.Label
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.txtNo = New DataDynamics.ActiveReports.TextBox
        Me.txtName = New DataDynamics.ActiveReports.TextBox
        Me.txtCode = New DataDynamics.ActiveReports.TextBox
        Me.txtDeliv = New DataDynamics.ActiveReports.TextBox
        Me.txtOVD = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.lblAdmax = New DataDynamics.ActiveReports.Label
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.lblPAGE = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        CType(Me.lblCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNmae, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeliv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeliv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOVD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdmax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblCompany, Me.lblPrintDate, Me.lblHeader, Me.lblNo, Me.lblNmae, Me.lblCode, Me.lblDeliv, Me.lblOV})
        Me.PageHeader.Height = 0.6889764!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblCompany
        '
        Me.lblCompany.Height = 0.1968504!
        Me.lblCompany.HyperLink = Nothing
        Me.lblCompany.Left = 3.477953!
        Me.lblCompany.MultiLine = False
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; wh" & _
            "ite-space: nowrap; ddo-char-set: 0"
        Me.lblCompany.Text = "lblCompany"
        Me.lblCompany.Top = 0.1968504!
        Me.lblCompany.Width = 3.976378!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.1968504!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 5.826772!
        Me.lblPrintDate.MultiLine = False
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle; wh" & _
            "ite-space: nowrap; ddo-char-set: 0"
        Me.lblPrintDate.Text = "lblPrintDate"
        Me.lblPrintDate.Top = 0!
        Me.lblPrintDate.Width = 1.637794!
        '
        'lblHeader
        '
        Me.lblHeader.Height = 0.2362205!
        Me.lblHeader.HyperLink = Nothing
        Me.lblHeader.Left = 0!
        Me.lblHeader.MultiLine = False
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Style = "font-family: Arial; font-size: 14.25pt; font-weight: bold; vertical-align: middle" & _
            "; white-space: nowrap; ddo-char-set: 0"
        Me.lblHeader.Text = "lblHeader"
        Me.lblHeader.Top = 0.1968504!
        Me.lblHeader.Width = 2.859843!
        '
        'lblNo
        '
        Me.lblNo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNo.Height = 0.1968504!
        Me.lblNo.HyperLink = Nothing
        Me.lblNo.Left = 0!
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblNo.Text = "No"
        Me.lblNo.Top = 0.4937008!
        Me.lblNo.Width = 0.3149606!
        '
        'lblNmae
        '
        Me.lblNmae.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNmae.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNmae.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNmae.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblNmae.Height = 0.1968504!
        Me.lblNmae.HyperLink = Nothing
        Me.lblNmae.Left = 0.3149607!
        Me.lblNmae.Name = "lblNmae"
        Me.lblNmae.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblNmae.Text = "Ship's Name"
        Me.lblNmae.Top = 0.4937008!
        Me.lblNmae.Width = 5.780315!
        '
        'lblCode
        '
        Me.lblCode.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblCode.Height = 0.1968504!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 6.094489!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 0.4937008!
        Me.lblCode.Width = 0.5905511!
        '
        'lblDeliv
        '
        Me.lblDeliv.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeliv.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeliv.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeliv.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblDeliv.Height = 0.1968504!
        Me.lblDeliv.HyperLink = Nothing
        Me.lblDeliv.Left = 6.68504!
        Me.lblDeliv.Name = "lblDeliv"
        Me.lblDeliv.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; ddo-char-set: 0"
        Me.lblDeliv.Text = "Delivery"
        Me.lblDeliv.Top = 0.4937008!
        Me.lblDeliv.Width = 0.7874014!
        '
        'lblOV
        '
        Me.lblOV.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOV.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOV.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOV.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.lblOV.Height = 0.1968504!
        Me.lblOV.HyperLink = Nothing
        Me.lblOV.Left = 7.48268!
        Me.lblOV.MultiLine = False
        Me.lblOV.Name = "lblOV"
        Me.lblOV.Style = "background-color: Silver; font-family: Arial; font-size: 9pt; text-align: center; " & _
            "vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.lblOV.Text = ""
        Me.lblOV.Top = 0.4937008!
        Me.lblOV.Width = 0.1968504!
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtNo, Me.txtName, Me.txtCode, Me.txtDeliv, Me.txtOVD})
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
        Me.txtNo.Left = 0!
        Me.txtNo.MultiLine = False
        Me.txtNo.Name = "txtNo"
        Me.txtNo.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: right; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtNo.Text = "No"
        Me.txtNo.Top = 0!
        Me.txtNo.Width = 0.3149606!
        '
        'txtName
        '
        Me.txtName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtName.DataField = "SHIP'S NAME"
        Me.txtName.Height = 0.1968504!
        Me.txtName.Left = 0.3149607!
        Me.txtName.MultiLine = False
        Me.txtName.Name = "txtName"
        Me.txtName.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: left; ve" & _
            "rtical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtName.Text = "SHIP'S NAME"
        Me.txtName.Top = 0!
        Me.txtName.Width = 5.780315!
        '
        'txtCode
        '
        Me.txtCode.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCode.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCode.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCode.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtCode.DataField = "CODE"
        Me.txtCode.Height = 0.1968504!
        Me.txtCode.Left = 6.092126!
        Me.txtCode.MultiLine = False
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: left; ver" & _
            "tical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtCode.Text = "CODE"
        Me.txtCode.Top = 0!
        Me.txtCode.Width = 0.5905512!
        '
        'txtDeliv
        '
        Me.txtDeliv.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeliv.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeliv.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeliv.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtDeliv.DataField = "DELIVERY DATE"
        Me.txtDeliv.Height = 0.1968504!
        Me.txtDeliv.Left = 6.682678!
        Me.txtDeliv.MultiLine = False
        Me.txtDeliv.Name = "txtDeliv"
        Me.txtDeliv.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center; v" & _
            "ertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDeliv.Text = "2001/10/25"
        Me.txtDeliv.Top = 0!
        Me.txtDeliv.Width = 0.7874016!
        '
        'txtOVD
        '
        Me.txtOVD.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOVD.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOVD.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOVD.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtOVD.DataField = "C_OVERDUE"
        Me.txtOVD.Height = 0.1968504!
        Me.txtOVD.Left = 7.480315!
        Me.txtOVD.MultiLine = False
        Me.txtOVD.Name = "txtOVD"
        Me.txtOVD.Style = "background-color: White; color: Red; font-family: Wingdings 2; font-size: 11.25pt" & _
            "; text-align: center; vertical-align: middle; white-space: nowrap; ddo-char-set:" & _
            " 2"
        Me.txtOVD.Text = "*"
        Me.txtOVD.Top = 0!
        Me.txtOVD.Width = 0.1968504!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblAdmax, Me.Label1, Me.lblPAGE, Me.Label2})
        Me.PageFooter.Height = 0.1968504!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblAdmax
        '
        Me.lblAdmax.Height = 0.1968504!
        Me.lblAdmax.HyperLink = Nothing
        Me.lblAdmax.Left = 0!
        Me.lblAdmax.MultiLine = False
        Me.lblAdmax.Name = "lblAdmax"
        Me.lblAdmax.Style = "background-color: White; color: Silver; font-size: 9pt; font-style: italic; vertic" & _
            "al-align: middle; white-space: nowrap"
        Me.lblAdmax.Text = "ADMAX"
        Me.lblAdmax.Top = 0!
        Me.lblAdmax.Width = 3.149606!
        '
        'Label1
        '
        Me.Label1.Height = 0.15625!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 3.551968!
        Me.Label1.MultiLine = False
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; te" & _
            "xt-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label1.Text = "-"
        Me.Label1.Top = 0!
        Me.Label1.Width = 0.09685042!
        '
        'lblPAGE
        '
        Me.lblPAGE.Height = 0.15625!
        Me.lblPAGE.HyperLink = Nothing
        Me.lblPAGE.Left = 3.661417!
        Me.lblPAGE.MultiLine = False
        Me.lblPAGE.Name = "lblPAGE"
        Me.lblPAGE.Style = "background-color: White; font-size: 9pt; text-align: center; text-justify: auto; ve" & _
            "rtical-align: middle; white-space: nowrap"
        Me.lblPAGE.Text = "999999"
        Me.lblPAGE.Top = 0!
        Me.lblPAGE.Width = 0.5338581!
        '
        'Label2
        '
        Me.Label2.Height = 0.15625!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 4.208662!
        Me.Label2.MultiLine = False
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; te" & _
            "xt-justify: auto; vertical-align: middle; white-space: nowrap"
        Me.Label2.Text = "-"
        Me.Label2.Top = 0.001574814!
        Me.Label2.Width = 0.09685042!
        '
        'arShipList
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 7.480315!
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; colo" & _
                    "r: Black; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNmae, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDeliv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeliv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOVD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdmax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPAGE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents lblHeader As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPrintDate As DataDynamics.ActiveReports.Label
    Friend WithEvents lblCompany As DataDynamics.ActiveReports.Label
    Private WithEvents txtNo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCode As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDeliv As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtOVD As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblAdmax As DataDynamics.ActiveReports.Label
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents lblPAGE As DataDynamics.ActiveReports.Label
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Private WithEvents lblNo As DataDynamics.ActiveReports.Label
    Private WithEvents lblNmae As DataDynamics.ActiveReports.Label
    Private WithEvents lblCode As DataDynamics.ActiveReports.Label
    Private WithEvents lblDeliv As DataDynamics.ActiveReports.Label
    Private WithEvents lblOV As DataDynamics.ActiveReports.Label
End Class
