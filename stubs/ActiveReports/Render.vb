' Stand-in for the report engine: draws a page's items on a Graphics (viewer, printer, TIFF) and
' lays them out as plain text (text, HTML, RTF, XLS exports).
Imports GrapeCity.ActiveReports.Document.Section

Namespace GrapeCity.ActiveReports.Document

    Friend Module PagePainter
        ''' <summary>Draws the page's items; the Graphics' units are 1/dpi of an inch.</summary>
        Sub Draw(g As Graphics, page As Page, dpi As Single)
            For Each it In page.Items
                Dim r As New RectangleF(it.Bounds.X * dpi, it.Bounds.Y * dpi, it.Bounds.Width * dpi, it.Bounds.Height * dpi)
                Select Case it.Kind
                    Case PageItemKind.Text
                        If it.BackColor.A > 0 Then
                            Using b As New SolidBrush(it.BackColor) : g.FillRectangle(b, r) : End Using
                        End If
                        If it.Text.Length = 0 Then Continue For
                        Dim style = If(it.Bold, FontStyle.Bold, FontStyle.Regular) Or If(it.Italic, FontStyle.Italic, FontStyle.Regular)
                        Using f As New Font(it.FontName, Math.Max(1, it.FontSize) * dpi / 72, style, GraphicsUnit.Pixel),
                              b As New SolidBrush(it.ForeColor),
                              sf As New StringFormat()
                            sf.Alignment = If(it.Alignment = TextAlignment.Right, StringAlignment.Far, If(it.Alignment = TextAlignment.Center, StringAlignment.Center, StringAlignment.Near))
                            g.DrawString(it.Text, f, b, r, sf)
                        End Using
                    Case PageItemKind.Line
                        Using p As New Pen(it.ForeColor, Math.Max(1, it.LineWidth * dpi / 96))
                            g.DrawLine(p, r.X, r.Y, r.Right, r.Bottom)
                        End Using
                    Case PageItemKind.Box, PageItemKind.Ellipse
                        If it.BackColor.A > 0 Then
                            Using b As New SolidBrush(it.BackColor)
                                If it.Kind = PageItemKind.Box Then g.FillRectangle(b, r) Else g.FillEllipse(b, r)
                            End Using
                        End If
                        If it.ForeColor.A > 0 Then
                            Using p As New Pen(it.ForeColor)
                                If it.Kind = PageItemKind.Box Then g.DrawRectangle(p, r.X, r.Y, r.Width, r.Height) Else g.DrawEllipse(p, r)
                            End Using
                        End If
                    Case PageItemKind.Image
                        If it.Stretch Then
                            g.DrawImage(it.Image, r)
                        Else
                            Dim scale = Math.Min(r.Width / it.Image.Width, r.Height / it.Image.Height)
                            g.DrawImage(it.Image, r.X, r.Y, it.Image.Width * scale, it.Image.Height * scale)
                        End If
                End Select
            Next
        End Sub

        ''' <summary>The page as a white bitmap at the given resolution.</summary>
        Function ToBitmap(page As Page, dpi As Single) As Bitmap
            Dim bmp As New Bitmap(CInt(page.Width * dpi), CInt(page.Height * dpi))
            Using g = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                Draw(g, page, dpi)
            End Using
            Return bmp
        End Function
    End Module

    Friend Module PageText
        Private Const CharsPerInch As Single = 12
        Private Const RowsPerInch As Single = 5

        ''' <summary>The page's text items as rows of text: items whose tops share a row print on it
        ''' left to right, each starting at its column or after the one before.</summary>
        Function Render(page As Page) As String
            Return String.Join(vbCrLf, Rows(page).Select(Function(row) String.Join("", row.Select(Function(c) c.Pad & c.Text)).TrimEnd()))
        End Function

        Friend Class Cell
            Public Column As Integer
            Public Pad As String
            Public Text As String
        End Class

        ''' <summary>Rows of cells: items whose tops lie within half the height of a row's first item
        ''' (at most a fifth of an inch) share that row, so sections shorter than a fifth of an inch
        ''' keep their own rows; a gap of more than a third of an inch leaves one empty row.</summary>
        Function Rows(page As Page) As List(Of List(Of Cell))
            Dim result As New List(Of List(Of Cell))
            Dim texts = page.Items.Where(Function(i) i.Kind = PageItemKind.Text AndAlso i.Text.Trim().Length > 0).OrderBy(Function(i) i.Bounds.Y).ToList()
            Dim groups As New List(Of List(Of PageItem))
            For Each it In texts
                If groups.Count = 0 OrElse it.Bounds.Y - groups.Last()(0).Bounds.Y >= If(groups.Last()(0).Bounds.Height > 0, Math.Min(1 / RowsPerInch, groups.Last()(0).Bounds.Height / 2), 1 / RowsPerInch) Then groups.Add(New List(Of PageItem))
                groups.Last().Add(it)
            Next
            For g = 0 To groups.Count - 1
                If g > 0 AndAlso groups(g)(0).Bounds.Y - groups(g - 1).Last().Bounds.Y > 1 / 3 Then result.Add(New List(Of Cell))
                Dim row As New List(Of Cell)
                Dim used = 0
                For Each it In groups(g).OrderBy(Function(i) i.Bounds.X)
                    Dim text = it.Text.Replace(vbCrLf, " ").Replace(vbLf, " ").Replace(vbCr, " ")
                    Dim col = CInt(it.Bounds.X * CharsPerInch)
                    Dim width = CInt(it.Bounds.Width * CharsPerInch)
                    If it.Alignment = TextAlignment.Right AndAlso text.Length < width Then col += width - text.Length
                    If it.Alignment = TextAlignment.Center AndAlso text.Length < width Then col += (width - text.Length) \ 2
                    If used > 0 Then col = Math.Max(col, used + 1) Else col = Math.Max(col, 0)
                    row.Add(New Cell With {.Column = col, .Pad = New String(" "c, col - used), .Text = text})
                    used = col + text.Length
                Next
                result.Add(row)
            Next
            Return result
        End Function
    End Module

End Namespace
