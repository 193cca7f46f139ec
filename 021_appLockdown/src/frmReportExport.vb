' Exports an ActiveReports section document to a file in a format the user picks from a combo box.
' When the form loads, LoadFormats fills the combo with one item per export format and preselects
' RTF. The file button works out an extension from the current selection, builds the save-dialog
' filter from it and passes the document's Name along. Save branches on the selected format,
' writes _Document to the path in the text box with the matching exporter, and closes the form if
' the export succeeds. Both buttons read _Document, so the caller sets Document before they are
' used.
Imports GrapeCity.ActiveReports
Imports Infragistics.Win
Public Class frmReportExport

    ''' <summary>
    ''' Each value is stored as the DataValue of a combo item and read back with CInt in
    ''' GetDefaultExtension and cmdSave_Click, so a new format needs an item in LoadFormats and a
    ''' case in both Select blocks.
    ''' </summary>
    Enum DDExportFormats
        HTML
        PDF
        RTF
        Text
        TIFF
        XLS
    End Enum
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Icon = My.Resources.FolderClosedIcon

    End Sub

#End Region

#Region " Form Properties "

    ''' <summary>
    ''' Holds the report to export; it is set only through the Document property.
    ''' </summary>
    Private _Document As Document.SectionDocument
    Public Property Document() As Document.SectionDocument
        Get
            Return _Document
        End Get
        Set(ByVal Value As Document.SectionDocument)
            _Document = Value
        End Set
    End Property

#End Region

    Private Sub LoadFormats()

        cmbFormat.Items.Clear()

        Dim VLItem As ValueListItem

        VLItem = New ValueListItem
        VLItem.DataValue = DDExportFormats.HTML
        VLItem.DisplayText = "HTML"
        cmbFormat.Items.Add(VLItem)

        VLItem = New ValueListItem
        VLItem.DataValue = DDExportFormats.PDF
        VLItem.DisplayText = "PDF"
        cmbFormat.Items.Add(VLItem)

        VLItem = New ValueListItem
        VLItem.DataValue = DDExportFormats.RTF
        VLItem.DisplayText = "RTF  (MS Word)"
        cmbFormat.Items.Add(VLItem)
        ' RTF becomes the default because it is selected right after being added, and the items
        ' added later do not change the selection.
        cmbFormat.SelectedItem = VLItem

        VLItem = New ValueListItem
        VLItem.DataValue = DDExportFormats.Text
        VLItem.DisplayText = "Text"
        cmbFormat.Items.Add(VLItem)

        VLItem = New ValueListItem
        VLItem.DataValue = DDExportFormats.TIFF
        VLItem.DisplayText = "TIFF"
        cmbFormat.Items.Add(VLItem)

        VLItem = New ValueListItem
        VLItem.DataValue = DDExportFormats.XLS
        VLItem.DisplayText = "XLS  (Excel)"
        cmbFormat.Items.Add(VLItem)

    End Sub

    Private Sub frmReportExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadFormats()
    End Sub

    ''' <summary>
    ''' Returns the extension without a dot, or an empty string when nothing is selected or the
    ''' value has no case; for example, selecting PDF gives "PDF".
    ''' </summary>
    Private Function GetDefaultExtension() As String

        If cmbFormat.SelectedIndex < 0 Then
            Return ""
        End If

        Select Case CInt(cmbFormat.SelectedItem.DataValue)
            Case DDExportFormats.HTML
                Return "HTM"
            Case DDExportFormats.PDF
                Return "PDF"
            Case DDExportFormats.RTF
                Return "RTF"
            Case DDExportFormats.Text
                Return "TXT"
            Case DDExportFormats.TIFF
                Return "TIF"
            Case DDExportFormats.XLS
                Return "XLS"

            Case Else
                Return ""

        End Select

    End Function

    Private Sub cmdFileSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFileSelect.Click

        Dim Extension As String = GetDefaultExtension()
        ' With PDF selected, the filter becomes "PDF files (*.PDF)|*.PDF|All files (*.*)|*.*".
        Dim Filename As String = modGeneral.SaveFileDialogPath("", "C:\", Extension & " files (*." & Extension & ")|*." & Extension & "|All files (*.*)|*.*", "", True, Extension, _Document.Name)

        ' An empty result leaves whatever path the text box already held.
        If Filename <> "" Then txtFilename.Text = Filename

    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        If cmbFormat.SelectedIndex >= 0 Then

            Try
                ' Each branch creates a new exporter and writes straight to txtFilename.Text,
                ' which no code here checks beforehand.
                Select Case CInt(cmbFormat.SelectedItem.DataValue)

                    Case DDExportFormats.HTML
                        Dim oExport As GrapeCity.ActiveReports.Export.Html.Section.HtmlExport = New GrapeCity.ActiveReports.Export.Html.Section.HtmlExport()
                        oExport.Export(_Document, txtFilename.Text)

                    Case DDExportFormats.PDF
                        Dim oExport As GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport = New GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport()
                        oExport.Export(_Document, txtFilename.Text)

                    Case DDExportFormats.RTF
                        Dim oExport As GrapeCity.ActiveReports.Export.Word.Section.RtfExport = New GrapeCity.ActiveReports.Export.Word.Section.RtfExport()
                        oExport.Export(_Document, txtFilename.Text)

                    Case DDExportFormats.Text
                        Dim oExport As GrapeCity.ActiveReports.Export.Xml.Section.TextExport = New GrapeCity.ActiveReports.Export.Xml.Section.TextExport()
                        oExport.Export(_Document, txtFilename.Text)

                    Case DDExportFormats.TIFF
                        Dim oExport As GrapeCity.ActiveReports.Export.Image.Tiff.Section.TiffExport = New GrapeCity.ActiveReports.Export.Image.Tiff.Section.TiffExport()
                        oExport.Export(_Document, txtFilename.Text)

                    Case DDExportFormats.XLS
                        Dim oExport As GrapeCity.ActiveReports.Export.Excel.Section.XlsExport = New GrapeCity.ActiveReports.Export.Excel.Section.XlsExport()
                        oExport.Export(_Document, txtFilename.Text)

                    Case Else
                        ' The form still closes after this message, because execution carries on
                        ' to Me.Close.
                        MsgBox("Unknown format.")

                End Select

                ' This is reached only when nothing threw, so a failed export keeps the dialog
                ' open and the user can change the path or format.
                Me.Close()

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)

            End Try

        Else
            MsgBox("Select a format first.", MsgBoxStyle.Exclamation)
        End If

    End Sub

End Class
