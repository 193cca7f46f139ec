' Stand-in for the report engine: the document a run produces, its pages and their items, and
' the printer that prints them.
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports.Document.Section

Namespace GrapeCity.ActiveReports.Document.Section

    Public Enum PageOrientation
        [Default]
        Portrait
        Landscape
    End Enum

    Public Enum TextAlignment
        [Default]
        Left
        Center
        Right
    End Enum

    ''' <summary>Page margins in inches.</summary>
    Public Class Margins
        Public Property Left As Single = 1
        Public Property Right As Single = 1
        Public Property Top As Single = 1
        Public Property Bottom As Single = 1

        Public Sub New()
        End Sub

        Public Sub New(left As Single, right As Single, top As Single, bottom As Single)
            Me.Left = left : Me.Right = right : Me.Top = top : Me.Bottom = bottom
        End Sub
    End Class

    Public Enum PageItemKind
        Text
        Line
        Box
        Ellipse
        Image
    End Enum

    ''' <summary>One printed thing on a page. Bounds are in inches from the page's top left corner;
    ''' a line runs from Bounds.Location to Bounds.Location + Bounds.Size.</summary>
    Public Class PageItem
        Public Property Kind As PageItemKind
        Public Property ControlName As String = ""
        Public Property Bounds As RectangleF
        Public Property Text As String = ""
        Public Property FontName As String = "Arial"
        Public Property FontSize As Single = 10
        Public Property Bold As Boolean
        Public Property Italic As Boolean
        Public Property Alignment As TextAlignment = TextAlignment.Left
        Public Property ForeColor As Color = Color.Black
        Public Property BackColor As Color = Color.Transparent
        Public Property LineWidth As Single = 1
        Public Property Image As Image
        Public Property Stretch As Boolean

        Friend Shared Function Line(x1 As Single, y1 As Single, x2 As Single, y2 As Single, color As Color) As PageItem
            Return New PageItem With {.Kind = PageItemKind.Line, .Bounds = New RectangleF(x1, y1, x2 - x1, y2 - y1), .ForeColor = color}
        End Function

        ''' <summary>A text item whose font, alignment and colour come from a control's style text
        ''' ("font-size: 8pt; text-align: right; font-weight: bold; color: Red") or its Font.</summary>
        Friend Shared Function FromStyle(style As String, font As Font) As PageItem
            Dim item As New PageItem()
            For Each decl In If(style, "").Split(";"c)
                Dim kv = decl.Split(New Char() {":"c}, 2)
                If kv.Length < 2 Then Continue For
                Dim key = kv(0).Trim().ToLowerInvariant(), value = kv(1).Trim()
                Select Case key
                    Case "font-size"
                        Dim size As Single
                        If Single.TryParse(value.Replace("pt", ""), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, size) Then item.FontSize = size
                    Case "font-family"
                        If value <> "inherit" Then item.FontName = value.Trim("'"c, """"c)
                    Case "font-weight"
                        item.Bold = value.ToLowerInvariant() = "bold"
                    Case "font-style"
                        item.Italic = value.ToLowerInvariant() = "italic"
                    Case "text-align"
                        [Enum].TryParse(value, True, item.Alignment)
                    Case "color"
                        Dim c = Color.FromName(value)
                        If c.IsKnownColor Then item.ForeColor = c
                End Select
            Next
            If font IsNot Nothing Then
                item.FontName = font.Name : item.FontSize = font.SizeInPoints : item.Bold = font.Bold : item.Italic = font.Italic
            End If
            If item.Alignment = TextAlignment.Default Then item.Alignment = TextAlignment.Left
            Return item
        End Function
    End Class

    Public Class Page
        Public Property Width As Single
        Public Property Height As Single
        Public ReadOnly Property Items As New List(Of PageItem)

        ''' <summary>The page's text, a line per row of items, left to right.</summary>
        Public Function GetText() As String
            Return PageText.Render(Me)
        End Function
    End Class

    Public Class PagesCollection
        Inherits System.Collections.ObjectModel.Collection(Of Page)
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Document

    ''' <summary>What a report run produced: its pages, and the printer to print them on.</summary>
    Public Class SectionDocument
        Public Event PagesChanged As EventHandler

        Public Property Name As String = ""
        Public ReadOnly Property Pages As New PagesCollection()
        Public ReadOnly Property Printer As New Printer(Me)

        Friend Sub OnPagesChanged()
            RaiseEvent PagesChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>Prints a document's pages through System.Drawing.Printing, one printed page per document page.</summary>
    Public Class Printer
        Inherits PrintDocument

        Private ReadOnly _document As SectionDocument
        Private _next As Integer

        Friend Sub New(document As SectionDocument)
            _document = document
        End Sub

        Protected Overrides Sub OnBeginPrint(e As PrintEventArgs)
            MyBase.OnBeginPrint(e)
            _next = 0
        End Sub

        Protected Overrides Sub OnPrintPage(e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            If _next < _document.Pages.Count Then
                ' Graphics of a printer page are in hundredths of an inch.
                e.Graphics.PageUnit = GraphicsUnit.Display
                PagePainter.Draw(e.Graphics, _document.Pages(_next), 100)
            End If
            _next += 1
            e.HasMorePages = _next < _document.Pages.Count
        End Sub
    End Class

End Namespace
