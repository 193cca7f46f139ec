Partial Class srptResidentsBookingIDTrans

    '''<summary>
    '''Required by the Page Layout designer.
    '''</summary>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(srptResidentsBookingIDTrans))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBookingID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblClosed = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTransID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTransDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBookingID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblClosed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTransID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTransDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblName, Me.lblBookingID, Me.lblAmount, Me.lblClosed, Me.lblTransID, Me.lblTransDate, Me.lblType})
        Me.Detail.Height = 0.28125!
        Me.Detail.Name = "Detail"
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblName
        '
        Me.lblName.Height = 0.2!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 1.25!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "white-space: nowrap"
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0.0625!
        Me.lblName.Width = 4.166667!
        '
        'lblBookingID
        '
        Me.lblBookingID.Height = 0.2!
        Me.lblBookingID.HyperLink = Nothing
        Me.lblBookingID.Left = 0!
        Me.lblBookingID.Name = "lblBookingID"
        Me.lblBookingID.Style = "text-align: right; white-space: nowrap"
        Me.lblBookingID.Text = "Booking ID"
        Me.lblBookingID.Top = 0.0625!
        Me.lblBookingID.Width = 1.0!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 5.4375!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right; white-space: nowrap"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0.0625!
        Me.lblAmount.Width = 0.875!
        '
        'lblClosed
        '
        Me.lblClosed.Height = 0.2!
        Me.lblClosed.HyperLink = Nothing
        Me.lblClosed.Left = 1.0!
        Me.lblClosed.Name = "lblClosed"
        Me.lblClosed.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: center; ver" &
    "tical-align: bottom; white-space: nowrap; ddo-char-set: 0"
        Me.lblClosed.Text = "*"
        Me.lblClosed.Top = 0.0625!
        Me.lblClosed.Width = 0.25!
        '
        'lblTransID
        '
        Me.lblTransID.Height = 0.2!
        Me.lblTransID.HyperLink = Nothing
        Me.lblTransID.Left = 3.125!
        Me.lblTransID.Name = "lblTransID"
        Me.lblTransID.Style = "text-align: right; white-space: nowrap"
        Me.lblTransID.Text = "123456789"
        Me.lblTransID.Top = 0.0625!
        Me.lblTransID.Width = 1.0!
        '
        'lblTransDate
        '
        Me.lblTransDate.Height = 0.2!
        Me.lblTransDate.HyperLink = Nothing
        Me.lblTransDate.Left = 4.421875!
        Me.lblTransDate.Name = "lblTransDate"
        Me.lblTransDate.Style = "text-align: right; white-space: nowrap"
        Me.lblTransDate.Text = "1/1/1900"
        Me.lblTransDate.Top = 0.0625!
        Me.lblTransDate.Width = 0.625!
        '
        'lblType
        '
        Me.lblType.Height = 0.2!
        Me.lblType.HyperLink = Nothing
        Me.lblType.Left = 5.125!
        Me.lblType.Name = "lblType"
        Me.lblType.Style = "white-space: nowrap"
        Me.lblType.Text = "Type"
        Me.lblType.Top = 0.0625!
        Me.lblType.Width = 0.9375!
        '
        'srptResidentsBookingIDTrans
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.34375!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; " &
            "font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBookingID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblClosed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTransID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTransDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBookingID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblClosed As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTransID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTransDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblType As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
