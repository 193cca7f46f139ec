''' <summary>
''' Sizes are in inches. The letter page less its 0.25 top and bottom margins leaves 10.5. Header
''' 2.8125 plus detail 6.895833 plus footer 0.5416667 comes to 10.25, so growing the sections by
''' more than 0.25 in total no longer fits one page.
''' </summary>
Public Class rptEmailSheet
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    ''' <summary>
    ''' Detail holds only the four lines framing the 7.375 by 6.875 writing box. That box sits
    ''' inside the 7.5 printable width (8.5 less two 0.5 margins).
    ''' </summary>
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    ''' <summary>
    ''' The footer cannot grow, so its 0.5416667 height is fixed. Picture3 sits at top -0.0625 and
    ''' starts slightly above it.
    ''' </summary>
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    ''' <summary>
    ''' The embedded image is zoomed to fit a 2.375 by 2.5625 box, keeping its aspect ratio.
    ''' </summary>
    Private picInmateOMR As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private lblStampCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Ends at 1.453125 + 1.3125 = 2.765625, inside the 2.8125 header.
    ''' </summary>
    Private txtInstructions As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Picture1 As GrapeCity.ActiveReports.SectionReportModel.Picture
    ''' <summary>
    ''' Spans from 3.125 to 7.3125, inside the 7.489583 print width.
    ''' </summary>
    Private barPostage As GrapeCity.ActiveReports.SectionReportModel.Barcode
    ''' <summary>
    ''' Its bottom (2.1875 + 0.625) lands exactly on the header's 2.8125 edge. Its right side
    ''' (6.6875 + 0.6875) lines up with the writing box at 7.375.
    ''' </summary>
    Private Picture4 As GrapeCity.ActiveReports.SectionReportModel.Picture
    ''' <summary>
    ''' The solid bottom border draws the fill-in underline.
    ''' </summary>
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Picture3 As GrapeCity.ActiveReports.SectionReportModel.Picture

    ''' <summary>
    ''' InitializeComponent adds the sections in the order header, detail, footer.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptEmailSheet))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.picInmateOMR = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.lblStampCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtInstructions = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Picture1 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.barPostage = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.Picture4 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Picture3 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        CType(Me.picInmateOMR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStampCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInstructions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line1, Me.Line2, Me.Line3, Me.Line4})
        Me.Detail.Height = 6.895833!
        Me.Detail.Name = "Detail"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.picInmateOMR, Me.lblStampCode, Me.Label2, Me.txtInstructions, Me.Picture1, Me.barPostage, Me.Picture4, Me.lblName, Me.lblID})
        Me.PageHeader.Height = 2.8125!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.CanGrow = False
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label3, Me.Picture3})
        Me.PageFooter.Height = 0.5416667!
        Me.PageFooter.Name = "PageFooter"
        '
        'picInmateOMR
        '
        Me.picInmateOMR.Height = 2.5625!
        Me.picInmateOMR.ImageData = CType(resources.GetObject("picInmateOMR.ImageData"), System.IO.Stream)
        Me.picInmateOMR.Left = 0.640625!
        Me.picInmateOMR.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picInmateOMR.Name = "picInmateOMR"
        Me.picInmateOMR.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picInmateOMR.Top = 0.1875!
        Me.picInmateOMR.Width = 2.375!
        '
        'lblStampCode
        '
        Me.lblStampCode.Height = 0.2!
        Me.lblStampCode.HyperLink = Nothing
        Me.lblStampCode.Left = 4.0625!
        Me.lblStampCode.MultiLine = False
        Me.lblStampCode.Name = "lblStampCode"
        Me.lblStampCode.Style = "font-size: 8pt; text-align: center; ddo-char-set: 1"
        Me.lblStampCode.Text = "Label1"
        Me.lblStampCode.Top = 0.625!
        Me.lblStampCode.Width = 2.25!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.6875!
        Me.Label2.MultiLine = False
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 10pt; text-align: center; ddo-char-set: 1"
        Me.Label2.Text = "Send Message To"
        Me.Label2.Top = 0.0625!
        Me.Label2.Width = 2.25!
        '
        'txtInstructions
        '
        Me.txtInstructions.Height = 1.3125!
        Me.txtInstructions.Left = 3!
        Me.txtInstructions.Name = "txtInstructions"
        Me.txtInstructions.Text = "Instructions"
        Me.txtInstructions.Top = 1.453125!
        Me.txtInstructions.Width = 3.5!
        '
        'Picture1
        '
        Me.Picture1.Height = 0.625!
        Me.Picture1.ImageData = CType(resources.GetObject("Picture1.ImageData"), System.IO.Stream)
        Me.Picture1.Left = 0.063!
        Me.Picture1.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Top = 0.125!
        Me.Picture1.Width = 0.6875!
        '
        'barPostage
        '
        Me.barPostage.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.barPostage.Height = 0.5!
        Me.barPostage.Left = 3.125!
        Me.barPostage.Name = "barPostage"
        Me.barPostage.Text = "Barcode1"
        Me.barPostage.Top = 0.0625!
        Me.barPostage.Width = 4.1875!
        '
        'Picture4
        '
        Me.Picture4.Height = 0.625!
        Me.Picture4.ImageData = CType(resources.GetObject("Picture4.ImageData"), System.IO.Stream)
        Me.Picture4.Left = 6.6875!
        Me.Picture4.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Picture4.Name = "Picture4"
        Me.Picture4.Top = 2.1875!
        Me.Picture4.Width = 0.6875!
        '
        'lblName
        '
        Me.lblName.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblName.Height = 0.2!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 3.0625!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = ""
        Me.lblName.Text = "Name:"
        Me.lblName.Top = 1.1875!
        Me.lblName.Width = 3.4375!
        '
        'lblID
        '
        Me.lblID.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 3.0625!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = ""
        Me.lblID.Text = "Inmate ID:"
        Me.lblID.Top = 0.875!
        Me.lblID.Width = 3.4375!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0!
        Me.Line1.Width = 7.375!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 7.375!
        Me.Line1.Y1 = 0!
        Me.Line1.Y2 = 0!
        '
        'Line2
        '
        Me.Line2.Height = 6.875!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0!
        Me.Line2.Width = 0!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 0!
        Me.Line2.Y1 = 0!
        Me.Line2.Y2 = 6.875!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 6.875!
        Me.Line3.Width = 7.375!
        Me.Line3.X1 = 0!
        Me.Line3.X2 = 7.375!
        Me.Line3.Y1 = 6.875!
        Me.Line3.Y2 = 6.875!
        '
        'Line4
        '
        Me.Line4.Height = 6.875!
        Me.Line4.Left = 7.375!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0!
        Me.Line4.Width = 0!
        Me.Line4.X1 = 7.375!
        Me.Line4.X2 = 7.375!
        Me.Line4.Y1 = 0!
        Me.Line4.Y2 = 6.875!
        '
        'Label3
        '
        Me.Label3.Height = 0.25!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.125!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 16pt; text-align: center; ddo-char-set: 1"
        Me.Label3.Text = "PREPAID EMAIL REPLY SHEET"
        Me.Label3.Top = 0!
        Me.Label3.Width = 7.25!
        '
        'Picture3
        '
        Me.Picture3.Height = 0.625!
        Me.Picture3.ImageData = CType(resources.GetObject("Picture3.ImageData"), System.IO.Stream)
        Me.Picture3.Left = 1.3125!
        Me.Picture3.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Picture3.Name = "Picture3"
        Me.Picture3.Top = -0.0625!
        Me.Picture3.Width = 0.6875!
        '
        'rptEmailSheet
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.25!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.25!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.489583!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" & _
                    "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold;" & _
                    " font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" & _
                    "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.picInmateOMR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStampCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInstructions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' This handler has an empty body.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail.Format

    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

    End Sub
End Class
