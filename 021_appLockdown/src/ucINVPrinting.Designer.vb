<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucINVPrinting
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPeriod = New Infragistics.Win.Misc.UltraLabel()
        Me.dtStartDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.lblTo = New Infragistics.Win.Misc.UltraLabel()
        Me.dtEndDate = New Infragistics.Win.UltraWinSchedule.UltraCalendarCombo()
        Me.lblInventoryLocation = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbInventoryLocations = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblProduct = New Infragistics.Win.Misc.UltraLabel()
        Me.cmbProduct = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.lblReports = New Infragistics.Win.Misc.UltraLabel()
        Me.chkInventoryStatus = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOutOfStock = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInventoryAnalysis = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInventoryAnalysisTotals = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInventoryReorder = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkStockLocations = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkBinLocations = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInventoryItems = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCountSheet = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCountSheetExtended = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkKits = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkProductUPCs = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkProductList = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkProductSalesByDetails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSalesCommission = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSalesTax = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkOnsiteCOGS = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkItemDetails = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCustomerItemPrice = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdView = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPrint = New Infragistics.Win.Misc.UltraButton()
        Me.CmdClose = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(16, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(400, 24)
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Text = "Inventory Reports"
        '
        'lblPeriod
        '
        Me.lblPeriod.Location = New System.Drawing.Point(16, 44)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Size = New System.Drawing.Size(120, 20)
        Me.lblPeriod.Text = "Select the Period"
        '
        'dtStartDate
        '
        Me.dtStartDate.Location = New System.Drawing.Point(140, 42)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.Size = New System.Drawing.Size(120, 21)
        Me.dtStartDate.TabIndex = 0
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(266, 44)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(20, 20)
        Me.lblTo.Text = "to"
        '
        'dtEndDate
        '
        Me.dtEndDate.Location = New System.Drawing.Point(290, 42)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.Size = New System.Drawing.Size(120, 21)
        Me.dtEndDate.TabIndex = 1
        '
        'lblInventoryLocation
        '
        Me.lblInventoryLocation.Location = New System.Drawing.Point(16, 72)
        Me.lblInventoryLocation.Name = "lblInventoryLocation"
        Me.lblInventoryLocation.Size = New System.Drawing.Size(120, 20)
        Me.lblInventoryLocation.Text = "Inventory Location"
        '
        'cmbInventoryLocations
        '
        Me.cmbInventoryLocations.Location = New System.Drawing.Point(140, 70)
        Me.cmbInventoryLocations.Name = "cmbInventoryLocations"
        Me.cmbInventoryLocations.Size = New System.Drawing.Size(270, 21)
        Me.cmbInventoryLocations.TabIndex = 2
        '
        'lblProduct
        '
        Me.lblProduct.Location = New System.Drawing.Point(16, 100)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(120, 20)
        Me.lblProduct.Text = "Product"
        '
        'cmbProduct
        '
        Me.cmbProduct.Location = New System.Drawing.Point(140, 98)
        Me.cmbProduct.Name = "cmbProduct"
        Me.cmbProduct.Size = New System.Drawing.Size(270, 21)
        Me.cmbProduct.TabIndex = 3
        '
        'lblReports
        '
        Me.lblReports.Location = New System.Drawing.Point(16, 132)
        Me.lblReports.Name = "lblReports"
        Me.lblReports.Size = New System.Drawing.Size(200, 20)
        Me.lblReports.Text = "Choose the Reports"
        '
        'chkInventoryStatus
        '
        Me.chkInventoryStatus.Location = New System.Drawing.Point(32, 156)
        Me.chkInventoryStatus.Name = "chkInventoryStatus"
        Me.chkInventoryStatus.Size = New System.Drawing.Size(280, 20)
        Me.chkInventoryStatus.TabIndex = 4
        Me.chkInventoryStatus.Text = "Inventory Status"
        '
        'chkOutOfStock
        '
        Me.chkOutOfStock.Location = New System.Drawing.Point(32, 180)
        Me.chkOutOfStock.Name = "chkOutOfStock"
        Me.chkOutOfStock.Size = New System.Drawing.Size(280, 20)
        Me.chkOutOfStock.TabIndex = 5
        Me.chkOutOfStock.Text = "Out Of Stock Products"
        '
        'chkInventoryAnalysis
        '
        Me.chkInventoryAnalysis.Location = New System.Drawing.Point(32, 204)
        Me.chkInventoryAnalysis.Name = "chkInventoryAnalysis"
        Me.chkInventoryAnalysis.Size = New System.Drawing.Size(280, 20)
        Me.chkInventoryAnalysis.TabIndex = 6
        Me.chkInventoryAnalysis.Text = "Inventory Analysis"
        '
        'chkInventoryAnalysisTotals
        '
        Me.chkInventoryAnalysisTotals.Location = New System.Drawing.Point(32, 228)
        Me.chkInventoryAnalysisTotals.Name = "chkInventoryAnalysisTotals"
        Me.chkInventoryAnalysisTotals.Size = New System.Drawing.Size(280, 20)
        Me.chkInventoryAnalysisTotals.TabIndex = 7
        Me.chkInventoryAnalysisTotals.Text = "Inventory Analysis Totals"
        '
        'chkInventoryReorder
        '
        Me.chkInventoryReorder.Location = New System.Drawing.Point(32, 252)
        Me.chkInventoryReorder.Name = "chkInventoryReorder"
        Me.chkInventoryReorder.Size = New System.Drawing.Size(280, 20)
        Me.chkInventoryReorder.TabIndex = 8
        Me.chkInventoryReorder.Text = "Inventory Reorder"
        '
        'chkStockLocations
        '
        Me.chkStockLocations.Location = New System.Drawing.Point(32, 276)
        Me.chkStockLocations.Name = "chkStockLocations"
        Me.chkStockLocations.Size = New System.Drawing.Size(280, 20)
        Me.chkStockLocations.TabIndex = 9
        Me.chkStockLocations.Text = "Stock Locations"
        '
        'chkBinLocations
        '
        Me.chkBinLocations.Location = New System.Drawing.Point(32, 300)
        Me.chkBinLocations.Name = "chkBinLocations"
        Me.chkBinLocations.Size = New System.Drawing.Size(280, 20)
        Me.chkBinLocations.TabIndex = 10
        Me.chkBinLocations.Text = "Bin Locations"
        '
        'chkInventoryItems
        '
        Me.chkInventoryItems.Location = New System.Drawing.Point(32, 324)
        Me.chkInventoryItems.Name = "chkInventoryItems"
        Me.chkInventoryItems.Size = New System.Drawing.Size(280, 20)
        Me.chkInventoryItems.TabIndex = 11
        Me.chkInventoryItems.Text = "Inventory Items"
        '
        'chkCountSheet
        '
        Me.chkCountSheet.Location = New System.Drawing.Point(32, 348)
        Me.chkCountSheet.Name = "chkCountSheet"
        Me.chkCountSheet.Size = New System.Drawing.Size(280, 20)
        Me.chkCountSheet.TabIndex = 12
        Me.chkCountSheet.Text = "Inventory Count Sheet"
        '
        'chkCountSheetExtended
        '
        Me.chkCountSheetExtended.Location = New System.Drawing.Point(32, 372)
        Me.chkCountSheetExtended.Name = "chkCountSheetExtended"
        Me.chkCountSheetExtended.Size = New System.Drawing.Size(280, 20)
        Me.chkCountSheetExtended.TabIndex = 13
        Me.chkCountSheetExtended.Text = "Inventory Count Sheet Extended"
        '
        'chkKits
        '
        Me.chkKits.Location = New System.Drawing.Point(332, 156)
        Me.chkKits.Name = "chkKits"
        Me.chkKits.Size = New System.Drawing.Size(280, 20)
        Me.chkKits.TabIndex = 14
        Me.chkKits.Text = "Kits"
        '
        'chkProductUPCs
        '
        Me.chkProductUPCs.Location = New System.Drawing.Point(332, 180)
        Me.chkProductUPCs.Name = "chkProductUPCs"
        Me.chkProductUPCs.Size = New System.Drawing.Size(280, 20)
        Me.chkProductUPCs.TabIndex = 15
        Me.chkProductUPCs.Text = "Product UPCs"
        '
        'chkProductList
        '
        Me.chkProductList.Location = New System.Drawing.Point(332, 204)
        Me.chkProductList.Name = "chkProductList"
        Me.chkProductList.Size = New System.Drawing.Size(280, 20)
        Me.chkProductList.TabIndex = 16
        Me.chkProductList.Text = "Product List"
        '
        'chkProductSalesByDetails
        '
        Me.chkProductSalesByDetails.Location = New System.Drawing.Point(332, 228)
        Me.chkProductSalesByDetails.Name = "chkProductSalesByDetails"
        Me.chkProductSalesByDetails.Size = New System.Drawing.Size(280, 20)
        Me.chkProductSalesByDetails.TabIndex = 17
        Me.chkProductSalesByDetails.Text = "Product Sales By Details"
        '
        'chkSalesCommission
        '
        Me.chkSalesCommission.Location = New System.Drawing.Point(332, 252)
        Me.chkSalesCommission.Name = "chkSalesCommission"
        Me.chkSalesCommission.Size = New System.Drawing.Size(280, 20)
        Me.chkSalesCommission.TabIndex = 18
        Me.chkSalesCommission.Text = "Sales Commissions"
        '
        'chkSalesTax
        '
        Me.chkSalesTax.Location = New System.Drawing.Point(332, 276)
        Me.chkSalesTax.Name = "chkSalesTax"
        Me.chkSalesTax.Size = New System.Drawing.Size(280, 20)
        Me.chkSalesTax.TabIndex = 19
        Me.chkSalesTax.Text = "Sales Tax"
        '
        'chkOnsiteCOGS
        '
        Me.chkOnsiteCOGS.Location = New System.Drawing.Point(332, 300)
        Me.chkOnsiteCOGS.Name = "chkOnsiteCOGS"
        Me.chkOnsiteCOGS.Size = New System.Drawing.Size(280, 20)
        Me.chkOnsiteCOGS.TabIndex = 20
        Me.chkOnsiteCOGS.Text = "Onsite Cost of Goods Sold"
        '
        'chkItemDetails
        '
        Me.chkItemDetails.Location = New System.Drawing.Point(332, 324)
        Me.chkItemDetails.Name = "chkItemDetails"
        Me.chkItemDetails.Size = New System.Drawing.Size(280, 20)
        Me.chkItemDetails.TabIndex = 21
        Me.chkItemDetails.Text = "Inventory Item Details"
        '
        'chkCustomerItemPrice
        '
        Me.chkCustomerItemPrice.Location = New System.Drawing.Point(332, 348)
        Me.chkCustomerItemPrice.Name = "chkCustomerItemPrice"
        Me.chkCustomerItemPrice.Size = New System.Drawing.Size(280, 20)
        Me.chkCustomerItemPrice.TabIndex = 22
        Me.chkCustomerItemPrice.Text = "Customer Item Pricing"
        '
        'cmdView
        '
        Me.cmdView.Location = New System.Drawing.Point(16, 412)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(88, 32)
        Me.cmdView.TabIndex = 23
        Me.cmdView.Text = "View"
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(112, 412)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(88, 32)
        Me.cmdPrint.TabIndex = 24
        Me.cmdPrint.Text = "Print"
        '
        'CmdClose
        '
        Me.CmdClose.Location = New System.Drawing.Point(208, 412)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(88, 32)
        Me.CmdClose.TabIndex = 25
        Me.CmdClose.Text = "Close"
        '
        'ucINVPrinting
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblTitle, Me.lblPeriod, Me.dtStartDate, Me.lblTo, Me.dtEndDate, Me.lblInventoryLocation, Me.cmbInventoryLocations, Me.lblProduct, Me.cmbProduct, Me.lblReports, Me.chkInventoryStatus, Me.chkOutOfStock, Me.chkInventoryAnalysis, Me.chkInventoryAnalysisTotals, Me.chkInventoryReorder, Me.chkStockLocations, Me.chkBinLocations, Me.chkInventoryItems, Me.chkCountSheet, Me.chkCountSheetExtended, Me.chkKits, Me.chkProductUPCs, Me.chkProductList, Me.chkProductSalesByDetails, Me.chkSalesCommission, Me.chkSalesTax, Me.chkOnsiteCOGS, Me.chkItemDetails, Me.chkCustomerItemPrice, Me.cmdView, Me.cmdPrint, Me.CmdClose})
        Me.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Name = "ucINVPrinting"
        Me.Size = New System.Drawing.Size(640, 468)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPeriod As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtStartDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblTo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents dtEndDate As Infragistics.Win.UltraWinSchedule.UltraCalendarCombo
    Friend WithEvents lblInventoryLocation As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbInventoryLocations As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblProduct As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmbProduct As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents lblReports As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkInventoryStatus As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkOutOfStock As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInventoryAnalysis As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInventoryAnalysisTotals As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInventoryReorder As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkStockLocations As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkBinLocations As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInventoryItems As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCountSheet As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCountSheetExtended As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkKits As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProductUPCs As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProductList As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkProductSalesByDetails As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSalesCommission As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSalesTax As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkOnsiteCOGS As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkItemDetails As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCustomerItemPrice As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdView As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdPrint As Infragistics.Win.Misc.UltraButton
    Friend WithEvents CmdClose As Infragistics.Win.Misc.UltraButton

End Class
