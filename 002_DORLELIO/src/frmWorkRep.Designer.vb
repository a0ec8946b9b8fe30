Partial Class frmWorkRep
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コードエディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        '
        'lblHandWorkingM_RM
        '
        Me.lblHandWorkingM_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHandWorkingM_RM.Location = New System.Drawing.Point(246, 448)
        Me.lblHandWorkingM_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHandWorkingM_RM.Name = "lblHandWorkingM_RM"
        Me.lblHandWorkingM_RM.Size = New System.Drawing.Size(202, 22)
        Me.lblHandWorkingM_RM.TabIndex = 43
        Me.lblHandWorkingM_RM.Text = "Ship's Hand Nos Working Member"
        Me.lblHandWorkingM_RM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHandWorkingH_RM
        '
        Me.txtHandWorkingH_RM.BackColor = System.Drawing.SystemColors.Window
        Me.txtHandWorkingH_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHandWorkingH_RM.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHandWorkingH_RM.Location = New System.Drawing.Point(450, 422)
        Me.txtHandWorkingH_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHandWorkingH_RM.MaxLength = 8
        Me.txtHandWorkingH_RM.Name = "txtHandWorkingH_RM"
        Me.txtHandWorkingH_RM.ReadOnly = True
        Me.txtHandWorkingH_RM.Size = New System.Drawing.Size(50, 21)
        Me.txtHandWorkingH_RM.TabIndex = 14
        Me.txtHandWorkingH_RM.Text = "0"
        Me.txtHandWorkingH_RM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtHandWorkingH_RM.WordWrap = False
        '
        'lblHandWorkingH_RM
        '
        Me.lblHandWorkingH_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHandWorkingH_RM.Location = New System.Drawing.Point(282, 422)
        Me.lblHandWorkingH_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHandWorkingH_RM.Name = "lblHandWorkingH_RM"
        Me.lblHandWorkingH_RM.Size = New System.Drawing.Size(166, 22)
        Me.lblHandWorkingH_RM.TabIndex = 41
        Me.lblHandWorkingH_RM.Text = "Ship's Hand Working Hours"
        Me.lblHandWorkingH_RM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtShipsComment_RM
        '
        Me.txtShipsComment_RM.AcceptsReturn = True
        Me.txtShipsComment_RM.BackColor = System.Drawing.SystemColors.Window
        Me.txtShipsComment_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShipsComment_RM.Location = New System.Drawing.Point(14, 334)
        Me.txtShipsComment_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.txtShipsComment_RM.Multiline = True
        Me.txtShipsComment_RM.Name = "txtShipsComment_RM"
        Me.txtShipsComment_RM.ReadOnly = True
        Me.txtShipsComment_RM.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtShipsComment_RM.Size = New System.Drawing.Size(902, 82)
        Me.txtShipsComment_RM.TabIndex = 13
        '
        'lblShipsComment_RM
        '
        Me.lblShipsComment_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShipsComment_RM.Location = New System.Drawing.Point(10, 314)
        Me.lblShipsComment_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblShipsComment_RM.Name = "lblShipsComment_RM"
        Me.lblShipsComment_RM.Size = New System.Drawing.Size(220, 18)
        Me.lblShipsComment_RM.TabIndex = 39
        Me.lblShipsComment_RM.Text = "Ship's Comments && Desired Articles"
        Me.lblShipsComment_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOutLine_RM
        '
        Me.txtOutLine_RM.AcceptsReturn = True
        Me.txtOutLine_RM.BackColor = System.Drawing.SystemColors.Window
        Me.txtOutLine_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutLine_RM.Location = New System.Drawing.Point(14, 228)
        Me.txtOutLine_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.txtOutLine_RM.Multiline = True
        Me.txtOutLine_RM.Name = "txtOutLine_RM"
        Me.txtOutLine_RM.ReadOnly = True
        Me.txtOutLine_RM.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOutLine_RM.Size = New System.Drawing.Size(902, 82)
        Me.txtOutLine_RM.TabIndex = 12
        '
        'lblOutline_RM
        '
        Me.lblOutline_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutline_RM.Location = New System.Drawing.Point(10, 208)
        Me.lblOutline_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblOutline_RM.Name = "lblOutline_RM"
        Me.lblOutline_RM.Size = New System.Drawing.Size(212, 18)
        Me.lblOutline_RM.TabIndex = 37
        Me.lblOutline_RM.Text = "Outline of Repair && Maintenance"
        Me.lblOutline_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTroublePoint_RM
        '
        Me.txtTroublePoint_RM.BackColor = System.Drawing.SystemColors.Window
        Me.txtTroublePoint_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTroublePoint_RM.Location = New System.Drawing.Point(574, 190)
        Me.txtTroublePoint_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTroublePoint_RM.MaxLength = 50
        Me.txtTroublePoint_RM.Name = "txtTroublePoint_RM"
        Me.txtTroublePoint_RM.ReadOnly = True
        Me.txtTroublePoint_RM.Size = New System.Drawing.Size(342, 21)
        Me.txtTroublePoint_RM.TabIndex = 11
        Me.txtTroublePoint_RM.WordWrap = False
        '
        'lblTroublePointy_RM
        '
        Me.lblTroublePointy_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTroublePointy_RM.Location = New System.Drawing.Point(474, 190)
        Me.lblTroublePointy_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTroublePointy_RM.Name = "lblTroublePointy_RM"
        Me.lblTroublePointy_RM.Size = New System.Drawing.Size(98, 22)
        Me.lblTroublePointy_RM.TabIndex = 35
        Me.lblTroublePointy_RM.Text = "Trouble Point"
        Me.lblTroublePointy_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTroubleParts_RM
        '
        Me.txtTroubleParts_RM.BackColor = System.Drawing.SystemColors.Window
        Me.txtTroubleParts_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTroubleParts_RM.Location = New System.Drawing.Point(574, 142)
        Me.txtTroubleParts_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTroubleParts_RM.MaxLength = 50
        Me.txtTroubleParts_RM.Multiline = True
        Me.txtTroubleParts_RM.Name = "txtTroubleParts_RM"
        Me.txtTroubleParts_RM.ReadOnly = True
        Me.txtTroubleParts_RM.Size = New System.Drawing.Size(342, 36)
        Me.txtTroubleParts_RM.TabIndex = 10
        '
        'lblTroubleParts_RM
        '
        Me.lblTroubleParts_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTroubleParts_RM.Location = New System.Drawing.Point(474, 142)
        Me.lblTroubleParts_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTroubleParts_RM.Name = "lblTroubleParts_RM"
        Me.lblTroubleParts_RM.Size = New System.Drawing.Size(98, 36)
        Me.lblTroubleParts_RM.TabIndex = 33
        Me.lblTroubleParts_RM.Text = "Trouble Parts" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Maker / Model)"
        Me.lblTroubleParts_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMachineryName_RM
        '
        Me.txtMachineryName_RM.BackColor = System.Drawing.SystemColors.Window
        Me.txtMachineryName_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMachineryName_RM.Location = New System.Drawing.Point(90, 160)
        Me.txtMachineryName_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMachineryName_RM.MaxLength = 50
        Me.txtMachineryName_RM.Name = "txtMachineryName_RM"
        Me.txtMachineryName_RM.ReadOnly = True
        Me.txtMachineryName_RM.Size = New System.Drawing.Size(366, 21)
        Me.txtMachineryName_RM.TabIndex = 9
        Me.txtMachineryName_RM.WordWrap = False
        '
        'lblMachineryName_RM
        '
        Me.lblMachineryName_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMachineryName_RM.Location = New System.Drawing.Point(10, 154)
        Me.lblMachineryName_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMachineryName_RM.Name = "lblMachineryName_RM"
        Me.lblMachineryName_RM.Size = New System.Drawing.Size(78, 32)
        Me.lblMachineryName_RM.TabIndex = 31
        Me.lblMachineryName_RM.Text = "Machinery" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Name"
        Me.lblMachineryName_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPlace_RM
        '
        Me.txtPlace_RM.BackColor = System.Drawing.SystemColors.Window
        Me.txtPlace_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlace_RM.Location = New System.Drawing.Point(90, 130)
        Me.txtPlace_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPlace_RM.MaxLength = 50
        Me.txtPlace_RM.Name = "txtPlace_RM"
        Me.txtPlace_RM.ReadOnly = True
        Me.txtPlace_RM.Size = New System.Drawing.Size(366, 21)
        Me.txtPlace_RM.TabIndex = 8
        Me.txtPlace_RM.WordWrap = False
        '
        'lblPlace_RM
        '
        Me.lblPlace_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlace_RM.Location = New System.Drawing.Point(10, 130)
        Me.lblPlace_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPlace_RM.Name = "lblPlace_RM"
        Me.lblPlace_RM.Size = New System.Drawing.Size(78, 22)
        Me.lblPlace_RM.TabIndex = 29
        Me.lblPlace_RM.Text = "Place"
        Me.lblPlace_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalRunHEquip_RM
        '
        Me.lblTotalRunHEquip_RM.AutoEllipsis = True
        Me.lblTotalRunHEquip_RM.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalRunHEquip_RM.Location = New System.Drawing.Point(484, 126)
        Me.lblTotalRunHEquip_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTotalRunHEquip_RM.Name = "lblTotalRunHEquip_RM"
        Me.lblTotalRunHEquip_RM.Size = New System.Drawing.Size(422, 14)
        Me.lblTotalRunHEquip_RM.TabIndex = 28
        Me.lblTotalRunHEquip_RM.Text = "xxxxxx"
        Me.lblTotalRunHEquip_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTotalRunHEquip_RM.UseMnemonic = False
        '
        'blEquipXXS2_RM
        '
        Me.blEquipXXS2_RM.AutoSize = True
        Me.blEquipXXS2_RM.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.blEquipXXS2_RM.Location = New System.Drawing.Point(908, 126)
        Me.blEquipXXS2_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.blEquipXXS2_RM.Name = "blEquipXXS2_RM"
        Me.blEquipXXS2_RM.Size = New System.Drawing.Size(11, 14)
        Me.blEquipXXS2_RM.TabIndex = 27
        Me.blEquipXXS2_RM.Text = ")"
        Me.blEquipXXS2_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotalRunH_RM
        '
        Me.txtTotalRunH_RM.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotalRunH_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalRunH_RM.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTotalRunH_RM.Location = New System.Drawing.Point(574, 102)
        Me.txtTotalRunH_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTotalRunH_RM.MaxLength = 10
        Me.txtTotalRunH_RM.Name = "txtTotalRunH_RM"
        Me.txtTotalRunH_RM.ReadOnly = True
        Me.txtTotalRunH_RM.Size = New System.Drawing.Size(94, 21)
        Me.txtTotalRunH_RM.TabIndex = 7
        Me.txtTotalRunH_RM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotalRunH_RM.WordWrap = False
        '
        'lblTotalRunH_RM
        '
        Me.lblTotalRunH_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalRunH_RM.Location = New System.Drawing.Point(474, 102)
        Me.lblTotalRunH_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTotalRunH_RM.Name = "lblTotalRunH_RM"
        Me.lblTotalRunH_RM.Size = New System.Drawing.Size(98, 22)
        Me.lblTotalRunH_RM.TabIndex = 24
        Me.lblTotalRunH_RM.Text = "Total Run Hrs"
        Me.lblTotalRunH_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtVoyNo_RM
        '
        Me.txtVoyNo_RM.BackColor = System.Drawing.SystemColors.Window
        Me.txtVoyNo_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVoyNo_RM.Location = New System.Drawing.Point(304, 102)
        Me.txtVoyNo_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVoyNo_RM.MaxLength = 50
        Me.txtVoyNo_RM.Name = "txtVoyNo_RM"
        Me.txtVoyNo_RM.ReadOnly = True
        Me.txtVoyNo_RM.Size = New System.Drawing.Size(150, 21)
        Me.txtVoyNo_RM.TabIndex = 6
        Me.txtVoyNo_RM.WordWrap = False
        '
        'lblVoyNo_RM
        '
        Me.lblVoyNo_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoyNo_RM.Location = New System.Drawing.Point(240, 102)
        Me.lblVoyNo_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblVoyNo_RM.Name = "lblVoyNo_RM"
        Me.lblVoyNo_RM.Size = New System.Drawing.Size(62, 22)
        Me.lblVoyNo_RM.TabIndex = 22
        Me.lblVoyNo_RM.Text = "Voy. No."
        Me.lblVoyNo_RM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFileNo_RM
        '
        Me.txtFileNo_RM.BackColor = System.Drawing.SystemColors.Window
        Me.txtFileNo_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileNo_RM.Location = New System.Drawing.Point(90, 102)
        Me.txtFileNo_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.txtFileNo_RM.MaxLength = 50
        Me.txtFileNo_RM.Name = "txtFileNo_RM"
        Me.txtFileNo_RM.ReadOnly = True
        Me.txtFileNo_RM.Size = New System.Drawing.Size(150, 21)
        Me.txtFileNo_RM.TabIndex = 5
        Me.txtFileNo_RM.WordWrap = False
        '
        'lblFileNo_RM
        '
        Me.lblFileNo_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileNo_RM.Location = New System.Drawing.Point(10, 102)
        Me.lblFileNo_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFileNo_RM.Name = "lblFileNo_RM"
        Me.lblFileNo_RM.Size = New System.Drawing.Size(78, 22)
        Me.lblFileNo_RM.TabIndex = 20
        Me.lblFileNo_RM.Text = "File No."
        Me.lblFileNo_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblItem_RM
        '
        Me.lblItem_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem_RM.Location = New System.Drawing.Point(10, 74)
        Me.lblItem_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblItem_RM.Name = "lblItem_RM"
        Me.lblItem_RM.Size = New System.Drawing.Size(78, 22)
        Me.lblItem_RM.TabIndex = 18
        Me.lblItem_RM.Text = "Item"
        Me.lblItem_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpWorkDate_RM
        '
        Me.dtpWorkDate_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpWorkDate_RM.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpWorkDate_RM.Location = New System.Drawing.Point(822, 44)
        Me.dtpWorkDate_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.dtpWorkDate_RM.Name = "dtpWorkDate_RM"
        Me.dtpWorkDate_RM.Size = New System.Drawing.Size(94, 21)
        Me.dtpWorkDate_RM.TabIndex = 4
        Me.dtpWorkDate_RM.TabStop = False
        '
        'lblWorkDate_RM
        '
        Me.lblWorkDate_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorkDate_RM.Location = New System.Drawing.Point(732, 44)
        Me.lblWorkDate_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblWorkDate_RM.Name = "lblWorkDate_RM"
        Me.lblWorkDate_RM.Size = New System.Drawing.Size(88, 22)
        Me.lblWorkDate_RM.TabIndex = 16
        Me.lblWorkDate_RM.Text = "Work Date"
        Me.lblWorkDate_RM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpReportedDate_RM
        '
        Me.dtpReportedDate_RM.BackColor = System.Drawing.SystemColors.Control
        Me.dtpReportedDate_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpReportedDate_RM.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpReportedDate_RM.Location = New System.Drawing.Point(638, 44)
        Me.dtpReportedDate_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.dtpReportedDate_RM.Name = "dtpReportedDate_RM"
        Me.dtpReportedDate_RM.Size = New System.Drawing.Size(94, 21)
        Me.dtpReportedDate_RM.TabIndex = 3
        Me.dtpReportedDate_RM.TabStop = False
        '
        'lblReportedDate_RM
        '
        Me.lblReportedDate_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportedDate_RM.Location = New System.Drawing.Point(502, 44)
        Me.lblReportedDate_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblReportedDate_RM.Name = "lblReportedDate_RM"
        Me.lblReportedDate_RM.Size = New System.Drawing.Size(136, 22)
        Me.lblReportedDate_RM.TabIndex = 14
        Me.lblReportedDate_RM.Text = "Reported Date"
        Me.lblReportedDate_RM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSMS_RM
        '
        Me.lblSMS_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSMS_RM.Location = New System.Drawing.Point(282, 44)
        Me.lblSMS_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSMS_RM.Name = "lblSMS_RM"
        Me.lblSMS_RM.Size = New System.Drawing.Size(50, 22)
        Me.lblSMS_RM.TabIndex = 12
        Me.lblSMS_RM.Text = "SMS"
        Me.lblSMS_RM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPIC_RM
        '
        Me.lblPIC_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPIC_RM.Location = New System.Drawing.Point(212, 44)
        Me.lblPIC_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPIC_RM.Name = "lblPIC_RM"
        Me.lblPIC_RM.Size = New System.Drawing.Size(36, 22)
        Me.lblPIC_RM.TabIndex = 9
        Me.lblPIC_RM.Text = "PIC"
        Me.lblPIC_RM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCode_RM
        '
        Me.lblCode_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCode_RM.Location = New System.Drawing.Point(10, 44)
        Me.lblCode_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCode_RM.Name = "lblCode_RM"
        Me.lblCode_RM.Size = New System.Drawing.Size(78, 22)
        Me.lblCode_RM.TabIndex = 6
        Me.lblCode_RM.Text = "Code"
        Me.lblCode_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkConfirmedBy_RM
        '
        Me.chkConfirmedBy_RM.AutoSize = True
        Me.chkConfirmedBy_RM.BackColor = System.Drawing.Color.Transparent
        Me.chkConfirmedBy_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConfirmedBy_RM.Location = New System.Drawing.Point(482, 18)
        Me.chkConfirmedBy_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.chkConfirmedBy_RM.Name = "chkConfirmedBy_RM"
        Me.chkConfirmedBy_RM.Size = New System.Drawing.Size(15, 14)
        Me.chkConfirmedBy_RM.TabIndex = 2
        Me.chkConfirmedBy_RM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkConfirmedBy_RM.UseVisualStyleBackColor = False
        '
        'chkApprovedBy_RM
        '
        Me.chkApprovedBy_RM.AutoSize = True
        Me.chkApprovedBy_RM.BackColor = System.Drawing.Color.Transparent
        Me.chkApprovedBy_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkApprovedBy_RM.Location = New System.Drawing.Point(270, 18)
        Me.chkApprovedBy_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.chkApprovedBy_RM.Name = "chkApprovedBy_RM"
        Me.chkApprovedBy_RM.Size = New System.Drawing.Size(15, 14)
        Me.chkApprovedBy_RM.TabIndex = 1
        Me.chkApprovedBy_RM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkApprovedBy_RM.UseVisualStyleBackColor = False
        '
        'lblReportedBy_RM
        '
        Me.lblReportedBy_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReportedBy_RM.Location = New System.Drawing.Point(10, 14)
        Me.lblReportedBy_RM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblReportedBy_RM.Name = "lblReportedBy_RM"
        Me.lblReportedBy_RM.Size = New System.Drawing.Size(78, 22)
        Me.lblReportedBy_RM.TabIndex = 0
        Me.lblReportedBy_RM.Text = "Reported by"
        Me.lblReportedBy_RM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RepairTabP2
        '
        Me.RepairTabP2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.RepairTabP2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RepairTabP2.Controls.Add(Me.btnInpCsmP_RM)
        Me.RepairTabP2.Controls.Add(Me.sprCSP_RM)
        Me.RepairTabP2.Controls.Add(Me.lbldWorkDate_RM)
        Me.RepairTabP2.Controls.Add(Me.txtlItem_RM2)
        Me.RepairTabP2.Controls.Add(Me.txtlSMS_RM2)
        Me.RepairTabP2.Controls.Add(Me.txtlPIC_RM2)
        Me.RepairTabP2.Controls.Add(Me.txtlDept_RM2)
        Me.RepairTabP2.Controls.Add(Me.txtlItemCode_RM2)
        Me.RepairTabP2.Controls.Add(Me.txtlEquipCode_RM2)
        Me.RepairTabP2.Controls.Add(Me.lblCsmSpareParts_RM)
        Me.RepairTabP2.Controls.Add(Me.lbldReportedDate_RM)
        Me.RepairTabP2.Controls.Add(Me.txtlReportedBy_RM2)
        Me.RepairTabP2.Controls.Add(Me.lblItem_RM2)
        Me.RepairTabP2.Controls.Add(Me.lblWorkDate_RM2)
        Me.RepairTabP2.Controls.Add(Me.lblReportedDate_RM2)
        Me.RepairTabP2.Controls.Add(Me.lblSMS_RM2)
        Me.RepairTabP2.Controls.Add(Me.lblPIC_RM2)
        Me.RepairTabP2.Controls.Add(Me.lblCode_RM2)
        Me.RepairTabP2.Controls.Add(Me.lblReportedBy_RM2)
        Me.RepairTabP2.Location = New System.Drawing.Point(4, 24)
        Me.RepairTabP2.Margin = New System.Windows.Forms.Padding(2)
        Me.RepairTabP2.Name = "RepairTabP2"
        Me.RepairTabP2.Padding = New System.Windows.Forms.Padding(2)
        Me.RepairTabP2.Size = New System.Drawing.Size(928, 582)
        Me.RepairTabP2.TabIndex = 1
        Me.RepairTabP2.Text = "Page2"
        '
        'btnInpCsmP_RM
        '
        Me.btnInpCsmP_RM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInpCsmP_RM.Location = New System.Drawing.Point(734, 100)
        Me.btnInpCsmP_RM.Margin = New System.Windows.Forms.Padding(2)
        Me.btnInpCsmP_RM.Name = "btnInpCsmP_RM"
        Me.btnInpCsmP_RM.Size = New System.Drawing.Size(186, 26)
        Me.btnInpCsmP_RM.TabIndex = 121
        Me.btnInpCsmP_RM.Text = "Input Consumed Parts / QTY"
        Me.btnInpCsmP_RM.UseVisualStyleBackColor = True
        '
        'sprCSP_RM
        '
        Me.sprCSP_RM.AccessibleDescription = "sprCSP_RM, Sheet1, Row 0, Column 0, "
        Me.sprCSP_RM.AllowUndo = False
        Me.sprCSP_RM.AllowUserZoom = False
        Me.sprCSP_RM.AutoClipboard = False
        Me.sprCSP_RM.BackColor = System.Drawing.Color.Transparent
        Me.sprCSP_RM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.sprCSP_RM.ColumnSplitBoxPolicy = CType(1, FarPoint.Win.Spread.SplitBoxPolicy)
    End Sub

End Class
