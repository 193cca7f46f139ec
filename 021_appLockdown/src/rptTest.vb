''' <summary>
''' A section report whose page header and footer are hidden and whose detail band holds six hidden
''' rounded rectangles and a rich text box. The constructor runs InitializeComponent, which builds
''' the controls, adds the three sections in header, detail, footer order and registers the style
''' rules. Each time the detail band is formatted, Detail_Format reloads the RTF file and fills its
''' Date field.
''' </summary>
Public Class rptTest
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        InitializeComponent()
    End Sub
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    ''' <summary>
    ''' WithEvents is required for the Handles clause on Detail_Format.
    ''' </summary>
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    ''' <summary>
    ''' Header labels read 1, 2, 3, 5, 10 and 20 and sit 0.25 inch apart from Left 0.125. They never
    ''' print while PageHeader.Visible is False.
    ''' </summary>
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Each shape shares its label's Left and Top.
    ''' </summary>
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape6 As GrapeCity.ActiveReports.SectionReportModel.Shape
    ''' <summary>
    ''' Left 0.0625 plus Width 7.375 ends at 7.4375 inches, inside the 7.5-inch PrintWidth.
    ''' </summary>
    Private RichTextBox1 As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptTest))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape6 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.RichTextBox1 = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape1, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape6, Me.RichTextBox1})
        Me.Detail.Height = 1.5!
        Me.Detail.Name = "Detail"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6})
        Me.PageHeader.Height = 0.2708333!
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Visible = False
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.25!
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Visible = False
        '
        'Label1
        '
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.125!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-weight: bold; text-align: center"
        Me.Label1.Text = "1"
        Me.Label1.Top = 0.0625!
        Me.Label1.Width = 0.1875!
        '
        'Label2
        '
        Me.Label2.Height = 0.1875!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.375!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-weight: bold; text-align: center"
        Me.Label2.Text = "2"
        Me.Label2.Top = 0.0625!
        Me.Label2.Width = 0.1875!
        '
        'Label3
        '
        Me.Label3.Height = 0.1875!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.625!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-weight: bold; text-align: center"
        Me.Label3.Text = "3"
        Me.Label3.Top = 0.0625!
        Me.Label3.Width = 0.1875!
        '
        'Label4
        '
        Me.Label4.Height = 0.1875!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.875!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-weight: bold; text-align: center"
        Me.Label4.Text = "5"
        Me.Label4.Top = 0.0625!
        Me.Label4.Width = 0.1875!
        '
        'Label5
        '
        Me.Label5.Height = 0.1875!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 1.125!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-weight: bold; text-align: center"
        Me.Label5.Text = "10"
        Me.Label5.Top = 0.0625!
        Me.Label5.Width = 0.1875!
        '
        'Label6
        '
        Me.Label6.Height = 0.1875!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 1.375!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-weight: bold; text-align: center"
        Me.Label6.Text = "20"
        Me.Label6.Top = 0.0625!
        Me.Label6.Width = 0.1875!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.125!
        Me.Shape1.Left = 0.125!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Visible = False
        Me.Shape1.Width = 0.125!
        '
        'Shape2
        '
        Me.Shape2.Height = 0.125!
        Me.Shape2.Left = 0.375!
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.0625!
        Me.Shape2.Visible = False
        Me.Shape2.Width = 0.125!
        '
        'Shape3
        '
        Me.Shape3.Height = 0.125!
        Me.Shape3.Left = 0.625!
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.0625!
        Me.Shape3.Visible = False
        Me.Shape3.Width = 0.125!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.125!
        Me.Shape4.Left = 0.875!
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.0625!
        Me.Shape4.Visible = False
        Me.Shape4.Width = 0.125!
        '
        'Shape5
        '
        Me.Shape5.Height = 0.125!
        Me.Shape5.Left = 1.125!
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.0625!
        Me.Shape5.Visible = False
        Me.Shape5.Width = 0.125!
        '
        'Shape6
        '
        Me.Shape6.Height = 0.125!
        Me.Shape6.Left = 1.375!
        Me.Shape6.Name = "Shape6"
        Me.Shape6.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape6.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape6.Top = 0.0625!
        Me.Shape6.Visible = False
        Me.Shape6.Width = 0.125!
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.RichTextBox1.Height = 1.5!
        Me.RichTextBox1.Left = 0.0625!
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.RTF = resources.GetString("RichTextBox1.RTF")
        Me.RichTextBox1.Top = 0!
        Me.RichTextBox1.Width = 7.375!
        '
        'rptTest
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold" & _
                    "; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-w" & _
                    "eight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bo" & _
                    "ld; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' Runs each time Detail is formatted. Loading replaces the RTF set in InitializeComponent,
        ' so ReplaceField must come after it.
        RichTextBox1.LoadFile("c:\testletter.rtf")
        ' Today holds midnight, so only the date is written, in the current culture's
        ' short date format.
        RichTextBox1.ReplaceField("Date", Today.ToShortDateString)
        Dim ss As New GrapeCity.ActiveReports.Export.Word.Section.RtfExport
    End Sub
End Class
