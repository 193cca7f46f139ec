' Stand-in for the report engine: the exporters. Each writes a file from the pages of a document:
' text, HTML and RTF as the pages' text, PDF through PDFsharp, TIFF as page images, XLS as cells.
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section

Namespace GrapeCity.ActiveReports.Export.Xml.Section
    Public Class TextExport
        Public Sub Export(document As SectionDocument, filePath As String)
            IO.File.WriteAllText(filePath, DocumentText.All(document, vbCrLf & vbFormFeed & vbCrLf))
        End Sub
    End Class
End Namespace

Namespace GrapeCity.ActiveReports.Export.Html.Section
    Public Class HtmlExport
        Public Sub Export(document As SectionDocument, filePath As String)
            Dim sb As New System.Text.StringBuilder()
            ' Each page is written only as its plain text inside a pre block, with no fonts,
            ' colours, lines or images, unlike the ActiveReports HTML export, which reproduces the
            ' page layout and styling.
            sb.AppendLine("<html><head><meta charset=""utf-8""><title>" & Net.WebUtility.HtmlEncode(document.Name) & "</title></head><body>")
            For Each p In document.Pages
                sb.AppendLine("<pre>" & Net.WebUtility.HtmlEncode(p.GetText()) & "</pre><hr>")
            Next
            sb.AppendLine("</body></html>")
            IO.File.WriteAllText(filePath, sb.ToString())
        End Sub
    End Class
End Namespace

Namespace GrapeCity.ActiveReports.Export.Word.Section
    Public Class RtfExport
        Public Sub Export(document As SectionDocument, filePath As String)
            ' The RTF holds only each page's plain text in one fixed-pitch font at 8 points,
            ' unlike the ActiveReports RTF export, which keeps the controls' fonts, positions and
            ' graphics.
            Dim body = String.Join("\page" & vbCrLf, document.Pages.Select(Function(p) RtfLines(p.GetText())))
            IO.File.WriteAllText(filePath, "{\rtf1\ansi\deff0{\fonttbl{\f0\fmodern Courier New;}}\f0\fs16" & vbCrLf & body & "}")
        End Sub

        Private Shared Function RtfLines(text As String) As String
            Dim sb As New System.Text.StringBuilder()
            For Each ch In text
                Select Case ch
                    Case "\"c, "{"c, "}"c : sb.Append("\"c).Append(ch)
                    Case ChrW(13)
                    Case ChrW(10) : sb.Append("\par" & vbCrLf)
                    Case Else
                        If AscW(ch) > 127 Then sb.Append("\u" & AscW(ch).ToString() & "?") Else sb.Append(ch)
                End Select
            Next
            Return sb.Append("\par").ToString()
        End Function
    End Class
End Namespace

