<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgPlanUpdate1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgPlanUpdate1))
        Me.lblGuide = New System.Windows.Forms.Label()
        Me.lblStatusOn = New System.Windows.Forms.Label()
        Me.lblItem = New System.Windows.Forms.Label()
        Me.lblOS = New System.Windows.Forms.Label()
        Me.lblMP = New System.Windows.Forms.Label()
        Me.lblRate = New System.Windows.Forms.Label()
        Me.lblNonCritical = New System.Windows.Forms.Label()
        Me.lblCritical = New System.Windows.Forms.Label()
        Me.lblRateN = New System.Windows.Forms.Label()
        Me.lblMPN = New System.Windows.Forms.Label()
        Me.lblOSN = New System.Windows.Forms.Label()
        Me.lblRateC = New System.Windows.Forms.Label()
        Me.lblMPC = New System.Windows.Forms.Label()
        Me.lblOSC = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lblSignin = New System.Windows.Forms.Label()
        Me.txtSCODE = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'lblGuide
        '
        Me.lblGuide.AutoSize = True
        Me.lblGuide.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGuide.Location = New System.Drawing.Point(17, 11)
        Me.lblGuide.Name = "lblGuide"
        Me.lblGuide.Size = New System.Drawing.Size(327, 75)
        Me.lblGuide.TabIndex = 0
        Me.lblGuide.Text = resources.GetString("lblGuide.Text")
        '
        'lblStatusOn
        '
        Me.lblStatusOn.AutoSize = True
        Me.lblStatusOn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusOn.Location = New System.Drawing.Point(17, 109)
        Me.lblStatusOn.Name = "lblStatusOn"
        Me.lblStatusOn.Size = New System.Drawing.Size(72, 15)
        Me.lblStatusOn.TabIndex = 1
        Me.lblStatusOn.Text = "Status On : "
        '
        'lblItem
        '
        Me.lblItem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblItem.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem.Location = New System.Drawing.Point(14, 130)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(102, 33)
        Me.lblItem.TabIndex = 2
        Me.lblItem.Text = "Item"
        Me.lblItem.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOS
        '
        Me.lblOS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOS.Location = New System.Drawing.Point(118, 130)
        Me.lblOS.Name = "lblOS"
        Me.lblOS.Size = New System.Drawing.Size(77, 33)
        Me.lblOS.TabIndex = 3
        Me.lblOS.Text = "Outstand'g"
        Me.lblOS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMP
        '
        Me.lblMP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMP.Location = New System.Drawing.Point(196, 130)
        Me.lblMP.Name = "lblMP"
        Me.lblMP.Size = New System.Drawing.Size(77, 33)
        Me.lblMP.TabIndex = 4
        Me.lblMP.Text = "Monthly" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Planned"
        Me.lblMP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRate
        '
        Me.lblRate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRate.Location = New System.Drawing.Point(274, 130)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Size = New System.Drawing.Size(77, 33)
        Me.lblRate.TabIndex = 5
        Me.lblRate.Text = "Rate (%)"
        Me.lblRate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNonCritical
        '
        Me.lblNonCritical.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNonCritical.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonCritical.Location = New System.Drawing.Point(14, 165)
        Me.lblNonCritical.Name = "lblNonCritical"
        Me.lblNonCritical.Size = New System.Drawing.Size(102, 33)
        Me.lblNonCritical.TabIndex = 6
        Me.lblNonCritical.Text = "Non-Critical"
        Me.lblNonCritical.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCritical
        '
        Me.lblCritical.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCritical.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCritical.Location = New System.Drawing.Point(14, 199)
        Me.lblCritical.Name = "lblCritical"
        Me.lblCritical.Size = New System.Drawing.Size(102, 33)
        Me.lblCritical.TabIndex = 7
        Me.lblCritical.Text = "Critical"
        Me.lblCritical.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRateN
        '
        Me.lblRateN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRateN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRateN.Location = New System.Drawing.Point(274, 165)
        Me.lblRateN.Name = "lblRateN"
        Me.lblRateN.Size = New System.Drawing.Size(77, 33)
        Me.lblRateN.TabIndex = 10
        Me.lblRateN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMPN
        '
        Me.lblMPN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMPN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMPN.Location = New System.Drawing.Point(196, 165)
        Me.lblMPN.Name = "lblMPN"
        Me.lblMPN.Size = New System.Drawing.Size(77, 33)
        Me.lblMPN.TabIndex = 9
        Me.lblMPN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOSN
        '
        Me.lblOSN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOSN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOSN.Location = New System.Drawing.Point(118, 165)
        Me.lblOSN.Name = "lblOSN"
        Me.lblOSN.Size = New System.Drawing.Size(77, 33)
        Me.lblOSN.TabIndex = 8
        Me.lblOSN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRateC
        '
        Me.lblRateC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRateC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRateC.Location = New System.Drawing.Point(274, 199)
        Me.lblRateC.Name = "lblRateC"
        Me.lblRateC.Size = New System.Drawing.Size(77, 33)
        Me.lblRateC.TabIndex = 13
        Me.lblRateC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMPC
        '
        Me.lblMPC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMPC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMPC.Location = New System.Drawing.Point(196, 199)
        Me.lblMPC.Name = "lblMPC"
        Me.lblMPC.Size = New System.Drawing.Size(77, 33)
        Me.lblMPC.TabIndex = 12
        Me.lblMPC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOSC
        '
        Me.lblOSC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOSC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOSC.Location = New System.Drawing.Point(118, 199)
        Me.lblOSC.Name = "lblOSC"
        Me.lblOSC.Size = New System.Drawing.Size(77, 33)
        Me.lblOSC.TabIndex = 11
        Me.lblOSC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(266, 256)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(85, 29)
        Me.btnCancel.TabIndex = 132
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.Transparent
        Me.btnOK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(175, 256)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(85, 29)
        Me.btnOK.TabIndex = 131
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'lblSignin
        '
        Me.lblSignin.AutoSize = True
        Me.lblSignin.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSignin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSignin.Location = New System.Drawing.Point(34, 239)
        Me.lblSignin.Name = "lblSignin"
        Me.lblSignin.Size = New System.Drawing.Size(109, 14)
        Me.lblSignin.TabIndex = 133
        Me.lblSignin.Text = "Sign in (Ship code)"
        '
        'txtSCODE
        '
        Me.txtSCODE.Location = New System.Drawing.Point(46, 261)
        Me.txtSCODE.MaxLength = 3
        Me.txtSCODE.Name = "txtSCODE"
        Me.txtSCODE.Size = New System.Drawing.Size(82, 21)
        Me.txtSCODE.TabIndex = 134
        Me.txtSCODE.WordWrap = False
        '
        'dlgPlanUpdate1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(365, 292)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtSCODE)
        Me.Controls.Add(Me.lblSignin)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblRateC)
        Me.Controls.Add(Me.lblMPC)
        Me.Controls.Add(Me.lblOSC)
        Me.Controls.Add(Me.lblRateN)
        Me.Controls.Add(Me.lblMPN)
        Me.Controls.Add(Me.lblOSN)
        Me.Controls.Add(Me.lblCritical)
        Me.Controls.Add(Me.lblNonCritical)
        Me.Controls.Add(Me.lblRate)
        Me.Controls.Add(Me.lblMP)
        Me.Controls.Add(Me.lblOS)
        Me.Controls.Add(Me.lblItem)
        Me.Controls.Add(Me.lblStatusOn)
        Me.Controls.Add(Me.lblGuide)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgPlanUpdate1"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Original Plan Update"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblGuide As System.Windows.Forms.Label
    Friend WithEvents lblStatusOn As System.Windows.Forms.Label
    Friend WithEvents lblItem As System.Windows.Forms.Label
    Friend WithEvents lblOS As System.Windows.Forms.Label
    Friend WithEvents lblMP As System.Windows.Forms.Label
    Friend WithEvents lblRate As System.Windows.Forms.Label
    Friend WithEvents lblNonCritical As System.Windows.Forms.Label
    Friend WithEvents lblCritical As System.Windows.Forms.Label
    Friend WithEvents lblRateN As System.Windows.Forms.Label
    Friend WithEvents lblMPN As System.Windows.Forms.Label
    Friend WithEvents lblOSN As System.Windows.Forms.Label
    Friend WithEvents lblRateC As System.Windows.Forms.Label
    Friend WithEvents lblMPC As System.Windows.Forms.Label
    Friend WithEvents lblOSC As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblSignin As System.Windows.Forms.Label
    Friend WithEvents txtSCODE As System.Windows.Forms.TextBox

End Class
