Partial Class rptPropertyLocations
	Inherits GrapeCity.ActiveReports.SectionReport

	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
	Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
	Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	#Region "ActiveReport Designer generated code"
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPropertyHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResidentHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLocationHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBookDateHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblProperty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLocation As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblResident As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBookDate As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptPropertyLocations))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPropertyHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLocationHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBookDateHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblProperty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResident = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBookDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPropertyHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocationHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBookDateHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResident, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBookDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblProperty, Me.lblLocation, Me.lblResident, Me.lblBookDate})
        Me.Detail.Height = 0.2076389!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Height = 0.25!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.25!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label9, Me.lblPropertyHDR, Me.lblResidentHDR, Me.lblLocationHDR, Me.lblBookDateHDR, Me.Line1, Me.Line2})
        Me.PageHeader.Height = 0.2076389!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.25!
        Me.PageFooter.Name = "PageFooter"
        '
        'Label9
        '
        Me.Label9.Height = 0.1875!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 0.0625!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "background-color: WhiteSmoke"
        Me.Label9.Text = ""
        Me.Label9.Top = 0!
        Me.Label9.Width = 6.3125!
        '
        'lblPropertyHDR
        '
        Me.lblPropertyHDR.Height = 0.1875!
        Me.lblPropertyHDR.HyperLink = Nothing
        Me.lblPropertyHDR.Left = 0.0625!
        Me.lblPropertyHDR.Name = "lblPropertyHDR"
        Me.lblPropertyHDR.Style = ""
        Me.lblPropertyHDR.Text = "Property"
        Me.lblPropertyHDR.Top = 0!
        Me.lblPropertyHDR.Width = 1.3125!
        '
        'lblResidentHDR
        '
        Me.lblResidentHDR.Height = 0.1875!
        Me.lblResidentHDR.HyperLink = Nothing
        Me.lblResidentHDR.Left = 1.4375!
        Me.lblResidentHDR.Name = "lblResidentHDR"
        Me.lblResidentHDR.Style = ""
        Me.lblResidentHDR.Text = "Resident"
        Me.lblResidentHDR.Top = 0!
        Me.lblResidentHDR.Width = 1.5!
        '
        'lblLocationHDR
        '
        Me.lblLocationHDR.Height = 0.1875!
        Me.lblLocationHDR.HyperLink = Nothing
        Me.lblLocationHDR.Left = 3.0625!
        Me.lblLocationHDR.Name = "lblLocationHDR"
        Me.lblLocationHDR.Style = ""
        Me.lblLocationHDR.Text = "Location"
        Me.lblLocationHDR.Top = 0!
        Me.lblLocationHDR.Width = 1.9375!
        '
        'lblBookDateHDR
        '
        Me.lblBookDateHDR.Height = 0.1875!
        Me.lblBookDateHDR.HyperLink = Nothing
        Me.lblBookDateHDR.Left = 5.0625!
        Me.lblBookDateHDR.Name = "lblBookDateHDR"
        Me.lblBookDateHDR.Style = ""
        Me.lblBookDateHDR.Text = "Booking Date"
        Me.lblBookDateHDR.Top = 0!
        Me.lblBookDateHDR.Width = 1.3125!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0!
        Me.Line1.Width = 6.3125!
        Me.Line1.X1 = 6.375!
        Me.Line1.X2 = 0.0625!
        Me.Line1.Y1 = 0!
        Me.Line1.Y2 = 0!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.1875!
        Me.Line2.Width = 6.3125!
        Me.Line2.X1 = 6.375!
        Me.Line2.X2 = 0.0625!
        Me.Line2.Y1 = 0.1875!
        Me.Line2.Y2 = 0.1875!
        '
        'lblProperty
        '
        Me.lblProperty.Height = 0.1875!
        Me.lblProperty.HyperLink = Nothing
        Me.lblProperty.Left = 0.0625!
        Me.lblProperty.Name = "lblProperty"
        Me.lblProperty.Style = ""
        Me.lblProperty.Text = "Label1"
        Me.lblProperty.Top = 0!
        Me.lblProperty.Width = 1.3125!
        '
        'lblLocation
        '
        Me.lblLocation.Height = 0.1875!
        Me.lblLocation.HyperLink = Nothing
        Me.lblLocation.Left = 3.0625!
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Style = ""
        Me.lblLocation.Text = "Label2"
        Me.lblLocation.Top = 0!
        Me.lblLocation.Width = 1.9375!
        '
        'lblResident
        '
        Me.lblResident.Height = 0.1875!
        Me.lblResident.HyperLink = Nothing
        Me.lblResident.Left = 1.4375!
        Me.lblResident.Name = "lblResident"
        Me.lblResident.Style = ""
        Me.lblResident.Text = "Label3"
        Me.lblResident.Top = 0!
        Me.lblResident.Width = 1.5!
        '
        'lblBookDate
        '
        Me.lblBookDate.Height = 0.1875!
        Me.lblBookDate.HyperLink = Nothing
        Me.lblBookDate.Left = 5.0625!
        Me.lblBookDate.Name = "lblBookDate"
        Me.lblBookDate.Style = ""
        Me.lblBookDate.Text = "Label4"
        Me.lblBookDate.Top = 0!
        Me.lblBookDate.Width = 1.3125!
        '
        'rptPropertyLocations
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fon" &
                    "t-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; " &
                    "font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fon" &
                    "t-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPropertyHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocationHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBookDateHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResident, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBookDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

	End Sub

#End Region
End Class
