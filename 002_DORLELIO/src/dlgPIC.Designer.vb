<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgPIC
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
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType3 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Me.optDEPT1 = New System.Windows.Forms.RadioButton()
        Me.optDEPT2 = New System.Windows.Forms.RadioButton()
        Me.optDEPT3 = New System.Windows.Forms.RadioButton()
        Me.sprPIC = New FarPoint.Win.Spread.FpSpread()
        Me.sprPIC_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.sprPIC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPIC_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'optDEPT1
        '
        Me.optDEPT1.AutoSize = True
        Me.optDEPT1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDEPT1.Location = New System.Drawing.Point(20, 12)
        Me.optDEPT1.Name = "optDEPT1"
        Me.optDEPT1.Size = New System.Drawing.Size(54, 19)
        Me.optDEPT1.TabIndex = 0
        Me.optDEPT1.TabStop = True
        Me.optDEPT1.Text = "Deck"
        Me.optDEPT1.UseVisualStyleBackColor = True
        '
        'optDEPT2
        '
        Me.optDEPT2.AutoSize = True
        Me.optDEPT2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDEPT2.Location = New System.Drawing.Point(93, 13)
        Me.optDEPT2.Name = "optDEPT2"
        Me.optDEPT2.Size = New System.Drawing.Size(63, 19)
        Me.optDEPT2.TabIndex = 1
        Me.optDEPT2.TabStop = True
        Me.optDEPT2.Text = "Engine"
        Me.optDEPT2.UseVisualStyleBackColor = True
        '
        'optDEPT3
        '
        Me.optDEPT3.AutoSize = True
        Me.optDEPT3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDEPT3.Location = New System.Drawing.Point(172, 13)
        Me.optDEPT3.Name = "optDEPT3"
        Me.optDEPT3.Size = New System.Drawing.Size(57, 19)
        Me.optDEPT3.TabIndex = 2
        Me.optDEPT3.TabStop = True
        Me.optDEPT3.Text = "Radio"
        Me.optDEPT3.UseVisualStyleBackColor = True
        '
        'sprPIC
        '
        Me.sprPIC.AccessibleDescription = "sprPIC, Sheet1, Row 0, Column 0, "
        Me.sprPIC.AllowUserZoom = False
        Me.sprPIC.BackColor = System.Drawing.Color.Transparent
        Me.sprPIC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.sprPIC.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.sprPIC.EditModePermanent = True
        Me.sprPIC.EditModeReplace = True
        Me.sprPIC.FocusRenderer = DefaultFocusIndicatorRenderer1
        Me.sprPIC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPIC.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprPIC.HorizontalScrollBar.Name = ""
        Me.sprPIC.HorizontalScrollBar.Renderer = DefaultScrollBarRenderer1
        Me.sprPIC.HorizontalScrollBar.TabIndex = 0
        Me.sprPIC.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprPIC.Location = New System.Drawing.Point(16, 43)
        Me.sprPIC.Name = "sprPIC"
        Me.sprPIC.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.sprPIC.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.Rows
        Me.sprPIC.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPIC_Sheet1})
        Me.sprPIC.Size = New System.Drawing.Size(281, 224)
        Me.sprPIC.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Classic
        Me.sprPIC.TabIndex = 3
        Me.sprPIC.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprPIC.VerticalScrollBar.Name = ""
        Me.sprPIC.VerticalScrollBar.Renderer = DefaultScrollBarRenderer2
        Me.sprPIC.VerticalScrollBar.TabIndex = 1
        Me.sprPIC.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprPIC.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPIC_Sheet1
        '
        Me.sprPIC_Sheet1.Reset()
        Me.sprPIC_Sheet1.SheetName = "Sheet1"
        Me.sprPIC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPIC_Sheet1.ColumnCount = 3
        Me.sprPIC_Sheet1.RowCount = 1
        Me.sprPIC_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprPIC_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPIC_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprPIC_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerDefault"
        Me.sprPIC_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprPIC_Sheet1.ColumnHeader.Cells.Get(0, 0).CellType = TextCellType1
        Me.sprPIC_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 2
        Me.sprPIC_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPIC_Sheet1.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPIC_Sheet1.ColumnHeader.Cells.Get(0, 0).Locked = True
        Me.sprPIC_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Code"
        Me.sprPIC_Sheet1.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPIC_Sheet1.ColumnHeader.Cells.Get(0, 2).CellType = TextCellType2
        Me.sprPIC_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPIC_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPIC_Sheet1.ColumnHeader.Cells.Get(0, 2).Locked = True
        Me.sprPIC_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Name"
        Me.sprPIC_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPIC_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprPIC_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPIC_Sheet1.Columns.Get(0).CellType = GeneralCellType1
        Me.sprPIC_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPIC_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPIC_Sheet1.Columns.Get(0).Label = "Code"
        Me.sprPIC_Sheet1.Columns.Get(0).Locked = True
        Me.sprPIC_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPIC_Sheet1.Columns.Get(0).Width = 20.0!
        Me.sprPIC_Sheet1.Columns.Get(1).CellType = GeneralCellType2
        Me.sprPIC_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPIC_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprPIC_Sheet1.Columns.Get(1).Locked = True
        Me.sprPIC_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPIC_Sheet1.Columns.Get(1).Width = 20.0!
        Me.sprPIC_Sheet1.Columns.Get(2).CellType = GeneralCellType3
        Me.sprPIC_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPIC_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprPIC_Sheet1.Columns.Get(2).Label = "Name"
        Me.sprPIC_Sheet1.Columns.Get(2).Locked = False
        Me.sprPIC_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprPIC_Sheet1.Columns.Get(2).Width = 220.0!
        Me.sprPIC_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.DarkGray)
        Me.sprPIC_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprPIC_Sheet1.Protect = False
        Me.sprPIC_Sheet1.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprPIC_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprPIC_Sheet1.RowHeader.Columns.Get(0).Width = 17.0!
        Me.sprPIC_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprPIC_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPIC_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprPIC_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPIC_Sheet1.ShowRowSelector = True
        Me.sprPIC_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Gray)
        Me.sprPIC_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnModify
        '
        Me.btnModify.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModify.Location = New System.Drawing.Point(5, 282)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(67, 28)
        Me.btnModify.TabIndex = 4
        Me.btnModify.Text = "Modify"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(78, 282)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(67, 28)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        Me.btnSave.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(151, 282)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(67, 28)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(240, 282)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(67, 28)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dlgPIC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(312, 319)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnModify)
        Me.Controls.Add(Me.sprPIC)
        Me.Controls.Add(Me.optDEPT3)
        Me.Controls.Add(Me.optDEPT2)
        Me.Controls.Add(Me.optDEPT1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgPIC"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Person In Charge"
        CType(Me.sprPIC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPIC_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents optDEPT1 As System.Windows.Forms.RadioButton
    Friend WithEvents optDEPT2 As System.Windows.Forms.RadioButton
    Friend WithEvents optDEPT3 As System.Windows.Forms.RadioButton
    Friend WithEvents sprPIC_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Private WithEvents sprPIC As FarPoint.Win.Spread.FpSpread
End Class
