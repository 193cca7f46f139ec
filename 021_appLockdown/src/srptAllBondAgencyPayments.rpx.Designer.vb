Partial Public Class srptAllBondAgencyPayments
  Inherits GrapeCity.ActiveReports.SectionReport

  Public Sub New()
    MyBase.New()
    InitializeComponent()
  End Sub

  Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail

  Private lblReceipt As GrapeCity.ActiveReports.SectionReportModel.Label
  Private lblDatePaid As GrapeCity.ActiveReports.SectionReportModel.Label
  Private lblCaseNumber As GrapeCity.ActiveReports.SectionReportModel.Label
  Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
  Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label


  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(srptAllBondAgencyPayments))
    Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
    Me.lblReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblDatePaid = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblCaseNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
    CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDatePaid, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblCaseNumber, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'Detail
    '
    Me.Detail.ColumnSpacing = 0!
    Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblReceipt, Me.lblDatePaid, Me.lblCaseNumber, Me.lblName, Me.lblAmount})
    Me.Detail.Height = 0.3125!
    Me.Detail.Name = "Detail"
    '
    'lblReceipt
    '
    Me.lblReceipt.Height = 0.2!
    Me.lblReceipt.HyperLink = Nothing
    Me.lblReceipt.Left = 0!
    Me.lblReceipt.Name = "lblReceipt"
    Me.lblReceipt.Style = "font-size: 10pt; text-align: left; white-space: nowrap; ddo-char-set: 1"
    Me.lblReceipt.Text = "Receipt"
    Me.lblReceipt.Top = 0.0625!
    Me.lblReceipt.Width = 0.875!
    '
    'lblDatePaid
    '
    Me.lblDatePaid.Height = 0.2!
    Me.lblDatePaid.HyperLink = Nothing
    Me.lblDatePaid.Left = 0.875!
    Me.lblDatePaid.Name = "lblDatePaid"
    Me.lblDatePaid.Style = "text-align: left; white-space: nowrap"
    Me.lblDatePaid.Text = "Date"
    Me.lblDatePaid.Top = 0.0625!
    Me.lblDatePaid.Width = 1.5!
    '
    'lblCaseNumber
    '
    Me.lblCaseNumber.Height = 0.2!
    Me.lblCaseNumber.HyperLink = Nothing
    Me.lblCaseNumber.Left = 5.1875!
    Me.lblCaseNumber.Name = "lblCaseNumber"
    Me.lblCaseNumber.Style = "text-align: left; white-space: nowrap"
    Me.lblCaseNumber.Text = "Court Case#"
    Me.lblCaseNumber.Top = 0.0625!
    Me.lblCaseNumber.Width = 1.4375!
    '
    'lblName
    '
    Me.lblName.Height = 0.2!
    Me.lblName.HyperLink = Nothing
    Me.lblName.Left = 2.375!
    Me.lblName.Name = "lblName"
    Me.lblName.Style = "font-size: 10pt; text-align: left; white-space: nowrap; ddo-char-set: 1"
    Me.lblName.Text = "Name"
    Me.lblName.Top = 0.0625!
    Me.lblName.Width = 2.8125!
    '
    'lblAmount
    '
    Me.lblAmount.Height = 0.2!
    Me.lblAmount.HyperLink = Nothing
    Me.lblAmount.Left = 6.5!
    Me.lblAmount.Name = "lblAmount"
    Me.lblAmount.Style = "text-align: right; white-space: nowrap"
    Me.lblAmount.Text = "Amount"
    Me.lblAmount.Top = 0.0625!
    Me.lblAmount.Width = 1.0625!
    '
    'srptAllBondAgencyPayments
    '
    Me.MasterReport = False
    Me.PageSettings.PaperHeight = 11.0!
    Me.PageSettings.PaperWidth = 8.5!
    Me.PrintWidth = 7.572917!
    Me.Sections.Add(Me.Detail)
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
            "d; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold;" &
            " font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-si" &
            "ze: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
    CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDatePaid, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblCaseNumber, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

  End Sub

End Class
