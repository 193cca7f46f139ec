Partial Public Class srptDebtPayments
   Inherits GrapeCity.ActiveReports.SectionReport

   Public Sub New()
      MyBase.New()
      InitializeComponent()
   End Sub

   'NOTE: The following procedure is required by the ActiveReports Designer
   'It can be modified using the ActiveReports Designer.
   'Do not modify it using the code editor.
   Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
   Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
   Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
   Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
   Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
   Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
   Private Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
   Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
   Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
   Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
   Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
   Private txtTransactionDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
   Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblTransactionID As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblAmountOfContractPayments As GrapeCity.ActiveReports.SectionReportModel.Label
   Private Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
   Private WithEvents txtTransactionType As GrapeCity.ActiveReports.SectionReportModel.TextBox
   Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
   Private lblContractNumberTotalPayment As GrapeCity.ActiveReports.SectionReportModel.Label
   Private Sub InitializeComponent()
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(srptDebtPayments))
      Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
      Me.txtTransactionDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
      Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblTransactionID = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.txtTransactionType = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
      Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
      Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
      Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
      Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
      Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
      Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
      Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
      Me.lblAmountOfContractPayments = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
      Me.lblContractNumberTotalPayment = New GrapeCity.ActiveReports.SectionReportModel.Label()
      CType(Me.txtTransactionDate, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblTransactionID, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.txtTransactionType, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblAmountOfContractPayments, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblContractNumberTotalPayment, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
      '
      'Detail
      '
      Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtTransactionDate, Me.lblAmount, Me.lblTransactionID, Me.txtTransactionType})
      Me.Detail.Height = 0.2291667!
      Me.Detail.Name = "Detail"
      '
      'txtTransactionDate
      '
      Me.txtTransactionDate.Height = 0.188!
      Me.txtTransactionDate.Left = 2.416!
      Me.txtTransactionDate.Name = "txtTransactionDate"
      Me.txtTransactionDate.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
      Me.txtTransactionDate.Text = "01/01/1991"
      Me.txtTransactionDate.Top = 0!
      Me.txtTransactionDate.Width = 1.114583!
      '
      'lblAmount
      '
      Me.lblAmount.Height = 0.1875!
      Me.lblAmount.HyperLink = Nothing
      Me.lblAmount.Left = 3.6875!
      Me.lblAmount.Name = "lblAmount"
      Me.lblAmount.Style = "text-align: right"
      Me.lblAmount.Text = "Amount"
      Me.lblAmount.Top = 0!
      Me.lblAmount.Width = 1.125!
      '
      'lblTransactionID
      '
      Me.lblTransactionID.Height = 0.18725!
      Me.lblTransactionID.HyperLink = Nothing
      Me.lblTransactionID.Left = 0.063!
      Me.lblTransactionID.Name = "lblTransactionID"
      Me.lblTransactionID.Style = "text-align: right"
      Me.lblTransactionID.Text = "9999"
      Me.lblTransactionID.Top = 0!
      Me.lblTransactionID.Width = 1.062!
      '
      'txtTransactionType
      '
      Me.txtTransactionType.Height = 0.188!
      Me.txtTransactionType.Left = 1.219!
      Me.txtTransactionType.Name = "txtTransactionType"
      Me.txtTransactionType.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
      Me.txtTransactionType.Text = "Type"
      Me.txtTransactionType.Top = 0!
      Me.txtTransactionType.Width = 1.114583!
      '
      'PageHeader
      '
      Me.PageHeader.Height = 0.05138889!
      Me.PageHeader.Name = "PageHeader"
      Me.PageHeader.Visible = False
      '
      'PageFooter
      '
      Me.PageFooter.Height = 0!
      Me.PageFooter.Name = "PageFooter"
      Me.PageFooter.Visible = False
      '
      'GroupHeader1
      '
      Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label10, Me.Label9, Me.Label6, Me.Line4, Me.Line3, Me.Label1})
      Me.GroupHeader1.DataField = "OriginalTransactionID"
      Me.GroupHeader1.Height = 0.3125!
      Me.GroupHeader1.Name = "GroupHeader1"
      '
      'Shape14
      '
      Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
      Me.Shape14.Height = 0.1875!
      Me.Shape14.Left = 0!
      Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
      Me.Shape14.Name = "Shape14"
      Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
      Me.Shape14.Top = 0.063!
      Me.Shape14.Width = 6.3125!
      '
      'Label10
      '
      Me.Label10.Height = 0.188!
      Me.Label10.HyperLink = Nothing
      Me.Label10.Left = 3.6875!
      Me.Label10.Name = "Label10"
      Me.Label10.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
      Me.Label10.Text = "Amount"
      Me.Label10.Top = 0.0625!
      Me.Label10.Width = 1.125!
      '
      'Label9
      '
      Me.Label9.Height = 0.1875!
      Me.Label9.HyperLink = Nothing
      Me.Label9.Left = 2.416!
      Me.Label9.Name = "Label9"
      Me.Label9.Style = "font-size: 9.75pt; font-weight: bold; text-align: center"
      Me.Label9.Text = "Date"
      Me.Label9.Top = 0.062!
      Me.Label9.Width = 1.115!
      '
      'Label6
      '
      Me.Label6.Height = 0.1875!
      Me.Label6.HyperLink = Nothing
      Me.Label6.Left = 0.0625!
      Me.Label6.Name = "Label6"
      Me.Label6.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
      Me.Label6.Text = "Transaction ID"
      Me.Label6.Top = 0.0625!
      Me.Label6.Width = 1.0625!
      '
      'Line4
      '
      Me.Line4.Height = 0!
      Me.Line4.Left = 0!
      Me.Line4.LineWeight = 1.0!
      Me.Line4.Name = "Line4"
      Me.Line4.Top = 0.25!
      Me.Line4.Width = 6.3125!
      Me.Line4.X1 = 0!
      Me.Line4.X2 = 6.3125!
      Me.Line4.Y1 = 0.25!
      Me.Line4.Y2 = 0.25!
      '
      'Line3
      '
      Me.Line3.Height = 0!
      Me.Line3.Left = 0!
      Me.Line3.LineWeight = 1.0!
      Me.Line3.Name = "Line3"
      Me.Line3.Top = 0.0625!
      Me.Line3.Width = 6.3125!
      Me.Line3.X1 = 0!
      Me.Line3.X2 = 6.3125!
      Me.Line3.Y1 = 0.0625!
      Me.Line3.Y2 = 0.0625!
      '
      'Label1
      '
      Me.Label1.Height = 0.1875!
      Me.Label1.HyperLink = Nothing
      Me.Label1.Left = 1.219!
      Me.Label1.Name = "Label1"
      Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: center"
      Me.Label1.Text = "Type"
      Me.Label1.Top = 0.063!
      Me.Label1.Width = 1.115!
      '
      'GroupFooter1
      '
      Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAmountOfContractPayments, Me.Line8, Me.lblContractNumberTotalPayment})
      Me.GroupFooter1.Height = 0.2291667!
      Me.GroupFooter1.Name = "GroupFooter1"
      '
      'lblAmountOfContractPayments
      '
      Me.lblAmountOfContractPayments.Height = 0.1875!
      Me.lblAmountOfContractPayments.HyperLink = Nothing
      Me.lblAmountOfContractPayments.Left = 0.0625!
      Me.lblAmountOfContractPayments.Name = "lblAmountOfContractPayments"
      Me.lblAmountOfContractPayments.Style = "text-align: left"
      Me.lblAmountOfContractPayments.Text = "Total Debt Payments:"
      Me.lblAmountOfContractPayments.Top = 0!
      Me.lblAmountOfContractPayments.Width = 2.0625!
      '
      'Line8
      '
      Me.Line8.Height = 0!
      Me.Line8.Left = 0!
      Me.Line8.LineWeight = 1.0!
      Me.Line8.Name = "Line8"
      Me.Line8.Top = 0!
      Me.Line8.Width = 6.0625!
      Me.Line8.X1 = 0!
      Me.Line8.X2 = 6.0625!
      Me.Line8.Y1 = 0!
      Me.Line8.Y2 = 0!
      '
      'lblContractNumberTotalPayment
      '
      Me.lblContractNumberTotalPayment.Height = 0.1875!
      Me.lblContractNumberTotalPayment.HyperLink = Nothing
      Me.lblContractNumberTotalPayment.Left = 3.6875!
      Me.lblContractNumberTotalPayment.Name = "lblContractNumberTotalPayment"
      Me.lblContractNumberTotalPayment.Style = "text-align: right"
      Me.lblContractNumberTotalPayment.Text = "$0.00"
      Me.lblContractNumberTotalPayment.Top = 0!
      Me.lblContractNumberTotalPayment.Width = 1.125!
      '
      'srptDebtPayments
      '
      Me.MasterReport = False
      Me.PageSettings.PaperHeight = 11.0!
      Me.PageSettings.PaperWidth = 8.5!
      Me.PrintWidth = 4.833333!
      Me.Sections.Add(Me.PageHeader)
      Me.Sections.Add(Me.GroupHeader1)
      Me.Sections.Add(Me.Detail)
      Me.Sections.Add(Me.GroupFooter1)
      Me.Sections.Add(Me.PageFooter)
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" & _
            "-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; fo" & _
            "nt-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" & _
            "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
      CType(Me.txtTransactionDate, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblTransactionID, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.txtTransactionType, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblAmountOfContractPayments, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblContractNumberTotalPayment, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

   End Sub

End Class
