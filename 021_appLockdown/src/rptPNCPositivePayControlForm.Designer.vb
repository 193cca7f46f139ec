Partial Public Class rptPNCPositivePayControlForm
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private lblTopRightDateLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTopRightDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPosPayControlFormTOLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBankName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCustomerName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCustomerCompany As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCustomerAddress1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCustomerAddress2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCustomerTelephoneNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCustomerFaxNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBankAccountNumbers As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDateOfTransmission As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label30 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTransmissionIssueDates As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label32 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTransmissionIssueTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label34 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTransmissionIssueCount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTransmissionCancelCount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label37 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTransmissionCancelTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label39 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label40 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBeginningCheckNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblEndingCheckNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label44 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label45 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblInputForReconcilementPeriod As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label47 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label48 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCustomerContactLine As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label50 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label51 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label52 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label53 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSpecialInstructions1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSpecialInstructions2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSpecialInstructions3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line10 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line15 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line16 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line17 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line18 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line19 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptPNCPositivePayControlForm))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblTopRightDateLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTopRightDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPosPayControlFormTOLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBankName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCustomerName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCustomerCompany = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCustomerAddress1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCustomerAddress2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCustomerTelephoneNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCustomerFaxNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBankAccountNumbers = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDateOfTransmission = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTransmissionIssueDates = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTransmissionIssueTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTransmissionIssueCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTransmissionCancelCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTransmissionCancelTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label40 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBeginningCheckNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEndingCheckNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label44 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label45 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInputForReconcilementPeriod = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label47 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label48 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCustomerContactLine = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label50 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label51 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label52 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label53 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSpecialInstructions1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSpecialInstructions2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSpecialInstructions3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line14 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line15 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line16 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line17 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line18 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line19 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        CType(Me.lblTopRightDateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTopRightDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPosPayControlFormTOLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBankName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerTelephoneNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerFaxNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBankAccountNumbers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateOfTransmission, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTransmissionIssueDates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTransmissionIssueTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTransmissionIssueCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTransmissionCancelCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTransmissionCancelTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBeginningCheckNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEndingCheckNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInputForReconcilementPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerContactLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSpecialInstructions1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSpecialInstructions2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSpecialInstructions3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTopRightDateLabel, Me.lblTopRightDate, Me.Label4, Me.Label5, Me.lblPosPayControlFormTOLabel, Me.lblBankName, Me.Label7, Me.Label8, Me.Label9, Me.Label10, Me.Label11, Me.Label12, Me.lblCustomerName, Me.lblCustomerCompany, Me.lblCustomerAddress1, Me.lblCustomerAddress2, Me.lblCustomerTelephoneNumber, Me.lblCustomerFaxNumber, Me.Label19, Me.Label20, Me.Label21, Me.Label23, Me.Label24, Me.Label25, Me.Label26, Me.lblBankAccountNumbers, Me.Label28, Me.lblDateOfTransmission, Me.Label30, Me.lblTransmissionIssueDates, Me.Label32, Me.lblTransmissionIssueTotal, Me.Label34, Me.lblTransmissionIssueCount, Me.lblTransmissionCancelCount, Me.Label37, Me.lblTransmissionCancelTotal, Me.Label39, Me.Label40, Me.lblBeginningCheckNumber, Me.lblEndingCheckNumber, Me.Label44, Me.Label45, Me.lblInputForReconcilementPeriod, Me.Label47, Me.Label48, Me.lblCustomerContactLine, Me.Label50, Me.Label51, Me.Label52, Me.Label53, Me.lblSpecialInstructions1, Me.lblSpecialInstructions2, Me.lblSpecialInstructions3, Me.Line1, Me.Line2, Me.Line3, Me.Line4, Me.Line5, Me.Line6, Me.Line7, Me.Line8, Me.Line9, Me.Line10, Me.Line11, Me.Line12, Me.Line13, Me.Line14, Me.Line15, Me.Line16, Me.Line17, Me.Line18, Me.Line19, Me.Shape1, Me.Shape2})
        Me.Detail.Height = 8.644444!
        Me.Detail.Name = "Detail"
        '
        'lblTopRightDateLabel
        '
        Me.lblTopRightDateLabel.Height = 0.2!
        Me.lblTopRightDateLabel.HyperLink = Nothing
        Me.lblTopRightDateLabel.Left = 5.8125!
        Me.lblTopRightDateLabel.Name = "lblTopRightDateLabel"
        Me.lblTopRightDateLabel.Style = "text-decoration: none"
        Me.lblTopRightDateLabel.Text = "Today's Date: "
        Me.lblTopRightDateLabel.Top = 0.0625!
        Me.lblTopRightDateLabel.Width = 0.875!
        '
        'lblTopRightDate
        '
        Me.lblTopRightDate.Height = 0.2!
        Me.lblTopRightDate.HyperLink = Nothing
        Me.lblTopRightDate.Left = 6.6875!
        Me.lblTopRightDate.Name = "lblTopRightDate"
        Me.lblTopRightDate.Style = "text-decoration: none"
        Me.lblTopRightDate.Text = ""
        Me.lblTopRightDate.Top = 0.0625!
        Me.lblTopRightDate.Width = 0.75!
        '
        'Label4
        '
        Me.Label4.Height = 0.2!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 3.5625!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-weight: bold"
        Me.Label4.Text = "PNC BANK"
        Me.Label4.Top = 0.375!
        Me.Label4.Width = 0.875!
        '
        'Label5
        '
        Me.Label5.Height = 0.2!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 3.125!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-weight: bold"
        Me.Label5.Text = "CONTROL TOTAL FORM"
        Me.Label5.Top = 0.5625!
        Me.Label5.Width = 1.6875!
        '
        'lblPosPayControlFormTOLabel
        '
        Me.lblPosPayControlFormTOLabel.Height = 0.2!
        Me.lblPosPayControlFormTOLabel.HyperLink = Nothing
        Me.lblPosPayControlFormTOLabel.Left = 0.0625!
        Me.lblPosPayControlFormTOLabel.Name = "lblPosPayControlFormTOLabel"
        Me.lblPosPayControlFormTOLabel.Style = "font-weight: bold"
        Me.lblPosPayControlFormTOLabel.Text = "TO:"
        Me.lblPosPayControlFormTOLabel.Top = 0.875!
        Me.lblPosPayControlFormTOLabel.Width = 0.3125!
        '
        'lblBankName
        '
        Me.lblBankName.Height = 0.2!
        Me.lblBankName.HyperLink = Nothing
        Me.lblBankName.Left = 0.375!
        Me.lblBankName.Name = "lblBankName"
        Me.lblBankName.Style = ""
        Me.lblBankName.Text = "PNC Bank"
        Me.lblBankName.Top = 0.875!
        Me.lblBankName.Width = 1.3125!
        '
        'Label7
        '
        Me.Label7.Height = 0.2!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 0.375!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = ""
        Me.Label7.Text = "Production Transmission Coordinator"
        Me.Label7.Top = 1.0625!
        Me.Label7.Width = 2.4375!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.375!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "ARP Department"
        Me.Label8.Top = 1.25!
        Me.Label8.Width = 1.3125!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 0.375!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = ""
        Me.Label9.Text = "Email - arpphltrans@pnc.com"
        Me.Label9.Top = 1.4375!
        Me.Label9.Width = 2.125!
        '
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 0.375!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = ""
        Me.Label10.Text = "Telephone - (412) 762-1031"
        Me.Label10.Top = 1.625!
        Me.Label10.Width = 2.125!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 0.375!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = ""
        Me.Label11.Text = "Fax - (412) 768-4256"
        Me.Label11.Top = 1.8125!
        Me.Label11.Width = 2.125!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 4.5625!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-weight: bold"
        Me.Label12.Text = "FROM:"
        Me.Label12.Top = 0.875!
        Me.Label12.Width = 0.5!
        '
        'lblCustomerName
        '
        Me.lblCustomerName.Height = 0.2!
        Me.lblCustomerName.HyperLink = Nothing
        Me.lblCustomerName.Left = 5.8125!
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Style = "text-decoration: none"
        Me.lblCustomerName.Text = ""
        Me.lblCustomerName.Top = 0.875!
        Me.lblCustomerName.Width = 1.625!
        '
        'lblCustomerCompany
        '
        Me.lblCustomerCompany.Height = 0.2!
        Me.lblCustomerCompany.HyperLink = Nothing
        Me.lblCustomerCompany.Left = 5.8125!
        Me.lblCustomerCompany.Name = "lblCustomerCompany"
        Me.lblCustomerCompany.Style = "text-decoration: none"
        Me.lblCustomerCompany.Text = ""
        Me.lblCustomerCompany.Top = 1.0625!
        Me.lblCustomerCompany.Width = 1.625!
        '
        'lblCustomerAddress1
        '
        Me.lblCustomerAddress1.Height = 0.2!
        Me.lblCustomerAddress1.HyperLink = Nothing
        Me.lblCustomerAddress1.Left = 5.8125!
        Me.lblCustomerAddress1.Name = "lblCustomerAddress1"
        Me.lblCustomerAddress1.Style = "text-decoration: none"
        Me.lblCustomerAddress1.Text = ""
        Me.lblCustomerAddress1.Top = 1.25!
        Me.lblCustomerAddress1.Width = 1.625!
        '
        'lblCustomerAddress2
        '
        Me.lblCustomerAddress2.Height = 0.2!
        Me.lblCustomerAddress2.HyperLink = Nothing
        Me.lblCustomerAddress2.Left = 5.8125!
        Me.lblCustomerAddress2.Name = "lblCustomerAddress2"
        Me.lblCustomerAddress2.Style = "text-decoration: none"
        Me.lblCustomerAddress2.Text = ""
        Me.lblCustomerAddress2.Top = 1.4375!
        Me.lblCustomerAddress2.Width = 1.625!
        '
        'lblCustomerTelephoneNumber
        '
        Me.lblCustomerTelephoneNumber.Height = 0.2!
        Me.lblCustomerTelephoneNumber.HyperLink = Nothing
        Me.lblCustomerTelephoneNumber.Left = 5.8125!
        Me.lblCustomerTelephoneNumber.Name = "lblCustomerTelephoneNumber"
        Me.lblCustomerTelephoneNumber.Style = "text-decoration: none"
        Me.lblCustomerTelephoneNumber.Text = ""
        Me.lblCustomerTelephoneNumber.Top = 1.625!
        Me.lblCustomerTelephoneNumber.Width = 1.625!
        '
        'lblCustomerFaxNumber
        '
        Me.lblCustomerFaxNumber.Height = 0.2!
        Me.lblCustomerFaxNumber.HyperLink = Nothing
        Me.lblCustomerFaxNumber.Left = 5.8125!
        Me.lblCustomerFaxNumber.Name = "lblCustomerFaxNumber"
        Me.lblCustomerFaxNumber.Style = "text-decoration: none"
        Me.lblCustomerFaxNumber.Text = ""
        Me.lblCustomerFaxNumber.Top = 1.8125!
        Me.lblCustomerFaxNumber.Width = 1.625!
        '
        'Label19
        '
        Me.Label19.Height = 0.2!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 5.3125!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "font-weight: normal; text-align: right"
        Me.Label19.Text = "Name:"
        Me.Label19.Top = 0.875!
        Me.Label19.Width = 0.5!
        '
        'Label20
        '
        Me.Label20.Height = 0.2!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 5.125!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "font-weight: normal; text-align: right"
        Me.Label20.Text = "Company:"
        Me.Label20.Top = 1.0625!
        Me.Label20.Width = 0.6875!
        '
        'Label21
        '
        Me.Label21.Height = 0.2!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 5.125!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "font-weight: normal; text-align: right"
        Me.Label21.Text = "Address:"
        Me.Label21.Top = 1.25!
        Me.Label21.Width = 0.6875!
        '
        'Label23
        '
        Me.Label23.Height = 0.2!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 5.0!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "font-weight: normal; text-align: right"
        Me.Label23.Text = "Telephone:"
        Me.Label23.Top = 1.625!
        Me.Label23.Width = 0.8125!
        '
        'Label24
        '
        Me.Label24.Height = 0.2!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 5.3125!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "font-weight: normal; text-align: right"
        Me.Label24.Text = "Fax:"
        Me.Label24.Top = 1.8125!
        Me.Label24.Width = 0.5!
        '
        'Label25
        '
        Me.Label25.Height = 0.2!
        Me.Label25.HyperLink = Nothing
        Me.Label25.Left = 2.0!
        Me.Label25.Name = "Label25"
        Me.Label25.Style = "font-weight: bold"
        Me.Label25.Text = "ACCOUNT RECONCILIATION  -  TRANSMISSION INPUT"
        Me.Label25.Top = 2.75!
        Me.Label25.Width = 3.6875!
        '
        'Label26
        '
        Me.Label26.Height = 0.2!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 0.0625!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "font-weight: normal; text-align: left"
        Me.Label26.Text = "Account Number(s)"
        Me.Label26.Top = 2.9375!
        Me.Label26.Width = 1.375!
        '
        'lblBankAccountNumbers
        '
        Me.lblBankAccountNumbers.Height = 0.2!
        Me.lblBankAccountNumbers.HyperLink = Nothing
        Me.lblBankAccountNumbers.Left = 0.0625!
        Me.lblBankAccountNumbers.Name = "lblBankAccountNumbers"
        Me.lblBankAccountNumbers.Style = "font-weight: normal; text-align: left"
        Me.lblBankAccountNumbers.Text = ""
        Me.lblBankAccountNumbers.Top = 3.125!
        Me.lblBankAccountNumbers.Width = 4.3125!
        '
        'Label28
        '
        Me.Label28.Height = 0.2!
        Me.Label28.HyperLink = Nothing
        Me.Label28.Left = 4.625!
        Me.Label28.Name = "Label28"
        Me.Label28.Style = "font-weight: normal; text-align: left"
        Me.Label28.Text = "Date of Transmission"
        Me.Label28.Top = 2.9375!
        Me.Label28.Width = 1.375!
        '
        'lblDateOfTransmission
        '
        Me.lblDateOfTransmission.Height = 0.2!
        Me.lblDateOfTransmission.HyperLink = Nothing
        Me.lblDateOfTransmission.Left = 4.625!
        Me.lblDateOfTransmission.Name = "lblDateOfTransmission"
        Me.lblDateOfTransmission.Style = "font-weight: normal; text-align: left"
        Me.lblDateOfTransmission.Text = ""
        Me.lblDateOfTransmission.Top = 3.125!
        Me.lblDateOfTransmission.Width = 1.9375!
        '
        'Label30
        '
        Me.Label30.Height = 0.2!
        Me.Label30.HyperLink = Nothing
        Me.Label30.Left = 0.5!
        Me.Label30.Name = "Label30"
        Me.Label30.Style = "text-align: right"
        Me.Label30.Text = "Issue Dates on Transmission(s):"
        Me.Label30.Top = 3.75!
        Me.Label30.Width = 2.125!
        '
        'lblTransmissionIssueDates
        '
        Me.lblTransmissionIssueDates.Height = 0.2!
        Me.lblTransmissionIssueDates.HyperLink = Nothing
        Me.lblTransmissionIssueDates.Left = 2.625!
        Me.lblTransmissionIssueDates.Name = "lblTransmissionIssueDates"
        Me.lblTransmissionIssueDates.Style = ""
        Me.lblTransmissionIssueDates.Text = ""
        Me.lblTransmissionIssueDates.Top = 3.75!
        Me.lblTransmissionIssueDates.Width = 4.8125!
        '
        'Label32
        '
        Me.Label32.Height = 0.2!
        Me.Label32.HyperLink = Nothing
        Me.Label32.Left = 0.5!
        Me.Label32.Name = "Label32"
        Me.Label32.Style = "text-align: right"
        Me.Label32.Text = "Transmission Issue Total:"
        Me.Label32.Top = 4.0625!
        Me.Label32.Width = 2.125!
        '
        'lblTransmissionIssueTotal
        '
        Me.lblTransmissionIssueTotal.Height = 0.2!
        Me.lblTransmissionIssueTotal.HyperLink = Nothing
        Me.lblTransmissionIssueTotal.Left = 2.625!
        Me.lblTransmissionIssueTotal.Name = "lblTransmissionIssueTotal"
        Me.lblTransmissionIssueTotal.Style = ""
        Me.lblTransmissionIssueTotal.Text = ""
        Me.lblTransmissionIssueTotal.Top = 4.0625!
        Me.lblTransmissionIssueTotal.Width = 1.25!
        '
        'Label34
        '
        Me.Label34.Height = 0.2!
        Me.Label34.HyperLink = Nothing
        Me.Label34.Left = 5.1875!
        Me.Label34.Name = "Label34"
        Me.Label34.Style = "text-align: right"
        Me.Label34.Text = "Item Count:"
        Me.Label34.Top = 4.0625!
        Me.Label34.Width = 0.9375!
        '
        'lblTransmissionIssueCount
        '
        Me.lblTransmissionIssueCount.Height = 0.2!
        Me.lblTransmissionIssueCount.HyperLink = Nothing
        Me.lblTransmissionIssueCount.Left = 6.125!
        Me.lblTransmissionIssueCount.Name = "lblTransmissionIssueCount"
        Me.lblTransmissionIssueCount.Style = ""
        Me.lblTransmissionIssueCount.Text = ""
        Me.lblTransmissionIssueCount.Top = 4.0625!
        Me.lblTransmissionIssueCount.Width = 1.3125!
        '
        'lblTransmissionCancelCount
        '
        Me.lblTransmissionCancelCount.Height = 0.2!
        Me.lblTransmissionCancelCount.HyperLink = Nothing
        Me.lblTransmissionCancelCount.Left = 6.125!
        Me.lblTransmissionCancelCount.Name = "lblTransmissionCancelCount"
        Me.lblTransmissionCancelCount.Style = ""
        Me.lblTransmissionCancelCount.Text = ""
        Me.lblTransmissionCancelCount.Top = 4.375!
        Me.lblTransmissionCancelCount.Width = 1.3125!
        '
        'Label37
        '
        Me.Label37.Height = 0.2!
        Me.Label37.HyperLink = Nothing
        Me.Label37.Left = 5.1875!
        Me.Label37.Name = "Label37"
        Me.Label37.Style = "text-align: right"
        Me.Label37.Text = "Item Count:"
        Me.Label37.Top = 4.375!
        Me.Label37.Width = 0.9375!
        '
        'lblTransmissionCancelTotal
        '
        Me.lblTransmissionCancelTotal.Height = 0.2!
        Me.lblTransmissionCancelTotal.HyperLink = Nothing
        Me.lblTransmissionCancelTotal.Left = 2.625!
        Me.lblTransmissionCancelTotal.Name = "lblTransmissionCancelTotal"
        Me.lblTransmissionCancelTotal.Style = ""
        Me.lblTransmissionCancelTotal.Text = ""
        Me.lblTransmissionCancelTotal.Top = 4.375!
        Me.lblTransmissionCancelTotal.Width = 1.25!
        '
        'Label39
        '
        Me.Label39.Height = 0.2!
        Me.Label39.HyperLink = Nothing
        Me.Label39.Left = 0.5!
        Me.Label39.Name = "Label39"
        Me.Label39.Style = "text-align: right"
        Me.Label39.Text = "Transmission Cancel Total:"
        Me.Label39.Top = 4.375!
        Me.Label39.Width = 2.125!
        '
        'Label40
        '
        Me.Label40.Height = 0.2!
        Me.Label40.HyperLink = Nothing
        Me.Label40.Left = 0.5!
        Me.Label40.Name = "Label40"
        Me.Label40.Style = "text-align: right"
        Me.Label40.Text = "Beginning Check Number:"
        Me.Label40.Top = 4.6875!
        Me.Label40.Width = 2.125!
        '
        'lblBeginningCheckNumber
        '
        Me.lblBeginningCheckNumber.Height = 0.2!
        Me.lblBeginningCheckNumber.HyperLink = Nothing
        Me.lblBeginningCheckNumber.Left = 2.625!
        Me.lblBeginningCheckNumber.Name = "lblBeginningCheckNumber"
        Me.lblBeginningCheckNumber.Style = ""
        Me.lblBeginningCheckNumber.Text = ""
        Me.lblBeginningCheckNumber.Top = 4.6875!
        Me.lblBeginningCheckNumber.Width = 1.25!
        '
        'lblEndingCheckNumber
        '
        Me.lblEndingCheckNumber.Height = 0.2!
        Me.lblEndingCheckNumber.HyperLink = Nothing
        Me.lblEndingCheckNumber.Left = 6.125!
        Me.lblEndingCheckNumber.Name = "lblEndingCheckNumber"
        Me.lblEndingCheckNumber.Style = ""
        Me.lblEndingCheckNumber.Text = ""
        Me.lblEndingCheckNumber.Top = 4.6875!
        Me.lblEndingCheckNumber.Width = 1.3125!
        '
        'Label44
        '
        Me.Label44.Height = 0.2!
        Me.Label44.HyperLink = Nothing
        Me.Label44.Left = 4.0!
        Me.Label44.Name = "Label44"
        Me.Label44.Style = "text-align: right"
        Me.Label44.Text = "Ending Check Number:"
        Me.Label44.Top = 4.6875!
        Me.Label44.Width = 2.125!
        '
        'Label45
        '
        Me.Label45.Height = 0.2!
        Me.Label45.HyperLink = Nothing
        Me.Label45.Left = 0.0625!
        Me.Label45.Name = "Label45"
        Me.Label45.Style = "text-align: right"
        Me.Label45.Text = "Input for Reconcilement Period Ending:"
        Me.Label45.Top = 5.0!
        Me.Label45.Width = 2.5625!
        '
        'lblInputForReconcilementPeriod
        '
        Me.lblInputForReconcilementPeriod.Height = 0.2!
        Me.lblInputForReconcilementPeriod.HyperLink = Nothing
        Me.lblInputForReconcilementPeriod.Left = 2.625!
        Me.lblInputForReconcilementPeriod.Name = "lblInputForReconcilementPeriod"
        Me.lblInputForReconcilementPeriod.Style = ""
        Me.lblInputForReconcilementPeriod.Text = ""
        Me.lblInputForReconcilementPeriod.Top = 5.0!
        Me.lblInputForReconcilementPeriod.Width = 2.875!
        '
        'Label47
        '
        Me.Label47.Height = 0.2!
        Me.Label47.HyperLink = Nothing
        Me.Label47.Left = 5.625!
        Me.Label47.Name = "Label47"
        Me.Label47.Style = ""
        Me.Label47.Text = "Final Input?   YES         NO"
        Me.Label47.Top = 5.0!
        Me.Label47.Width = 1.8125!
        '
        'Label48
        '
        Me.Label48.Height = 0.2!
        Me.Label48.HyperLink = Nothing
        Me.Label48.Left = 0.5!
        Me.Label48.Name = "Label48"
        Me.Label48.Style = "text-align: right"
        Me.Label48.Text = "Please Contact:"
        Me.Label48.Top = 5.3125!
        Me.Label48.Width = 2.125!
        '
        'lblCustomerContactLine
        '
        Me.lblCustomerContactLine.Height = 0.2!
        Me.lblCustomerContactLine.HyperLink = Nothing
        Me.lblCustomerContactLine.Left = 2.625!
        Me.lblCustomerContactLine.Name = "lblCustomerContactLine"
        Me.lblCustomerContactLine.Style = ""
        Me.lblCustomerContactLine.Text = ""
        Me.lblCustomerContactLine.Top = 5.3125!
        Me.lblCustomerContactLine.Width = 3.4375!
        '
        'Label50
        '
        Me.Label50.Height = 0.2!
        Me.Label50.HyperLink = Nothing
        Me.Label50.Left = 6.0625!
        Me.Label50.Name = "Label50"
        Me.Label50.Style = ""
        Me.Label50.Text = "(If other than sender)"
        Me.Label50.Top = 5.3125!
        Me.Label50.Width = 1.375!
        '
        'Label51
        '
        Me.Label51.Height = 0.2!
        Me.Label51.HyperLink = Nothing
        Me.Label51.Left = 2.75!
        Me.Label51.Name = "Label51"
        Me.Label51.Style = ""
        Me.Label51.Text = "(Customer Contact)"
        Me.Label51.Top = 5.5!
        Me.Label51.Width = 1.25!
        '
        'Label52
        '
        Me.Label52.Height = 0.2!
        Me.Label52.HyperLink = Nothing
        Me.Label52.Left = 4.75!
        Me.Label52.Name = "Label52"
        Me.Label52.Style = ""
        Me.Label52.Text = "(Phone)"
        Me.Label52.Top = 5.5!
        Me.Label52.Width = 0.5625!
        '
        'Label53
        '
        Me.Label53.Height = 0.2!
        Me.Label53.HyperLink = Nothing
        Me.Label53.Left = 0.5!
        Me.Label53.Name = "Label53"
        Me.Label53.Style = "text-align: right"
        Me.Label53.Text = "Special Instructions:"
        Me.Label53.Top = 5.875!
        Me.Label53.Width = 2.125!
        '
        'lblSpecialInstructions1
        '
        Me.lblSpecialInstructions1.Height = 0.2!
        Me.lblSpecialInstructions1.HyperLink = Nothing
        Me.lblSpecialInstructions1.Left = 2.625!
        Me.lblSpecialInstructions1.Name = "lblSpecialInstructions1"
        Me.lblSpecialInstructions1.Style = ""
        Me.lblSpecialInstructions1.Text = ""
        Me.lblSpecialInstructions1.Top = 5.875!
        Me.lblSpecialInstructions1.Width = 4.8125!
        '
        'lblSpecialInstructions2
        '
        Me.lblSpecialInstructions2.Height = 0.2!
        Me.lblSpecialInstructions2.HyperLink = Nothing
        Me.lblSpecialInstructions2.Left = 0.0625!
        Me.lblSpecialInstructions2.Name = "lblSpecialInstructions2"
        Me.lblSpecialInstructions2.Style = ""
        Me.lblSpecialInstructions2.Text = ""
        Me.lblSpecialInstructions2.Top = 6.125!
        Me.lblSpecialInstructions2.Width = 7.375!
        '
        'lblSpecialInstructions3
        '
        Me.lblSpecialInstructions3.Height = 0.2!
        Me.lblSpecialInstructions3.HyperLink = Nothing
        Me.lblSpecialInstructions3.Left = 0.0625!
        Me.lblSpecialInstructions3.Name = "lblSpecialInstructions3"
        Me.lblSpecialInstructions3.Style = ""
        Me.lblSpecialInstructions3.Text = ""
        Me.lblSpecialInstructions3.Top = 6.375!
        Me.lblSpecialInstructions3.Width = 7.375!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 6.5625!
        Me.Line1.Width = 7.375!
        Me.Line1.X1 = 7.4375!
        Me.Line1.X2 = 0.0625!
        Me.Line1.Y1 = 6.5625!
        Me.Line1.Y2 = 6.5625!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 6.3125!
        Me.Line2.Width = 7.375!
        Me.Line2.X1 = 7.4375!
        Me.Line2.X2 = 0.0625!
        Me.Line2.Y1 = 6.3125!
        Me.Line2.Y2 = 6.3125!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 2.625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 6.0625!
        Me.Line3.Width = 4.8125!
        Me.Line3.X1 = 2.625!
        Me.Line3.X2 = 7.4375!
        Me.Line3.Y1 = 6.0625!
        Me.Line3.Y2 = 6.0625!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 2.625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 5.5!
        Me.Line4.Width = 3.4375!
        Me.Line4.X1 = 2.625!
        Me.Line4.X2 = 6.0625!
        Me.Line4.Y1 = 5.5!
        Me.Line4.Y2 = 5.5!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 2.625!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 5.1875!
        Me.Line5.Width = 2.875!
        Me.Line5.X1 = 2.625!
        Me.Line5.X2 = 5.5!
        Me.Line5.Y1 = 5.1875!
        Me.Line5.Y2 = 5.1875!
        '
        'Line6
        '
        Me.Line6.Height = 0.0!
        Me.Line6.Left = 6.125!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 4.875!
        Me.Line6.Width = 1.3125!
        Me.Line6.X1 = 6.125!
        Me.Line6.X2 = 7.4375!
        Me.Line6.Y1 = 4.875!
        Me.Line6.Y2 = 4.875!
        '
        'Line7
        '
        Me.Line7.Height = 0.0!
        Me.Line7.Left = 6.125!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 4.5625!
        Me.Line7.Width = 1.3125!
        Me.Line7.X1 = 6.125!
        Me.Line7.X2 = 7.4375!
        Me.Line7.Y1 = 4.5625!
        Me.Line7.Y2 = 4.5625!
        '
        'Line8
        '
        Me.Line8.Height = 0.0!
        Me.Line8.Left = 6.125!
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 4.25!
        Me.Line8.Width = 1.3125!
        Me.Line8.X1 = 6.125!
        Me.Line8.X2 = 7.4375!
        Me.Line8.Y1 = 4.25!
        Me.Line8.Y2 = 4.25!
        '
        'Line9
        '
        Me.Line9.Height = 0.0!
        Me.Line9.Left = 2.625!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 4.25!
        Me.Line9.Width = 1.25!
        Me.Line9.X1 = 2.625!
        Me.Line9.X2 = 3.875!
        Me.Line9.Y1 = 4.25!
        Me.Line9.Y2 = 4.25!
        '
        'Line10
        '
        Me.Line10.Height = 0.0!
        Me.Line10.Left = 2.625!
        Me.Line10.LineWeight = 1.0!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 4.5625!
        Me.Line10.Width = 1.25!
        Me.Line10.X1 = 2.625!
        Me.Line10.X2 = 3.875!
        Me.Line10.Y1 = 4.5625!
        Me.Line10.Y2 = 4.5625!
        '
        'Line11
        '
        Me.Line11.Height = 0.0!
        Me.Line11.Left = 2.625!
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 4.875!
        Me.Line11.Width = 1.25!
        Me.Line11.X1 = 2.625!
        Me.Line11.X2 = 3.875!
        Me.Line11.Y1 = 4.875!
        Me.Line11.Y2 = 4.875!
        '
        'Line12
        '
        Me.Line12.Height = 0.0!
        Me.Line12.Left = 5.8125!
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 1.0625!
        Me.Line12.Width = 1.625!
        Me.Line12.X1 = 5.8125!
        Me.Line12.X2 = 7.4375!
        Me.Line12.Y1 = 1.0625!
        Me.Line12.Y2 = 1.0625!
        '
        'Line13
        '
        Me.Line13.Height = 0.0!
        Me.Line13.Left = 5.8125!
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 1.25!
        Me.Line13.Width = 1.625!
        Me.Line13.X1 = 5.8125!
        Me.Line13.X2 = 7.4375!
        Me.Line13.Y1 = 1.25!
        Me.Line13.Y2 = 1.25!
        '
        'Line14
        '
        Me.Line14.Height = 0.0!
        Me.Line14.Left = 5.8125!
        Me.Line14.LineWeight = 1.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 1.4375!
        Me.Line14.Width = 1.625!
        Me.Line14.X1 = 5.8125!
        Me.Line14.X2 = 7.4375!
        Me.Line14.Y1 = 1.4375!
        Me.Line14.Y2 = 1.4375!
        '
        'Line15
        '
        Me.Line15.Height = 0.0!
        Me.Line15.Left = 5.8125!
        Me.Line15.LineWeight = 1.0!
        Me.Line15.Name = "Line15"
        Me.Line15.Top = 1.625!
        Me.Line15.Width = 1.625!
        Me.Line15.X1 = 5.8125!
        Me.Line15.X2 = 7.4375!
        Me.Line15.Y1 = 1.625!
        Me.Line15.Y2 = 1.625!
        '
        'Line16
        '
        Me.Line16.Height = 0.0!
        Me.Line16.Left = 5.8125!
        Me.Line16.LineWeight = 1.0!
        Me.Line16.Name = "Line16"
        Me.Line16.Top = 1.8125!
        Me.Line16.Width = 1.625!
        Me.Line16.X1 = 5.8125!
        Me.Line16.X2 = 7.4375!
        Me.Line16.Y1 = 1.8125!
        Me.Line16.Y2 = 1.8125!
        '
        'Line17
        '
        Me.Line17.Height = 0.0!
        Me.Line17.Left = 5.8125!
        Me.Line17.LineWeight = 1.0!
        Me.Line17.Name = "Line17"
        Me.Line17.Top = 2.0!
        Me.Line17.Width = 1.625!
        Me.Line17.X1 = 5.8125!
        Me.Line17.X2 = 7.4375!
        Me.Line17.Y1 = 2.0!
        Me.Line17.Y2 = 2.0!
        '
        'Line18
        '
        Me.Line18.Height = 0.0!
        Me.Line18.Left = 5.8125!
        Me.Line18.LineWeight = 1.0!
        Me.Line18.Name = "Line18"
        Me.Line18.Top = 0.25!
        Me.Line18.Width = 1.625!
        Me.Line18.X1 = 7.4375!
        Me.Line18.X2 = 5.8125!
        Me.Line18.Y1 = 0.25!
        Me.Line18.Y2 = 0.25!
        '
        'Line19
        '
        Me.Line19.Height = 0.0!
        Me.Line19.Left = 2.625!
        Me.Line19.LineWeight = 1.0!
        Me.Line19.Name = "Line19"
        Me.Line19.Top = 3.9375!
        Me.Line19.Width = 4.8125!
        Me.Line19.X1 = 2.625!
        Me.Line19.X2 = 7.4375!
        Me.Line19.Y1 = 3.9375!
        Me.Line19.Y2 = 3.9375!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.4375!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape1.Top = 2.9375!
        Me.Shape1.Width = 4.5625!
        '
        'Shape2
        '
        Me.Shape2.Height = 0.4375!
        Me.Shape2.Left = 4.625!
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape2.Top = 2.9375!
        Me.Shape2.Width = 2.8125!
        '
        'rptPNCPositivePayControlForm
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Left = 0.3!
        Me.PageSettings.Margins.Right = 0.3!
        Me.PageSettings.Margins.Top = 0.25!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.Detail)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTopRightDateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTopRightDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPosPayControlFormTOLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBankName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerTelephoneNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerFaxNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBankAccountNumbers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateOfTransmission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTransmissionIssueDates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTransmissionIssueTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTransmissionIssueCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTransmissionCancelCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTransmissionCancelTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBeginningCheckNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEndingCheckNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInputForReconcilementPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerContactLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSpecialInstructions1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSpecialInstructions2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSpecialInstructions3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
End Class
