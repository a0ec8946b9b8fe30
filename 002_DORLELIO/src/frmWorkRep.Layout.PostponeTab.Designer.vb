Partial Class frmWorkRep
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim DefaultScrollBarRenderer1 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
        Dim DefaultScrollBarRenderer2 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType3 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim GeneralCellType4 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType5 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType6 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType7 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType8 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType9 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType10 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType11 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        sprCSP_TR.Font = New System.Drawing.Font("Arial", 9.75!)
        sprCSP_TR.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        sprCSP_TR.HorizontalScrollBar.Name = ""
        sprCSP_TR.HorizontalScrollBar.Renderer = DefaultScrollBarRenderer1
        sprCSP_TR.HorizontalScrollBar.TabIndex = 78
        sprCSP_TR.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        sprCSP_TR.Location = New System.Drawing.Point(14, 130)
        sprCSP_TR.Margin = New System.Windows.Forms.Padding(2)
        sprCSP_TR.Name = "sprCSP_TR"
        sprCSP_TR.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        sprCSP_TR.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.Rows
        sprCSP_TR.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCSP_TR_Sheet1})
        sprCSP_TR.Size = New System.Drawing.Size(906, 430)
        sprCSP_TR.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Classic
        sprCSP_TR.TabIndex = 141
        sprCSP_TR.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Never
        sprCSP_TR.TitleInfo.BackColor = System.Drawing.Color.White
        sprCSP_TR.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        sprCSP_TR.VerticalScrollBar.Name = ""
        sprCSP_TR.VerticalScrollBar.Renderer = DefaultScrollBarRenderer2
        sprCSP_TR.VerticalScrollBar.TabIndex = 79
        sprCSP_TR.VisualStyles = FarPoint.Win.VisualStyles.[On]
        sprCSP_TR.SetViewportLeftColumn(0, 0, 4)
        sprCSP_TR.SetActiveViewport(0, 0, -1)
        '
        'sprCSP_TR_Sheet1
        '
        sprCSP_TR_Sheet1.Reset()
        sprCSP_TR_Sheet1.SheetName = "Sheet1"
        sprCSP_TR_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        sprCSP_TR_Sheet1.ColumnCount = 9
        sprCSP_TR_Sheet1.RowCount = 1
        sprCSP_TR_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin1", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, False, False, True, False, True, "HeaderDefault", "ColumnFooterEnhanced", "HeaderDefault", "DataAreaDefault", "HeaderDefault")
        sprCSP_TR_Sheet1.AlternatingRows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        sprCSP_TR_Sheet1.AlternatingRows.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        sprCSP_TR_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.White
        GeneralCellType1.FormatString = "yyyy/MM/dd"
        sprCSP_TR_Sheet1.Cells.Get(0, 0).CellType = GeneralCellType1
        sprCSP_TR_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprCSP_TR_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        sprCSP_TR_Sheet1.Cells.Get(0, 0).Locked = True
        sprCSP_TR_Sheet1.Cells.Get(0, 0).Value = "XXXXXXX"
        sprCSP_TR_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        sprCSP_TR_Sheet1.Cells.Get(0, 1).Value = "XXXX"
        GeneralCellType2.ReadOnly = True
        sprCSP_TR_Sheet1.Cells.Get(0, 2).CellType = GeneralCellType2
        sprCSP_TR_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprCSP_TR_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        sprCSP_TR_Sheet1.Cells.Get(0, 2).Locked = False
        sprCSP_TR_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        sprCSP_TR_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprCSP_TR_Sheet1.Cells.Get(0, 3).Locked = True
        sprCSP_TR_Sheet1.Cells.Get(0, 3).ParseFormatString = "yyyy/MM/dd"
        sprCSP_TR_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprCSP_TR_Sheet1.Cells.Get(0, 4).Locked = True
        sprCSP_TR_Sheet1.Cells.Get(0, 5).CellType = GeneralCellType3
        sprCSP_TR_Sheet1.Cells.Get(0, 5).Locked = True
        sprCSP_TR_Sheet1.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        sprCSP_TR_Sheet1.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        sprCSP_TR_Sheet1.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        sprCSP_TR_Sheet1.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        sprCSP_TR_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        sprCSP_TR_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        sprCSP_TR_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        sprCSP_TR_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        sprCSP_TR_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        sprCSP_TR_Sheet1.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        sprCSP_TR_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 2
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Code"
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 2).Locked = False
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Parts Name"
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Parts Code"
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Unit"
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType1.Multiline = True
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 5).CellType = TextCellType1
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 5).Locked = True
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "WORK"
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType2.Multiline = True
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 6).CellType = TextCellType2
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "SPARE"
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType3.Multiline = True
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 7).CellType = TextCellType3
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "CSMD"
        sprCSP_TR_Sheet1.ColumnHeader.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        sprCSP_TR_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        sprCSP_TR_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        sprCSP_TR_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        sprCSP_TR_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        sprCSP_TR_Sheet1.Columns.Get(0).CellType = GeneralCellType4
        sprCSP_TR_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprCSP_TR_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        sprCSP_TR_Sheet1.Columns.Get(0).Label = "Code"
        sprCSP_TR_Sheet1.Columns.Get(0).Locked = True
        sprCSP_TR_Sheet1.Columns.Get(0).Resizable = False
        sprCSP_TR_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        sprCSP_TR_Sheet1.Columns.Get(0).Width = 62.0!
        GeneralCellType5.FormatString = "0000"
        sprCSP_TR_Sheet1.Columns.Get(1).CellType = GeneralCellType5
        sprCSP_TR_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Arial", 9.0!)
        sprCSP_TR_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        sprCSP_TR_Sheet1.Columns.Get(1).Resizable = False
        sprCSP_TR_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        sprCSP_TR_Sheet1.Columns.Get(1).Width = 58.0!
        GeneralCellType6.ReadOnly = True
        sprCSP_TR_Sheet1.Columns.Get(2).CellType = GeneralCellType6
        sprCSP_TR_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprCSP_TR_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        sprCSP_TR_Sheet1.Columns.Get(2).Label = "Parts Name"
        sprCSP_TR_Sheet1.Columns.Get(2).Locked = False
        sprCSP_TR_Sheet1.Columns.Get(2).Resizable = False
        sprCSP_TR_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        sprCSP_TR_Sheet1.Columns.Get(2).Width = 300.0!
        sprCSP_TR_Sheet1.Columns.Get(3).CellType = GeneralCellType7
        sprCSP_TR_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprCSP_TR_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        sprCSP_TR_Sheet1.Columns.Get(3).Label = "Parts Code"
        sprCSP_TR_Sheet1.Columns.Get(3).Locked = True
        sprCSP_TR_Sheet1.Columns.Get(3).Resizable = False
        sprCSP_TR_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        sprCSP_TR_Sheet1.Columns.Get(3).Width = 197.0!
        sprCSP_TR_Sheet1.Columns.Get(4).CellType = GeneralCellType8
        sprCSP_TR_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprCSP_TR_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        sprCSP_TR_Sheet1.Columns.Get(4).Label = "Unit"
        sprCSP_TR_Sheet1.Columns.Get(4).Locked = True
        sprCSP_TR_Sheet1.Columns.Get(4).Resizable = False
        sprCSP_TR_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        sprCSP_TR_Sheet1.Columns.Get(4).Width = 56.0!
        GeneralCellType9.FormatString = "0"
        sprCSP_TR_Sheet1.Columns.Get(5).CellType = GeneralCellType9
        sprCSP_TR_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        sprCSP_TR_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        sprCSP_TR_Sheet1.Columns.Get(5).Label = "WORK"
        sprCSP_TR_Sheet1.Columns.Get(5).Locked = True
        sprCSP_TR_Sheet1.Columns.Get(5).Resizable = False
        sprCSP_TR_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        sprCSP_TR_Sheet1.Columns.Get(5).Width = 65.0!
        GeneralCellType10.FormatString = "0"
        sprCSP_TR_Sheet1.Columns.Get(6).CellType = GeneralCellType10
        sprCSP_TR_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("Arial", 9.0!)
        sprCSP_TR_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        sprCSP_TR_Sheet1.Columns.Get(6).Label = "SPARE"
        sprCSP_TR_Sheet1.Columns.Get(6).Resizable = False
        sprCSP_TR_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        sprCSP_TR_Sheet1.Columns.Get(6).Width = 65.0!
        GeneralCellType11.FormatString = "0"
        sprCSP_TR_Sheet1.Columns.Get(7).CellType = GeneralCellType11
        sprCSP_TR_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("Arial", 9.0!)
        sprCSP_TR_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        sprCSP_TR_Sheet1.Columns.Get(7).Label = "CSMD"
        sprCSP_TR_Sheet1.Columns.Get(7).Resizable = False
        sprCSP_TR_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        sprCSP_TR_Sheet1.Columns.Get(7).Width = 65.0!
        sprCSP_TR_Sheet1.Columns.Get(8).Visible = False
        sprCSP_TR_Sheet1.Columns.Get(8).Width = 5.0!
        sprCSP_TR_Sheet1.FrozenColumnCount = 4
        sprCSP_TR_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        sprCSP_TR_Sheet1.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        sprCSP_TR_Sheet1.RowHeader.Columns.Default.Resizable = False
        sprCSP_TR_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        sprCSP_TR_Sheet1.RowHeader.Columns.Get(0).Width = 18.0!
        sprCSP_TR_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        sprCSP_TR_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        sprCSP_TR_Sheet1.RowHeader.Rows.Default.Resizable = False
        sprCSP_TR_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        sprCSP_TR_Sheet1.Rows.Default.Resizable = False
        sprCSP_TR_Sheet1.Rows.Get(0).Locked = True
        sprCSP_TR_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.[Single]
        sprCSP_TR_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        sprCSP_TR_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        sprCSP_TR_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
        sprCSP_TR_Sheet1.ShowRowSelector = True
        sprCSP_TR_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnInpCsmP_TR
        '
        Me.btnInpCsmP_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInpCsmP_TR.Location = New System.Drawing.Point(734, 100)
        Me.btnInpCsmP_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.btnInpCsmP_TR.Name = "btnInpCsmP_TR"
        Me.btnInpCsmP_TR.Size = New System.Drawing.Size(186, 26)
        Me.btnInpCsmP_TR.TabIndex = 140
        Me.btnInpCsmP_TR.Text = "Input Consumed Parts / QTY"
        Me.btnInpCsmP_TR.UseVisualStyleBackColor = True
        '
        'lbldWorkDate_TR3
        '
        Me.lbldWorkDate_TR3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lbldWorkDate_TR3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbldWorkDate_TR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldWorkDate_TR3.Location = New System.Drawing.Point(822, 44)
        Me.lbldWorkDate_TR3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbldWorkDate_TR3.Name = "lbldWorkDate_TR3"
        Me.lbldWorkDate_TR3.Size = New System.Drawing.Size(94, 22)
        Me.lbldWorkDate_TR3.TabIndex = 138
        Me.lbldWorkDate_TR3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtlItem_TR3
        '
        Me.txtlItem_TR3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlItem_TR3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlItem_TR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlItem_TR3.Location = New System.Drawing.Point(90, 74)
        Me.txtlItem_TR3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlItem_TR3.Name = "txtlItem_TR3"
        Me.txtlItem_TR3.Size = New System.Drawing.Size(826, 22)
        Me.txtlItem_TR3.TabIndex = 137
        Me.txtlItem_TR3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtlItem_TR3.UseMnemonic = False
        '
        'txtlSMS_TR3
        '
        Me.txtlSMS_TR3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlSMS_TR3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlSMS_TR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlSMS_TR3.Location = New System.Drawing.Point(330, 44)
        Me.txtlSMS_TR3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlSMS_TR3.Name = "txtlSMS_TR3"
        Me.txtlSMS_TR3.Size = New System.Drawing.Size(42, 22)
        Me.txtlSMS_TR3.TabIndex = 136
        Me.txtlSMS_TR3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlPIC_TR3
        '
        Me.txtlPIC_TR3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlPIC_TR3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlPIC_TR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlPIC_TR3.Location = New System.Drawing.Point(266, 44)
        Me.txtlPIC_TR3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlPIC_TR3.Name = "txtlPIC_TR3"
        Me.txtlPIC_TR3.Size = New System.Drawing.Size(18, 22)
        Me.txtlPIC_TR3.TabIndex = 135
        Me.txtlPIC_TR3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlDept_TR3
        '
        Me.txtlDept_TR3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlDept_TR3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlDept_TR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlDept_TR3.Location = New System.Drawing.Point(250, 44)
        Me.txtlDept_TR3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlDept_TR3.Name = "txtlDept_TR3"
        Me.txtlDept_TR3.Size = New System.Drawing.Size(18, 22)
        Me.txtlDept_TR3.TabIndex = 134
        Me.txtlDept_TR3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlItemCode_TR3
        '
        Me.txtlItemCode_TR3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlItemCode_TR3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlItemCode_TR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlItemCode_TR3.Location = New System.Drawing.Point(176, 44)
        Me.txtlItemCode_TR3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlItemCode_TR3.Name = "txtlItemCode_TR3"
        Me.txtlItemCode_TR3.Size = New System.Drawing.Size(34, 22)
        Me.txtlItemCode_TR3.TabIndex = 133
        Me.txtlItemCode_TR3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlEquipCode_TR3
        '
        Me.txtlEquipCode_TR3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlEquipCode_TR3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlEquipCode_TR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlEquipCode_TR3.Location = New System.Drawing.Point(90, 44)
        Me.txtlEquipCode_TR3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlEquipCode_TR3.Name = "txtlEquipCode_TR3"
        Me.txtlEquipCode_TR3.Size = New System.Drawing.Size(86, 22)
        Me.txtlEquipCode_TR3.TabIndex = 132
        Me.txtlEquipCode_TR3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCsmSpareParts_TR
        '
        Me.lblCsmSpareParts_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCsmSpareParts_TR.ForeColor = System.Drawing.Color.Black
        Me.lblCsmSpareParts_TR.Location = New System.Drawing.Point(10, 106)
        Me.lblCsmSpareParts_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCsmSpareParts_TR.Name = "lblCsmSpareParts_TR"
        Me.lblCsmSpareParts_TR.Size = New System.Drawing.Size(168, 22)
        Me.lblCsmSpareParts_TR.TabIndex = 131
        Me.lblCsmSpareParts_TR.Text = "Consumed Spare Parts"
        Me.lblCsmSpareParts_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbldReportedDate_TR3
        '
        Me.lbldReportedDate_TR3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lbldReportedDate_TR3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbldReportedDate_TR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldReportedDate_TR3.Location = New System.Drawing.Point(648, 44)
        Me.lbldReportedDate_TR3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbldReportedDate_TR3.Name = "lbldReportedDate_TR3"
        Me.lbldReportedDate_TR3.Size = New System.Drawing.Size(94, 22)
        Me.lbldReportedDate_TR3.TabIndex = 130
        Me.lbldReportedDate_TR3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtlReportedBy_TR3
        '
        Me.txtlReportedBy_TR3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlReportedBy_TR3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlReportedBy_TR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlReportedBy_TR3.Location = New System.Drawing.Point(90, 14)
        Me.txtlReportedBy_TR3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlReportedBy_TR3.Name = "txtlReportedBy_TR3"
        Me.txtlReportedBy_TR3.Size = New System.Drawing.Size(170, 22)
        Me.txtlReportedBy_TR3.TabIndex = 129
        Me.txtlReportedBy_TR3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblItem_TR3
        '
        Me.lblItem_TR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem_TR3.Location = New System.Drawing.Point(10, 74)
        Me.lblItem_TR3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblItem_TR3.Name = "lblItem_TR3"
        Me.lblItem_TR3.Size = New System.Drawing.Size(78, 22)
        Me.lblItem_TR3.TabIndex = 128
        Me.lblItem_TR3.Text = "Item"
        Me.lblItem_TR3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWorkDate_TR3
        '
        Me.lblWorkDate_TR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorkDate_TR3.Location = New System.Drawing.Point(732, 44)
        Me.lblWorkDate_TR3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblWorkDate_TR3.Name = "lblWorkDate_TR3"
        Me.lblWorkDate_TR3.Size = New System.Drawing.Size(88, 22)
        Me.lblWorkDate_TR3.TabIndex = 127
        Me.lblWorkDate_TR3.Text = "Work Date"
        Me.lblWorkDate_TR3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReportedDate_TR3
        '
        Me.lblReportedDate_TR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportedDate_TR3.Location = New System.Drawing.Point(502, 44)
        Me.lblReportedDate_TR3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblReportedDate_TR3.Name = "lblReportedDate_TR3"
        Me.lblReportedDate_TR3.Size = New System.Drawing.Size(136, 22)
        Me.lblReportedDate_TR3.TabIndex = 126
        Me.lblReportedDate_TR3.Text = "Reported Date"
        Me.lblReportedDate_TR3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSMS_TR3
        '
        Me.lblSMS_TR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMS_TR3.Location = New System.Drawing.Point(282, 44)
        Me.lblSMS_TR3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSMS_TR3.Name = "lblSMS_TR3"
        Me.lblSMS_TR3.Size = New System.Drawing.Size(50, 22)
        Me.lblSMS_TR3.TabIndex = 125
        Me.lblSMS_TR3.Text = "SMS"
        Me.lblSMS_TR3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPIC_TR3
        '
        Me.lblPIC_TR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPIC_TR3.Location = New System.Drawing.Point(212, 44)
        Me.lblPIC_TR3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPIC_TR3.Name = "lblPIC_TR3"
        Me.lblPIC_TR3.Size = New System.Drawing.Size(36, 22)
        Me.lblPIC_TR3.TabIndex = 124
        Me.lblPIC_TR3.Text = "PIC"
        Me.lblPIC_TR3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCode_TR3
        '
        Me.lblCode_TR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCode_TR3.Location = New System.Drawing.Point(10, 44)
        Me.lblCode_TR3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCode_TR3.Name = "lblCode_TR3"
        Me.lblCode_TR3.Size = New System.Drawing.Size(78, 22)
        Me.lblCode_TR3.TabIndex = 123
        Me.lblCode_TR3.Text = "Code"
        Me.lblCode_TR3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblReportedBy_TR3
        '
        Me.lblReportedBy_TR3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportedBy_TR3.Location = New System.Drawing.Point(10, 14)
        Me.lblReportedBy_TR3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblReportedBy_TR3.Name = "lblReportedBy_TR3"
        Me.lblReportedBy_TR3.Size = New System.Drawing.Size(78, 22)
        Me.lblReportedBy_TR3.TabIndex = 122
        Me.lblReportedBy_TR3.Text = "Reported by"
        Me.lblReportedBy_TR3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PostponeTabP1
        '
        Me.PostponeTabP1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.PostponeTabP1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PostponeTabP1.Controls.Add(Me.txtlConfirmed2By_PS)
        Me.PostponeTabP1.Controls.Add(Me.lblConfirmed2By_PS)
        Me.PostponeTabP1.Controls.Add(Me.chkConfirmed2By_PS)
        Me.PostponeTabP1.Controls.Add(Me.btnAttachment_SBS_PS)
        Me.PostponeTabP1.Controls.Add(Me.chkAttach_SBS_PS)
        Me.PostponeTabP1.Controls.Add(Me.chkAttach_HQS_PS)
        Me.PostponeTabP1.Controls.Add(Me.btnAttachment_HQS_PS)
        Me.PostponeTabP1.Controls.Add(Me.txtlConfirmedBy_PS)
        Me.PostponeTabP1.Controls.Add(Me.txtlApprovedBy_PS)
        Me.PostponeTabP1.Controls.Add(Me.dtptPostDate_PS)
        Me.PostponeTabP1.Controls.Add(Me.dtptReportedDate_PS)
        Me.PostponeTabP1.Controls.Add(Me.txtlItem_PS)
        Me.PostponeTabP1.Controls.Add(Me.txtlSMS_PS)
        Me.PostponeTabP1.Controls.Add(Me.txtlPIC_PS)
        Me.PostponeTabP1.Controls.Add(Me.txtlDept_PS)
        Me.PostponeTabP1.Controls.Add(Me.txtlItemCode_PS)
        Me.PostponeTabP1.Controls.Add(Me.txtlEquipCode_PS)
        Me.PostponeTabP1.Controls.Add(Me.lblConfirmedBy_PS)
        Me.PostponeTabP1.Controls.Add(Me.lblApprovedBy_PS)
        Me.PostponeTabP1.Controls.Add(Me.txtlReportedBy_PS)
        Me.PostponeTabP1.Controls.Add(Me.lblEquipXXS1_PS)
        Me.PostponeTabP1.Controls.Add(Me.lblTotalRunHEquip_PS)
        Me.PostponeTabP1.Controls.Add(Me.lblEquipXXS2_PS)
        Me.PostponeTabP1.Controls.Add(Me.txtTotalRunH_PS)
        Me.PostponeTabP1.Controls.Add(Me.lblTotalRunH_PS)
        Me.PostponeTabP1.Controls.Add(Me.txtVoyNo_PS)
        Me.PostponeTabP1.Controls.Add(Me.lblVoyNo_PS)
        Me.PostponeTabP1.Controls.Add(Me.txtFileNo_PS)
        Me.PostponeTabP1.Controls.Add(Me.lblFileNo_PS)
        Me.PostponeTabP1.Controls.Add(Me.lblItem_PS)
        Me.PostponeTabP1.Controls.Add(Me.dtpReportedDate_PS)
        Me.PostponeTabP1.Controls.Add(Me.lblReportedDate_PS)
        Me.PostponeTabP1.Controls.Add(Me.lblSMS_PS)
        Me.PostponeTabP1.Controls.Add(Me.lblPIC_PS)
        Me.PostponeTabP1.Controls.Add(Me.lblCode_PS)
        Me.PostponeTabP1.Controls.Add(Me.chkConfirmedBy_PS)
        Me.PostponeTabP1.Controls.Add(Me.chkApprovedBy_PS)
        Me.PostponeTabP1.Controls.Add(Me.lblReportedBy_PS)
        Me.PostponeTabP1.Controls.Add(Me.dtplOrgDueDate_PS)
        Me.PostponeTabP1.Controls.Add(Me.txtCompanyComment_PS)
        Me.PostponeTabP1.Controls.Add(Me.lblCompanyComment_PS)
        Me.PostponeTabP1.Controls.Add(Me.dtpPostDate_PS)
        Me.PostponeTabP1.Controls.Add(Me.lblPostDate_PS)
        Me.PostponeTabP1.Controls.Add(Me.txtShipsComment_PS)
        Me.PostponeTabP1.Controls.Add(Me.lblShipsComment_PS)
        Me.PostponeTabP1.Controls.Add(Me.lblOrgDueDate_PS)
        Me.PostponeTabP1.Location = New System.Drawing.Point(4, 24)
        Me.PostponeTabP1.Margin = New System.Windows.Forms.Padding(2)
        Me.PostponeTabP1.Name = "PostponeTabP1"
        Me.PostponeTabP1.Size = New System.Drawing.Size(928, 582)
        Me.PostponeTabP1.TabIndex = 6
        Me.PostponeTabP1.Text = "Page1"
        '
        'txtlConfirmed2By_PS
        '
        Me.txtlConfirmed2By_PS.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlConfirmed2By_PS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlConfirmed2By_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlConfirmed2By_PS.Location = New System.Drawing.Point(835, 14)
        Me.txtlConfirmed2By_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlConfirmed2By_PS.Name = "txtlConfirmed2By_PS"
        Me.txtlConfirmed2By_PS.Size = New System.Drawing.Size(86, 22)
        Me.txtlConfirmed2By_PS.TabIndex = 136
        Me.txtlConfirmed2By_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblConfirmed2By_PS
        '
        Me.lblConfirmed2By_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfirmed2By_PS.Location = New System.Drawing.Point(726, 14)
        Me.lblConfirmed2By_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblConfirmed2By_PS.Name = "lblConfirmed2By_PS"
        Me.lblConfirmed2By_PS.Size = New System.Drawing.Size(114, 22)
        Me.lblConfirmed2By_PS.TabIndex = 137
        Me.lblConfirmed2By_PS.Text = "Confirmed(2nd) by"
        Me.lblConfirmed2By_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkConfirmed2By_PS
        '
        Me.chkConfirmed2By_PS.AutoSize = True
        Me.chkConfirmed2By_PS.BackColor = System.Drawing.Color.Transparent
        Me.chkConfirmed2By_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConfirmed2By_PS.Location = New System.Drawing.Point(710, 18)
        Me.chkConfirmed2By_PS.Margin = New System.Windows.Forms.Padding(2)
        Me.chkConfirmed2By_PS.Name = "chkConfirmed2By_PS"
        Me.chkConfirmed2By_PS.Size = New System.Drawing.Size(15, 14)
        Me.chkConfirmed2By_PS.TabIndex = 135
        Me.chkConfirmed2By_PS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkConfirmed2By_PS.UseVisualStyleBackColor = False
        '
        'btnAttachment_SBS_PS
        '
        Me.btnAttachment_SBS_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAttachment_SBS_PS.Location = New System.Drawing.Point(32, 312)
        Me.btnAttachment_SBS_PS.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAttachment_SBS_PS.Name = "btnAttachment_SBS_PS"
        Me.btnAttachment_SBS_PS.Size = New System.Drawing.Size(160, 22)
        Me.btnAttachment_SBS_PS.TabIndex = 133
        Me.btnAttachment_SBS_PS.Text = "Ship's Attachment"
        Me.btnAttachment_SBS_PS.UseVisualStyleBackColor = True
        Me.btnAttachment_SBS_PS.Visible = False
        '
        'chkAttach_SBS_PS
        '
        Me.chkAttach_SBS_PS.AutoCheck = False
        Me.chkAttach_SBS_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAttach_SBS_PS.Location = New System.Drawing.Point(14, 314)
        Me.chkAttach_SBS_PS.Margin = New System.Windows.Forms.Padding(2)
        Me.chkAttach_SBS_PS.Name = "chkAttach_SBS_PS"
        Me.chkAttach_SBS_PS.Size = New System.Drawing.Size(14, 18)
        Me.chkAttach_SBS_PS.TabIndex = 134
        Me.chkAttach_SBS_PS.TabStop = False
        Me.chkAttach_SBS_PS.UseVisualStyleBackColor = True
        '
        'chkAttach_HQS_PS
        '
        Me.chkAttach_HQS_PS.AutoCheck = False
        Me.chkAttach_HQS_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAttach_HQS_PS.Location = New System.Drawing.Point(14, 450)
        Me.chkAttach_HQS_PS.Margin = New System.Windows.Forms.Padding(2)
        Me.chkAttach_HQS_PS.Name = "chkAttach_HQS_PS"
        Me.chkAttach_HQS_PS.Size = New System.Drawing.Size(14, 18)
        Me.chkAttach_HQS_PS.TabIndex = 130
        Me.chkAttach_HQS_PS.TabStop = False
        Me.chkAttach_HQS_PS.UseVisualStyleBackColor = True
        '
        'btnAttachment_HQS_PS
        '
        Me.btnAttachment_HQS_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAttachment_HQS_PS.Location = New System.Drawing.Point(32, 446)
        Me.btnAttachment_HQS_PS.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAttachment_HQS_PS.Name = "btnAttachment_HQS_PS"
        Me.btnAttachment_HQS_PS.Size = New System.Drawing.Size(160, 22)
        Me.btnAttachment_HQS_PS.TabIndex = 129
        Me.btnAttachment_HQS_PS.Text = "Company's Attachment"
        Me.btnAttachment_HQS_PS.UseVisualStyleBackColor = True
        '
        'txtlConfirmedBy_PS
        '
        Me.txtlConfirmedBy_PS.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlConfirmedBy_PS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlConfirmedBy_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlConfirmedBy_PS.Location = New System.Drawing.Point(617, 14)
        Me.txtlConfirmedBy_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlConfirmedBy_PS.Name = "txtlConfirmedBy_PS"
        Me.txtlConfirmedBy_PS.Size = New System.Drawing.Size(86, 22)
        Me.txtlConfirmedBy_PS.TabIndex = 121
        Me.txtlConfirmedBy_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlApprovedBy_PS
        '
        Me.txtlApprovedBy_PS.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlApprovedBy_PS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlApprovedBy_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlApprovedBy_PS.Location = New System.Drawing.Point(366, 14)
        Me.txtlApprovedBy_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlApprovedBy_PS.Name = "txtlApprovedBy_PS"
        Me.txtlApprovedBy_PS.Size = New System.Drawing.Size(107, 22)
        Me.txtlApprovedBy_PS.TabIndex = 119
        Me.txtlApprovedBy_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtptPostDate_PS
        '
        Me.dtptPostDate_PS.AsciiOnly = True
        Me.dtptPostDate_PS.BackColor = System.Drawing.SystemColors.Window
        Me.dtptPostDate_PS.Culture = New System.Globalization.CultureInfo("")
        Me.dtptPostDate_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtptPostDate_PS.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.dtptPostDate_PS.Location = New System.Drawing.Point(822, 142)
        Me.dtptPostDate_PS.Margin = New System.Windows.Forms.Padding(2)
        Me.dtptPostDate_PS.Mask = "####/##/##"
        Me.dtptPostDate_PS.Name = "dtptPostDate_PS"
        Me.dtptPostDate_PS.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.dtptPostDate_PS.Size = New System.Drawing.Size(74, 21)
        Me.dtptPostDate_PS.TabIndex = 6
        Me.dtptPostDate_PS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dtptReportedDate_PS
        '
        Me.dtptReportedDate_PS.AsciiOnly = True
        Me.dtptReportedDate_PS.BackColor = System.Drawing.SystemColors.Window
        Me.dtptReportedDate_PS.Culture = New System.Globalization.CultureInfo("")
        Me.dtptReportedDate_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtptReportedDate_PS.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.dtptReportedDate_PS.Location = New System.Drawing.Point(638, 44)
        Me.dtptReportedDate_PS.Margin = New System.Windows.Forms.Padding(2)
        Me.dtptReportedDate_PS.Mask = "####/##/##"
        Me.dtptReportedDate_PS.Name = "dtptReportedDate_PS"
        Me.dtptReportedDate_PS.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.dtptReportedDate_PS.Size = New System.Drawing.Size(74, 21)
        Me.dtptReportedDate_PS.TabIndex = 3
        Me.dtptReportedDate_PS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtlItem_PS
        '
        Me.txtlItem_PS.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlItem_PS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlItem_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlItem_PS.Location = New System.Drawing.Point(90, 74)
        Me.txtlItem_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlItem_PS.Name = "txtlItem_PS"
        Me.txtlItem_PS.Size = New System.Drawing.Size(826, 22)
        Me.txtlItem_PS.TabIndex = 128
        Me.txtlItem_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtlItem_PS.UseMnemonic = False
        '
        'txtlSMS_PS
        '
        Me.txtlSMS_PS.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlSMS_PS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlSMS_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlSMS_PS.Location = New System.Drawing.Point(330, 44)
        Me.txtlSMS_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlSMS_PS.Name = "txtlSMS_PS"
        Me.txtlSMS_PS.Size = New System.Drawing.Size(42, 22)
        Me.txtlSMS_PS.TabIndex = 127
        Me.txtlSMS_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlPIC_PS
        '
        Me.txtlPIC_PS.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlPIC_PS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlPIC_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlPIC_PS.Location = New System.Drawing.Point(266, 44)
        Me.txtlPIC_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlPIC_PS.Name = "txtlPIC_PS"
        Me.txtlPIC_PS.Size = New System.Drawing.Size(18, 22)
        Me.txtlPIC_PS.TabIndex = 126
        Me.txtlPIC_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlDept_PS
        '
        Me.txtlDept_PS.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlDept_PS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlDept_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlDept_PS.Location = New System.Drawing.Point(250, 44)
        Me.txtlDept_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlDept_PS.Name = "txtlDept_PS"
        Me.txtlDept_PS.Size = New System.Drawing.Size(18, 22)
        Me.txtlDept_PS.TabIndex = 125
        Me.txtlDept_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlItemCode_PS
        '
        Me.txtlItemCode_PS.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlItemCode_PS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlItemCode_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlItemCode_PS.Location = New System.Drawing.Point(176, 44)
        Me.txtlItemCode_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlItemCode_PS.Name = "txtlItemCode_PS"
        Me.txtlItemCode_PS.Size = New System.Drawing.Size(34, 22)
        Me.txtlItemCode_PS.TabIndex = 124
        Me.txtlItemCode_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlEquipCode_PS
        '
        Me.txtlEquipCode_PS.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlEquipCode_PS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlEquipCode_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlEquipCode_PS.Location = New System.Drawing.Point(90, 44)
        Me.txtlEquipCode_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlEquipCode_PS.Name = "txtlEquipCode_PS"
        Me.txtlEquipCode_PS.Size = New System.Drawing.Size(86, 22)
        Me.txtlEquipCode_PS.TabIndex = 123
        Me.txtlEquipCode_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblConfirmedBy_PS
        '
        Me.lblConfirmedBy_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfirmedBy_PS.Location = New System.Drawing.Point(503, 14)
        Me.lblConfirmedBy_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblConfirmedBy_PS.Name = "lblConfirmedBy_PS"
        Me.lblConfirmedBy_PS.Size = New System.Drawing.Size(110, 22)
        Me.lblConfirmedBy_PS.TabIndex = 122
        Me.lblConfirmedBy_PS.Text = "Confirmed(1st) by"
        Me.lblConfirmedBy_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblApprovedBy_PS
        '
        Me.lblApprovedBy_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApprovedBy_PS.Location = New System.Drawing.Point(287, 14)
        Me.lblApprovedBy_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblApprovedBy_PS.Name = "lblApprovedBy_PS"
        Me.lblApprovedBy_PS.Size = New System.Drawing.Size(78, 22)
        Me.lblApprovedBy_PS.TabIndex = 120
        Me.lblApprovedBy_PS.Text = "Approved by"
        Me.lblApprovedBy_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlReportedBy_PS
        '
        Me.txtlReportedBy_PS.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlReportedBy_PS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlReportedBy_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlReportedBy_PS.Location = New System.Drawing.Point(90, 14)
        Me.txtlReportedBy_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlReportedBy_PS.Name = "txtlReportedBy_PS"
        Me.txtlReportedBy_PS.Size = New System.Drawing.Size(170, 22)
        Me.txtlReportedBy_PS.TabIndex = 118
        Me.txtlReportedBy_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEquipXXS1_PS
        '
        Me.lblEquipXXS1_PS.AutoSize = True
        Me.lblEquipXXS1_PS.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquipXXS1_PS.Location = New System.Drawing.Point(474, 126)
        Me.lblEquipXXS1_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblEquipXXS1_PS.Name = "lblEquipXXS1_PS"
        Me.lblEquipXXS1_PS.Size = New System.Drawing.Size(11, 14)
        Me.lblEquipXXS1_PS.TabIndex = 113
        Me.lblEquipXXS1_PS.Text = "("
        Me.lblEquipXXS1_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalRunHEquip_PS
        '
        Me.lblTotalRunHEquip_PS.AutoEllipsis = True
        Me.lblTotalRunHEquip_PS.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalRunHEquip_PS.Location = New System.Drawing.Point(484, 126)
        Me.lblTotalRunHEquip_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTotalRunHEquip_PS.Name = "lblTotalRunHEquip_PS"
        Me.lblTotalRunHEquip_PS.Size = New System.Drawing.Size(422, 14)
        Me.lblTotalRunHEquip_PS.TabIndex = 115
        Me.lblTotalRunHEquip_PS.Text = "xxxxxx"
        Me.lblTotalRunHEquip_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTotalRunHEquip_PS.UseMnemonic = False
        '
        'lblEquipXXS2_PS
        '
        Me.lblEquipXXS2_PS.AutoSize = True
        Me.lblEquipXXS2_PS.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquipXXS2_PS.Location = New System.Drawing.Point(908, 126)
        Me.lblEquipXXS2_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblEquipXXS2_PS.Name = "lblEquipXXS2_PS"
        Me.lblEquipXXS2_PS.Size = New System.Drawing.Size(11, 14)
        Me.lblEquipXXS2_PS.TabIndex = 114
        Me.lblEquipXXS2_PS.Text = ")"
        Me.lblEquipXXS2_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotalRunH_PS
        '
        Me.txtTotalRunH_PS.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalRunH_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalRunH_PS.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTotalRunH_PS.Location = New System.Drawing.Point(574, 102)
        Me.txtTotalRunH_PS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTotalRunH_PS.MaxLength = 10
        Me.txtTotalRunH_PS.Name = "txtTotalRunH_PS"
        Me.txtTotalRunH_PS.ReadOnly = True
        Me.txtTotalRunH_PS.Size = New System.Drawing.Size(94, 21)
        Me.txtTotalRunH_PS.TabIndex = 5
        Me.txtTotalRunH_PS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalRunH_PS.WordWrap = False
        '
        'lblTotalRunH_PS
        '
        Me.lblTotalRunH_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalRunH_PS.Location = New System.Drawing.Point(474, 102)
        Me.lblTotalRunH_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTotalRunH_PS.Name = "lblTotalRunH_PS"
        Me.lblTotalRunH_PS.Size = New System.Drawing.Size(98, 22)
        Me.lblTotalRunH_PS.TabIndex = 111
        Me.lblTotalRunH_PS.Text = "Total Run Hrs"
        Me.lblTotalRunH_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVoyNo_PS
        '
        Me.txtVoyNo_PS.BackColor = System.Drawing.SystemColors.Window
        Me.txtVoyNo_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVoyNo_PS.Location = New System.Drawing.Point(304, 102)
        Me.txtVoyNo_PS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVoyNo_PS.MaxLength = 50
        Me.txtVoyNo_PS.Name = "txtVoyNo_PS"
        Me.txtVoyNo_PS.ReadOnly = True
        Me.txtVoyNo_PS.Size = New System.Drawing.Size(150, 21)
        Me.txtVoyNo_PS.TabIndex = 4
        Me.txtVoyNo_PS.WordWrap = False
        '
        'lblVoyNo_PS
        '
        Me.lblVoyNo_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoyNo_PS.Location = New System.Drawing.Point(240, 102)
    End Sub

End Class
