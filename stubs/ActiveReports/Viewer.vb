' Stand-in for the report engine: the viewer control that shows a document's pages.
Imports System.Windows.Forms
Imports GrapeCity.ActiveReports.Document

Namespace GrapeCity.ActiveReports.Viewer.Win

    ''' <summary>Shows the pages of its Document one under the other as white sheets with their text,
    ''' lines and pictures; it follows the document while a report runs into it.</summary>
    Public Class Viewer
        Inherits UserControl

        Private Const Dpi As Single = 96
        Private Const Gap As Integer = 12
        Private _document As SectionDocument
        Private ReadOnly _canvas As New PagesCanvas(Me)

        Public Sub New()
            _canvas.Dock = DockStyle.Fill
            Controls.Add(_canvas)
        End Sub

        ''' <summary>
        ''' CurrentPage and PreviewPages are only stored, and painting ignores them. Setting
        ''' CurrentPage therefore scrolls nowhere in this stub, unlike the engine's viewer, which
        ''' moves to that page.
        ''' </summary>
        Public Property CurrentPage As Integer
        Public Property PreviewPages As Integer
        Public Property AllowSplitter As Boolean
        Public ReadOnly Property Sidebar As New SidebarSettings()

        Public Property Document As SectionDocument
            Get
                Return _document
            End Get
            Set(value As SectionDocument)
                If _document IsNot Nothing Then RemoveHandler _document.PagesChanged, AddressOf OnPagesChanged
                _document = value
                If _document IsNot Nothing Then AddHandler _document.PagesChanged, AddressOf OnPagesChanged
                OnPagesChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Private Sub OnPagesChanged(sender As Object, e As EventArgs)
            If InvokeRequired Then
                BeginInvoke(New EventHandler(AddressOf OnPagesChanged), sender, e)
                Return
            End If
            Dim w = 0, h = Gap
            If _document IsNot Nothing Then
                For Each p In _document.Pages
                    w = Math.Max(w, CInt(p.Width * Dpi) + 2 * Gap)
                    h += CInt(p.Height * Dpi) + Gap
                Next
            End If
            _canvas.AutoScrollMinSize = New Size(w, h)
            _canvas.Invalidate()
        End Sub

        Private Class PagesCanvas
            Inherits Panel
            Private ReadOnly _viewer As Viewer

            Sub New(viewer As Viewer)
                _viewer = viewer
                AutoScroll = True
                DoubleBuffered = True
                BackColor = SystemColors.AppWorkspace
            End Sub

            Protected Overrides Sub OnScroll(se As ScrollEventArgs)
                MyBase.OnScroll(se)
                Invalidate()
            End Sub

            Protected Overrides Sub OnPaint(e As PaintEventArgs)
                MyBase.OnPaint(e)
                Dim doc = _viewer._document
                If doc Is Nothing Then Return
                Dim y = Gap + AutoScrollPosition.Y
                For Each p In doc.Pages
                    Dim r As New Rectangle(Gap + AutoScrollPosition.X, y, CInt(p.Width * Dpi), CInt(p.Height * Dpi))
                    If r.Bottom >= 0 AndAlso r.Top <= ClientSize.Height Then
                        e.Graphics.FillRectangle(Brushes.White, r)
                        e.Graphics.DrawRectangle(Pens.Gray, r)
                        Dim state = e.Graphics.Save()
                        e.Graphics.TranslateTransform(r.X, r.Y)
                        PagePainter.Draw(e.Graphics, p, Dpi)
                        e.Graphics.Restore(state)
                    End If
                    y += r.Height + Gap
                Next
            End Sub
        End Class
    End Class

    ''' <summary>Layout settings of the viewer's side panels (kept, not shown).</summary>
    Public Class SidebarSettings
        Public Property Width As Integer
        Public ReadOnly Property ParametersPanel As New SidebarPanel()
        Public ReadOnly Property SearchPanel As New SidebarPanel()
        Public ReadOnly Property ThumbnailsPanel As New SidebarPanel()
        Public ReadOnly Property TocPanel As New SidebarPanel()
    End Class

    Public Class SidebarPanel
        Public Property ContextMenu As ContextMenu
        Public Property Width As Integer
        Public Property Zoom As Double
        Public Property Expanded As Boolean
        Public Property Text As String
    End Class

End Namespace
