<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgRunHReport
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.sprRunHRep = New FarPoint.Win.Spread.FpSpread With {.Name = "sprRunHRep", .Dock = DockStyle.Fill}
        Me.SheetView1 = New FarPoint.Win.Spread.SheetView()
        Me.cmbYMSel = New System.Windows.Forms.ComboBox With {.Name = "cmbYMSel", .Location = New Point(6, 8), .Size = New Size(160, 23), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.btnBrowse = New System.Windows.Forms.Button With {.Name = "btnBrowse", .Text = "Browse Folder", .Location = New Point(172, 5), .Size = New Size(110, 28), .Visible = False}
        Me.btnToXLS = New System.Windows.Forms.Button With {.Name = "btnToXLS", .Text = "Excel Output", .Location = New Point(440, 5), .Size = New Size(110, 28)}
        Me.btnPrint = New System.Windows.Forms.Button With {.Name = "btnPrint", .Text = "Print", .Location = New Point(554, 5), .Size = New Size(90, 28)}
        Me.btnClose = New System.Windows.Forms.Button With {.Name = "btnClose", .Text = "Close", .Location = New Point(648, 5), .Size = New Size(90, 28)}
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel1 = New System.Windows.Forms.Panel With {.Name = "Panel1", .Dock = DockStyle.Bottom, .Height = 38}
        Me.SuspendLayout()
        Me.Panel1.Controls.AddRange(New Control() {Me.cmbYMSel, Me.btnBrowse, Me.btnToXLS, Me.btnPrint, Me.btnClose})
        Me.sprRunHRep.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SheetView1})
        With Me.SheetView1
            .SheetName = "Sheet1"
            .ColumnCount = 9
            .RowCount = 36
            .ColumnHeader.Visible = False
            .RowHeader.Visible = False
            .Protect = True
            .Cells.Get(2, 1).Value = "M/E No.1"
            .Cells.Get(2, 3).Value = "M/E No.2"
            .Cells.Get(2, 5).Value = "D/G"
            .Cells.Get(2, 7).Value = "HYD"
            .Cells.Get(4, 0).Value = "Day"
            For c As Integer = 1 To 7 Step 2
                .Cells.Get(3, c).Value = "Run Hour"
                .Cells.Get(3, c + 1).Value = "Total"
            Next
        End With
        Me.ClientSize = New Size(745, 640)
        Me.Controls.AddRange(New Control() {Me.sprRunHRep, Me.Panel1})
        Me.Name = "dlgRunHReport"
        Me.Text = "Daily Running Report"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ResumeLayout(False)
    End Sub

End Class
