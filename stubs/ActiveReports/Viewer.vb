' Stand-in for ActiveReports written for this project: a plain WinForms viewer that shows the
' document's pages one under another, with a tool bar whose tools keep a fixed order.
Namespace Global.DataDynamics.ActiveReports.Toolbar

    Public Enum ColorTheme
        System = 0
        Office2003 = 1
    End Enum

    Public MustInherit Class Tool
        Friend Item As ToolStripItem
        Public Property Id As Integer
        Public Property Tag As Object

        Public Property Caption As String
            Get
                Return Item.Text
            End Get
            Set(ByVal v As String)
                Item.Text = v
            End Set
        End Property

        Public Property ToolTip As String
            Get
                Return Item.ToolTipText
            End Get
            Set(ByVal v As String)
                Item.ToolTipText = v
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return Item.Available
            End Get
            Set(ByVal v As Boolean)
                Item.Available = v
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return Item.Enabled
            End Get
            Set(ByVal v As Boolean)
                Item.Enabled = v
            End Set
        End Property
    End Class

    Public Class Button
        Inherits Tool
        Public Property Shortcut As Keys
        Public Sub New()
            Item = New ToolStripButton()
        End Sub
        Friend Sub New(ByVal it As ToolStripItem)
            Item = it
        End Sub
    End Class

    Public Class Separator
        Inherits Tool
        Public Sub New()
            Item = New ToolStripSeparator()
        End Sub
    End Class

    Public Class ToolClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Tool As Tool
        Public Sub New(ByVal tool As Tool)
            Me.Tool = tool
        End Sub
    End Class

    Public Class ToolsCollection
        Inherits System.Collections.ObjectModel.Collection(Of Tool)
        Private mStrip As ToolStrip
        Private mOwner As Toolbar
        Friend Sub New(ByVal owner As Toolbar)
            mOwner = owner
            mStrip = owner.ToolStrip
        End Sub
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal t As Tool)
            MyBase.InsertItem(index, t)
            mStrip.Items.Insert(index, t.Item)
            If Not TypeOf t.Item Is ToolStripControlHost Then AddHandler t.Item.Click, Sub() mOwner.RaiseToolClick(t)
        End Sub
        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            mStrip.Items.Remove(Me(index).Item)
            MyBase.RemoveItem(index)
        End Sub
    End Class

    Public Class Toolbar
        Public ReadOnly Property ToolStrip As New ToolStrip
        Public ReadOnly Property Tools As ToolsCollection

        Public Property Font As Font
            Get
                Return ToolStrip.Font
            End Get
            Set(ByVal v As Font)
                ToolStrip.Font = v
            End Set
        End Property

        Friend Event ToolClick(ByVal t As Tool)
        Friend Sub RaiseToolClick(ByVal t As Tool)
            RaiseEvent ToolClick(t)
        End Sub

        Friend Sub New()
            Tools = New ToolsCollection(Me)
            ToolStrip.GripStyle = ToolStripGripStyle.Hidden
            ToolStrip.Dock = DockStyle.Top
            ' Fixed order: the callers address tools by index
            Dim names As String() = {"目次", "-", "印刷(&P)...", "-", "コピー", "-", "検索", "-",
                "1ページ", "複数ページ", "連続スクロール", "-", "縮小", "拡大", "%", "-",
                "前のページ", "次のページ", "#", "-", "戻る(&B)", "進む(&F)", "-", "更新"}
            For i As Integer = 0 To names.Length - 1
                Dim t As Tool
                If names(i) = "-" Then
                    t = New Separator()
                ElseIf names(i) = "%" Then
                    Dim cb As New ToolStripComboBox
                    cb.DropDownStyle = ComboBoxStyle.DropDownList
                    cb.Items.AddRange(New Object() {"500%", "400%", "300%", "200%", "150%", "100%", "75%", "50%", "ページ幅", "ページ全体"})
                    cb.SelectedIndex = 5
                    t = New Button(cb)
                ElseIf names(i) = "#" Then
                    Dim tb As New ToolStripTextBox
                    tb.Width = 50
                    tb.ReadOnly = True
                    t = New Button(tb)
                Else
                    t = New Button()
                    t.Caption = names(i)
                End If
                t.Id = i
                t.ToolTip = names(i).Replace("(&P)...", "").Replace("(&B)", "").Replace("(&F)", "")
                Tools.Add(t)
            Next
        End Sub

    End Class

