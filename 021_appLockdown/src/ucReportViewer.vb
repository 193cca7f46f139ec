' Shows a report document in Viewer1 and lets the user close the screen or export the document to
' a file. Export gets a path from modGeneral.SaveFileDialogPath, then picks an ActiveReports
' section exporter by the file's extension. Closing hands this control to the main form's
' DisplayStack.
Imports GrapeCity.ActiveReports.Export

Public Class ucReportViewer
   Public Sub New()

      InitializeComponent()

   End Sub

   Private Sub ucReportViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

   End Sub

   Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
      Dim objTFG As New TFGlobals
      ' The main form is reached through a new TFGlobals instance, and that form's display stack
      ' closes this screen.
      objTFG.MainForm.DisplayStack.CloseScreen(Me, False)

   End Sub

   Private Sub cmdExport_Click(sender As Object, e As EventArgs) Handles cmdExport.Click
      ' The filter offers two XLS entries that both end in .xls, so the cell-merging choice cannot
      ' come from the filter and is asked for separately below.
      Dim strPath As String = modGeneral.SaveFileDialogPath("", "c:\", "RTF (MS Word) files (*.rtf)|*.rtf|HTML files (*.htm)|*.htm|PDF files (*.pdf)|*.pdf|Text files (*.txt)|*.txt|Tiff files (*.tif)|*.tif|XLS (Excel) files (*.xls)|*.xls|XLS (Excel) files with Cell Merging (*.xls)|*.xls", "*.htm;*.pdf;*.rtf;*.txt;*.tif;*.xls", True, "rtf", Viewer1.Document.Name)

      ' An empty path ends the export without writing anything.
      If strPath = "" Then Exit Sub

      Try

         ' The extension is upper-cased and trimmed, so "Report.pdf" gives ".PDF", while ".html"
         ' falls to Case Else.
         Select Case System.IO.Path.GetExtension(strPath).ToUpper.Trim
            Case ".HTM"
               Dim htmlExport As New GrapeCity.ActiveReports.Export.Html.Section.HtmlExport

               'Export to the html file.
               htmlExport.Export(Viewer1.Document, strPath)

            Case ".PDF"
               Dim pdfExport As New GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport

               'Export to the pdf file.
               pdfExport.Export(Viewer1.Document, strPath)

            Case ".RTF"
               Dim rtfExport As New GrapeCity.ActiveReports.Export.Word.Section.RtfExport

               'Export to rtf.
               rtfExport.Export(Viewer1.Document, strPath)

            Case ".TXT"
               Dim txtExport As New GrapeCity.ActiveReports.Export.Xml.Section.TextExport

               'Export to text.
               txtExport.Export(Viewer1.Document, strPath)

            Case ".TIF"
               Dim tifExport As New GrapeCity.ActiveReports.Export.Image.Tiff.Section.TiffExport

               'Export to tiff.
               tifExport.Export(Viewer1.Document, strPath)

            Case ".XLS"
               Dim xlsExport As New GrapeCity.ActiveReports.Export.Excel.Section.XlsExport
               ' Only a Yes answer changes the exporter; otherwise it keeps its default settings.
               If MsgBox("Use cell merging?", MsgBoxStyle.YesNo) = vbYes Then
                  xlsExport.UseCellMerging = True
                  xlsExport.RemoveVerticalSpace = True
                  xlsExport.MinColumnWidth = 0.3
               End If
               'Export to xls.
               xlsExport.Export(Viewer1.Document, strPath)

            Case Else
               MsgBox("Unknown format.")

         End Select

      Catch ex As Exception
         ' An error from any exporter is shown as a message instead of leaving the handler.
         MsgBox(ex.Message, MsgBoxStyle.Exclamation)
      End Try

   End Sub

End Class
