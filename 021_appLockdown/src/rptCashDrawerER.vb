Imports System.ComponentModel
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel


Partial Public Class rptCashDrawer
    Inherits SectionReport
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptCashDrawer))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtDOCName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUserName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtComment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAdd = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtDOC = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt100Bills = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl100Bills = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt50Bills = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl50Bills = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt20Bills = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl20Bills = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt10Bills = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl10Bills = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt5Bills = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl5Bills = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt2Bills = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl2Bills = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt1Bills = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl1Bills = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt100Coin = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl100Coin = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt50Coin = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl50Coin = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt25Coin = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl25Coin = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt10Coin = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl10Coin = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt5Coin = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl5Coin = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt1Coin = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl1Coin = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtInvoiceID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblPageDOCName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPageHeaderBackground = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblPageName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPageNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPageUser = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPageType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPageReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPageAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPageLine5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPageLine6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPageDOCNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrintedByUser = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblNameHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDOCName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAddHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUserHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReceiptHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblDoc = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGroupName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lblTotalCash = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblBeginningBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmountSimple = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBeginningBalanceLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCheckItemsLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCashItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalItemsLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOtherItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOtherItemsLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblMoneyOrderItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblMoneyOrderItemsLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCheckItems = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCashItemsLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal100 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal100Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal50 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal50Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCashDetail = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal20Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal10Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal5Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal2Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotal1Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSectionTotalLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalOtherLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalMOLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalChecksLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCashLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCashDrawerTotalLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTotalCoin100 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCoin100Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCoin50 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCoin50Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCoinDetail = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCoin25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCoin25Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCoin10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCoin10Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCoin5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCoin5Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCoin1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCoin1Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblManual = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblManualLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalChecks = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTotalMoneyOrders = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTotalOther = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCDTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTotalCashDetailLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalCoinDetailLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.txtDOCName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDOC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt100Bills, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl100Bills, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt50Bills, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl50Bills, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt20Bills, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl20Bills, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt10Bills, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl10Bills, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt5Bills, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl5Bills, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt2Bills, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl2Bills, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt1Bills, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl1Bills, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt100Coin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl100Coin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt50Coin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl50Coin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt25Coin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl25Coin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt10Coin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl10Coin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt5Coin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl5Coin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt1Coin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl1Coin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageDOCName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageDOCNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintedByUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNameHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDOCName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAddHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceiptHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBeginningBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmountSimple, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBeginningBalanceLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCheckItemsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCashItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalItemsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOtherItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOtherItemsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMoneyOrderItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMoneyOrderItemsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCheckItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCashItemsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal100, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal100Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal50Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCashDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal20Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal10Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal5Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal2Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal1Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSectionTotalLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalOtherLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalMOLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalChecksLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCashLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCashDrawerTotalLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCoin100, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCoin100Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCoin50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCoin50Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCoinDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCoin25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCoin25Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCoin10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCoin10Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCoin5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCoin5Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCoin1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCoin1Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblManual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblManualLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalChecks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalMoneyOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalOther, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCDTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCashDetailLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalCoinDetailLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDOCName, Me.lblName, Me.lblReceipt, Me.lblType, Me.lblUserName, Me.txtComment, Me.lblDate, Me.lblAdd, Me.txtDOC, Me.lblAmount, Me.txt100Bills, Me.lbl100Bills, Me.txt50Bills, Me.lbl50Bills, Me.txt20Bills, Me.lbl20Bills, Me.txt10Bills, Me.lbl10Bills, Me.txt5Bills, Me.lbl5Bills, Me.txt2Bills, Me.lbl2Bills, Me.txt1Bills, Me.lbl1Bills, Me.txt100Coin, Me.lbl100Coin, Me.txt50Coin, Me.lbl50Coin, Me.txt25Coin, Me.lbl25Coin, Me.txt10Coin, Me.lbl10Coin, Me.txt5Coin, Me.lbl5Coin, Me.txt1Coin, Me.lbl1Coin, Me.txtInvoiceID})
        Me.Detail.Height = 1.34375!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtDOCName
        '
        Me.txtDOCName.Height = 0.2!
        Me.txtDOCName.HyperLink = Nothing
        Me.txtDOCName.Left = 0!
        Me.txtDOCName.Name = "txtDOCName"
        Me.txtDOCName.Style = "white-space: nowrap"
        Me.txtDOCName.Text = "Name"
        Me.txtDOCName.Top = 0!
        Me.txtDOCName.Width = 2.625!
        '
        'lblName
        '
        Me.lblName.Height = 0.2!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 2.0625!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "white-space: nowrap"
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0!
        Me.lblName.Width = 2.3125!
        '
        'lblReceipt
        '
        Me.lblReceipt.Height = 0.2!
        Me.lblReceipt.HyperLink = Nothing
        Me.lblReceipt.Left = 0!
        Me.lblReceipt.Name = "lblReceipt"
        Me.lblReceipt.Style = "text-align: right; white-space: nowrap"
        Me.lblReceipt.Text = "Receipt"
        Me.lblReceipt.Top = 0!
        Me.lblReceipt.Width = 0.813!
        '
        'lblType
        '
        Me.lblType.Height = 0.2!
        Me.lblType.HyperLink = Nothing
        Me.lblType.Left = 1.3125!
        Me.lblType.Name = "lblType"
        Me.lblType.Style = "text-align: center; white-space: nowrap"
        Me.lblType.Text = "Type"
        Me.lblType.Top = 0!
        Me.lblType.Width = 0.75!
        '
        'lblUserName
        '
        Me.lblUserName.Height = 0.2!
        Me.lblUserName.HyperLink = Nothing
        Me.lblUserName.Left = 4.375!
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Style = "white-space: nowrap"
        Me.lblUserName.Text = "UserName"
        Me.lblUserName.Top = 0!
        Me.lblUserName.Width = 1.0625!
        '
        'txtComment
        '
        Me.txtComment.Height = 0.2!
        Me.txtComment.Left = 1.25!
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Style = "font-size: 9pt; font-style: italic; vertical-align: top"
        Me.txtComment.Text = "Comment"
        Me.txtComment.Top = 0.1875!
        Me.txtComment.Width = 4.166667!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.5!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "font-size: 9pt; font-style: italic; text-align: center; vertical-align: top; wh" &
    "ite-space: nowrap; ddo-char-set: 0"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.1875!
        Me.lblDate.Width = 0.75!
        '
        'lblAdd
        '
        Me.lblAdd.Height = 0.2!
        Me.lblAdd.HyperLink = Nothing
        Me.lblAdd.Left = 0.8125!
        Me.lblAdd.Name = "lblAdd"
        Me.lblAdd.Style = "text-align: right; white-space: nowrap"
        Me.lblAdd.Text = "Add #"
        Me.lblAdd.Top = 0!
        Me.lblAdd.Width = 0.5!
        '
        'txtDOC
        '
        Me.txtDOC.Height = 0.2!
        Me.txtDOC.HyperLink = Nothing
        Me.txtDOC.Left = 3.25!
        Me.txtDOC.Name = "txtDOC"
        Me.txtDOC.Style = "white-space: nowrap"
        Me.txtDOC.Text = "DOC"
        Me.txtDOC.Top = 0!
        Me.txtDOC.Width = 1.0625!
        '
        'lblAmount
        '
        Me.lblAmount.CountNullValues = True
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.Left = 5.4375!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0!
        Me.lblAmount.Width = 0.875!
        '
        'txt100Bills
        '
        Me.txt100Bills.Height = 0.2!
        Me.txt100Bills.HyperLink = Nothing
        Me.txt100Bills.Left = 2.25!
        Me.txt100Bills.Name = "txt100Bills"
        Me.txt100Bills.Style = "font-size: 10pt; font-style: normal; text-align: right"
        Me.txt100Bills.Text = "999"
        Me.txt100Bills.Top = 0.9620001!
        Me.txt100Bills.Visible = False
        Me.txt100Bills.Width = 0.3125!
        '
        'lbl100Bills
        '
        Me.lbl100Bills.Height = 0.2!
        Me.lbl100Bills.HyperLink = Nothing
        Me.lbl100Bills.Left = 1.5625!
        Me.lbl100Bills.Name = "lbl100Bills"
        Me.lbl100Bills.Style = "font-size: 10pt; font-style: normal; ddo-char-set: 0"
        Me.lbl100Bills.Text = "$100 Bills:"
        Me.lbl100Bills.Top = 0.9620001!
        Me.lbl100Bills.Visible = False
        Me.lbl100Bills.Width = 0.6875!
        '
        'txt50Bills
        '
        Me.txt50Bills.Height = 0.2!
        Me.txt50Bills.HyperLink = Nothing
        Me.txt50Bills.Left = 2.25!
        Me.txt50Bills.Name = "txt50Bills"
        Me.txt50Bills.Style = "text-align: right"
        Me.txt50Bills.Text = "999"
        Me.txt50Bills.Top = 0.7745001!
        Me.txt50Bills.Visible = False
        Me.txt50Bills.Width = 0.3125!
        '
        'lbl50Bills
        '
        Me.lbl50Bills.Height = 0.2!
        Me.lbl50Bills.HyperLink = Nothing
        Me.lbl50Bills.Left = 1.5625!
        Me.lbl50Bills.Name = "lbl50Bills"
        Me.lbl50Bills.Style = ""
        Me.lbl50Bills.Text = "$50 Bills:"
        Me.lbl50Bills.Top = 0.7745001!
        Me.lbl50Bills.Visible = False
        Me.lbl50Bills.Width = 0.6875!
        '
        'txt20Bills
        '
        Me.txt20Bills.Height = 0.2!
        Me.txt20Bills.HyperLink = Nothing
        Me.txt20Bills.Left = 2.25!
        Me.txt20Bills.Name = "txt20Bills"
        Me.txt20Bills.Style = "text-align: right"
        Me.txt20Bills.Text = "999"
        Me.txt20Bills.Top = 0.5870001!
        Me.txt20Bills.Visible = False
        Me.txt20Bills.Width = 0.3125!
        '
        'lbl20Bills
        '
        Me.lbl20Bills.Height = 0.2!
        Me.lbl20Bills.HyperLink = Nothing
        Me.lbl20Bills.Left = 1.5625!
        Me.lbl20Bills.Name = "lbl20Bills"
        Me.lbl20Bills.Style = ""
        Me.lbl20Bills.Text = "$20 Bills:"
        Me.lbl20Bills.Top = 0.5870001!
        Me.lbl20Bills.Visible = False
        Me.lbl20Bills.Width = 0.6875!
        '
        'txt10Bills
        '
        Me.txt10Bills.Height = 0.2!
        Me.txt10Bills.HyperLink = Nothing
        Me.txt10Bills.Left = 0.875!
        Me.txt10Bills.Name = "txt10Bills"
        Me.txt10Bills.Style = "text-align: right"
        Me.txt10Bills.Text = "999"
        Me.txt10Bills.Top = 1.1495!
        Me.txt10Bills.Visible = False
        Me.txt10Bills.Width = 0.3125!
        '
        'lbl10Bills
        '
        Me.lbl10Bills.Height = 0.2!
        Me.lbl10Bills.HyperLink = Nothing
        Me.lbl10Bills.Left = 0.25!
        Me.lbl10Bills.Name = "lbl10Bills"
        Me.lbl10Bills.Style = ""
        Me.lbl10Bills.Text = "$10 Bills:"
        Me.lbl10Bills.Top = 1.1495!
        Me.lbl10Bills.Visible = False
        Me.lbl10Bills.Width = 0.625!
        '
        'txt5Bills
        '
        Me.txt5Bills.Height = 0.2!
        Me.txt5Bills.HyperLink = Nothing
        Me.txt5Bills.Left = 0.875!
        Me.txt5Bills.Name = "txt5Bills"
        Me.txt5Bills.Style = "text-align: right"
        Me.txt5Bills.Text = "999"
        Me.txt5Bills.Top = 0.9620001!
        Me.txt5Bills.Visible = False
        Me.txt5Bills.Width = 0.3125!
        '
        'lbl5Bills
        '
        Me.lbl5Bills.Height = 0.2!
        Me.lbl5Bills.HyperLink = Nothing
        Me.lbl5Bills.Left = 0.25!
        Me.lbl5Bills.Name = "lbl5Bills"
        Me.lbl5Bills.Style = ""
        Me.lbl5Bills.Text = "$5 Bills:"
        Me.lbl5Bills.Top = 0.9620001!
        Me.lbl5Bills.Visible = False
        Me.lbl5Bills.Width = 0.625!
        '
        'txt2Bills
        '
        Me.txt2Bills.Height = 0.2!
        Me.txt2Bills.HyperLink = Nothing
        Me.txt2Bills.Left = 0.8750001!
        Me.txt2Bills.Name = "txt2Bills"
        Me.txt2Bills.Style = "text-align: right"
        Me.txt2Bills.Text = "999"
        Me.txt2Bills.Top = 0.7715001!
        Me.txt2Bills.Visible = False
        Me.txt2Bills.Width = 0.3125!
        '
        'lbl2Bills
        '
        Me.lbl2Bills.Height = 0.2!
        Me.lbl2Bills.HyperLink = Nothing
        Me.lbl2Bills.Left = 0.2500001!
        Me.lbl2Bills.Name = "lbl2Bills"
        Me.lbl2Bills.Style = ""
        Me.lbl2Bills.Text = "$2 Bills:"
        Me.lbl2Bills.Top = 0.7715001!
        Me.lbl2Bills.Visible = False
        Me.lbl2Bills.Width = 0.625!
        '
        'txt1Bills
        '
        Me.txt1Bills.Height = 0.2!
        Me.txt1Bills.HyperLink = Nothing
        Me.txt1Bills.Left = 0.875!
        Me.txt1Bills.Name = "txt1Bills"
        Me.txt1Bills.Style = "text-align: right"
        Me.txt1Bills.Text = "999"
        Me.txt1Bills.Top = 0.5870001!
        Me.txt1Bills.Visible = False
        Me.txt1Bills.Width = 0.3125!
        '
        'lbl1Bills
        '
        Me.lbl1Bills.Height = 0.2!
        Me.lbl1Bills.HyperLink = Nothing
        Me.lbl1Bills.Left = 0.25!
        Me.lbl1Bills.Name = "lbl1Bills"
        Me.lbl1Bills.Style = ""
        Me.lbl1Bills.Text = "$1 Bills:"
        Me.lbl1Bills.Top = 0.5870001!
        Me.lbl1Bills.Visible = False
        Me.lbl1Bills.Width = 0.625!
        '
        'txt100Coin
        '
        Me.txt100Coin.Height = 0.2!
        Me.txt100Coin.HyperLink = Nothing
        Me.txt100Coin.Left = 5.6875!
        Me.txt100Coin.Name = "txt100Coin"
        Me.txt100Coin.Style = "font-size: 10pt; font-style: normal; text-align: right"
        Me.txt100Coin.Text = "999"
        Me.txt100Coin.Top = 0.9620001!
        Me.txt100Coin.Visible = False
        Me.txt100Coin.Width = 0.3125!
        '
        'lbl100Coin
        '
        Me.lbl100Coin.Height = 0.2!
        Me.lbl100Coin.HyperLink = Nothing
        Me.lbl100Coin.Left = 5.0!
        Me.lbl100Coin.Name = "lbl100Coin"
        Me.lbl100Coin.Style = "font-size: 10pt; font-style: normal; ddo-char-set: 0"
        Me.lbl100Coin.Text = "$1 Coins:"
        Me.lbl100Coin.Top = 0.9620001!
        Me.lbl100Coin.Visible = False
        Me.lbl100Coin.Width = 0.6875!
        '
        'txt50Coin
        '
        Me.txt50Coin.Height = 0.2!
        Me.txt50Coin.HyperLink = Nothing
        Me.txt50Coin.Left = 5.6875!
        Me.txt50Coin.Name = "txt50Coin"
        Me.txt50Coin.Style = "text-align: right"
        Me.txt50Coin.Text = "999"
        Me.txt50Coin.Top = 0.7745001!
        Me.txt50Coin.Visible = False
        Me.txt50Coin.Width = 0.3125!
        '
        'lbl50Coin
        '
        Me.lbl50Coin.Height = 0.2!
        Me.lbl50Coin.HyperLink = Nothing
        Me.lbl50Coin.Left = 5.0!
        Me.lbl50Coin.Name = "lbl50Coin"
        Me.lbl50Coin.Style = ""
        Me.lbl50Coin.Text = ".50 Coins:"
        Me.lbl50Coin.Top = 0.7745001!
        Me.lbl50Coin.Visible = False
        Me.lbl50Coin.Width = 0.6875!
        '
        'txt25Coin
        '
        Me.txt25Coin.Height = 0.2!
        Me.txt25Coin.HyperLink = Nothing
        Me.txt25Coin.Left = 5.6875!
        Me.txt25Coin.Name = "txt25Coin"
        Me.txt25Coin.Style = "text-align: right"
        Me.txt25Coin.Text = "999"
        Me.txt25Coin.Top = 0.5870001!
        Me.txt25Coin.Visible = False
        Me.txt25Coin.Width = 0.3125!
        '
        'lbl25Coin
        '
        Me.lbl25Coin.Height = 0.2!
        Me.lbl25Coin.HyperLink = Nothing
        Me.lbl25Coin.Left = 5.0!
        Me.lbl25Coin.Name = "lbl25Coin"
        Me.lbl25Coin.Style = ""
        Me.lbl25Coin.Text = "Quarters:"
        Me.lbl25Coin.Top = 0.5870001!
        Me.lbl25Coin.Visible = False
        Me.lbl25Coin.Width = 0.6875!
        '
        'txt10Coin
        '
        Me.txt10Coin.Height = 0.2!
        Me.txt10Coin.HyperLink = Nothing
        Me.txt10Coin.Left = 4.3125!
        Me.txt10Coin.Name = "txt10Coin"
        Me.txt10Coin.Style = "text-align: right"
        Me.txt10Coin.Text = "999"
        Me.txt10Coin.Top = 0.9620001!
        Me.txt10Coin.Visible = False
        Me.txt10Coin.Width = 0.3125!
        '
        'lbl10Coin
        '
        Me.lbl10Coin.Height = 0.2!
        Me.lbl10Coin.HyperLink = Nothing
        Me.lbl10Coin.Left = 3.6875!
        Me.lbl10Coin.Name = "lbl10Coin"
        Me.lbl10Coin.Style = ""
        Me.lbl10Coin.Text = "Dimes:"
        Me.lbl10Coin.Top = 0.9620001!
        Me.lbl10Coin.Visible = False
        Me.lbl10Coin.Width = 0.625!
        '
        'txt5Coin
        '
        Me.txt5Coin.Height = 0.2!
        Me.txt5Coin.HyperLink = Nothing
        Me.txt5Coin.Left = 4.3125!
        Me.txt5Coin.Name = "txt5Coin"
        Me.txt5Coin.Style = "text-align: right"
        Me.txt5Coin.Text = "999"
        Me.txt5Coin.Top = 0.7745001!
        Me.txt5Coin.Visible = False
        Me.txt5Coin.Width = 0.3125!
        '
        'lbl5Coin
        '
        Me.lbl5Coin.Height = 0.2!
        Me.lbl5Coin.HyperLink = Nothing
        Me.lbl5Coin.Left = 3.6875!
        Me.lbl5Coin.Name = "lbl5Coin"
        Me.lbl5Coin.Style = ""
        Me.lbl5Coin.Text = "Nickels:"
        Me.lbl5Coin.Top = 0.7745001!
        Me.lbl5Coin.Visible = False
        Me.lbl5Coin.Width = 0.625!
        '
        'txt1Coin
        '
        Me.txt1Coin.Height = 0.2!
        Me.txt1Coin.HyperLink = Nothing
        Me.txt1Coin.Left = 4.3125!
        Me.txt1Coin.Name = "txt1Coin"
        Me.txt1Coin.Style = "text-align: right"
        Me.txt1Coin.Text = "999"
        Me.txt1Coin.Top = 0.5870001!
        Me.txt1Coin.Visible = False
        Me.txt1Coin.Width = 0.3125!
        '
        'lbl1Coin
        '
        Me.lbl1Coin.Height = 0.2!
        Me.lbl1Coin.HyperLink = Nothing
        Me.lbl1Coin.Left = 3.6875!
        Me.lbl1Coin.Name = "lbl1Coin"
        Me.lbl1Coin.Style = ""
        Me.lbl1Coin.Text = "Pennies:"
        Me.lbl1Coin.Top = 0.5870001!
        Me.lbl1Coin.Visible = False
        Me.lbl1Coin.Width = 0.625!
        '
        'txtInvoiceID
        '
        Me.txtInvoiceID.Height = 0.2!
        Me.txtInvoiceID.Left = 0.5!
        Me.txtInvoiceID.Name = "txtInvoiceID"
        Me.txtInvoiceID.Style = "font-size: 9pt; font-style: normal; vertical-align: top"
        Me.txtInvoiceID.Text = "InvoiceID:"
        Me.txtInvoiceID.Top = 0.387!
        Me.txtInvoiceID.Width = 4.166667!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSubTitle})
        Me.ReportHeader.Height = 1.020833!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.4375!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0625!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 0.0625!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 0.0625!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 0.1875!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 0.0625!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 6.1875!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 6.1875!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 6.0625!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 6.1875!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.4375!
        Me.lblSubTitle.Left = 0.4375!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "font-size: 10pt; text-align: center; vertical-align: top"
        Me.lblSubTitle.Text = "SubTitle"
        Me.lblSubTitle.Top = 0.5625!
        Me.lblSubTitle.Width = 5.5!
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.125!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPageDOCName, Me.lblPageHeaderBackground, Me.lblPageName, Me.lblTitlePerPage, Me.lblPageNumber, Me.lblPageUser, Me.lblPageType, Me.lblPageReceipt, Me.lblPageAmount, Me.lblPageLine5, Me.lblPageLine6, Me.lblPageDOCNumber})
        Me.PageHeader.Height = 0.6354167!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblPageDOCName
        '
        Me.lblPageDOCName.Height = 0.2!
        Me.lblPageDOCName.HyperLink = Nothing
        Me.lblPageDOCName.Left = 0!
        Me.lblPageDOCName.Name = "lblPageDOCName"
        Me.lblPageDOCName.Style = ""
        Me.lblPageDOCName.Text = "Name"
        Me.lblPageDOCName.Top = 0.4375!
        Me.lblPageDOCName.Visible = False
        Me.lblPageDOCName.Width = 3.25!
        '
        'lblPageHeaderBackground
        '
        Me.lblPageHeaderBackground.BackColor = System.Drawing.Color.Gainsboro
        Me.lblPageHeaderBackground.Height = 0.1875!
        Me.lblPageHeaderBackground.Left = 0!
        Me.lblPageHeaderBackground.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.lblPageHeaderBackground.Name = "lblPageHeaderBackground"
        Me.lblPageHeaderBackground.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.lblPageHeaderBackground.Top = 0.4375!
        Me.lblPageHeaderBackground.Visible = False
        Me.lblPageHeaderBackground.Width = 6.3125!
        '
        'lblPageName
        '
        Me.lblPageName.Height = 0.2!
        Me.lblPageName.HyperLink = Nothing
        Me.lblPageName.Left = 2.0625!
        Me.lblPageName.Name = "lblPageName"
        Me.lblPageName.Style = "font-size: 9.75pt; font-weight: bold; ddo-char-set: 1"
        Me.lblPageName.Text = "Name"
        Me.lblPageName.Top = 0.438!
        Me.lblPageName.Visible = False
        Me.lblPageName.Width = 2.625!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.4375!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.4375!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'lblPageNumber
        '
        Me.lblPageNumber.Height = 0.2!
        Me.lblPageNumber.HyperLink = Nothing
        Me.lblPageNumber.Left = 0.8125!
        Me.lblPageNumber.Name = "lblPageNumber"
        Me.lblPageNumber.Style = "font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.lblPageNumber.Text = "Add #"
        Me.lblPageNumber.Top = 0.438!
        Me.lblPageNumber.Visible = False
        Me.lblPageNumber.Width = 0.5!
        '
        'lblPageUser
        '
        Me.lblPageUser.Height = 0.2!
        Me.lblPageUser.HyperLink = Nothing
        Me.lblPageUser.Left = 4.375!
        Me.lblPageUser.Name = "lblPageUser"
        Me.lblPageUser.Style = "font-size: 9.75pt; font-weight: bold; ddo-char-set: 1"
        Me.lblPageUser.Text = "User"
        Me.lblPageUser.Top = 0.4375!
        Me.lblPageUser.Visible = False
        Me.lblPageUser.Width = 1.0625!
        '
        'lblPageType
        '
        Me.lblPageType.Height = 0.2!
        Me.lblPageType.HyperLink = Nothing
        Me.lblPageType.Left = 1.3125!
        Me.lblPageType.Name = "lblPageType"
        Me.lblPageType.Style = "font-size: 9.75pt; font-weight: bold; text-align: center; ddo-char-set: 1"
        Me.lblPageType.Text = "Type"
        Me.lblPageType.Top = 0.438!
        Me.lblPageType.Visible = False
        Me.lblPageType.Width = 0.75!
        '
        'lblPageReceipt
        '
        Me.lblPageReceipt.Height = 0.2!
        Me.lblPageReceipt.HyperLink = Nothing
        Me.lblPageReceipt.Left = 0.187!
        Me.lblPageReceipt.Name = "lblPageReceipt"
        Me.lblPageReceipt.Style = "font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.lblPageReceipt.Text = "Receipt"
        Me.lblPageReceipt.Top = 0.435!
        Me.lblPageReceipt.Visible = False
        Me.lblPageReceipt.Width = 0.625!
        '
        'lblPageAmount
        '
        Me.lblPageAmount.Height = 0.2!
        Me.lblPageAmount.HyperLink = Nothing
        Me.lblPageAmount.Left = 5.4375!
        Me.lblPageAmount.Name = "lblPageAmount"
        Me.lblPageAmount.Style = "font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.lblPageAmount.Text = "Amount"
        Me.lblPageAmount.Top = 0.4375!
        Me.lblPageAmount.Visible = False
        Me.lblPageAmount.Width = 0.875!
        '
        'lblPageLine5
        '
        Me.lblPageLine5.Height = 0!
        Me.lblPageLine5.Left = 0!
        Me.lblPageLine5.LineWeight = 1.0!
        Me.lblPageLine5.Name = "lblPageLine5"
        Me.lblPageLine5.Top = 0.625!
        Me.lblPageLine5.Visible = False
        Me.lblPageLine5.Width = 6.3125!
        Me.lblPageLine5.X1 = 0!
        Me.lblPageLine5.X2 = 6.3125!
        Me.lblPageLine5.Y1 = 0.625!
        Me.lblPageLine5.Y2 = 0.625!
        '
        'lblPageLine6
        '
        Me.lblPageLine6.Height = 0!
        Me.lblPageLine6.Left = 0!
        Me.lblPageLine6.LineWeight = 1.0!
        Me.lblPageLine6.Name = "lblPageLine6"
        Me.lblPageLine6.Top = 0.4375!
        Me.lblPageLine6.Visible = False
        Me.lblPageLine6.Width = 6.3125!
        Me.lblPageLine6.X1 = 0!
        Me.lblPageLine6.X2 = 6.3125!
        Me.lblPageLine6.Y1 = 0.4375!
        Me.lblPageLine6.Y2 = 0.4375!
        '
        'lblPageDOCNumber
        '
        Me.lblPageDOCNumber.Height = 0.2!
        Me.lblPageDOCNumber.HyperLink = Nothing
        Me.lblPageDOCNumber.Left = 3.3125!
        Me.lblPageDOCNumber.Name = "lblPageDOCNumber"
        Me.lblPageDOCNumber.Style = "font-size: 9.75pt; font-weight: bold; ddo-char-set: 1"
        Me.lblPageDOCNumber.Text = "DOC #"
        Me.lblPageDOCNumber.Top = 0.4375!
        Me.lblPageDOCNumber.Visible = False
        Me.lblPageDOCNumber.Width = 1.0625!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.lblPrintedByUser})
        Me.PageFooter.Height = 0.4375!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.594!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0625!
        Me.lblSiteName.Width = 3.281!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 6.3125!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 6.3125!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 5.375!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 6.0625!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Text = Nothing
        Me.txtPageCount.Top = 0.0625!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.062!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018 00:00 AM"
        Me.lblPrintDate.Top = 0.062!
        Me.lblPrintDate.Width = 1.532!
        '
        'lblPrintedByUser
        '
        Me.lblPrintedByUser.Height = 0.2!
        Me.lblPrintedByUser.HyperLink = Nothing
        Me.lblPrintedByUser.Left = 0.0625!
        Me.lblPrintedByUser.Name = "lblPrintedByUser"
        Me.lblPrintedByUser.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintedByUser.Text = "Printed By: {USER}"
        Me.lblPrintedByUser.Top = 0.25!
        Me.lblPrintedByUser.Width = 2.0625!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblNameHeader, Me.lblDOCName, Me.lblAddHDR, Me.lblUserHeader, Me.Label11, Me.lblReceiptHeader, Me.Label9, Me.Line2, Me.Line3, Me.lblDoc, Me.lblGroupName})
        Me.GroupHeader1.DataField = "GroupID"
        Me.GroupHeader1.Height = 0.5819445!
        Me.GroupHeader1.KeepTogether = True
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.Gainsboro
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.3125!
        '
        'lblNameHeader
        '
        Me.lblNameHeader.Height = 0.2!
        Me.lblNameHeader.HyperLink = Nothing
        Me.lblNameHeader.Left = 2.0625!
        Me.lblNameHeader.Name = "lblNameHeader"
        Me.lblNameHeader.Style = "font-size: 9.75pt; font-weight: bold; ddo-char-set: 1"
        Me.lblNameHeader.Text = "Name"
        Me.lblNameHeader.Top = 0.375!
        Me.lblNameHeader.Width = 2.3125!
        '
        'lblDOCName
        '
        Me.lblDOCName.Height = 0.2!
        Me.lblDOCName.HyperLink = Nothing
        Me.lblDOCName.Left = 0!
        Me.lblDOCName.Name = "lblDOCName"
        Me.lblDOCName.Style = "font-size: 9.75pt; font-weight: bold; ddo-char-set: 1"
        Me.lblDOCName.Text = "Name"
        Me.lblDOCName.Top = 0.362!
        Me.lblDOCName.Width = 3.25!
        '
        'lblAddHDR
        '
        Me.lblAddHDR.Height = 0.2!
        Me.lblAddHDR.HyperLink = Nothing
        Me.lblAddHDR.Left = 0.8125!
        Me.lblAddHDR.Name = "lblAddHDR"
        Me.lblAddHDR.Style = "font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.lblAddHDR.Text = "Add #"
        Me.lblAddHDR.Top = 0.375!
        Me.lblAddHDR.Width = 0.5!
        '
        'lblUserHeader
        '
        Me.lblUserHeader.Height = 0.2!
        Me.lblUserHeader.HyperLink = Nothing
        Me.lblUserHeader.Left = 4.375!
        Me.lblUserHeader.Name = "lblUserHeader"
        Me.lblUserHeader.Style = "font-size: 9.75pt; font-weight: bold; ddo-char-set: 1"
        Me.lblUserHeader.Text = "User"
        Me.lblUserHeader.Top = 0.375!
        Me.lblUserHeader.Width = 1.0625!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 1.3125!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-size: 9.75pt; font-weight: bold; text-align: center; ddo-char-set: 1"
        Me.Label11.Text = "Type"
        Me.Label11.Top = 0.375!
        Me.Label11.Width = 0.75!
        '
        'lblReceiptHeader
        '
        Me.lblReceiptHeader.Height = 0.2!
        Me.lblReceiptHeader.HyperLink = Nothing
        Me.lblReceiptHeader.Left = 0.25!
        Me.lblReceiptHeader.Name = "lblReceiptHeader"
        Me.lblReceiptHeader.Style = "font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.lblReceiptHeader.Text = "Receipt"
        Me.lblReceiptHeader.Top = 0.375!
        Me.lblReceiptHeader.Width = 0.5625!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 5.4375!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label9.Text = "Amount"
        Me.Label9.Top = 0.375!
        Me.Label9.Width = 0.875!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5625!
        Me.Line2.Width = 6.3125!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 6.3125!
        Me.Line2.Y1 = 0.5625!
        Me.Line2.Y2 = 0.5625!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 6.3125!
        Me.Line3.X1 = 0!
        Me.Line3.X2 = 6.3125!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'lblDoc
        '
        Me.lblDoc.Height = 0.2!
        Me.lblDoc.HyperLink = Nothing
        Me.lblDoc.Left = 3.25!
        Me.lblDoc.Name = "lblDoc"
        Me.lblDoc.Style = "font-size: 9.75pt; font-weight: bold; ddo-char-set: 1"
        Me.lblDoc.Text = "DOC #"
        Me.lblDoc.Top = 0.375!
        Me.lblDoc.Width = 1.0625!
        '
        'lblGroupName
        '
        Me.lblGroupName.Height = 0.2!
        Me.lblGroupName.HyperLink = Nothing
        Me.lblGroupName.Left = 0.7604167!
        Me.lblGroupName.Name = "lblGroupName"
        Me.lblGroupName.Style = "font-size: 12pt; font-weight: bold; text-align: center"
        Me.lblGroupName.Text = "Cleared Deposits"
        Me.lblGroupName.Top = 0!
        Me.lblGroupName.Width = 4.8125!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalCash, Me.lblBeginningBalance, Me.lblTotalAmountSimple, Me.lblBeginningBalanceLabel, Me.lblCheckItemsLabel, Me.lblCashItems, Me.lblTotalItemsLabel, Me.lblTotalItems, Me.lblOtherItems, Me.lblOtherItemsLabel, Me.lblMoneyOrderItems, Me.lblMoneyOrderItemsLabel, Me.lblCheckItems, Me.lblCashItemsLabel, Me.lblTotal100, Me.lblTotal100Label, Me.lblTotal50, Me.lblTotal50Label, Me.lblTotalCashDetail, Me.lblTotal20, Me.lblTotal20Label, Me.lblTotal10, Me.lblTotal10Label, Me.lblTotal5, Me.lblTotal5Label, Me.lblTotal2, Me.lblTotal2Label, Me.lblTotal1, Me.lblTotal1Label, Me.lblSectionTotalLabel, Me.lblTotalOtherLabel, Me.lblTotalMOLabel, Me.lblTotalChecksLabel, Me.lblTotalCashLabel, Me.lblCashDrawerTotalLabel, Me.Line4, Me.lblTotalCoin100, Me.lblTotalCoin100Label, Me.lblTotalCoin50, Me.lblTotalCoin50Label, Me.lblTotalCoinDetail, Me.lblTotalCoin25, Me.lblTotalCoin25Label, Me.lblTotalCoin10, Me.lblTotalCoin10Label, Me.lblTotalCoin5, Me.lblTotalCoin5Label, Me.lblTotalCoin1, Me.lblTotalCoin1Label, Me.lblManual, Me.lblManualLabel, Me.lblTotalChecks, Me.lblTotalMoneyOrders, Me.lblTotalOther, Me.lblTotalAmount, Me.lblCDTotalAmount, Me.lblTotalCashDetailLabel, Me.lblTotalCoinDetailLabel})
        Me.GroupFooter1.Height = 2.052083!
        Me.GroupFooter1.KeepTogether = True
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'lblTotalCash
        '
        Me.lblTotalCash.Height = 0.2!
        Me.lblTotalCash.Left = 5.3125!
        Me.lblTotalCash.Name = "lblTotalCash"
        Me.lblTotalCash.Style = "text-align: right"
        Me.lblTotalCash.Text = "Amount"
        Me.lblTotalCash.Top = 0.125!
        Me.lblTotalCash.Width = 1.0!
        '
        'lblBeginningBalance
        '
        Me.lblBeginningBalance.Height = 0.2!
        Me.lblBeginningBalance.HyperLink = Nothing
        Me.lblBeginningBalance.Left = 5.3125!
        Me.lblBeginningBalance.Name = "lblBeginningBalance"
        Me.lblBeginningBalance.Style = "text-align: right"
        Me.lblBeginningBalance.Text = "Amount"
        Me.lblBeginningBalance.Top = 0.125!
        Me.lblBeginningBalance.Visible = False
        Me.lblBeginningBalance.Width = 1.0!
        '
        'lblTotalAmountSimple
        '
        Me.lblTotalAmountSimple.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalAmountSimple.Height = 0.2!
        Me.lblTotalAmountSimple.HyperLink = Nothing
        Me.lblTotalAmountSimple.Left = 5.3125!
        Me.lblTotalAmountSimple.Name = "lblTotalAmountSimple"
        Me.lblTotalAmountSimple.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lblTotalAmountSimple.Text = "Total"
        Me.lblTotalAmountSimple.Top = 0.125!
        Me.lblTotalAmountSimple.Visible = False
        Me.lblTotalAmountSimple.Width = 1.0!
        '
        'lblBeginningBalanceLabel
        '
        Me.lblBeginningBalanceLabel.Height = 0.2!
        Me.lblBeginningBalanceLabel.HyperLink = Nothing
        Me.lblBeginningBalanceLabel.Left = 4.0!
        Me.lblBeginningBalanceLabel.Name = "lblBeginningBalanceLabel"
        Me.lblBeginningBalanceLabel.Style = ""
        Me.lblBeginningBalanceLabel.Text = "Start Balance:"
        Me.lblBeginningBalanceLabel.Top = 0.125!
        Me.lblBeginningBalanceLabel.Visible = False
        Me.lblBeginningBalanceLabel.Width = 1.3125!
        '
        'lblCheckItemsLabel
        '
        Me.lblCheckItemsLabel.Height = 0.2!
        Me.lblCheckItemsLabel.HyperLink = Nothing
        Me.lblCheckItemsLabel.Left = 1.59375!
        Me.lblCheckItemsLabel.Name = "lblCheckItemsLabel"
        Me.lblCheckItemsLabel.Style = ""
        Me.lblCheckItemsLabel.Text = "Check Items:"
        Me.lblCheckItemsLabel.Top = 0.3125!
        Me.lblCheckItemsLabel.Visible = False
        Me.lblCheckItemsLabel.Width = 1.4375!
        '
        'lblCashItems
        '
        Me.lblCashItems.Height = 0.2!
        Me.lblCashItems.HyperLink = Nothing
        Me.lblCashItems.Left = 3.03125!
        Me.lblCashItems.Name = "lblCashItems"
        Me.lblCashItems.Style = "text-align: right"
        Me.lblCashItems.Text = "Amount"
        Me.lblCashItems.Top = 0.125!
        Me.lblCashItems.Visible = False
        Me.lblCashItems.Width = 0.875!
        '
        'lblTotalItemsLabel
        '
        Me.lblTotalItemsLabel.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalItemsLabel.Height = 0.2!
        Me.lblTotalItemsLabel.HyperLink = Nothing
        Me.lblTotalItemsLabel.Left = 1.59375!
        Me.lblTotalItemsLabel.Name = "lblTotalItemsLabel"
        Me.lblTotalItemsLabel.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lblTotalItemsLabel.Text = "Total Items:"
        Me.lblTotalItemsLabel.Top = 0.9375!
        Me.lblTotalItemsLabel.Visible = False
        Me.lblTotalItemsLabel.Width = 1.4375!
        '
        'lblTotalItems
        '
        Me.lblTotalItems.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalItems.Height = 0.2!
        Me.lblTotalItems.HyperLink = Nothing
        Me.lblTotalItems.Left = 3.03125!
        Me.lblTotalItems.Name = "lblTotalItems"
        Me.lblTotalItems.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lblTotalItems.Text = "Total"
        Me.lblTotalItems.Top = 0.9375!
        Me.lblTotalItems.Visible = False
        Me.lblTotalItems.Width = 0.875!
        '
        'lblOtherItems
        '
        Me.lblOtherItems.Height = 0.2!
        Me.lblOtherItems.HyperLink = Nothing
        Me.lblOtherItems.Left = 3.03125!
        Me.lblOtherItems.Name = "lblOtherItems"
        Me.lblOtherItems.Style = "text-align: right"
        Me.lblOtherItems.Text = "Amount"
        Me.lblOtherItems.Top = 0.6875!
        Me.lblOtherItems.Visible = False
        Me.lblOtherItems.Width = 0.875!
        '
        'lblOtherItemsLabel
        '
        Me.lblOtherItemsLabel.Height = 0.2!
        Me.lblOtherItemsLabel.HyperLink = Nothing
        Me.lblOtherItemsLabel.Left = 1.59375!
        Me.lblOtherItemsLabel.Name = "lblOtherItemsLabel"
        Me.lblOtherItemsLabel.Style = ""
        Me.lblOtherItemsLabel.Text = "Other Items:"
        Me.lblOtherItemsLabel.Top = 0.6875!
        Me.lblOtherItemsLabel.Visible = False
        Me.lblOtherItemsLabel.Width = 1.4375!
        '
        'lblMoneyOrderItems
        '
        Me.lblMoneyOrderItems.Height = 0.2!
        Me.lblMoneyOrderItems.HyperLink = Nothing
        Me.lblMoneyOrderItems.Left = 3.03125!
        Me.lblMoneyOrderItems.Name = "lblMoneyOrderItems"
        Me.lblMoneyOrderItems.Style = "text-align: right"
        Me.lblMoneyOrderItems.Text = "Amount"
        Me.lblMoneyOrderItems.Top = 0.5!
        Me.lblMoneyOrderItems.Visible = False
        Me.lblMoneyOrderItems.Width = 0.875!
        '
        'lblMoneyOrderItemsLabel
        '
        Me.lblMoneyOrderItemsLabel.Height = 0.2!
        Me.lblMoneyOrderItemsLabel.HyperLink = Nothing
        Me.lblMoneyOrderItemsLabel.Left = 1.59375!
        Me.lblMoneyOrderItemsLabel.Name = "lblMoneyOrderItemsLabel"
        Me.lblMoneyOrderItemsLabel.Style = ""
        Me.lblMoneyOrderItemsLabel.Text = "Money Order Items:"
        Me.lblMoneyOrderItemsLabel.Top = 0.5!
        Me.lblMoneyOrderItemsLabel.Visible = False
        Me.lblMoneyOrderItemsLabel.Width = 1.4375!
        '
        'lblCheckItems
        '
        Me.lblCheckItems.Height = 0.2!
        Me.lblCheckItems.HyperLink = Nothing
        Me.lblCheckItems.Left = 3.0315!
        Me.lblCheckItems.Name = "lblCheckItems"
        Me.lblCheckItems.Style = "text-align: right"
        Me.lblCheckItems.Text = "Amount"
        Me.lblCheckItems.Top = 0.314!
        Me.lblCheckItems.Visible = False
        Me.lblCheckItems.Width = 0.875!
        '
        'lblCashItemsLabel
        '
        Me.lblCashItemsLabel.Height = 0.2!
        Me.lblCashItemsLabel.HyperLink = Nothing
        Me.lblCashItemsLabel.Left = 1.59375!
        Me.lblCashItemsLabel.Name = "lblCashItemsLabel"
        Me.lblCashItemsLabel.Style = ""
        Me.lblCashItemsLabel.Text = "Cash Items:"
        Me.lblCashItemsLabel.Top = 0.125!
        Me.lblCashItemsLabel.Visible = False
        Me.lblCashItemsLabel.Width = 1.4375!
        '
        'lblTotal100
        '
        Me.lblTotal100.Height = 0.2!
        Me.lblTotal100.HyperLink = Nothing
        Me.lblTotal100.Left = 1.062!
        Me.lblTotal100.Name = "lblTotal100"
        Me.lblTotal100.Style = "text-align: right"
        Me.lblTotal100.Text = "99999"
        Me.lblTotal100.Top = 1.262!
        Me.lblTotal100.Visible = False
        Me.lblTotal100.Width = 0.4375!
        '
        'lblTotal100Label
        '
        Me.lblTotal100Label.Height = 0.2!
        Me.lblTotal100Label.HyperLink = Nothing
        Me.lblTotal100Label.Left = 0!
        Me.lblTotal100Label.Name = "lblTotal100Label"
        Me.lblTotal100Label.Style = ""
        Me.lblTotal100Label.Text = "Total $100 Bills:"
        Me.lblTotal100Label.Top = 1.262!
        Me.lblTotal100Label.Visible = False
        Me.lblTotal100Label.Width = 1.0625!
        '
        'lblTotal50
        '
        Me.lblTotal50.Height = 0.2!
        Me.lblTotal50.HyperLink = Nothing
        Me.lblTotal50.Left = 1.062!
        Me.lblTotal50.Name = "lblTotal50"
        Me.lblTotal50.Style = "text-align: right"
        Me.lblTotal50.Text = "999"
        Me.lblTotal50.Top = 1.062!
        Me.lblTotal50.Visible = False
        Me.lblTotal50.Width = 0.4375!
        '
        'lblTotal50Label
        '
        Me.lblTotal50Label.Height = 0.2!
        Me.lblTotal50Label.HyperLink = Nothing
        Me.lblTotal50Label.Left = 0!
        Me.lblTotal50Label.Name = "lblTotal50Label"
        Me.lblTotal50Label.Style = ""
        Me.lblTotal50Label.Text = "Total $50 Bills:"
        Me.lblTotal50Label.Top = 1.062!
        Me.lblTotal50Label.Visible = False
        Me.lblTotal50Label.Width = 1.0625!
        '
        'lblTotalCashDetail
        '
        Me.lblTotalCashDetail.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalCashDetail.Height = 0.2!
        Me.lblTotalCashDetail.HyperLink = Nothing
        Me.lblTotalCashDetail.Left = 0.437!
        Me.lblTotalCashDetail.Name = "lblTotalCashDetail"
        Me.lblTotalCashDetail.Style = "font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.lblTotalCashDetail.Text = "Amount"
        Me.lblTotalCashDetail.Top = 1.512!
        Me.lblTotalCashDetail.Visible = False
        Me.lblTotalCashDetail.Width = 1.0625!
        '
        'lblTotal20
        '
        Me.lblTotal20.Height = 0.2!
        Me.lblTotal20.HyperLink = Nothing
        Me.lblTotal20.Left = 1.062!
        Me.lblTotal20.Name = "lblTotal20"
        Me.lblTotal20.Style = "text-align: right"
        Me.lblTotal20.Text = "999"
        Me.lblTotal20.Top = 0.8750001!
        Me.lblTotal20.Visible = False
        Me.lblTotal20.Width = 0.4375!
        '
        'lblTotal20Label
        '
        Me.lblTotal20Label.Height = 0.2!
        Me.lblTotal20Label.HyperLink = Nothing
        Me.lblTotal20Label.Left = 0!
        Me.lblTotal20Label.Name = "lblTotal20Label"
        Me.lblTotal20Label.Style = ""
        Me.lblTotal20Label.Text = "Total $20 Bills:"
        Me.lblTotal20Label.Top = 0.8750001!
        Me.lblTotal20Label.Visible = False
        Me.lblTotal20Label.Width = 1.0625!
        '
        'lblTotal10
        '
        Me.lblTotal10.Height = 0.2!
        Me.lblTotal10.HyperLink = Nothing
        Me.lblTotal10.Left = 1.062!
        Me.lblTotal10.Name = "lblTotal10"
        Me.lblTotal10.Style = "text-align: right"
        Me.lblTotal10.Text = "999"
        Me.lblTotal10.Top = 0.687!
        Me.lblTotal10.Visible = False
        Me.lblTotal10.Width = 0.4375!
        '
        'lblTotal10Label
        '
        Me.lblTotal10Label.Height = 0.2!
        Me.lblTotal10Label.HyperLink = Nothing
        Me.lblTotal10Label.Left = 0!
        Me.lblTotal10Label.Name = "lblTotal10Label"
        Me.lblTotal10Label.Style = ""
        Me.lblTotal10Label.Text = "Total $10 Bills:"
        Me.lblTotal10Label.Top = 0.687!
        Me.lblTotal10Label.Visible = False
        Me.lblTotal10Label.Width = 1.0625!
        '
        'lblTotal5
        '
        Me.lblTotal5.Height = 0.2!
        Me.lblTotal5.HyperLink = Nothing
        Me.lblTotal5.Left = 1.062!
        Me.lblTotal5.Name = "lblTotal5"
        Me.lblTotal5.Style = "text-align: right"
        Me.lblTotal5.Text = "999"
        Me.lblTotal5.Top = 0.5!
        Me.lblTotal5.Visible = False
        Me.lblTotal5.Width = 0.4375!
        '
        'lblTotal5Label
        '
        Me.lblTotal5Label.Height = 0.2!
        Me.lblTotal5Label.HyperLink = Nothing
        Me.lblTotal5Label.Left = 0!
        Me.lblTotal5Label.Name = "lblTotal5Label"
        Me.lblTotal5Label.Style = ""
        Me.lblTotal5Label.Text = "Total $5 Bills:"
        Me.lblTotal5Label.Top = 0.5!
        Me.lblTotal5Label.Visible = False
        Me.lblTotal5Label.Width = 1.0625!
        '
        'lblTotal2
        '
        Me.lblTotal2.Height = 0.2!
        Me.lblTotal2.HyperLink = Nothing
        Me.lblTotal2.Left = 1.062!
        Me.lblTotal2.Name = "lblTotal2"
        Me.lblTotal2.Style = "text-align: right"
        Me.lblTotal2.Text = "999"
        Me.lblTotal2.Top = 0.312!
        Me.lblTotal2.Visible = False
        Me.lblTotal2.Width = 0.4375!
        '
        'lblTotal2Label
        '
        Me.lblTotal2Label.Height = 0.2!
        Me.lblTotal2Label.HyperLink = Nothing
        Me.lblTotal2Label.Left = 0!
        Me.lblTotal2Label.Name = "lblTotal2Label"
        Me.lblTotal2Label.Style = ""
        Me.lblTotal2Label.Text = "Total $2 Bills:"
        Me.lblTotal2Label.Top = 0.312!
        Me.lblTotal2Label.Visible = False
        Me.lblTotal2Label.Width = 1.0625!
        '
        'lblTotal1
        '
        Me.lblTotal1.Height = 0.2!
        Me.lblTotal1.HyperLink = Nothing
        Me.lblTotal1.Left = 1.0625!
        Me.lblTotal1.Name = "lblTotal1"
        Me.lblTotal1.Style = "text-align: right"
        Me.lblTotal1.Text = "999"
        Me.lblTotal1.Top = 0.125!
        Me.lblTotal1.Visible = False
        Me.lblTotal1.Width = 0.4375!
        '
        'lblTotal1Label
        '
        Me.lblTotal1Label.Height = 0.2!
        Me.lblTotal1Label.HyperLink = Nothing
        Me.lblTotal1Label.Left = 0!
        Me.lblTotal1Label.Name = "lblTotal1Label"
        Me.lblTotal1Label.Style = ""
        Me.lblTotal1Label.Text = "Total $1 Bills:"
        Me.lblTotal1Label.Top = 0.125!
        Me.lblTotal1Label.Visible = False
        Me.lblTotal1Label.Width = 1.0625!
        '
        'lblSectionTotalLabel
        '
        Me.lblSectionTotalLabel.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblSectionTotalLabel.Height = 0.2!
        Me.lblSectionTotalLabel.HyperLink = Nothing
        Me.lblSectionTotalLabel.Left = 4.0!
        Me.lblSectionTotalLabel.Name = "lblSectionTotalLabel"
        Me.lblSectionTotalLabel.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lblSectionTotalLabel.Text = "Cash Drawer Total:"
        Me.lblSectionTotalLabel.Top = 1.125!
        Me.lblSectionTotalLabel.Width = 1.3125!
        '
        'lblTotalOtherLabel
        '
        Me.lblTotalOtherLabel.Height = 0.2!
        Me.lblTotalOtherLabel.HyperLink = Nothing
        Me.lblTotalOtherLabel.Left = 4.0!
        Me.lblTotalOtherLabel.Name = "lblTotalOtherLabel"
        Me.lblTotalOtherLabel.Style = ""
        Me.lblTotalOtherLabel.Text = "Total Other:"
        Me.lblTotalOtherLabel.Top = 0.875!
        Me.lblTotalOtherLabel.Width = 1.3125!
        '
        'lblTotalMOLabel
        '
        Me.lblTotalMOLabel.Height = 0.2!
        Me.lblTotalMOLabel.HyperLink = Nothing
        Me.lblTotalMOLabel.Left = 4.0!
        Me.lblTotalMOLabel.Name = "lblTotalMOLabel"
        Me.lblTotalMOLabel.Style = ""
        Me.lblTotalMOLabel.Text = "Total Money Orders:"
        Me.lblTotalMOLabel.Top = 0.625!
        Me.lblTotalMOLabel.Width = 1.3125!
        '
        'lblTotalChecksLabel
        '
        Me.lblTotalChecksLabel.Height = 0.2!
        Me.lblTotalChecksLabel.HyperLink = Nothing
        Me.lblTotalChecksLabel.Left = 4.0!
        Me.lblTotalChecksLabel.Name = "lblTotalChecksLabel"
        Me.lblTotalChecksLabel.Style = ""
        Me.lblTotalChecksLabel.Text = "Total Checks:"
        Me.lblTotalChecksLabel.Top = 0.375!
        Me.lblTotalChecksLabel.Width = 1.3125!
        '
        'lblTotalCashLabel
        '
        Me.lblTotalCashLabel.Height = 0.2!
        Me.lblTotalCashLabel.HyperLink = Nothing
        Me.lblTotalCashLabel.Left = 4.0!
        Me.lblTotalCashLabel.Name = "lblTotalCashLabel"
        Me.lblTotalCashLabel.Style = ""
        Me.lblTotalCashLabel.Text = "Total Cash:"
        Me.lblTotalCashLabel.Top = 0.125!
        Me.lblTotalCashLabel.Width = 1.3125!
        '
        'lblCashDrawerTotalLabel
        '
        Me.lblCashDrawerTotalLabel.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCashDrawerTotalLabel.Height = 0.2!
        Me.lblCashDrawerTotalLabel.HyperLink = Nothing
        Me.lblCashDrawerTotalLabel.Left = 4.0!
        Me.lblCashDrawerTotalLabel.Name = "lblCashDrawerTotalLabel"
        Me.lblCashDrawerTotalLabel.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lblCashDrawerTotalLabel.Text = "Cash Drawer Total:"
        Me.lblCashDrawerTotalLabel.Top = 1.375!
        Me.lblCashDrawerTotalLabel.Visible = False
        Me.lblCashDrawerTotalLabel.Width = 1.3125!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 0!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.0625!
        Me.Line4.Width = 6.3125!
        Me.Line4.X1 = 0!
        Me.Line4.X2 = 6.3125!
        Me.Line4.Y1 = 0.0625!
        Me.Line4.Y2 = 0.0625!
        '
        'lblTotalCoin100
        '
        Me.lblTotalCoin100.Height = 0.2!
        Me.lblTotalCoin100.HyperLink = Nothing
        Me.lblTotalCoin100.Left = 3.0625!
        Me.lblTotalCoin100.Name = "lblTotalCoin100"
        Me.lblTotalCoin100.Style = "text-align: right"
        Me.lblTotalCoin100.Text = "999"
        Me.lblTotalCoin100.Top = 1.0625!
        Me.lblTotalCoin100.Visible = False
        Me.lblTotalCoin100.Width = 0.4375!
        '
        'lblTotalCoin100Label
        '
        Me.lblTotalCoin100Label.Height = 0.2!
        Me.lblTotalCoin100Label.HyperLink = Nothing
        Me.lblTotalCoin100Label.Left = 2.0!
        Me.lblTotalCoin100Label.Name = "lblTotalCoin100Label"
        Me.lblTotalCoin100Label.Style = ""
        Me.lblTotalCoin100Label.Text = "Total $1 Coins"
        Me.lblTotalCoin100Label.Top = 1.0625!
        Me.lblTotalCoin100Label.Visible = False
        Me.lblTotalCoin100Label.Width = 1.0625!
        '
        'lblTotalCoin50
        '
        Me.lblTotalCoin50.Height = 0.2!
        Me.lblTotalCoin50.HyperLink = Nothing
        Me.lblTotalCoin50.Left = 3.0625!
        Me.lblTotalCoin50.Name = "lblTotalCoin50"
        Me.lblTotalCoin50.Style = "text-align: right"
        Me.lblTotalCoin50.Text = "999"
        Me.lblTotalCoin50.Top = 0.875!
        Me.lblTotalCoin50.Visible = False
        Me.lblTotalCoin50.Width = 0.4375!
        '
        'lblTotalCoin50Label
        '
        Me.lblTotalCoin50Label.Height = 0.2!
        Me.lblTotalCoin50Label.HyperLink = Nothing
        Me.lblTotalCoin50Label.Left = 2.0!
        Me.lblTotalCoin50Label.Name = "lblTotalCoin50Label"
        Me.lblTotalCoin50Label.Style = ""
        Me.lblTotalCoin50Label.Text = "Total .50c Coins"
        Me.lblTotalCoin50Label.Top = 0.875!
        Me.lblTotalCoin50Label.Visible = False
        Me.lblTotalCoin50Label.Width = 1.0625!
        '
        'lblTotalCoinDetail
        '
        Me.lblTotalCoinDetail.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalCoinDetail.Height = 0.2!
        Me.lblTotalCoinDetail.HyperLink = Nothing
        Me.lblTotalCoinDetail.Left = 2.4375!
        Me.lblTotalCoinDetail.Name = "lblTotalCoinDetail"
        Me.lblTotalCoinDetail.Style = "font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.lblTotalCoinDetail.Text = "Amount"
        Me.lblTotalCoinDetail.Top = 1.3125!
        Me.lblTotalCoinDetail.Visible = False
        Me.lblTotalCoinDetail.Width = 1.0625!
        '
        'lblTotalCoin25
        '
        Me.lblTotalCoin25.Height = 0.2!
        Me.lblTotalCoin25.HyperLink = Nothing
        Me.lblTotalCoin25.Left = 3.0625!
        Me.lblTotalCoin25.Name = "lblTotalCoin25"
        Me.lblTotalCoin25.Style = "text-align: right"
        Me.lblTotalCoin25.Text = "999"
        Me.lblTotalCoin25.Top = 0.6875!
        Me.lblTotalCoin25.Visible = False
        Me.lblTotalCoin25.Width = 0.4375!
        '
        'lblTotalCoin25Label
        '
        Me.lblTotalCoin25Label.Height = 0.2!
        Me.lblTotalCoin25Label.HyperLink = Nothing
        Me.lblTotalCoin25Label.Left = 2.0!
        Me.lblTotalCoin25Label.Name = "lblTotalCoin25Label"
        Me.lblTotalCoin25Label.Style = ""
        Me.lblTotalCoin25Label.Text = "Total Quarters"
        Me.lblTotalCoin25Label.Top = 0.6875!
        Me.lblTotalCoin25Label.Visible = False
        Me.lblTotalCoin25Label.Width = 1.0625!
        '
        'lblTotalCoin10
        '
        Me.lblTotalCoin10.Height = 0.2!
        Me.lblTotalCoin10.HyperLink = Nothing
        Me.lblTotalCoin10.Left = 3.0625!
        Me.lblTotalCoin10.Name = "lblTotalCoin10"
        Me.lblTotalCoin10.Style = "text-align: right"
        Me.lblTotalCoin10.Text = "999"
        Me.lblTotalCoin10.Top = 0.5!
        Me.lblTotalCoin10.Visible = False
        Me.lblTotalCoin10.Width = 0.4375!
        '
        'lblTotalCoin10Label
        '
        Me.lblTotalCoin10Label.Height = 0.2!
        Me.lblTotalCoin10Label.HyperLink = Nothing
        Me.lblTotalCoin10Label.Left = 2.0!
        Me.lblTotalCoin10Label.Name = "lblTotalCoin10Label"
        Me.lblTotalCoin10Label.Style = ""
        Me.lblTotalCoin10Label.Text = "Total Dimes"
        Me.lblTotalCoin10Label.Top = 0.5!
        Me.lblTotalCoin10Label.Visible = False
        Me.lblTotalCoin10Label.Width = 1.0625!
        '
        'lblTotalCoin5
        '
        Me.lblTotalCoin5.Height = 0.2!
        Me.lblTotalCoin5.HyperLink = Nothing
        Me.lblTotalCoin5.Left = 3.0625!
        Me.lblTotalCoin5.Name = "lblTotalCoin5"
        Me.lblTotalCoin5.Style = "text-align: right"
        Me.lblTotalCoin5.Text = "999"
        Me.lblTotalCoin5.Top = 0.3125!
        Me.lblTotalCoin5.Visible = False
        Me.lblTotalCoin5.Width = 0.4375!
        '
        'lblTotalCoin5Label
        '
        Me.lblTotalCoin5Label.Height = 0.2!
        Me.lblTotalCoin5Label.HyperLink = Nothing
        Me.lblTotalCoin5Label.Left = 2.0!
        Me.lblTotalCoin5Label.Name = "lblTotalCoin5Label"
        Me.lblTotalCoin5Label.Style = ""
        Me.lblTotalCoin5Label.Text = "Total Nickels"
        Me.lblTotalCoin5Label.Top = 0.3125!
        Me.lblTotalCoin5Label.Visible = False
        Me.lblTotalCoin5Label.Width = 1.0625!
        '
        'lblTotalCoin1
        '
        Me.lblTotalCoin1.Height = 0.2!
        Me.lblTotalCoin1.HyperLink = Nothing
        Me.lblTotalCoin1.Left = 3.0625!
        Me.lblTotalCoin1.Name = "lblTotalCoin1"
        Me.lblTotalCoin1.Style = "text-align: right"
        Me.lblTotalCoin1.Text = "999"
        Me.lblTotalCoin1.Top = 0.125!
        Me.lblTotalCoin1.Visible = False
        Me.lblTotalCoin1.Width = 0.4375!
        '
        'lblTotalCoin1Label
        '
        Me.lblTotalCoin1Label.Height = 0.2!
        Me.lblTotalCoin1Label.HyperLink = Nothing
        Me.lblTotalCoin1Label.Left = 2.0!
        Me.lblTotalCoin1Label.Name = "lblTotalCoin1Label"
        Me.lblTotalCoin1Label.Style = ""
        Me.lblTotalCoin1Label.Text = "Total Pennies"
        Me.lblTotalCoin1Label.Top = 0.125!
        Me.lblTotalCoin1Label.Visible = False
        Me.lblTotalCoin1Label.Width = 1.0625!
        '
        'lblManual
        '
        Me.lblManual.Height = 0.2!
        Me.lblManual.HyperLink = Nothing
        Me.lblManual.Left = 0.688!
        Me.lblManual.Name = "lblManual"
        Me.lblManual.Style = "font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.lblManual.Text = "$999,999.99"
        Me.lblManual.Top = 1.83!
        Me.lblManual.Visible = False
        Me.lblManual.Width = 0.8125!
        '
        'lblManualLabel
        '
        Me.lblManualLabel.Height = 0.2!
        Me.lblManualLabel.HyperLink = Nothing
        Me.lblManualLabel.Left = 0!
        Me.lblManualLabel.Name = "lblManualLabel"
        Me.lblManualLabel.Style = "font-weight: bold; ddo-char-set: 1"
        Me.lblManualLabel.Text = "Misc Entry:"
        Me.lblManualLabel.Top = 1.83!
        Me.lblManualLabel.Visible = False
        Me.lblManualLabel.Width = 0.8125!
        '
        'lblTotalChecks
        '
        Me.lblTotalChecks.Height = 0.2!
        Me.lblTotalChecks.Left = 5.3125!
        Me.lblTotalChecks.Name = "lblTotalChecks"
        Me.lblTotalChecks.Style = "text-align: right"
        Me.lblTotalChecks.Text = "Amount"
        Me.lblTotalChecks.Top = 0.375!
        Me.lblTotalChecks.Width = 1.0!
        '
        'lblTotalMoneyOrders
        '
        Me.lblTotalMoneyOrders.Height = 0.2!
        Me.lblTotalMoneyOrders.Left = 5.3125!
        Me.lblTotalMoneyOrders.Name = "lblTotalMoneyOrders"
        Me.lblTotalMoneyOrders.Style = "text-align: right"
        Me.lblTotalMoneyOrders.Text = "Amount"
        Me.lblTotalMoneyOrders.Top = 0.625!
        Me.lblTotalMoneyOrders.Width = 1.0!
        '
        'lblTotalOther
        '
        Me.lblTotalOther.Height = 0.2!
        Me.lblTotalOther.Left = 5.3125!
        Me.lblTotalOther.Name = "lblTotalOther"
        Me.lblTotalOther.Style = "text-align: right"
        Me.lblTotalOther.Text = "Amount"
        Me.lblTotalOther.Top = 0.875!
        Me.lblTotalOther.Width = 1.0!
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.Left = 5.3125!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 1.125!
        Me.lblTotalAmount.Width = 1.0!
        '
        'lblCDTotalAmount
        '
        Me.lblCDTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCDTotalAmount.Height = 0.2!
        Me.lblCDTotalAmount.Left = 5.3125!
        Me.lblCDTotalAmount.Name = "lblCDTotalAmount"
        Me.lblCDTotalAmount.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lblCDTotalAmount.Text = "Total"
        Me.lblCDTotalAmount.Top = 1.375!
        Me.lblCDTotalAmount.Width = 1.0!
        '
        'lblTotalCashDetailLabel
        '
        Me.lblTotalCashDetailLabel.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalCashDetailLabel.Height = 0.2!
        Me.lblTotalCashDetailLabel.HyperLink = Nothing
        Me.lblTotalCashDetailLabel.Left = 0!
        Me.lblTotalCashDetailLabel.Name = "lblTotalCashDetailLabel"
        Me.lblTotalCashDetailLabel.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lblTotalCashDetailLabel.Text = "Total:"
        Me.lblTotalCashDetailLabel.Top = 1.512!
        Me.lblTotalCashDetailLabel.Visible = False
        Me.lblTotalCashDetailLabel.Width = 0.4375!
        '
        'lblTotalCoinDetailLabel
        '
        Me.lblTotalCoinDetailLabel.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalCoinDetailLabel.Height = 0.2!
        Me.lblTotalCoinDetailLabel.HyperLink = Nothing
        Me.lblTotalCoinDetailLabel.Left = 2.0!
        Me.lblTotalCoinDetailLabel.Name = "lblTotalCoinDetailLabel"
        Me.lblTotalCoinDetailLabel.Style = "font-size: 9.75pt; font-weight: bold"
        Me.lblTotalCoinDetailLabel.Text = "Total:"
        Me.lblTotalCoinDetailLabel.Top = 1.3125!
        Me.lblTotalCoinDetailLabel.Visible = False
        Me.lblTotalCoinDetailLabel.Width = 0.4375!
        '
        'rptCashDrawer
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.322917!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-siz" &
            "e: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-siz" &
            "e: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtDOCName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDOC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt100Bills, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl100Bills, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt50Bills, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl50Bills, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt20Bills, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl20Bills, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt10Bills, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl10Bills, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt5Bills, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl5Bills, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt2Bills, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl2Bills, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt1Bills, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl1Bills, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt100Coin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl100Coin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt50Coin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl50Coin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt25Coin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl25Coin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt10Coin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl10Coin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt5Coin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl5Coin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt1Coin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl1Coin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageDOCName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageDOCNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintedByUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNameHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDOCName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAddHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceiptHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBeginningBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmountSimple, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBeginningBalanceLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCheckItemsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCashItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalItemsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOtherItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOtherItemsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMoneyOrderItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMoneyOrderItemsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCheckItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCashItemsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal100, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal100Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal50Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCashDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal20Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal10Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal5Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal2Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal1Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSectionTotalLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalOtherLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalMOLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalChecksLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCashLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCashDrawerTotalLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCoin100, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCoin100Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCoin50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCoin50Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCoinDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCoin25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCoin25Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCoin10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCoin10Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCoin5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCoin5Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCoin1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCoin1Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblManual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblManualLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalChecks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalMoneyOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalOther, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCDTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCashDetailLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalCoinDetailLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
