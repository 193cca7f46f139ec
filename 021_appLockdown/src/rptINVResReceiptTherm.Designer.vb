Partial Class rptINVResReceiptTherm
    
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProductHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblLocation As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReference As GrapeCity.ActiveReports.SectionReportModel.Label
    Private barOrderIdentifier As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private lblQtyHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPickedHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtProduct As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblExtendedPrice As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblShipAsterisk As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtLineMessage As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPicked As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalLBL As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBalanceAfter As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblStartBalanceLBL As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBalanceBefore As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblEndBalanceLBL As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSeparateShip As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label39 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label40 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubtotalLBL As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubtotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTaxLBL As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotal1LBL As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotal1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lineTotal As GrapeCity.ActiveReports.SectionReportModel.Line
    Private txtAuthorize As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDisclaimer As GrapeCity.ActiveReports.SectionReportModel.TextBox


    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVResReceiptTherm))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblProductHDR = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.lblLocation = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblReference = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.barOrderIdentifier = New GrapeCity.ActiveReports.SectionReportModel.Barcode
        Me.lblQtyHDR = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblPickedHDR = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.txtProduct = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.lblQty = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblExtendedPrice = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblShipAsterisk = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.txtLineMessage = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblPicked = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTotalLBL = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblBalanceAfter = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblStartBalanceLBL = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblBalanceBefore = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblEndBalanceLBL = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblSeparateShip = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTotalQty = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label40 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblSubtotalLBL = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblSubtotal = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTaxLBL = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTax = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTotal1LBL = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTotal1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lineTotal = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.txtAuthorize = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtDisclaimer = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProductHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQtyHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPickedHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExtendedPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShipAsterisk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLineMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPicked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalLBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalanceAfter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStartBalanceLBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalanceBefore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEndBalanceLBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSeparateShip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubtotalLBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubtotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxLBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal1LBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAuthorize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtProduct, Me.lblQty, Me.lblExtendedPrice, Me.lblShipAsterisk, Me.txtLineMessage, Me.Line4, Me.lblCode, Me.lblPicked})
        Me.Detail.Height = 0.6979167!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label22})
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
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblProductHDR, Me.Line2, Me.lblSiteName, Me.lblDate, Me.lblName, Me.Line3, Me.lblLocation, Me.lblReference, Me.barOrderIdentifier, Me.lblQtyHDR, Me.Label11, Me.lblPickedHDR, Me.Label6})
        Me.GroupHeader1.DataField = "DateFinalized"
        Me.GroupHeader1.Height = 1.833333!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotal, Me.lblTotalLBL, Me.lblBalanceAfter, Me.lblStartBalanceLBL, Me.lblBalanceBefore, Me.lblEndBalanceLBL, Me.lblSeparateShip, Me.Label23, Me.Label24, Me.Label39, Me.lblTotalQty, Me.Label40, Me.lblSubtotalLBL, Me.lblSubtotal, Me.lblTaxLBL, Me.lblTax, Me.lblTotal1LBL, Me.lblTotal1, Me.lineTotal, Me.txtAuthorize, Me.txtDisclaimer})
        Me.GroupFooter1.Height = 3.354167!
        Me.GroupFooter1.KeepTogether = True
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
        '
        'Label22
        '
        Me.Label22.Height = 0.3125!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 0.0!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "font-size: 9.75pt; text-align: left; white-space: nowrap"
        Me.Label22.Text = "No Resident Receipts for this Invoice"
        Me.Label22.Top = 0.125!
        Me.Label22.Width = 2.4375!
        '
        'lblProductHDR
        '
        Me.lblProductHDR.Height = 0.2!
        Me.lblProductHDR.HyperLink = Nothing
        Me.lblProductHDR.Left = 0.563!
        Me.lblProductHDR.Name = "lblProductHDR"
        Me.lblProductHDR.Style = "font-size: 9pt"
        Me.lblProductHDR.Text = "Product"
        Me.lblProductHDR.Top = 1.609625!
        Me.lblProductHDR.Width = 0.75!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.78125!
        Me.Line2.Width = 2.646!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 2.646!
        Me.Line2.Y1 = 1.78125!
        Me.Line2.Y2 = 1.78125!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.25!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 0.015625!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: left; white-space: nowrap"
        Me.lblSiteName.Text = "COUNTY JAIL"
        Me.lblSiteName.Top = 1.28125!
        Me.lblSiteName.Width = 1.09375!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.25!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 1.109375!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "font-size: 8.25pt; text-align: center; white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 1.28125!
        Me.lblDate.Width = 0.5249999!
        '
        'lblName
        '
        Me.lblName.Height = 0.3125!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 0.015625!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "font-size: 9.75pt; text-align: left; white-space: nowrap"
        Me.lblName.Text = "Inmate, John Doe"
        Me.lblName.Top = 0.71875!
        Me.lblName.Width = 2.609375!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.59375!
        Me.Line3.Width = 2.646!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 2.646!
        Me.Line3.Y1 = 1.59375!
        Me.Line3.Y2 = 1.59375!
        '
        'lblLocation
        '
        Me.lblLocation.Height = 0.25!
        Me.lblLocation.HyperLink = Nothing
        Me.lblLocation.Left = 0.015625!
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Style = "font-size: 8.25pt; text-align: left; white-space: nowrap"
        Me.lblLocation.Text = "Location: UNIT 1 POD A CELL 3"
        Me.lblLocation.Top = 1.03125!
        Me.lblLocation.Width = 2.609375!
        '
        'lblReference
        '
        Me.lblReference.Height = 0.25!
        Me.lblReference.HyperLink = Nothing
        Me.lblReference.Left = 1.640625!
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Style = "font-size: 8.25pt; text-align: right; white-space: nowrap"
        Me.lblReference.Text = "Reference"
        Me.lblReference.Top = 1.28125!
        Me.lblReference.Width = 0.984375!
        '
        'barOrderIdentifier
        '
        Me.barOrderIdentifier.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.barOrderIdentifier.Height = 0.625!
        Me.barOrderIdentifier.Left = 0.0!
        Me.barOrderIdentifier.Name = "barOrderIdentifier"
        Me.barOrderIdentifier.Text = "12345123456789123456"
        Me.barOrderIdentifier.Top = 0.0625!
        Me.barOrderIdentifier.Width = 2.375!
        '
        'lblQtyHDR
        '
        Me.lblQtyHDR.Height = 0.2!
        Me.lblQtyHDR.HyperLink = Nothing
        Me.lblQtyHDR.Left = 0.3125!
        Me.lblQtyHDR.Name = "lblQtyHDR"
        Me.lblQtyHDR.Style = "font-size: 9pt; text-align: center"
        Me.lblQtyHDR.Text = "Qty"
        Me.lblQtyHDR.Top = 1.609375!
        Me.lblQtyHDR.Width = 0.25!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 1.8125!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-size: 9pt; text-align: right"
        Me.Label11.Text = "Price"
        Me.Label11.Top = 1.609375!
        Me.Label11.Width = 0.4375!
        '
        'lblPickedHDR
        '
        Me.lblPickedHDR.Height = 0.2!
        Me.lblPickedHDR.HyperLink = Nothing
        Me.lblPickedHDR.Left = 2.25!
        Me.lblPickedHDR.Name = "lblPickedHDR"
        Me.lblPickedHDR.Style = "font-size: 8.25pt; text-align: center"
        Me.lblPickedHDR.Text = "Pick"
        Me.lblPickedHDR.Top = 1.609625!
        Me.lblPickedHDR.Width = 0.38!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = -0.03125!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-size: 9pt; text-align: center"
        Me.Label6.Text = "Code"
        Me.Label6.Top = 1.609375!
        Me.Label6.Width = 0.375!
        '
        'txtProduct
        '
        Me.txtProduct.Height = 0.25!
        Me.txtProduct.Left = 0.5625!
        Me.txtProduct.Name = "txtProduct"
        Me.txtProduct.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; white-space: inhe" & _
            "rit; ddo-char-set: 0"
        Me.txtProduct.Text = "Description (Spanish)"
        Me.txtProduct.Top = 0.0625!
        Me.txtProduct.Width = 1.25!
        '
        'lblQty
        '
        Me.lblQty.Height = 0.25!
        Me.lblQty.HyperLink = Nothing
        Me.lblQty.Left = 0.3125!
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Style = "font-size: 8.25pt; text-align: center; vertical-align: middle; white-space: nowra" & _
            "p"
        Me.lblQty.Text = "Qty"
        Me.lblQty.Top = 0.0625!
        Me.lblQty.Width = 0.25!
        '
        'lblExtendedPrice
        '
        Me.lblExtendedPrice.Height = 0.25!
        Me.lblExtendedPrice.HyperLink = Nothing
        Me.lblExtendedPrice.Left = 1.8125!
        Me.lblExtendedPrice.Name = "lblExtendedPrice"
        Me.lblExtendedPrice.Style = "font-size: 10pt; text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblExtendedPrice.Text = "999.99"
        Me.lblExtendedPrice.Top = 0.0625!
        Me.lblExtendedPrice.Width = 0.4375!
        '
        'lblShipAsterisk
        '
        Me.lblShipAsterisk.Height = 0.25!
        Me.lblShipAsterisk.HyperLink = Nothing
        Me.lblShipAsterisk.Left = 2.25!
        Me.lblShipAsterisk.Name = "lblShipAsterisk"
        Me.lblShipAsterisk.Style = "font-size: 11.25pt; font-weight: bold; text-align: center; vertical-align: middle" & _
            "; white-space: nowrap"
        Me.lblShipAsterisk.Text = "*"
        Me.lblShipAsterisk.Top = 0.0625!
        Me.lblShipAsterisk.Visible = False
        Me.lblShipAsterisk.Width = 0.1770834!
        '
        'txtLineMessage
        '
        Me.txtLineMessage.CanShrink = True
        Me.txtLineMessage.Height = 0.1875!
        Me.txtLineMessage.Left = 0.0!
        Me.txtLineMessage.Name = "txtLineMessage"
        Me.txtLineMessage.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle" & _
            "; white-space: inherit; ddo-char-set: 0"
        Me.txtLineMessage.Text = "Line Message"
        Me.txtLineMessage.Top = 0.375!
        Me.txtLineMessage.Width = 2.0625!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.625!
        Me.Line4.Width = 2.646!
        Me.Line4.X1 = 0.0!
        Me.Line4.X2 = 2.646!
        Me.Line4.Y1 = 0.625!
        Me.Line4.Y2 = 0.625!
        '
        'lblCode
        '
        Me.lblCode.Height = 0.25!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.0!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "font-size: 8.25pt; font-weight: normal; text-align: center; vertical-align: middl" & _
            "e; white-space: nowrap; ddo-char-set: 0"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 0.0625!
        Me.lblCode.Width = 0.375!
        '
        'lblPicked
        '
        Me.lblPicked.Height = 0.263!
        Me.lblPicked.HyperLink = Nothing
        Me.lblPicked.Left = 2.25!
        Me.lblPicked.Name = "lblPicked"
        Me.lblPicked.Style = "text-align: center; vertical-align: bottom"
        Me.lblPicked.Text = ""
        Me.lblPicked.Top = 0.0625!
        Me.lblPicked.Width = 0.38!
        '
        'lblTotal
        '
        Me.lblTotal.Height = 0.2!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 1.1875!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Style = "font-size: 8.25pt; text-align: right; white-space: nowrap"
        Me.lblTotal.Text = "Total"
        Me.lblTotal.Top = 1.3125!
        Me.lblTotal.Width = 0.75!
        '
        'lblTotalLBL
        '
        Me.lblTotalLBL.Height = 0.1875!
        Me.lblTotalLBL.HyperLink = Nothing
        Me.lblTotalLBL.Left = 0.0625!
        Me.lblTotalLBL.Name = "lblTotalLBL"
        Me.lblTotalLBL.Style = "font-size: 8.25pt; text-align: right"
        Me.lblTotalLBL.Text = "Total Purchase:"
        Me.lblTotalLBL.Top = 1.3125!
        Me.lblTotalLBL.Width = 0.9375!
        '
        'lblBalanceAfter
        '
        Me.lblBalanceAfter.Height = 0.2!
        Me.lblBalanceAfter.HyperLink = Nothing
        Me.lblBalanceAfter.Left = 1.1875!
        Me.lblBalanceAfter.Name = "lblBalanceAfter"
        Me.lblBalanceAfter.Style = "font-size: 8.25pt; text-align: right; white-space: nowrap"
        Me.lblBalanceAfter.Text = "BalAfter"
        Me.lblBalanceAfter.Top = 1.5!
        Me.lblBalanceAfter.Width = 0.75!
        '
        'lblStartBalanceLBL
        '
        Me.lblStartBalanceLBL.Height = 0.2!
        Me.lblStartBalanceLBL.HyperLink = Nothing
        Me.lblStartBalanceLBL.Left = 0.0625!
        Me.lblStartBalanceLBL.Name = "lblStartBalanceLBL"
        Me.lblStartBalanceLBL.Style = "font-size: 8.25pt; text-align: right; white-space: nowrap"
        Me.lblStartBalanceLBL.Text = "Start Balance:"
        Me.lblStartBalanceLBL.Top = 1.125!
        Me.lblStartBalanceLBL.Width = 0.9375!
        '
        'lblBalanceBefore
        '
        Me.lblBalanceBefore.Height = 0.2!
        Me.lblBalanceBefore.HyperLink = Nothing
        Me.lblBalanceBefore.Left = 1.1875!
        Me.lblBalanceBefore.Name = "lblBalanceBefore"
        Me.lblBalanceBefore.Style = "font-size: 8.25pt; text-align: right; white-space: nowrap"
        Me.lblBalanceBefore.Text = "BalAfter"
        Me.lblBalanceBefore.Top = 1.125!
        Me.lblBalanceBefore.Width = 0.75!
        '
        'lblEndBalanceLBL
        '
        Me.lblEndBalanceLBL.Height = 0.2!
        Me.lblEndBalanceLBL.HyperLink = Nothing
        Me.lblEndBalanceLBL.Left = 0.0625!
        Me.lblEndBalanceLBL.Name = "lblEndBalanceLBL"
        Me.lblEndBalanceLBL.Style = "font-size: 8.25pt; text-align: right; white-space: nowrap"
        Me.lblEndBalanceLBL.Text = "End Balance:"
        Me.lblEndBalanceLBL.Top = 1.5!
        Me.lblEndBalanceLBL.Width = 0.9375!
        '
        'lblSeparateShip
        '
        Me.lblSeparateShip.Height = 0.2!
        Me.lblSeparateShip.HyperLink = Nothing
        Me.lblSeparateShip.Left = 0.125!
        Me.lblSeparateShip.Name = "lblSeparateShip"
        Me.lblSeparateShip.Style = "font-size: 9.75pt; text-align: left; white-space: nowrap"
        Me.lblSeparateShip.Text = "*  Shipped separately."
        Me.lblSeparateShip.Top = 0.0!
        Me.lblSeparateShip.Visible = False
        Me.lblSeparateShip.Width = 1.4375!
        '
        'Label23
        '
        Me.Label23.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label23.Height = 0.375!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 0.0!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "text-align: left"
        Me.Label23.Text = "Delivered By:"
        Me.Label23.Top = 1.8125!
        Me.Label23.Width = 1.3125!
        '
        'Label24
        '
        Me.Label24.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label24.Height = 0.375!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 1.4375!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "text-align: left"
        Me.Label24.Text = "Date:"
        Me.Label24.Top = 1.8125!
        Me.Label24.Width = 0.953125!
        '
        'Label39
        '
        Me.Label39.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label39.Height = 0.3125!
        Me.Label39.HyperLink = Nothing
        Me.Label39.Left = 0.0!
        Me.Label39.Name = "Label39"
        Me.Label39.Style = "text-align: left"
        Me.Label39.Text = "Resident:"
        Me.Label39.Top = 2.3125!
        Me.Label39.Width = 2.375!
        '
        'lblTotalQty
        '
        Me.lblTotalQty.Height = 0.25!
        Me.lblTotalQty.HyperLink = Nothing
        Me.lblTotalQty.Left = 1.6875!
        Me.lblTotalQty.Name = "lblTotalQty"
        Me.lblTotalQty.Style = "font-size: 12pt; font-weight: normal; text-align: center; vertical-align: middle;" & _
            " white-space: nowrap; ddo-char-set: 1"
        Me.lblTotalQty.Text = "Code"
        Me.lblTotalQty.Top = 0.0!
        Me.lblTotalQty.Width = 0.4375!
        '
        'Label40
        '
        Me.Label40.Height = 0.25!
        Me.Label40.HyperLink = Nothing
        Me.Label40.Left = 2.0625!
        Me.Label40.Name = "Label40"
        Me.Label40.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle; " & _
            "white-space: nowrap; ddo-char-set: 1"
        Me.Label40.Text = "items"
        Me.Label40.Top = 0.0!
        Me.Label40.Width = 0.5625!
        '
        'lblSubtotalLBL
        '
        Me.lblSubtotalLBL.Height = 0.2!
        Me.lblSubtotalLBL.HyperLink = Nothing
        Me.lblSubtotalLBL.Left = 0.625!
        Me.lblSubtotalLBL.Name = "lblSubtotalLBL"
        Me.lblSubtotalLBL.Style = "text-align: right"
        Me.lblSubtotalLBL.Text = "SubTotal:"
        Me.lblSubtotalLBL.Top = 0.375!
        Me.lblSubtotalLBL.Width = 0.6875!
        '
        'lblSubtotal
        '
        Me.lblSubtotal.Height = 0.2!
        Me.lblSubtotal.HyperLink = Nothing
        Me.lblSubtotal.Left = 1.3125!
        Me.lblSubtotal.Name = "lblSubtotal"
        Me.lblSubtotal.Style = "text-align: right; white-space: nowrap"
        Me.lblSubtotal.Text = "$9999.99"
        Me.lblSubtotal.Top = 0.375!
        Me.lblSubtotal.Width = 0.625!
        '
        'lblTaxLBL
        '
        Me.lblTaxLBL.Height = 0.2!
        Me.lblTaxLBL.HyperLink = Nothing
        Me.lblTaxLBL.Left = 1.0!
        Me.lblTaxLBL.Name = "lblTaxLBL"
        Me.lblTaxLBL.Style = "text-align: right"
        Me.lblTaxLBL.Text = "Tax:"
        Me.lblTaxLBL.Top = 0.5625!
        Me.lblTaxLBL.Width = 0.3125!
        '
        'lblTax
        '
        Me.lblTax.Height = 0.2!
        Me.lblTax.HyperLink = Nothing
        Me.lblTax.Left = 1.3125!
        Me.lblTax.Name = "lblTax"
        Me.lblTax.Style = "text-align: right; white-space: nowrap"
        Me.lblTax.Text = "$9999.99"
        Me.lblTax.Top = 0.5625!
        Me.lblTax.Width = 0.625!
        '
        'lblTotal1LBL
        '
        Me.lblTotal1LBL.Height = 0.2!
        Me.lblTotal1LBL.HyperLink = Nothing
        Me.lblTotal1LBL.Left = 0.9375!
        Me.lblTotal1LBL.Name = "lblTotal1LBL"
        Me.lblTotal1LBL.Style = "text-align: right"
        Me.lblTotal1LBL.Text = "Total:"
        Me.lblTotal1LBL.Top = 0.75!
        Me.lblTotal1LBL.Width = 0.375!
        '
        'lblTotal1
        '
        Me.lblTotal1.Height = 0.2!
        Me.lblTotal1.HyperLink = Nothing
        Me.lblTotal1.Left = 1.3125!
        Me.lblTotal1.Name = "lblTotal1"
        Me.lblTotal1.Style = "text-align: right; white-space: nowrap"
        Me.lblTotal1.Text = "$9999.99"
        Me.lblTotal1.Top = 0.75!
        Me.lblTotal1.Width = 0.625!
        '
        'lineTotal
        '
        Me.lineTotal.Height = 0.0!
        Me.lineTotal.Left = 0.9375!
        Me.lineTotal.LineColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lineTotal.LineWeight = 1.0!
        Me.lineTotal.Name = "lineTotal"
        Me.lineTotal.Top = 0.75!
        Me.lineTotal.Width = 1.0!
        Me.lineTotal.X1 = 0.9375!
        Me.lineTotal.X2 = 1.9375!
        Me.lineTotal.Y1 = 0.75!
        Me.lineTotal.Y2 = 0.75!
        '
        'txtAuthorize
        '
        Me.txtAuthorize.Height = 0.375!
        Me.txtAuthorize.Left = 0.0!
        Me.txtAuthorize.Name = "txtAuthorize"
        Me.txtAuthorize.Text = "By signing, I authorize the deduction of funds from my account. "
        Me.txtAuthorize.Top = 2.667!
        Me.txtAuthorize.Width = 2.375!
        '
        'txtDisclaimer
        '
        Me.txtDisclaimer.Height = 0.2!
        Me.txtDisclaimer.Left = 0.0!
        Me.txtDisclaimer.Name = "txtDisclaimer"
        Me.txtDisclaimer.Style = "font-size: 8pt; text-align: left; vertical-align: middle; white-space: inherit; " & _
            "ddo-char-set: 1"
        Me.txtDisclaimer.Text = "Disclaimer"
        Me.txtDisclaimer.Top = 3.125!
        Me.txtDisclaimer.Width = 2.625!
        '
        'rptINVResReceiptTherm
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.25!
        Me.PageSettings.Margins.Left = 0.3!
        Me.PageSettings.Margins.Right = 0.25!
        Me.PageSettings.Margins.Top = 0.25!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 2.646!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" & _
                    "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold;" & _
                    " font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" & _
                    "size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProductHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQtyHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPickedHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExtendedPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShipAsterisk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLineMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPicked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalLBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalanceAfter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStartBalanceLBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalanceBefore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEndBalanceLBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSeparateShip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubtotalLBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubtotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxLBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal1LBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuthorize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDisclaimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
