' Stand-in for the report engine: a section report and the engine that runs it. Run() raises
' ReportStart and DataInitialize, then FetchData until EOF; each record prints the group headers
' whose field changed, the detail and the closing group footers, every section raising Format,
' BeforePrint and AfterPrint. Printed sections are laid out on pages of Document.
Imports System.ComponentModel
Imports System.Data
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Namespace GrapeCity.ActiveReports

    Public Class SectionReport
        Inherits Component
        Implements ISupportInitialize

        Public Class FetchEventArgs
            Inherits EventArgs
            Public Property EOF As Boolean = True
        End Class

        Public Event ReportStart As EventHandler
        Public Event ReportEnd As EventHandler
        Public Event DataInitialize As EventHandler
        Public Event FetchData(sender As Object, eArgs As FetchEventArgs)

        Private _cancelled As Boolean

        Public Property Name As String = ""
        Public ReadOnly Property Sections As New SectionCollection()
        Public ReadOnly Property PageSettings As New PageSettings()
        Public Property PrintWidth As Single = 6.5F
        Public Property MasterReport As Boolean
        Public ReadOnly Property StyleSheet As New DDCssLib.StyleSheet()
        Public ReadOnly Property Document As New Global.GrapeCity.ActiveReports.Document.SectionDocument()
        Public ReadOnly Property Fields As New FieldCollection()
        ''' <summary>Rows to print: a DataTable, DataView, DataSet, IDataReader or any list; Nothing for an unbound report.</summary>
        Public Property DataSource As Object
        Public Property UserData As Object
        Public Property ShowParameterUI As Boolean = True

        ''' <summary>Stops the run that is going on; what was printed so far stays in the document.</summary>
        Public Sub Cancel()
            _cancelled = True
        End Sub

        Public Sub Run()
            Run(False)
        End Sub

        Public Sub Run(syncDocument As Boolean)
            Document.Pages.Clear()
            Dim runner As New Runner(Me, False)
            runner.Execute()
            Document.OnPagesChanged()
        End Sub

        ''' <summary>Runs the report as the subreport of another: one endless page, without page
        ''' header and footer. Returns its items (from its own origin) and its height.</summary>
        Friend Function RunAsSubreport(ByRef height As Single) As List(Of PageItem)
            Document.Pages.Clear()
            Dim runner As New Runner(Me, True)
            runner.Execute()
            height = runner.Y
            Return If(Document.Pages.Count > 0, Document.Pages(0).Items, New List(Of PageItem))
        End Function

        Protected Overridable Sub OnFetchData(e As FetchEventArgs)
            RaiseEvent FetchData(Me, e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>One run of a report: the data walk, the group breaks and the page layout.</summary>
        Private Class Runner
            Private ReadOnly _r As SectionReport
            Private ReadOnly _sub As Boolean
            Private _rows As IEnumerator
            Private _page As Page
            Private _bodyOnPage As Boolean
            Private _breakPending As Boolean
            Private _left, _top, _bottom As Single
            Private ReadOnly _headers As New List(Of GroupHeader)
            Private ReadOnly _footers As New List(Of GroupFooter)
            Private ReadOnly _groupInstance As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
            Private ReadOnly _groupPages As New Dictionary(Of String, HashSet(Of Integer))
            Private ReadOnly _pageCounts As New List(Of Tuple(Of PageItem, String))
            Public Y As Single

            Sub New(report As SectionReport, asSubreport As Boolean)
                _r = report
                _sub = asSubreport
            End Sub

            Private Function Find(Of T As Section)() As T
                Return _r.Sections.OfType(Of T)().FirstOrDefault()
            End Function

            Sub Execute()
                _r._cancelled = False
                _headers.AddRange(_r.Sections.OfType(Of GroupHeader)())
                ' Footers close their groups innermost first; the outermost header pairs with the last footer.
                _footers.AddRange(_r.Sections.OfType(Of GroupFooter)().Reverse())
                _r.RaiseReportStart()
                If _r._cancelled Then Return
                _r.RaiseDataInitialize()
                OpenData()
                Dim size = _r.PageSettings.PageSize
                _left = _r.PageSettings.Margins.Left
                _top = _r.PageSettings.Margins.Top
                _bottom = If(_sub, Single.MaxValue, size.Height - _r.PageSettings.Margins.Bottom)
                If _sub Then _left = 0 : _top = 0
                StartPage(False)
                PrintSection(Find(Of ReportHeader)())
                If Not _sub Then PrintPageHeader()
                Dim hasRow = Fetch()
                Dim keys = GroupKeys()
                Dim level = 0
                Do Until _r._cancelled
                    For i = level To _headers.Count - 1
                        _groupInstance(_headers(i).Name) = If(_groupInstance.ContainsKey(_headers(i).Name), _groupInstance(_headers(i).Name), 0) + 1
                        PrintSection(_headers(i))
                    Next
                    PrintSection(Find(Of Detail)())
                    Dim closing = _r.Fields.Select(Function(f) Tuple.Create(f, f.Value)).ToList()
                    level = 0
                    If hasRow Then
                        hasRow = Fetch()
                        If hasRow Then
                            Dim newKeys = GroupKeys()
                            While level < keys.Count AndAlso Object.Equals(keys(level), newKeys(level))
                                level += 1
                            End While
                            keys = newKeys
                        End If
                    End If
                    ' Footers print with the field values of the record that closes their group.
                    Dim fetched = _r.Fields.Select(Function(f) Tuple.Create(f, f.Value)).ToList()
                    closing.ForEach(Sub(t) t.Item1.Value = t.Item2)
                    For i = _footers.Count - 1 To level Step -1
                        PrintSection(_footers(i))
                    Next
                    fetched.ForEach(Sub(t) t.Item1.Value = t.Item2)
                    If Not hasRow Then Exit Do
                Loop
                If Not _r._cancelled Then PrintSection(Find(Of ReportFooter)())
                EndPage()
                _r.RaiseReportEnd()
                For Each pc In _pageCounts
                    pc.Item1.Text = If(pc.Item2 Is Nothing, _r.Document.Pages.Count, If(_groupPages.ContainsKey(pc.Item2), _groupPages(pc.Item2).Count, 1)).ToString()
                Next
            End Sub

            ''' <summary>Footer i closes header i counting from the outside; GroupKeys holds one key per header.</summary>
            Private Function GroupKeys() As List(Of Object)
                Return _headers.Select(Function(h) If(h.DataField <> "" AndAlso _r.Fields.Contains(h.DataField), _r.Fields(h.DataField).Value, Nothing)).ToList()
            End Function

            Private Sub OpenData()
                Dim src = _r.DataSource
                If src Is Nothing Then Return
                If TypeOf src Is DataSet AndAlso DirectCast(src, DataSet).Tables.Count > 0 Then src = DirectCast(src, DataSet).Tables(0)
                If TypeOf src Is DataTable Then src = DirectCast(src, DataTable).DefaultView
                If TypeOf src Is IListSource Then src = DirectCast(src, IListSource).GetList()
                ' The fields exist from the start, even when there are no rows.
                If TypeOf src Is DataView Then
                    For Each c As DataColumn In DirectCast(src, DataView).Table.Columns
                        _r.Fields.Add(c.ColumnName)
                    Next
                ElseIf TypeOf src Is IDataReader Then
                    Dim reader = DirectCast(src, IDataReader)
                    For i = 0 To reader.FieldCount - 1
                        _r.Fields.Add(reader.GetName(i))
                    Next
                End If
                If TypeOf src Is IDataReader Then src = New Common.DbEnumerator(DirectCast(src, IDataReader))
                If TypeOf src Is IEnumerable Then _rows = DirectCast(src, IEnumerable).GetEnumerator()
                If TypeOf src Is IEnumerator Then _rows = DirectCast(src, IEnumerator)
            End Sub

            ''' <summary>Moves to the next row of the data source (if any) and raises FetchData; False at the end.</summary>
            Private Function Fetch() As Boolean
                Dim args As New FetchEventArgs()
                If _rows IsNot Nothing Then
                    args.EOF = Not _rows.MoveNext()
                    If Not args.EOF Then LoadRow(_rows.Current)
                End If
                _r.OnFetchData(args)
                Return Not args.EOF
            End Function

            Private Sub LoadRow(row As Object)
                Dim f = _r.Fields
                If TypeOf row Is DataRowView Then row = DirectCast(row, DataRowView).Row
                If TypeOf row Is DataRow Then
                    Dim dr = DirectCast(row, DataRow)
                    For Each c As DataColumn In dr.Table.Columns
                        f.Add(c.ColumnName).Value = dr(c)
                    Next
                ElseIf TypeOf row Is IDataRecord Then
                    Dim rec = DirectCast(row, IDataRecord)
                    For i = 0 To rec.FieldCount - 1
                        f.Add(rec.GetName(i)).Value = rec.GetValue(i)
                    Next
                ElseIf row IsNot Nothing Then
                    For Each p In row.GetType().GetProperties()
                        If p.CanRead AndAlso p.GetIndexParameters().Length = 0 Then f.Add(p.Name).Value = p.GetValue(row, Nothing)
                    Next
                End If
            End Sub

            Private Sub StartPage(withHeader As Boolean)
                Dim size = _r.PageSettings.PageSize
                _page = New Page With {.Width = size.Width, .Height = If(_sub, 0, size.Height)}
                _r.Document.Pages.Add(_page)
                Y = _top
                _bodyOnPage = False
                NotePage()
                If withHeader Then PrintPageHeader()
            End Sub

            Private Sub PrintPageHeader()
                Dim ph = Find(Of PageHeader)()
                If ph Is Nothing Then Return
                Bind(ph)
                ph.OnFormat()
                If Not ph.Visible Then Return
                ph.OnBeforePrint()
                Place(ph, Y, ph.Height)
                Y += ph.Height
                ph.OnAfterPrint()
            End Sub

            Private Sub EndPage()
                If _sub Then
                    _page.Height = Y
                    Return
                End If
                Dim pf = Find(Of PageFooter)()
                If pf Is Nothing Then Return
                Bind(pf)
                pf.OnFormat()
                If Not pf.Visible Then Return
                pf.OnBeforePrint()
                Place(pf, _bottom - pf.Height, pf.Height)
                pf.OnAfterPrint()
            End Sub

            Private Sub NewPage()
                EndPage()
                StartPage(True)
            End Sub

            Private ReadOnly Property FooterHeight As Single
                Get
                    Dim pf = Find(Of PageFooter)()
                    Return If(pf Is Nothing OrElse _sub, 0, pf.Height)
                End Get
            End Property

            ''' <summary>Records the pages on which each open group instance prints.</summary>
            Private Sub NotePage()
                For Each kv In _groupInstance
                    Dim key = kv.Key & "#" & kv.Value
                    If Not _groupPages.ContainsKey(key) Then _groupPages(key) = New HashSet(Of Integer)
                    _groupPages(key).Add(_r.Document.Pages.Count)
                Next
            End Sub

            Private Sub Bind(s As Section)
                For Each c In s.Controls
                    If Not String.IsNullOrEmpty(c.DataField) AndAlso _r.Fields.Contains(c.DataField) Then c.Bind(_r.Fields(c.DataField).Value)
                Next
            End Sub

            Private Sub PrintSection(s As Section)
                If s Is Nothing OrElse _r._cancelled Then Return
                Bind(s)
                s.OnFormat()
                If Not s.Visible OrElse _r._cancelled Then Return
                ' Subreports run now, so the section knows how far they grow it.
                Dim subItems As New List(Of PageItem)
                Dim height = s.Height
                For Each sr In s.Controls.OfType(Of SubReport)()
                    If Not sr.Visible OrElse sr.Report Is Nothing Then Continue For
                    Dim h As Single
                    For Each it In sr.Report.RunAsSubreport(h)
                        it.Bounds = New RectangleF(it.Bounds.X + sr.Left, it.Bounds.Y + sr.Top, it.Bounds.Width, it.Bounds.Height)
                        subItems.Add(it)
                    Next
                    height = Math.Max(height, sr.Top + h)
                Next
                Dim before = s.NewPage = SectionReportModel.NewPage.Before OrElse s.NewPage = SectionReportModel.NewPage.BeforeAfter
                If _bodyOnPage AndAlso Not _sub AndAlso (_breakPending OrElse before OrElse Y + height > _bottom - FooterHeight) Then NewPage()
                _breakPending = False
                NotePage()
                s.OnBeforePrint()
                Place(s, Y, height)
                For Each it In subItems
                    it.Bounds = New RectangleF(it.Bounds.X + _left, it.Bounds.Y + Y, it.Bounds.Width, it.Bounds.Height)
                    _page.Items.Add(it)
                Next
                Y += height
                _bodyOnPage = True
                s.OnAfterPrint()
                If s.NewPage = SectionReportModel.NewPage.After OrElse s.NewPage = SectionReportModel.NewPage.BeforeAfter OrElse
                   s.Controls.OfType(Of PageBreak)().Any(Function(p) p.Enabled AndAlso p.Visible) Then _breakPending = True
            End Sub

            ''' <summary>Puts the section's visible controls on the page at height y.</summary>
            Private Sub Place(s As Section, y As Single, height As Single)
                If s.BackColor.A > 0 Then
                    _page.Items.Add(New PageItem With {.Kind = PageItemKind.Box, .Bounds = New RectangleF(_left, y, _r.PrintWidth, height), .BackColor = s.BackColor, .ForeColor = Color.Transparent})
                End If
                For Each c In s.Controls
                    If Not c.Visible Then Continue For
                    For Each it In c.Render(_left, y)
                        _page.Items.Add(it)
                        Dim tb = TryCast(c, SectionReportModel.TextBox)
                        If tb IsNot Nothing AndAlso tb.SummaryType = SummaryType.PageCount AndAlso it.Kind = PageItemKind.Text Then
                            Dim grp As String = Nothing
                            If tb.SummaryGroup <> "" AndAlso _groupInstance.ContainsKey(tb.SummaryGroup) Then grp = tb.SummaryGroup & "#" & _groupInstance(tb.SummaryGroup)
                            _pageCounts.Add(Tuple.Create(it, grp))
                        End If
                    Next
                Next
            End Sub
        End Class

        Private Sub RaiseReportStart()
            RaiseEvent ReportStart(Me, EventArgs.Empty)
        End Sub

        Private Sub RaiseReportEnd()
            RaiseEvent ReportEnd(Me, EventArgs.Empty)
        End Sub

        Private Sub RaiseDataInitialize()
            RaiseEvent DataInitialize(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