Namespace GrapeCity.ActiveReports.Export.Image.Tiff.Section
    Public Class TiffExport
        ''' <summary>Writes the pages, one under the other, as one TIFF image at 100 dots per inch (LZW-compressed where the platform can).</summary>
        Public Sub Export(document As SectionDocument, filePath As String)
            If document.Pages.Count = 0 Then Throw New InvalidOperationException("The document has no pages.")
            Const Dpi As Single = 100
            Dim width = CInt(document.Pages.Max(Function(p) p.Width) * Dpi)
            Dim height = document.Pages.Sum(Function(p) CInt(p.Height * Dpi))
            ' All pages are stacked into one tall bitmap and saved as a single-frame TIFF, unlike
            ' the ActiveReports TIFF export, which writes each page as its own frame of a
            ' multi-page TIFF.
            Using bmp As New Bitmap(width, height, Imaging.PixelFormat.Format24bppRgb), g = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                Dim y = 0
                For Each p In document.Pages
                    g.ResetTransform()
                    g.TranslateTransform(0, y)
                    PagePainter.Draw(g, p, Dpi)
                    y += CInt(p.Height * Dpi)
                    g.ResetTransform()
                    g.DrawLine(Pens.LightGray, 0, y - 1, width, y - 1)
                Next
                Dim codec = Imaging.ImageCodecInfo.GetImageEncoders().First(Function(c) c.FormatID = Imaging.ImageFormat.Tiff.Guid)
                Using prms As New Imaging.EncoderParameters(1)
                    prms.Param(0) = New Imaging.EncoderParameter(Imaging.Encoder.Compression, CLng(Imaging.EncoderValue.CompressionLZW))
                    bmp.Save(filePath, codec, prms)
                End Using
            End Using
        End Sub
    End Class
End Namespace

Namespace GrapeCity.ActiveReports.Export.Excel.Section
    ''' <summary>Writes the pages' text as worksheet cells: a row per text row, a column per text
    ''' column position (positions closer than MinColumnWidth inches share a column).</summary>
    Public Class XlsExport
        ''' <summary>
        ''' UseCellMerging is never read in this stub, so setting it changes nothing, unlike
        ''' ActiveReports, where it makes the XLS export merge cells that span columns.
        ''' </summary>
        Public Property UseCellMerging As Boolean
        Public Property RemoveVerticalSpace As Boolean
        Public Property MinColumnWidth As Single = 0.1F

        Public Sub Export(document As SectionDocument, filePath As String)
            Dim rows = document.Pages.SelectMany(Function(p) PageText.Rows(p)).Where(Function(r) r.Count > 0 OrElse Not RemoveVerticalSpace).ToList()
            Dim starts As New List(Of Integer)
            Dim minChars = Math.Max(1, CInt(MinColumnWidth * 12))
            For Each col In rows.SelectMany(Function(r) r).Select(Function(c) c.Column).Distinct().OrderBy(Function(c) c)
                If starts.Count = 0 OrElse col - starts(starts.Count - 1) >= minChars Then starts.Add(col)
            Next
            Dim wb As New NPOI.HSSF.UserModel.HSSFWorkbook()
            Dim sheet = wb.CreateSheet(If(String.IsNullOrEmpty(document.Name), "Report", Left(System.Text.RegularExpressions.Regex.Replace(document.Name, "[\[\]\*\?/\\:]", " "), 31)))
            For r = 0 To rows.Count - 1
                Dim row = sheet.CreateRow(r)
                For Each c In rows(r)
                    Dim index = Math.Max(0, starts.FindLastIndex(Function(s) s <= c.Column))
                    Dim cell = If(row.GetCell(index), row.CreateCell(index))
                    Dim number As Double
                    Dim text = If(cell.CellType = NPOI.SS.UserModel.CellType.String, cell.StringCellValue & " ", "") & c.Text
                    If cell.CellType <> NPOI.SS.UserModel.CellType.String AndAlso Double.TryParse(c.Text, Globalization.NumberStyles.Number, Globalization.CultureInfo.CurrentCulture, number) Then
                        cell.SetCellValue(number)
                    Else
                        cell.SetCellValue(text)
                    End If
                Next
            Next
            Using fs = IO.File.Create(filePath)
                wb.Write(fs)
            End Using
        End Sub
    End Class
End Namespace

Namespace GrapeCity.ActiveReports.Export.Pdf.Section
    ''' <summary>Writes each page with its text, lines, boxes and pictures through PDFsharp.</summary>
    Public Class PdfExport
        Public Sub Export(document As SectionDocument, filePath As String)
            PdfFonts.Install()
            Using pdf As New PdfSharp.Pdf.PdfDocument()
                pdf.Info.Title = document.Name
                ' Streams stay uncompressed: under Mono the deflated streams fail their checksum.
                pdf.Options.NoCompression = True
                pdf.Options.CompressContentStreams = False
                For Each p In document.Pages
                    Dim page = pdf.AddPage()
                    page.Width = PdfSharp.Drawing.XUnit.FromInch(p.Width)
                    page.Height = PdfSharp.Drawing.XUnit.FromInch(p.Height)
                    Using g = PdfSharp.Drawing.XGraphics.FromPdfPage(page)
                        DrawPage(g, p)
                    End Using
                Next
                pdf.Save(filePath)
            End Using
        End Sub

        Private Shared Sub DrawPage(g As PdfSharp.Drawing.XGraphics, p As Page)
            Const Pt As Double = 72
            For Each it In p.Items
                Dim r As New PdfSharp.Drawing.XRect(it.Bounds.X * Pt, it.Bounds.Y * Pt, it.Bounds.Width * Pt, it.Bounds.Height * Pt)
                Select Case it.Kind
                    Case PageItemKind.Text
                        If it.BackColor.A > 0 Then g.DrawRectangle(New PdfSharp.Drawing.XSolidBrush(PdfSharp.Drawing.XColor.FromArgb(it.BackColor.ToArgb())), r)
                        If it.Text.Trim().Length = 0 OrElse r.Width <= 0 OrElse r.Height <= 0 Then Continue For
                        Dim style = If(it.Bold, PdfSharp.Drawing.XFontStyleEx.Bold, PdfSharp.Drawing.XFontStyleEx.Regular) Or If(it.Italic, PdfSharp.Drawing.XFontStyleEx.Italic, PdfSharp.Drawing.XFontStyleEx.Regular)
                        Dim font As New PdfSharp.Drawing.XFont(it.FontName, Math.Max(1, it.FontSize), style)
                        Dim fmt As New PdfSharp.Drawing.XStringFormat With {.LineAlignment = PdfSharp.Drawing.XLineAlignment.Near,
                            .Alignment = If(it.Alignment = TextAlignment.Right, PdfSharp.Drawing.XStringAlignment.Far, If(it.Alignment = TextAlignment.Center, PdfSharp.Drawing.XStringAlignment.Center, PdfSharp.Drawing.XStringAlignment.Near))}
                        Dim brush As New PdfSharp.Drawing.XSolidBrush(PdfSharp.Drawing.XColor.FromArgb(it.ForeColor.ToArgb()))
                        Dim lineHeight = font.GetHeight()
                        Dim lineRect = r
                        For Each textLine In it.Text.Replace(vbCrLf, vbLf).Split(ChrW(10))
                            If lineRect.Y >= r.Bottom AndAlso lineRect.Y > r.Y Then Exit For
                            lineRect.Height = lineHeight
                            g.DrawString(textLine, font, brush, lineRect, fmt)
                            lineRect.Y += lineHeight
                        Next
                    Case PageItemKind.Line
                        g.DrawLine(New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(it.ForeColor.ToArgb()), Math.Max(0.5, it.LineWidth * 0.75)), r.X, r.Y, r.X + r.Width, r.Y + r.Height)
                    Case PageItemKind.Box, PageItemKind.Ellipse
                        Dim pen = If(it.ForeColor.A > 0, New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(it.ForeColor.ToArgb()), 0.75), Nothing)
                        Dim brush = If(it.BackColor.A > 0, New PdfSharp.Drawing.XSolidBrush(PdfSharp.Drawing.XColor.FromArgb(it.BackColor.ToArgb())), Nothing)
                        If pen Is Nothing AndAlso brush Is Nothing Then Continue For
                        If it.Kind = PageItemKind.Box Then g.DrawRectangle(pen, brush, r) Else g.DrawEllipse(pen, brush, r)
                    Case PageItemKind.Image
                        Using ms As New IO.MemoryStream()
                            it.Image.Save(ms, Imaging.ImageFormat.Png)
                            ms.Position = 0
                            Using img = PdfSharp.Drawing.XImage.FromStream(ms)
                                g.DrawImage(img, r)
                            End Using
                        End Using
                End Select
            Next
        End Sub
    End Class

    ''' <summary>Gives PDFsharp its fonts from the font files of this machine (Windows fonts, or the
    ''' DejaVu/Liberation files of a Linux machine); every family maps to one sans face.</summary>
    Friend Class PdfFonts
        Implements PdfSharp.Fonts.IFontResolver

        Private Shared ReadOnly Faces As String()() = {
            New String() {"arial.ttf", "LiberationSans-Regular.ttf", "DejaVuSans.ttf"},
            New String() {"arialbd.ttf", "LiberationSans-Bold.ttf", "DejaVuSans-Bold.ttf"},
            New String() {"ariali.ttf", "LiberationSans-Italic.ttf", "DejaVuSans-Oblique.ttf"},
            New String() {"arialbi.ttf", "LiberationSans-BoldItalic.ttf", "DejaVuSans-BoldOblique.ttf"}}

        Shared Sub Install()
            SyncLock Faces
                If PdfSharp.Fonts.GlobalFontSettings.FontResolver Is Nothing Then PdfSharp.Fonts.GlobalFontSettings.FontResolver = New PdfFonts()
            End SyncLock
        End Sub

        Public Function ResolveTypeface(familyName As String, bold As Boolean, italic As Boolean) As PdfSharp.Fonts.FontResolverInfo Implements PdfSharp.Fonts.IFontResolver.ResolveTypeface
            ' familyName is ignored and only bold and italic pick the face, so every font family
            ' in the document prints in the same sans face, unlike the ActiveReports PDF export,
            ' which uses the font each control names.
            Return New PdfSharp.Fonts.FontResolverInfo("face" & (If(bold, 1, 0) + If(italic, 2, 0)).ToString())
        End Function

        Public Function GetFont(faceName As String) As Byte() Implements PdfSharp.Fonts.IFontResolver.GetFont
            Dim names = Faces(Integer.Parse(faceName.Substring(4)))
            Dim dirs = {Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "/usr/share/fonts", "/usr/local/share/fonts", "/Library/Fonts"}
            For Each name In names
                For Each d In dirs.Where(Function(x) x <> "" AndAlso IO.Directory.Exists(x))
                    Dim f = IO.Directory.EnumerateFiles(d, name, IO.SearchOption.AllDirectories).FirstOrDefault()
                    If f IsNot Nothing Then Return IO.File.ReadAllBytes(f)
                Next
            Next
            If faceName <> "face0" Then Return GetFont("face0")
            Throw New IO.FileNotFoundException("No font file found for the PDF export.")
        End Function
    End Class
End Namespace

Namespace GrapeCity.ActiveReports.Document
    Friend Module DocumentText
        Function All(document As SectionDocument, pageSeparator As String) As String
            Return String.Join(pageSeparator, document.Pages.Select(Function(p) p.GetText()))
        End Function
    End Module
End Namespace
