<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSelectShip
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DefaultFocusIndicatorRenderer1 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer()
        Dim DefaultScrollBarRenderer1 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
        Dim DefaultScrollBarRenderer2 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Me.chkBox_ALL = New System.Windows.Forms.CheckBox()
        Me.sprSHIP_LIST = New FarPoint.Win.Spread.FpSpread()
        Me.FpSpread1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.radioOutstanding = New System.Windows.Forms.RadioButton()
        Me.radioOverdue = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        CType(Me.sprSHIP_LIST, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkBox_ALL
        '
        Me.chkBox_ALL.AutoSize = True
        Me.chkBox_ALL.Location = New System.Drawing.Point(13, 12)
        Me.chkBox_ALL.Name = "chkBox_ALL"
        Me.chkBox_ALL.Size = New System.Drawing.Size(38, 16)
        Me.chkBox_ALL.TabIndex = 0
        Me.chkBox_ALL.Text = "All"
        Me.chkBox_ALL.UseVisualStyleBackColor = True
        '
        'sprSHIP_LIST
        '
        Me.sprSHIP_LIST.AccessibleDescription = "sprSHIP_LIST, Sheet1, Row 0, Column 0, "
        Me.sprSHIP_LIST.AllowUserZoom = False
        Me.sprSHIP_LIST.AutoClipboard = False
        Me.sprSHIP_LIST.ClipboardOptions = CType(0, FarPoint.Win.Spread.ClipboardOptions)
        Me.sprSHIP_LIST.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.sprSHIP_LIST.FocusRenderer = DefaultFocusIndicatorRenderer1
        Me.sprSHIP_LIST.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSHIP_LIST.HorizontalScrollBar.Name = ""
        Me.sprSHIP_LIST.HorizontalScrollBar.Renderer = DefaultScrollBarRenderer1
        Me.sprSHIP_LIST.HorizontalScrollBar.TabIndex = 52
        Me.sprSHIP_LIST.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSHIP_LIST.Location = New System.Drawing.Point(12, 34)
        Me.sprSHIP_LIST.MoveActiveOnFocus = False
        Me.sprSHIP_LIST.Name = "sprSHIP_LIST"
        Me.sprSHIP_LIST.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.sprSHIP_LIST.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.Columns
        Me.sprSHIP_LIST.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpSpread1_Sheet1})
        Me.sprSHIP_LIST.Size = New System.Drawing.Size(260, 269)
        Me.sprSHIP_LIST.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Classic
        Me.sprSHIP_LIST.TabIndex = 1
        Me.sprSHIP_LIST.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSHIP_LIST.VerticalScrollBar.Name = ""
        Me.sprSHIP_LIST.VerticalScrollBar.Renderer = DefaultScrollBarRenderer2
        Me.sprSHIP_LIST.VerticalScrollBar.TabIndex = 53
        Me.sprSHIP_LIST.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'FpSpread1_Sheet1
        '
        Me.FpSpread1_Sheet1.Reset()
        Me.FpSpread1_Sheet1.SheetName = "Sheet1"
        Me.FpSpread1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.FpSpread1_Sheet1.ColumnCount = 3
        Me.FpSpread1_Sheet1.RowCount = 1
        Me.FpSpread1_Sheet1.AutoGenerateColumns = False
        TextCellType11.Multiline = True
        Me.FpSpread1_Sheet1.Cells.Get(0, 2).CellType = TextCellType11
        Me.FpSpread1_Sheet1.Cells.Get(0, 2).Locked = True
        Me.FpSpread1_Sheet1.Cells.Get(0, 2).Value = ""
        Me.FpSpread1_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.FpSpread1_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.FpSpread1_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerDefault"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "ID"
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FpSpread1_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Ship's Name"
        Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.FpSpread1_Sheet1.ColumnHeader.Visible = False
        Me.FpSpread1_Sheet1.Columns.Get(0).CellType = CheckBoxCellType1
        Me.FpSpread1_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.FpSpread1_Sheet1.Columns.Get(0).Locked = False
        Me.FpSpread1_Sheet1.Columns.Get(0).Resizable = False
        Me.FpSpread1_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.Columns.Get(0).VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.FpSpread1_Sheet1.Columns.Get(0).Width = 20.0!
        Me.FpSpread1_Sheet1.Columns.Get(2).CellType = GeneralCellType1
        Me.FpSpread1_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.FpSpread1_Sheet1.Columns.Get(2).Label = "Ship's Name"
        Me.FpSpread1_Sheet1.Columns.Get(2).Locked = True
        Me.FpSpread1_Sheet1.Columns.Get(2).Resizable = False
        Me.FpSpread1_Sheet1.Columns.Get(2).TabStop = False
        Me.FpSpread1_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.FpSpread1_Sheet1.Columns.Get(2).VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.FpSpread1_Sheet1.Columns.Get(2).Width = 240.0!
        Me.FpSpread1_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.FpSpread1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.FpSpread1_Sheet1.RowHeader.Columns.Get(0).Width = 40.0!
        Me.FpSpread1_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.FpSpread1_Sheet1.RowHeader.Visible = False
        Me.FpSpread1_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.FpSpread1_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.FpSpread1_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.FpSpread1_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.FpSpread1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btn_ok
        '
        Me.btn_ok.Location = New System.Drawing.Point(197, 309)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(75, 23)
        Me.btn_ok.TabIndex = 2
        Me.btn_ok.Text = "OK"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'btn_cancel
        '
        Me.btn_cancel.Location = New System.Drawing.Point(13, 309)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(75, 23)
        Me.btn_cancel.TabIndex = 3
        Me.btn_cancel.Text = "Cancel"
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'radioOutstanding
        '
        Me.radioOutstanding.AutoSize = True
        Me.radioOutstanding.Checked = True
        Me.radioOutstanding.Location = New System.Drawing.Point(18, 9)
        Me.radioOutstanding.Name = "radioOutstanding"
        Me.radioOutstanding.Size = New System.Drawing.Size(84, 16)
        Me.radioOutstanding.TabIndex = 4
        Me.radioOutstanding.TabStop = True
        Me.radioOutstanding.Text = "Outstanding"
        Me.radioOutstanding.UseVisualStyleBackColor = True
        '
        'radioOverdue
        '
        Me.radioOverdue.AutoSize = True
        Me.radioOverdue.Location = New System.Drawing.Point(123, 9)
        Me.radioOverdue.Name = "radioOverdue"
        Me.radioOverdue.Size = New System.Drawing.Size(65, 16)
        Me.radioOverdue.TabIndex = 5
        Me.radioOverdue.Text = "Overdue"
        Me.radioOverdue.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radioOutstanding)
        Me.GroupBox1.Controls.Add(Me.radioOverdue)
        Me.GroupBox1.Location = New System.Drawing.Point(53, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(219, 30)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'dlgSelectShip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 344)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.sprSHIP_LIST)
        Me.Controls.Add(Me.chkBox_ALL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSelectShip"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Fleet Condition"
        CType(Me.sprSHIP_LIST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkBox_ALL As System.Windows.Forms.CheckBox
    Friend WithEvents sprSHIP_LIST As FarPoint.Win.Spread.FpSpread
    Friend WithEvents FpSpread1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents radioOutstanding As System.Windows.Forms.RadioButton
    Friend WithEvents radioOverdue As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
