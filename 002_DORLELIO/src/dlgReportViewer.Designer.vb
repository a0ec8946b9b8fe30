<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgReportViewer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgReportViewer))
        Me.arReportView = New DataDynamics.ActiveReports.Viewer.Viewer
        Me.SuspendLayout()
        '
        'arReportView
        '
        Me.arReportView.BackColor = System.Drawing.SystemColors.Control
        Me.arReportView.ColorTheme = DataDynamics.ActiveReports.Toolbar.ColorTheme.System
        Me.arReportView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.arReportView.Document = New DataDynamics.ActiveReports.Document.Document("ARNet Document")
        Me.arReportView.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.arReportView.Location = New System.Drawing.Point(0, 0)
        Me.arReportView.Margin = New System.Windows.Forms.Padding(5)
        Me.arReportView.Name = "arReportView"
        Me.arReportView.ReportViewer.AllowSplitter = False
        Me.arReportView.ReportViewer.CurrentPage = 0
        Me.arReportView.ReportViewer.MultiplePageCols = 3
        Me.arReportView.ReportViewer.MultiplePageRows = 2
        Me.arReportView.ReportViewer.ViewType = DataDynamics.ActiveReports.Viewer.ViewType.Normal
        Me.arReportView.Size = New System.Drawing.Size(1170, 756)
        Me.arReportView.TabIndex = 3
        Me.arReportView.TableOfContents.Text = "Contents"
        Me.arReportView.TableOfContents.Width = 300
        Me.arReportView.TabTitleLength = 35
        Me.arReportView.Toolbar.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'dlgReportViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1170, 756)
        Me.Controls.Add(Me.arReportView)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "dlgReportViewer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Print Preview"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents arReportView As DataDynamics.ActiveReports.Viewer.Viewer
End Class
