<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgPrintOption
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
        Me.opt1 = New System.Windows.Forms.RadioButton()
        Me.lblGuide = New System.Windows.Forms.Label()
        Me.opt2 = New System.Windows.Forms.RadioButton()
        Me.opt3 = New System.Windows.Forms.RadioButton()
        Me.pnlPage = New System.Windows.Forms.Panel()
        Me.lblSP = New System.Windows.Forms.Label()
        Me.txtEndNo = New System.Windows.Forms.TextBox()
        Me.txtStartNo = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.pnlPage.SuspendLayout()
        Me.SuspendLayout()
        '
        'opt1
        '
        Me.opt1.AutoSize = True
        Me.opt1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.opt1.Location = New System.Drawing.Point(26, 43)
        Me.opt1.Name = "opt1"
        Me.opt1.Size = New System.Drawing.Size(73, 19)
        Me.opt1.TabIndex = 0
        Me.opt1.TabStop = True
        Me.opt1.Text = "This one"
        Me.opt1.UseVisualStyleBackColor = True
        '
        'lblGuide
        '
        Me.lblGuide.AutoSize = True
        Me.lblGuide.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblGuide.ForeColor = System.Drawing.Color.Navy
        Me.lblGuide.Location = New System.Drawing.Point(23, 16)
        Me.lblGuide.Name = "lblGuide"
        Me.lblGuide.Size = New System.Drawing.Size(137, 16)
        Me.lblGuide.TabIndex = 1
        Me.lblGuide.Text = "Select printing item."
        '
        'opt2
        '
        Me.opt2.AutoSize = True
        Me.opt2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.opt2.Location = New System.Drawing.Point(26, 68)
        Me.opt2.Name = "opt2"
        Me.opt2.Size = New System.Drawing.Size(96, 19)
        Me.opt2.TabIndex = 1
        Me.opt2.TabStop = True
        Me.opt2.Text = "Select items"
        Me.opt2.UseVisualStyleBackColor = True
        '
        'opt3
        '
        Me.opt3.AutoSize = True
        Me.opt3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.opt3.Location = New System.Drawing.Point(26, 121)
        Me.opt3.Name = "opt3"
        Me.opt3.Size = New System.Drawing.Size(117, 19)
        Me.opt3.TabIndex = 4
        Me.opt3.TabStop = True
        Me.opt3.Text = "All display items"
        Me.opt3.UseVisualStyleBackColor = True
        '
        'pnlPage
        '
        Me.pnlPage.Controls.Add(Me.lblSP)
        Me.pnlPage.Controls.Add(Me.txtEndNo)
        Me.pnlPage.Controls.Add(Me.txtStartNo)
        Me.pnlPage.Location = New System.Drawing.Point(48, 92)
        Me.pnlPage.Name = "pnlPage"
        Me.pnlPage.Size = New System.Drawing.Size(226, 25)
        Me.pnlPage.TabIndex = 4
        '
        'lblSP
        '
        Me.lblSP.AutoSize = True
        Me.lblSP.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblSP.Location = New System.Drawing.Point(105, 2)
        Me.lblSP.Name = "lblSP"
        Me.lblSP.Size = New System.Drawing.Size(14, 19)
        Me.lblSP.TabIndex = 2
        Me.lblSP.Text = "-"
        '
        'txtEndNo
        '
        Me.txtEndNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtEndNo.Location = New System.Drawing.Point(124, 2)
        Me.txtEndNo.MaxLength = 7
        Me.txtEndNo.Name = "txtEndNo"
        Me.txtEndNo.Size = New System.Drawing.Size(96, 21)
        Me.txtEndNo.TabIndex = 3
        Me.txtEndNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEndNo.WordWrap = False
        '
        'txtStartNo
        '
        Me.txtStartNo.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtStartNo.Location = New System.Drawing.Point(2, 2)
        Me.txtStartNo.MaxLength = 7
        Me.txtStartNo.Name = "txtStartNo"
        Me.txtStartNo.Size = New System.Drawing.Size(96, 21)
        Me.txtStartNo.TabIndex = 2
        Me.txtStartNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtStartNo.WordWrap = False
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnOK.Location = New System.Drawing.Point(105, 148)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(85, 32)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Location = New System.Drawing.Point(203, 148)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(85, 32)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'dlgPrintOption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(300, 186)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.pnlPage)
        Me.Controls.Add(Me.opt3)
        Me.Controls.Add(Me.opt2)
        Me.Controls.Add(Me.lblGuide)
        Me.Controls.Add(Me.opt1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgPrintOption"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Print Option"
        Me.pnlPage.ResumeLayout(False)
        Me.pnlPage.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents opt1 As System.Windows.Forms.RadioButton
    Friend WithEvents lblGuide As System.Windows.Forms.Label
    Friend WithEvents opt2 As System.Windows.Forms.RadioButton
    Friend WithEvents opt3 As System.Windows.Forms.RadioButton
    Friend WithEvents pnlPage As System.Windows.Forms.Panel
    Friend WithEvents lblSP As System.Windows.Forms.Label
    Friend WithEvents txtEndNo As System.Windows.Forms.TextBox
    Friend WithEvents txtStartNo As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
