<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTool
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents lblInPath As System.Windows.Forms.Label
    Friend WithEvents txtInPath As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseIn As System.Windows.Forms.Button
    Friend WithEvents lblOutPath As System.Windows.Forms.Label
    Friend WithEvents txtOutPath As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseOut As System.Windows.Forms.Button
    Friend WithEvents grpDBType As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnAccess As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnMySQL As System.Windows.Forms.RadioButton
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents btnConvert As System.Windows.Forms.Button
    Friend WithEvents btnMerge As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblInPath = New System.Windows.Forms.Label
        Me.txtInPath = New System.Windows.Forms.TextBox
        Me.btnBrowseIn = New System.Windows.Forms.Button
        Me.lblOutPath = New System.Windows.Forms.Label
        Me.txtOutPath = New System.Windows.Forms.TextBox
        Me.btnBrowseOut = New System.Windows.Forms.Button
        Me.grpDBType = New System.Windows.Forms.GroupBox
        Me.rbtnAccess = New System.Windows.Forms.RadioButton
        Me.rbtnMySQL = New System.Windows.Forms.RadioButton
        Me.lblNote = New System.Windows.Forms.Label
        Me.btnConvert = New System.Windows.Forms.Button
        Me.btnMerge = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.grpDBType.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblInPath
        '
        Me.lblInPath.AutoSize = True
        Me.lblInPath.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblInPath.ForeColor = System.Drawing.Color.Navy
        Me.lblInPath.Location = New System.Drawing.Point(52, 16)
        Me.lblInPath.Name = "lblInPath"
        Me.lblInPath.TabIndex = 0
        Me.lblInPath.Text = "Source Database folder :"
        '
        'txtInPath
        '
        Me.txtInPath.Location = New System.Drawing.Point(56, 33)
        Me.txtInPath.Name = "txtInPath"
        Me.txtInPath.Size = New System.Drawing.Size(481, 20)
        Me.txtInPath.TabIndex = 1
        '
        'btnBrowseIn
        '
        Me.btnBrowseIn.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBrowseIn.Location = New System.Drawing.Point(540, 32)
        Me.btnBrowseIn.Name = "btnBrowseIn"
        Me.btnBrowseIn.Size = New System.Drawing.Size(68, 23)
        Me.btnBrowseIn.TabIndex = 2
        Me.btnBrowseIn.Text = "Browse"
        '
        'lblOutPath
        '
        Me.lblOutPath.AutoSize = True
        Me.lblOutPath.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblOutPath.ForeColor = System.Drawing.Color.Navy
        Me.lblOutPath.Location = New System.Drawing.Point(52, 64)
        Me.lblOutPath.Name = "lblOutPath"
        Me.lblOutPath.TabIndex = 3
        Me.lblOutPath.Text = "Target Database folder :"
        '
        'txtOutPath
        '
        Me.txtOutPath.Location = New System.Drawing.Point(56, 81)
        Me.txtOutPath.Name = "txtOutPath"
        Me.txtOutPath.Size = New System.Drawing.Size(481, 20)
        Me.txtOutPath.TabIndex = 4
        '
        'btnBrowseOut
        '
        Me.btnBrowseOut.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBrowseOut.Location = New System.Drawing.Point(540, 80)
        Me.btnBrowseOut.Name = "btnBrowseOut"
        Me.btnBrowseOut.Size = New System.Drawing.Size(68, 23)
        Me.btnBrowseOut.TabIndex = 5
        Me.btnBrowseOut.Text = "Browse"
        '
        'grpDBType
        '
        Me.grpDBType.Controls.Add(Me.rbtnAccess)
        Me.grpDBType.Controls.Add(Me.rbtnMySQL)
        Me.grpDBType.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grpDBType.ForeColor = System.Drawing.Color.Navy
        Me.grpDBType.Location = New System.Drawing.Point(56, 114)
        Me.grpDBType.Name = "grpDBType"
        Me.grpDBType.Size = New System.Drawing.Size(300, 46)
        Me.grpDBType.TabIndex = 6
        Me.grpDBType.TabStop = False
        Me.grpDBType.Text = "Database type"
        '
        'rbtnAccess
        '
        Me.rbtnAccess.AutoSize = True
        Me.rbtnAccess.Checked = True
        Me.rbtnAccess.Location = New System.Drawing.Point(14, 19)
        Me.rbtnAccess.Name = "rbtnAccess"
        Me.rbtnAccess.TabIndex = 0
        Me.rbtnAccess.TabStop = True
        Me.rbtnAccess.Text = "Access (MDB)"
        '
        'rbtnMySQL
        '
        Me.rbtnMySQL.AutoSize = True
        Me.rbtnMySQL.Location = New System.Drawing.Point(160, 19)
        Me.rbtnMySQL.Name = "rbtnMySQL"
        Me.rbtnMySQL.TabIndex = 1
        Me.rbtnMySQL.Text = "MySQL"
        '
        'lblNote
        '
        Me.lblNote.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNote.Location = New System.Drawing.Point(39, 176)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(581, 19)
        Me.lblNote.TabIndex = 7
        Me.lblNote.Text = "     "
        '
        'btnConvert
        '
        Me.btnConvert.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnConvert.Location = New System.Drawing.Point(232, 212)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.Size = New System.Drawing.Size(110, 27)
        Me.btnConvert.TabIndex = 8
        Me.btnConvert.Text = "Convert"
        '
        'btnMerge
        '
        Me.btnMerge.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMerge.Location = New System.Drawing.Point(348, 212)
        Me.btnMerge.Name = "btnMerge"
        Me.btnMerge.Size = New System.Drawing.Size(180, 27)
        Me.btnMerge.TabIndex = 9
        Me.btnMerge.Text = "Merge ADMAXC_DB"
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnExit.Location = New System.Drawing.Point(534, 212)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(85, 27)
        Me.btnExit.TabIndex = 10
        Me.btnExit.Text = "Close"
        '
        'frmTool
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(659, 254)
        Me.Controls.Add(Me.lblInPath)
        Me.Controls.Add(Me.txtInPath)
        Me.Controls.Add(Me.btnBrowseIn)
        Me.Controls.Add(Me.lblOutPath)
        Me.Controls.Add(Me.txtOutPath)
        Me.Controls.Add(Me.btnBrowseOut)
        Me.Controls.Add(Me.grpDBType)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.btnConvert)
        Me.Controls.Add(Me.btnMerge)
        Me.Controls.Add(Me.btnExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTool"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Database Conversion Tool"
        Me.grpDBType.ResumeLayout(False)
        Me.grpDBType.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
