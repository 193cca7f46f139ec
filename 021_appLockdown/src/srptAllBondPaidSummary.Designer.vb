Partial Public Class srptAllBondPaidSummary
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(srptAllBondPaidSummary))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblBondDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtInfo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCashDetail = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCashFeeDetail = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCreditCardDetail = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCreditCardFeeDetail = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblBondsmanDetail = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCash = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCashFees = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCreditCard = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCreditCardFees = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBondsman = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBondCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupTotalLine = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTotalBondCount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCash = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCashFees = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCreditCard = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCreditCardFees = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalPaperBonds = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBondDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCashDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCashFeeDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCreditCardDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCreditCardFeeDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBondsmanDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCashFees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCreditCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCreditCardFees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBondsman, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBondCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalBondCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCashFees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCreditCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCreditCardFees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalPaperBonds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtName, Me.lblBondDate, Me.txtInfo, Me.lblCashDetail, Me.lblCashFeeDetail, Me.lblCreditCardDetail, Me.lblCreditCardFeeDetail, Me.lblBondsmanDetail})
        Me.Detail.Height = 0.2708333!
        Me.Detail.KeepTogether = True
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
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalBondCount, Me.lblTotalCash, Me.lblTotalCashFees, Me.lblTotalCreditCard, Me.lblTotalCreditCardFees, Me.lblTotalPaperBonds})
        Me.ReportFooter.Height = 0.71875!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.DataField = "Date"
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        Me.GroupHeader1.Visible = False
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCash, Me.lblCashFees, Me.lblCreditCard, Me.lblCreditCardFees, Me.lblBondsman, Me.lblBondCount, Me.GroupTotalLine})
        Me.GroupFooter1.Height = 0.3125!
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.Visible = False
        '
        'txtName
        '
        Me.txtName.Height = 0.2!
        Me.txtName.Left = 0.8125!
        Me.txtName.Name = "txtName"
        Me.txtName.Top = 0.0625!
        Me.txtName.Width = 1.25!
        '
        'lblBondDate
        '
        Me.lblBondDate.DataField = "Date"
        Me.lblBondDate.Height = 0.2!
        Me.lblBondDate.HyperLink = Nothing
        Me.lblBondDate.Left = 0.0625!
        Me.lblBondDate.Name = "lblBondDate"
        Me.lblBondDate.Style = "text-align: left; white-space: nowrap"
        Me.lblBondDate.Text = "12/20/2010"
        Me.lblBondDate.Top = 0.0625!
        Me.lblBondDate.Width = 0.75!
        '
        'txtInfo
        '
        Me.txtInfo.Height = 0.2!
        Me.txtInfo.Left = 5.875!
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.Top = 0.0625!
        Me.txtInfo.Width = 1.625!
        '
        'lblCashDetail
        '
        Me.lblCashDetail.Height = 0.2!
        Me.lblCashDetail.Left = 1.875!
        Me.lblCashDetail.Name = "lblCashDetail"
        Me.lblCashDetail.Style = "text-align: right"
        Me.lblCashDetail.Text = "$XXXXX.XX"
        Me.lblCashDetail.Top = 0.0625!
        Me.lblCashDetail.Width = 0.813!
        '
        'lblCashFeeDetail
        '
        Me.lblCashFeeDetail.Height = 0.2!
        Me.lblCashFeeDetail.Left = 2.6875!
        Me.lblCashFeeDetail.Name = "lblCashFeeDetail"
        Me.lblCashFeeDetail.Style = "text-align: right"
        Me.lblCashFeeDetail.Text = "$XXXXX.XX"
        Me.lblCashFeeDetail.Top = 0.0625!
        Me.lblCashFeeDetail.Width = 0.688!
        '
        'lblCreditCardDetail
        '
        Me.lblCreditCardDetail.Height = 0.2!
        Me.lblCreditCardDetail.Left = 3.391!
        Me.lblCreditCardDetail.Name = "lblCreditCardDetail"
        Me.lblCreditCardDetail.Style = "text-align: right"
        Me.lblCreditCardDetail.Text = "$XXXXX.XX"
        Me.lblCreditCardDetail.Top = 0.063!
        Me.lblCreditCardDetail.Width = 0.813!
        '
        'lblCreditCardFeeDetail
        '
        Me.lblCreditCardFeeDetail.Height = 0.2!
        Me.lblCreditCardFeeDetail.Left = 4.203!
        Me.lblCreditCardFeeDetail.Name = "lblCreditCardFeeDetail"
        Me.lblCreditCardFeeDetail.Style = "text-align: right"
        Me.lblCreditCardFeeDetail.Text = "$XXXXX.XX"
        Me.lblCreditCardFeeDetail.Top = 0.063!
        Me.lblCreditCardFeeDetail.Width = 0.688!
        '
        'lblBondsmanDetail
        '
        Me.lblBondsmanDetail.Height = 0.2!
        Me.lblBondsmanDetail.Left = 4.969!
        Me.lblBondsmanDetail.Name = "lblBondsmanDetail"
        Me.lblBondsmanDetail.Style = "text-align: right"
        Me.lblBondsmanDetail.Text = "$XXXXX.XX"
        Me.lblBondsmanDetail.Top = 0.063!
        Me.lblBondsmanDetail.Width = 0.875!
        '
        'lblCash
        '
        Me.lblCash.DataField = "Date"
        Me.lblCash.Height = 0.2!
        Me.lblCash.HyperLink = Nothing
        Me.lblCash.Left = 1.875!
        Me.lblCash.Name = "lblCash"
        Me.lblCash.Style = "text-align: right; white-space: nowrap"
        Me.lblCash.Text = "$XXXXX.XX"
        Me.lblCash.Top = 0.0625!
        Me.lblCash.Width = 0.8125!
        '
        'lblCashFees
        '
        Me.lblCashFees.DataField = "Date"
        Me.lblCashFees.Height = 0.2!
        Me.lblCashFees.HyperLink = Nothing
        Me.lblCashFees.Left = 2.6875!
        Me.lblCashFees.Name = "lblCashFees"
        Me.lblCashFees.Style = "text-align: right; white-space: nowrap"
        Me.lblCashFees.Text = "$XXXX.XX"
        Me.lblCashFees.Top = 0.0625!
        Me.lblCashFees.Width = 0.688!
        '
        'lblCreditCard
        '
        Me.lblCreditCard.DataField = "Date"
        Me.lblCreditCard.Height = 0.2!
        Me.lblCreditCard.HyperLink = Nothing
        Me.lblCreditCard.Left = 3.390625!
        Me.lblCreditCard.Name = "lblCreditCard"
        Me.lblCreditCard.Style = "text-align: right; white-space: nowrap"
        Me.lblCreditCard.Text = "$XXXXX.XX"
        Me.lblCreditCard.Top = 0.0625!
        Me.lblCreditCard.Width = 0.813!
        '
        'lblCreditCardFees
        '
        Me.lblCreditCardFees.DataField = "Date"
        Me.lblCreditCardFees.Height = 0.2!
        Me.lblCreditCardFees.HyperLink = Nothing
        Me.lblCreditCardFees.Left = 4.203125!
        Me.lblCreditCardFees.Name = "lblCreditCardFees"
        Me.lblCreditCardFees.Style = "text-align: right; white-space: nowrap"
        Me.lblCreditCardFees.Text = "$XXXX.XX"
        Me.lblCreditCardFees.Top = 0.0625!
        Me.lblCreditCardFees.Width = 0.6880002!
        '
        'lblBondsman
        '
        Me.lblBondsman.DataField = "Date"
        Me.lblBondsman.Height = 0.2!
        Me.lblBondsman.HyperLink = Nothing
        Me.lblBondsman.Left = 4.96875!
        Me.lblBondsman.Name = "lblBondsman"
        Me.lblBondsman.Style = "text-align: right; white-space: nowrap"
        Me.lblBondsman.Text = "$XXXXXX.XX"
        Me.lblBondsman.Top = 0.0625!
        Me.lblBondsman.Width = 0.890625!
        '
        'lblBondCount
        '
        Me.lblBondCount.DataField = "Date"
        Me.lblBondCount.Height = 0.2!
        Me.lblBondCount.HyperLink = Nothing
        Me.lblBondCount.Left = 5.875!
        Me.lblBondCount.Name = "lblBondCount"
        Me.lblBondCount.Style = "text-align: right; white-space: nowrap"
        Me.lblBondCount.Text = "XX"
        Me.lblBondCount.Top = 0.0625!
        Me.lblBondCount.Width = 0.677083!
        '
        'GroupTotalLine
        '
        Me.GroupTotalLine.Height = 0.0!
        Me.GroupTotalLine.Left = 0.0625!
        Me.GroupTotalLine.LineWeight = 1.0!
        Me.GroupTotalLine.Name = "GroupTotalLine"
        Me.GroupTotalLine.Top = 0.0625!
        Me.GroupTotalLine.Width = 6.5!
        Me.GroupTotalLine.X1 = 0.0625!
        Me.GroupTotalLine.X2 = 6.5625!
        Me.GroupTotalLine.Y1 = 0.0625!
        Me.GroupTotalLine.Y2 = 0.0625!
        '
        'lblTotalBondCount
        '
        Me.lblTotalBondCount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalBondCount.Height = 0.2!
        Me.lblTotalBondCount.HyperLink = Nothing
        Me.lblTotalBondCount.Left = 5.875!
        Me.lblTotalBondCount.Name = "lblTotalBondCount"
        Me.lblTotalBondCount.Style = "text-align: right"
        Me.lblTotalBondCount.Text = "Total"
        Me.lblTotalBondCount.Top = 0.1875!
        Me.lblTotalBondCount.Width = 0.6875!
        '
        'lblTotalCash
        '
        Me.lblTotalCash.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalCash.Height = 0.2!
        Me.lblTotalCash.HyperLink = Nothing
        Me.lblTotalCash.Left = 1.6875!
        Me.lblTotalCash.Name = "lblTotalCash"
        Me.lblTotalCash.Style = "text-align: right"
        Me.lblTotalCash.Text = "Total"
        Me.lblTotalCash.Top = 0.1875!
        Me.lblTotalCash.Width = 1.0!
        '
        'lblTotalCashFees
        '
        Me.lblTotalCashFees.Height = 0.2!
        Me.lblTotalCashFees.HyperLink = Nothing
        Me.lblTotalCashFees.Left = 2.375!
        Me.lblTotalCashFees.Name = "lblTotalCashFees"
        Me.lblTotalCashFees.Style = "text-align: right"
        Me.lblTotalCashFees.Text = "Total"
        Me.lblTotalCashFees.Top = 0.438!
        Me.lblTotalCashFees.Width = 1.0075!
        '
        'lblTotalCreditCard
        '
        Me.lblTotalCreditCard.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalCreditCard.Height = 0.2!
        Me.lblTotalCreditCard.HyperLink = Nothing
        Me.lblTotalCreditCard.Left = 2.703125!
        Me.lblTotalCreditCard.Name = "lblTotalCreditCard"
        Me.lblTotalCreditCard.Style = "text-align: right"
        Me.lblTotalCreditCard.Text = "Total"
        Me.lblTotalCreditCard.Top = 0.1875!
        Me.lblTotalCreditCard.Width = 1.5!
        '
        'lblTotalCreditCardFees
        '
        Me.lblTotalCreditCardFees.Height = 0.2!
        Me.lblTotalCreditCardFees.HyperLink = Nothing
        Me.lblTotalCreditCardFees.Left = 4.0!
        Me.lblTotalCreditCardFees.Name = "lblTotalCreditCardFees"
        Me.lblTotalCreditCardFees.Style = "text-align: right"
        Me.lblTotalCreditCardFees.Text = "Total"
        Me.lblTotalCreditCardFees.Top = 0.4375!
        Me.lblTotalCreditCardFees.Width = 0.953125!
        '
        'lblTotalPaperBonds
        '
        Me.lblTotalPaperBonds.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalPaperBonds.Height = 0.2!
        Me.lblTotalPaperBonds.HyperLink = Nothing
        Me.lblTotalPaperBonds.Left = 4.1875!
        Me.lblTotalPaperBonds.Name = "lblTotalPaperBonds"
        Me.lblTotalPaperBonds.Style = "text-align: right"
        Me.lblTotalPaperBonds.Text = "$X,XXX,XXX.XX"
        Me.lblTotalPaperBonds.Top = 0.1875!
        Me.lblTotalPaperBonds.Width = 1.6875!
        '
        'srptAllBondPaidSummary
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
                    "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bo" &
                    "ld; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
                    "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBondDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCashDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCashFeeDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCreditCardDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCreditCardFeeDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBondsmanDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCashFees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCreditCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCreditCardFees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBondsman, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBondCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalBondCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCashFees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCreditCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCreditCardFees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalPaperBonds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader = Nothing
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter = Nothing
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
    Private txtName As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblBondDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtInfo As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblCashDetail As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblCashFeeDetail As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblCreditCardDetail As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblCreditCardFeeDetail As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblBondsmanDetail As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblCash As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblCashFees As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblCreditCard As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblCreditCardFees As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblBondsman As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblBondCount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private GroupTotalLine As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblTotalBondCount As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalCash As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalCashFees As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalCreditCard As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalCreditCardFees As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTotalPaperBonds As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
End Class
