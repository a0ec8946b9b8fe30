Partial Class frmOutStanding
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.sprOutStandg = New FarPoint.Win.Spread.FpSpread With {.Name = "sprOutStandg", .Dock = DockStyle.Fill}
        Me.SheetView0 = New FarPoint.Win.Spread.SheetView()
        Me.SheetView1 = New FarPoint.Win.Spread.SheetView()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar With {.Name = "ProgressBar1", .Location = New Point(6, 8), .Size = New Size(300, 20), .Visible = False}
        Me.lblMSG = New System.Windows.Forms.Label With {.Name = "lblMSG", .Location = New Point(312, 10), .AutoSize = True, .Visible = False}
        Me.btnPrint = New System.Windows.Forms.Button With {.Name = "btnPrint", .Text = "Print", .Size = New Size(110, 28)}
        Me.btnPreview = New System.Windows.Forms.Button With {.Name = "btnPreview", .Text = "Print Preview", .Size = New Size(110, 28)}
        Me.btnSaveExcel = New System.Windows.Forms.Button With {.Name = "btnSaveExcel", .Text = "Save to Excel", .Size = New Size(110, 28)}
        Me.btnClose = New System.Windows.Forms.Button With {.Name = "btnClose", .Text = "Close", .Size = New Size(110, 28)}
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.Panel1 = New System.Windows.Forms.Panel With {.Name = "Panel1", .Dock = DockStyle.Fill}
        Me.Panel2 = New System.Windows.Forms.Panel With {.Name = "Panel2", .Dock = DockStyle.Bottom, .Height = 38}
        Me.SuspendLayout()
        Me.btnPrint.Location = New Point(560, 5)
        Me.btnPreview.Location = New Point(674, 5)
        Me.btnSaveExcel.Location = New Point(788, 5)
        Me.btnClose.Location = New Point(902, 5)
        Me.Panel2.Controls.AddRange(New Control() {Me.ProgressBar1, Me.lblMSG, Me.btnPrint, Me.btnPreview, Me.btnSaveExcel, Me.btnClose})
        Me.Panel1.Controls.Add(Me.sprOutStandg)
        Me.sprOutStandg.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SheetView0, Me.SheetView1})
        Dim sv As FarPoint.Win.Spread.SheetView
        For Each sv In New FarPoint.Win.Spread.SheetView() {Me.SheetView0, Me.SheetView1}
            With sv
                .ColumnCount = 33
                .RowCount = 11
                .ColumnHeader.Visible = False
                .RowHeader.Visible = False
                .Columns.Get(0).Width = 70
                .Columns.Get(1).Width = 200
                .Cells.Get(2, 9).Value = "Left: Outstanding  Right: Planned"
                .Cells.Get(3, 0).Value = "Code"
                .Cells.Get(3, 1).Value = "Work Item"
                .Cells.Get(3, 3).Value = "WP"
                .Cells.Get(3, 4).Value = "PIC"
                .Cells.Get(4, 6).Value = "Interval"
                .Cells.Get(8, 2).Value = "Total"
                .Cells.Get(8, 3).Value = "Outstanding"
                .Cells.Get(9, 3).Value = "Planned"
                .Cells.Get(10, 3).Value = "Rate (%)"
            End With
        Next
        Me.SheetView0.SheetName = "Non-Critical"
        Me.SheetView0.Cells.Get(2, 0).Value = "Outstanding History (Non-Critical)"
        Me.SheetView1.SheetName = "Critical"
        Me.SheetView1.Cells.Get(2, 0).Value = "Outstanding History (Critical)"
        Me.ClientSize = New Size(1020, 600)
        Me.Controls.AddRange(New Control() {Me.Panel1, Me.Panel2})
        Me.Name = "frmOutStanding"
        Me.Text = "Outstanding History"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ResumeLayout(False)
    End Sub

End Class
