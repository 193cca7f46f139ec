Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Drawing

Partial Public Class rptOrderMenu
    Inherits SectionReport

#Region "ActiveReports Designer generated code"
    Private WithEvents ReportHeader As ReportHeader
    Private WithEvents PageHeader As PageHeader
    Private WithEvents GroupHeader1 As GroupHeader
    Private WithEvents Detail As Detail
    Private WithEvents GroupFooter1 As GroupFooter
    Private WithEvents PageFooter As PageFooter
    Private WithEvents ReportFooter As ReportFooter
    Private Label22 As Label
    Private lblReference As Label
    Private lblSiteName As Label
    Private Label26 As Label
    Private Label23 As Label
    Private Label25 As Label
    Private lblDate As Label
    Private Label24 As Label
    Private Line5 As Line
    Private Line6 As Line
    Private Line8 As Line
    Private lblResidentID As Label
    Private lblResidentName As Label
    Private lblResidentLocation As Label
    Private lblResidentDate As Label
    Private lblResidentBalance As Label
    Private lblRestriction As Label
    Private lblGroupName As Label
    Private lblCode As Label
    Private lblProduct As Label
    Private lblPrice As Label
    Private lblUnderline As Label
    Private txtBoldEndNotes As TextBox
    Private txtEndNotes As TextBox
    Private lblSite As Label
    Private Line9 As Line
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptOrderMenu))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReference = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblResidentID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRestriction = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGroupName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProduct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUnderline = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtBoldEndNotes = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEndNotes = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSite = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRestriction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnderline, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoldEndNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnCount = 2
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCode, Me.lblProduct, Me.lblPrice, Me.lblUnderline})
        Me.Detail.Height = 0.1763889!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Height = 0.0!
        Me.ReportHeader.Name = "ReportHeader"
        Me.ReportHeader.Visible = False
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.0!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Visible = False
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label22, Me.lblReference, Me.lblSiteName, Me.Label26, Me.Label23, Me.Label25, Me.lblDate, Me.Label24, Me.Line5, Me.Line6, Me.Line8, Me.lblResidentID, Me.lblResidentName, Me.lblResidentLocation, Me.lblResidentDate, Me.lblResidentBalance, Me.lblRestriction})
        Me.PageHeader.Height = 1.125!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSite, Me.Line9})
        Me.PageFooter.Height = 0.3333333!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblGroupName})
        Me.GroupHeader1.DataField = "GroupID"
        Me.GroupHeader1.Height = 0.1763889!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.CanShrink = True
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtBoldEndNotes, Me.txtEndNotes})
        Me.GroupFooter1.Height = 0.375!
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
        Me.GroupFooter1.Visible = False
        '
        'Label22
        '
        Me.Label22.Height = 0.25!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 2.6875!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "font-size: 12pt; text-align: left"
        Me.Label22.Text = "Signature:"
        Me.Label22.Top = 0.375!
        Me.Label22.Width = 1.125!
        '
        'lblReference
        '
        Me.lblReference.Height = 0.25!
        Me.lblReference.HyperLink = Nothing
        Me.lblReference.Left = 2.6875!
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Style = "font-size: 12pt; text-align: left"
        Me.lblReference.Text = "Printed Name:"
        Me.lblReference.Top = 0.125!
        Me.lblReference.Width = 1.125!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.25!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 3.5625!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: left"
        Me.lblSiteName.Text = "*I authorize the deduction of funds to pay for the items selected."
        Me.lblSiteName.Top = 0.5625!
        Me.lblSiteName.Width = 3.375!
        '
        'Label26
        '
        Me.Label26.Height = 0.25!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 0.0625!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "font-size: 12pt; text-align: left"
        Me.Label26.Text = "ID:"
        Me.Label26.Top = 0.125!
        Me.Label26.Width = 0.3125!
        '
        'Label23
        '
        Me.Label23.Height = 0.25!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 0.0625!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "font-size: 12pt; text-align: left"
        Me.Label23.Text = "Location:"
        Me.Label23.Top = 0.375!
        Me.Label23.Width = 0.75!
        '
        'Label25
        '
        Me.Label25.Height = 0.125!
        Me.Label25.HyperLink = Nothing
        Me.Label25.Left = 6.75!
        Me.Label25.Name = "Label25"
        Me.Label25.Style = "font-size: 8.25pt; text-align: center"
        Me.Label25.Text = "Revised"
        Me.Label25.Top = 0.3125!
        Me.Label25.Width = 0.75!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.125!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 6.75!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "font-size: 8.25pt; text-align: center; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.4375!
        Me.lblDate.Width = 0.75!
        '
        'Label24
        '
        Me.Label24.Height = 0.25!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 1.1875!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "font-size: 12pt; text-align: center"
        Me.Label24.Text = "Date:"
        Me.Label24.Top = 0.5625!
        Me.Label24.Width = 0.5625!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 0.375!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.3125!
        Me.Line5.Width = 7.125!
        Me.Line5.X1 = 0.375!
        Me.Line5.X2 = 7.5!
        Me.Line5.Y1 = 0.3125!
        Me.Line5.Y2 = 0.3125!
        '
        'Line6
        '
        Me.Line6.Height = 0.0!
        Me.Line6.Left = 0.75!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.5625!
        Me.Line6.Width = 6.0!
        Me.Line6.X1 = 0.75!
        Me.Line6.X2 = 6.75!
        Me.Line6.Y1 = 0.5625!
        Me.Line6.Y2 = 0.5625!
        '
        'Line8
        '
        Me.Line8.Height = 0.0!
        Me.Line8.Left = 0.0!
        Me.Line8.LineWeight = 3.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 0.8125!
        Me.Line8.Width = 7.5!
        Me.Line8.X1 = 0.0!
        Me.Line8.X2 = 7.5!
        Me.Line8.Y1 = 0.8125!
        Me.Line8.Y2 = 0.8125!
        '
        'lblResidentID
        '
        Me.lblResidentID.Height = 0.25!
        Me.lblResidentID.HyperLink = Nothing
        Me.lblResidentID.Left = 0.4375!
        Me.lblResidentID.Name = "lblResidentID"
        Me.lblResidentID.Style = "font-size: 12pt; text-align: left; white-space: nowrap"
        Me.lblResidentID.Text = ""
        Me.lblResidentID.Top = 0.125!
        Me.lblResidentID.Width = 2.0!
        '
        'lblResidentName
        '
        Me.lblResidentName.Height = 0.25!
        Me.lblResidentName.HyperLink = Nothing
        Me.lblResidentName.Left = 4.0!
        Me.lblResidentName.Name = "lblResidentName"
        Me.lblResidentName.Style = "font-size: 12pt; text-align: left; white-space: nowrap"
        Me.lblResidentName.Text = ""
        Me.lblResidentName.Top = 0.125!
        Me.lblResidentName.Width = 2.75!
        '
        'lblResidentLocation
        '
        Me.lblResidentLocation.Height = 0.25!
        Me.lblResidentLocation.HyperLink = Nothing
        Me.lblResidentLocation.Left = 0.875!
        Me.lblResidentLocation.Name = "lblResidentLocation"
        Me.lblResidentLocation.Style = "font-size: 12pt; text-align: left; white-space: nowrap"
        Me.lblResidentLocation.Text = ""
        Me.lblResidentLocation.Top = 0.375!
        Me.lblResidentLocation.Width = 1.75!
        '
        'lblResidentDate
        '
        Me.lblResidentDate.Height = 0.25!
        Me.lblResidentDate.HyperLink = Nothing
        Me.lblResidentDate.Left = 1.8125!
        Me.lblResidentDate.Name = "lblResidentDate"
        Me.lblResidentDate.Style = "font-size: 12pt; text-align: left; white-space: nowrap"
        Me.lblResidentDate.Text = ""
        Me.lblResidentDate.Top = 0.5625!
        Me.lblResidentDate.Width = 1.75!
        '
        'lblResidentBalance
        '
        Me.lblResidentBalance.Height = 0.25!
        Me.lblResidentBalance.HyperLink = Nothing
        Me.lblResidentBalance.Left = 6.8125!
        Me.lblResidentBalance.Name = "lblResidentBalance"
        Me.lblResidentBalance.Style = "font-size: 12pt; text-align: right"
        Me.lblResidentBalance.Text = ""
        Me.lblResidentBalance.Top = 0.125!
        Me.lblResidentBalance.Width = 0.6875!
        '
        'lblRestriction
        '
        Me.lblRestriction.Height = 0.25!
        Me.lblRestriction.HyperLink = Nothing
        Me.lblRestriction.Left = 0.0!
        Me.lblRestriction.Name = "lblRestriction"
        Me.lblRestriction.Style = "font-size: 12pt; text-align: left"
        Me.lblRestriction.Text = "Restriction:"
        Me.lblRestriction.Top = 0.875!
        Me.lblRestriction.Width = 7.5!
        '
        'lblGroupName
        '
        Me.lblGroupName.Height = 0.175!
        Me.lblGroupName.HyperLink = Nothing
        Me.lblGroupName.Left = 0.0!
        Me.lblGroupName.Name = "lblGroupName"
        Me.lblGroupName.Style = "color: Black; font-family: Arial; font-size: 12pt; font-weight: bold; text-align: " &
    "center; vertical-align: middle; ddo-char-set: 0"
        Me.lblGroupName.Text = "GROUP"
        Me.lblGroupName.Top = 0.0!
        Me.lblGroupName.Width = 3.75!
        '
        'lblCode
        '
        Me.lblCode.Height = 0.175!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.005!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "font-size: 10pt; font-weight: bold; text-align: left; vertical-align: top; white-" &
    "space: nowrap; ddo-char-set: 1"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 0.0!
        Me.lblCode.Width = 0.495!
        '
        'lblProduct
        '
        Me.lblProduct.Height = 0.175!
        Me.lblProduct.HyperLink = Nothing
        Me.lblProduct.Left = 0.625!
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Style = "font-family: Times New Roman; font-size: 9.75pt; vertical-align: top; white-space" &
    ": nowrap"
        Me.lblProduct.Text = "Product"
        Me.lblProduct.Top = 0.0!
        Me.lblProduct.Width = 2.5!
        '
        'lblPrice
        '
        Me.lblPrice.Height = 0.175!
        Me.lblPrice.HyperLink = Nothing
        Me.lblPrice.Left = 3.125!
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Style = "font-size: 10pt; text-align: right; vertical-align: top; white-space: nowrap; ddo-" &
    "char-set: 1"
        Me.lblPrice.Text = "999.00"
        Me.lblPrice.Top = 0.0!
        Me.lblPrice.Width = 0.4270001!
        '
        'lblUnderline
        '
        Me.lblUnderline.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblUnderline.Height = 0.175!
        Me.lblUnderline.HyperLink = Nothing
        Me.lblUnderline.Left = 0.375!
        Me.lblUnderline.Name = "lblUnderline"
        Me.lblUnderline.Style = "font-size: 10pt; font-weight: bold; text-align: left; vertical-align: middle; dd" &
    "o-char-set: 1"
        Me.lblUnderline.Text = ""
        Me.lblUnderline.Top = 0.0!
        Me.lblUnderline.Width = 0.25!
        '
        'txtBoldEndNotes
        '
        Me.txtBoldEndNotes.Height = 0.1875!
        Me.txtBoldEndNotes.Left = 0.0!
        Me.txtBoldEndNotes.Name = "txtBoldEndNotes"
        Me.txtBoldEndNotes.Style = "font-weight: bold; ddo-char-set: 1"
        Me.txtBoldEndNotes.Text = "Bold Notes"
        Me.txtBoldEndNotes.Top = 0.0!
        Me.txtBoldEndNotes.Width = 3.6875!
        '
        'txtEndNotes
        '
        Me.txtEndNotes.Height = 0.1875!
        Me.txtEndNotes.Left = 0.0!
        Me.txtEndNotes.Name = "txtEndNotes"
        Me.txtEndNotes.Text = "End Notes"
        Me.txtEndNotes.Top = 0.1875!
        Me.txtEndNotes.Width = 3.6875!
        '
        'lblSite
        '
        Me.lblSite.Height = 0.1875!
        Me.lblSite.HyperLink = Nothing
        Me.lblSite.Left = 2.125!
        Me.lblSite.Name = "lblSite"
        Me.lblSite.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSite.Text = ""
        Me.lblSite.Top = 0.125!
        Me.lblSite.Width = 3.375!
        '
        'Line9
        '
        Me.Line9.Height = 0.0!
        Me.Line9.Left = 0.0625!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 0.0625!
        Me.Line9.Width = 7.375!
        Me.Line9.X1 = 0.0625!
        Me.Line9.X2 = 7.4375!
        Me.Line9.Y1 = 0.0625!
        Me.Line9.Y2 = 0.0625!
        '
        'rptOrderMenu
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.3!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.3!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.510417!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRestriction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnderline, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoldEndNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
