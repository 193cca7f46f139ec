Imports System.ComponentModel
Imports System.Drawing
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports libLockdown

Partial Class rptPPSCollection
    Inherits SectionReport

    Private WithEvents ReportHeader As ReportHeader
    Private WithEvents Detail As Detail
    Private WithEvents ReportFooter As ReportFooter
    Dim Label1 As Label
    Dim Label2 As Label
    Dim Label3 As Label
    Dim Label4 As Label
    Dim Label5 As Label
    Dim Label6 As Label
    Dim Label7 As Label
    Dim Label8 As Label
    Dim Label9 As Label
    Dim Label10 As Label
    Dim Label11 As Label
    Dim Label12 As Label
    Dim Label13 As Label
    Dim Label14 As Label
    Dim Label15 As Label
    Dim Label16 As Label
    Dim Label17 As Label
    Dim Label18 As Label
    Dim Label19 As Label
    Dim lblAccountNumber As Label
    Dim lblTrip As Label
    Dim lblLastName As Label
    Dim lblFirstName As Label
    Dim lblMI As Label
    Dim lblDOB As Label
    Dim lblAddress As Label
    Dim lblCity As Label
    Dim lblST As Label
    Dim lblZipCode As Label
    Dim lblDLN As Label
    Dim lblSSN As Label
    Dim lblHomePhone As Label
    Dim lblOtherContact As Label
    Dim lblPlaceOfEmployment As Label
    Dim lblAmountDue As Label
    Dim lblServiceDate As Label
    Dim lblDelinquencyDate As Label
    Dim lblServiceFine As Label
    Private WithEvents lblPlaceOfEmploymentPhoneNumber As Label
    Private WithEvents lblOrginalBalance As Label
    Private WithEvents lblPayments As Label
    Private WithEvents lblAdjustments As Label
    Private WithEvents Label20 As Label
    Private WithEvents Label21 As Label
    Private WithEvents Label22 As Label
    Private WithEvents Label23 As Label
    Private WithEvents lblCourtCase As Label
    Private WithEvents Label24 As Label

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptPPSCollection))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblAccountNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTrip = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLastName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblFirstName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblMI = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDOB = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAddress = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCity = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblST = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblZipCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDLN = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSSN = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHomePhone = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOtherContact = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPlaceOfEmployment = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmountDue = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblServiceDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDelinquencyDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblServiceFine = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPlaceOfEmploymentPhoneNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOrginalBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayments = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAdjustments = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCourtCase = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        CType(Me.lblAccountNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTrip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDOB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblST, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblZipCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDLN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHomePhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOtherContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPlaceOfEmployment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountDue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblServiceDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDelinquencyDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblServiceFine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPlaceOfEmploymentPhoneNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOrginalBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdjustments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCourtCase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAccountNumber, Me.lblTrip, Me.lblLastName, Me.lblFirstName, Me.lblMI, Me.lblDOB, Me.lblAddress, Me.lblCity, Me.lblST, Me.lblZipCode, Me.lblDLN, Me.lblSSN, Me.lblHomePhone, Me.lblOtherContact, Me.lblPlaceOfEmployment, Me.lblAmountDue, Me.lblServiceDate, Me.lblDelinquencyDate, Me.lblServiceFine, Me.lblPlaceOfEmploymentPhoneNumber, Me.lblOrginalBalance, Me.lblPayments, Me.lblAdjustments, Me.lblCourtCase})
        Me.Detail.Height = 0.2!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'lblAccountNumber
        '
        Me.lblAccountNumber.Height = 0.2!
        Me.lblAccountNumber.HyperLink = Nothing
        Me.lblAccountNumber.Left = 0!
        Me.lblAccountNumber.Name = "lblAccountNumber"
        Me.lblAccountNumber.Style = "text-align: right"
        Me.lblAccountNumber.Text = "Acct #"
        Me.lblAccountNumber.Top = 0!
        Me.lblAccountNumber.Width = 0.625!
        '
        'lblTrip
        '
        Me.lblTrip.Height = 0.2!
        Me.lblTrip.HyperLink = Nothing
        Me.lblTrip.Left = 22.818!
        Me.lblTrip.Name = "lblTrip"
        Me.lblTrip.Style = "text-align: right"
        Me.lblTrip.Text = "Trip"
        Me.lblTrip.Top = 0!
        Me.lblTrip.Width = 0.5!
        '
        'lblLastName
        '
        Me.lblLastName.Height = 0.2!
        Me.lblLastName.HyperLink = Nothing
        Me.lblLastName.Left = 0.625!
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Style = "text-align: right"
        Me.lblLastName.Text = "Last Name"
        Me.lblLastName.Top = 0!
        Me.lblLastName.Width = 1.5!
        '
        'lblFirstName
        '
        Me.lblFirstName.Height = 0.2!
        Me.lblFirstName.HyperLink = Nothing
        Me.lblFirstName.Left = 2.125!
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Style = "text-align: right"
        Me.lblFirstName.Text = "First Name"
        Me.lblFirstName.Top = 0!
        Me.lblFirstName.Width = 1.375!
        '
        'lblMI
        '
        Me.lblMI.Height = 0.2!
        Me.lblMI.HyperLink = Nothing
        Me.lblMI.Left = 3.5!
        Me.lblMI.Name = "lblMI"
        Me.lblMI.Style = "text-align: right"
        Me.lblMI.Text = "MI"
        Me.lblMI.Top = 0!
        Me.lblMI.Width = 0.188!
        '
        'lblDOB
        '
        Me.lblDOB.Height = 0.2!
        Me.lblDOB.HyperLink = Nothing
        Me.lblDOB.Left = 3.6875!
        Me.lblDOB.Name = "lblDOB"
        Me.lblDOB.Style = "text-align: right"
        Me.lblDOB.Text = "DOB"
        Me.lblDOB.Top = 0!
        Me.lblDOB.Width = 0.688!
        '
        'lblAddress
        '
        Me.lblAddress.Height = 0.2!
        Me.lblAddress.HyperLink = Nothing
        Me.lblAddress.Left = 4.375!
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Style = "text-align: right"
        Me.lblAddress.Text = "Address"
        Me.lblAddress.Top = 0!
        Me.lblAddress.Width = 1.708!
        '
        'lblCity
        '
        Me.lblCity.Height = 0.2!
        Me.lblCity.HyperLink = Nothing
        Me.lblCity.Left = 6.084!
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Style = "text-align: right"
        Me.lblCity.Text = "City"
        Me.lblCity.Top = 0!
        Me.lblCity.Width = 0.938!
        '
        'lblST
        '
        Me.lblST.Height = 0.2!
        Me.lblST.HyperLink = Nothing
        Me.lblST.Left = 7.0!
        Me.lblST.Name = "lblST"
        Me.lblST.Style = "text-align: right"
        Me.lblST.Text = "ST"
        Me.lblST.Top = 0!
        Me.lblST.Width = 0.313!
        '
        'lblZipCode
        '
        Me.lblZipCode.Height = 0.2!
        Me.lblZipCode.HyperLink = Nothing
        Me.lblZipCode.Left = 7.3125!
        Me.lblZipCode.Name = "lblZipCode"
        Me.lblZipCode.Style = "text-align: right"
        Me.lblZipCode.Text = "ZIP code"
        Me.lblZipCode.Top = 0!
        Me.lblZipCode.Width = 0.667!
        '
        'lblDLN
        '
        Me.lblDLN.Height = 0.2!
        Me.lblDLN.HyperLink = Nothing
        Me.lblDLN.Left = 9.217!
        Me.lblDLN.Name = "lblDLN"
        Me.lblDLN.Style = "text-align: right"
        Me.lblDLN.Text = "DL#"
        Me.lblDLN.Top = 0!
        Me.lblDLN.Width = 1.5!
        '
        'lblSSN
        '
        Me.lblSSN.Height = 0.2!
        Me.lblSSN.HyperLink = Nothing
        Me.lblSSN.Left = 7.992001!
        Me.lblSSN.Name = "lblSSN"
        Me.lblSSN.Style = "text-align: right"
        Me.lblSSN.Text = "SSN"
        Me.lblSSN.Top = 0!
        Me.lblSSN.Width = 1.225!
        '
        'lblHomePhone
        '
        Me.lblHomePhone.Height = 0.2!
        Me.lblHomePhone.HyperLink = Nothing
        Me.lblHomePhone.Left = 10.75233!
        Me.lblHomePhone.Name = "lblHomePhone"
        Me.lblHomePhone.Style = "text-align: right"
        Me.lblHomePhone.Text = "Home Phone"
        Me.lblHomePhone.Top = 0!
        Me.lblHomePhone.Width = 1.225!
        '
        'lblOtherContact
        '
        Me.lblOtherContact.Height = 0.2!
        Me.lblOtherContact.HyperLink = Nothing
        Me.lblOtherContact.Left = 12.0!
        Me.lblOtherContact.Name = "lblOtherContact"
        Me.lblOtherContact.Style = "text-align: right"
        Me.lblOtherContact.Text = "Other Phone"
        Me.lblOtherContact.Top = 0!
        Me.lblOtherContact.Width = 1.225!
        '
        'lblPlaceOfEmployment
        '
        Me.lblPlaceOfEmployment.Height = 0.2!
        Me.lblPlaceOfEmployment.HyperLink = Nothing
        Me.lblPlaceOfEmployment.Left = 13.26042!
        Me.lblPlaceOfEmployment.Name = "lblPlaceOfEmployment"
        Me.lblPlaceOfEmployment.Style = "text-align: right"
        Me.lblPlaceOfEmployment.Text = "Employer (POE)"
        Me.lblPlaceOfEmployment.Top = 0!
        Me.lblPlaceOfEmployment.Width = 1.279!
        '
        'lblAmountDue
        '
        Me.lblAmountDue.Height = 0.2!
        Me.lblAmountDue.HyperLink = Nothing
        Me.lblAmountDue.Left = 19.059!
        Me.lblAmountDue.Name = "lblAmountDue"
        Me.lblAmountDue.Style = "text-align: right"
        Me.lblAmountDue.Text = "Amount Due"
        Me.lblAmountDue.Top = 0!
        Me.lblAmountDue.Width = 0.8230019!
        '
        'lblServiceDate
        '
        Me.lblServiceDate.Height = 0.2!
        Me.lblServiceDate.HyperLink = Nothing
        Me.lblServiceDate.Left = 19.882!
        Me.lblServiceDate.Name = "lblServiceDate"
        Me.lblServiceDate.Style = "text-align: right"
        Me.lblServiceDate.Text = "Service Date"
        Me.lblServiceDate.Top = 0!
        Me.lblServiceDate.Width = 0.8509998!
        '
        'lblDelinquencyDate
        '
        Me.lblDelinquencyDate.Height = 0.2!
        Me.lblDelinquencyDate.HyperLink = Nothing
        Me.lblDelinquencyDate.Left = 20.733!
        Me.lblDelinquencyDate.Name = "lblDelinquencyDate"
        Me.lblDelinquencyDate.Style = "text-align: right"
        Me.lblDelinquencyDate.Text = "Delinquency Date"
        Me.lblDelinquencyDate.Top = 0!
        Me.lblDelinquencyDate.Width = 1.139!
        '
        'lblServiceFine
        '
        Me.lblServiceFine.Height = 0.2!
        Me.lblServiceFine.HyperLink = Nothing
        Me.lblServiceFine.Left = 21.872!
        Me.lblServiceFine.Name = "lblServiceFine"
        Me.lblServiceFine.Style = "text-align: right"
        Me.lblServiceFine.Text = "Service / Fine"
        Me.lblServiceFine.Top = 0!
        Me.lblServiceFine.Width = 0.9979992!
        '
        'lblPlaceOfEmploymentPhoneNumber
        '
        Me.lblPlaceOfEmploymentPhoneNumber.Height = 0.2!
        Me.lblPlaceOfEmploymentPhoneNumber.HyperLink = Nothing
        Me.lblPlaceOfEmploymentPhoneNumber.Left = 14.539!
        Me.lblPlaceOfEmploymentPhoneNumber.Name = "lblPlaceOfEmploymentPhoneNumber"
        Me.lblPlaceOfEmploymentPhoneNumber.Style = "text-align: right"
        Me.lblPlaceOfEmploymentPhoneNumber.Text = "Employer Number (POE PN)"
        Me.lblPlaceOfEmploymentPhoneNumber.Top = 0!
        Me.lblPlaceOfEmploymentPhoneNumber.Width = 1.904!
        '
        'lblOrginalBalance
        '
        Me.lblOrginalBalance.Height = 0.2!
        Me.lblOrginalBalance.HyperLink = Nothing
        Me.lblOrginalBalance.Left = 16.443!
        Me.lblOrginalBalance.Name = "lblOrginalBalance"
        Me.lblOrginalBalance.Style = "text-align: right"
        Me.lblOrginalBalance.Text = "Original Balance"
        Me.lblOrginalBalance.Top = 0!
        Me.lblOrginalBalance.Width = 1.094!
        '
        'lblPayments
        '
        Me.lblPayments.Height = 0.2!
        Me.lblPayments.HyperLink = Nothing
        Me.lblPayments.Left = 17.537!
        Me.lblPayments.Name = "lblPayments"
        Me.lblPayments.Style = "text-align: right"
        Me.lblPayments.Text = "Payments"
        Me.lblPayments.Top = 0!
        Me.lblPayments.Width = 0.7089996!
        '
        'lblAdjustments
        '
        Me.lblAdjustments.Height = 0.2!
        Me.lblAdjustments.HyperLink = Nothing
        Me.lblAdjustments.Left = 18.246!
        Me.lblAdjustments.Name = "lblAdjustments"
        Me.lblAdjustments.Style = "text-align: right"
        Me.lblAdjustments.Text = "Adjustments"
        Me.lblAdjustments.Top = 0!
        Me.lblAdjustments.Width = 0.813!
        '
        'lblCourtCase
        '
        Me.lblCourtCase.Height = 0.2!
        Me.lblCourtCase.HyperLink = Nothing
        Me.lblCourtCase.Left = 23.37!
        Me.lblCourtCase.Name = "lblCourtCase"
        Me.lblCourtCase.Style = "text-align: right"
        Me.lblCourtCase.Text = "Court Case"
        Me.lblCourtCase.Top = 0!
        Me.lblCourtCase.Width = 0.7970009!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Label10, Me.Label11, Me.Label12, Me.Label13, Me.Label14, Me.Label15, Me.Label16, Me.Label17, Me.Label18, Me.Label19, Me.Label20, Me.Label21, Me.Label22, Me.Label23, Me.Label24})
        Me.ReportHeader.Height = 0.2!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: right"
        Me.Label1.Text = "Acct #"
        Me.Label1.Top = 0!
        Me.Label1.Width = 0.625!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.625!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "text-align: right"
        Me.Label2.Text = "Last Name"
        Me.Label2.Top = 0!
        Me.Label2.Width = 1.5!
        '
        'Label3
        '
        Me.Label3.Height = 0.2!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 2.125!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "text-align: right"
        Me.Label3.Text = "First Name"
        Me.Label3.Top = 0!
        Me.Label3.Width = 1.375!
        '
        'Label4
        '
        Me.Label4.Height = 0.2!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 3.5!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "text-align: right"
        Me.Label4.Text = "MI"
        Me.Label4.Top = 0!
        Me.Label4.Width = 0.188!
        '
        'Label5
        '
        Me.Label5.Height = 0.2!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 3.6875!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "text-align: right"
        Me.Label5.Text = "DOB"
        Me.Label5.Top = 0!
        Me.Label5.Width = 0.688!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 4.375!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: right"
        Me.Label6.Text = "Address"
        Me.Label6.Top = 0!
        Me.Label6.Width = 1.708!
        '
        'Label7
        '
        Me.Label7.Height = 0.2!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 6.084!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "text-align: right"
        Me.Label7.Text = "City"
        Me.Label7.Top = 0!
        Me.Label7.Width = 0.938!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 7.0!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "text-align: right"
        Me.Label8.Text = "ST"
        Me.Label8.Top = 0!
        Me.Label8.Width = 0.313!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 7.3125!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: right"
        Me.Label9.Text = "ZIP code"
        Me.Label9.Top = 0!
        Me.Label9.Width = 0.667!
        '
        'Label10
        '
        Me.Label10.Height = 0.2!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 9.217!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "text-align: right"
        Me.Label10.Text = "DL#"
        Me.Label10.Top = 0!
        Me.Label10.Width = 1.5!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 7.992001!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "text-align: right"
        Me.Label11.Text = "SSN"
        Me.Label11.Top = 0!
        Me.Label11.Width = 1.225!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 10.75233!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "text-align: right"
        Me.Label12.Text = "Home Phone"
        Me.Label12.Top = 0!
        Me.Label12.Width = 1.225!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 12.0!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: right"
        Me.Label13.Text = "Other Phone"
        Me.Label13.Top = 0!
        Me.Label13.Width = 1.225!
        '
        'Label14
        '
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 13.26042!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "text-align: right"
        Me.Label14.Text = "Employer (POE)"
        Me.Label14.Top = 0!
        Me.Label14.Width = 1.279!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 19.059!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "text-align: right"
        Me.Label15.Text = "Amount Due"
        Me.Label15.Top = 0!
        Me.Label15.Width = 0.813!
        '
        'Label16
        '
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 19.88242!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "text-align: right"
        Me.Label16.Text = "Service Date"
        Me.Label16.Top = 0!
        Me.Label16.Width = 0.851!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 20.733!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "text-align: right"
        Me.Label17.Text = "Delinquency Date"
        Me.Label17.Top = 0!
        Me.Label17.Width = 1.138998!
        '
        'Label18
        '
        Me.Label18.Height = 0.2!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 21.872!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "text-align: right"
        Me.Label18.Text = "Service / Fine"
        Me.Label18.Top = 0!
        Me.Label18.Width = 0.996!
        '
        'Label19
        '
        Me.Label19.Height = 0.2!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 22.87!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "text-align: right"
        Me.Label19.Text = "Trip"
        Me.Label19.Top = 0!
        Me.Label19.Width = 0.5!
        '
        'Label20
        '
        Me.Label20.Height = 0.2!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 14.539!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "text-align: right"
        Me.Label20.Text = "Employer Number (POE PN)"
        Me.Label20.Top = 0!
        Me.Label20.Width = 1.904!
        '
        'Label21
        '
        Me.Label21.Height = 0.2!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 16.443!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "text-align: right"
        Me.Label21.Text = "Original Balance"
        Me.Label21.Top = 0!
        Me.Label21.Width = 1.094!
        '
        'Label22
        '
        Me.Label22.Height = 0.2!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 17.537!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "text-align: right"
        Me.Label22.Text = "Payments"
        Me.Label22.Top = 0!
        Me.Label22.Width = 0.7089999!
        '
        'Label23
        '
        Me.Label23.Height = 0.2!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 18.246!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "text-align: right"
        Me.Label23.Text = "Adjustments"
        Me.Label23.Top = 0!
        Me.Label23.Width = 0.813!
        '
        'Label24
        '
        Me.Label24.Height = 0.2!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 23.37!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "text-align: right"
        Me.Label24.Text = "Court Case"
        Me.Label24.Top = 0!
        Me.Label24.Width = 0.7970009!
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Visible = False
        '
        'rptPPSCollection
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 24.19826!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblAccountNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTrip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDOB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblZipCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDLN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHomePhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOtherContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPlaceOfEmployment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountDue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblServiceDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDelinquencyDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblServiceFine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPlaceOfEmploymentPhoneNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOrginalBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdjustments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCourtCase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
