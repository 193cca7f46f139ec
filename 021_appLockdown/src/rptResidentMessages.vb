''' <summary>
''' Section report on 8.5 in portrait paper. Print width 6.854167 in plus two 0.75 in margins is
''' 8.354167 in, so controls must end before 6.854167 in; the widest, TextBox1, ends at 6.8125 in.
''' </summary>
Public Class rptResidentMessages
    Inherits GrapeCity.ActiveReports.SectionReport

    '''<summary>
    '''Required component for report designer support
    '''</summary>
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    ''' <summary>
    ''' Detail holds the From, Subject and Date rows, a divider at 0.8125 in, then TextBox1 ending
    ''' at 1.125 in inside the 1.19375 in section.
    ''' </summary>
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    ''' <summary>
    ''' The footer is 0.25 in tall and holds no controls, so it only reserves blank space at the
    ''' foot of each page.
    ''' </summary>
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    ''' <summary>
    ''' Its Text and the Text of lblLocation and lblSenderID are sample values from
    ''' InitializeComponent; nothing in this class replaces them.
    ''' </summary>
    Private lblResidentName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblLocation As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    ''' <summary>
    ''' Left 4.9375 plus half of its 1.3125 in width puts its centre at 5.59375 in. That matches
    ''' barID's centre (4.4375 + 2.3125 / 2), so the centred number lines up under the barcode.
    ''' </summary>
    Private lblSenderID As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Zoom scales each resource image to fit its 0.5625 by 0.375 in box, keeping the image's
    ''' proportions.
    ''' </summary>
    Private Picture1 As GrapeCity.ActiveReports.SectionReportModel.Picture = Nothing
    Private Picture2 As GrapeCity.ActiveReports.SectionReportModel.Picture = Nothing
    ''' <summary>
    ''' Top 0.9375 plus height 0.2 ends it at 1.1375 in, just above Line1 at 1.1875 in.
    ''' </summary>
    Private Label4 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' barID sits at the top right of the header, above lblSenderID and the two pictures on either
    ''' side of it.
    ''' </summary>
    Private barID As GrapeCity.ActiveReports.SectionReportModel.Barcode = Nothing
    Private TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtFrom As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    ''' <summary>
    ''' The right-aligned labels each end at 0.75 in (for Label1, 0.1875 + 0.5625). Their text
    ''' therefore meets the boxes at 0.8125 in with a 0.0625 in gap, and the rows step down by 0.25
    ''' in.
    ''' </summary>
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtSubject As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtDate As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing

    ''' <summary>
    ''' Every control field stays Nothing until InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptResidentMessages))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblResidentName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblSenderID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Picture1 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Picture2 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.barID = New GrapeCity.ActiveReports.SectionReportModel.Barcode()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFrom = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtSubject = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.lblResidentName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSenderID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox1, Me.txtFrom, Me.Label1, Me.Label2, Me.txtSubject, Me.Label3, Me.txtDate, Me.Line2})
        Me.Detail.Height = 1.19375!
        Me.Detail.Name = "Detail"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblResidentName, Me.lblLocation, Me.Line1, Me.lblSenderID, Me.Picture1, Me.Picture2, Me.Label4, Me.barID})
        Me.PageHeader.Height = 1.208333!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.25!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblResidentName
        '
        Me.lblResidentName.Height = 0.25!
        Me.lblResidentName.HyperLink = Nothing
        Me.lblResidentName.Left = 0.1875!
        Me.lblResidentName.Name = "lblResidentName"
        Me.lblResidentName.Style = "font-size: 16pt; ddo-char-set: 1"
        Me.lblResidentName.Text = "John Smith"
        Me.lblResidentName.Top = 0.125!
        Me.lblResidentName.Width = 4.0!
        '
        'lblLocation
        '
        Me.lblLocation.Height = 0.2!
        Me.lblLocation.HyperLink = Nothing
        Me.lblLocation.Left = 0.1875!
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Style = "font-size: 12pt; ddo-char-set: 1"
        Me.lblLocation.Text = "Bldg A Pod B Cell C Bed D"
        Me.lblLocation.Top = 0.40625!
        Me.lblLocation.Width = 4.0!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 1.1875!
        Me.Line1.Width = 6.6875!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 6.75!
        Me.Line1.Y1 = 1.1875!
        Me.Line1.Y2 = 1.1875!
        '
        'lblSenderID
        '
        Me.lblSenderID.Height = 0.2!
        Me.lblSenderID.HyperLink = Nothing
        Me.lblSenderID.Left = 4.9375!
        Me.lblSenderID.Name = "lblSenderID"
        Me.lblSenderID.Style = "font-size: 12pt; text-align: center; ddo-char-set: 1"
        Me.lblSenderID.Text = "1234567890"
        Me.lblSenderID.Top = 0.625!
        Me.lblSenderID.Width = 1.3125!
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Picture1.Height = 0.375!
        Me.Picture1.ImageData = CType(resources.GetObject("Picture1.ImageData"), System.IO.Stream)
        Me.Picture1.Left = 4.25!
        Me.Picture1.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Picture1.Name = "Picture1"
        Me.Picture1.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Picture1.Top = 0.5625!
        Me.Picture1.Width = 0.5625!
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Picture2.Height = 0.375!
        Me.Picture2.ImageData = CType(resources.GetObject("Picture2.ImageData"), System.IO.Stream)
        Me.Picture2.Left = 6.375!
        Me.Picture2.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Picture2.Name = "Picture2"
        Me.Picture2.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Picture2.Top = 0.5625!
        Me.Picture2.Width = 0.5625!
        '
        'Label4
        '
        Me.Label4.Height = 0.2!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 4.34375!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 12pt; ddo-char-set: 1"
        Me.Label4.Text = "USE THIS NUMBER TO REPLY"
        Me.Label4.Top = 0.9375!
        Me.Label4.Width = 2.4375!
        '
        'barID
        '
        Me.barID.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.barID.Height = 0.5!
        Me.barID.Left = 4.4375!
        Me.barID.Name = "barID"
        Me.barID.Text = "Barcode1"
        Me.barID.Top = 0.0625!
        Me.barID.Width = 2.3125!
        '
        'TextBox1
        '
        Me.TextBox1.Height = 0.1875!
        Me.TextBox1.Left = 0.0625!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "font-size: 12pt"
        Me.TextBox1.Text = "TextBox1"
        Me.TextBox1.Top = 0.9375!
        Me.TextBox1.Width = 6.75!
        '
        'txtFrom
        '
        Me.txtFrom.Height = 0.1875!
        Me.txtFrom.Left = 0.8125!
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Style = "font-size: 12pt"
        Me.txtFrom.Text = "TextBox2"
        Me.txtFrom.Top = 0.0625!
        Me.txtFrom.Width = 5.625!
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.1875!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 12pt; text-align: right"
        Me.Label1.Text = "From:"
        Me.Label1.Top = 0.0625!
        Me.Label1.Width = 0.5625!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.0!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 12pt; text-align: right"
        Me.Label2.Text = "Subject:"
        Me.Label2.Top = 0.3125!
        Me.Label2.Width = 0.75!
        '
        'txtSubject
        '
        Me.txtSubject.Height = 0.1875!
        Me.txtSubject.Left = 0.8125!
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Style = "font-size: 12pt"
        Me.txtSubject.Text = "TextBox2"
        Me.txtSubject.Top = 0.3125!
        Me.txtSubject.Width = 5.625!
        '
        'Label3
        '
        Me.Label3.Height = 0.2!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.125!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 12pt; text-align: right"
        Me.Label3.Text = "Date:"
        Me.Label3.Top = 0.5625!
        Me.Label3.Width = 0.625!
        '
        'txtDate
        '
        Me.txtDate.Height = 0.1875!
        Me.txtDate.Left = 0.8125!
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Style = "font-size: 12pt"
        Me.txtDate.Text = "TextBox2"
        Me.txtDate.Top = 0.5625!
        Me.txtDate.Width = 5.625!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.8125!
        Me.Line2.Width = 6.6875!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.75!
        Me.Line2.Y1 = 0.8125!
        Me.Line2.Y2 = 0.8125!
        '
        'rptResidentMessages
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Left = 0.75!
        Me.PageSettings.Margins.Right = 0.75!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.854167!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; " &
            "font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bo" &
            "ld; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; " &
            "font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblResidentName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSenderID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' The body is empty, so each Detail prints with the values already on its controls.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As System.EventArgs) Handles Detail.Format


    End Sub

    ''' <summary>
    ''' Handles this report's own FetchData despite its name; its empty body supplies no field
    ''' values.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

    End Sub
End Class
