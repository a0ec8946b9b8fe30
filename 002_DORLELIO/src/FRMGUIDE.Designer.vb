<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGuide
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGuide))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkGuide = New System.Windows.Forms.CheckBox()
        Me.lblGuide3 = New System.Windows.Forms.Label()
        Me.lblGuide1 = New System.Windows.Forms.Label()
        Me.frmAuthor = New System.Windows.Forms.Panel()
        Me.chkReview = New System.Windows.Forms.CheckBox()
        Me.chkInput = New System.Windows.Forms.CheckBox()
        Me.chkApprov = New System.Windows.Forms.CheckBox()
        Me.chkAdmin = New System.Windows.Forms.CheckBox()
        Me.lblGuide2 = New System.Windows.Forms.Label()
        Me.lblPERSON = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout
        Me.frmAuthor.SuspendLayout
        Me.SuspendLayout
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkGuide)
        Me.Panel1.Controls.Add(Me.lblGuide3)
        Me.Panel1.Controls.Add(Me.lblGuide1)
        Me.Panel1.Controls.Add(Me.frmAuthor)
        Me.Panel1.Controls.Add(Me.lblGuide2)
        Me.Panel1.Controls.Add(Me.lblPERSON)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("Arial", 9!)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(406, 265)
        Me.Panel1.TabIndex = 0
        '
        'chkGuide
        '
        Me.chkGuide.BackColor = System.Drawing.SystemColors.Control
        Me.chkGuide.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkGuide.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.chkGuide.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGuide.Location = New System.Drawing.Point(12, 186)
        Me.chkGuide.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkGuide.Name = "chkGuide"
        Me.chkGuide.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkGuide.Size = New System.Drawing.Size(274, 40)
        Me.chkGuide.TabIndex = 13
        Me.chkGuide.Text = "This screen will be close from next time by the automatic operation. "
        Me.chkGuide.UseVisualStyleBackColor = False
        '
        'lblGuide3
        '
        Me.lblGuide3.BackColor = System.Drawing.SystemColors.Control
        Me.lblGuide3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGuide3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblGuide3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGuide3.Location = New System.Drawing.Point(17, 140)
        Me.lblGuide3.Name = "lblGuide3"
        Me.lblGuide3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGuide3.Size = New System.Drawing.Size(353, 44)
        Me.lblGuide3.TabIndex = 12
        Me.lblGuide3.Text = "Password && authority can be changed by the administrator with ""Password Change"" " &
    "dialog."
        '
        'lblGuide1
        '
        Me.lblGuide1.AutoSize = True
        Me.lblGuide1.BackColor = System.Drawing.SystemColors.Control
        Me.lblGuide1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGuide1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblGuide1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGuide1.Location = New System.Drawing.Point(17, 10)
        Me.lblGuide1.Name = "lblGuide1"
        Me.lblGuide1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGuide1.Size = New System.Drawing.Size(125, 18)
        Me.lblGuide1.TabIndex = 9
        Me.lblGuide1.Text = "You logged in as"
        '
        'frmAuthor
        '
        Me.frmAuthor.BackColor = System.Drawing.SystemColors.Control
        Me.frmAuthor.Controls.Add(Me.chkReview)
        Me.frmAuthor.Controls.Add(Me.chkInput)
        Me.frmAuthor.Controls.Add(Me.chkApprov)
        Me.frmAuthor.Controls.Add(Me.chkAdmin)
        Me.frmAuthor.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmAuthor.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.frmAuthor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmAuthor.Location = New System.Drawing.Point(20, 62)
        Me.frmAuthor.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.frmAuthor.Name = "frmAuthor"
        Me.frmAuthor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmAuthor.Size = New System.Drawing.Size(350, 65)
        Me.frmAuthor.TabIndex = 14
        Me.frmAuthor.Text = "Frame1"
        '
        'chkReview
        '
        Me.chkReview.AutoCheck = False
        Me.chkReview.AutoSize = True
        Me.chkReview.BackColor = System.Drawing.SystemColors.Control
        Me.chkReview.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkReview.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.chkReview.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReview.Location = New System.Drawing.Point(219, 38)
        Me.chkReview.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkReview.Name = "chkReview"
        Me.chkReview.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkReview.Size = New System.Drawing.Size(80, 22)
        Me.chkReview.TabIndex = 11
        Me.chkReview.TabStop = False
        Me.chkReview.Text = "Review"
        Me.chkReview.UseVisualStyleBackColor = False
        '
        'chkInput
        '
        Me.chkInput.AutoCheck = False
        Me.chkInput.AutoSize = True
        Me.chkInput.BackColor = System.Drawing.SystemColors.Control
        Me.chkInput.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkInput.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.chkInput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInput.Location = New System.Drawing.Point(219, 6)
        Me.chkInput.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkInput.Name = "chkInput"
        Me.chkInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkInput.Size = New System.Drawing.Size(63, 22)
        Me.chkInput.TabIndex = 10
        Me.chkInput.TabStop = False
        Me.chkInput.Text = "Input"
        Me.chkInput.UseVisualStyleBackColor = False
        '
        'chkApprov
        '
        Me.chkApprov.AutoCheck = False
        Me.chkApprov.AutoSize = True
        Me.chkApprov.BackColor = System.Drawing.SystemColors.Control
        Me.chkApprov.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkApprov.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.chkApprov.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkApprov.Location = New System.Drawing.Point(51, 38)
        Me.chkApprov.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkApprov.Name = "chkApprov"
        Me.chkApprov.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkApprov.Size = New System.Drawing.Size(90, 22)
        Me.chkApprov.TabIndex = 9
        Me.chkApprov.TabStop = False
        Me.chkApprov.Text = "Approval"
        Me.chkApprov.UseVisualStyleBackColor = False
        '
        'chkAdmin
        '
        Me.chkAdmin.AutoCheck = False
        Me.chkAdmin.AutoSize = True
        Me.chkAdmin.BackColor = System.Drawing.SystemColors.Control
        Me.chkAdmin.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAdmin.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.chkAdmin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAdmin.Location = New System.Drawing.Point(51, 6)
        Me.chkAdmin.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkAdmin.Name = "chkAdmin"
        Me.chkAdmin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAdmin.Size = New System.Drawing.Size(121, 22)
        Me.chkAdmin.TabIndex = 8
        Me.chkAdmin.TabStop = False
        Me.chkAdmin.Text = "Administrator"
        Me.chkAdmin.UseVisualStyleBackColor = False
        '
        'lblGuide2
        '
        Me.lblGuide2.AutoSize = True
        Me.lblGuide2.BackColor = System.Drawing.SystemColors.Control
        Me.lblGuide2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGuide2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblGuide2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGuide2.Location = New System.Drawing.Point(17, 34)
        Me.lblGuide2.Name = "lblGuide2"
        Me.lblGuide2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGuide2.Size = New System.Drawing.Size(266, 18)
        Me.lblGuide2.TabIndex = 11
        Me.lblGuide2.Text = "and you have the following authority."
        '
        'lblPERSON
        '
        Me.lblPERSON.BackColor = System.Drawing.SystemColors.Control
        Me.lblPERSON.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPERSON.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblPERSON.ForeColor = System.Drawing.Color.Blue
        Me.lblPERSON.Location = New System.Drawing.Point(153, 10)
        Me.lblPERSON.Name = "lblPERSON"
        Me.lblPERSON.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPERSON.Size = New System.Drawing.Size(217, 18)
        Me.lblPERSON.TabIndex = 10
        Me.lblPERSON.Text = """Guest"""
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnClose.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold)
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClose.Location = New System.Drawing.Point(308, 221)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnClose.Size = New System.Drawing.Size(80, 31)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'frmGuide
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96!, 96!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(406, 265)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 9!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGuide"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " - [Guidance]"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout
        Me.frmAuthor.ResumeLayout(False)
        Me.frmAuthor.PerformLayout
        Me.ResumeLayout(False)

End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents chkGuide As System.Windows.Forms.CheckBox
    Public WithEvents lblGuide3 As System.Windows.Forms.Label
    Public WithEvents lblGuide1 As System.Windows.Forms.Label
    Public WithEvents frmAuthor As System.Windows.Forms.Panel
    Public WithEvents chkReview As System.Windows.Forms.CheckBox
    Public WithEvents chkInput As System.Windows.Forms.CheckBox
    Public WithEvents chkApprov As System.Windows.Forms.CheckBox
    Public WithEvents chkAdmin As System.Windows.Forms.CheckBox
    Public WithEvents lblGuide2 As System.Windows.Forms.Label
    Public WithEvents lblPERSON As System.Windows.Forms.Label
    Public WithEvents btnClose As System.Windows.Forms.Button
End Class
