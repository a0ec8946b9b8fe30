<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSort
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblKey1 = New System.Windows.Forms.Label()
        Me.cmbKey1 = New System.Windows.Forms.ComboBox()
        Me.cmbOrder1 = New System.Windows.Forms.ComboBox()
        Me.lblKey2 = New System.Windows.Forms.Label()
        Me.cmbKey2 = New System.Windows.Forms.ComboBox()
        Me.cmbOrder2 = New System.Windows.Forms.ComboBox()
        Me.lblKey3 = New System.Windows.Forms.Label()
        Me.cmbKey3 = New System.Windows.Forms.ComboBox()
        Me.cmbOrder3 = New System.Windows.Forms.ComboBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblKey1
        '
        Me.lblKey1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKey1.Location = New System.Drawing.Point(12, 18)
        Me.lblKey1.Name = "lblKey1"
        Me.lblKey1.Size = New System.Drawing.Size(90, 15)
        Me.lblKey1.TabIndex = 0
        Me.lblKey1.Text = "Sort Key 1 :"
        Me.lblKey1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbKey1
        '
        Me.cmbKey1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbKey1.Location = New System.Drawing.Point(108, 15)
        Me.cmbKey1.Name = "cmbKey1"
        Me.cmbKey1.Size = New System.Drawing.Size(160, 23)
        Me.cmbKey1.TabIndex = 1
        Me.cmbKey1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmbOrder1
        '
        Me.cmbOrder1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOrder1.Location = New System.Drawing.Point(274, 15)
        Me.cmbOrder1.Name = "cmbOrder1"
        Me.cmbOrder1.Size = New System.Drawing.Size(100, 23)
        Me.cmbOrder1.TabIndex = 2
        Me.cmbOrder1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblKey2
        '
        Me.lblKey2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKey2.Location = New System.Drawing.Point(12, 48)
        Me.lblKey2.Name = "lblKey2"
        Me.lblKey2.Size = New System.Drawing.Size(90, 15)
        Me.lblKey2.TabIndex = 3
        Me.lblKey2.Text = "Sort Key 2 :"
        Me.lblKey2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbKey2
        '
        Me.cmbKey2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbKey2.Location = New System.Drawing.Point(108, 45)
        Me.cmbKey2.Name = "cmbKey2"
        Me.cmbKey2.Size = New System.Drawing.Size(160, 23)
        Me.cmbKey2.TabIndex = 4
        Me.cmbKey2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmbOrder2
        '
        Me.cmbOrder2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOrder2.Location = New System.Drawing.Point(274, 45)
        Me.cmbOrder2.Name = "cmbOrder2"
        Me.cmbOrder2.Size = New System.Drawing.Size(100, 23)
        Me.cmbOrder2.TabIndex = 5
        Me.cmbOrder2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblKey3
        '
        Me.lblKey3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKey3.Location = New System.Drawing.Point(12, 78)
        Me.lblKey3.Name = "lblKey3"
        Me.lblKey3.Size = New System.Drawing.Size(90, 15)
        Me.lblKey3.TabIndex = 6
        Me.lblKey3.Text = "Sort Key 3 :"
        Me.lblKey3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbKey3
        '
        Me.cmbKey3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbKey3.Location = New System.Drawing.Point(108, 75)
        Me.cmbKey3.Name = "cmbKey3"
        Me.cmbKey3.Size = New System.Drawing.Size(160, 23)
        Me.cmbKey3.TabIndex = 7
        Me.cmbKey3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmbOrder3
        '
        Me.cmbOrder3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOrder3.Location = New System.Drawing.Point(274, 75)
        Me.cmbOrder3.Name = "cmbOrder3"
        Me.cmbOrder3.Size = New System.Drawing.Size(100, 23)
        Me.cmbOrder3.TabIndex = 8
        Me.cmbOrder3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(200, 112)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(83, 25)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(290, 112)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(83, 25)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'dlgSort
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(386, 150)
        Me.Controls.Add(Me.lblKey1)
        Me.Controls.Add(Me.cmbKey1)
        Me.Controls.Add(Me.cmbOrder1)
        Me.Controls.Add(Me.lblKey2)
        Me.Controls.Add(Me.cmbKey2)
        Me.Controls.Add(Me.cmbOrder2)
        Me.Controls.Add(Me.lblKey3)
        Me.Controls.Add(Me.cmbKey3)
        Me.Controls.Add(Me.cmbOrder3)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSort"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sort"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblKey1 As System.Windows.Forms.Label
    Friend WithEvents cmbKey1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOrder1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblKey2 As System.Windows.Forms.Label
    Friend WithEvents cmbKey2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOrder2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblKey3 As System.Windows.Forms.Label
    Friend WithEvents cmbKey3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOrder3 As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
