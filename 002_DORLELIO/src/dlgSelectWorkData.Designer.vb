<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSelectWorkData
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.btnBrowse = New System.Windows.Forms.Button()
		Me.btnDelete = New System.Windows.Forms.Button()
		Me.btnImport = New System.Windows.Forms.Button()
		Me.btnClose = New System.Windows.Forms.Button()
		Me.dgvSELFILE = New System.Windows.Forms.DataGridView()
		Me.clmchk = New System.Windows.Forms.DataGridViewCheckBoxColumn()
		Me.clmFName = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.clmWK = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.lblTitle = New System.Windows.Forms.Label()
		Me.btnSelAll = New System.Windows.Forms.Button()
		Me.btnDeselAll = New System.Windows.Forms.Button()
		Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
		Me.Panel1.SuspendLayout()
		CType(Me.dgvSELFILE, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.btnBrowse)
		Me.Panel1.Controls.Add(Me.btnDelete)
		Me.Panel1.Controls.Add(Me.btnImport)
		Me.Panel1.Controls.Add(Me.btnClose)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Panel1.Location = New System.Drawing.Point(0, 347)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(574, 45)
		Me.Panel1.TabIndex = 0
		'
		'btnBrowse
		'
		Me.btnBrowse.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnBrowse.Location = New System.Drawing.Point(5, 4)
		Me.btnBrowse.Name = "btnBrowse"
		Me.btnBrowse.Size = New System.Drawing.Size(79, 37)
		Me.btnBrowse.TabIndex = 3
		Me.btnBrowse.Text = "Browse Folder"
		Me.btnBrowse.UseVisualStyleBackColor = True
		Me.btnBrowse.Visible = False
		'
		'btnDelete
		'
		Me.btnDelete.Enabled = False
		Me.btnDelete.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnDelete.Location = New System.Drawing.Point(386, 7)
		Me.btnDelete.Name = "btnDelete"
		Me.btnDelete.Size = New System.Drawing.Size(79, 31)
		Me.btnDelete.TabIndex = 2
		Me.btnDelete.Text = "Delete"
		Me.btnDelete.UseVisualStyleBackColor = True
		'
		'btnImport
		'
		Me.btnImport.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnImport.Location = New System.Drawing.Point(301, 7)
		Me.btnImport.Name = "btnImport"
		Me.btnImport.Size = New System.Drawing.Size(79, 31)
		Me.btnImport.TabIndex = 1
		Me.btnImport.Text = "Import"
		Me.btnImport.UseVisualStyleBackColor = True
		'
		'btnClose
		'
		Me.btnClose.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnClose.Location = New System.Drawing.Point(488, 7)
		Me.btnClose.Name = "btnClose"
		Me.btnClose.Size = New System.Drawing.Size(79, 31)
		Me.btnClose.TabIndex = 0
		Me.btnClose.Text = "Cancel"
		Me.btnClose.UseVisualStyleBackColor = True
		'
		'dgvSELFILE
		'
		Me.dgvSELFILE.AllowUserToAddRows = False
		Me.dgvSELFILE.AllowUserToDeleteRows = False
		Me.dgvSELFILE.AllowUserToResizeColumns = False
		Me.dgvSELFILE.AllowUserToResizeRows = False
		DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
		DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
		Me.dgvSELFILE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
		Me.dgvSELFILE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
		Me.dgvSELFILE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmchk, Me.clmFName, Me.clmWK})
		Me.dgvSELFILE.Dock = System.Windows.Forms.DockStyle.Fill
		Me.dgvSELFILE.Location = New System.Drawing.Point(0, 46)
		Me.dgvSELFILE.MultiSelect = False
		Me.dgvSELFILE.Name = "dgvSELFILE"
		Me.dgvSELFILE.RowHeadersVisible = False
		Me.dgvSELFILE.RowHeadersWidth = 10
		Me.dgvSELFILE.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
		Me.dgvSELFILE.RowTemplate.Height = 21
		Me.dgvSELFILE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.dgvSELFILE.Size = New System.Drawing.Size(574, 301)
		Me.dgvSELFILE.TabIndex = 1
		'
		'clmchk
		'
		Me.clmchk.HeaderText = "Select"
		Me.clmchk.Name = "clmchk"
		Me.clmchk.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.clmchk.Width = 50
		'
		'clmFName
		'
		DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		Me.clmFName.DefaultCellStyle = DataGridViewCellStyle2
		Me.clmFName.HeaderText = "File Name"
		Me.clmFName.Name = "clmFName"
		Me.clmFName.ReadOnly = True
		Me.clmFName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.clmFName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.clmFName.Width = 250
		'
		'clmWK
		'
		DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		Me.clmWK.DefaultCellStyle = DataGridViewCellStyle3
		Me.clmWK.HeaderText = "Work Name"
		Me.clmWK.Name = "clmWK"
		Me.clmWK.ReadOnly = True
		Me.clmWK.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.clmWK.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.clmWK.Width = 250
		'
		'lblTitle
		'
		Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
		Me.lblTitle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitle.ForeColor = System.Drawing.Color.Blue
		Me.lblTitle.Location = New System.Drawing.Point(0, 0)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.Padding = New System.Windows.Forms.Padding(2, 3, 0, 0)
		Me.lblTitle.Size = New System.Drawing.Size(574, 46)
		Me.lblTitle.TabIndex = 2
		Me.lblTitle.Text = "Select work data."
		'
		'btnSelAll
		'
		Me.btnSelAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnSelAll.Location = New System.Drawing.Point(3, 22)
		Me.btnSelAll.Name = "btnSelAll"
		Me.btnSelAll.Size = New System.Drawing.Size(67, 21)
		Me.btnSelAll.TabIndex = 3
		Me.btnSelAll.Text = "Select All"
		Me.btnSelAll.UseVisualStyleBackColor = True
		'
		'btnDeselAll
		'
		Me.btnDeselAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnDeselAll.Location = New System.Drawing.Point(72, 22)
		Me.btnDeselAll.Name = "btnDeselAll"
		Me.btnDeselAll.Size = New System.Drawing.Size(82, 21)
		Me.btnDeselAll.TabIndex = 4
		Me.btnDeselAll.Text = "Deselect All"
		Me.btnDeselAll.UseVisualStyleBackColor = True
		'
		'dlgSelectWorkData
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.ClientSize = New System.Drawing.Size(574, 392)
		Me.ControlBox = False
		Me.Controls.Add(Me.btnDeselAll)
		Me.Controls.Add(Me.btnSelAll)
		Me.Controls.Add(Me.dgvSELFILE)
		Me.Controls.Add(Me.lblTitle)
		Me.Controls.Add(Me.Panel1)
		Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Name = "dlgSelectWorkData"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Work Data"
		Me.Panel1.ResumeLayout(False)
		CType(Me.dgvSELFILE, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents btnClose As System.Windows.Forms.Button
	Friend WithEvents btnImport As System.Windows.Forms.Button
	Friend WithEvents dgvSELFILE As System.Windows.Forms.DataGridView
	Friend WithEvents clmchk As System.Windows.Forms.DataGridViewCheckBoxColumn
	Friend WithEvents clmFName As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents clmWK As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents lblTitle As System.Windows.Forms.Label
	Friend WithEvents btnBrowse As System.Windows.Forms.Button
	Friend WithEvents btnDelete As System.Windows.Forms.Button
	Friend WithEvents btnSelAll As System.Windows.Forms.Button
	Friend WithEvents btnDeselAll As System.Windows.Forms.Button
	Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
End Class
