Partial Class frmWorkRep
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim DefaultFocusIndicatorRenderer7 As FarPoint.Win.Spread.DefaultFocusIndicatorRenderer = New FarPoint.Win.Spread.DefaultFocusIndicatorRenderer()
        Dim DefaultScrollBarRenderer7 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
        Dim DefaultScrollBarRenderer8 As FarPoint.Win.Spread.DefaultScrollBarRenderer = New FarPoint.Win.Spread.DefaultScrollBarRenderer()
        Dim DateTimeCellType23 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources1 As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWorkRep))
        Dim DateTimeCellType24 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType21 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim DateTimeCellType25 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim DateTimeCellType26 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType22 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim GeneralCellType7 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim TextCellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType32 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim GeneralCellType8 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType9 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim GeneralCellType10 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim TextCellType33 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim GeneralCellType11 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Me.lblVoyNo_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblVoyNo_PS.Name = "lblVoyNo_PS"
        Me.lblVoyNo_PS.Size = New System.Drawing.Size(62, 22)
        Me.lblVoyNo_PS.TabIndex = 109
        Me.lblVoyNo_PS.Text = "Voy. No."
        Me.lblVoyNo_PS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFileNo_PS
        '
        Me.txtFileNo_PS.BackColor = System.Drawing.SystemColors.Window
        Me.txtFileNo_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileNo_PS.Location = New System.Drawing.Point(90, 102)
        Me.txtFileNo_PS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtFileNo_PS.MaxLength = 50
        Me.txtFileNo_PS.Name = "txtFileNo_PS"
        Me.txtFileNo_PS.ReadOnly = True
        Me.txtFileNo_PS.Size = New System.Drawing.Size(150, 21)
        Me.txtFileNo_PS.TabIndex = 3
        Me.txtFileNo_PS.WordWrap = False
        '
        'lblFileNo_PS
        '
        Me.lblFileNo_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileNo_PS.Location = New System.Drawing.Point(10, 102)
        Me.lblFileNo_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFileNo_PS.Name = "lblFileNo_PS"
        Me.lblFileNo_PS.Size = New System.Drawing.Size(78, 22)
        Me.lblFileNo_PS.TabIndex = 107
        Me.lblFileNo_PS.Text = "File No."
        Me.lblFileNo_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblItem_PS
        '
        Me.lblItem_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem_PS.Location = New System.Drawing.Point(10, 74)
        Me.lblItem_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblItem_PS.Name = "lblItem_PS"
        Me.lblItem_PS.Size = New System.Drawing.Size(78, 22)
        Me.lblItem_PS.TabIndex = 106
        Me.lblItem_PS.Text = "Item"
        Me.lblItem_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpReportedDate_PS
        '
        Me.dtpReportedDate_PS.BackColor = System.Drawing.SystemColors.Control
        Me.dtpReportedDate_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpReportedDate_PS.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpReportedDate_PS.Location = New System.Drawing.Point(638, 44)
        Me.dtpReportedDate_PS.Margin = New System.Windows.Forms.Padding(2)
        Me.dtpReportedDate_PS.Name = "dtpReportedDate_PS"
        Me.dtpReportedDate_PS.Size = New System.Drawing.Size(94, 21)
        Me.dtpReportedDate_PS.TabIndex = 3
        '
        'lblReportedDate_PS
        '
        Me.lblReportedDate_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportedDate_PS.Location = New System.Drawing.Point(502, 44)
        Me.lblReportedDate_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblReportedDate_PS.Name = "lblReportedDate_PS"
        Me.lblReportedDate_PS.Size = New System.Drawing.Size(136, 22)
        Me.lblReportedDate_PS.TabIndex = 102
        Me.lblReportedDate_PS.Text = "Reported Date"
        Me.lblReportedDate_PS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSMS_PS
        '
        Me.lblSMS_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMS_PS.Location = New System.Drawing.Point(282, 44)
        Me.lblSMS_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSMS_PS.Name = "lblSMS_PS"
        Me.lblSMS_PS.Size = New System.Drawing.Size(50, 22)
        Me.lblSMS_PS.TabIndex = 101
        Me.lblSMS_PS.Text = "SMS"
        Me.lblSMS_PS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPIC_PS
        '
        Me.lblPIC_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPIC_PS.Location = New System.Drawing.Point(212, 44)
        Me.lblPIC_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPIC_PS.Name = "lblPIC_PS"
        Me.lblPIC_PS.Size = New System.Drawing.Size(36, 22)
        Me.lblPIC_PS.TabIndex = 100
        Me.lblPIC_PS.Text = "PIC"
        Me.lblPIC_PS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCode_PS
        '
        Me.lblCode_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCode_PS.Location = New System.Drawing.Point(10, 44)
        Me.lblCode_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCode_PS.Name = "lblCode_PS"
        Me.lblCode_PS.Size = New System.Drawing.Size(78, 22)
        Me.lblCode_PS.TabIndex = 99
        Me.lblCode_PS.Text = "Code"
        Me.lblCode_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkConfirmedBy_PS
        '
        Me.chkConfirmedBy_PS.AutoSize = True
        Me.chkConfirmedBy_PS.BackColor = System.Drawing.Color.Transparent
        Me.chkConfirmedBy_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConfirmedBy_PS.Location = New System.Drawing.Point(485, 18)
        Me.chkConfirmedBy_PS.Margin = New System.Windows.Forms.Padding(2)
        Me.chkConfirmedBy_PS.Name = "chkConfirmedBy_PS"
        Me.chkConfirmedBy_PS.Size = New System.Drawing.Size(15, 14)
        Me.chkConfirmedBy_PS.TabIndex = 2
        Me.chkConfirmedBy_PS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkConfirmedBy_PS.UseVisualStyleBackColor = False
        '
        'chkApprovedBy_PS
        '
        Me.chkApprovedBy_PS.AutoSize = True
        Me.chkApprovedBy_PS.BackColor = System.Drawing.Color.Transparent
        Me.chkApprovedBy_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkApprovedBy_PS.Location = New System.Drawing.Point(271, 18)
        Me.chkApprovedBy_PS.Margin = New System.Windows.Forms.Padding(2)
        Me.chkApprovedBy_PS.Name = "chkApprovedBy_PS"
        Me.chkApprovedBy_PS.Size = New System.Drawing.Size(15, 14)
        Me.chkApprovedBy_PS.TabIndex = 1
        Me.chkApprovedBy_PS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkApprovedBy_PS.UseVisualStyleBackColor = False
        '
        'lblReportedBy_PS
        '
        Me.lblReportedBy_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportedBy_PS.Location = New System.Drawing.Point(10, 14)
        Me.lblReportedBy_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblReportedBy_PS.Name = "lblReportedBy_PS"
        Me.lblReportedBy_PS.Size = New System.Drawing.Size(78, 22)
        Me.lblReportedBy_PS.TabIndex = 96
        Me.lblReportedBy_PS.Text = "Reported by"
        Me.lblReportedBy_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtplOrgDueDate_PS
        '
        Me.dtplOrgDueDate_PS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dtplOrgDueDate_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtplOrgDueDate_PS.Location = New System.Drawing.Point(574, 142)
        Me.dtplOrgDueDate_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.dtplOrgDueDate_PS.Name = "dtplOrgDueDate_PS"
        Me.dtplOrgDueDate_PS.Size = New System.Drawing.Size(92, 22)
        Me.dtplOrgDueDate_PS.TabIndex = 94
        Me.dtplOrgDueDate_PS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCompanyComment_PS
        '
        Me.txtCompanyComment_PS.AcceptsReturn = True
        Me.txtCompanyComment_PS.BackColor = System.Drawing.SystemColors.Window
        Me.txtCompanyComment_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyComment_PS.Location = New System.Drawing.Point(14, 362)
        Me.txtCompanyComment_PS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCompanyComment_PS.Multiline = True
        Me.txtCompanyComment_PS.Name = "txtCompanyComment_PS"
        Me.txtCompanyComment_PS.ReadOnly = True
        Me.txtCompanyComment_PS.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCompanyComment_PS.Size = New System.Drawing.Size(902, 82)
        Me.txtCompanyComment_PS.TabIndex = 8
        '
        'lblCompanyComment_PS
        '
        Me.lblCompanyComment_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyComment_PS.Location = New System.Drawing.Point(10, 342)
        Me.lblCompanyComment_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCompanyComment_PS.Name = "lblCompanyComment_PS"
        Me.lblCompanyComment_PS.Size = New System.Drawing.Size(212, 18)
        Me.lblCompanyComment_PS.TabIndex = 72
        Me.lblCompanyComment_PS.Text = "Company's Comments"
        Me.lblCompanyComment_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpPostDate_PS
        '
        Me.dtpPostDate_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpPostDate_PS.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPostDate_PS.Location = New System.Drawing.Point(822, 142)
        Me.dtpPostDate_PS.Margin = New System.Windows.Forms.Padding(2)
        Me.dtpPostDate_PS.Name = "dtpPostDate_PS"
        Me.dtpPostDate_PS.Size = New System.Drawing.Size(94, 21)
        Me.dtpPostDate_PS.TabIndex = 6
        Me.dtpPostDate_PS.Value = New Date(2010, 12, 31, 0, 0, 0, 0)
        '
        'lblPostDate_PS
        '
        Me.lblPostDate_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPostDate_PS.Location = New System.Drawing.Point(682, 142)
        Me.lblPostDate_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPostDate_PS.Name = "lblPostDate_PS"
        Me.lblPostDate_PS.Size = New System.Drawing.Size(138, 22)
        Me.lblPostDate_PS.TabIndex = 70
        Me.lblPostDate_PS.Text = "Postpone"
        Me.lblPostDate_PS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtShipsComment_PS
        '
        Me.txtShipsComment_PS.AcceptsReturn = True
        Me.txtShipsComment_PS.BackColor = System.Drawing.SystemColors.Window
        Me.txtShipsComment_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShipsComment_PS.Location = New System.Drawing.Point(14, 228)
        Me.txtShipsComment_PS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtShipsComment_PS.Multiline = True
        Me.txtShipsComment_PS.Name = "txtShipsComment_PS"
        Me.txtShipsComment_PS.ReadOnly = True
        Me.txtShipsComment_PS.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtShipsComment_PS.Size = New System.Drawing.Size(902, 82)
        Me.txtShipsComment_PS.TabIndex = 7
        '
        'lblShipsComment_PS
        '
        Me.lblShipsComment_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShipsComment_PS.Location = New System.Drawing.Point(10, 208)
        Me.lblShipsComment_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblShipsComment_PS.Name = "lblShipsComment_PS"
        Me.lblShipsComment_PS.Size = New System.Drawing.Size(230, 18)
        Me.lblShipsComment_PS.TabIndex = 68
        Me.lblShipsComment_PS.Text = "Ship's Comments && Desired Articles"
        Me.lblShipsComment_PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOrgDueDate_PS
        '
        Me.lblOrgDueDate_PS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrgDueDate_PS.Location = New System.Drawing.Point(422, 142)
        Me.lblOrgDueDate_PS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblOrgDueDate_PS.Name = "lblOrgDueDate_PS"
        Me.lblOrgDueDate_PS.Size = New System.Drawing.Size(150, 22)
        Me.lblOrgDueDate_PS.TabIndex = 55
        Me.lblOrgDueDate_PS.Text = "Original Due Date"
        Me.lblOrgDueDate_PS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TroubleTabP2_2
        '
        Me.TroubleTabP2_2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TroubleTabP2_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TroubleTabP2_2.Controls.Add(Me.TableLayoutPanel1)
        Me.TroubleTabP2_2.Location = New System.Drawing.Point(4, 24)
        Me.TroubleTabP2_2.Margin = New System.Windows.Forms.Padding(2)
        Me.TroubleTabP2_2.Name = "TroubleTabP2_2"
        Me.TroubleTabP2_2.Size = New System.Drawing.Size(928, 582)
        Me.TroubleTabP2_2.TabIndex = 7
        Me.TroubleTabP2_2.Text = "Page2"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.sprCSP_TR2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(924, 578)
        Me.TableLayoutPanel1.TabIndex = 156
        '
        'sprCSP_TR2
        '
        Me.sprCSP_TR2.AccessibleDescription = "sprCSP_TR2, Sheet1, Row 0, Column 0, "
        Me.sprCSP_TR2.AllowUndo = False
        Me.sprCSP_TR2.AllowUserZoom = False
        Me.sprCSP_TR2.BackColor = System.Drawing.Color.Transparent
        Me.sprCSP_TR2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.sprCSP_TR2.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.sprCSP_TR2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprCSP_TR2.FocusRenderer = DefaultFocusIndicatorRenderer7
        Me.sprCSP_TR2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.sprCSP_TR2.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprCSP_TR2.HorizontalScrollBar.Name = ""
        Me.sprCSP_TR2.HorizontalScrollBar.Renderer = DefaultScrollBarRenderer7
        Me.sprCSP_TR2.HorizontalScrollBar.TabIndex = 30
        Me.sprCSP_TR2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprCSP_TR2.Location = New System.Drawing.Point(2, 2)
        Me.sprCSP_TR2.Margin = New System.Windows.Forms.Padding(2)
        Me.sprCSP_TR2.Name = "sprCSP_TR2"
        Me.sprCSP_TR2.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.sprCSP_TR2.SelectionBlockOptions = CType((FarPoint.Win.Spread.SelectionBlockOptions.Cells Or FarPoint.Win.Spread.SelectionBlockOptions.Rows), FarPoint.Win.Spread.SelectionBlockOptions)
        Me.sprCSP_TR2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCSP_TR_Sheet2})
        Me.sprCSP_TR2.Size = New System.Drawing.Size(920, 474)
        Me.sprCSP_TR2.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Classic
        Me.sprCSP_TR2.TabIndex = 143
        Me.sprCSP_TR2.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Never
        Me.sprCSP_TR2.TitleInfo.BackColor = System.Drawing.Color.White
        Me.sprCSP_TR2.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprCSP_TR2.VerticalScrollBar.Name = ""
        Me.sprCSP_TR2.VerticalScrollBar.Renderer = DefaultScrollBarRenderer8
        Me.sprCSP_TR2.VerticalScrollBar.TabIndex = 31
        Me.sprCSP_TR2.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprCSP_TR2.SetViewportLeftColumn(0, 0, 4)
        Me.sprCSP_TR2.SetActiveViewport(0, 0, -1)
        '
        'sprCSP_TR_Sheet2
        '
        Me.sprCSP_TR_Sheet2.Reset()
        Me.sprCSP_TR_Sheet2.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprCSP_TR_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCSP_TR_Sheet2.ColumnCount = 8
        Me.sprCSP_TR_Sheet2.ColumnHeader.RowCount = 3
        Me.sprCSP_TR_Sheet2.RowCount = 1
        Me.sprCSP_TR_Sheet2.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin1", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Gray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, False, False, True, False, True, "HeaderDefault", "ColumnFooterEnhanced", "HeaderDefault", "DataAreaDefault", "HeaderDefault")
        Me.sprCSP_TR_Sheet2.AlternatingRows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCSP_TR_Sheet2.AlternatingRows.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 0).BackColor = System.Drawing.Color.White
        DateTimeCellType23.Calendar = CType(resources1.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType23.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType23.DateDefault = New Date(2024, 9, 20, 10, 13, 47, 0)
        DateTimeCellType23.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType23.Static = True
        DateTimeCellType23.TimeDefault = New Date(2024, 9, 20, 10, 13, 47, 0)
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 0).CellType = DateTimeCellType23
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 0).Locked = False
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        DateTimeCellType24.Calendar = CType(resources1.GetObject("DateTimeCellType2.Calendar"), System.Globalization.Calendar)
        DateTimeCellType24.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType24.DateDefault = New Date(2024, 9, 20, 10, 13, 56, 0)
        DateTimeCellType24.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType24.Static = True
        DateTimeCellType24.TimeDefault = New Date(2024, 9, 20, 10, 13, 56, 0)
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 1).CellType = DateTimeCellType24
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 1).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType29.MaxLength = 1000
        TextCellType29.Multiline = True
        TextCellType29.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        TextCellType29.StringTrim = System.Drawing.StringTrimming.Word
        TextCellType29.WordWrap = True
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 2).CellType = TextCellType29
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 2).NoteStyle = FarPoint.Win.Spread.NoteStyle.PopupStickyNote
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 3).CellPadding.Bottom = 20
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 3).CellPadding.Left = 3
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 3).CellPadding.Right = 3
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 3).CellPadding.Top = 20
        ButtonCellType21.ButtonColor = System.Drawing.Color.White
        ButtonCellType21.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType21.LightColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        ButtonCellType21.Picture = CType(resources1.GetObject("ButtonCellType1.Picture"), System.Drawing.Image)
        ButtonCellType21.PictureDown = CType(resources1.GetObject("ButtonCellType1.PictureDown"), System.Drawing.Image)
        ButtonCellType21.ShadowSize = 2
        ButtonCellType21.TextAlign = FarPoint.Win.ButtonTextAlign.TextTopPictureBottom
        ButtonCellType21.UseVisualStyleBackColor = False
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 3).CellType = ButtonCellType21
        DateTimeCellType25.Calendar = CType(resources1.GetObject("DateTimeCellType3.Calendar"), System.Globalization.Calendar)
        DateTimeCellType25.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType25.DateDefault = New Date(2024, 9, 20, 10, 14, 7, 0)
        DateTimeCellType25.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType25.Static = True
        DateTimeCellType25.TimeDefault = New Date(2024, 9, 20, 10, 14, 7, 0)
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 4).CellType = DateTimeCellType25
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 4).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        DateTimeCellType26.Calendar = CType(resources1.GetObject("DateTimeCellType4.Calendar"), System.Globalization.Calendar)
        DateTimeCellType26.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType26.DateDefault = New Date(2024, 9, 20, 10, 14, 17, 0)
        DateTimeCellType26.MaximumTime = System.TimeSpan.Parse("23:59:59.9999999")
        DateTimeCellType26.Static = True
        DateTimeCellType26.TimeDefault = New Date(2024, 9, 20, 10, 14, 17, 0)
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 5).CellType = DateTimeCellType26
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 5).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType30.MaxLength = 1000
        TextCellType30.Multiline = True
        TextCellType30.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        TextCellType30.WordWrap = True
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 6).CellType = TextCellType30
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 7).CellPadding.Bottom = 20
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 7).CellPadding.Left = 3
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 7).CellPadding.Right = 3
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 7).CellPadding.Top = 20
        ButtonCellType22.ButtonColor = System.Drawing.Color.White
        ButtonCellType22.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType22.LightColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        ButtonCellType22.Picture = CType(resources1.GetObject("ButtonCellType2.Picture"), System.Drawing.Image)
        ButtonCellType22.PictureDown = CType(resources1.GetObject("ButtonCellType2.PictureDown"), System.Drawing.Image)
        ButtonCellType22.ShadowSize = 3
        ButtonCellType22.TextAlign = FarPoint.Win.ButtonTextAlign.TextTopPictureBottom
        ButtonCellType22.UseVisualStyleBackColor = False
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 7).CellType = ButtonCellType22
        Me.sprCSP_TR_Sheet2.Cells.Get(0, 7).Value = 0
        CType(Me.sprCSP_TR_Sheet2.ColumnFooter.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprCSP_TR_Sheet2.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprCSP_TR_Sheet2.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        CType(Me.sprCSP_TR_Sheet2.ColumnFooter.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprCSP_TR_Sheet2.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprCSP_TR_Sheet2.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.sprCSP_TR_Sheet2.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 4
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(0, 0).Value = "Ship"
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(0, 2).Value = "Comment" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(0, 3).Value = "Attach"
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(0, 4).ColumnSpan = 4
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(0, 4).Value = "Company"
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(0, 7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(0, 7).Locked = False
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(0, 7).Value = "Attach"
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(0, 7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 0).ColumnSpan = 2
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 0).Value = "Date"
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 2).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 2).RowSpan = 2
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 2).Value = "Comment" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 3).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 3).ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 3).RowSpan = 2
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 3).Value = "Attach"
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 4).ColumnSpan = 2
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 4).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 4).Value = "Date"
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 6).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 6).RowSpan = 2
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 6).Value = "Comment"
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 7).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 7).RowSpan = 2
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(1, 7).Value = "Attach"
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(2, 0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(2, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(2, 0).Value = "Input"
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(2, 1).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(2, 1).Value = "Work"
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(2, 4).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(2, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(2, 4).Value = "Input"
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(2, 5).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_TR_Sheet2.ColumnHeader.Cells.Get(2, 5).Value = "Next Due"
        CType(Me.sprCSP_TR_Sheet2.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprCSP_TR_Sheet2.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprCSP_TR_Sheet2.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        CType(Me.sprCSP_TR_Sheet2.ColumnHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Auto
        GeneralCellType7.IsDateFormat = True
        Me.sprCSP_TR_Sheet2.Columns.Get(0).CellType = GeneralCellType7
        Me.sprCSP_TR_Sheet2.Columns.Get(0).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_TR_Sheet2.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_TR_Sheet2.Columns.Get(0).Label = "Input"
        Me.sprCSP_TR_Sheet2.Columns.Get(0).Locked = False
        Me.sprCSP_TR_Sheet2.Columns.Get(0).Resizable = False
        Me.sprCSP_TR_Sheet2.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_TR_Sheet2.Columns.Get(0).Width = 65.0!
        TextCellType31.MaxLength = 10
        Me.sprCSP_TR_Sheet2.Columns.Get(1).CellType = TextCellType31
        Me.sprCSP_TR_Sheet2.Columns.Get(1).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.sprCSP_TR_Sheet2.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_TR_Sheet2.Columns.Get(1).Label = "Work"
        Me.sprCSP_TR_Sheet2.Columns.Get(1).Resizable = False
        Me.sprCSP_TR_Sheet2.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_TR_Sheet2.Columns.Get(1).Width = 65.0!
        TextCellType32.MaxLength = 1000
        TextCellType32.Multiline = True
        TextCellType32.WordWrap = True
        Me.sprCSP_TR_Sheet2.Columns.Get(2).CellType = TextCellType32
        Me.sprCSP_TR_Sheet2.Columns.Get(2).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.sprCSP_TR_Sheet2.Columns.Get(2).Locked = False
        Me.sprCSP_TR_Sheet2.Columns.Get(2).Width = 260.0!
        GeneralCellType8.FormatString = "0000"
        Me.sprCSP_TR_Sheet2.Columns.Get(3).CellType = GeneralCellType8
        Me.sprCSP_TR_Sheet2.Columns.Get(3).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.sprCSP_TR_Sheet2.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_TR_Sheet2.Columns.Get(3).Resizable = False
        Me.sprCSP_TR_Sheet2.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_TR_Sheet2.Columns.Get(3).Width = 45.0!
        Me.sprCSP_TR_Sheet2.Columns.Get(4).CellType = GeneralCellType9
        Me.sprCSP_TR_Sheet2.Columns.Get(4).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_TR_Sheet2.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_TR_Sheet2.Columns.Get(4).Label = "Input"
        Me.sprCSP_TR_Sheet2.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_TR_Sheet2.Columns.Get(4).Width = 65.0!
        Me.sprCSP_TR_Sheet2.Columns.Get(5).CellType = GeneralCellType10
        Me.sprCSP_TR_Sheet2.Columns.Get(5).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.sprCSP_TR_Sheet2.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_TR_Sheet2.Columns.Get(5).Label = "Next Due"
        Me.sprCSP_TR_Sheet2.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_TR_Sheet2.Columns.Get(5).Width = 65.0!
        Me.sprCSP_TR_Sheet2.Columns.Get(6).CellType = TextCellType33
        Me.sprCSP_TR_Sheet2.Columns.Get(6).Font = New System.Drawing.Font("Arial", 9.0!)
        Me.sprCSP_TR_Sheet2.Columns.Get(6).Width = 260.0!
        GeneralCellType11.ReadOnly = True
        Me.sprCSP_TR_Sheet2.Columns.Get(7).CellType = GeneralCellType11
        Me.sprCSP_TR_Sheet2.Columns.Get(7).Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprCSP_TR_Sheet2.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCSP_TR_Sheet2.Columns.Get(7).Locked = False
        Me.sprCSP_TR_Sheet2.Columns.Get(7).Resizable = False
        Me.sprCSP_TR_Sheet2.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCSP_TR_Sheet2.Columns.Get(7).Width = 45.0!
        Me.sprCSP_TR_Sheet2.FrozenColumnCount = 4
        Me.sprCSP_TR_Sheet2.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Blank
        CType(Me.sprCSP_TR_Sheet2.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        CType(Me.sprCSP_TR_Sheet2.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprCSP_TR_Sheet2.RowHeader.Columns.Get(0).Width = 18.0!
        Me.sprCSP_TR_Sheet2.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprCSP_TR_Sheet2.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        CType(Me.sprCSP_TR_Sheet2.RowHeader.Rows.Default, FarPoint.Win.Spread.Row).Resizable = False
        CType(Me.sprCSP_TR_Sheet2.RowHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Auto
        CType(Me.sprCSP_TR_Sheet2.Rows.Default, FarPoint.Win.Spread.Row).Resizable = False
        Me.sprCSP_TR_Sheet2.Rows.Get(0).Height = 100.0!
        Me.sprCSP_TR_Sheet2.Rows.Get(0).Locked = False
        Me.sprCSP_TR_Sheet2.Rows.Get(0).Resizable = True
        Me.sprCSP_TR_Sheet2.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprCSP_TR_Sheet2.SheetCornerStyle.Parent = "HeaderDefault"
        Me.sprCSP_TR_Sheet2.ShowRowSelector = True
        Me.sprCSP_TR_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbNKWR_TR2)
        Me.Panel1.Controls.Add(Me.lblShipsComment_TR2)
        Me.Panel1.Controls.Add(Me.chkRepairbyShore_TR2)
        Me.Panel1.Controls.Add(Me.chkRepairbyShipHand_TR2)
        Me.Panel1.Controls.Add(Me.chkPR_TR2)
        Me.Panel1.Controls.Add(Me.chkDR_TR2)
        Me.Panel1.Controls.Add(Me.chkAllPC_TR2)
        Me.Panel1.Controls.Add(Me.txtHandWorkingM_TR2)
        Me.Panel1.Controls.Add(Me.lblHandWorkingM_TR2)
        Me.Panel1.Controls.Add(Me.txtHandWorkingH_TR2)
        Me.Panel1.Controls.Add(Me.lblHandWorkingH_TR2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 481)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(918, 94)
        Me.Panel1.TabIndex = 144
        '
        'cmbNKWR_TR2
        '
        Me.cmbNKWR_TR2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNKWR_TR2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNKWR_TR2.FormattingEnabled = True
        Me.cmbNKWR_TR2.Location = New System.Drawing.Point(24, 39)
        Me.cmbNKWR_TR2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmbNKWR_TR2.Name = "cmbNKWR_TR2"
        Me.cmbNKWR_TR2.Size = New System.Drawing.Size(174, 23)
        Me.cmbNKWR_TR2.TabIndex = 177
        '
        'lblShipsComment_TR2
        '
        Me.lblShipsComment_TR2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShipsComment_TR2.Location = New System.Drawing.Point(22, 7)
        Me.lblShipsComment_TR2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblShipsComment_TR2.Name = "lblShipsComment_TR2"
        Me.lblShipsComment_TR2.Size = New System.Drawing.Size(175, 34)
        Me.lblShipsComment_TR2.TabIndex = 176
        Me.lblShipsComment_TR2.Text = "Desired Articles"
        Me.lblShipsComment_TR2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkRepairbyShore_TR2
        '
        Me.chkRepairbyShore_TR2.AutoSize = True
        Me.chkRepairbyShore_TR2.BackColor = System.Drawing.Color.Transparent
        Me.chkRepairbyShore_TR2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRepairbyShore_TR2.Location = New System.Drawing.Point(582, 42)
        Me.chkRepairbyShore_TR2.Margin = New System.Windows.Forms.Padding(2)
        Me.chkRepairbyShore_TR2.Name = "chkRepairbyShore_TR2"
        Me.chkRepairbyShore_TR2.Size = New System.Drawing.Size(116, 19)
        Me.chkRepairbyShore_TR2.TabIndex = 170
        Me.chkRepairbyShore_TR2.Text = "Repair by Shore"
        Me.chkRepairbyShore_TR2.UseVisualStyleBackColor = False
        '
        'chkRepairbyShipHand_TR2
        '
        Me.chkRepairbyShipHand_TR2.AutoSize = True
        Me.chkRepairbyShipHand_TR2.BackColor = System.Drawing.Color.Transparent
        Me.chkRepairbyShipHand_TR2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRepairbyShipHand_TR2.Location = New System.Drawing.Point(582, 16)
        Me.chkRepairbyShipHand_TR2.Margin = New System.Windows.Forms.Padding(2)
        Me.chkRepairbyShipHand_TR2.Name = "chkRepairbyShipHand_TR2"
        Me.chkRepairbyShipHand_TR2.Size = New System.Drawing.Size(149, 19)
        Me.chkRepairbyShipHand_TR2.TabIndex = 169
        Me.chkRepairbyShipHand_TR2.Text = "Repair by Ship's Hand"
        Me.chkRepairbyShipHand_TR2.UseVisualStyleBackColor = False
        '
        'chkPR_TR2
        '
        Me.chkPR_TR2.AutoSize = True
        Me.chkPR_TR2.BackColor = System.Drawing.Color.Transparent
        Me.chkPR_TR2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPR_TR2.Location = New System.Drawing.Point(754, 68)
        Me.chkPR_TR2.Margin = New System.Windows.Forms.Padding(2)
        Me.chkPR_TR2.Name = "chkPR_TR2"
        Me.chkPR_TR2.Size = New System.Drawing.Size(131, 19)
        Me.chkPR_TR2.TabIndex = 173
        Me.chkPR_TR2.Text = "Pending for Repair"
        Me.chkPR_TR2.UseVisualStyleBackColor = False
        '
        'chkDR_TR2
        '
        Me.chkDR_TR2.AutoSize = True
        Me.chkDR_TR2.BackColor = System.Drawing.Color.Transparent
        Me.chkDR_TR2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDR_TR2.Location = New System.Drawing.Point(754, 42)
        Me.chkDR_TR2.Margin = New System.Windows.Forms.Padding(2)
        Me.chkDR_TR2.Name = "chkDR_TR2"
        Me.chkDR_TR2.Size = New System.Drawing.Size(112, 19)
        Me.chkDR_TR2.TabIndex = 172
        Me.chkDR_TR2.Text = "Docking Repair"
        Me.chkDR_TR2.UseVisualStyleBackColor = False
        '
        'chkAllPC_TR2
        '
        Me.chkAllPC_TR2.AutoSize = True
        Me.chkAllPC_TR2.BackColor = System.Drawing.Color.Transparent
        Me.chkAllPC_TR2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAllPC_TR2.Location = New System.Drawing.Point(754, 16)
        Me.chkAllPC_TR2.Margin = New System.Windows.Forms.Padding(2)
        Me.chkAllPC_TR2.Name = "chkAllPC_TR2"
        Me.chkAllPC_TR2.Size = New System.Drawing.Size(136, 19)
        Me.chkAllPC_TR2.TabIndex = 171
        Me.chkAllPC_TR2.Text = "All Pending Cleared"
        Me.chkAllPC_TR2.UseVisualStyleBackColor = False
        '
        'txtHandWorkingM_TR2
        '
        Me.txtHandWorkingM_TR2.BackColor = System.Drawing.SystemColors.Window
        Me.txtHandWorkingM_TR2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHandWorkingM_TR2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHandWorkingM_TR2.Location = New System.Drawing.Point(422, 40)
        Me.txtHandWorkingM_TR2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHandWorkingM_TR2.MaxLength = 3
        Me.txtHandWorkingM_TR2.Name = "txtHandWorkingM_TR2"
        Me.txtHandWorkingM_TR2.ReadOnly = True
        Me.txtHandWorkingM_TR2.Size = New System.Drawing.Size(50, 21)
        Me.txtHandWorkingM_TR2.TabIndex = 168
        Me.txtHandWorkingM_TR2.Text = "0"
        Me.txtHandWorkingM_TR2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtHandWorkingM_TR2.WordWrap = False
        '
        'lblHandWorkingM_TR2
        '
        Me.lblHandWorkingM_TR2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHandWorkingM_TR2.Location = New System.Drawing.Point(220, 42)
        Me.lblHandWorkingM_TR2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHandWorkingM_TR2.Name = "lblHandWorkingM_TR2"
        Me.lblHandWorkingM_TR2.Size = New System.Drawing.Size(202, 18)
        Me.lblHandWorkingM_TR2.TabIndex = 175
        Me.lblHandWorkingM_TR2.Text = "Ship's Hand Nos Working Member"
        Me.lblHandWorkingM_TR2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHandWorkingH_TR2
        '
        Me.txtHandWorkingH_TR2.BackColor = System.Drawing.SystemColors.Window
        Me.txtHandWorkingH_TR2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHandWorkingH_TR2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHandWorkingH_TR2.Location = New System.Drawing.Point(422, 14)
        Me.txtHandWorkingH_TR2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHandWorkingH_TR2.MaxLength = 8
        Me.txtHandWorkingH_TR2.Name = "txtHandWorkingH_TR2"
        Me.txtHandWorkingH_TR2.ReadOnly = True
        Me.txtHandWorkingH_TR2.Size = New System.Drawing.Size(50, 21)
        Me.txtHandWorkingH_TR2.TabIndex = 167
        Me.txtHandWorkingH_TR2.Text = "0"
        Me.txtHandWorkingH_TR2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtHandWorkingH_TR2.WordWrap = False
        '
        'lblHandWorkingH_TR2
        '
        Me.lblHandWorkingH_TR2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHandWorkingH_TR2.Location = New System.Drawing.Point(256, 16)
        Me.lblHandWorkingH_TR2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHandWorkingH_TR2.Name = "lblHandWorkingH_TR2"
        Me.lblHandWorkingH_TR2.Size = New System.Drawing.Size(166, 16)
        Me.lblHandWorkingH_TR2.TabIndex = 174
        Me.lblHandWorkingH_TR2.Text = "Ship's Hand Working Hours"
        Me.lblHandWorkingH_TR2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
        '
        'pnlTOP
        '
        Me.pnlTOP.Controls.Add(Me.lblFreeRepTitle)
        Me.pnlTOP.Controls.Add(Me.chkCheckS)
        Me.pnlTOP.Controls.Add(Me.pnlRepOpt)
        Me.pnlTOP.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTOP.Location = New System.Drawing.Point(0, 0)
        Me.pnlTOP.Margin = New System.Windows.Forms.Padding(2)
        Me.pnlTOP.Name = "pnlTOP"
        Me.pnlTOP.Size = New System.Drawing.Size(936, 30)
        Me.pnlTOP.TabIndex = 2
        '
        'lblFreeRepTitle
        '
        Me.lblFreeRepTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFreeRepTitle.ForeColor = System.Drawing.Color.Blue
        Me.lblFreeRepTitle.Location = New System.Drawing.Point(370, 2)
        Me.lblFreeRepTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFreeRepTitle.Name = "lblFreeRepTitle"
        Me.lblFreeRepTitle.Size = New System.Drawing.Size(148, 22)
        Me.lblFreeRepTitle.TabIndex = 44
        Me.lblFreeRepTitle.Text = "(Free Report)"
        Me.lblFreeRepTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblFreeRepTitle.Visible = False
        '
        'chkCheckS
        '
        Me.chkCheckS.AutoCheck = False
        Me.chkCheckS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCheckS.Location = New System.Drawing.Point(840, 6)
        Me.chkCheckS.Margin = New System.Windows.Forms.Padding(2)
        Me.chkCheckS.Name = "chkCheckS"
        Me.chkCheckS.Size = New System.Drawing.Size(98, 18)
        Me.chkCheckS.TabIndex = 43
        Me.chkCheckS.TabStop = False
        Me.chkCheckS.Text = "Check Sheet"
        Me.chkCheckS.UseVisualStyleBackColor = True
        '
        'frmWorkRep
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(936, 682)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabWR)
        Me.Controls.Add(Me.pnlTOP)
        Me.Controls.Add(Me.pnlBuuton)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(952, 721)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(952, 701)
        Me.Name = "frmWorkRep"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Work Report"
        Me.pnlRepOpt.ResumeLayout(False)
        Me.pnlRepOpt.PerformLayout()
        Me.pnlBuuton.ResumeLayout(False)
        Me.tabWR.ResumeLayout(False)
        Me.RepairTabP1.ResumeLayout(False)
        Me.RepairTabP1.PerformLayout()
        Me.RepairTabP2.ResumeLayout(False)
        CType(Me.sprCSP_RM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCSP_RM_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TroubleTabP1.ResumeLayout(False)
        Me.TroubleTabP1.PerformLayout()
        Me.TroubleTabP2.ResumeLayout(False)
        Me.TroubleTabP2.PerformLayout()
        Me.TroubleTabP3.ResumeLayout(False)
        CType(Me.sprCSP_TR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCSP_TR_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PostponeTabP1.ResumeLayout(False)
        Me.PostponeTabP1.PerformLayout()
        Me.TroubleTabP2_2.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.sprCSP_TR2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCSP_TR_Sheet2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlTOP.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
