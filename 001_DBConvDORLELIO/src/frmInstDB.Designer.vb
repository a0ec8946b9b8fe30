<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInstDB
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Friend WithEvents rbtnREPLDB As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnNEWDB As System.Windows.Forms.RadioButton
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents btnBrowse2 As System.Windows.Forms.Button
    Friend WithEvents txtOutDBPath As System.Windows.Forms.TextBox
    Friend WithEvents lblDBFolder As System.Windows.Forms.Label
    Friend WithEvents btnBrowse1 As System.Windows.Forms.Button
    Friend WithEvents txtInDBPath As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents rbtnPATHDB As System.Windows.Forms.RadioButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInstDB))
        Me.rbtnREPLDB = New System.Windows.Forms.RadioButton
        Me.rbtnNEWDB = New System.Windows.Forms.RadioButton
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnStart = New System.Windows.Forms.Button
        Me.btnBrowse2 = New System.Windows.Forms.Button
        Me.txtOutDBPath = New System.Windows.Forms.TextBox
        Me.lblDBFolder = New System.Windows.Forms.Label
        Me.btnBrowse1 = New System.Windows.Forms.Button
        Me.txtInDBPath = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblNote = New System.Windows.Forms.Label
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.rbtnPATHDB = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'rbtnREPLDB
        '
        Me.rbtnREPLDB.AutoSize = True
        Me.rbtnREPLDB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtnREPLDB.ForeColor = System.Drawing.Color.Navy
        Me.rbtnREPLDB.Location = New System.Drawing.Point(56, 34)
        Me.rbtnREPLDB.Name = "rbtnREPLDB"
        Me.rbtnREPLDB.Size = New System.Drawing.Size(216, 16)
        Me.rbtnREPLDB.TabIndex = 25
        Me.rbtnREPLDB.Text = "Existing Database is converted."
        Me.rbtnREPLDB.UseVisualStyleBackColor = True
        '
        'rbtnNEWDB
        '
        Me.rbtnNEWDB.AutoSize = True
        Me.rbtnNEWDB.Checked = True
        Me.rbtnNEWDB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtnNEWDB.ForeColor = System.Drawing.Color.Navy
        Me.rbtnNEWDB.Location = New System.Drawing.Point(56, 12)
        Me.rbtnNEWDB.Name = "rbtnNEWDB"
        Me.rbtnNEWDB.Size = New System.Drawing.Size(205, 16)
        Me.rbtnNEWDB.TabIndex = 24
        Me.rbtnNEWDB.TabStop = True
        Me.rbtnNEWDB.Text = "Installation of new Database. "
        Me.rbtnNEWDB.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExit.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnExit.Location = New System.Drawing.Point(534, 226)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(85, 27)
        Me.btnExit.TabIndex = 22
        Me.btnExit.Text = "Cancel"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnStart
        '
        Me.btnStart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnStart.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnStart.Location = New System.Drawing.Point(443, 226)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(85, 27)
        Me.btnStart.TabIndex = 17
        Me.btnStart.Text = "OK"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'btnBrowse2
        '
        Me.btnBrowse2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowse2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBrowse2.Location = New System.Drawing.Point(540, 143)
        Me.btnBrowse2.Name = "btnBrowse2"
        Me.btnBrowse2.Size = New System.Drawing.Size(68, 23)
        Me.btnBrowse2.TabIndex = 16
        Me.btnBrowse2.Text = "Browse"
        Me.btnBrowse2.UseVisualStyleBackColor = True
        '
        'txtOutDBPath
        '
        Me.txtOutDBPath.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtOutDBPath.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtOutDBPath.Location = New System.Drawing.Point(56, 144)
        Me.txtOutDBPath.Name = "txtOutDBPath"
        Me.txtOutDBPath.Size = New System.Drawing.Size(481, 20)
        Me.txtOutDBPath.TabIndex = 15
        '
        'lblDBFolder
        '
        Me.lblDBFolder.AutoSize = True
        Me.lblDBFolder.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDBFolder.ForeColor = System.Drawing.Color.Navy
        Me.lblDBFolder.Location = New System.Drawing.Point(52, 128)
        Me.lblDBFolder.Name = "lblDBFolder"
        Me.lblDBFolder.Size = New System.Drawing.Size(239, 13)
        Me.lblDBFolder.TabIndex = 14
        Me.lblDBFolder.Text = "Installation place Database folder : "
        '
        'btnBrowse1
        '
        Me.btnBrowse1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowse1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBrowse1.Location = New System.Drawing.Point(540, 106)
        Me.btnBrowse1.Name = "btnBrowse1"
        Me.btnBrowse1.Size = New System.Drawing.Size(68, 23)
        Me.btnBrowse1.TabIndex = 28
        Me.btnBrowse1.Text = "Browse"
        Me.btnBrowse1.UseVisualStyleBackColor = True
        '
        'txtInDBPath
        '
        Me.txtInDBPath.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtInDBPath.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtInDBPath.Location = New System.Drawing.Point(56, 107)
        Me.txtInDBPath.Name = "txtInDBPath"
        Me.txtInDBPath.Size = New System.Drawing.Size(481, 20)
        Me.txtInDBPath.TabIndex = 27
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(52, 91)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(173, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Existing Database folder :"
        '
        'lblNote
        '
        Me.lblNote.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNote.Location = New System.Drawing.Point(39, 193)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(581, 19)
        Me.lblNote.TabIndex = 29
        Me.lblNote.Text = "     "
        '
        'rbtnPATHDB
        '
        Me.rbtnPATHDB.AutoSize = True
        Me.rbtnPATHDB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtnPATHDB.ForeColor = System.Drawing.Color.Navy
        Me.rbtnPATHDB.Location = New System.Drawing.Point(56, 57)
        Me.rbtnPATHDB.Name = "rbtnPATHDB"
        Me.rbtnPATHDB.Size = New System.Drawing.Size(340, 16)
        Me.rbtnPATHDB.TabIndex = 31
        Me.rbtnPATHDB.Text = "Only folder information on a Database is registered."
        Me.rbtnPATHDB.UseVisualStyleBackColor = True
        '
        'frmInstDB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(659, 266)
        Me.Controls.Add(Me.rbtnPATHDB)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.btnBrowse1)
        Me.Controls.Add(Me.txtInDBPath)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rbtnREPLDB)
        Me.Controls.Add(Me.rbtnNEWDB)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.btnBrowse2)
        Me.Controls.Add(Me.txtOutDBPath)
        Me.Controls.Add(Me.lblDBFolder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInstDB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CMAXS-AD Setup Database & Enviroment"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
