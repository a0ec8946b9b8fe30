<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSMS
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DefaultFocusIndicatorRenderer1 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer
        Dim DefaultScrollBarRenderer1 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer
        Dim DefaultScrollBarRenderer2 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgSMS))
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnModify = New System.Windows.Forms.Button
        Me.sprSMS = New FarPoint.Win.Spread.FpSpread
        Me.sprSMS_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.lblNote = New System.Windows.Forms.Label
        CType(Me.sprSMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSMS_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(380, 283)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(67, 28)
        Me.btnClose.TabIndex = 12
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(150, 283)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(67, 28)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(77, 283)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(67, 28)
        Me.btnSave.TabIndex = 10
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        Me.btnSave.Visible = False
        '
        'btnModify
        '
        Me.btnModify.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModify.Location = New System.Drawing.Point(4, 283)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(67, 28)
        Me.btnModify.TabIndex = 9
        Me.btnModify.Text = "Modify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'sprSMS
        '
        Me.sprSMS.AccessibleDescription = "sprSMS, Sheet1, Row 0, Column 0, "
        Me.sprSMS.ColumnSplitBoxPolicy = CType(1, FarPoint.Win.Spread.SplitBoxPolicy)
        Me.sprSMS.FocusRenderer = DefaultFocusIndicatorRenderer1
        Me.sprSMS.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSMS.HorizontalScrollBar.Name = ""
        Me.sprSMS.HorizontalScrollBar.Renderer = DefaultScrollBarRenderer1
        Me.sprSMS.HorizontalScrollBar.TabIndex = 4
        Me.sprSMS.HorizontalScrollBarPolicy = CType(2, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprSMS.Location = New System.Drawing.Point(8, 10)
        Me.sprSMS.Name = "sprSMS"
        Me.sprSMS.RowSplitBoxPolicy = CType(1, FarPoint.Win.Spread.SplitBoxPolicy)
        Me.sprSMS.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.Columns
        Me.sprSMS.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSMS_Sheet1})
        Me.sprSMS.Size = New System.Drawing.Size(439, 264)
        Me.sprSMS.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Classic
        Me.sprSMS.TabIndex = 8
        Me.sprSMS.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSMS.VerticalScrollBar.Name = ""
        Me.sprSMS.VerticalScrollBar.Renderer = DefaultScrollBarRenderer2
        Me.sprSMS.VerticalScrollBar.TabIndex = 5
        Me.sprSMS.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSMS_Sheet1
        '
        Me.sprSMS_Sheet1.Reset()
        Me.sprSMS_Sheet1.SheetName = "Sheet1"
        Me.sprSMS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSMS_Sheet1.ColumnCount = 4
        Me.sprSMS_Sheet1.RowCount = 1
        Me.sprSMS_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSMS_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSMS_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSMS_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerDefault"
        Me.sprSMS_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprSMS_Sheet1.ColumnHeader.Cells.Get(0, 0).CellType = TextCellType1
        Me.sprSMS_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSMS_Sheet1.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSMS_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Code"
        Me.sprSMS_Sheet1.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSMS_Sheet1.ColumnHeader.Cells.Get(0, 1).CellType = TextCellType2
        Me.sprSMS_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSMS_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSMS_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Category"
        Me.sprSMS_Sheet1.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSMS_Sheet1.ColumnHeader.Cells.Get(0, 2).CellType = TextCellType3
        Me.sprSMS_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprSMS_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSMS_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "1st Notice"
        Me.sprSMS_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSMS_Sheet1.ColumnHeader.Cells.Get(0, 3).CellType = TextCellType4
        Me.sprSMS_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprSMS_Sheet1.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSMS_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "2nd Notice"
        Me.sprSMS_Sheet1.ColumnHeader.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSMS_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSMS_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        GeneralCellType1.ReadOnly = True
        Me.sprSMS_Sheet1.Columns.Get(0).CellType = GeneralCellType1
        Me.sprSMS_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSMS_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSMS_Sheet1.Columns.Get(0).Label = "Code"
        Me.sprSMS_Sheet1.Columns.Get(0).Locked = True
        Me.sprSMS_Sheet1.Columns.Get(0).Resizable = False
        Me.sprSMS_Sheet1.Columns.Get(0).ShowSortIndicator = False
        Me.sprSMS_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSMS_Sheet1.Columns.Get(0).Width = 40.0!
        Me.sprSMS_Sheet1.Columns.Get(1).CellType = GeneralCellType2
        Me.sprSMS_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSMS_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSMS_Sheet1.Columns.Get(1).Label = "Category"
        Me.sprSMS_Sheet1.Columns.Get(1).Locked = False
        Me.sprSMS_Sheet1.Columns.Get(1).Resizable = False
        Me.sprSMS_Sheet1.Columns.Get(1).ShowSortIndicator = False
        Me.sprSMS_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSMS_Sheet1.Columns.Get(1).Width = 220.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 999.0R
        NumberCellType1.MinimumValue = 0.0R
        NumberCellType1.SpinDecimalIncrement = 1.0!
        Me.sprSMS_Sheet1.Columns.Get(2).CellType = NumberCellType1
        Me.sprSMS_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.sprSMS_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSMS_Sheet1.Columns.Get(2).Label = "1st Notice"
        Me.sprSMS_Sheet1.Columns.Get(2).Resizable = False
        Me.sprSMS_Sheet1.Columns.Get(2).ShowSortIndicator = False
        Me.sprSMS_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSMS_Sheet1.Columns.Get(2).Width = 70.0!
        NumberCellType2.DecimalPlaces = 0
        NumberCellType2.MaximumValue = 999.0R
        NumberCellType2.MinimumValue = 0.0R
        NumberCellType2.SpinDecimalIncrement = 1.0!
        Me.sprSMS_Sheet1.Columns.Get(3).CellType = NumberCellType2
        Me.sprSMS_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.sprSMS_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSMS_Sheet1.Columns.Get(3).Label = "2nd Notice"
        Me.sprSMS_Sheet1.Columns.Get(3).Resizable = False
        Me.sprSMS_Sheet1.Columns.Get(3).ShowSortIndicator = False
        Me.sprSMS_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSMS_Sheet1.Columns.Get(3).Width = 70.0!
        Me.sprSMS_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.DarkGray)
        Me.sprSMS_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprSMS_Sheet1.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprSMS_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSMS_Sheet1.RowHeader.Columns.Get(0).ShowSortIndicator = False
        Me.sprSMS_Sheet1.RowHeader.Columns.Get(0).Width = 17.0!
        Me.sprSMS_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSMS_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSMS_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.Both
        Me.sprSMS_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSMS_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSMS_Sheet1.ShowRowSelector = True
        Me.sprSMS_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Gray)
        Me.sprSMS_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lblNote
        '
        Me.lblNote.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNote.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.ForeColor = System.Drawing.Color.Navy
        Me.lblNote.Location = New System.Drawing.Point(8, 325)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(438, 57)
        Me.lblNote.TabIndex = 13
        Me.lblNote.Text = resources.GetString("lblNote.Text")
        Me.lblNote.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dlgSMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(453, 388)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.sprSMS)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSMS"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SMS"
        CType(Me.sprSMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSMS_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents sprSMS_Sheet1 As FarPoint.Win.Spread.SheetView
    Private WithEvents sprSMS As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lblNote As System.Windows.Forms.Label
End Class
