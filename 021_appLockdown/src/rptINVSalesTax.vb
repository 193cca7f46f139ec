' Holds the state of a GrapeCity ActiveReports section report about sales tax, declared as a
' partial class so its other parts share these fields. Running totals are kept as Int32 fields for
' overall, tax-exempt, commission-exempt and taxable sales, with separate sets for four numbered
' tax buckets and their web counterparts. The libLockdown lists and single-item fields hold
' product, price, customer, inventory and transaction data, with inventory details and invoices
' split into Collect and NonCollect pairs. The remaining fields are the report's labels, shapes,
' lines and a text box.
Imports libLockdown, System.Text
Partial Public Class rptINVSalesTax
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Global Declarations"

    ''' <summary>
    ''' The totals are 32-bit, so any sum above 2,147,483,647 raises an OverflowException under
    ''' Visual Basic's default integer overflow checking, unless that checking is turned off for the
    ''' project.
    ''' </summary>
    Private _TotalSales As Int32
    Private _TotalTaxExempt As Int32
    Private _TotalCommissionExempt As Int32
    Private _TotalTaxableSales As Int32
    Private _TotalTax1Sales As Int32
    Private _TotalTax2Sales As Int32
    Private _TotalTax3Sales As Int32
    Private _TotalTax4Sales As Int32
    ''' <summary>
    ''' The web totals match the store totals one for one, bucket 1 to bucket 4, with
    ''' _TotalWebTaxSales as an extra web total.
    ''' </summary>
    Private _TotalWebTax1Sales As Int32
    Private _TotalWebTax2Sales As Int32
    Private _TotalWebTax3Sales As Int32
    Private _TotalWebTax4Sales As Int32
    Private _TotalWebTaxSales As Int32
    ''' <summary>
    ''' These IncTax totals pair with the sales totals above: one per tax bucket, plus a web total
    ''' and four web bucket totals.
    ''' </summary>
    Private _TotalTax1SalesIncTax As Int32
    Private _TotalTax2SalesIncTax As Int32
    Private _TotalTax3SalesIncTax As Int32
    Private _TotalTax4SalesIncTax As Int32
    Private _TotalWebTaxSalesIncTax As Int32
    Private _TotalWebTax1SalesIncTax As Int32
    Private _TotalWebTax2SalesIncTax As Int32
    Private _TotalWebTax3SalesIncTax As Int32
    Private _TotalWebTax4SalesIncTax As Int32
    ''' <summary>
    ''' Of the four store tax fields collected separately, the first has no digit in its name, and
    ''' the other three go from 2 to 4. The web set below goes from 1 to 4.
    ''' </summary>
    Private _TotalTaxCollectedSeparately As Int32
    Private _TotalTax2CollectedSeparately As Int32
    Private _TotalTax3CollectedSeparately As Int32
    Private _TotalTax4CollectedSeparately As Int32
    Private _TotalWebTax1CollectedSeparately As Int32
    Private _TotalWebTax2CollectedSeparately As Int32
    Private _TotalWebTax3CollectedSeparately As Int32
    Private _TotalWebTax4CollectedSeparately As Int32
    ''' <summary>
    ''' _Products is the list, _Product the current item and _ProductEnumerator the enumerator type
    ''' nested in ProductList. They let one product at a time be held while the list is walked.
    ''' </summary>
    Private _Products As libLockdown.ProductList
    Private _Product As libLockdown.Product
    Private _ProductEnumerator As libLockdown.ProductList.ProductsEnumerator
    ''' <summary>
    ''' _CustPrices holds product prices, while _PriceLists and _PriceList hold a list of price
    ''' lists and a single one from it.
    ''' </summary>
    Private _CustPrices As libLockdown.ProductPriceList
    Private _PriceLists As libLockdown.PriceListList
    Private _PriceList As libLockdown.PriceList
    ''' <summary>
    ''' Inventory details and customer invoices are each kept as two lists, one Collect and one
    ''' NonCollect, so the two groups can be totalled apart.
    ''' </summary>
    Private _NonCollectInventoryDetails As libLockdown.InventoryDetailList
    Private _CollectInventoryDetails As libLockdown.InventoryDetailList
    Private _NonCollectCustomerInvoices As libLockdown.TransactionList
    Private _CollectCustomerInvoices As libLockdown.TransactionList
    ''' <summary>
    ''' _Customer is a single FinancialEntity, and _CustomerDetail, declared with the controls
    ''' below, is its paired CustomerDetail.
    ''' </summary>
    Private _Customer As libLockdown.FinancialEntity

    ''' <summary>
    ''' WithEvents lets these labels' events be handled with Handles clauses. The controls from
    ''' lblSubTitle on are declared without it, so they can take handlers only through AddHandler.
    ''' </summary>
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblRoundingAdjustments As GrapeCity.ActiveReports.SectionReportModel.Label
    Private _CustomerDetail As libLockdown.CustomerDetail
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblSalesRoundingAdj1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblSalesRoundingAdj2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblSalesRoundingAdj3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblSalesRoundingAdj4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotalTaxableAdj1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotalTaxableAdj2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotalTaxableAdj3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTotalTaxableAdj4 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Keyed by Integer with Int64 values, these two dictionaries hold wider sums than the Int32
    ''' totals. NonCollect and Collect sales each keep their own dictionary.
    ''' </summary>
    Private _NonCollectSalesSegregatedTaxes As Dictionary(Of Integer, Int64)
    Private WithEvents lblWebTax1Sales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private _CollectSalesSegregatedTaxes As Dictionary(Of Integer, Int64)
    ''' <summary>
    ''' The page number is a Long, and _sTitle holds the report title as a String.
    ''' </summary>
    Private _iPageNumber As Long
    Private _sTitle As String
#End Region

    ''' <summary>
    ''' These layout controls are plain private fields of the report's model types: labels, shapes
    ''' and lines.
    ''' </summary>
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label34 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProduct As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTax1Sales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTax2Sales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTax3Sales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTax4Sales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' txtPageCount is the only TextBox among these controls, and the rest of this group are
    ''' labels, shapes and lines.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private TotalBox As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblBorder As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The lblTTLTax1 to lblTTLTax4 labels match the four numbered tax buckets used by the totals.
    ''' </summary>
    Private lblTTLTax1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTTLTax2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTTLTax3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTTLTax4 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Each sales tax label has a Label partner, from lblSalesTax to lblSalesTax4, in pairs
    ''' declared in reverse order.
    ''' </summary>
    Private lblSalesTax4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTax4Label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTax3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTax3Label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTax2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTax2Label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTaxLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTaxTotalHeader As GrapeCity.ActiveReports.SectionReportModel.Label

End Class
