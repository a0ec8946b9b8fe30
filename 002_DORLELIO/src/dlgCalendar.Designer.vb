<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgCalendar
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
        Me.calMonth = New System.Windows.Forms.MonthCalendar()
        Me.SuspendLayout()
        '
        'calMonth
        '
        Me.calMonth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.calMonth.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.calMonth.Location = New System.Drawing.Point(0, 0)
        Me.calMonth.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.calMonth.MaxSelectionCount = 1
        Me.calMonth.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.calMonth.Name = "calMonth"
        Me.calMonth.TabIndex = 0
        '
        'dlgCalendar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(201, 164)
        Me.Controls.Add(Me.calMonth)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgCalendar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Calendar"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents calMonth As System.Windows.Forms.MonthCalendar


End Class
