Partial Class frmWorkRep
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim FocusIndicatorRenderer1 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer
        Dim DefaultScrollBarRenderer1 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer
        Dim DefaultScrollBarRenderer2 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType3 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim GeneralCellType4 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType5 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType6 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType7 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType8 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType9 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType10 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim GeneralCellType11 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType

        Me.sprCSP_RM.FocusRenderer = FocusIndicatorRenderer1
        Me.sprCSP_RM.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.sprCSP_RM.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprCSP_RM.HorizontalScrollBar.Name = ""
        Me.sprCSP_RM.HorizontalScrollBar.Renderer = DefaultScrollBarRenderer1
        Me.sprCSP_RM.HorizontalScrollBar.TabIndex = 82
        Me.sprCSP_RM.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprCSP_RM.Location = New System.Drawing.Point(14, 130)
        Me.sprCSP_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.sprCSP_RM.Name = "sprCSP_RM"
        Me.sprCSP_RM.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.AsRequired
        Me.sprCSP_RM.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.Rows
        Me.sprCSP_RM.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCSP_RM_Sheet1})
        Me.sprCSP_RM.Size = New System.Drawing.Size(906, 430)
        Me.sprCSP_RM.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Classic
        Me.sprCSP_RM.TabIndex = 120
        Me.sprCSP_RM.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.AsNeeded
        Me.sprCSP_RM.TitleInfo.BackColor = System.Drawing.Color.White
        Me.sprCSP_RM.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprCSP_RM.VerticalScrollBar.Name = ""
        Me.sprCSP_RM.VerticalScrollBar.Renderer = DefaultScrollBarRenderer2
        Me.sprCSP_RM.VerticalScrollBar.TabIndex = 83
        Me.sprCSP_RM.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCSP_RM.SetViewportLeftColumn(0, 0, 4)
        Me.sprCSP_RM.SetActiveViewport(0, 0, -1)
        '
        'sprCSP_RM_Sheet1
        '
        Me.sprCSP_RM_Sheet1.Reset()
        Me.sprCSP_RM_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.sprCSP_RM_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCSP_RM_Sheet1.ColumnCount = 9
        Me.sprCSP_RM_Sheet1.RowCount = 1
        Me.sprCSP_RM_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin1", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, False, False, True, False, True, "HeaderDefault", "ColumnFooterEnhanced", "HeaderDefault", "DataAreaDefault", "HeaderDefault")
        Me.sprCSP_RM_Sheet1.AlternatingRows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCSP_RM_Sheet1.AlternatingRows.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCSP_RM_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.White
        GeneralCellType1.FormatString = "yyyy/MM/dd"
        Me.sprCSP_RM_Sheet1.Cells.Get(0, 0).CellType = GeneralCellType1
        Me.sprCSP_RM_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_RM_Sheet1.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCSP_RM_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprCSP_RM_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        GeneralCellType2.ReadOnly = True
        Me.sprCSP_RM_Sheet1.Cells.Get(0, 2).CellType = GeneralCellType2
        Me.sprCSP_RM_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_RM_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCSP_RM_Sheet1.Cells.Get(0, 2).Locked = False
        Me.sprCSP_RM_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_RM_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_RM_Sheet1.Cells.Get(0, 3).Locked = True
        Me.sprCSP_RM_Sheet1.Cells.Get(0, 3).ParseFormatString = "yyyy/MM/dd"
        Me.sprCSP_RM_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_RM_Sheet1.Cells.Get(0, 4).Locked = True
        Me.sprCSP_RM_Sheet1.Cells.Get(0, 5).CellType = GeneralCellType3
        Me.sprCSP_RM_Sheet1.Cells.Get(0, 5).Locked = True
        Me.sprCSP_RM_Sheet1.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprCSP_RM_Sheet1.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_RM_Sheet1.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprCSP_RM_Sheet1.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_RM_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprCSP_RM_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprCSP_RM_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprCSP_RM_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprCSP_RM_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprCSP_RM_Sheet1.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.sprCSP_RM_Sheet1.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 2
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Code"
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 2).Locked = False
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Parts Name"
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Parts Code"
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Unit"
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType1.Multiline = True
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 5).CellType = TextCellType1
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 5).Locked = True
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "WORK"
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType2.Multiline = True
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 6).CellType = TextCellType2
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "SPARE"
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType3.Multiline = True
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 7).CellType = TextCellType3
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "CSMD"
        Me.sprCSP_RM_Sheet1.ColumnHeader.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_RM_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprCSP_RM_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprCSP_RM_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprCSP_RM_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprCSP_RM_Sheet1.Columns.Get(0).CellType = GeneralCellType4
        Me.sprCSP_RM_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_RM_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCSP_RM_Sheet1.Columns.Get(0).Label = "Code"
        Me.sprCSP_RM_Sheet1.Columns.Get(0).Locked = True
        Me.sprCSP_RM_Sheet1.Columns.Get(0).Resizable = False
        Me.sprCSP_RM_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_RM_Sheet1.Columns.Get(0).Width = 62.0!
        GeneralCellType5.FormatString = "0000"
        Me.sprCSP_RM_Sheet1.Columns.Get(1).CellType = GeneralCellType5
        Me.sprCSP_RM_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.sprCSP_RM_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCSP_RM_Sheet1.Columns.Get(1).Resizable = False
        Me.sprCSP_RM_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_RM_Sheet1.Columns.Get(1).Width = 58.0!
        GeneralCellType6.ReadOnly = True
        Me.sprCSP_RM_Sheet1.Columns.Get(2).CellType = GeneralCellType6
        Me.sprCSP_RM_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_RM_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCSP_RM_Sheet1.Columns.Get(2).Label = "Parts Name"
        Me.sprCSP_RM_Sheet1.Columns.Get(2).Locked = False
        Me.sprCSP_RM_Sheet1.Columns.Get(2).Resizable = False
        Me.sprCSP_RM_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_RM_Sheet1.Columns.Get(2).Width = 300.0!
        Me.sprCSP_RM_Sheet1.Columns.Get(3).CellType = GeneralCellType7
        Me.sprCSP_RM_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_RM_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCSP_RM_Sheet1.Columns.Get(3).Label = "Parts Code"
        Me.sprCSP_RM_Sheet1.Columns.Get(3).Locked = True
        Me.sprCSP_RM_Sheet1.Columns.Get(3).Resizable = False
        Me.sprCSP_RM_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_RM_Sheet1.Columns.Get(3).Width = 197.0!
        Me.sprCSP_RM_Sheet1.Columns.Get(4).CellType = GeneralCellType8
        Me.sprCSP_RM_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_RM_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCSP_RM_Sheet1.Columns.Get(4).Label = "Unit"
        Me.sprCSP_RM_Sheet1.Columns.Get(4).Locked = True
        Me.sprCSP_RM_Sheet1.Columns.Get(4).Resizable = False
        Me.sprCSP_RM_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_RM_Sheet1.Columns.Get(4).Width = 56.0!
        GeneralCellType9.FormatString = "0"
        Me.sprCSP_RM_Sheet1.Columns.Get(5).CellType = GeneralCellType9
        Me.sprCSP_RM_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_RM_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprCSP_RM_Sheet1.Columns.Get(5).Label = "WORK"
        Me.sprCSP_RM_Sheet1.Columns.Get(5).Locked = True
        Me.sprCSP_RM_Sheet1.Columns.Get(5).Resizable = False
        Me.sprCSP_RM_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_RM_Sheet1.Columns.Get(5).Width = 65.0!
        GeneralCellType10.FormatString = "0"
        Me.sprCSP_RM_Sheet1.Columns.Get(6).CellType = GeneralCellType10
        Me.sprCSP_RM_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.sprCSP_RM_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprCSP_RM_Sheet1.Columns.Get(6).Label = "SPARE"
        Me.sprCSP_RM_Sheet1.Columns.Get(6).Resizable = False
        Me.sprCSP_RM_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_RM_Sheet1.Columns.Get(6).Width = 65.0!
        GeneralCellType11.FormatString = "0"
        Me.sprCSP_RM_Sheet1.Columns.Get(7).CellType = GeneralCellType11
        Me.sprCSP_RM_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.sprCSP_RM_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprCSP_RM_Sheet1.Columns.Get(7).Label = "CSMD"
        Me.sprCSP_RM_Sheet1.Columns.Get(7).Resizable = False
        Me.sprCSP_RM_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_RM_Sheet1.Columns.Get(7).Width = 65.0!
        Me.sprCSP_RM_Sheet1.Columns.Get(8).Visible = False
        Me.sprCSP_RM_Sheet1.Columns.Get(8).Width = 5.0!
        Me.sprCSP_RM_Sheet1.FrozenColumnCount = 4
        Me.sprCSP_RM_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.sprCSP_RM_Sheet1.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprCSP_RM_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprCSP_RM_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprCSP_RM_Sheet1.RowHeader.Columns.Get(0).Width = 18.0!
        Me.sprCSP_RM_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprCSP_RM_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprCSP_RM_Sheet1.RowHeader.Rows.Default.Resizable = False
        Me.sprCSP_RM_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprCSP_RM_Sheet1.Rows.Default.Resizable = False
        Me.sprCSP_RM_Sheet1.Rows.Get(0).Locked = True
        Me.sprCSP_RM_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.sprCSP_RM_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprCSP_RM_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprCSP_RM_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
        Me.sprCSP_RM_Sheet1.ShowRowSelector = True
        Me.sprCSP_RM_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lbldWorkDate_RM
        '
        Me.lbldWorkDate_RM.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lbldWorkDate_RM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbldWorkDate_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldWorkDate_RM.Location = New System.Drawing.Point(822, 44)
        Me.lbldWorkDate_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbldWorkDate_RM.Name = "lbldWorkDate_RM"
        Me.lbldWorkDate_RM.Size = New System.Drawing.Size(94, 22)
        Me.lbldWorkDate_RM.TabIndex = 85
        Me.lbldWorkDate_RM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtlItem_RM2
        '
        Me.txtlItem_RM2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlItem_RM2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlItem_RM2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlItem_RM2.Location = New System.Drawing.Point(90, 74)
        Me.txtlItem_RM2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlItem_RM2.Name = "txtlItem_RM2"
        Me.txtlItem_RM2.Size = New System.Drawing.Size(826, 22)
        Me.txtlItem_RM2.TabIndex = 84
        Me.txtlItem_RM2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtlItem_RM2.UseMnemonic = False
        '
        'txtlSMS_RM2
        '
        Me.txtlSMS_RM2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlSMS_RM2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlSMS_RM2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlSMS_RM2.Location = New System.Drawing.Point(330, 44)
        Me.txtlSMS_RM2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlSMS_RM2.Name = "txtlSMS_RM2"
        Me.txtlSMS_RM2.Size = New System.Drawing.Size(52, 22)
        Me.txtlSMS_RM2.TabIndex = 83
        Me.txtlSMS_RM2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlPIC_RM2
        '
        Me.txtlPIC_RM2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlPIC_RM2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlPIC_RM2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlPIC_RM2.Location = New System.Drawing.Point(266, 44)
        Me.txtlPIC_RM2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlPIC_RM2.Name = "txtlPIC_RM2"
        Me.txtlPIC_RM2.Size = New System.Drawing.Size(18, 22)
        Me.txtlPIC_RM2.TabIndex = 82
        Me.txtlPIC_RM2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlDept_RM2
        '
        Me.txtlDept_RM2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlDept_RM2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlDept_RM2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlDept_RM2.Location = New System.Drawing.Point(250, 44)
        Me.txtlDept_RM2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlDept_RM2.Name = "txtlDept_RM2"
        Me.txtlDept_RM2.Size = New System.Drawing.Size(18, 22)
        Me.txtlDept_RM2.TabIndex = 81
        Me.txtlDept_RM2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlItemCode_RM2
        '
        Me.txtlItemCode_RM2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlItemCode_RM2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlItemCode_RM2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlItemCode_RM2.Location = New System.Drawing.Point(176, 44)
        Me.txtlItemCode_RM2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlItemCode_RM2.Name = "txtlItemCode_RM2"
        Me.txtlItemCode_RM2.Size = New System.Drawing.Size(34, 22)
        Me.txtlItemCode_RM2.TabIndex = 80
        Me.txtlItemCode_RM2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlEquipCode_RM2
        '
        Me.txtlEquipCode_RM2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlEquipCode_RM2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlEquipCode_RM2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlEquipCode_RM2.Location = New System.Drawing.Point(90, 44)
        Me.txtlEquipCode_RM2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlEquipCode_RM2.Name = "txtlEquipCode_RM2"
        Me.txtlEquipCode_RM2.Size = New System.Drawing.Size(86, 22)
        Me.txtlEquipCode_RM2.TabIndex = 79
        Me.txtlEquipCode_RM2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCsmSpareParts_RM
        '
        Me.lblCsmSpareParts_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCsmSpareParts_RM.ForeColor = System.Drawing.Color.Black
        Me.lblCsmSpareParts_RM.Location = New System.Drawing.Point(10, 106)
        Me.lblCsmSpareParts_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCsmSpareParts_RM.Name = "lblCsmSpareParts_RM"
        Me.lblCsmSpareParts_RM.Size = New System.Drawing.Size(168, 22)
        Me.lblCsmSpareParts_RM.TabIndex = 76
        Me.lblCsmSpareParts_RM.Text = "Consumed Spare Parts"
        Me.lblCsmSpareParts_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbldReportedDate_RM
        '
        Me.lbldReportedDate_RM.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lbldReportedDate_RM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbldReportedDate_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldReportedDate_RM.Location = New System.Drawing.Point(648, 44)
        Me.lbldReportedDate_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbldReportedDate_RM.Name = "lbldReportedDate_RM"
        Me.lbldReportedDate_RM.Size = New System.Drawing.Size(94, 22)
        Me.lbldReportedDate_RM.TabIndex = 75
        Me.lbldReportedDate_RM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtlReportedBy_RM2
        '
        Me.txtlReportedBy_RM2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlReportedBy_RM2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlReportedBy_RM2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlReportedBy_RM2.Location = New System.Drawing.Point(90, 14)
        Me.txtlReportedBy_RM2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlReportedBy_RM2.Name = "txtlReportedBy_RM2"
        Me.txtlReportedBy_RM2.Size = New System.Drawing.Size(170, 22)
        Me.txtlReportedBy_RM2.TabIndex = 74
        Me.txtlReportedBy_RM2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblItem_RM2
        '
        Me.lblItem_RM2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem_RM2.Location = New System.Drawing.Point(10, 74)
        Me.lblItem_RM2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblItem_RM2.Name = "lblItem_RM2"
        Me.lblItem_RM2.Size = New System.Drawing.Size(78, 22)
        Me.lblItem_RM2.TabIndex = 73
        Me.lblItem_RM2.Text = "Item"
        Me.lblItem_RM2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWorkDate_RM2
        '
        Me.lblWorkDate_RM2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorkDate_RM2.Location = New System.Drawing.Point(732, 44)
        Me.lblWorkDate_RM2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblWorkDate_RM2.Name = "lblWorkDate_RM2"
        Me.lblWorkDate_RM2.Size = New System.Drawing.Size(88, 22)
        Me.lblWorkDate_RM2.TabIndex = 72
        Me.lblWorkDate_RM2.Text = "Work Date"
        Me.lblWorkDate_RM2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReportedDate_RM2
        '
        Me.lblReportedDate_RM2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportedDate_RM2.Location = New System.Drawing.Point(502, 44)
        Me.lblReportedDate_RM2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblReportedDate_RM2.Name = "lblReportedDate_RM2"
        Me.lblReportedDate_RM2.Size = New System.Drawing.Size(136, 22)
        Me.lblReportedDate_RM2.TabIndex = 71
        Me.lblReportedDate_RM2.Text = "Reported Date"
        Me.lblReportedDate_RM2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSMS_RM2
        '
        Me.lblSMS_RM2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMS_RM2.Location = New System.Drawing.Point(282, 44)
        Me.lblSMS_RM2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSMS_RM2.Name = "lblSMS_RM2"
        Me.lblSMS_RM2.Size = New System.Drawing.Size(50, 22)
        Me.lblSMS_RM2.TabIndex = 70
        Me.lblSMS_RM2.Text = "SMS"
        Me.lblSMS_RM2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPIC_RM2
        '
        Me.lblPIC_RM2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPIC_RM2.Location = New System.Drawing.Point(212, 44)
        Me.lblPIC_RM2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPIC_RM2.Name = "lblPIC_RM2"
        Me.lblPIC_RM2.Size = New System.Drawing.Size(36, 22)
        Me.lblPIC_RM2.TabIndex = 69
        Me.lblPIC_RM2.Text = "PIC"
        Me.lblPIC_RM2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCode_RM2
        '
        Me.lblCode_RM2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCode_RM2.Location = New System.Drawing.Point(10, 44)
        Me.lblCode_RM2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCode_RM2.Name = "lblCode_RM2"
        Me.lblCode_RM2.Size = New System.Drawing.Size(78, 22)
        Me.lblCode_RM2.TabIndex = 68
        Me.lblCode_RM2.Text = "Code"
        Me.lblCode_RM2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblReportedBy_RM2
        '
        Me.lblReportedBy_RM2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportedBy_RM2.Location = New System.Drawing.Point(10, 14)
        Me.lblReportedBy_RM2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblReportedBy_RM2.Name = "lblReportedBy_RM2"
        Me.lblReportedBy_RM2.Size = New System.Drawing.Size(78, 22)
        Me.lblReportedBy_RM2.TabIndex = 63
        Me.lblReportedBy_RM2.Text = "Reported by"
        Me.lblReportedBy_RM2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TroubleTabP1
        '
        Me.TroubleTabP1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TroubleTabP1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TroubleTabP1.Controls.Add(Me.txtlConfirmed2By_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblConfirmed2By_TR)
        Me.TroubleTabP1.Controls.Add(Me.chkConfirmed2By_TR)
        Me.TroubleTabP1.Controls.Add(Me.txtlEquipCode_TR)
        Me.TroubleTabP1.Controls.Add(Me.cmbEquipCode_TR)
        Me.TroubleTabP1.Controls.Add(Me.txtlItem_TR)
        Me.TroubleTabP1.Controls.Add(Me.cmbNKDP_TR)
        Me.TroubleTabP1.Controls.Add(Me.cmbNKCS_TR)
        Me.TroubleTabP1.Controls.Add(Me.cmbNKTR_TR)
        Me.TroubleTabP1.Controls.Add(Me.cmbWR_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblWR_TR)
        Me.TroubleTabP1.Controls.Add(Me.txtlConfirmedBy_TR)
        Me.TroubleTabP1.Controls.Add(Me.txtlApprovedBy_TR)
        Me.TroubleTabP1.Controls.Add(Me.dtptWorkDate_TR)
        Me.TroubleTabP1.Controls.Add(Me.dtptReportedDate_TR)
        Me.TroubleTabP1.Controls.Add(Me.txtlSMS_TR)
        Me.TroubleTabP1.Controls.Add(Me.txtlPIC_TR)
        Me.TroubleTabP1.Controls.Add(Me.txtlDept_TR)
        Me.TroubleTabP1.Controls.Add(Me.txtlItemCode_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblConfirmedBy_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblApprovedBy_TR)
        Me.TroubleTabP1.Controls.Add(Me.txtlReportedBy_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblItem_TR)
        Me.TroubleTabP1.Controls.Add(Me.dtpWorkDate_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblWorkDate_TR)
        Me.TroubleTabP1.Controls.Add(Me.dtpReportedDate_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblReportedDate_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblSMS_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblPIC_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblCode_TR)
        Me.TroubleTabP1.Controls.Add(Me.chkConfirmedBy_TR)
        Me.TroubleTabP1.Controls.Add(Me.chkApprovedBy_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblReportedBy_TR)
        Me.TroubleTabP1.Controls.Add(Me.txtCountermeasuresDisposal_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblCountermeasuresDisposal_TR)
        Me.TroubleTabP1.Controls.Add(Me.txtPresumedCause_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblPresumedCause_TR)
        Me.TroubleTabP1.Controls.Add(Me.txtCargoWorkDelayH_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblCargoWorkDelayH_TR)
        Me.TroubleTabP1.Controls.Add(Me.txtDeleyH_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblDeleyH_TR)
        Me.TroubleTabP1.Controls.Add(Me.txtSpeedReductionH_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblSpeedReductionH_TR)
        Me.TroubleTabP1.Controls.Add(Me.txtStopH_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblStopH_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblEquipXXS2_TR)
        Me.TroubleTabP1.Controls.Add(Me.txtReason_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblReason_TR)
        Me.TroubleTabP1.Controls.Add(Me.txtOutLine_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblOutLine_TR)
        Me.TroubleTabP1.Controls.Add(Me.txtMachineryName_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblMachineryName_TR)
        Me.TroubleTabP1.Controls.Add(Me.txtPlace_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblPlace_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblTotalRunHEquip_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblEquipXXS1_TR)
        Me.TroubleTabP1.Controls.Add(Me.txtTotalRunH_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblTotalRunH_TR)
        Me.TroubleTabP1.Controls.Add(Me.txtVoyNo_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblVoyNo_TR)
        Me.TroubleTabP1.Controls.Add(Me.txtFileNo_TR)
        Me.TroubleTabP1.Controls.Add(Me.lblFileNo_TR)
        Me.TroubleTabP1.Location = New System.Drawing.Point(4, 24)
        Me.TroubleTabP1.Margin = New System.Windows.Forms.Padding(2)
        Me.TroubleTabP1.Name = "TroubleTabP1"
        Me.TroubleTabP1.Size = New System.Drawing.Size(928, 582)
        Me.TroubleTabP1.TabIndex = 3
        Me.TroubleTabP1.Text = "Page1"
        '
        'txtlConfirmed2By_TR
        '
        Me.txtlConfirmed2By_TR.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlConfirmed2By_TR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlConfirmed2By_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlConfirmed2By_TR.Location = New System.Drawing.Point(835, 14)
        Me.txtlConfirmed2By_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlConfirmed2By_TR.Name = "txtlConfirmed2By_TR"
        Me.txtlConfirmed2By_TR.Size = New System.Drawing.Size(80, 22)
        Me.txtlConfirmed2By_TR.TabIndex = 132
        Me.txtlConfirmed2By_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblConfirmed2By_TR
        '
        Me.lblConfirmed2By_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfirmed2By_TR.Location = New System.Drawing.Point(718, 14)
        Me.lblConfirmed2By_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblConfirmed2By_TR.Name = "lblConfirmed2By_TR"
        Me.lblConfirmed2By_TR.Size = New System.Drawing.Size(122, 22)
        Me.lblConfirmed2By_TR.TabIndex = 133
        Me.lblConfirmed2By_TR.Text = "Confirmed(2nd) by"
        Me.lblConfirmed2By_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkConfirmed2By_TR
        '
        Me.chkConfirmed2By_TR.AutoSize = True
        Me.chkConfirmed2By_TR.BackColor = System.Drawing.Color.Transparent
        Me.chkConfirmed2By_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConfirmed2By_TR.Location = New System.Drawing.Point(700, 18)
        Me.chkConfirmed2By_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.chkConfirmed2By_TR.Name = "chkConfirmed2By_TR"
        Me.chkConfirmed2By_TR.Size = New System.Drawing.Size(15, 14)
        Me.chkConfirmed2By_TR.TabIndex = 131
        Me.chkConfirmed2By_TR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkConfirmed2By_TR.UseVisualStyleBackColor = False
        '
        'txtlEquipCode_TR
        '
        Me.txtlEquipCode_TR.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlEquipCode_TR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlEquipCode_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlEquipCode_TR.Location = New System.Drawing.Point(90, 44)
        Me.txtlEquipCode_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlEquipCode_TR.Name = "txtlEquipCode_TR"
        Me.txtlEquipCode_TR.Size = New System.Drawing.Size(86, 22)
        Me.txtlEquipCode_TR.TabIndex = 130
        Me.txtlEquipCode_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbEquipCode_TR
        '
        Me.cmbEquipCode_TR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEquipCode_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEquipCode_TR.FormattingEnabled = True
        Me.cmbEquipCode_TR.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbEquipCode_TR.Location = New System.Drawing.Point(90, 42)
        Me.cmbEquipCode_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbEquipCode_TR.MaxDropDownItems = 5
        Me.cmbEquipCode_TR.MaxLength = 1
        Me.cmbEquipCode_TR.Name = "cmbEquipCode_TR"
        Me.cmbEquipCode_TR.Size = New System.Drawing.Size(86, 23)
        Me.cmbEquipCode_TR.TabIndex = 129
        '
        'txtlItem_TR
        '
        Me.txtlItem_TR.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlItem_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlItem_TR.Location = New System.Drawing.Point(90, 74)
        Me.txtlItem_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtlItem_TR.MaxLength = 255
        Me.txtlItem_TR.Name = "txtlItem_TR"
        Me.txtlItem_TR.ReadOnly = True
        Me.txtlItem_TR.Size = New System.Drawing.Size(826, 21)
        Me.txtlItem_TR.TabIndex = 128
        Me.txtlItem_TR.WordWrap = False
        '
        'cmbNKDP_TR
        '
        Me.cmbNKDP_TR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNKDP_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNKDP_TR.FormattingEnabled = True
        Me.cmbNKDP_TR.Location = New System.Drawing.Point(224, 460)
        Me.cmbNKDP_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbNKDP_TR.Name = "cmbNKDP_TR"
        Me.cmbNKDP_TR.Size = New System.Drawing.Size(174, 23)
        Me.cmbNKDP_TR.TabIndex = 127
        '
        'cmbNKCS_TR
        '
        Me.cmbNKCS_TR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNKCS_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNKCS_TR.FormattingEnabled = True
        Me.cmbNKCS_TR.Location = New System.Drawing.Point(148, 350)
        Me.cmbNKCS_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbNKCS_TR.Name = "cmbNKCS_TR"
        Me.cmbNKCS_TR.Size = New System.Drawing.Size(174, 23)
        Me.cmbNKCS_TR.TabIndex = 126
        '
        'cmbNKTR_TR
        '
        Me.cmbNKTR_TR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNKTR_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNKTR_TR.FormattingEnabled = True
        Me.cmbNKTR_TR.Location = New System.Drawing.Point(148, 240)
        Me.cmbNKTR_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbNKTR_TR.Name = "cmbNKTR_TR"
        Me.cmbNKTR_TR.Size = New System.Drawing.Size(174, 23)
        Me.cmbNKTR_TR.TabIndex = 125
        '
        'cmbWR_TR
        '
        Me.cmbWR_TR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWR_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWR_TR.FormattingEnabled = True
        Me.cmbWR_TR.Location = New System.Drawing.Point(386, 214)
        Me.cmbWR_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbWR_TR.Name = "cmbWR_TR"
        Me.cmbWR_TR.Size = New System.Drawing.Size(66, 23)
        Me.cmbWR_TR.TabIndex = 124
        '
        'lblWR_TR
        '
        Me.lblWR_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWR_TR.Location = New System.Drawing.Point(304, 214)
        Me.lblWR_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblWR_TR.Name = "lblWR_TR"
        Me.lblWR_TR.Size = New System.Drawing.Size(78, 22)
        Me.lblWR_TR.TabIndex = 123
        Me.lblWR_TR.Text = "Work Result"
        Me.lblWR_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlConfirmedBy_TR
        '
        Me.txtlConfirmedBy_TR.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlConfirmedBy_TR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlConfirmedBy_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlConfirmedBy_TR.Location = New System.Drawing.Point(610, 14)
        Me.txtlConfirmedBy_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlConfirmedBy_TR.Name = "txtlConfirmedBy_TR"
        Me.txtlConfirmedBy_TR.Size = New System.Drawing.Size(80, 22)
        Me.txtlConfirmedBy_TR.TabIndex = 108
        Me.txtlConfirmedBy_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlApprovedBy_TR
        '
        Me.txtlApprovedBy_TR.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlApprovedBy_TR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlApprovedBy_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlApprovedBy_TR.Location = New System.Drawing.Point(371, 14)
        Me.txtlApprovedBy_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlApprovedBy_TR.Name = "txtlApprovedBy_TR"
        Me.txtlApprovedBy_TR.Size = New System.Drawing.Size(102, 22)
        Me.txtlApprovedBy_TR.TabIndex = 106
        Me.txtlApprovedBy_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtptWorkDate_TR
        '
        Me.dtptWorkDate_TR.AsciiOnly = True
        Me.dtptWorkDate_TR.BackColor = System.Drawing.SystemColors.Window
        Me.dtptWorkDate_TR.Culture = New System.Globalization.CultureInfo("")
        Me.dtptWorkDate_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtptWorkDate_TR.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.dtptWorkDate_TR.Location = New System.Drawing.Point(822, 44)
        Me.dtptWorkDate_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.dtptWorkDate_TR.Mask = "####/##/##"
        Me.dtptWorkDate_TR.Name = "dtptWorkDate_TR"
        Me.dtptWorkDate_TR.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.dtptWorkDate_TR.Size = New System.Drawing.Size(74, 21)
        Me.dtptWorkDate_TR.TabIndex = 4
        Me.dtptWorkDate_TR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dtptReportedDate_TR
        '
        Me.dtptReportedDate_TR.AsciiOnly = True
        Me.dtptReportedDate_TR.BackColor = System.Drawing.SystemColors.Window
        Me.dtptReportedDate_TR.Culture = New System.Globalization.CultureInfo("")
        Me.dtptReportedDate_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtptReportedDate_TR.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.dtptReportedDate_TR.Location = New System.Drawing.Point(638, 44)
        Me.dtptReportedDate_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.dtptReportedDate_TR.Mask = "####/##/##"
        Me.dtptReportedDate_TR.Name = "dtptReportedDate_TR"
        Me.dtptReportedDate_TR.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.dtptReportedDate_TR.Size = New System.Drawing.Size(74, 21)
        Me.dtptReportedDate_TR.TabIndex = 3
        Me.dtptReportedDate_TR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtlSMS_TR
        '
        Me.txtlSMS_TR.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlSMS_TR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlSMS_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlSMS_TR.Location = New System.Drawing.Point(330, 44)
        Me.txtlSMS_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlSMS_TR.Name = "txtlSMS_TR"
        Me.txtlSMS_TR.Size = New System.Drawing.Size(42, 22)
        Me.txtlSMS_TR.TabIndex = 114
        Me.txtlSMS_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlPIC_TR
        '
        Me.txtlPIC_TR.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlPIC_TR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlPIC_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlPIC_TR.Location = New System.Drawing.Point(266, 44)
        Me.txtlPIC_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlPIC_TR.Name = "txtlPIC_TR"
        Me.txtlPIC_TR.Size = New System.Drawing.Size(18, 22)
        Me.txtlPIC_TR.TabIndex = 113
        Me.txtlPIC_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlDept_TR
        '
        Me.txtlDept_TR.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlDept_TR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlDept_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlDept_TR.Location = New System.Drawing.Point(250, 44)
        Me.txtlDept_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlDept_TR.Name = "txtlDept_TR"
        Me.txtlDept_TR.Size = New System.Drawing.Size(18, 22)
        Me.txtlDept_TR.TabIndex = 112
        Me.txtlDept_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlItemCode_TR
        '
        Me.txtlItemCode_TR.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlItemCode_TR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlItemCode_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlItemCode_TR.Location = New System.Drawing.Point(176, 44)
        Me.txtlItemCode_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlItemCode_TR.Name = "txtlItemCode_TR"
        Me.txtlItemCode_TR.Size = New System.Drawing.Size(34, 22)
        Me.txtlItemCode_TR.TabIndex = 111
        Me.txtlItemCode_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblConfirmedBy_TR
        '
        Me.lblConfirmedBy_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfirmedBy_TR.Location = New System.Drawing.Point(500, 14)
        Me.lblConfirmedBy_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblConfirmedBy_TR.Name = "lblConfirmedBy_TR"
        Me.lblConfirmedBy_TR.Size = New System.Drawing.Size(120, 22)
        Me.lblConfirmedBy_TR.TabIndex = 109
        Me.lblConfirmedBy_TR.Text = "Confirmed(1st) by"
        Me.lblConfirmedBy_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblApprovedBy_TR
        '
        Me.lblApprovedBy_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApprovedBy_TR.Location = New System.Drawing.Point(292, 14)
        Me.lblApprovedBy_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblApprovedBy_TR.Name = "lblApprovedBy_TR"
        Me.lblApprovedBy_TR.Size = New System.Drawing.Size(78, 22)
        Me.lblApprovedBy_TR.TabIndex = 1
        Me.lblApprovedBy_TR.Text = "Approved by"
        Me.lblApprovedBy_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtlReportedBy_TR
        '
        Me.txtlReportedBy_TR.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtlReportedBy_TR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtlReportedBy_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlReportedBy_TR.Location = New System.Drawing.Point(90, 14)
        Me.txtlReportedBy_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.txtlReportedBy_TR.Name = "txtlReportedBy_TR"
        Me.txtlReportedBy_TR.Size = New System.Drawing.Size(170, 22)
        Me.txtlReportedBy_TR.TabIndex = 105
        Me.txtlReportedBy_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblItem_TR
        '
        Me.lblItem_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem_TR.Location = New System.Drawing.Point(10, 74)
        Me.lblItem_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblItem_TR.Name = "lblItem_TR"
        Me.lblItem_TR.Size = New System.Drawing.Size(78, 22)
        Me.lblItem_TR.TabIndex = 102
        Me.lblItem_TR.Text = "Item"
        Me.lblItem_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpWorkDate_TR
        '
        Me.dtpWorkDate_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpWorkDate_TR.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpWorkDate_TR.Location = New System.Drawing.Point(822, 44)
        Me.dtpWorkDate_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.dtpWorkDate_TR.Name = "dtpWorkDate_TR"
        Me.dtpWorkDate_TR.Size = New System.Drawing.Size(94, 21)
        Me.dtpWorkDate_TR.TabIndex = 4
        '
        'lblWorkDate_TR
        '
        Me.lblWorkDate_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorkDate_TR.Location = New System.Drawing.Point(732, 44)
        Me.lblWorkDate_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblWorkDate_TR.Name = "lblWorkDate_TR"
        Me.lblWorkDate_TR.Size = New System.Drawing.Size(88, 22)
        Me.lblWorkDate_TR.TabIndex = 100
        Me.lblWorkDate_TR.Text = "Work Date"
        Me.lblWorkDate_TR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpReportedDate_TR
        '
        Me.dtpReportedDate_TR.BackColor = System.Drawing.SystemColors.Control
        Me.dtpReportedDate_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpReportedDate_TR.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpReportedDate_TR.Location = New System.Drawing.Point(638, 44)
        Me.dtpReportedDate_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.dtpReportedDate_TR.Name = "dtpReportedDate_TR"
        Me.dtpReportedDate_TR.Size = New System.Drawing.Size(94, 21)
        Me.dtpReportedDate_TR.TabIndex = 3
        '
        'lblReportedDate_TR
        '
        Me.lblReportedDate_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportedDate_TR.Location = New System.Drawing.Point(502, 44)
        Me.lblReportedDate_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblReportedDate_TR.Name = "lblReportedDate_TR"
        Me.lblReportedDate_TR.Size = New System.Drawing.Size(136, 22)
        Me.lblReportedDate_TR.TabIndex = 98
        Me.lblReportedDate_TR.Text = "Reported Date"
        Me.lblReportedDate_TR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSMS_TR
        '
        Me.lblSMS_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMS_TR.Location = New System.Drawing.Point(282, 44)
        Me.lblSMS_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSMS_TR.Name = "lblSMS_TR"
        Me.lblSMS_TR.Size = New System.Drawing.Size(50, 22)
        Me.lblSMS_TR.TabIndex = 97
        Me.lblSMS_TR.Text = "SMS"
        Me.lblSMS_TR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPIC_TR
        '
        Me.lblPIC_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPIC_TR.Location = New System.Drawing.Point(212, 44)
        Me.lblPIC_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPIC_TR.Name = "lblPIC_TR"
        Me.lblPIC_TR.Size = New System.Drawing.Size(36, 22)
        Me.lblPIC_TR.TabIndex = 96
        Me.lblPIC_TR.Text = "PIC"
        Me.lblPIC_TR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCode_TR
        '
        Me.lblCode_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCode_TR.Location = New System.Drawing.Point(10, 44)
        Me.lblCode_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCode_TR.Name = "lblCode_TR"
        Me.lblCode_TR.Size = New System.Drawing.Size(78, 22)
        Me.lblCode_TR.TabIndex = 95
        Me.lblCode_TR.Text = "Code"
        Me.lblCode_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkConfirmedBy_TR
        '
        Me.chkConfirmedBy_TR.AutoSize = True
        Me.chkConfirmedBy_TR.BackColor = System.Drawing.Color.Transparent
        Me.chkConfirmedBy_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConfirmedBy_TR.Location = New System.Drawing.Point(482, 18)
        Me.chkConfirmedBy_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.chkConfirmedBy_TR.Name = "chkConfirmedBy_TR"
        Me.chkConfirmedBy_TR.Size = New System.Drawing.Size(15, 14)
        Me.chkConfirmedBy_TR.TabIndex = 2
        Me.chkConfirmedBy_TR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkConfirmedBy_TR.UseVisualStyleBackColor = False
        '
        'chkApprovedBy_TR
        '
        Me.chkApprovedBy_TR.AutoSize = True
        Me.chkApprovedBy_TR.BackColor = System.Drawing.Color.Transparent
        Me.chkApprovedBy_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkApprovedBy_TR.Location = New System.Drawing.Point(276, 18)
        Me.chkApprovedBy_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.chkApprovedBy_TR.Name = "chkApprovedBy_TR"
        Me.chkApprovedBy_TR.Size = New System.Drawing.Size(15, 14)
        Me.chkApprovedBy_TR.TabIndex = 93
        Me.chkApprovedBy_TR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkApprovedBy_TR.UseVisualStyleBackColor = False
        '
        'lblReportedBy_TR
        '
        Me.lblReportedBy_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportedBy_TR.Location = New System.Drawing.Point(10, 14)
        Me.lblReportedBy_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblReportedBy_TR.Name = "lblReportedBy_TR"
        Me.lblReportedBy_TR.Size = New System.Drawing.Size(78, 22)
        Me.lblReportedBy_TR.TabIndex = 92
        Me.lblReportedBy_TR.Text = "Reported by"
        Me.lblReportedBy_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCountermeasuresDisposal_TR
        '
        Me.txtCountermeasuresDisposal_TR.AcceptsReturn = True
        Me.txtCountermeasuresDisposal_TR.BackColor = System.Drawing.SystemColors.Window
        Me.txtCountermeasuresDisposal_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCountermeasuresDisposal_TR.Location = New System.Drawing.Point(14, 482)
        Me.txtCountermeasuresDisposal_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCountermeasuresDisposal_TR.Multiline = True
        Me.txtCountermeasuresDisposal_TR.Name = "txtCountermeasuresDisposal_TR"
        Me.txtCountermeasuresDisposal_TR.ReadOnly = True
        Me.txtCountermeasuresDisposal_TR.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCountermeasuresDisposal_TR.Size = New System.Drawing.Size(902, 82)
        Me.txtCountermeasuresDisposal_TR.TabIndex = 17
        '
        'lblCountermeasuresDisposal_TR
        '
        Me.lblCountermeasuresDisposal_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountermeasuresDisposal_TR.Location = New System.Drawing.Point(10, 462)
        Me.lblCountermeasuresDisposal_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCountermeasuresDisposal_TR.Name = "lblCountermeasuresDisposal_TR"
        Me.lblCountermeasuresDisposal_TR.Size = New System.Drawing.Size(212, 18)
        Me.lblCountermeasuresDisposal_TR.TabIndex = 90
        Me.lblCountermeasuresDisposal_TR.Text = "Countermeasures && Disposal"
        Me.lblCountermeasuresDisposal_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPresumedCause_TR
        '
        Me.txtPresumedCause_TR.AcceptsReturn = True
        Me.txtPresumedCause_TR.BackColor = System.Drawing.SystemColors.Window
        Me.txtPresumedCause_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPresumedCause_TR.Location = New System.Drawing.Point(14, 374)
        Me.txtPresumedCause_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPresumedCause_TR.Multiline = True
        Me.txtPresumedCause_TR.Name = "txtPresumedCause_TR"
        Me.txtPresumedCause_TR.ReadOnly = True
        Me.txtPresumedCause_TR.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPresumedCause_TR.Size = New System.Drawing.Size(902, 82)
        Me.txtPresumedCause_TR.TabIndex = 16
        '
        'lblPresumedCause_TR
        '
        Me.lblPresumedCause_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPresumedCause_TR.Location = New System.Drawing.Point(10, 354)
        Me.lblPresumedCause_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPresumedCause_TR.Name = "lblPresumedCause_TR"
        Me.lblPresumedCause_TR.Size = New System.Drawing.Size(138, 18)
        Me.lblPresumedCause_TR.TabIndex = 88
        Me.lblPresumedCause_TR.Text = "Presumed Cause"
        Me.lblPresumedCause_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCargoWorkDelayH_TR
        '
        Me.txtCargoWorkDelayH_TR.BackColor = System.Drawing.SystemColors.Window
        Me.txtCargoWorkDelayH_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCargoWorkDelayH_TR.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtCargoWorkDelayH_TR.Location = New System.Drawing.Point(820, 214)
        Me.txtCargoWorkDelayH_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCargoWorkDelayH_TR.MaxLength = 8
        Me.txtCargoWorkDelayH_TR.Name = "txtCargoWorkDelayH_TR"
        Me.txtCargoWorkDelayH_TR.ReadOnly = True
        Me.txtCargoWorkDelayH_TR.Size = New System.Drawing.Size(94, 21)
        Me.txtCargoWorkDelayH_TR.TabIndex = 14
        Me.txtCargoWorkDelayH_TR.Text = "0"
        Me.txtCargoWorkDelayH_TR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCargoWorkDelayH_TR.WordWrap = False
        '
        'lblCargoWorkDelayH_TR
        '
        Me.lblCargoWorkDelayH_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCargoWorkDelayH_TR.Location = New System.Drawing.Point(474, 214)
        Me.lblCargoWorkDelayH_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCargoWorkDelayH_TR.Name = "lblCargoWorkDelayH_TR"
        Me.lblCargoWorkDelayH_TR.Size = New System.Drawing.Size(346, 22)
        Me.lblCargoWorkDelayH_TR.TabIndex = 86
        Me.lblCargoWorkDelayH_TR.Text = "Cargo Work Delay Hours"
        Me.lblCargoWorkDelayH_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDeleyH_TR
        '
        Me.txtDeleyH_TR.BackColor = System.Drawing.SystemColors.Window
        Me.txtDeleyH_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeleyH_TR.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDeleyH_TR.Location = New System.Drawing.Point(820, 190)
        Me.txtDeleyH_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDeleyH_TR.MaxLength = 8
        Me.txtDeleyH_TR.Name = "txtDeleyH_TR"
        Me.txtDeleyH_TR.ReadOnly = True
        Me.txtDeleyH_TR.Size = New System.Drawing.Size(94, 21)
        Me.txtDeleyH_TR.TabIndex = 13
        Me.txtDeleyH_TR.Text = "0"
        Me.txtDeleyH_TR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDeleyH_TR.WordWrap = False
        '
        'lblDeleyH_TR
        '
        Me.lblDeleyH_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeleyH_TR.Location = New System.Drawing.Point(474, 190)
        Me.lblDeleyH_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDeleyH_TR.Name = "lblDeleyH_TR"
        Me.lblDeleyH_TR.Size = New System.Drawing.Size(346, 22)
        Me.lblDeleyH_TR.TabIndex = 84
        Me.lblDeleyH_TR.Text = "Deley Hours for Repair"
        Me.lblDeleyH_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSpeedReductionH_TR
        '
        Me.txtSpeedReductionH_TR.BackColor = System.Drawing.SystemColors.Window
        Me.txtSpeedReductionH_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpeedReductionH_TR.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSpeedReductionH_TR.Location = New System.Drawing.Point(820, 166)
        Me.txtSpeedReductionH_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSpeedReductionH_TR.MaxLength = 8
        Me.txtSpeedReductionH_TR.Name = "txtSpeedReductionH_TR"
        Me.txtSpeedReductionH_TR.ReadOnly = True
        Me.txtSpeedReductionH_TR.Size = New System.Drawing.Size(94, 21)
        Me.txtSpeedReductionH_TR.TabIndex = 12
        Me.txtSpeedReductionH_TR.Text = "0"
        Me.txtSpeedReductionH_TR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSpeedReductionH_TR.WordWrap = False
        '
        'lblSpeedReductionH_TR
        '
        Me.lblSpeedReductionH_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpeedReductionH_TR.Location = New System.Drawing.Point(474, 166)
        Me.lblSpeedReductionH_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSpeedReductionH_TR.Name = "lblSpeedReductionH_TR"
        Me.lblSpeedReductionH_TR.Size = New System.Drawing.Size(346, 22)
        Me.lblSpeedReductionH_TR.TabIndex = 82
        Me.lblSpeedReductionH_TR.Text = "M/E Speed Reduction Hours"
        Me.lblSpeedReductionH_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtStopH_TR
        '
        Me.txtStopH_TR.BackColor = System.Drawing.SystemColors.Window
        Me.txtStopH_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStopH_TR.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtStopH_TR.Location = New System.Drawing.Point(820, 142)
        Me.txtStopH_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtStopH_TR.MaxLength = 8
        Me.txtStopH_TR.Name = "txtStopH_TR"
        Me.txtStopH_TR.ReadOnly = True
        Me.txtStopH_TR.Size = New System.Drawing.Size(94, 21)
        Me.txtStopH_TR.TabIndex = 11
        Me.txtStopH_TR.Text = "0"
        Me.txtStopH_TR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtStopH_TR.WordWrap = False
        '
        'lblStopH_TR
        '
        Me.lblStopH_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStopH_TR.Location = New System.Drawing.Point(474, 142)
        Me.lblStopH_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblStopH_TR.Name = "lblStopH_TR"
        Me.lblStopH_TR.Size = New System.Drawing.Size(346, 22)
        Me.lblStopH_TR.TabIndex = 80
        Me.lblStopH_TR.Text = "M/E Stop Hours"
        Me.lblStopH_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEquipXXS2_TR
        '
        Me.lblEquipXXS2_TR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquipXXS2_TR.Location = New System.Drawing.Point(906, 126)
        Me.lblEquipXXS2_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblEquipXXS2_TR.Name = "lblEquipXXS2_TR"
        Me.lblEquipXXS2_TR.Size = New System.Drawing.Size(10, 14)
        Me.lblEquipXXS2_TR.TabIndex = 79
        Me.lblEquipXXS2_TR.Text = ")"
        Me.lblEquipXXS2_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtReason_TR
        '
        Me.txtReason_TR.BackColor = System.Drawing.SystemColors.Window
        Me.txtReason_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReason_TR.Location = New System.Drawing.Point(90, 190)
        Me.txtReason_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtReason_TR.MaxLength = 50
        Me.txtReason_TR.Name = "txtReason_TR"
        Me.txtReason_TR.ReadOnly = True
        Me.txtReason_TR.Size = New System.Drawing.Size(366, 21)
        Me.txtReason_TR.TabIndex = 9
        Me.txtReason_TR.WordWrap = False
        '
        'lblReason_TR
        '
        Me.lblReason_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReason_TR.Location = New System.Drawing.Point(10, 190)
        Me.lblReason_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblReason_TR.Name = "lblReason_TR"
        Me.lblReason_TR.Size = New System.Drawing.Size(78, 22)
        Me.lblReason_TR.TabIndex = 77
        Me.lblReason_TR.Text = "Reason"
        Me.lblReason_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOutLine_TR
        '
        Me.txtOutLine_TR.AcceptsReturn = True
        Me.txtOutLine_TR.BackColor = System.Drawing.SystemColors.Window
        Me.txtOutLine_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutLine_TR.Location = New System.Drawing.Point(14, 266)
        Me.txtOutLine_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtOutLine_TR.Multiline = True
        Me.txtOutLine_TR.Name = "txtOutLine_TR"
        Me.txtOutLine_TR.ReadOnly = True
        Me.txtOutLine_TR.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOutLine_TR.Size = New System.Drawing.Size(902, 82)
        Me.txtOutLine_TR.TabIndex = 15
        '
        'lblOutLine_TR
        '
        Me.lblOutLine_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutLine_TR.Location = New System.Drawing.Point(10, 246)
        Me.lblOutLine_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblOutLine_TR.Name = "lblOutLine_TR"
        Me.lblOutLine_TR.Size = New System.Drawing.Size(138, 18)
        Me.lblOutLine_TR.TabIndex = 75
        Me.lblOutLine_TR.Text = "Outline of Trouble"
        Me.lblOutLine_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMachineryName_TR
        '
        Me.txtMachineryName_TR.BackColor = System.Drawing.SystemColors.Window
        Me.txtMachineryName_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMachineryName_TR.Location = New System.Drawing.Point(90, 160)
        Me.txtMachineryName_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMachineryName_TR.MaxLength = 50
        Me.txtMachineryName_TR.Name = "txtMachineryName_TR"
        Me.txtMachineryName_TR.ReadOnly = True
        Me.txtMachineryName_TR.Size = New System.Drawing.Size(366, 21)
        Me.txtMachineryName_TR.TabIndex = 8
        Me.txtMachineryName_TR.WordWrap = False
        '
        'lblMachineryName_TR
        '
        Me.lblMachineryName_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMachineryName_TR.Location = New System.Drawing.Point(10, 154)
        Me.lblMachineryName_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMachineryName_TR.Name = "lblMachineryName_TR"
        Me.lblMachineryName_TR.Size = New System.Drawing.Size(78, 32)
        Me.lblMachineryName_TR.TabIndex = 69
        Me.lblMachineryName_TR.Text = "Machinery Name"
        Me.lblMachineryName_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPlace_TR
        '
        Me.txtPlace_TR.BackColor = System.Drawing.SystemColors.Window
        Me.txtPlace_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlace_TR.Location = New System.Drawing.Point(90, 130)
        Me.txtPlace_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPlace_TR.MaxLength = 50
        Me.txtPlace_TR.Name = "txtPlace_TR"
        Me.txtPlace_TR.ReadOnly = True
        Me.txtPlace_TR.Size = New System.Drawing.Size(366, 21)
        Me.txtPlace_TR.TabIndex = 7
        Me.txtPlace_TR.WordWrap = False
        '
        'lblPlace_TR
        '
        Me.lblPlace_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlace_TR.Location = New System.Drawing.Point(10, 130)
        Me.lblPlace_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPlace_TR.Name = "lblPlace_TR"
        Me.lblPlace_TR.Size = New System.Drawing.Size(78, 22)
        Me.lblPlace_TR.TabIndex = 67
        Me.lblPlace_TR.Text = "Place"
        Me.lblPlace_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalRunHEquip_TR
        '
        Me.lblTotalRunHEquip_TR.AutoEllipsis = True
        Me.lblTotalRunHEquip_TR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalRunHEquip_TR.Location = New System.Drawing.Point(482, 126)
        Me.lblTotalRunHEquip_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTotalRunHEquip_TR.Name = "lblTotalRunHEquip_TR"
        Me.lblTotalRunHEquip_TR.Size = New System.Drawing.Size(422, 14)
        Me.lblTotalRunHEquip_TR.TabIndex = 66
        Me.lblTotalRunHEquip_TR.Text = "Total Run Hrs"
        Me.lblTotalRunHEquip_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTotalRunHEquip_TR.UseMnemonic = False
        '
        'lblEquipXXS1_TR
        '
        Me.lblEquipXXS1_TR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEquipXXS1_TR.Location = New System.Drawing.Point(474, 126)
        Me.lblEquipXXS1_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblEquipXXS1_TR.Name = "lblEquipXXS1_TR"
        Me.lblEquipXXS1_TR.Size = New System.Drawing.Size(10, 14)
        Me.lblEquipXXS1_TR.TabIndex = 65
        Me.lblEquipXXS1_TR.Text = "("
        Me.lblEquipXXS1_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotalRunH_TR
        '
        Me.txtTotalRunH_TR.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalRunH_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalRunH_TR.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTotalRunH_TR.Location = New System.Drawing.Point(820, 102)
        Me.txtTotalRunH_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTotalRunH_TR.MaxLength = 10
        Me.txtTotalRunH_TR.Name = "txtTotalRunH_TR"
        Me.txtTotalRunH_TR.ReadOnly = True
        Me.txtTotalRunH_TR.Size = New System.Drawing.Size(94, 21)
        Me.txtTotalRunH_TR.TabIndex = 10
        Me.txtTotalRunH_TR.Text = "0"
        Me.txtTotalRunH_TR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalRunH_TR.WordWrap = False
        '
        'lblTotalRunH_TR
        '
        Me.lblTotalRunH_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalRunH_TR.Location = New System.Drawing.Point(474, 102)
        Me.lblTotalRunH_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTotalRunH_TR.Name = "lblTotalRunH_TR"
        Me.lblTotalRunH_TR.Size = New System.Drawing.Size(346, 22)
        Me.lblTotalRunH_TR.TabIndex = 63
        Me.lblTotalRunH_TR.Text = "Total Run Hrs"
        Me.lblTotalRunH_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVoyNo_TR
        '
        Me.txtVoyNo_TR.BackColor = System.Drawing.SystemColors.Window
        Me.txtVoyNo_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVoyNo_TR.Location = New System.Drawing.Point(304, 102)
        Me.txtVoyNo_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVoyNo_TR.MaxLength = 6
        Me.txtVoyNo_TR.Name = "txtVoyNo_TR"
        Me.txtVoyNo_TR.ReadOnly = True
        Me.txtVoyNo_TR.Size = New System.Drawing.Size(150, 21)
        Me.txtVoyNo_TR.TabIndex = 62
        Me.txtVoyNo_TR.WordWrap = False
        '
        'lblVoyNo_TR
        '
        Me.lblVoyNo_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoyNo_TR.Location = New System.Drawing.Point(240, 102)
        Me.lblVoyNo_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblVoyNo_TR.Name = "lblVoyNo_TR"
        Me.lblVoyNo_TR.Size = New System.Drawing.Size(62, 22)
        Me.lblVoyNo_TR.TabIndex = 61
        Me.lblVoyNo_TR.Text = "Voy. No."
        Me.lblVoyNo_TR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFileNo_TR
        '
        Me.txtFileNo_TR.BackColor = System.Drawing.SystemColors.Window
        Me.txtFileNo_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileNo_TR.Location = New System.Drawing.Point(90, 102)
        Me.txtFileNo_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtFileNo_TR.MaxLength = 50
        Me.txtFileNo_TR.Name = "txtFileNo_TR"
        Me.txtFileNo_TR.ReadOnly = True
        Me.txtFileNo_TR.Size = New System.Drawing.Size(150, 21)
        Me.txtFileNo_TR.TabIndex = 5
        Me.txtFileNo_TR.WordWrap = False
        '
        'lblFileNo_TR
        '
        Me.lblFileNo_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileNo_TR.Location = New System.Drawing.Point(10, 102)
        Me.lblFileNo_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFileNo_TR.Name = "lblFileNo_TR"
        Me.lblFileNo_TR.Size = New System.Drawing.Size(78, 22)
        Me.lblFileNo_TR.TabIndex = 59
        Me.lblFileNo_TR.Text = "File No."
        Me.lblFileNo_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TroubleTabP2
        '
        Me.TroubleTabP2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TroubleTabP2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TroubleTabP2.Controls.Add(Me.btnAttachment_SBS_TR)
        Me.TroubleTabP2.Controls.Add(Me.chkAttach_SBS_TR)
        Me.TroubleTabP2.Controls.Add(Me.chkAttach_HQS_TR)
        Me.TroubleTabP2.Controls.Add(Me.btnAttachment_HQS_TR)
        Me.TroubleTabP2.Controls.Add(Me.cmbNKWR_TR)
        Me.TroubleTabP2.Controls.Add(Me.dtptNextDueDate_TR)
        Me.TroubleTabP2.Controls.Add(Me.dtpNextDueDate_TR)
        Me.TroubleTabP2.Controls.Add(Me.lblShipsComment_TR)
        Me.TroubleTabP2.Controls.Add(Me.lblNextDueDate_TR)
        Me.TroubleTabP2.Controls.Add(Me.chkRepairbyShore_TR)
        Me.TroubleTabP2.Controls.Add(Me.chkRepairbyShipHand_TR)
        Me.TroubleTabP2.Controls.Add(Me.txtCompanyComment_TR)
        Me.TroubleTabP2.Controls.Add(Me.lblCompanyComment_TR)
        Me.TroubleTabP2.Controls.Add(Me.chkPR_TR)
        Me.TroubleTabP2.Controls.Add(Me.chkDR_TR)
        Me.TroubleTabP2.Controls.Add(Me.chkAllPC_TR)
        Me.TroubleTabP2.Controls.Add(Me.txtHandWorkingM_TR)
        Me.TroubleTabP2.Controls.Add(Me.lblHandWorkingM_TR)
        Me.TroubleTabP2.Controls.Add(Me.txtHandWorkingH_TR)
        Me.TroubleTabP2.Controls.Add(Me.lblHandWorkingH_TR)
        Me.TroubleTabP2.Controls.Add(Me.txtShipsComment_TR)
        Me.TroubleTabP2.Location = New System.Drawing.Point(4, 24)
        Me.TroubleTabP2.Margin = New System.Windows.Forms.Padding(2)
        Me.TroubleTabP2.Name = "TroubleTabP2"
        Me.TroubleTabP2.Size = New System.Drawing.Size(928, 582)
        Me.TroubleTabP2.TabIndex = 4
        Me.TroubleTabP2.Text = "Page2"
        '
        'btnAttachment_SBS_TR
        '
        Me.btnAttachment_SBS_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAttachment_SBS_TR.Location = New System.Drawing.Point(32, 122)
        Me.btnAttachment_SBS_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAttachment_SBS_TR.Name = "btnAttachment_SBS_TR"
        Me.btnAttachment_SBS_TR.Size = New System.Drawing.Size(160, 22)
        Me.btnAttachment_SBS_TR.TabIndex = 131
        Me.btnAttachment_SBS_TR.Text = "Ship's Attachment"
        Me.btnAttachment_SBS_TR.UseVisualStyleBackColor = True
        Me.btnAttachment_SBS_TR.Visible = False
        '
        'chkAttach_SBS_TR
        '
        Me.chkAttach_SBS_TR.AutoCheck = False
        Me.chkAttach_SBS_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAttach_SBS_TR.Location = New System.Drawing.Point(14, 124)
        Me.chkAttach_SBS_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.chkAttach_SBS_TR.Name = "chkAttach_SBS_TR"
        Me.chkAttach_SBS_TR.Size = New System.Drawing.Size(14, 18)
        Me.chkAttach_SBS_TR.TabIndex = 132
        Me.chkAttach_SBS_TR.TabStop = False
        Me.chkAttach_SBS_TR.UseVisualStyleBackColor = True
        '
        'chkAttach_HQS_TR
        '
        Me.chkAttach_HQS_TR.AutoCheck = False
        Me.chkAttach_HQS_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAttach_HQS_TR.Location = New System.Drawing.Point(14, 298)
        Me.chkAttach_HQS_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.chkAttach_HQS_TR.Name = "chkAttach_HQS_TR"
        Me.chkAttach_HQS_TR.Size = New System.Drawing.Size(14, 18)
        Me.chkAttach_HQS_TR.TabIndex = 130
        Me.chkAttach_HQS_TR.TabStop = False
        Me.chkAttach_HQS_TR.UseVisualStyleBackColor = True
        '
        'btnAttachment_HQS_TR
        '
        Me.btnAttachment_HQS_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAttachment_HQS_TR.Location = New System.Drawing.Point(32, 296)
        Me.btnAttachment_HQS_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAttachment_HQS_TR.Name = "btnAttachment_HQS_TR"
        Me.btnAttachment_HQS_TR.Size = New System.Drawing.Size(160, 22)
        Me.btnAttachment_HQS_TR.TabIndex = 129
        Me.btnAttachment_HQS_TR.Text = " Company's Attachment"
        Me.btnAttachment_HQS_TR.UseVisualStyleBackColor = True
        '
        'cmbNKWR_TR
        '
        Me.cmbNKWR_TR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNKWR_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNKWR_TR.FormattingEnabled = True
        Me.cmbNKWR_TR.Location = New System.Drawing.Point(250, 12)
        Me.cmbNKWR_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbNKWR_TR.Name = "cmbNKWR_TR"
        Me.cmbNKWR_TR.Size = New System.Drawing.Size(174, 23)
        Me.cmbNKWR_TR.TabIndex = 128
        '
        'dtptNextDueDate_TR
        '
        Me.dtptNextDueDate_TR.AsciiOnly = True
        Me.dtptNextDueDate_TR.BackColor = System.Drawing.SystemColors.Window
        Me.dtptNextDueDate_TR.Culture = New System.Globalization.CultureInfo("")
        Me.dtptNextDueDate_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtptNextDueDate_TR.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.dtptNextDueDate_TR.Location = New System.Drawing.Point(450, 182)
        Me.dtptNextDueDate_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.dtptNextDueDate_TR.Mask = "####/##/##"
        Me.dtptNextDueDate_TR.Name = "dtptNextDueDate_TR"
        Me.dtptNextDueDate_TR.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.dtptNextDueDate_TR.Size = New System.Drawing.Size(74, 21)
        Me.dtptNextDueDate_TR.TabIndex = 4
        Me.dtptNextDueDate_TR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dtpNextDueDate_TR
        '
        Me.dtpNextDueDate_TR.BackColor = System.Drawing.SystemColors.Control
        Me.dtpNextDueDate_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpNextDueDate_TR.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNextDueDate_TR.Location = New System.Drawing.Point(450, 182)
        Me.dtpNextDueDate_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.dtpNextDueDate_TR.Name = "dtpNextDueDate_TR"
        Me.dtpNextDueDate_TR.Size = New System.Drawing.Size(94, 21)
        Me.dtpNextDueDate_TR.TabIndex = 4
        '
        'lblShipsComment_TR
        '
        Me.lblShipsComment_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShipsComment_TR.Location = New System.Drawing.Point(10, 16)
        Me.lblShipsComment_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblShipsComment_TR.Name = "lblShipsComment_TR"
        Me.lblShipsComment_TR.Size = New System.Drawing.Size(234, 18)
        Me.lblShipsComment_TR.TabIndex = 64
        Me.lblShipsComment_TR.Text = "Ship's Comments && Desired Articles"
        Me.lblShipsComment_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNextDueDate_TR
        '
        Me.lblNextDueDate_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNextDueDate_TR.Location = New System.Drawing.Point(358, 184)
        Me.lblNextDueDate_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblNextDueDate_TR.Name = "lblNextDueDate_TR"
        Me.lblNextDueDate_TR.Size = New System.Drawing.Size(88, 14)
        Me.lblNextDueDate_TR.TabIndex = 62
        Me.lblNextDueDate_TR.Text = "Next Due Date"
        Me.lblNextDueDate_TR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkRepairbyShore_TR
        '
        Me.chkRepairbyShore_TR.AutoSize = True
        Me.chkRepairbyShore_TR.BackColor = System.Drawing.Color.Transparent
        Me.chkRepairbyShore_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRepairbyShore_TR.Location = New System.Drawing.Point(610, 156)
        Me.chkRepairbyShore_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.chkRepairbyShore_TR.Name = "chkRepairbyShore_TR"
        Me.chkRepairbyShore_TR.Size = New System.Drawing.Size(116, 19)
        Me.chkRepairbyShore_TR.TabIndex = 6
        Me.chkRepairbyShore_TR.Text = "Repair by Shore"
        Me.chkRepairbyShore_TR.UseVisualStyleBackColor = False
        '
        'chkRepairbyShipHand_TR
        '
        Me.chkRepairbyShipHand_TR.AutoSize = True
        Me.chkRepairbyShipHand_TR.BackColor = System.Drawing.Color.Transparent
        Me.chkRepairbyShipHand_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRepairbyShipHand_TR.Location = New System.Drawing.Point(610, 130)
        Me.chkRepairbyShipHand_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.chkRepairbyShipHand_TR.Name = "chkRepairbyShipHand_TR"
        Me.chkRepairbyShipHand_TR.Size = New System.Drawing.Size(149, 19)
        Me.chkRepairbyShipHand_TR.TabIndex = 5
        Me.chkRepairbyShipHand_TR.Text = "Repair by Ship's Hand"
        Me.chkRepairbyShipHand_TR.UseVisualStyleBackColor = False
        '
        'txtCompanyComment_TR
        '
        Me.txtCompanyComment_TR.AcceptsReturn = True
        Me.txtCompanyComment_TR.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyComment_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyComment_TR.Location = New System.Drawing.Point(14, 212)
        Me.txtCompanyComment_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCompanyComment_TR.Multiline = True
        Me.txtCompanyComment_TR.Name = "txtCompanyComment_TR"
        Me.txtCompanyComment_TR.ReadOnly = True
        Me.txtCompanyComment_TR.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCompanyComment_TR.Size = New System.Drawing.Size(902, 82)
        Me.txtCompanyComment_TR.TabIndex = 10
        '
        'lblCompanyComment_TR
        '
        Me.lblCompanyComment_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyComment_TR.Location = New System.Drawing.Point(10, 190)
        Me.lblCompanyComment_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCompanyComment_TR.Name = "lblCompanyComment_TR"
        Me.lblCompanyComment_TR.Size = New System.Drawing.Size(212, 18)
        Me.lblCompanyComment_TR.TabIndex = 58
        Me.lblCompanyComment_TR.Text = "Company's Comments"
        Me.lblCompanyComment_TR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_TR
        '
        Me.chkPR_TR.AutoSize = True
        Me.chkPR_TR.BackColor = System.Drawing.Color.Transparent
        Me.chkPR_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPR_TR.Location = New System.Drawing.Point(778, 182)
        Me.chkPR_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.chkPR_TR.Name = "chkPR_TR"
        Me.chkPR_TR.Size = New System.Drawing.Size(131, 19)
        Me.chkPR_TR.TabIndex = 9
        Me.chkPR_TR.Text = "Pending for Repair"
        Me.chkPR_TR.UseVisualStyleBackColor = False
        '
        'chkDR_TR
        '
        Me.chkDR_TR.AutoSize = True
        Me.chkDR_TR.BackColor = System.Drawing.Color.Transparent
        Me.chkDR_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDR_TR.Location = New System.Drawing.Point(778, 156)
        Me.chkDR_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.chkDR_TR.Name = "chkDR_TR"
        Me.chkDR_TR.Size = New System.Drawing.Size(112, 19)
        Me.chkDR_TR.TabIndex = 8
        Me.chkDR_TR.Text = "Docking Repair"
        Me.chkDR_TR.UseVisualStyleBackColor = False
        '
        'chkAllPC_TR
        '
        Me.chkAllPC_TR.AutoSize = True
        Me.chkAllPC_TR.BackColor = System.Drawing.Color.Transparent
        Me.chkAllPC_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAllPC_TR.Location = New System.Drawing.Point(778, 130)
        Me.chkAllPC_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.chkAllPC_TR.Name = "chkAllPC_TR"
        Me.chkAllPC_TR.Size = New System.Drawing.Size(136, 19)
        Me.chkAllPC_TR.TabIndex = 7
        Me.chkAllPC_TR.Text = "All Pending Cleared"
        Me.chkAllPC_TR.UseVisualStyleBackColor = False
        '
        'txtHandWorkingM_TR
        '
        Me.txtHandWorkingM_TR.BackColor = System.Drawing.SystemColors.Window
        Me.txtHandWorkingM_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHandWorkingM_TR.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHandWorkingM_TR.Location = New System.Drawing.Point(450, 154)
        Me.txtHandWorkingM_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHandWorkingM_TR.MaxLength = 3
        Me.txtHandWorkingM_TR.Name = "txtHandWorkingM_TR"
        Me.txtHandWorkingM_TR.ReadOnly = True
        Me.txtHandWorkingM_TR.Size = New System.Drawing.Size(50, 21)
        Me.txtHandWorkingM_TR.TabIndex = 3
        Me.txtHandWorkingM_TR.Text = "0"
        Me.txtHandWorkingM_TR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtHandWorkingM_TR.WordWrap = False
        '
        'lblHandWorkingM_TR
        '
        Me.lblHandWorkingM_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHandWorkingM_TR.Location = New System.Drawing.Point(246, 156)
        Me.lblHandWorkingM_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHandWorkingM_TR.Name = "lblHandWorkingM_TR"
        Me.lblHandWorkingM_TR.Size = New System.Drawing.Size(202, 18)
        Me.lblHandWorkingM_TR.TabIndex = 53
        Me.lblHandWorkingM_TR.Text = "Ship's Hand Nos Working Member"
        Me.lblHandWorkingM_TR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHandWorkingH_TR
        '
        Me.txtHandWorkingH_TR.BackColor = System.Drawing.SystemColors.Window
        Me.txtHandWorkingH_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHandWorkingH_TR.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHandWorkingH_TR.Location = New System.Drawing.Point(450, 128)
        Me.txtHandWorkingH_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHandWorkingH_TR.MaxLength = 8
        Me.txtHandWorkingH_TR.Name = "txtHandWorkingH_TR"
        Me.txtHandWorkingH_TR.ReadOnly = True
        Me.txtHandWorkingH_TR.Size = New System.Drawing.Size(50, 21)
        Me.txtHandWorkingH_TR.TabIndex = 2
        Me.txtHandWorkingH_TR.Text = "0"
        Me.txtHandWorkingH_TR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtHandWorkingH_TR.WordWrap = False
        '
        'lblHandWorkingH_TR
        '
        Me.lblHandWorkingH_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHandWorkingH_TR.Location = New System.Drawing.Point(282, 130)
        Me.lblHandWorkingH_TR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHandWorkingH_TR.Name = "lblHandWorkingH_TR"
        Me.lblHandWorkingH_TR.Size = New System.Drawing.Size(166, 16)
        Me.lblHandWorkingH_TR.TabIndex = 51
        Me.lblHandWorkingH_TR.Text = "Ship's Hand Working Hours"
        Me.lblHandWorkingH_TR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtShipsComment_TR
        '
        Me.txtShipsComment_TR.AcceptsReturn = True
        Me.txtShipsComment_TR.BackColor = System.Drawing.SystemColors.Window
        Me.txtShipsComment_TR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShipsComment_TR.Location = New System.Drawing.Point(14, 38)
        Me.txtShipsComment_TR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtShipsComment_TR.Multiline = True
        Me.txtShipsComment_TR.Name = "txtShipsComment_TR"
        Me.txtShipsComment_TR.ReadOnly = True
        Me.txtShipsComment_TR.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtShipsComment_TR.Size = New System.Drawing.Size(902, 82)
        Me.txtShipsComment_TR.TabIndex = 1
        '
        'TroubleTabP3
        '
        Me.TroubleTabP3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TroubleTabP3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TroubleTabP3.Controls.Add(Me.sprCSP_TR)
        Me.TroubleTabP3.Controls.Add(Me.btnInpCsmP_TR)
        Me.TroubleTabP3.Controls.Add(Me.lbldWorkDate_TR3)
        Me.TroubleTabP3.Controls.Add(Me.txtlItem_TR3)
        Me.TroubleTabP3.Controls.Add(Me.txtlSMS_TR3)
        Me.TroubleTabP3.Controls.Add(Me.txtlPIC_TR3)
        Me.TroubleTabP3.Controls.Add(Me.txtlDept_TR3)
        Me.TroubleTabP3.Controls.Add(Me.txtlItemCode_TR3)
        Me.TroubleTabP3.Controls.Add(Me.txtlEquipCode_TR3)
        Me.TroubleTabP3.Controls.Add(Me.lblCsmSpareParts_TR)
        Me.TroubleTabP3.Controls.Add(Me.lbldReportedDate_TR3)
        Me.TroubleTabP3.Controls.Add(Me.txtlReportedBy_TR3)
        Me.TroubleTabP3.Controls.Add(Me.lblItem_TR3)
        Me.TroubleTabP3.Controls.Add(Me.lblWorkDate_TR3)
        Me.TroubleTabP3.Controls.Add(Me.lblReportedDate_TR3)
        Me.TroubleTabP3.Controls.Add(Me.lblSMS_TR3)
        Me.TroubleTabP3.Controls.Add(Me.lblPIC_TR3)
        Me.TroubleTabP3.Controls.Add(Me.lblCode_TR3)
        Me.TroubleTabP3.Controls.Add(Me.lblReportedBy_TR3)
        Me.TroubleTabP3.Location = New System.Drawing.Point(4, 24)
        Me.TroubleTabP3.Margin = New System.Windows.Forms.Padding(2)
        Me.TroubleTabP3.Name = "TroubleTabP3"
        Me.TroubleTabP3.Size = New System.Drawing.Size(928, 582)
        Me.TroubleTabP3.TabIndex = 5
        Me.TroubleTabP3.Text = "Page3"
        '
        'sprCSP_TR
        '
        Me.sprCSP_TR.AccessibleDescription = "sprCSP_TR, Sheet1, Row 0, Column 0, XXXXXXX"
        Me.sprCSP_TR.AllowUndo = False
        Me.sprCSP_TR.AllowUserZoom = False
        Me.sprCSP_TR.AutoClipboard = False
        Me.sprCSP_TR.BackColor = System.Drawing.Color.Transparent
        Me.sprCSP_TR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.sprCSP_TR.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.AsRequired
        Me.sprCSP_TR.FocusRenderer = FocusIndicatorRenderer1
    End Sub

End Class
