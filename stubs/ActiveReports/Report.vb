' Stand-in for ActiveReports written for this project: the report base class and its run engine
' (unbound mode: ReportStart, DataInitialize, FetchData until EOF, sections laid out onto pages).
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Drawing.Printing

Namespace Global.DataDynamics.ActiveReports

    Public Class Field
        Public Property Name As String
        Public Property Value As Object
        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class FieldCollection
        Inherits KeyedCollection(Of String, Field)

        Public Sub New()
            MyBase.New(StringComparer.OrdinalIgnoreCase)
        End Sub

        Protected Overrides Function GetKeyForItem(ByVal item As Field) As String
            Return item.Name
        End Function

        Public Overloads Function Add(ByVal name As String) As Field
            If Contains(name) Then Return MyBase.Item(name)
            Dim f As New Field(name)
            MyBase.Add(f)
            Return f
        End Function

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As Field
            Get
                Return Add(name)
            End Get
        End Property
    End Class

    Public Class Margins
        Public Property Top As Single = 1.0!
        Public Property Left As Single = 1.0!
        Public Property Right As Single = 1.0!
        Public Property Bottom As Single = 1.0!
    End Class

    Public Class PageSettings
        Private mKind As PaperKind = PaperKind.Letter
        Public Property PaperWidth As Single = 8.5!
        Public Property PaperHeight As Single = 11.0!
        Public Property PaperName As String
            Get
                Return mKind.ToString()
            End Get
            Set(ByVal v As String)
                Dim k As PaperKind
                If [Enum].TryParse(Of PaperKind)(v, True, k) Then PaperKind = k
            End Set
        End Property
        Public Property DefaultPaperSize As Boolean = True
        Public Property Orientation As Document.PageOrientation = Document.PageOrientation.Default
        Public Property Margins As New Margins

        Public Property PaperKind As PaperKind
            Get
                Return mKind
            End Get
            Set(ByVal v As PaperKind)
                mKind = v
                Select Case v
                    Case PaperKind.A3 : PaperWidth = 11.69291! : PaperHeight = 16.53543!
                    Case PaperKind.A4 : PaperWidth = 8.267716! : PaperHeight = 11.69291!
                    Case PaperKind.A5 : PaperWidth = 5.826772! : PaperHeight = 8.267716!
                    Case PaperKind.B4 : PaperWidth = 10.12! : PaperHeight = 14.33!
                    Case PaperKind.B5 : PaperWidth = 7.17! : PaperHeight = 10.12!
                    Case PaperKind.Letter : PaperWidth = 8.5! : PaperHeight = 11.0!
                    Case PaperKind.Legal : PaperWidth = 8.5! : PaperHeight = 14.0!
                End Select
            End Set
        End Property

        ''' <summary>Paper size in inches with the orientation applied.</summary>
        Friend Function PageSize() As SizeF
            Dim w As Single = PaperWidth, h As Single = PaperHeight
            If Orientation = Document.PageOrientation.Landscape Then Return New SizeF(Math.Max(w, h), Math.Min(w, h))
            If Orientation = Document.PageOrientation.Portrait Then Return New SizeF(Math.Min(w, h), Math.Max(w, h))
            Return New SizeF(w, h)
        End Function
    End Class

    ''' <summary>A laid-out section: items relative to its top-left corner.</summary>
    Friend Class Band
        Public Height As Single
        Public Items As New List(Of PageItem)
        Public NewPageAfter As Boolean
    End Class

    ''' <summary>Base class of the reports.</summary>
    Public Class ActiveReport
        Inherits Component
        Implements ISupportInitialize

        Public Class FetchEventArgs
            Inherits EventArgs
            Public Property EOF As Boolean = True
        End Class

        Public Delegate Sub FetchEventHandler(ByVal sender As Object, ByVal eArgs As FetchEventArgs)

        Public Event ReportStart As EventHandler
        Public Event DataInitialize As EventHandler
        Public Event FetchData As FetchEventHandler
        Public Event PageStart As EventHandler
        Public Event PageEnd As EventHandler
        Public Event ReportEnd As EventHandler

        Public ReadOnly Property Fields As New FieldCollection
        Public ReadOnly Property PageSettings As New PageSettings
        Public ReadOnly Property Sections As New SectionCollection
        Public ReadOnly Property StyleSheet As New Global.DDCssLib.StyleSheet
        Public Property Document As New Global.DataDynamics.ActiveReports.Document.Document()
        Public Property MasterReport As Boolean
        Public Property PrintWidth As Single = 6.5!
        Public Property ScriptLanguage As String = ""
        ''' <summary>
        ''' Script and ScriptLanguage are only stored, and this stub never runs the script, while
        ''' ActiveReports runs a report's script code along with its events.
        ''' </summary>
        Public Property Script As String = ""

        Private mCancel As Boolean
        Friend SummaryItems As New List(Of KeyValuePair(Of PageItem, TextBox))

        ' Page being filled
        Private mPage As Global.DataDynamics.ActiveReports.Document.Page
        Private mY As Single
        Private mBodyBottom As Single

        Public Shared Function CmToInch(ByVal cm As Single) As Single
            Return cm / 2.54!
        End Function

        Public Shared Function InchToCm(ByVal inch As Single) As Single
            Return inch * 2.54!
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>Stops the report; called from its own events.</summary>
        Public Sub Cancel()
            mCancel = True
        End Sub

        Public Sub [Stop]()
            mCancel = True
        End Sub

        Public Sub Run()
            Run(False)
        End Sub

        ''' <summary>Runs the report and fills Document.Pages.</summary>
        Public Sub Run(ByVal syncDocument As Boolean)
            Document.Pages.Clear()
            mPage = Nothing
            RunCore(AddressOf PlaceBand)
            If mPage IsNot Nothing Then FinishPage()
            mPage = Nothing
            If mCancel Then Document.Pages.Clear()
        End Sub

        ''' <summary>Runs as a subreport; returns its bands (no page header/footer).</summary>
        Friend Function RunAsChild() As List(Of Band)
            Dim bands As New List(Of Band)
            RunCore(AddressOf bands.Add)
            Return bands
        End Function

        Private Sub RunCore(ByVal sink As Action(Of Band))
            mCancel = False
            SummaryItems.Clear()
            For Each t As TextBox In AllControls.OfType(Of TextBox)()
                t.SumCount = 0 : t.SumValue = 0 : t.SumMin = Double.MaxValue : t.SumMax = Double.MinValue
            Next
            RaiseEvent ReportStart(Me, EventArgs.Empty)
            If mCancel Then Exit Sub
            RaiseEvent DataInitialize(Me, EventArgs.Empty)
            If mCancel Then Exit Sub

            ' Each group header is printed once, before the first record, and each group footer
            ' once, after the last, because no group field value is compared between records.
            ' ActiveReports instead starts a new group whenever a group header's DataField value
            ' changes.
            Dim headers As New List(Of Section), footers As New List(Of Section)
            Dim detail As Section = Nothing
            For Each s As Section In Sections
                If TypeOf s Is ReportHeader OrElse TypeOf s Is GroupHeader Then headers.Add(s)
                If TypeOf s Is ReportFooter OrElse TypeOf s Is GroupFooter Then footers.Add(s)
                If TypeOf s Is Detail Then detail = s
            Next

            Dim rows As Integer = 0
            Do
                Dim args As New FetchEventArgs
                ' A report that handles no FetchData (and has no data source) runs one record
                If FetchDataEvent Is Nothing Then args.EOF = (rows > 0)
                RaiseEvent FetchData(Me, args)
                If mCancel Then Exit Sub
                If args.EOF Then Exit Do
                BindFields()
                If rows = 0 Then
                    For Each s As Section In headers
                        EmitSection(s, sink)
                    Next
                End If
                rows += 1
                If detail IsNot Nothing Then EmitSection(detail, sink)
                If mCancel Then Exit Sub
            Loop
            If rows > 0 Then
                For Each s As Section In footers
                    EmitSection(s, sink)
                Next
            End If
            ' Summary boxes show the value over all records, on every page
            For Each kv As KeyValuePair(Of PageItem, TextBox) In SummaryItems
                kv.Key.Text = TextBox.FormatValue(kv.Value.SummaryValue(), kv.Value.OutputFormat)
            Next
            RaiseEvent ReportEnd(Me, EventArgs.Empty)
        End Sub

        Private Iterator Function AllControls() As IEnumerable(Of ARControl)
            For Each s As Section In Sections
                For Each c As ARControl In s.Controls
                    Yield c
                Next
            Next
        End Function

        ''' <summary>Gives each bound control the current field value; summary boxes accumulate it.</summary>
        Private Sub BindFields()
            For Each c As FieldControl In AllControls.OfType(Of FieldControl)()
                If String.IsNullOrEmpty(c.DataField) OrElse Not Fields.Contains(c.DataField) Then Continue For
                Dim v As Object = Fields(c.DataField).Value
                Dim t As TextBox = TryCast(c, TextBox)
                ' A summary box keeps accumulating across every record of the run, with no reset
                ' per group or page, whereas ActiveReports lets a text box scope its summary to a
                ' group or a page.
                If t IsNot Nothing AndAlso t.SummaryType <> SummaryType.None Then
                    t.AddSummary(v)
                    t.Value = t.SummaryValue()
                Else
                    c.Bind(v)
                End If
            Next
        End Sub

        Private Sub EmitSection(ByVal s As Section, ByVal sink As Action(Of Band))
            If Not s.Visible Then Exit Sub
            s.RaiseFormat()
            If Not s.Visible Then Exit Sub
            s.RaiseBeforePrint()
            sink(s.Render(Me))
            s.RaiseAfterPrint()
        End Sub

        Private Function FindSection(Of T As Section)() As T
            For Each s As Section In Sections
                If TypeOf s Is T Then Return DirectCast(s, T)
            Next
            Return Nothing
        End Function

        Private Sub NewPage()
            Dim sz As SizeF = PageSettings.PageSize()
            mPage = New Global.DataDynamics.ActiveReports.Document.Page(sz.Width, sz.Height)
            Document.Pages.Add(mPage)
            RaiseEvent PageStart(Me, EventArgs.Empty)
            mY = PageSettings.Margins.Top
            Dim ph As PageHeader = FindSection(Of PageHeader)()
            If ph IsNot Nothing AndAlso ph.Visible Then
                ph.RaiseFormat()
                ph.RaiseBeforePrint()
                Dim b As Band = ph.Render(Me)
                PutItems(b.Items, mY, 0)
                mY += b.Height
            End If
            mTopY = mY
            Dim pf As PageFooter = FindSection(Of PageFooter)()
            mBodyBottom = sz.Height - PageSettings.Margins.Bottom - If(pf IsNot Nothing AndAlso pf.Visible, pf.Height, 0)
        End Sub

        Private Sub FinishPage()
            Dim pf As PageFooter = FindSection(Of PageFooter)()
            If pf IsNot Nothing AndAlso pf.Visible Then
                pf.RaiseFormat()
                pf.RaiseBeforePrint()
                PutItems(pf.Render(Me).Items, mBodyBottom, 0)
            End If
            RaiseEvent PageEnd(Me, EventArgs.Empty)
        End Sub

        Private Sub PutItems(ByVal items As IEnumerable(Of PageItem), ByVal top As Single, ByVal cut As Single)
            For Each it As PageItem In items
                it.X += PageSettings.Margins.Left
                it.Y += top - cut
                mPage.Items.Add(it)
            Next
        End Sub

        ''' <summary>Puts a band on the current page, starting new pages as needed.</summary>
        Private Sub PlaceBand(ByVal b As Band)
            If mPage Is Nothing Then NewPage()
            If mY + b.Height > mBodyBottom + 0.001 AndAlso mPage.Items.Count > 0 AndAlso Not IsPageTop() Then
                FinishPage() : NewPage()
            End If
            Dim pending As List(Of PageItem) = b.Items
            Dim cut As Single = 0
            ' A band taller than the page is cut between its items
            While mY + (b.Height - cut) > mBodyBottom + 0.001
                Dim room As Single = mBodyBottom - mY
                Dim fit As New List(Of PageItem), rest As New List(Of PageItem)
                Dim nextCut As Single = cut + room
                For Each it As PageItem In pending
                    If it.Y + it.H <= cut + room + 0.001 Then
                        fit.Add(it)
                    Else
                        rest.Add(it)
                        If it.Y >= cut AndAlso it.Y < nextCut Then nextCut = Math.Max(cut + 0.01!, Math.Min(nextCut, it.Y))
                    End If
                Next
                If fit.Count = 0 AndAlso rest.Count > 0 AndAlso IsPageTop() Then
                    ' nothing fits a fresh page: clip the first item in place
                    fit.Add(rest(0)) : rest.RemoveAt(0)
                End If
                PutItems(fit, mY, cut)
                pending = rest
                If pending.Count = 0 Then
                    mY = mBodyBottom : cut = b.Height
                    Exit While
                End If
                cut = nextCut
                FinishPage() : NewPage()
            End While
            PutItems(pending, mY, cut)
            mY += Math.Max(0, b.Height - cut)
            If b.NewPageAfter Then
                FinishPage()
                mPage = Nothing
            End If
        End Sub

        Private mTopY As Single
        Private Function IsPageTop() As Boolean
            Return mY <= mTopY + 0.001
        End Function

    End Class

End Namespace
