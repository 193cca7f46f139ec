Imports GrapeCity.ActiveReports.Document.Section

Partial Class rptWisconsinBondingCR203
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptWisconsinBondingCR203))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSigBondAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSigBond3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSectionA = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCitationNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblDateOfBirth = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblDefendant = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblStateOfWiVs = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCitationNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCaseNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtStateName1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCounty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtOfficialUse = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.StateOfWiCheck = New GrapeCity.ActiveReports.SectionReportModel.CheckBox()
        Me.StateOfWiVsCheck = New GrapeCity.ActiveReports.SectionReportModel.CheckBox()
        Me.txtStateName2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtStateOfWiVs = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtDefendant = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDateOfBirth = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtCaseNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblBailBond = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.AmendedCheck = New GrapeCity.ActiveReports.SectionReportModel.CheckBox()
        Me.lblAmended = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCashBail1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSigBond1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPropertyBond1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCashBail2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSigBond2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPropertyBond2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPropertyBond3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSigBond4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPropBond4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCashBail3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCashBailAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblCashBailDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtSigBond5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPropBondAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPropertyBond5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.SigBondCheck = New GrapeCity.ActiveReports.SectionReportModel.CheckBox()
        Me.CashBailCheck = New GrapeCity.ActiveReports.SectionReportModel.CheckBox()
        Me.PropBondCheck = New GrapeCity.ActiveReports.SectionReportModel.CheckBox()
        Me.SigBondSuretyCheck = New GrapeCity.ActiveReports.SectionReportModel.CheckBox()
        Me.SigBondDefCheck = New GrapeCity.ActiveReports.SectionReportModel.CheckBox()
        Me.PropBondDefCheck = New GrapeCity.ActiveReports.SectionReportModel.CheckBox()
        Me.PropBondSuretyCheck = New GrapeCity.ActiveReports.SectionReportModel.CheckBox()
        Me.txtPropertyBond6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSuretyName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSuretyName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line14 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtToS1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtToS2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSection2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSection2Com1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSection2Com2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSection2Com3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSection2Com4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSection2Com5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblAdditionalConditionOther = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAttachment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.AdditionalConditionAttach = New GrapeCity.ActiveReports.SectionReportModel.CheckBox()
        Me.txtSheriff = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSignatureSection = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.DocumentCopyCheck = New GrapeCity.ActiveReports.SectionReportModel.CheckBox()
        Me.txtDocumentCopy = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblOfficerSig = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtOfficerSignature = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line23 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtOfficerTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtOfficerDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblOfficerTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line24 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblOfficerDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line25 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblCounty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtCashBail4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSigBond6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line16 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line15 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtPropertyBond7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPropertyBond8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape6 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblDefendantAddress2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblDefendantTelephone = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblDefendantDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCourtDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSuretyAddress = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCourtLocation = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCourtTime = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSuretyTelephone = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblDefendantSig = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSuretySig = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSuretyDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line18 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line21 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line19 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line17 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line20 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line22 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtDefendantTelephone = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCourtTime = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSuretyTelephone = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDefendantDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSuretyDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSuretyAddress = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDefendantAddress = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCourtDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCourtLocation = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDefendantSignature = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSuretySignature = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblDefendantAddress1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox64 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox65 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox66 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.lblSigBondAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSigBond3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSectionA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCitationNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDateOfBirth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDefendant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStateOfWiVs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCitationNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCaseNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStateName1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCounty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOfficialUse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StateOfWiCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StateOfWiVsCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStateName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStateOfWiVs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefendant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateOfBirth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaseNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBailBond, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AmendedCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmended, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCashBail1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSigBond1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPropertyBond1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCashBail2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSigBond2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPropertyBond2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPropertyBond3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSigBond4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPropBond4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCashBail3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCashBailAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCashBailDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSigBond5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPropBondAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPropertyBond5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SigBondCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CashBailCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PropBondCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SigBondSuretyCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SigBondDefCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PropBondDefCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PropBondSuretyCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPropertyBond6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSuretyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSuretyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtToS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtToS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSection2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSection2Com1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSection2Com2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSection2Com3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSection2Com4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSection2Com5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdditionalConditionOther, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AdditionalConditionAttach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSheriff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSignatureSection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocumentCopyCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocumentCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOfficerSig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOfficerSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOfficerTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOfficerDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOfficerTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOfficerDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCounty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCashBail4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSigBond6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPropertyBond7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPropertyBond8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDefendantAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDefendantTelephone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDefendantDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCourtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSuretyAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCourtLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCourtTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSuretyTelephone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDefendantSig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSuretySig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSuretyDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefendantTelephone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCourtTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSuretyTelephone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefendantDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSuretyDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSuretyAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefendantAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCourtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCourtLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefendantSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSuretySignature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDefendantAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSigBondAmount, Me.txtSigBond3, Me.lblSectionA, Me.txtCitationNumber, Me.lblDateOfBirth, Me.lblDefendant, Me.lblStateOfWiVs, Me.lblCitationNumber, Me.lblCaseNumber, Me.txtStateName1, Me.txtCounty, Me.txtOfficialUse, Me.Line2, Me.Line4, Me.StateOfWiCheck, Me.StateOfWiVsCheck, Me.txtStateName2, Me.txtStateOfWiVs, Me.Line5, Me.txtDefendant, Me.txtDateOfBirth, Me.Line6, Me.Line7, Me.Line3, Me.Line8, Me.Line9, Me.txtCaseNumber, Me.lblBailBond, Me.AmendedCheck, Me.lblAmended, Me.txtCashBail1, Me.txtSigBond1, Me.txtPropertyBond1, Me.txtCashBail2, Me.txtSigBond2, Me.txtPropertyBond2, Me.txtPropertyBond3, Me.txtSigBond4, Me.txtPropBond4, Me.txtCashBail3, Me.lblCashBailAmount, Me.Line10, Me.lblCashBailDate, Me.Line11, Me.txtSigBond5, Me.lblPropBondAmount, Me.txtPropertyBond5, Me.Line13, Me.Line12, Me.SigBondCheck, Me.CashBailCheck, Me.PropBondCheck, Me.SigBondSuretyCheck, Me.SigBondDefCheck, Me.PropBondDefCheck, Me.PropBondSuretyCheck, Me.txtPropertyBond6, Me.txtSuretyName, Me.lblSuretyName, Me.Line14, Me.txtToS1, Me.txtToS2, Me.txtSection2, Me.txtSection2Com1, Me.txtSection2Com2, Me.txtSection2Com3, Me.txtSection2Com4, Me.txtSection2Com5, Me.Shape1, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.lblAdditionalConditionOther, Me.txtAttachment, Me.AdditionalConditionAttach, Me.txtSheriff, Me.txtSignatureSection, Me.DocumentCopyCheck, Me.txtDocumentCopy, Me.lblOfficerSig, Me.txtOfficerSignature, Me.Line23, Me.txtOfficerTitle, Me.txtOfficerDate, Me.lblOfficerTitle, Me.Line24, Me.lblOfficerDate, Me.Line25, Me.lblCounty, Me.Line1, Me.txtCashBail4, Me.txtSigBond6, Me.Line16, Me.Line15, Me.txtPropertyBond7, Me.txtPropertyBond8, Me.Shape6, Me.lblDefendantAddress2, Me.lblDefendantTelephone, Me.lblDefendantDate, Me.lblCourtDate, Me.lblSuretyAddress, Me.lblCourtLocation, Me.lblCourtTime, Me.lblSuretyTelephone, Me.lblDefendantSig, Me.lblSuretySig, Me.lblSuretyDate, Me.Line18, Me.Line21, Me.Line19, Me.Line17, Me.Line20, Me.Line22, Me.txtDefendantTelephone, Me.txtCourtTime, Me.txtSuretyTelephone, Me.txtDefendantDate, Me.txtSuretyDate, Me.txtSuretyAddress, Me.txtDefendantAddress, Me.txtCourtDate, Me.txtCourtLocation, Me.txtDefendantSignature, Me.txtSuretySignature, Me.lblDefendantAddress1})
        Me.Detail.Height = 9.4375!
        Me.Detail.Name = "Detail"
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox64, Me.TextBox65, Me.TextBox66})
        Me.PageFooter.Height = 0.34375!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSigBondAmount
        '
        Me.lblSigBondAmount.Height = 0.1875!
        Me.lblSigBondAmount.Left = 4.4375!
        Me.lblSigBondAmount.Name = "lblSigBondAmount"
        Me.lblSigBondAmount.OutputFormat = resources.GetString("lblSigBondAmount.OutputFormat")
        Me.lblSigBondAmount.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblSigBondAmount.Top = 2.1875!
        Me.lblSigBondAmount.Width = 2.8125!
        '
        'txtSigBond3
        '
        Me.txtSigBond3.Height = 0.1875!
        Me.txtSigBond3.Left = 2.5625!
        Me.txtSigBond3.Name = "txtSigBond3"
        Me.txtSigBond3.Text = "Defendant and/or"
        Me.txtSigBond3.Top = 2.0!
        Me.txtSigBond3.Width = 1.125!
        '
        'lblSectionA
        '
        Me.lblSectionA.Height = 0.1875!
        Me.lblSectionA.Left = 0.125!
        Me.lblSectionA.Name = "lblSectionA"
        Me.lblSectionA.Style = "font-size: 10.75pt; font-style: normal; font-weight: bold; ddo-char-set: 1"
        Me.lblSectionA.Text = "A.  Monetary Conditions of Release"
        Me.lblSectionA.Top = 1.625!
        Me.lblSectionA.Width = 3.125!
        '
        'txtCitationNumber
        '
        Me.txtCitationNumber.Height = 0.125!
        Me.txtCitationNumber.Left = 3.5625!
        Me.txtCitationNumber.Name = "txtCitationNumber"
        Me.txtCitationNumber.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtCitationNumber.Text = "Citation No."
        Me.txtCitationNumber.Top = 1.25!
        Me.txtCitationNumber.Width = 0.6875!
        '
        'lblDateOfBirth
        '
        Me.lblDateOfBirth.Height = 0.1875!
        Me.lblDateOfBirth.Left = 0.125!
        Me.lblDateOfBirth.Name = "lblDateOfBirth"
        Me.lblDateOfBirth.OutputFormat = resources.GetString("lblDateOfBirth.OutputFormat")
        Me.lblDateOfBirth.Style = "font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.lblDateOfBirth.Top = 1.25!
        Me.lblDateOfBirth.Width = 3.1875!
        '
        'lblDefendant
        '
        Me.lblDefendant.Height = 0.1875!
        Me.lblDefendant.Left = 0.125!
        Me.lblDefendant.Name = "lblDefendant"
        Me.lblDefendant.Style = "font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.lblDefendant.Top = 0.9375!
        Me.lblDefendant.Width = 3.1875!
        '
        'lblStateOfWiVs
        '
        Me.lblStateOfWiVs.Height = 0.1875!
        Me.lblStateOfWiVs.Left = 0.375!
        Me.lblStateOfWiVs.Name = "lblStateOfWiVs"
        Me.lblStateOfWiVs.Style = "font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.lblStateOfWiVs.Top = 0.625!
        Me.lblStateOfWiVs.Width = 2.9375!
        '
        'lblCitationNumber
        '
        Me.lblCitationNumber.Height = 0.1875!
        Me.lblCitationNumber.Left = 4.3125!
        Me.lblCitationNumber.Name = "lblCitationNumber"
        Me.lblCitationNumber.OutputFormat = resources.GetString("lblCitationNumber.OutputFormat")
        Me.lblCitationNumber.Style = "font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.lblCitationNumber.Top = 1.234375!
        Me.lblCitationNumber.Width = 1.75!
        '
        'lblCaseNumber
        '
        Me.lblCaseNumber.Height = 0.1875!
        Me.lblCaseNumber.Left = 4.1875!
        Me.lblCaseNumber.Name = "lblCaseNumber"
        Me.lblCaseNumber.OutputFormat = resources.GetString("lblCaseNumber.OutputFormat")
        Me.lblCaseNumber.Style = "font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.lblCaseNumber.Top = 0.921875!
        Me.lblCaseNumber.Width = 1.875!
        '
        'txtStateName1
        '
        Me.txtStateName1.Height = 0.1875!
        Me.txtStateName1.Left = 0.125!
        Me.txtStateName1.Name = "txtStateName1"
        Me.txtStateName1.Style = "font-size: 12pt; font-weight: bold; ddo-char-set: 1"
        Me.txtStateName1.Text = "State of Wisconsin, Circuit Court,"
        Me.txtStateName1.Top = 0.0625!
        Me.txtStateName1.Width = 2.9375!
        '
        'txtCounty
        '
        Me.txtCounty.Height = 0.125!
        Me.txtCounty.HyperLink = Nothing
        Me.txtCounty.Left = 5.5!
        Me.txtCounty.Name = "txtCounty"
        Me.txtCounty.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtCounty.Text = "COUNTY"
        Me.txtCounty.Top = 0.125!
        Me.txtCounty.Width = 0.6875!
        '
        'txtOfficialUse
        '
        Me.txtOfficialUse.Height = 0.1875!
        Me.txtOfficialUse.HyperLink = Nothing
        Me.txtOfficialUse.Left = 6.515625!
        Me.txtOfficialUse.Name = "txtOfficialUse"
        Me.txtOfficialUse.Style = "font-size: 8pt; font-style: italic; ddo-char-set: 1"
        Me.txtOfficialUse.Text = "For Official Use"
        Me.txtOfficialUse.Top = 0.125!
        Me.txtOfficialUse.Width = 0.875!
        '
        'Line2
        '
        Me.Line2.Height = 1.5!
        Me.Line2.Left = 6.3125!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.0625!
        Me.Line2.Width = 0.0!
        Me.Line2.X1 = 6.3125!
        Me.Line2.X2 = 6.3125!
        Me.Line2.Y1 = 0.0625!
        Me.Line2.Y2 = 1.5625!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.3125!
        Me.Line4.Width = 6.25!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 6.3125!
        Me.Line4.Y1 = 0.3125!
        Me.Line4.Y2 = 0.3125!
        '
        'StateOfWiCheck
        '
        Me.StateOfWiCheck.Height = 0.125!
        Me.StateOfWiCheck.Left = 0.125!
        Me.StateOfWiCheck.Name = "StateOfWiCheck"
        Me.StateOfWiCheck.Style = ""
        Me.StateOfWiCheck.Text = "CheckBox1"
        Me.StateOfWiCheck.Top = 0.375!
        Me.StateOfWiCheck.Width = 0.125!
        '
        'StateOfWiVsCheck
        '
        Me.StateOfWiVsCheck.Height = 0.125!
        Me.StateOfWiVsCheck.Left = 0.125!
        Me.StateOfWiVsCheck.Name = "StateOfWiVsCheck"
        Me.StateOfWiVsCheck.Style = ""
        Me.StateOfWiVsCheck.Text = "CheckBox2"
        Me.StateOfWiVsCheck.Top = 0.6875!
        Me.StateOfWiVsCheck.Width = 0.125!
        '
        'txtStateName2
        '
        Me.txtStateName2.Height = 0.125!
        Me.txtStateName2.Left = 0.375!
        Me.txtStateName2.Name = "txtStateName2"
        Me.txtStateName2.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtStateName2.Text = "State of Wisconsin"
        Me.txtStateName2.Top = 0.375!
        Me.txtStateName2.Width = 1.375!
        '
        'txtStateOfWiVs
        '
        Me.txtStateOfWiVs.Height = 0.125!
        Me.txtStateOfWiVs.Left = 1.625!
        Me.txtStateOfWiVs.Name = "txtStateOfWiVs"
        Me.txtStateOfWiVs.Style = "font-size: 7pt; font-weight: bold; ddo-char-set: 1"
        Me.txtStateOfWiVs.Text = "vs."
        Me.txtStateOfWiVs.Top = 0.78125!
        Me.txtStateOfWiVs.Width = 0.1875!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 0.375!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.8125!
        Me.Line5.Width = 2.9375!
        Me.Line5.X1 = 0.375!
        Me.Line5.X2 = 3.3125!
        Me.Line5.Y1 = 0.8125!
        Me.Line5.Y2 = 0.8125!
        '
        'txtDefendant
        '
        Me.txtDefendant.Height = 0.125!
        Me.txtDefendant.Left = 1.46875!
        Me.txtDefendant.Name = "txtDefendant"
        Me.txtDefendant.Style = "font-size: 7pt; font-weight: bold; ddo-char-set: 1"
        Me.txtDefendant.Text = "Defendant"
        Me.txtDefendant.Top = 1.125!
        Me.txtDefendant.Width = 0.625!
        '
        'txtDateOfBirth
        '
        Me.txtDateOfBirth.Height = 0.125!
        Me.txtDateOfBirth.Left = 1.40625!
        Me.txtDateOfBirth.Name = "txtDateOfBirth"
        Me.txtDateOfBirth.Style = "font-size: 7pt; font-weight: bold; ddo-char-set: 1"
        Me.txtDateOfBirth.Text = "Date of Birth"
        Me.txtDateOfBirth.Top = 1.4375!
        Me.txtDateOfBirth.Width = 0.6875!
        '
        'Line6
        '
        Me.Line6.Height = 0.0!
        Me.Line6.Left = 0.125!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 1.125!
        Me.Line6.Width = 3.1875!
        Me.Line6.X1 = 0.125!
        Me.Line6.X2 = 3.3125!
        Me.Line6.Y1 = 1.125!
        Me.Line6.Y2 = 1.125!
        '
        'Line7
        '
        Me.Line7.Height = 0.0!
        Me.Line7.Left = 0.125!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 1.4375!
        Me.Line7.Width = 3.1875!
        Me.Line7.X1 = 0.125!
        Me.Line7.X2 = 3.3125!
        Me.Line7.Y1 = 1.4375!
        Me.Line7.Y2 = 1.4375!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.5625!
        Me.Line3.Width = 7.375!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 7.4375!
        Me.Line3.Y1 = 1.5625!
        Me.Line3.Y2 = 1.5625!
        '
        'Line8
        '
        Me.Line8.Height = 0.0!
        Me.Line8.Left = 4.1875!
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 1.0625!
        Me.Line8.Width = 1.875!
        Me.Line8.X1 = 4.1875!
        Me.Line8.X2 = 6.0625!
        Me.Line8.Y1 = 1.0625!
        Me.Line8.Y2 = 1.0625!
        '
        'Line9
        '
        Me.Line9.Height = 0.0!
        Me.Line9.Left = 4.3125!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 1.375!
        Me.Line9.Width = 1.75!
        Me.Line9.X1 = 4.3125!
        Me.Line9.X2 = 6.0625!
        Me.Line9.Y1 = 1.375!
        Me.Line9.Y2 = 1.375!
        '
        'txtCaseNumber
        '
        Me.txtCaseNumber.Height = 0.125!
        Me.txtCaseNumber.Left = 3.5625!
        Me.txtCaseNumber.Name = "txtCaseNumber"
        Me.txtCaseNumber.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtCaseNumber.Text = "Case No."
        Me.txtCaseNumber.Top = 0.9375!
        Me.txtCaseNumber.Width = 0.625!
        '
        'lblBailBond
        '
        Me.lblBailBond.Height = 0.1875!
        Me.lblBailBond.Left = 4.25!
        Me.lblBailBond.Name = "lblBailBond"
        Me.lblBailBond.Style = "font-size: 12pt; font-weight: bold; ddo-char-set: 1"
        Me.lblBailBond.Text = "Bail/Bond"
        Me.lblBailBond.Top = 0.375!
        Me.lblBailBond.Width = 1.0!
        '
        'AmendedCheck
        '
        Me.AmendedCheck.Height = 0.125!
        Me.AmendedCheck.Left = 4.28125!
        Me.AmendedCheck.Name = "AmendedCheck"
        Me.AmendedCheck.Style = ""
        Me.AmendedCheck.Text = "CheckBox3"
        Me.AmendedCheck.Top = 0.5625!
        Me.AmendedCheck.Width = 0.125!
        '
        'lblAmended
        '
        Me.lblAmended.Height = 0.125!
        Me.lblAmended.Left = 4.46875!
        Me.lblAmended.Name = "lblAmended"
        Me.lblAmended.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblAmended.Text = "Amended"
        Me.lblAmended.Top = 0.5625!
        Me.lblAmended.Width = 0.625!
        '
        'txtCashBail1
        '
        Me.txtCashBail1.Height = 0.1875!
        Me.txtCashBail1.Left = 0.375!
        Me.txtCashBail1.Name = "txtCashBail1"
        Me.txtCashBail1.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtCashBail1.Text = "1."
        Me.txtCashBail1.Top = 1.8125!
        Me.txtCashBail1.Width = 0.1875!
        '
        'txtSigBond1
        '
        Me.txtSigBond1.Height = 0.1875!
        Me.txtSigBond1.Left = 0.375!
        Me.txtSigBond1.Name = "txtSigBond1"
        Me.txtSigBond1.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtSigBond1.Text = "2."
        Me.txtSigBond1.Top = 2.0!
        Me.txtSigBond1.Width = 0.1875!
        '
        'txtPropertyBond1
        '
        Me.txtPropertyBond1.Height = 0.1875!
        Me.txtPropertyBond1.Left = 0.375!
        Me.txtPropertyBond1.Name = "txtPropertyBond1"
        Me.txtPropertyBond1.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtPropertyBond1.Text = "3."
        Me.txtPropertyBond1.Top = 2.375!
        Me.txtPropertyBond1.Width = 0.1875!
        '
        'txtCashBail2
        '
        Me.txtCashBail2.Height = 0.1875!
        Me.txtCashBail2.Left = 0.8125!
        Me.txtCashBail2.Name = "txtCashBail2"
        Me.txtCashBail2.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtCashBail2.Text = "CASH BAIL:   Cash bail of $"
        Me.txtCashBail2.Top = 1.8125!
        Me.txtCashBail2.Width = 1.625!
        '
        'txtSigBond2
        '
        Me.txtSigBond2.Height = 0.1875!
        Me.txtSigBond2.Left = 0.8125!
        Me.txtSigBond2.Name = "txtSigBond2"
        Me.txtSigBond2.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtSigBond2.Text = "SIGNATURE BOND:"
        Me.txtSigBond2.Top = 2.0!
        Me.txtSigBond2.Width = 1.25!
        '
        'txtPropertyBond2
        '
        Me.txtPropertyBond2.Height = 0.1875!
        Me.txtPropertyBond2.Left = 0.8125!
        Me.txtPropertyBond2.Name = "txtPropertyBond2"
        Me.txtPropertyBond2.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtPropertyBond2.Text = "PROPERTY BOND:"
        Me.txtPropertyBond2.Top = 2.375!
        Me.txtPropertyBond2.Width = 1.1875!
        '
        'txtPropertyBond3
        '
        Me.txtPropertyBond3.Height = 0.1875!
        Me.txtPropertyBond3.Left = 2.5625!
        Me.txtPropertyBond3.Name = "txtPropertyBond3"
        Me.txtPropertyBond3.Text = "Defendant and/or"
        Me.txtPropertyBond3.Top = 2.375!
        Me.txtPropertyBond3.Width = 1.125!
        '
        'txtSigBond4
        '
        Me.txtSigBond4.Height = 0.1875!
        Me.txtSigBond4.Left = 4.0!
        Me.txtSigBond4.Name = "txtSigBond4"
        Me.txtSigBond4.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtSigBond4.Text = "Surety"
        Me.txtSigBond4.Top = 2.0!
        Me.txtSigBond4.Width = 0.4375!
        '
        'txtPropBond4
        '
        Me.txtPropBond4.Height = 0.1875!
        Me.txtPropBond4.Left = 4.0!
        Me.txtPropBond4.Name = "txtPropBond4"
        Me.txtPropBond4.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtPropBond4.Text = "Surety"
        Me.txtPropBond4.Top = 2.375!
        Me.txtPropBond4.Width = 0.4375!
        '
        'txtCashBail3
        '
        Me.txtCashBail3.Height = 0.1875!
        Me.txtCashBail3.Left = 3.4375!
        Me.txtCashBail3.Name = "txtCashBail3"
        Me.txtCashBail3.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtCashBail3.Text = "shall be deposited.  Date deposited"
        Me.txtCashBail3.Top = 1.8125!
        Me.txtCashBail3.Width = 2.0!
        '
        'lblCashBailAmount
        '
        Me.lblCashBailAmount.Height = 0.1875!
        Me.lblCashBailAmount.Left = 2.375!
        Me.lblCashBailAmount.Name = "lblCashBailAmount"
        Me.lblCashBailAmount.OutputFormat = resources.GetString("lblCashBailAmount.OutputFormat")
        Me.lblCashBailAmount.Style = "font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.lblCashBailAmount.Top = 1.8125!
        Me.lblCashBailAmount.Width = 1.0!
        '
        'Line10
        '
        Me.Line10.Height = 0.0!
        Me.Line10.Left = 2.375!
        Me.Line10.LineWeight = 1.0!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 2.0!
        Me.Line10.Width = 1.0!
        Me.Line10.X1 = 2.375!
        Me.Line10.X2 = 3.375!
        Me.Line10.Y1 = 2.0!
        Me.Line10.Y2 = 2.0!
        '
        'lblCashBailDate
        '
        Me.lblCashBailDate.Height = 0.1875!
        Me.lblCashBailDate.Left = 5.4375!
        Me.lblCashBailDate.Name = "lblCashBailDate"
        Me.lblCashBailDate.OutputFormat = resources.GetString("lblCashBailDate.OutputFormat")
        Me.lblCashBailDate.Style = "font-size: 9pt; text-align: center; text-decoration: none; ddo-char-set: 1"
        Me.lblCashBailDate.Top = 1.8125!
        Me.lblCashBailDate.Width = 1.8125!
        '
        'Line11
        '
        Me.Line11.Height = 0.0!
        Me.Line11.Left = 5.4375!
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 2.0!
        Me.Line11.Width = 1.8125!
        Me.Line11.X1 = 5.4375!
        Me.Line11.X2 = 7.25!
        Me.Line11.Y1 = 2.0!
        Me.Line11.Y2 = 2.0!
        '
        'txtSigBond5
        '
        Me.txtSigBond5.Height = 0.1875!
        Me.txtSigBond5.Left = 0.8125!
        Me.txtSigBond5.Name = "txtSigBond5"
        Me.txtSigBond5.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtSigBond5.Text = "guarantees compliance with the terms of this bond by pledging $ "
        Me.txtSigBond5.Top = 2.1875!
        Me.txtSigBond5.Width = 3.6875!
        '
        'lblPropBondAmount
        '
        Me.lblPropBondAmount.Height = 0.1875!
        Me.lblPropBondAmount.Left = 4.4375!
        Me.lblPropBondAmount.Name = "lblPropBondAmount"
        Me.lblPropBondAmount.OutputFormat = resources.GetString("lblPropBondAmount.OutputFormat")
        Me.lblPropBondAmount.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblPropBondAmount.Top = 2.5625!
        Me.lblPropBondAmount.Width = 2.8125!
        '
        'txtPropertyBond5
        '
        Me.txtPropertyBond5.Height = 0.1875!
        Me.txtPropertyBond5.Left = 0.8125!
        Me.txtPropertyBond5.Name = "txtPropertyBond5"
        Me.txtPropertyBond5.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtPropertyBond5.Text = "guarantees compliance with the terms of this bond by pledging $ "
        Me.txtPropertyBond5.Top = 2.5625!
        Me.txtPropertyBond5.Width = 3.6875!
        '
        'Line13
        '
        Me.Line13.Height = 0.0!
        Me.Line13.Left = 4.4375!
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 2.75!
        Me.Line13.Width = 2.8125!
        Me.Line13.X1 = 4.4375!
        Me.Line13.X2 = 7.25!
        Me.Line13.Y1 = 2.75!
        Me.Line13.Y2 = 2.75!
        '
        'Line12
        '
        Me.Line12.Height = 0.0!
        Me.Line12.Left = 4.4375!
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 2.375!
        Me.Line12.Width = 2.8125!
        Me.Line12.X1 = 4.4375!
        Me.Line12.X2 = 7.25!
        Me.Line12.Y1 = 2.375!
        Me.Line12.Y2 = 2.375!
        '
        'SigBondCheck
        '
        Me.SigBondCheck.Height = 0.125!
        Me.SigBondCheck.Left = 0.515625!
        Me.SigBondCheck.Name = "SigBondCheck"
        Me.SigBondCheck.Style = ""
        Me.SigBondCheck.Text = "CheckBox2"
        Me.SigBondCheck.Top = 2.015625!
        Me.SigBondCheck.Width = 0.125!
        '
        'CashBailCheck
        '
        Me.CashBailCheck.Height = 0.125!
        Me.CashBailCheck.Left = 0.515625!
        Me.CashBailCheck.Name = "CashBailCheck"
        Me.CashBailCheck.Style = ""
        Me.CashBailCheck.Text = "CheckBox1"
        Me.CashBailCheck.Top = 1.828125!
        Me.CashBailCheck.Width = 0.125!
        '
        'PropBondCheck
        '
        Me.PropBondCheck.Height = 0.125!
        Me.PropBondCheck.Left = 0.515625!
        Me.PropBondCheck.Name = "PropBondCheck"
        Me.PropBondCheck.Style = ""
        Me.PropBondCheck.Text = "CheckBox3"
        Me.PropBondCheck.Top = 2.390625!
        Me.PropBondCheck.Width = 0.125!
        '
        'SigBondSuretyCheck
        '
        Me.SigBondSuretyCheck.Height = 0.125!
        Me.SigBondSuretyCheck.Left = 3.796875!
        Me.SigBondSuretyCheck.Name = "SigBondSuretyCheck"
        Me.SigBondSuretyCheck.Style = ""
        Me.SigBondSuretyCheck.Text = "CheckBox6"
        Me.SigBondSuretyCheck.Top = 2.03125!
        Me.SigBondSuretyCheck.Width = 0.125!
        '
        'SigBondDefCheck
        '
        Me.SigBondDefCheck.Height = 0.125!
        Me.SigBondDefCheck.Left = 2.375!
        Me.SigBondDefCheck.Name = "SigBondDefCheck"
        Me.SigBondDefCheck.Style = ""
        Me.SigBondDefCheck.Text = "CheckBox4"
        Me.SigBondDefCheck.Top = 2.03125!
        Me.SigBondDefCheck.Width = 0.125!
        '
        'PropBondDefCheck
        '
        Me.PropBondDefCheck.Height = 0.125!
        Me.PropBondDefCheck.Left = 2.375!
        Me.PropBondDefCheck.Name = "PropBondDefCheck"
        Me.PropBondDefCheck.Style = ""
        Me.PropBondDefCheck.Text = "CheckBox5"
        Me.PropBondDefCheck.Top = 2.390625!
        Me.PropBondDefCheck.Width = 0.125!
        '
        'PropBondSuretyCheck
        '
        Me.PropBondSuretyCheck.Height = 0.125!
        Me.PropBondSuretyCheck.Left = 3.8125!
        Me.PropBondSuretyCheck.Name = "PropBondSuretyCheck"
        Me.PropBondSuretyCheck.Style = ""
        Me.PropBondSuretyCheck.Text = "CheckBox7"
        Me.PropBondSuretyCheck.Top = 2.40625!
        Me.PropBondSuretyCheck.Width = 0.125!
        '
        'txtPropertyBond6
        '
        Me.txtPropertyBond6.Height = 0.1875!
        Me.txtPropertyBond6.Left = 0.8125!
        Me.txtPropertyBond6.Name = "txtPropertyBond6"
        Me.txtPropertyBond6.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtPropertyBond6.Text = "in personal or real property ("
        Me.txtPropertyBond6.Top = 2.75!
        Me.txtPropertyBond6.Width = 1.6875!
        '
        'txtSuretyName
        '
        Me.txtSuretyName.Height = 0.1875!
        Me.txtSuretyName.Left = 0.375!
        Me.txtSuretyName.Name = "txtSuretyName"
        Me.txtSuretyName.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtSuretyName.Text = "Surety name(s):"
        Me.txtSuretyName.Top = 3.0!
        Me.txtSuretyName.Width = 1.0625!
        '
        'lblSuretyName
        '
        Me.lblSuretyName.Height = 0.1875!
        Me.lblSuretyName.Left = 1.375!
        Me.lblSuretyName.Name = "lblSuretyName"
        Me.lblSuretyName.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblSuretyName.Top = 3.0!
        Me.lblSuretyName.Width = 5.875!
        '
        'Line14
        '
        Me.Line14.Height = 0.0!
        Me.Line14.Left = 1.375!
        Me.Line14.LineWeight = 1.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 3.1875!
        Me.Line14.Width = 5.875!
        Me.Line14.X1 = 1.375!
        Me.Line14.X2 = 7.25!
        Me.Line14.Y1 = 3.1875!
        Me.Line14.Y2 = 3.1875!
        '
        'txtToS1
        '
        Me.txtToS1.Height = 0.375!
        Me.txtToS1.Left = 0.125!
        Me.txtToS1.Name = "txtToS1"
        Me.txtToS1.Style = "font-size: 10.75pt; font-style: italic; font-weight: bold; ddo-char-set: 1"
        Me.txtToS1.Text = "If the defendant does not comply with the terms of this bail/bond, the bail/bond " &
    "will be forfeited and the defendant and/or surety may be ordered to pay the amou" &
    "nt of the bond.  "
        Me.txtToS1.Top = 3.3125!
        Me.txtToS1.Width = 7.1875!
        '
        'txtToS2
        '
        Me.txtToS2.Height = 0.375!
        Me.txtToS2.Left = 0.125!
        Me.txtToS2.Name = "txtToS2"
        Me.txtToS2.Style = "font-size: 10.75pt; font-style: italic; font-weight: bold; ddo-char-set: 1"
        Me.txtToS2.Text = "Any restitution, fines, forfeitures or costs imposed against the defendant shall b" &
    "e paid out of the bail/bond without further notice."
        Me.txtToS2.Top = 3.75!
        Me.txtToS2.Width = 7.1875!
        '
        'txtSection2
        '
        Me.txtSection2.Height = 0.1875!
        Me.txtSection2.Left = 0.125!
        Me.txtSection2.Name = "txtSection2"
        Me.txtSection2.Style = "font-size: 10.75pt; font-style: normal; font-weight: bold; ddo-char-set: 1"
        Me.txtSection2.Text = "B.  Additional Conditions of Release"
        Me.txtSection2.Top = 4.3125!
        Me.txtSection2.Width = 3.0!
        '
        'txtSection2Com1
        '
        Me.txtSection2Com1.Height = 0.1875!
        Me.txtSection2Com1.Left = 0.5625!
        Me.txtSection2Com1.Name = "txtSection2Com1"
        Me.txtSection2Com1.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtSection2Com1.Text = "Defendant shall appear on all court dates."
        Me.txtSection2Com1.Top = 4.5!
        Me.txtSection2Com1.Width = 2.625!
        '
        'txtSection2Com2
        '
        Me.txtSection2Com2.Height = 0.3125!
        Me.txtSection2Com2.Left = 0.5625!
        Me.txtSection2Com2.Name = "txtSection2Com2"
        Me.txtSection2Com2.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtSection2Com2.Text = "Defendant shall give written notice to the Clerk of this Court within 48 hours of" &
    " any change of address or telephone number."
        Me.txtSection2Com2.Top = 4.6875!
        Me.txtSection2Com2.Width = 6.5!
        '
        'txtSection2Com3
        '
        Me.txtSection2Com3.Height = 0.1875!
        Me.txtSection2Com3.Left = 0.5625!
        Me.txtSection2Com3.Name = "txtSection2Com3"
        Me.txtSection2Com3.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtSection2Com3.Text = "Defendant shall not commit any crime."
        Me.txtSection2Com3.Top = 5.0!
        Me.txtSection2Com3.Width = 2.4375!
        '
        'txtSection2Com4
        '
        Me.txtSection2Com4.Height = 0.3125!
        Me.txtSection2Com4.Left = 0.5625!
        Me.txtSection2Com4.Name = "txtSection2Com4"
        Me.txtSection2Com4.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtSection2Com4.Text = "Defendant shall neither directly nor indirectly threaten, harass, intimidate or o" &
    "therwise interfere with victims or witnesses in this action."
        Me.txtSection2Com4.Top = 5.1875!
        Me.txtSection2Com4.Width = 6.75!
        '
        'txtSection2Com5
        '
        Me.txtSection2Com5.Height = 0.1875!
        Me.txtSection2Com5.Left = 0.5625!
        Me.txtSection2Com5.Name = "txtSection2Com5"
        Me.txtSection2Com5.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtSection2Com5.Text = "Other:"
        Me.txtSection2Com5.Top = 5.5!
        Me.txtSection2Com5.Width = 0.4375!
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Shape1.Height = 0.03!
        Me.Shape1.Left = 0.375!
        Me.Shape1.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Dot
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape1.Top = 4.5625!
        Me.Shape1.Width = 0.03!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Shape2.Height = 0.03!
        Me.Shape2.Left = 0.375!
        Me.Shape2.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Dot
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape2.Top = 4.75!
        Me.Shape2.Width = 0.03!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Shape3.Height = 0.03!
        Me.Shape3.Left = 0.375!
        Me.Shape3.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Dot
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape3.Top = 5.0625!
        Me.Shape3.Width = 0.03!
        '
        'Shape4
        '
        Me.Shape4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Shape4.Height = 0.03!
        Me.Shape4.Left = 0.375!
        Me.Shape4.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Dot
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape4.Top = 5.25!
        Me.Shape4.Width = 0.03!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Shape5.Height = 0.03!
        Me.Shape5.Left = 0.375!
        Me.Shape5.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Dot
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape5.Top = 5.5625!
        Me.Shape5.Width = 0.03!
        '
        'lblAdditionalConditionOther
        '
        Me.lblAdditionalConditionOther.Height = 0.1875!
        Me.lblAdditionalConditionOther.Left = 1.0!
        Me.lblAdditionalConditionOther.Name = "lblAdditionalConditionOther"
        Me.lblAdditionalConditionOther.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblAdditionalConditionOther.Top = 5.5!
        Me.lblAdditionalConditionOther.Width = 6.25!
        '
        'txtAttachment
        '
        Me.txtAttachment.Height = 0.1875!
        Me.txtAttachment.Left = 1.0!
        Me.txtAttachment.Name = "txtAttachment"
        Me.txtAttachment.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtAttachment.Text = "See Attached"
        Me.txtAttachment.Top = 5.6875!
        Me.txtAttachment.Width = 0.9375!
        '
        'AdditionalConditionAttach
        '
        Me.AdditionalConditionAttach.Height = 0.125!
        Me.AdditionalConditionAttach.Left = 0.8125!
        Me.AdditionalConditionAttach.Name = "AdditionalConditionAttach"
        Me.AdditionalConditionAttach.Style = ""
        Me.AdditionalConditionAttach.Text = "CheckBox1"
        Me.AdditionalConditionAttach.Top = 5.6875!
        Me.AdditionalConditionAttach.Width = 0.125!
        '
        'txtSheriff
        '
        Me.txtSheriff.Height = 0.375!
        Me.txtSheriff.Left = 0.0625!
        Me.txtSheriff.Name = "txtSheriff"
        Me.txtSheriff.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtSheriff.Text = "The sheriff shall detain the defendant in custody until the defendant has signed " &
    "the bond, complied with the monetary conditions of release, or is otherwise disch" &
    "arged."
        Me.txtSheriff.Top = 6.0!
        Me.txtSheriff.Width = 7.1875!
        '
        'txtSignatureSection
        '
        Me.txtSignatureSection.Height = 0.1875!
        Me.txtSignatureSection.Left = 0.0625!
        Me.txtSignatureSection.Name = "txtSignatureSection"
        Me.txtSignatureSection.Style = "background-color: LightGrey"
        Me.txtSignatureSection.Text = "   I have received a copy of this bail/bond and I agree to its terms.  I understa" &
    "nd that the next court date is:"
        Me.txtSignatureSection.Top = 6.4375!
        Me.txtSignatureSection.Width = 7.1875!
        '
        'DocumentCopyCheck
        '
        Me.DocumentCopyCheck.Height = 0.125!
        Me.DocumentCopyCheck.Left = 1.5625!
        Me.DocumentCopyCheck.Name = "DocumentCopyCheck"
        Me.DocumentCopyCheck.Style = ""
        Me.DocumentCopyCheck.Text = "CheckBox1"
        Me.DocumentCopyCheck.Top = 8.515625!
        Me.DocumentCopyCheck.Width = 0.125!
        '
        'txtDocumentCopy
        '
        Me.txtDocumentCopy.Height = 0.4375!
        Me.txtDocumentCopy.Left = 1.75!
        Me.txtDocumentCopy.Name = "txtDocumentCopy"
        Me.txtDocumentCopy.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtDocumentCopy.Text = "I have furnished the defendant with a copy of this document."
        Me.txtDocumentCopy.Top = 8.5!
        Me.txtDocumentCopy.Width = 1.5625!
        '
        'lblOfficerSig
        '
        Me.lblOfficerSig.Height = 0.1875!
        Me.lblOfficerSig.Left = 3.5!
        Me.lblOfficerSig.Name = "lblOfficerSig"
        Me.lblOfficerSig.Top = 8.4375!
        Me.lblOfficerSig.Width = 3.6875!
        '
        'txtOfficerSignature
        '
        Me.txtOfficerSignature.Height = 0.125!
        Me.txtOfficerSignature.Left = 5.0!
        Me.txtOfficerSignature.Name = "txtOfficerSignature"
        Me.txtOfficerSignature.Style = "font-size: 7pt; ddo-char-set: 1"
        Me.txtOfficerSignature.Text = "Signature"
        Me.txtOfficerSignature.Top = 8.625!
        Me.txtOfficerSignature.Width = 0.5!
        '
        'Line23
        '
        Me.Line23.Height = 0.0!
        Me.Line23.Left = 3.5!
        Me.Line23.LineWeight = 1.0!
        Me.Line23.Name = "Line23"
        Me.Line23.Top = 8.625!
        Me.Line23.Width = 3.6875!
        Me.Line23.X1 = 3.5!
        Me.Line23.X2 = 7.1875!
        Me.Line23.Y1 = 8.625!
        Me.Line23.Y2 = 8.625!
        '
        'txtOfficerTitle
        '
        Me.txtOfficerTitle.Height = 0.125!
        Me.txtOfficerTitle.Left = 5.125!
        Me.txtOfficerTitle.Name = "txtOfficerTitle"
        Me.txtOfficerTitle.Style = "font-size: 7pt; ddo-char-set: 1"
        Me.txtOfficerTitle.Text = "Title"
        Me.txtOfficerTitle.Top = 8.9375!
        Me.txtOfficerTitle.Width = 0.25!
        '
        'txtOfficerDate
        '
        Me.txtOfficerDate.Height = 0.125!
        Me.txtOfficerDate.Left = 5.125!
        Me.txtOfficerDate.Name = "txtOfficerDate"
        Me.txtOfficerDate.Style = "font-size: 7pt; ddo-char-set: 1"
        Me.txtOfficerDate.Text = "Date"
        Me.txtOfficerDate.Top = 9.25!
        Me.txtOfficerDate.Width = 0.25!
        '
        'lblOfficerTitle
        '
        Me.lblOfficerTitle.Height = 0.1875!
        Me.lblOfficerTitle.Left = 3.5!
        Me.lblOfficerTitle.Name = "lblOfficerTitle"
        Me.lblOfficerTitle.Top = 8.75!
        Me.lblOfficerTitle.Width = 3.6875!
        '
        'Line24
        '
        Me.Line24.Height = 0.0!
        Me.Line24.Left = 3.5!
        Me.Line24.LineWeight = 1.0!
        Me.Line24.Name = "Line24"
        Me.Line24.Top = 8.9375!
        Me.Line24.Width = 3.6875!
        Me.Line24.X1 = 3.5!
        Me.Line24.X2 = 7.1875!
        Me.Line24.Y1 = 8.9375!
        Me.Line24.Y2 = 8.9375!
        '
        'lblOfficerDate
        '
        Me.lblOfficerDate.Height = 0.1875!
        Me.lblOfficerDate.Left = 3.5!
        Me.lblOfficerDate.Name = "lblOfficerDate"
        Me.lblOfficerDate.OutputFormat = resources.GetString("lblOfficerDate.OutputFormat")
        Me.lblOfficerDate.Style = "text-align: center"
        Me.lblOfficerDate.Top = 9.0625!
        Me.lblOfficerDate.Width = 3.6875!
        '
        'Line25
        '
        Me.Line25.Height = 0.0!
        Me.Line25.Left = 3.5!
        Me.Line25.LineWeight = 1.0!
        Me.Line25.Name = "Line25"
        Me.Line25.Top = 9.25!
        Me.Line25.Width = 3.6875!
        Me.Line25.X1 = 3.5!
        Me.Line25.X2 = 7.1875!
        Me.Line25.Y1 = 9.25!
        Me.Line25.Y2 = 9.25!
        '
        'lblCounty
        '
        Me.lblCounty.Height = 0.1875!
        Me.lblCounty.Left = 3.3125!
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Style = "font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.lblCounty.Top = 0.0625!
        Me.lblCounty.Width = 2.1875!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 3.3125!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.25!
        Me.Line1.Width = 2.1875!
        Me.Line1.X1 = 3.3125!
        Me.Line1.X2 = 5.5!
        Me.Line1.Y1 = 0.25!
        Me.Line1.Y2 = 0.25!
        '
        'txtCashBail4
        '
        Me.txtCashBail4.Height = 0.1875!
        Me.txtCashBail4.Left = 7.234375!
        Me.txtCashBail4.Name = "txtCashBail4"
        Me.txtCashBail4.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtCashBail4.Text = "."
        Me.txtCashBail4.Top = 1.859375!
        Me.txtCashBail4.Width = 0.125!
        '
        'txtSigBond6
        '
        Me.txtSigBond6.Height = 0.1875!
        Me.txtSigBond6.Left = 7.234375!
        Me.txtSigBond6.Name = "txtSigBond6"
        Me.txtSigBond6.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtSigBond6.Text = "."
        Me.txtSigBond6.Top = 2.234375!
        Me.txtSigBond6.Width = 0.125!
        '
        'Line16
        '
        Me.Line16.Height = 0.0!
        Me.Line16.Left = 0.0625!
        Me.Line16.LineWeight = 1.0!
        Me.Line16.Name = "Line16"
        Me.Line16.Top = 6.625!
        Me.Line16.Width = 7.1875!
        Me.Line16.X1 = 0.0625!
        Me.Line16.X2 = 7.25!
        Me.Line16.Y1 = 6.625!
        Me.Line16.Y2 = 6.625!
        '
        'Line15
        '
        Me.Line15.Height = 0.0!
        Me.Line15.Left = 1.0!
        Me.Line15.LineWeight = 1.0!
        Me.Line15.Name = "Line15"
        Me.Line15.Top = 5.6875!
        Me.Line15.Width = 6.25!
        Me.Line15.X1 = 1.0!
        Me.Line15.X2 = 7.25!
        Me.Line15.Y1 = 5.6875!
        Me.Line15.Y2 = 5.6875!
        '
        'txtPropertyBond7
        '
        Me.txtPropertyBond7.Height = 0.1875!
        Me.txtPropertyBond7.Left = 2.40625!
        Me.txtPropertyBond7.Name = "txtPropertyBond7"
        Me.txtPropertyBond7.Style = "font-size: 9pt; font-weight: bold; ddo-char-set: 1"
        Me.txtPropertyBond7.Text = "description attached"
        Me.txtPropertyBond7.Top = 2.75!
        Me.txtPropertyBond7.Width = 1.3125!
        '
        'txtPropertyBond8
        '
        Me.txtPropertyBond8.Height = 0.1875!
        Me.txtPropertyBond8.Left = 3.640625!
        Me.txtPropertyBond8.Name = "txtPropertyBond8"
        Me.txtPropertyBond8.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtPropertyBond8.Text = ")."
        Me.txtPropertyBond8.Top = 2.75!
        Me.txtPropertyBond8.Width = 0.109375!
        '
        'Shape6
        '
        Me.Shape6.Height = 1.875!
        Me.Shape6.Left = 0.0625!
        Me.Shape6.Name = "Shape6"
        Me.Shape6.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape6.Top = 6.4375!
        Me.Shape6.Width = 7.1875!
        '
        'lblDefendantAddress2
        '
        Me.lblDefendantAddress2.Height = 0.1875!
        Me.lblDefendantAddress2.Left = 3.125!
        Me.lblDefendantAddress2.Name = "lblDefendantAddress2"
        Me.lblDefendantAddress2.Style = "vertical-align: bottom"
        Me.lblDefendantAddress2.Top = 7.5!
        Me.lblDefendantAddress2.Width = 2.75!
        '
        'lblDefendantTelephone
        '
        Me.lblDefendantTelephone.Height = 0.625!
        Me.lblDefendantTelephone.Left = 5.875!
        Me.lblDefendantTelephone.Name = "lblDefendantTelephone"
        Me.lblDefendantTelephone.OutputFormat = resources.GetString("lblDefendantTelephone.OutputFormat")
        Me.lblDefendantTelephone.Style = "vertical-align: bottom"
        Me.lblDefendantTelephone.Top = 7.0625!
        Me.lblDefendantTelephone.Width = 1.375!
        '
        'lblDefendantDate
        '
        Me.lblDefendantDate.Height = 0.625!
        Me.lblDefendantDate.Left = 2.0!
        Me.lblDefendantDate.Name = "lblDefendantDate"
        Me.lblDefendantDate.OutputFormat = resources.GetString("lblDefendantDate.OutputFormat")
        Me.lblDefendantDate.Style = "text-align: center; vertical-align: middle"
        Me.lblDefendantDate.Top = 7.0625!
        Me.lblDefendantDate.Width = 1.125!
        '
        'lblCourtDate
        '
        Me.lblCourtDate.Height = 0.4375!
        Me.lblCourtDate.Left = 4.0!
        Me.lblCourtDate.Name = "lblCourtDate"
        Me.lblCourtDate.OutputFormat = resources.GetString("lblCourtDate.OutputFormat")
        Me.lblCourtDate.Style = "text-align: center; vertical-align: bottom"
        Me.lblCourtDate.Top = 6.625!
        Me.lblCourtDate.Width = 1.875!
        '
        'lblSuretyAddress
        '
        Me.lblSuretyAddress.Height = 0.5!
        Me.lblSuretyAddress.Left = 3.125!
        Me.lblSuretyAddress.Name = "lblSuretyAddress"
        Me.lblSuretyAddress.Top = 7.8125!
        Me.lblSuretyAddress.Width = 2.75!
        '
        'lblCourtLocation
        '
        Me.lblCourtLocation.Height = 0.4375!
        Me.lblCourtLocation.Left = 0.0625!
        Me.lblCourtLocation.Name = "lblCourtLocation"
        Me.lblCourtLocation.Style = "text-align: left; vertical-align: bottom"
        Me.lblCourtLocation.Top = 6.625!
        Me.lblCourtLocation.Width = 3.9375!
        '
        'lblCourtTime
        '
        Me.lblCourtTime.Height = 0.4375!
        Me.lblCourtTime.Left = 5.875!
        Me.lblCourtTime.Name = "lblCourtTime"
        Me.lblCourtTime.OutputFormat = resources.GetString("lblCourtTime.OutputFormat")
        Me.lblCourtTime.Style = "text-align: center; vertical-align: bottom"
        Me.lblCourtTime.Top = 6.625!
        Me.lblCourtTime.Width = 1.375!
        '
        'lblSuretyTelephone
        '
        Me.lblSuretyTelephone.Height = 0.625!
        Me.lblSuretyTelephone.Left = 5.875!
        Me.lblSuretyTelephone.Name = "lblSuretyTelephone"
        Me.lblSuretyTelephone.OutputFormat = resources.GetString("lblSuretyTelephone.OutputFormat")
        Me.lblSuretyTelephone.Top = 7.6875!
        Me.lblSuretyTelephone.Width = 1.375!
        '
        'lblDefendantSig
        '
        Me.lblDefendantSig.Height = 0.625!
        Me.lblDefendantSig.Left = 0.0625!
        Me.lblDefendantSig.Name = "lblDefendantSig"
        Me.lblDefendantSig.Top = 7.0625!
        Me.lblDefendantSig.Width = 1.9375!
        '
        'lblSuretySig
        '
        Me.lblSuretySig.Height = 0.625!
        Me.lblSuretySig.Left = 0.0625!
        Me.lblSuretySig.Name = "lblSuretySig"
        Me.lblSuretySig.Top = 7.6875!
        Me.lblSuretySig.Width = 1.9375!
        '
        'lblSuretyDate
        '
        Me.lblSuretyDate.Height = 0.625!
        Me.lblSuretyDate.Left = 2.0!
        Me.lblSuretyDate.Name = "lblSuretyDate"
        Me.lblSuretyDate.OutputFormat = resources.GetString("lblSuretyDate.OutputFormat")
        Me.lblSuretyDate.Style = "text-align: center; vertical-align: middle"
        Me.lblSuretyDate.Top = 7.6875!
        Me.lblSuretyDate.Width = 1.125!
        '
        'Line18
        '
        Me.Line18.Height = 1.25!
        Me.Line18.Left = 3.125!
        Me.Line18.LineWeight = 1.0!
        Me.Line18.Name = "Line18"
        Me.Line18.Top = 7.0625!
        Me.Line18.Width = 0.0!
        Me.Line18.X1 = 3.125!
        Me.Line18.X2 = 3.125!
        Me.Line18.Y1 = 7.0625!
        Me.Line18.Y2 = 8.3125!
        '
        'Line21
        '
        Me.Line21.Height = 1.25!
        Me.Line21.Left = 2.0!
        Me.Line21.LineWeight = 1.0!
        Me.Line21.Name = "Line21"
        Me.Line21.Top = 7.0625!
        Me.Line21.Width = 0.0!
        Me.Line21.X1 = 2.0!
        Me.Line21.X2 = 2.0!
        Me.Line21.Y1 = 7.0625!
        Me.Line21.Y2 = 8.3125!
        '
        'Line19
        '
        Me.Line19.Height = 0.4375!
        Me.Line19.Left = 4.0!
        Me.Line19.LineWeight = 1.0!
        Me.Line19.Name = "Line19"
        Me.Line19.Top = 6.625!
        Me.Line19.Width = 0.0!
        Me.Line19.X1 = 4.0!
        Me.Line19.X2 = 4.0!
        Me.Line19.Y1 = 6.625!
        Me.Line19.Y2 = 7.0625!
        '
        'Line17
        '
        Me.Line17.Height = 1.6875!
        Me.Line17.Left = 5.875!
        Me.Line17.LineWeight = 1.0!
        Me.Line17.Name = "Line17"
        Me.Line17.Top = 6.625!
        Me.Line17.Width = 0.0!
        Me.Line17.X1 = 5.875!
        Me.Line17.X2 = 5.875!
        Me.Line17.Y1 = 6.625!
        Me.Line17.Y2 = 8.3125!
        '
        'Line20
        '
        Me.Line20.Height = 0.0!
        Me.Line20.Left = 0.0625!
        Me.Line20.LineWeight = 1.0!
        Me.Line20.Name = "Line20"
        Me.Line20.Top = 7.0625!
        Me.Line20.Width = 7.1875!
        Me.Line20.X1 = 0.0625!
        Me.Line20.X2 = 7.25!
        Me.Line20.Y1 = 7.0625!
        Me.Line20.Y2 = 7.0625!
        '
        'Line22
        '
        Me.Line22.Height = 0.0!
        Me.Line22.Left = 0.0625!
        Me.Line22.LineWeight = 1.0!
        Me.Line22.Name = "Line22"
        Me.Line22.Top = 7.6875!
        Me.Line22.Width = 7.1875!
        Me.Line22.X1 = 0.0625!
        Me.Line22.X2 = 7.25!
        Me.Line22.Y1 = 7.6875!
        Me.Line22.Y2 = 7.6875!
        '
        'txtDefendantTelephone
        '
        Me.txtDefendantTelephone.Height = 0.125!
        Me.txtDefendantTelephone.Left = 5.875!
        Me.txtDefendantTelephone.Name = "txtDefendantTelephone"
        Me.txtDefendantTelephone.Style = "font-size: 7pt; ddo-char-set: 1"
        Me.txtDefendantTelephone.Text = "Telephone Number"
        Me.txtDefendantTelephone.Top = 7.0625!
        Me.txtDefendantTelephone.Width = 0.875!
        '
        'txtCourtTime
        '
        Me.txtCourtTime.Height = 0.125!
        Me.txtCourtTime.Left = 5.875!
        Me.txtCourtTime.Name = "txtCourtTime"
        Me.txtCourtTime.Style = "font-size: 7pt; ddo-char-set: 1"
        Me.txtCourtTime.Text = "Time"
        Me.txtCourtTime.Top = 6.625!
        Me.txtCourtTime.Width = 0.25!
        '
        'txtSuretyTelephone
        '
        Me.txtSuretyTelephone.Height = 0.125!
        Me.txtSuretyTelephone.Left = 5.875!
        Me.txtSuretyTelephone.Name = "txtSuretyTelephone"
        Me.txtSuretyTelephone.Style = "font-size: 7pt; ddo-char-set: 1"
        Me.txtSuretyTelephone.Text = "Telephone Number"
        Me.txtSuretyTelephone.Top = 7.6875!
        Me.txtSuretyTelephone.Width = 0.875!
        '
        'txtDefendantDate
        '
        Me.txtDefendantDate.Height = 0.125!
        Me.txtDefendantDate.Left = 2.0!
        Me.txtDefendantDate.Name = "txtDefendantDate"
        Me.txtDefendantDate.Style = "font-size: 7pt; ddo-char-set: 1"
        Me.txtDefendantDate.Text = "Date"
        Me.txtDefendantDate.Top = 7.0625!
        Me.txtDefendantDate.Width = 0.25!
        '
        'txtSuretyDate
        '
        Me.txtSuretyDate.Height = 0.125!
        Me.txtSuretyDate.Left = 2.0!
        Me.txtSuretyDate.Name = "txtSuretyDate"
        Me.txtSuretyDate.Style = "font-size: 7pt; ddo-char-set: 1"
        Me.txtSuretyDate.Text = "Date"
        Me.txtSuretyDate.Top = 7.6875!
        Me.txtSuretyDate.Width = 0.25!
        '
        'txtSuretyAddress
        '
        Me.txtSuretyAddress.Height = 0.125!
        Me.txtSuretyAddress.Left = 3.125!
        Me.txtSuretyAddress.Name = "txtSuretyAddress"
        Me.txtSuretyAddress.Style = "font-size: 7pt; ddo-char-set: 1"
        Me.txtSuretyAddress.Text = "Surety's Address"
        Me.txtSuretyAddress.Top = 7.6875!
        Me.txtSuretyAddress.Width = 0.8125!
        '
        'txtDefendantAddress
        '
        Me.txtDefendantAddress.Height = 0.125!
        Me.txtDefendantAddress.Left = 3.125!
        Me.txtDefendantAddress.Name = "txtDefendantAddress"
        Me.txtDefendantAddress.Style = "font-size: 7pt; ddo-char-set: 1"
        Me.txtDefendantAddress.Text = "Defendant's Address"
        Me.txtDefendantAddress.Top = 7.0625!
        Me.txtDefendantAddress.Width = 0.9375!
        '
        'txtCourtDate
        '
        Me.txtCourtDate.Height = 0.125!
        Me.txtCourtDate.Left = 4.0!
        Me.txtCourtDate.Name = "txtCourtDate"
        Me.txtCourtDate.Style = "font-size: 7pt; ddo-char-set: 1"
        Me.txtCourtDate.Text = "Date"
        Me.txtCourtDate.Top = 6.625!
        Me.txtCourtDate.Width = 0.25!
        '
        'txtCourtLocation
        '
        Me.txtCourtLocation.Height = 0.125!
        Me.txtCourtLocation.Left = 0.0625!
        Me.txtCourtLocation.Name = "txtCourtLocation"
        Me.txtCourtLocation.Style = "font-size: 7pt; ddo-char-set: 1"
        Me.txtCourtLocation.Text = "Circuit Court Location"
        Me.txtCourtLocation.Top = 6.625!
        Me.txtCourtLocation.Width = 1.0!
        '
        'txtDefendantSignature
        '
        Me.txtDefendantSignature.Height = 0.125!
        Me.txtDefendantSignature.Left = 0.0625!
        Me.txtDefendantSignature.Name = "txtDefendantSignature"
        Me.txtDefendantSignature.Style = "font-size: 7pt; ddo-char-set: 1"
        Me.txtDefendantSignature.Text = "Defendant's Signature"
        Me.txtDefendantSignature.Top = 7.0625!
        Me.txtDefendantSignature.Width = 1.0!
        '
        'txtSuretySignature
        '
        Me.txtSuretySignature.Height = 0.125!
        Me.txtSuretySignature.Left = 0.0625!
        Me.txtSuretySignature.Name = "txtSuretySignature"
        Me.txtSuretySignature.Style = "font-size: 7pt; ddo-char-set: 1"
        Me.txtSuretySignature.Text = "Surety's Signature"
        Me.txtSuretySignature.Top = 7.6875!
        Me.txtSuretySignature.Width = 0.875!
        '
        'lblDefendantAddress1
        '
        Me.lblDefendantAddress1.Height = 0.3125!
        Me.lblDefendantAddress1.Left = 3.125!
        Me.lblDefendantAddress1.Name = "lblDefendantAddress1"
        Me.lblDefendantAddress1.Style = "vertical-align: top"
        Me.lblDefendantAddress1.Top = 7.1875!
        Me.lblDefendantAddress1.Width = 2.75!
        '
        'TextBox64
        '
        Me.TextBox64.Height = 0.125!
        Me.TextBox64.Left = 0.3125!
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Style = "font-size: 7pt; ddo-char-set: 1"
        Me.TextBox64.Text = "CR-203, 05/06  Bail/Bond"
        Me.TextBox64.Top = 0.0625!
        Me.TextBox64.Width = 1.1875!
        '
        'TextBox65
        '
        Me.TextBox65.Height = 0.125!
        Me.TextBox65.Left = 4.8125!
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Style = "font-size: 7pt; ddo-char-set: 1"
        Me.TextBox65.Text = "§§66.0111, 345.32, 940.49, ch. 969, Wisconsin Statutes"
        Me.TextBox65.Top = 0.0625!
        Me.TextBox65.Width = 2.5!
        '
        'TextBox66
        '
        Me.TextBox66.Height = 0.125!
        Me.TextBox66.Left = 1.25!
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Style = "font-size: 8.25pt; font-style: normal; font-weight: bold; ddo-char-set: 0"
        Me.TextBox66.Text = "This form shall not be modified. It may be supplemented with additional material."
        Me.TextBox66.Top = 0.1875!
        Me.TextBox66.Width = 4.4375!
        '
        'rptWisconsinBondingCR203
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.510417!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSigBondAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSigBond3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSectionA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCitationNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDateOfBirth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDefendant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStateOfWiVs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCitationNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCaseNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStateName1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCounty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOfficialUse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StateOfWiCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StateOfWiVsCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStateName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStateOfWiVs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefendant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateOfBirth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBailBond, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AmendedCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmended, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCashBail1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSigBond1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPropertyBond1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCashBail2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSigBond2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPropertyBond2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPropertyBond3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSigBond4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPropBond4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCashBail3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCashBailAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCashBailDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSigBond5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPropBondAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPropertyBond5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SigBondCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CashBailCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PropBondCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SigBondSuretyCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SigBondDefCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PropBondDefCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PropBondSuretyCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPropertyBond6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSuretyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSuretyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtToS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtToS2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSection2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSection2Com1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSection2Com2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSection2Com3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSection2Com4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSection2Com5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdditionalConditionOther, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdditionalConditionAttach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSheriff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSignatureSection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocumentCopyCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocumentCopy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOfficerSig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOfficerSignature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOfficerTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOfficerDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOfficerTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOfficerDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCounty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCashBail4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSigBond6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPropertyBond7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPropertyBond8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDefendantAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDefendantTelephone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDefendantDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCourtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSuretyAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCourtLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCourtTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSuretyTelephone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDefendantSig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSuretySig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSuretyDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefendantTelephone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCourtTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSuretyTelephone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefendantDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSuretyDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSuretyAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefendantAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCourtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCourtLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefendantSignature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSuretySignature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDefendantAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private lblSigBondAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtSigBond3 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblSectionA As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtCitationNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblDateOfBirth As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblDefendant As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblStateOfWiVs As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblCitationNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblCaseNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtStateName1 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtCounty As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtOfficialUse As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private StateOfWiCheck As GrapeCity.ActiveReports.SectionReportModel.CheckBox = Nothing
    Private StateOfWiVsCheck As GrapeCity.ActiveReports.SectionReportModel.CheckBox = Nothing
    Private txtStateName2 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtStateOfWiVs As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private txtDefendant As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtDateOfBirth As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line7 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line8 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line9 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private txtCaseNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblBailBond As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private AmendedCheck As GrapeCity.ActiveReports.SectionReportModel.CheckBox = Nothing
    Private lblAmended As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtCashBail1 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtSigBond1 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtPropertyBond1 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtCashBail2 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtSigBond2 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtPropertyBond2 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtPropertyBond3 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtSigBond4 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtPropBond4 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtCashBail3 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblCashBailAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Line10 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblCashBailDate As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Line11 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private txtSigBond5 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblPropBondAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtPropertyBond5 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Line13 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line12 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private SigBondCheck As GrapeCity.ActiveReports.SectionReportModel.CheckBox = Nothing
    Private CashBailCheck As GrapeCity.ActiveReports.SectionReportModel.CheckBox = Nothing
    Private PropBondCheck As GrapeCity.ActiveReports.SectionReportModel.CheckBox = Nothing
    Private SigBondSuretyCheck As GrapeCity.ActiveReports.SectionReportModel.CheckBox = Nothing
    Private SigBondDefCheck As GrapeCity.ActiveReports.SectionReportModel.CheckBox = Nothing
    Private PropBondDefCheck As GrapeCity.ActiveReports.SectionReportModel.CheckBox = Nothing
    Private PropBondSuretyCheck As GrapeCity.ActiveReports.SectionReportModel.CheckBox = Nothing
    Private txtPropertyBond6 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtSuretyName As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblSuretyName As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Line14 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private txtToS1 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtToS2 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtSection2 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtSection2Com1 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtSection2Com2 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtSection2Com3 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtSection2Com4 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtSection2Com5 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private lblAdditionalConditionOther As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtAttachment As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private AdditionalConditionAttach As GrapeCity.ActiveReports.SectionReportModel.CheckBox = Nothing
    Private txtSheriff As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtSignatureSection As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private DocumentCopyCheck As GrapeCity.ActiveReports.SectionReportModel.CheckBox = Nothing
    Private txtDocumentCopy As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblOfficerSig As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtOfficerSignature As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Line23 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private txtOfficerTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtOfficerDate As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblOfficerTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Line24 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblOfficerDate As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Line25 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblCounty As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private txtCashBail4 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtSigBond6 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Line16 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line15 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private txtPropertyBond7 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtPropertyBond8 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Shape6 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private lblDefendantAddress2 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblDefendantTelephone As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblDefendantDate As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblCourtDate As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblSuretyAddress As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblCourtLocation As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblCourtTime As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblSuretyTelephone As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblDefendantSig As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblSuretySig As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblSuretyDate As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private Line18 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line21 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line19 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line17 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line20 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line22 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private txtDefendantTelephone As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtCourtTime As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtSuretyTelephone As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtDefendantDate As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtSuretyDate As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtSuretyAddress As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtDefendantAddress As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtCourtDate As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtCourtLocation As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtDefendantSignature As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtSuretySignature As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblDefendantAddress1 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private TextBox64 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private TextBox65 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private TextBox66 As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
End Class