End Namespace

Namespace Global.DataDynamics.ActiveReports.Viewer

    Public Enum ViewType
        Normal = 0
        Multipage = 1
        Continuous = 2
    End Enum

    ''' <summary>
    ''' Text, Width and Visible are only stored, and the stub shows no table-of-contents pane, which
    ''' the ActiveReports viewer can display beside the pages.
    ''' </summary>
    Public Class TableOfContents
        Public Property Text As String = ""
        Public Property Width As Integer
        Public Property Visible As Boolean
    End Class

    Public Class ReportViewer
        ''' <summary>
        ''' ViewType and the multipage column and row counts are stored but never read, so pages are
        ''' always drawn one under another. The ActiveReports viewer switches between single-page,
        ''' multipage and continuous layouts.
        ''' </summary>
        Public Property ViewType As ViewType = ViewType.Normal
        Public Property CurrentPage As Integer
        Public Property MultiplePageCols As Integer = 3
        Public Property MultiplePageRows As Integer = 2
        Public Property AllowSplitter As Boolean
        Public Property Zoom As Single = 1.0!
    End Class

    ''' <summary>Shows the pages of a document.</summary>
    Public Class Viewer
        Inherits UserControl

        Private mDoc As Global.DataDynamics.ActiveReports.Document.Document
        Private WithEvents mPanel As New Panel
        Private WithEvents mCanvas As New PictureBox

        Public ReadOnly Property Toolbar As New Global.DataDynamics.ActiveReports.Toolbar.Toolbar
        Public ReadOnly Property TableOfContents As New TableOfContents
        Public ReadOnly Property ReportViewer As New ReportViewer
        Public Property ColorTheme As Global.DataDynamics.ActiveReports.Toolbar.ColorTheme
        Public Property TabTitleLength As Integer

        Public Event ToolClick As EventHandler(Of Global.DataDynamics.ActiveReports.Toolbar.ToolClickEventArgs)

        Private Const Gap As Integer = 12

        Public Sub New()
            AddHandler Toolbar.ToolClick, AddressOf DoTool
            mPanel.Dock = DockStyle.Fill
            mPanel.AutoScroll = True
            mPanel.BackColor = SystemColors.AppWorkspace
            mCanvas.Location = New Point(0, 0)
            mPanel.Controls.Add(mCanvas)
            Controls.Add(mPanel)
            Controls.Add(Toolbar.ToolStrip)
            AddHandler CType(Toolbar.Tools(14).Item, ToolStripComboBox).SelectedIndexChanged, AddressOf ZoomChanged
        End Sub

        Public Property Document As Global.DataDynamics.ActiveReports.Document.Document
            Get
                Return mDoc
            End Get
            Set(ByVal v As Global.DataDynamics.ActiveReports.Document.Document)
                mDoc = v
                ReportViewer.CurrentPage = 0
                RefreshView()
            End Set
        End Property

        Private Function Dpi() As Single
            Return 96.0! * ReportViewer.Zoom
        End Function

        ''' <summary>Sizes the canvas to hold all pages stacked.</summary>
        Private Sub RefreshView()
            Dim w As Integer = 100, h As Integer = Gap
            If mDoc IsNot Nothing Then
                For Each p As Global.DataDynamics.ActiveReports.Document.Page In mDoc.Pages
                    w = Math.Max(w, CInt(p.Width * Dpi()) + Gap * 2)
                    h += CInt(p.Height * Dpi()) + Gap
                Next
            End If
            mCanvas.Size = New Size(w, h)
            mCanvas.Invalidate()
            Dim pi As Global.DataDynamics.ActiveReports.Toolbar.Tool = Toolbar.Tools(18)
            pi.Caption = If(mDoc Is Nothing OrElse mDoc.Pages.Count = 0, "", (ReportViewer.CurrentPage + 1) & "/" & mDoc.Pages.Count)
        End Sub

        Private Sub mCanvas_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles mCanvas.Paint
            If mDoc Is Nothing Then Exit Sub
            Dim y As Single = Gap
            For Each p As Global.DataDynamics.ActiveReports.Document.Page In mDoc.Pages
                Dim r As New Rectangle(Gap, CInt(y), CInt(p.Width * Dpi()), CInt(p.Height * Dpi()))
                If r.IntersectsWith(e.ClipRectangle) Then
                    e.Graphics.FillRectangle(Brushes.White, r)
                    e.Graphics.DrawRectangle(Pens.Black, r)
                    p.Draw(e.Graphics, Dpi(), r.X, r.Y)
                End If
                y += r.Height + Gap
            Next
        End Sub

        Private Sub ShowPage(ByVal index As Integer)
            If mDoc Is Nothing OrElse mDoc.Pages.Count = 0 Then Exit Sub
            index = Math.Max(0, Math.Min(mDoc.Pages.Count - 1, index))
            ReportViewer.CurrentPage = index
            Dim y As Integer = Gap
            For i As Integer = 0 To index - 1
                y += CInt(mDoc.Pages(i).Height * Dpi()) + Gap
            Next
            mPanel.AutoScrollPosition = New Point(-mPanel.AutoScrollPosition.X, y)
            RefreshView()
        End Sub

        Private Sub ZoomChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim cb As ToolStripComboBox = CType(sender, ToolStripComboBox)
            Dim s As String = CStr(cb.SelectedItem)
            Dim z As Single
            If s.EndsWith("%") AndAlso Single.TryParse(s.TrimEnd("%"c), z) Then
                ReportViewer.Zoom = z / 100.0!
            ElseIf mDoc IsNot Nothing AndAlso mDoc.Pages.Count > 0 Then
                Dim p As Global.DataDynamics.ActiveReports.Document.Page = mDoc.Pages(0)
                Dim fw As Single = (mPanel.ClientSize.Width - Gap * 3) / (p.Width * 96.0!)
                Dim fh As Single = (mPanel.ClientSize.Height - Gap * 2) / (p.Height * 96.0!)
                ReportViewer.Zoom = Math.Max(0.1!, If(cb.SelectedIndex = 8, fw, Math.Min(fw, fh)))
            End If
            RefreshView()
        End Sub

        Private Sub DoTool(ByVal t As Global.DataDynamics.ActiveReports.Toolbar.Tool)
            Dim cb As ToolStripComboBox = CType(Toolbar.Tools(14).Item, ToolStripComboBox)
            ' Only the print, zoom-out, zoom-in and previous/next-page tools act here. The
            ' table-of-contents, copy, find, view-type, back, forward and refresh tools only raise
            ' ToolClick, whereas in the ActiveReports viewer each of them performs its own action.
            Select Case Toolbar.Tools.IndexOf(t)
                Case 2 : If mDoc IsNot Nothing Then mDoc.Print(True, True)
                Case 12 : If cb.SelectedIndex < 7 Then cb.SelectedIndex += 1
                Case 13 : If cb.SelectedIndex > 0 AndAlso cb.SelectedIndex < 8 Then cb.SelectedIndex -= 1
                Case 16 : ShowPage(ReportViewer.CurrentPage - 1)
                Case 17 : ShowPage(ReportViewer.CurrentPage + 1)
            End Select
            RaiseEvent ToolClick(Me, New Global.DataDynamics.ActiveReports.Toolbar.ToolClickEventArgs(t))
        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            For Each t As Global.DataDynamics.ActiveReports.Toolbar.Tool In Toolbar.Tools
                Dim b As Global.DataDynamics.ActiveReports.Toolbar.Button = TryCast(t, Global.DataDynamics.ActiveReports.Toolbar.Button)
                If b IsNot Nothing AndAlso b.Shortcut <> Keys.None AndAlso b.Shortcut = keyData AndAlso b.Visible Then
                    DoTool(b)
                    Return True
                End If
            Next
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function
    End Class

End Namespace
