' Builds a per-product sales tax report over a set of customers, splitting each customer's posted
' invoices into regular ones and collect ones that feed the web column. Setting Customers loads
' each customer's price list and prices, maps each customer to a price list and filters out
' customers without one; setting Products prepares the product enumerator, and StartDate, EndDate
' and SubTitle must also be set before the run. ReportStart then loads the invoices, gathers their
' inventory detail rows and records each customer's transaction IDs as filter strings. FetchData
' yields one product per Detail row, and Detail_Format totals every customer's sales of that
' product, turns them into base prices per tax column and stores ItemTax and TaxInfo records.
' ReportFooter_Format sums those records per customer, recomputes tax from grouped sales for
' certain markup methods, prints the totals and clears the shared state.
Imports libLockdown
Imports libLockdown.Reporting


Public Class rptINVSalesTaxMulti
	Inherits GrapeCity.ActiveReports.SectionReport

	''' <summary>
	''' The product collection whose locked enumerator drives FetchData, one Detail row per product.
	''' </summary>
	Private _Products As libLockdown.ProductList
	''' <summary>
	''' The product of the row being formatted. FetchData sets it, and sets it to Nothing when the
	''' products run out, which Detail_Format uses as its stop signal.
	''' </summary>
	Private _Product As libLockdown.Product
	''' <summary>
	''' Obtained in the Products setter. Without it FetchData has nothing to advance.
	''' </summary>
	Private _ProductEnumerator As libLockdown.ProductList.ProductsEnumerator

  ''' <summary>
  ''' Loaded per customer price list in the Customers setter. Detail_Format looks up a customer's
  ''' price here by product ID and price list ID.
  ''' </summary>
  Private _CustPrices As New libLockdown.ProductPriceList()
  ''' <summary>
  ''' Price lists loaded by ID in the Customers setter and searched again by ID in Detail_Format and
  ''' ReportFooter_Format.
  ''' </summary>
  Private _PriceLists As New libLockdown.PriceListList()
  ''' <summary>
  ''' The most recently looked-up price list. The Customers setter, Detail_Format and the footer all
  ''' reassign it, so it must be looked up again for each customer before it is read.
  ''' </summary>
  Private _PriceList As libLockdown.PriceList
  ''' <summary>
  ''' Detail rows of the collect invoices, filled in ReportStart and later filtered per product and
  ''' customer by the totals calls in Detail_Format. They feed the web column.
  ''' </summary>
  Private _CollectInventoryDetails As New libLockdown.InventoryDetailList
  ''' <summary>
  ''' Detail rows of the regular invoices, filled and filtered the same way as the collect rows.
  ''' They feed tax columns 1 to 4.
  ''' </summary>
  Private _NonCollectInventoryDetails As New libLockdown.InventoryDetailList

  ''' <summary>
  ''' Posted collect invoices of all customers in the date range, loaded in ReportStart.
  ''' </summary>
  Private _CustomerCollectInvoices As New libLockdown.TransactionList
  ''' <summary>
  ''' Posted regular invoices of all customers in the date range, loaded in ReportStart.
  ''' </summary>
  Private _CustomerNonCollectInvoices As New libLockdown.TransactionList
  ''' <summary>
  ''' Used as the loop variable by the Customers setter, ReportStart and Detail_Format, so its value
  ''' outside a loop depends on which loop ran last.
  ''' </summary>
  Private _Customer As libLockdown.FinancialEntity
  ''' <summary>
  ''' The customers covered by the report. After the setter runs, customers without a price list are
  ''' filtered out of it.
  ''' </summary>
  Private _Customers As New libLockdown.FinancialEntityList
  ''' <summary>
  ''' Maps each customer's entity ID to its price list ID. Only the first price list seen for a
  ''' customer is kept.
  ''' </summary>
  Private _CustomerPricesHash As New System.Collections.Hashtable()
  ''' <summary>
  ''' Maps each entity ID to a string of transaction IDs such as ", 12, 15", ready for an IN filter.
  ''' </summary>
  Private _NonCollectTableOfTransactions As New Hashtable
  ''' <summary>
  ''' Same shape as _NonCollectTableOfTransactions, but built from the collect invoices and used in
  ''' the collect filters of Detail_Format.
  ''' </summary>
  Private _CollectTableOfTransactions As New Hashtable
  ''' <summary>
  ''' ItemTax records for regular sales, one per customer and product that had sales. GetTotals sums
  ''' them in the footer.
  ''' </summary>
  Private _NonCollectListOfItemTax As New ArrayList
  ''' <summary>
  ''' ItemTax records for collect sales. Only the slot 1 fields and TaxableSales are filled for
  ''' these.
  ''' </summary>
  Private _CollectListOfItemTax As New ArrayList
  ''' <summary>
  ''' Starts at "-1" so that the Not In filter stays valid even when no customer is dropped.
  ''' </summary>
  Private _ListOfIdsToRemove As String = "-1"
  ''' <summary>
  ''' "new string" marks that no customer name has been added yet.
  ''' </summary>
  Private _CustomersLeftOut As String = "new string"

  ''' <summary>
  ''' One group of a customer's sales that share the same four tax flags.
  ''' </summary>
  Private Class TaxInfo
      ''' <summary>
      ''' Key that AddSalesToSegragatedTaxes and getSalesExcludeTaxes use to pick a customer's
      ''' groups.
      ''' </summary>
      Public CustomerID As Integer
      ''' <summary>
      ''' Running total of the taxable remainder added for this flag combination.
      ''' getSalesExcludeTaxes treats it as including every flagged tax.
      ''' </summary>
      Public Sales As Long
      ''' <summary>
      ''' The four flags come from the price's IsTaxable flags for regular sales or its WebTaxable
      ''' flags for web sales.
      ''' </summary>
      Public tax1 As Boolean
      Public tax2 As Boolean
      Public tax3 As Boolean
      Public tax4 As Boolean
  End Class

  ''' <summary>
  ''' Per-line figures for one customer and product. The SalesTax fields hold tax amounts and the
  ''' Tax1Sales to Tax4Sales fields hold taxable sales per column.
  ''' </summary>
  Private Class ItemTax
      ''' <summary>
      ''' These are Integer fields, so GetTotals sums them as Integer.
      ''' </summary>
      Public Tax1Sales As Integer
      Public Tax2Sales As Integer
      Public Tax3Sales As Integer
      Public Tax4Sales As Integer
      Public SalesTax1 As Integer
      Public SalesTax2 As Integer
      Public SalesTax3 As Integer
      Public SalesTax4 As Integer
      ''' <summary>
      ''' Copied from the customer's price list entry in _CustomerPricesHash.
      ''' </summary>
      Public PriceListID As Integer
      ''' <summary>
      ''' GetTotals keeps only records whose CustomerID equals the customer being totalled.
      ''' </summary>
      Public CustomerID As Integer
      ''' <summary>
      ''' Set with += on a fresh record, so it equals the single taxable remainder passed in by
      ''' Detail_Format.
      ''' </summary>
      Public TaxableSales As Integer
  End Class


  ''' <summary>
  ''' Regular-sales groups added by Detail_Format on the non-taxable price list path. The footer
  ''' reads them through getSalesExcludeTaxes and then clears them.
  ''' </summary>
  Private _TaxInfoList As New System.Collections.Generic.List(Of TaxInfo)

  ''' <summary>
  ''' Groups a customer's sales by the exact set of taxes that apply. Each group can then be divided
  ''' by its own combined rate in getSalesExcludeTaxes.
  ''' </summary>
  Private Sub AddSalesToSegragatedTaxes(ByVal CustomerID As Integer, ByVal sales As Long, ByVal Taxable1 As Boolean, ByVal Taxable2 As Boolean, ByVal Taxable3 As Boolean, ByVal Taxable4 As Boolean, ByRef TaxInfoList As List(Of TaxInfo))
      ' Stays Nothing unless an entry for the same customer with the same four flags exists.
      Dim TaxInfo As TaxInfo = Nothing
      ' Linear search, so each call looks at every entry of the list until a match is found.
      For Each lTaxInfo As TaxInfo In TaxInfoList
          If lTaxInfo.CustomerID = CustomerID Then
              ' Only an exact match on all four flags reuses an entry. One customer can therefore
              ' have several entries, one per flag combination.
              If lTaxInfo.tax1 = Taxable1 AndAlso lTaxInfo.tax2 = Taxable2 AndAlso lTaxInfo.tax3 = Taxable3 AndAlso lTaxInfo.tax4 = Taxable4 Then
                  TaxInfo = lTaxInfo
                  Exit For
              End If
          End If
      Next
      ' A new entry starts with this call's amount as its total.
      If TaxInfo Is Nothing Then
          Dim NewTaxInfo As New TaxInfo
          NewTaxInfo.CustomerID = CustomerID
          NewTaxInfo.Sales = sales
          NewTaxInfo.tax1 = Taxable1
          NewTaxInfo.tax2 = Taxable2
          NewTaxInfo.tax3 = Taxable3
          NewTaxInfo.tax4 = Taxable4
          TaxInfoList.Add(NewTaxInfo)
      Else
          ' TaxInfo is a class, so this changes the entry held in the list. Example: customer 5
          ' adds 1000 with flags (True, False, False, False), then 500 with the same flags, giving
          ' one entry of 1500. A later 300 with (True, True, False, False) creates a second entry.
          TaxInfo.Sales += sales
      End If
  End Sub

  ''' <summary>
  ''' Returns the tax-exclusive sales for one customer and one tax slot (1 to 4). WebRates picks the
  ''' web rate fields instead of the regular ones. It returns 0 when no group matches.
  ''' </summary>
  Private Function getSalesExcludeTaxes(ByVal CustomerID As Integer, ByVal SalesTaxNumber As Integer, ByVal CustomerDetail As libLockdown.CustomerDetail, ByRef TaxInfoList As List(Of TaxInfo), ByVal WebRates As Boolean) As Long
      ' Starts at 0. A SalesTaxNumber outside 1 to 4 matches no Case, so every group is skipped
      ' and 0 is returned.
      Dim TotalSales As Long
      For Each TaxInfo As TaxInfo In TaxInfoList
          If TaxInfo.CustomerID = CustomerID Then
              Dim lUseThisInfo As Boolean = False
              ' Reset for each group, so each group is divided by its own combined rate and not by
              ' the rates of the previous group.
              Dim lTotalTaxPercents As Double = 0
              Select Case SalesTaxNumber
                  Case 1
                      If TaxInfo.tax1 Then lUseThisInfo = True
                  Case 2
                      If TaxInfo.tax2 Then lUseThisInfo = True
                  Case 3
                      If TaxInfo.tax3 Then lUseThisInfo = True
                  Case 4
                      If TaxInfo.tax4 Then lUseThisInfo = True
              End Select
              ' A group counts toward tax N when it carries flag N, so one group can feed several
              ' tax totals.
              If lUseThisInfo Then
                  ' WebRates decides, flag by flag, which CustomerDetail field is read, so regular
                  ' and web rates are never mixed in one sum.
                  If TaxInfo.tax1 Then lTotalTaxPercents += If(WebRates, CustomerDetail.WebTaxRatePercent, CustomerDetail.TaxRatePercent)
                  If TaxInfo.tax2 Then lTotalTaxPercents += If(WebRates, CustomerDetail.WebTaxRate2Percent, CustomerDetail.TaxRate2Percent)
                  If TaxInfo.tax3 Then lTotalTaxPercents += If(WebRates, CustomerDetail.WebTaxRate3Percent, CustomerDetail.TaxRate3Percent)
                  If TaxInfo.tax4 Then lTotalTaxPercents += If(WebRates, CustomerDetail.WebTaxRate4Percent, CustomerDetail.TaxRate4Percent)
                  ' Sales here include every tax flagged on the group, so they are divided by one
                  ' plus the sum of all flagged rates, with the rates used as fractions. Example:
                  ' rates 0.06 and 0.02 turn 1080 into 1080 / 1.08 = 1000. Adding the Double to a
                  ' Long rounds each group to the nearest whole number, with ties going to the
                  ' even number.
                  TotalSales += TaxInfo.Sales / (1 + lTotalTaxPercents)
              End If
          End If
      Next
      ' The caller stores this Long in a Long local and then adds it to Integer totals.
      Return TotalSales
  End Function

	Public Property Customers() As libLockdown.FinancialEntityList
		Get
			Return _Customers
		End Get
		Set
			' The new list is stored before the loop, so the loop and the filter at the end work
			' on it.
			_Customers = Value
			' _Customer is reused as the loop variable here and in other methods. After a loop it
			' refers to the last customer.
			For Each _Customer In _Customers
                ' A fresh CustomerDetail is fetched per customer. Its PriceListID selects the
                ' price list for that customer.
                Dim CustomerPriceListID As Integer = _Customer.GetCustomerDetail().PriceListID
                ' A price list ID of 0 means the customer has no list. Such customers are
                ' collected for the warning and filtered out afterwards.
                If CustomerPriceListID <> 0 Then
                    ' DBFind loads the list by ID, then Find picks it out of the loaded lists for
                    ' the checks below.
                    _PriceLists.DBFind(False, libLockdown.PriceListList.DBFindEnum.ByID, CustomerPriceListID, False)
                    _PriceList = _PriceLists.Find(libLockdown.PriceListList.FindEnum.ByID, CustomerPriceListID)
                    ' Setting Customers stops with NotImplementedException at the first site whose
                    ' list uses these methods. Customers after it are not processed and the filter
                    ' is not applied.
                    If _PriceList.MarkupMethod = libLockdown.PriceList.MarkupMethodEnum.MarkonPercentageAndTax _
                    Or _PriceList.MarkupMethod = libLockdown.PriceList.MarkupMethodEnum.MarkupPercentageAndTax _
                      Then
                        Throw New NotImplementedException("Sales Tax Report does not currently support Markon + Tax or Markup + Tax pricing methods")
                    End If
                    _CustPrices.DBFind(False, libLockdown.ProductPriceList.DBFindEnum.ByPriceListID, CustomerPriceListID) ' Gets all the customer prices for the specified PriceListID
                    ' Check if Customer ID is already added to the _CustomerPricesHash
                    If Not _CustomerPricesHash.ContainsKey(_Customer.EntityID) Then
                        ' The ContainsKey test matters because Hashtable.Add throws
                        ' ArgumentException for a key that is already present, which a duplicate
                        ' customer in the list would cause.
                        _CustomerPricesHash.Add(_Customer.EntityID, _PriceList.PriceListID)
                    End If
                Else ' If Customer without Pricelist, it will add it to a list so the user knows which customers or sites are being filtered out
                    ' The name goes into the warning message and the ID into the Not In filter, so
                    ' both grow together for each dropped customer.
                    BuildNameList(_Customer.Name)
                    BuildIDList(_Customer.EntityID)
                End If
			Next
			' This runs after the loop so that all customers without a list are reported in one
			' message.
			RemoveCustomersWithoutProductList()
		End Set
	End Property

	''' <summary>
	''' Setting this replaces the enumerator, so the next run starts from the first product.
	''' </summary>
	Public Property Products() As libLockdown.ProductList
		Get
			Return _Products
		End Get
		Set
			' The list must not be Nothing, since GetLockedEnumerator is called on it right after.
			_Products = Value
			' Products must be set before the report runs, because FetchData advances this
			' enumerator.
			_ProductEnumerator = _Products.GetLockedEnumerator
		End Set
	End Property

	''' <summary>
	''' StartDate and EndDate are passed to both invoice searches in ReportStart, so they must be
	''' set before the report runs.
	''' </summary>
	Public Property StartDate() As Date
	Public Property EndDate() As Date
	''' <summary>
	''' Counted up in PageFooter_Format, reset in ReportStart, and read by PageHeader_Format to tell
	''' the first page from later ones.
	''' </summary>
	Private _iPageNumber As Long = 0
	''' <summary>
	''' Printed by the report header and by the per-page title.
	''' </summary>
	Private _sTitle As String = ""

  Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents lblRoundingAdjustments As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
  ''' <summary>
  ''' These rounding and adjusted-taxable labels start hidden in the designer. ReportFooter_Format
  ''' shows them only when a customer takes the grouped-sales path.
  ''' </summary>
  Private WithEvents lblSalesRoundingAdj1 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents lblSalesRoundingAdj2 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents lblSalesRoundingAdj3 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents lblSalesRoundingAdj4 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents lblTotalTaxableAdj1 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents lblTotalTaxableAdj2 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents lblTotalTaxableAdj3 As GrapeCity.ActiveReports.SectionReportModel.Label
  Private WithEvents lblTotalTaxableAdj4 As GrapeCity.ActiveReports.SectionReportModel.Label


  ''' <summary>
  ''' Also sets the document name, so a report title change renames the output document.
  ''' </summary>
  Public Property Title() As String
    Get
      Return _sTitle
    End Get
    Set(value As String)
      _sTitle = value
      ' The document name follows the title.
      Document.Name = value
    End Set
  End Property

	Private _SubTitle As String
	Public Property SubTitle() As String
		Get
			Return _SubTitle
		End Get
		Set
			_SubTitle = Value
		End Set
	End Property

	''' <summary>
	''' InitializeComponent creates the sections and controls that the event handlers below fill in.
	''' </summary>
	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
	Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter

	Private Sub InitializeComponent()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(rptINVSalesTaxMulti))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblProduct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTax1Sales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTax2Sales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTax3Sales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTax4Sales = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.TotalBox = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblBorder = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLTax1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLTax2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLTax3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLTax4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTax4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTax4Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTax3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTax3Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTax2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTax2Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesTaxLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxTotalHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRoundingAdjustments = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesRoundingAdj1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesRoundingAdj2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesRoundingAdj3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesRoundingAdj4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalTaxableAdj1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalTaxableAdj2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalTaxableAdj3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalTaxableAdj4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCollectTaxSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTTLCollectTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCollectSalesRoundingAdj = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCollectTotalTaxableAdj = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCollectSalesTaxLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCollectSalesTax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTax1Sales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTax2Sales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTax3Sales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTax4Sales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBorder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLTax1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLTax2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLTax3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLTax4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTax4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTax4Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTax3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTax3Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTax2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTax2Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesTaxLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxTotalHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRoundingAdjustments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesRoundingAdj1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesRoundingAdj2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesRoundingAdj3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesRoundingAdj4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalTaxableAdj1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalTaxableAdj2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalTaxableAdj3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalTaxableAdj4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCollectTaxSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTTLCollectTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCollectSalesRoundingAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCollectTotalTaxableAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCollectSalesTaxLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCollectSalesTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCode, Me.lblProduct, Me.lblTax1Sales, Me.lblQty, Me.lblTax2Sales, Me.lblTax3Sales, Me.lblTax4Sales, Me.lblCollectTaxSales})
        Me.Detail.Height = 0.208!
        Me.Detail.Name = "Detail"
        '
        'lblCode
        '
        Me.lblCode.Height = 0.2!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.0625!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "text-align: left; white-space: nowrap"
        Me.lblCode.Text = "Code"
        Me.lblCode.Top = 0.0!
        Me.lblCode.Width = 0.5!
        '
        'lblProduct
        '
        Me.lblProduct.Height = 0.2!
        Me.lblProduct.HyperLink = Nothing
        Me.lblProduct.Left = 0.5625!
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Style = "white-space: nowrap"
        Me.lblProduct.Text = "Product"
        Me.lblProduct.Top = 0.0!
        Me.lblProduct.Width = 2.0625!
        '
        'lblTax1Sales
        '
        Me.lblTax1Sales.Height = 0.2!
        Me.lblTax1Sales.HyperLink = Nothing
        Me.lblTax1Sales.Left = 3.177!
        Me.lblTax1Sales.Name = "lblTax1Sales"
        Me.lblTax1Sales.Style = "text-align: right; white-space: nowrap"
        Me.lblTax1Sales.Text = "Sales"
        Me.lblTax1Sales.Top = 0.008!
        Me.lblTax1Sales.Width = 0.6250002!
        '
        'lblQty
        '
        Me.lblQty.Height = 0.2!
        Me.lblQty.HyperLink = Nothing
        Me.lblQty.Left = 2.625!
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Style = "text-align: right; white-space: nowrap"
        Me.lblQty.Text = "Qty"
        Me.lblQty.Top = 0.0!
        Me.lblQty.Width = 0.5519998!
        '
        'lblTax2Sales
        '
        Me.lblTax2Sales.Height = 0.2!
        Me.lblTax2Sales.HyperLink = Nothing
        Me.lblTax2Sales.Left = 3.802!
        Me.lblTax2Sales.Name = "lblTax2Sales"
        Me.lblTax2Sales.Style = "text-align: right; white-space: nowrap"
        Me.lblTax2Sales.Text = "C. Sales"
        Me.lblTax2Sales.Top = 0.0!
        Me.lblTax2Sales.Width = 0.6249998!
        '
        'lblTax3Sales
        '
        Me.lblTax3Sales.Height = 0.2!
        Me.lblTax3Sales.HyperLink = Nothing
        Me.lblTax3Sales.Left = 4.438!
        Me.lblTax3Sales.Name = "lblTax3Sales"
        Me.lblTax3Sales.Style = "text-align: right; white-space: nowrap"
        Me.lblTax3Sales.Text = "C. Sales"
        Me.lblTax3Sales.Top = 0.0!
        Me.lblTax3Sales.Width = 0.6250005!
        '
        'lblTax4Sales
        '
        Me.lblTax4Sales.Height = 0.2!
        Me.lblTax4Sales.HyperLink = Nothing
        Me.lblTax4Sales.Left = 5.063!
        Me.lblTax4Sales.Name = "lblTax4Sales"
        Me.lblTax4Sales.Style = "text-align: right; white-space: nowrap"
        Me.lblTax4Sales.Text = "NonC Sales"
        Me.lblTax4Sales.Top = 0.0!
        Me.lblTax4Sales.Width = 0.625!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSubTitle})
        Me.ReportHeader.Height = 0.75!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.5!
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
        Me.Shape2.Left = 0.125!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 0.125!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 0.25!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 0.125!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 6.25!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 6.25!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 6.125!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 6.25!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Text = "TextBox1"
        Me.lblSubTitle.Top = 0.5625!
        Me.lblSubTitle.Width = 5.5!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TotalBox, Me.lblBorder, Me.lblTTLTax1, Me.lblTTLTax2, Me.lblTTLTax3, Me.lblTTLTax4, Me.lblSalesTax4, Me.lblSalesTax4Label, Me.lblSalesTax3, Me.lblSalesTax3Label, Me.lblSalesTax2, Me.lblSalesTax2Label, Me.lblSalesTax, Me.lblSalesTaxLabel, Me.lblTaxTotalHeader, Me.Label1, Me.lblRoundingAdjustments, Me.Label2, Me.lblSalesRoundingAdj1, Me.lblSalesRoundingAdj2, Me.lblSalesRoundingAdj3, Me.lblSalesRoundingAdj4, Me.lblTotalTaxableAdj1, Me.lblTotalTaxableAdj2, Me.lblTotalTaxableAdj3, Me.lblTotalTaxableAdj4, Me.lblTTLCollectTax, Me.lblCollectSalesRoundingAdj, Me.lblCollectTotalTaxableAdj, Me.lblCollectSalesTaxLabel, Me.lblCollectSalesTax})
        Me.ReportFooter.Height = 2.437499!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'TotalBox
        '
        Me.TotalBox.Height = 1.566!
        Me.TotalBox.Left = 3.573!
        Me.TotalBox.Name = "TotalBox"
        Me.TotalBox.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.TotalBox.Top = 0.786!
        Me.TotalBox.Width = 2.8025!
        '
        'lblBorder
        '
        Me.lblBorder.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblBorder.Height = 0.2!
        Me.lblBorder.HyperLink = Nothing
        Me.lblBorder.Left = 0.0625!
        Me.lblBorder.Name = "lblBorder"
        Me.lblBorder.Style = "text-align: right; white-space: nowrap"
        Me.lblBorder.Text = ""
        Me.lblBorder.Top = 0.0625!
        Me.lblBorder.Width = 2.875!
        '
        'lblTTLTax1
        '
        Me.lblTTLTax1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLTax1.Height = 0.2!
        Me.lblTTLTax1.HyperLink = Nothing
        Me.lblTTLTax1.Left = 2.937!
        Me.lblTTLTax1.Name = "lblTTLTax1"
        Me.lblTTLTax1.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLTax1.Text = "Sales"
        Me.lblTTLTax1.Top = 0.0625!
        Me.lblTTLTax1.Width = 0.8650002!
        '
        'lblTTLTax2
        '
        Me.lblTTLTax2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLTax2.Height = 0.2!
        Me.lblTTLTax2.HyperLink = Nothing
        Me.lblTTLTax2.Left = 3.802!
        Me.lblTTLTax2.Name = "lblTTLTax2"
        Me.lblTTLTax2.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLTax2.Text = "Sales"
        Me.lblTTLTax2.Top = 0.0625!
        Me.lblTTLTax2.Width = 0.6249998!
        '
        'lblTTLTax3
        '
        Me.lblTTLTax3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLTax3.Height = 0.2!
        Me.lblTTLTax3.HyperLink = Nothing
        Me.lblTTLTax3.Left = 4.438!
        Me.lblTTLTax3.Name = "lblTTLTax3"
        Me.lblTTLTax3.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLTax3.Text = "Sales"
        Me.lblTTLTax3.Top = 0.0625!
        Me.lblTTLTax3.Width = 0.6240001!
        '
        'lblTTLTax4
        '
        Me.lblTTLTax4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLTax4.Height = 0.2!
        Me.lblTTLTax4.HyperLink = Nothing
        Me.lblTTLTax4.Left = 5.063!
        Me.lblTTLTax4.Name = "lblTTLTax4"
        Me.lblTTLTax4.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLTax4.Text = "Sales"
        Me.lblTTLTax4.Top = 0.0625!
        Me.lblTTLTax4.Width = 0.6370001!
        '
        'lblSalesTax4
        '
        Me.lblSalesTax4.Height = 0.1995!
        Me.lblSalesTax4.HyperLink = Nothing
        Me.lblSalesTax4.Left = 5.063!
        Me.lblSalesTax4.Name = "lblSalesTax4"
        Me.lblSalesTax4.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTax4.Text = "Total Sales:"
        Me.lblSalesTax4.Top = 1.7235!
        Me.lblSalesTax4.Width = 1.1875!
        '
        'lblSalesTax4Label
        '
        Me.lblSalesTax4Label.Height = 0.2!
        Me.lblSalesTax4Label.HyperLink = Nothing
        Me.lblSalesTax4Label.Left = 3.3755!
        Me.lblSalesTax4Label.Name = "lblSalesTax4Label"
        Me.lblSalesTax4Label.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTax4Label.Text = "Sales Tax 4:"
        Me.lblSalesTax4Label.Top = 1.7235!
        Me.lblSalesTax4Label.Width = 1.6875!
        '
        'lblSalesTax3
        '
        Me.lblSalesTax3.Height = 0.2!
        Me.lblSalesTax3.HyperLink = Nothing
        Me.lblSalesTax3.Left = 5.063!
        Me.lblSalesTax3.Name = "lblSalesTax3"
        Me.lblSalesTax3.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTax3.Text = "Total Sales:"
        Me.lblSalesTax3.Top = 1.536!
        Me.lblSalesTax3.Width = 1.1875!
        '
        'lblSalesTax3Label
        '
        Me.lblSalesTax3Label.Height = 0.2!
        Me.lblSalesTax3Label.HyperLink = Nothing
        Me.lblSalesTax3Label.Left = 3.3755!
        Me.lblSalesTax3Label.Name = "lblSalesTax3Label"
        Me.lblSalesTax3Label.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTax3Label.Text = "Sales Tax 3:"
        Me.lblSalesTax3Label.Top = 1.536!
        Me.lblSalesTax3Label.Width = 1.6875!
        '
        'lblSalesTax2
        '
        Me.lblSalesTax2.Height = 0.2!
        Me.lblSalesTax2.HyperLink = Nothing
        Me.lblSalesTax2.Left = 5.063!
        Me.lblSalesTax2.Name = "lblSalesTax2"
        Me.lblSalesTax2.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTax2.Text = "Total Sales:"
        Me.lblSalesTax2.Top = 1.3485!
        Me.lblSalesTax2.Width = 1.1875!
        '
        'lblSalesTax2Label
        '
        Me.lblSalesTax2Label.Height = 0.2!
        Me.lblSalesTax2Label.HyperLink = Nothing
        Me.lblSalesTax2Label.Left = 3.3755!
        Me.lblSalesTax2Label.Name = "lblSalesTax2Label"
        Me.lblSalesTax2Label.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTax2Label.Text = "Sales Tax 2:"
        Me.lblSalesTax2Label.Top = 1.3485!
        Me.lblSalesTax2Label.Width = 1.6875!
        '
        'lblSalesTax
        '
        Me.lblSalesTax.Height = 0.2!
        Me.lblSalesTax.HyperLink = Nothing
        Me.lblSalesTax.Left = 5.063!
        Me.lblSalesTax.Name = "lblSalesTax"
        Me.lblSalesTax.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTax.Text = "Total Sales:"
        Me.lblSalesTax.Top = 1.161!
        Me.lblSalesTax.Width = 1.1875!
        '
        'lblSalesTaxLabel
        '
        Me.lblSalesTaxLabel.Height = 0.2!
        Me.lblSalesTaxLabel.HyperLink = Nothing
        Me.lblSalesTaxLabel.Left = 3.3755!
        Me.lblSalesTaxLabel.Name = "lblSalesTaxLabel"
        Me.lblSalesTaxLabel.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesTaxLabel.Text = "Sales Tax:"
        Me.lblSalesTaxLabel.Top = 1.161!
        Me.lblSalesTaxLabel.Width = 1.6875!
        '
        'lblTaxTotalHeader
        '
        Me.lblTaxTotalHeader.Height = 0.2!
        Me.lblTaxTotalHeader.HyperLink = Nothing
        Me.lblTaxTotalHeader.Left = 3.938!
        Me.lblTaxTotalHeader.Name = "lblTaxTotalHeader"
        Me.lblTaxTotalHeader.Style = "font-size: 12pt; font-weight: bold; text-align: left; white-space: nowrap; ddo-ch" &
    "ar-set: 1"
        Me.lblTaxTotalHeader.Text = "Sales Tax Totals"
        Me.lblTaxTotalHeader.Top = 0.8485!
        Me.lblTaxTotalHeader.Width = 1.75!
        '
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 3.375!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: right; white-space: nowrap"
        Me.Label1.Text = "Rounding Adjustments:"
        Me.Label1.Top = 1.923!
        Me.Label1.Width = 1.6875!
        '
        'lblRoundingAdjustments
        '
        Me.lblRoundingAdjustments.Height = 0.2!
        Me.lblRoundingAdjustments.HyperLink = Nothing
        Me.lblRoundingAdjustments.Left = 5.063!
        Me.lblRoundingAdjustments.Name = "lblRoundingAdjustments"
        Me.lblRoundingAdjustments.Style = "text-align: right; white-space: nowrap"
        Me.lblRoundingAdjustments.Text = "Total Sales:"
        Me.lblRoundingAdjustments.Top = 1.923!
        Me.lblRoundingAdjustments.Width = 1.188!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.938!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "text-align: right; white-space: nowrap"
        Me.Label2.Text = "Sales Rounding Adjustments:"
        Me.Label2.Top = 0.262!
        Me.Label2.Visible = False
        Me.Label2.Width = 1.9995!
        '
        'lblSalesRoundingAdj1
        '
        Me.lblSalesRoundingAdj1.Height = 0.2!
        Me.lblSalesRoundingAdj1.HyperLink = Nothing
        Me.lblSalesRoundingAdj1.Left = 2.937!
        Me.lblSalesRoundingAdj1.Name = "lblSalesRoundingAdj1"
        Me.lblSalesRoundingAdj1.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesRoundingAdj1.Text = "Rounding:"
        Me.lblSalesRoundingAdj1.Top = 0.262!
        Me.lblSalesRoundingAdj1.Visible = False
        Me.lblSalesRoundingAdj1.Width = 0.8650002!
        '
        'lblSalesRoundingAdj2
        '
        Me.lblSalesRoundingAdj2.Height = 0.2!
        Me.lblSalesRoundingAdj2.HyperLink = Nothing
        Me.lblSalesRoundingAdj2.Left = 3.802!
        Me.lblSalesRoundingAdj2.Name = "lblSalesRoundingAdj2"
        Me.lblSalesRoundingAdj2.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesRoundingAdj2.Text = "Rounding:"
        Me.lblSalesRoundingAdj2.Top = 0.262!
        Me.lblSalesRoundingAdj2.Visible = False
        Me.lblSalesRoundingAdj2.Width = 0.6249998!
        '
        'lblSalesRoundingAdj3
        '
        Me.lblSalesRoundingAdj3.Height = 0.2!
        Me.lblSalesRoundingAdj3.HyperLink = Nothing
        Me.lblSalesRoundingAdj3.Left = 4.427!
        Me.lblSalesRoundingAdj3.Name = "lblSalesRoundingAdj3"
        Me.lblSalesRoundingAdj3.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesRoundingAdj3.Text = "Rounding:"
        Me.lblSalesRoundingAdj3.Top = 0.262!
        Me.lblSalesRoundingAdj3.Visible = False
        Me.lblSalesRoundingAdj3.Width = 0.6360002!
        '
        'lblSalesRoundingAdj4
        '
        Me.lblSalesRoundingAdj4.Height = 0.2!
        Me.lblSalesRoundingAdj4.HyperLink = Nothing
        Me.lblSalesRoundingAdj4.Left = 5.063!
        Me.lblSalesRoundingAdj4.Name = "lblSalesRoundingAdj4"
        Me.lblSalesRoundingAdj4.Style = "text-align: right; white-space: nowrap"
        Me.lblSalesRoundingAdj4.Text = "Rounding:"
        Me.lblSalesRoundingAdj4.Top = 0.262!
        Me.lblSalesRoundingAdj4.Visible = False
        Me.lblSalesRoundingAdj4.Width = 0.6370001!
        '
        'lblTotalTaxableAdj1
        '
        Me.lblTotalTaxableAdj1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalTaxableAdj1.Height = 0.2!
        Me.lblTotalTaxableAdj1.HyperLink = Nothing
        Me.lblTotalTaxableAdj1.Left = 2.917!
        Me.lblTotalTaxableAdj1.Name = "lblTotalTaxableAdj1"
        Me.lblTotalTaxableAdj1.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalTaxableAdj1.Text = "Total Sales"
        Me.lblTotalTaxableAdj1.Top = 0.4620001!
        Me.lblTotalTaxableAdj1.Visible = False
        Me.lblTotalTaxableAdj1.Width = 0.8850002!
        '
        'lblTotalTaxableAdj2
        '
        Me.lblTotalTaxableAdj2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalTaxableAdj2.Height = 0.2!
        Me.lblTotalTaxableAdj2.HyperLink = Nothing
        Me.lblTotalTaxableAdj2.Left = 3.802!
        Me.lblTotalTaxableAdj2.Name = "lblTotalTaxableAdj2"
        Me.lblTotalTaxableAdj2.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalTaxableAdj2.Text = "Total Sales"
        Me.lblTotalTaxableAdj2.Top = 0.4620001!
        Me.lblTotalTaxableAdj2.Visible = False
        Me.lblTotalTaxableAdj2.Width = 0.6249998!
        '
        'lblTotalTaxableAdj3
        '
        Me.lblTotalTaxableAdj3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalTaxableAdj3.Height = 0.2!
        Me.lblTotalTaxableAdj3.HyperLink = Nothing
        Me.lblTotalTaxableAdj3.Left = 4.438!
        Me.lblTotalTaxableAdj3.Name = "lblTotalTaxableAdj3"
        Me.lblTotalTaxableAdj3.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalTaxableAdj3.Text = "Total Sales"
        Me.lblTotalTaxableAdj3.Top = 0.4620001!
        Me.lblTotalTaxableAdj3.Visible = False
        Me.lblTotalTaxableAdj3.Width = 0.6240001!
        '
        'lblTotalTaxableAdj4
        '
        Me.lblTotalTaxableAdj4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalTaxableAdj4.Height = 0.2!
        Me.lblTotalTaxableAdj4.HyperLink = Nothing
        Me.lblTotalTaxableAdj4.Left = 5.063!
        Me.lblTotalTaxableAdj4.Name = "lblTotalTaxableAdj4"
        Me.lblTotalTaxableAdj4.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalTaxableAdj4.Text = "Total Sales"
        Me.lblTotalTaxableAdj4.Top = 0.4620001!
        Me.lblTotalTaxableAdj4.Visible = False
        Me.lblTotalTaxableAdj4.Width = 0.6370001!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label6, Me.Label8, Me.Line2, Me.Line3, Me.lblTitlePerPage, Me.Label11, Me.Label13, Me.Label15, Me.Label17, Me.Label24, Me.Label25, Me.Label26, Me.Label34, Me.Label35, Me.Label3, Me.Label4})
        Me.PageHeader.Height = 0.719!
        Me.PageHeader.Name = "PageHeader"
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single), Nothing, Nothing, Nothing, Nothing)
        Me.Shape14.Top = 0.3125!
        Me.Shape14.Width = 6.3745!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-size: 10pt; text-align: left; ddo-char-set: 1"
        Me.Label6.Text = "Code"
        Me.Label6.Top = 0.5!
        Me.Label6.Width = 0.5!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.5625!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 10pt; ddo-char-set: 1"
        Me.Label8.Text = "Product"
        Me.Label8.Top = 0.5!
        Me.Label8.Width = 2.0625!
        '
        'Line2
        '
        Me.Line2.Height = 0.01250005!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.6875!
        Me.Line2.Width = 6.3745!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.437!
        Me.Line2.Y1 = 0.6875!
        Me.Line2.Y2 = 0.7!
        '
        'Line3
        '
        Me.Line3.Height = 0.0004999936!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.312!
        Me.Line3.Width = 6.3745!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.437!
        Me.Line3.Y1 = 0.3125!
        Me.Line3.Y2 = 0.312!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.5!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Label11
        '
        Me.Label11.Height = 0.2!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 3.177!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label11.Text = "Sales"
        Me.Label11.Top = 0.5!
        Me.Label11.Width = 0.625!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 2.625!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label13.Text = "Qty"
        Me.Label13.Top = 0.5!
        Me.Label13.Width = 0.552!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 3.802!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label15.Text = "Tax 2"
        Me.Label15.Top = 0.312!
        Me.Label15.Width = 0.625!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 3.802!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label17.Text = "Sales"
        Me.Label17.Top = 0.5!
        Me.Label17.Width = 0.625!
        '
        'Label24
        '
        Me.Label24.Height = 0.2!
        Me.Label24.HyperLink = Nothing
        Me.Label24.Left = 4.438!
        Me.Label24.Name = "Label24"
        Me.Label24.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label24.Text = "Sales"
        Me.Label24.Top = 0.5!
        Me.Label24.Width = 0.625!
        '
        'Label25
        '
        Me.Label25.Height = 0.2!
        Me.Label25.HyperLink = Nothing
        Me.Label25.Left = 4.438!
        Me.Label25.Name = "Label25"
        Me.Label25.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label25.Text = "Tax 3"
        Me.Label25.Top = 0.312!
        Me.Label25.Width = 0.625!
        '
        'Label26
        '
        Me.Label26.Height = 0.2!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 3.177!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label26.Text = "Tax 1"
        Me.Label26.Top = 0.312!
        Me.Label26.Width = 0.6254997!
        '
        'Label34
        '
        Me.Label34.Height = 0.2!
        Me.Label34.HyperLink = Nothing
        Me.Label34.Left = 5.063!
        Me.Label34.Name = "Label34"
        Me.Label34.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label34.Text = "Tax 4"
        Me.Label34.Top = 0.312!
        Me.Label34.Width = 0.625!
        '
        'Label35
        '
        Me.Label35.Height = 0.2!
        Me.Label35.HyperLink = Nothing
        Me.Label35.Left = 5.063!
        Me.Label35.Name = "Label35"
        Me.Label35.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label35.Text = "Sales"
        Me.Label35.Top = 0.5!
        Me.Label35.Width = 0.625!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.25!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0625!
        Me.lblSiteName.Width = 4.0!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 6.3125!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 6.375!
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
        Me.lblPrintDate.Left = 0.0625!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0625!
        Me.lblPrintDate.Width = 1.125!
        '
        'Label3
        '
        Me.Label3.Height = 0.2!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 5.7!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label3.Text = "Web Tax"
        Me.Label3.Top = 0.312!
        Me.Label3.Width = 0.625!
        '
        'Label4
        '
        Me.Label4.Height = 0.2!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 5.7!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 10pt; text-align: right; ddo-char-set: 1"
        Me.Label4.Text = "Sales"
        Me.Label4.Top = 0.5!
        Me.Label4.Width = 0.625!
        '
        'lblCollectTaxSales
        '
        Me.lblCollectTaxSales.Height = 0.2!
        Me.lblCollectTaxSales.HyperLink = Nothing
        Me.lblCollectTaxSales.Left = 5.7!
        Me.lblCollectTaxSales.Name = "lblCollectTaxSales"
        Me.lblCollectTaxSales.Style = "text-align: right; white-space: nowrap"
        Me.lblCollectTaxSales.Text = "NonC Sales"
        Me.lblCollectTaxSales.Top = 0.008!
        Me.lblCollectTaxSales.Width = 0.625!
        '
        'lblTTLCollectTax
        '
        Me.lblTTLCollectTax.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTTLCollectTax.Height = 0.2!
        Me.lblTTLCollectTax.HyperLink = Nothing
        Me.lblTTLCollectTax.Left = 5.7!
        Me.lblTTLCollectTax.Name = "lblTTLCollectTax"
        Me.lblTTLCollectTax.Style = "text-align: right; white-space: nowrap"
        Me.lblTTLCollectTax.Text = "Sales"
        Me.lblTTLCollectTax.Top = 0.06199998!
        Me.lblTTLCollectTax.Width = 0.6370001!
        '
        'lblCollectSalesRoundingAdj
        '
        Me.lblCollectSalesRoundingAdj.Height = 0.2!
        Me.lblCollectSalesRoundingAdj.HyperLink = Nothing
        Me.lblCollectSalesRoundingAdj.Left = 5.688!
        Me.lblCollectSalesRoundingAdj.Name = "lblCollectSalesRoundingAdj"
        Me.lblCollectSalesRoundingAdj.Style = "text-align: right; white-space: nowrap"
        Me.lblCollectSalesRoundingAdj.Text = "Rounding:"
        Me.lblCollectSalesRoundingAdj.Top = 0.262!
        Me.lblCollectSalesRoundingAdj.Visible = False
        Me.lblCollectSalesRoundingAdj.Width = 0.6370001!
        '
        'lblCollectTotalTaxableAdj
        '
        Me.lblCollectTotalTaxableAdj.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblCollectTotalTaxableAdj.Height = 0.2!
        Me.lblCollectTotalTaxableAdj.HyperLink = Nothing
        Me.lblCollectTotalTaxableAdj.Left = 5.688!
        Me.lblCollectTotalTaxableAdj.Name = "lblCollectTotalTaxableAdj"
        Me.lblCollectTotalTaxableAdj.Style = "text-align: right; white-space: nowrap"
        Me.lblCollectTotalTaxableAdj.Text = "Total Sales"
        Me.lblCollectTotalTaxableAdj.Top = 0.462!
        Me.lblCollectTotalTaxableAdj.Visible = False
        Me.lblCollectTotalTaxableAdj.Width = 0.6370001!
        '
        'lblCollectSalesTaxLabel
        '
        Me.lblCollectSalesTaxLabel.Height = 0.2!
        Me.lblCollectSalesTaxLabel.HyperLink = Nothing
        Me.lblCollectSalesTaxLabel.Left = 3.375!
        Me.lblCollectSalesTaxLabel.Name = "lblCollectSalesTaxLabel"
        Me.lblCollectSalesTaxLabel.Style = "text-align: right; white-space: nowrap"
        Me.lblCollectSalesTaxLabel.Text = "Web Sales Tax:"
        Me.lblCollectSalesTaxLabel.Top = 2.123!
        Me.lblCollectSalesTaxLabel.Width = 1.6875!
        '
        'lblCollectSalesTax
        '
        Me.lblCollectSalesTax.Height = 0.2!
        Me.lblCollectSalesTax.HyperLink = Nothing
        Me.lblCollectSalesTax.Left = 5.062!
        Me.lblCollectSalesTax.Name = "lblCollectSalesTax"
        Me.lblCollectSalesTax.Style = "text-align: right; white-space: nowrap"
        Me.lblCollectSalesTax.Text = "Total Sales:"
        Me.lblCollectSalesTax.Top = 2.123!
        Me.lblCollectSalesTax.Width = 1.1875!
        '
        'rptINVSalesTaxMulti
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.489583!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
            "-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Norm" &
            "al"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bo" &
            "ld; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
            "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Norm" &
            "al"))
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTax1Sales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTax2Sales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTax3Sales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTax4Sales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBorder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLTax1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLTax2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLTax3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLTax4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTax4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTax4Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTax3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTax3Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTax2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTax2Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesTaxLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxTotalHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRoundingAdjustments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesRoundingAdj1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesRoundingAdj2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesRoundingAdj3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesRoundingAdj4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalTaxableAdj1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalTaxableAdj2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalTaxableAdj3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalTaxableAdj4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCollectTaxSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTTLCollectTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCollectSalesRoundingAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCollectTotalTaxableAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCollectSalesTaxLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCollectSalesTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

  ''' <summary>
  ''' Runs once for each page footer that is formatted, so it also counts the pages.
  ''' </summary>
  Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
    ' Counts pages as their footers are formatted. The total after "of " comes from txtPageCount's
    ' PageCount summary.
    _iPageNumber += 1
    ReportFooterSettings(Me.lblSiteName)
    ' The page count itself is appended by txtPageCount, which sits right after this label.
    lblPage.Text = "Page " & _iPageNumber & " of "
    lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
  End Sub

  ''' <summary>
  ''' Runs once before any data is fetched. It loads all invoices and detail rows that Detail_Format
  ''' filters later.
  ''' </summary>
  Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
    ' Reset so that a second run numbers its pages from 1 again.
    _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
        ' Aligns the subtitle text box to the right before the header is formatted.
        lblSubTitle.Alignment = GrapeCity.ActiveReports.Document.Section.TextAlignment.Right
        ' Holds the detail list's count after the previous invoice's lookups. Example: with 10
        ' rows after the last invoice, if the linked lookup adds none the count stays 10, the
        ' fallback lookup runs, and if it adds 3 rows the next invoice compares against 13.
        Dim previousCount As Integer = 0
        Dim _Invoice As Transaction
        ' Clears all lists to ensure there is no transactions being counted twice
        _CollectInventoryDetails.Clear()
        _NonCollectInventoryDetails.Clear()

        ' The invoice loops below run over whatever the two invoice lists hold after every
        ' customer has been queried.
        For Each _Customer In _Customers
            ' Finds existing invoices based on the customerid selected in the condition drop down
            _CustomerCollectInvoices.DBFind(False, TransactionList.DBFindEnum.CustomerInvoicesPostedByEntityIDOnlyCollect, _Customer.EntityID, 0, Me.StartDate, Me.EndDate)
            ' Collect and regular invoices come from two separate searches, so an invoice is
            ' counted in only one of the two lists.
            _CustomerNonCollectInvoices.DBFind(False, TransactionList.DBFindEnum.CustomerInvoicesPostedByEntityIDNoCollect, _Customer.EntityID, 0, Me.StartDate, Me.EndDate)
        Next
         ' This For Each loop builds a database of Linked Inventory Details by the Customer ID, which is later used to total
         '   up the AmountTaxedSeparately fields and CustomerDetail fields to generate the total collected tax fields.
             For Each _Invoice In _CustomerCollectInvoices

          ' Voided invoices add neither detail rows nor transaction IDs.
          If _Invoice.IsVoided = False Then
              ' this _LinkedInventoryDetails.DBFind criteria joins in the addition table for the _Invoice.InvoiceID. If it finds
              '    matching records, previousCount will equal the number of invoices found, so a second If statement is used to find inventory detailes using the _Invoice.TransactionID
              '    which is part of the parent record. This allows the criteria statement to link transactions while avoiding double counting them
                _CollectInventoryDetails.DBFind( _
                     False, _
                     InventoryDetailList.DBFindEnum.ResidentSaleDetailsByTransactionID, _
                     _Invoice.TransactionID)
                ' Relies on DBFind appending to the list. If the linked lookup added no rows, the
                ' parent lookup is tried for the same invoice.
                If _CollectInventoryDetails.Count = previousCount Then
                    ' Fallback lookup by the invoice's own TransactionID, used only when the
                    ' linked lookup found nothing for this invoice.
                    _CollectInventoryDetails.DBFind(False, InventoryDetailList.DBFindEnum.ByTransactionID, _
                     _Invoice.TransactionID)
                End If
                ' The transaction ID is recorded whether or not any detail rows were found for it.
                BuildTransactionHash(_Invoice.PrimaryEntityID, _Invoice.TransactionID, _CollectTableOfTransactions)
                ' This must follow both lookups, so the next invoice compares against a count that
                ' includes this invoice's rows.
                previousCount = _CollectInventoryDetails.Count
          End If
        Next
        ' Reset because the next loop counts a different list.
        previousCount = 0
        ' Same steps as the collect loop, applied to the regular invoices and the regular detail
        ' list.
        For Each _Invoice In _CustomerNonCollectInvoices

          If _Invoice.IsVoided = False Then
              ' this _LinkedInventoryDetails.DBFind criteria joins in the addition table for the _Invoice.TransactionID. If it finds
              '    matching records, previousCount will equal the number of invoices found, so a second If statement is used to find inventory detailes using the _Invoice.TransactionID
              '    which is part of the parent record. This allows the criteria statement to link transactions while avoiding double counting them
              _NonCollectInventoryDetails.DBFind( _
                  False, _
                  InventoryDetailList.DBFindEnum.ResidentSaleDetailsByTransactionID, _
                  _Invoice.TransactionID)
              ' Same count check as the collect loop, using the regular list's count.
              If _NonCollectInventoryDetails.Count = previousCount Then
                  ' Fallback lookup for regular invoices, by TransactionID.
                  _NonCollectInventoryDetails.DBFind( _
                   False, _
                   InventoryDetailList.DBFindEnum.ByTransactionID, _
                   _Invoice.TransactionID)
              End If
              ' Records the ID in the regular table, which the regular filters of Detail_Format
              ' read.
              BuildTransactionHash(_Invoice.PrimaryEntityID, _Invoice.TransactionID, _NonCollectTableOfTransactions)
              ' Updated after both lookups so the next invoice compares against a count that
              ' includes this invoice's rows.
              previousCount = _NonCollectInventoryDetails.Count
          End If
        Next
    End Sub

  ''' <summary>
  ''' Runs before the footer of the same page, so _iPageNumber is the number of pages already
  ''' finished.
  ''' </summary>
  Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
    lblTitlePerPage.Text = _sTitle
    ' The page counter is still 0 while the first page header is formatted, so page one always
    ' shows its header.
    If _iPageNumber = 0 Then
      PageHeader.Visible = True
    Else
      ' On later pages the user option decides whether the page header is shown.
      PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter(vbNullString)
    End If
    ' The per-page title appears only from the second page on, because the report header already
    ' shows the title on page one.
    If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
  End Sub

  ''' <summary>
  ''' Copies the title into the report header once, at the start of the report.
  ''' </summary>
  Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
      lblTitle.Text = _sTitle
        ' SubTitle must be set, even to an empty string, before the report header is formatted.
        If SubTitle.Length > 0 Then
            lblSubTitle.Text = SubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
  End Sub

  ''' <summary>
  ''' Runs once per product row that FetchData produced. It sums every customer's sales of the
  ''' current product into one row.
  ''' </summary>
  Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
    ' These totals span every customer for the current product and are reset only when the next
    ' row is formatted. Storing a Long sum in these Integers throws OverflowException when it
    ' exceeds the Integer range.
    Dim TotalTax1Sales As Integer
    Dim TotalNonC1Sales As Integer
    Dim TotalNonC2Sales As Integer
    Dim TotalNonC3Sales As Integer
    Dim TotalNonC4Sales As Integer
    Dim TotalSales As Integer

    ' _Product is Nothing once FetchData has reported the end of the products, and then nothing is
    ' formatted.
    If Not _Product Is Nothing Then
        ' Each customer adds into the product totals, and one customer can add a regular record, a
        ' web record, or both.
        For Each _Customer In _Customers
            ' Set only after a customer is found to have sales. It stays Nothing for customers
            ' without sales.
            Dim CustomerPrice As libLockdown.ProductPrice
            ' All these locals are initialized explicitly, so they restart at 0 for each customer.
            ' The totals calls below write their ByRef outputs into them.
            Dim RegularPrices As Long = 0
            Dim CollectRegularPrices As Long = 0
            Dim RegularFullSales As Long = 0
            Dim RegularSales As Long = 0
            Dim RegularCollectSales As Long = 0
            Dim CollectRegularSales As Long = 0
            Dim Tax1Sales As Integer = 0
            Dim Tax2Sales As Integer = 0
            Dim Tax3Sales As Integer = 0
            Dim Tax4Sales As Integer = 0
            Dim CollectTax1Sales As Integer = 0
            Dim CollectTax2Sales As Integer = 0
            Dim CollectTax3Sales As Integer = 0
            Dim CollectTax4Sales As Integer = 0
            Dim PriceListID As Integer = 0
            Dim WholesaleFullSales As Long = 0
            Dim WholesalePrices As Long = 0
            Dim WholesaleCollectSales As Long = 0
            Dim CollectWholesaleSales As Long = 0
            Dim RegularNotTaxableSales As Long = 0
            Dim RegularNotTaxableTotalSales As Long = 0
            Dim CollectNotTaxableSales As Long = 0
            Dim CollectNotTaxableTotalSales As Long = 0

            ' Set inside the loop, but the product is the same for every iteration, so the row
            ' shows one code and description.
            lblCode.Text = _Product.OrderCode
            lblProduct.Text = _Product.ShortDescription

      ' The lines below total up the sales on the Product level
      '   by scanning through the previously linked transactions based on the CustomerID
      '   The CustomerPriceHash links the Customer of the item sold (including different customers)
      '     with the Price List assigned to that Customer. This is important because the report
      '     is done at the ProductID level, not the InventoryID level
            _NonCollectInventoryDetails.GetResidentTotals(String.Format( _
                                                                    "ProductID = {0} AND Type = 5 AND TransactionID IN (-1{1})", _
                                                                   _Product.ProductID, _
                                                                   _NonCollectTableOfTransactions(_Customer.EntityID) _
                                                                   ), _
                                                                    RegularFullSales, _
                                                                    0, _
                                                                    RegularSales, _
                                                                    RegularPrices, _
                                                                    True, _
                                                                    Tax1Sales, _
                                                                    Tax2Sales, _
                                                                    Tax3Sales, _
                                                                    Tax4Sales, _
                                                                    0, _
                                                                    0, _
                                                                    False, _
                                                                    True, _
                                                                    RegularNotTaxableTotalSales, _
                                                                    RegularNotTaxableSales)
            ' Each filter differs from the others only in the list it searches and the Type value.
            ' The transaction string is appended after -1, giving for example "TransactionID IN
            ' (-1, 12, 15)". A customer without transactions yields "IN (-1)".
            _CollectInventoryDetails.GetResidentTotals(String.Format( _
                                                                    "ProductID = {0} AND Type = 5 AND TransactionID IN (-1{1})", _
                                                                   _Product.ProductID, _
                                                                    _CollectTableOfTransactions(_Customer.EntityID)), _
                                                                    RegularCollectSales, _
                                                                    0, _
                                                                    CollectRegularSales, _
                                                                    CollectRegularPrices, _
                                                                    True, _
                                                                    CollectTax1Sales, _
                                                                    CollectTax2Sales, _
                                                                    CollectTax3Sales, _
                                                                    CollectTax4Sales, _
                                                                    0, _
                                                                    0, _
                                                                    False, _
                                                                    True, _
                                                                    CollectNotTaxableTotalSales, _
                                                                    CollectNotTaxableSales)
            ' Wholesale totals read Type = 4 rows of the regular invoices, giving
            ' WholesaleFullSales and WholesalePrices.
            _NonCollectInventoryDetails.GetWholesaleTotals( _
                                                          String.Format( _
                                                                    "ProductID = {0} AND Type = 4 AND TransactionID IN (-1{1})", _
                                                                   _Product.ProductID, _
                                                                    _NonCollectTableOfTransactions(_Customer.EntityID) _
                                                                    ), _
                                                                    WholesaleFullSales, _
                                                                    0, _
                                                                    0, _
                                                                    WholesalePrices, _
                                                                    True, _
                                                                    0, _
                                                                    0, _
                                                                    False)
            ' Collect wholesale totals. CollectWholesaleSales takes the fourth argument, the same
            ' position that WholesalePrices takes above, so it is tested like a price output.
            _CollectInventoryDetails.GetWholesaleTotals( _
                                                     String.Format( _
                                                                    "ProductID = {0} AND Type = 4 AND TransactionID IN (-1{1})", _
                                                                   _Product.ProductID, _
                                                                    _CollectTableOfTransactions(_Customer.EntityID) _
                                                                    ), _
                                                                   WholesaleCollectSales, _
                                                                   0, _
                                                                   0, _
                                                                   CollectWholesaleSales, _
                                                                   True, _
                                                                   0, _
                                                                   0, _
                                                                   False)

            ' TotalSales is checked before hiding the row because it already holds the figures of
            ' earlier customers for this product.
            If RegularPrices = 0 AndAlso _
                      CollectRegularPrices = 0 AndAlso _
                      WholesalePrices = 0 AndAlso _
                      CollectWholesaleSales = 0 AndAlso _
                      RegularFullSales = 0 AndAlso _
                      RegularCollectSales = 0 AndAlso _
                      WholesaleFullSales = 0 AndAlso _
                      WholesaleCollectSales = 0 Then
                If TotalSales = 0 Then Detail.Visible = False
            Else
                ' A customer missing from the hash yields Nothing, which converts to 0. The price
                ' lookup below then finds no price and the report stops.
                PriceListID = _CustomerPricesHash(_Customer.EntityID)
                ' Reassigns _PriceList to this customer's list, which the IsTaxable tests below
                ' read.
                _PriceList = _PriceLists.Find(libLockdown.PriceListList.FindEnum.ByID, PriceListID)

         ' The price is found by product ID and price list ID, so a customer whose list lacks this
         ' product gets Nothing here.
         CustomerPrice = _CustPrices.Find(libLockdown.ProductPriceList.FindEnum.ByProductIDAndPriceList, _Product.ProductID, PriceListID)
          ' Every product with sales must have a price in the customer's price list. Otherwise the
          ' user sees a message and formatting is aborted with an exception.
          If CustomerPrice Is Nothing Then
              ' The message box blocks until the user closes it, and only then is the exception
              ' thrown.
              MsgBox("The customer site needs a Price list assigned.", MsgBoxStyle.Critical)
              Throw New Exception("The customer site does not have a Price list assigned.")
          End If
                ' The regular block runs when a price output or RegularFullSales is nonzero. If
                ' only WholesaleFullSales is nonzero, this block is skipped for the customer.
                If Not (RegularPrices = 0 AndAlso WholesalePrices = 0) OrElse RegularFullSales <> 0 Then
                    ' Turns the row back on even if an earlier customer without sales hid it.
                    Detail.Visible = True
                    ' Each column base stays 0 unless its tax flag or tax amount is set below.
                    Dim BasePrices1 As Integer
                    Dim BasePrices2 As Integer
                    Dim BasePrices3 As Integer
                    Dim BasePrices4 As Integer
                    Dim AmountTaxedSeparately As Integer
                    Dim BasePrices As Integer
                                BasePrices1 = 0
                                BasePrices2 = 0
                                BasePrices3 = 0
                                BasePrices4 = 0
                                AmountTaxedSeparately = 0
                                AmountTaxedSeparately = RegularPrices * CustomerPrice.ExemptAmount

                    ' If the price list is not taxable, there will be no tax1 for any of the sales.
                    '   Therefore, the report checks if any of the sales amounts could have been taxable.
                    '   If the sales amount is not taxable, then the amount is added to regular base prices
                    If Not _PriceList.IsTaxable Then
                        ' Supplies the customer's tax rates for GetBasePrice.
                        Dim priceListCustomerDetail As libLockdown.CustomerDetail = _Customer.GetCustomerDetail()

                        ' This section of code retrieves the sales amounts that are taxed so the report
                        ' will be taxed by proportioning the different customer sales minus the taxed sales amounts.
                        ' This formula is needed because a report based by product may have multiple sales occur to
                        ' different customers with different tax rates for a single given product, so calculating taxes
                        ' during a sale will lead to inaccurate tax totals.
                        If Not CustomerPrice.IsTaxable _
                          AndAlso Not CustomerPrice.IsTaxable2 _
                          AndAlso Not CustomerPrice.IsTaxable3 _
                          AndAlso Not CustomerPrice.IsTaxable4 Then
                            ' With no tax flag set, the whole amount is non-taxable, which leaves
                            ' RegularNotTaxableTotalSales at 0.
                            RegularNotTaxableSales = RegularFullSales
                        Else
                            ' Example: RegularPrices 2 and TaxExemptAmount 150 give 300 not
                            ' taxable. With RegularFullSales 1000, the next line leaves 700.
                            RegularNotTaxableSales = RegularPrices * CustomerPrice.TaxExemptAmount
                        End If
                        ' In spite of its name, RegularNotTaxableTotalSales holds the taxable
                        ' remainder from here on. This remainder is what gets grouped and
                        ' converted to base prices.
                        RegularNotTaxableTotalSales = RegularFullSales - RegularNotTaxableSales
                        ' One BasePrices value is computed from the taxable remainder and the four
                        ' tax outputs, then copied below to every column whose flag is set.
                        BasePrices = priceListCustomerDetail.GetBasePrice(CustomerPrice, RegularNotTaxableTotalSales, Tax1Sales, Tax2Sales, Tax3Sales, Tax4Sales, 0, 0, 0, 0, 0)

                        ' Feeds the grouped totals that the footer uses for price lists whose
                        ' markup method recomputes tax.
                        AddSalesToSegragatedTaxes(_Customer.EntityID, RegularNotTaxableTotalSales, CustomerPrice.IsTaxable, CustomerPrice.IsTaxable2, CustomerPrice.IsTaxable3, CustomerPrice.IsTaxable4, _TaxInfoList)

                        ' A price taxed by two taxes shows the same base in both of those columns.
                        If CustomerPrice.IsTaxable Then BasePrices1 = BasePrices
                        If CustomerPrice.IsTaxable2 Then BasePrices2 = BasePrices
                        If CustomerPrice.IsTaxable3 Then BasePrices3 = BasePrices
                        If CustomerPrice.IsTaxable4 Then BasePrices4 = BasePrices
                    Else
                        'Tax1Sales taken from GetResidentTotals in InventoryLine
                        BasePrices = RegularFullSales
                        ' An Integer in an If test is True when it is nonzero, so any nonzero tax
                        ' amount marks the column as taxable.
                        If Tax1Sales Then BasePrices1 = RegularNotTaxableTotalSales
                        ' In this branch RegularNotTaxableTotalSales keeps the value that
                        ' GetResidentTotals wrote into it, because the subtraction above runs only
                        ' for non-taxable price lists.
                        If Tax2Sales Then BasePrices2 = RegularNotTaxableTotalSales
                        If Tax3Sales Then BasePrices3 = RegularNotTaxableTotalSales
                        If Tax4Sales Then BasePrices4 = RegularNotTaxableTotalSales
                    End If
                    ' The column names are shifted by one: TotalNonC1Sales holds tax 2,
                    ' TotalNonC2Sales holds tax 3 and TotalNonC3Sales holds tax 4. TotalNonC4Sales
                    ' holds the web column. Keep this mapping in line with the labels at the end
                    ' of the method.
                    TotalTax1Sales = TotalTax1Sales + BasePrices1
                    TotalNonC1Sales = TotalNonC1Sales + BasePrices2
                    TotalNonC2Sales = TotalNonC2Sales + BasePrices3
                    TotalNonC3Sales = TotalNonC3Sales + BasePrices4

                    ' Adds the price outputs of both regular totals calls. This sum is what the
                    ' Qty column shows.
                    TotalSales += RegularPrices + WholesalePrices
                    ' A new record per customer and product, so GetTotals can regroup the figures
                    ' by customer in the footer.
                    Dim ItemSalesTax As New ItemTax()
                    ItemSalesTax.CustomerID = _Customer.EntityID
                    ItemSalesTax.PriceListID = PriceListID
                    ItemSalesTax.SalesTax1 = Tax1Sales
                    ItemSalesTax.SalesTax2 = Tax2Sales
                    ItemSalesTax.SalesTax3 = Tax3Sales
                    ItemSalesTax.SalesTax4 = Tax4Sales
                    ItemSalesTax.Tax1Sales = BasePrices1
                    ItemSalesTax.Tax2Sales = BasePrices2
                    ItemSalesTax.Tax3Sales = BasePrices3
                    ItemSalesTax.Tax4Sales = BasePrices4
                    ItemSalesTax.TaxableSales += RegularNotTaxableTotalSales
                    ' Adds one record per customer and product for regular sales. GetTotals sums
                    ' these records in the footer.
                    _NonCollectListOfItemTax.Add(ItemSalesTax)
                End If

                ' The web block is tested independently of the regular block, so one customer can
                ' add both a regular and a web record for the same product.
                If Not (CollectRegularPrices = 0 AndAlso CollectWholesaleSales = 0) OrElse RegularCollectSales <> 0 Then
                    ' Turns the row back on for web sales, as the regular block does.
                    Detail.Visible = True
                    Dim CollectBasePrices1 As Integer = 0
                    Dim CollectAmountTaxedSeparately As Integer = 0
                    CollectAmountTaxedSeparately = CollectRegularPrices * CustomerPrice.ExemptAmount
                    Dim CollectBasePrices As Integer
                    ' Same path choice as the regular block, but checked against the web flags of
                    ' the price.
                    If Not _PriceList.IsTaxable Then
                        If Not CustomerPrice.WebTaxable _
                          AndAlso Not CustomerPrice.WebTaxable2 _
                          AndAlso Not CustomerPrice.WebTaxable3 _
                          AndAlso Not CustomerPrice.WebTaxable4 Then
                            CollectNotTaxableSales = RegularCollectSales
                        Else
                            ' Example: CollectRegularPrices 3 and TaxExemptAmount 100 give 300 not
                            ' taxable, so RegularCollectSales 900 leaves 600 taxable on the next
                            ' line.
                            CollectNotTaxableSales = CollectRegularPrices * CustomerPrice.TaxExemptAmount
                        End If
                        ' As in the regular block, this now holds the taxable remainder that is
                        ' grouped and converted.
                        CollectNotTaxableTotalSales = RegularCollectSales - CollectNotTaxableSales
                        ' GetBasePriceWeb receives the web tax outputs. Its result is used as the
                        ' web base only when WebTaxable is set.
                        CollectBasePrices = _Customer.GetCustomerDetail().GetBasePriceWeb(CustomerPrice, CollectNotTaxableTotalSales, CollectTax1Sales, CollectTax2Sales, CollectTax3Sales, CollectTax4Sales, 0, 0, 0, 0, 0)
                        ' Web groups go to _CollectTaxInfoList, which the footer reads with the
                        ' web rates.
                        AddSalesToSegragatedTaxes(_Customer.EntityID, CollectNotTaxableTotalSales, CustomerPrice.WebTaxable, CustomerPrice.WebTaxable2, CustomerPrice.WebTaxable3, CustomerPrice.WebTaxable4, _CollectTaxInfoList)
                    Else
                        ' Taxable price list path. CollectBasePrices is used below only if the
                        ' price is web taxable.
                        CollectBasePrices = RegularCollectSales
                        ' A nonzero collect tax amount marks the web column as taxable, using the
                        ' remainder that GetResidentTotals wrote.
                        If CollectTax1Sales Then CollectBasePrices1 = CollectNotTaxableTotalSales
                    End If
                    ' This applies in both branches and replaces the value set just above whenever
                    ' the price is web taxable.
                    If CustomerPrice.WebTaxable Then CollectBasePrices1 = CollectBasePrices
                    ' Adds the collect price outputs to the Qty total as well.
                    TotalSales += CollectRegularPrices + CollectWholesaleSales
                    ' TotalNonC4Sales feeds the web sales column.
                    TotalNonC4Sales = TotalNonC4Sales + CollectBasePrices1
                    ' The web record fills only the slot 1 fields and TaxableSales, so GetTotals
                    ' on the collect list returns 0 for slots 2 to 4.
                    Dim CollectItemTax As New ItemTax()
                    CollectItemTax.CustomerID = _Customer.EntityID
                    CollectItemTax.PriceListID = PriceListID
                    CollectItemTax.SalesTax1 = CollectTax1Sales
                    CollectItemTax.Tax1Sales = CollectBasePrices1
                    CollectItemTax.TaxableSales += CollectNotTaxableTotalSales
                    _CollectListOfItemTax.Add(CollectItemTax)
                End If
            End If
        Next
        ' The Qty column shows TotalSales, the sum of the price outputs of both totals calls.
        lblQty.Text = TotalSales
        ' All five columns are written for every row, including rows that Detail.Visible hides.
        lblTax1Sales.Text = MoneyFormatShort(TotalTax1Sales)
        lblTax2Sales.Text = MoneyFormatShort(TotalNonC1Sales)
        lblTax3Sales.Text = MoneyFormatShort(TotalNonC2Sales)
        lblTax4Sales.Text = MoneyFormatShort(TotalNonC3Sales)
        lblCollectTaxSales.Text = MoneyFormatShort(TotalNonC4Sales)
    End If
  End Sub

    ''' <summary>
    ''' IDs are appended without spaces after the leading "-1".
    ''' </summary>
    Private Sub BuildIDList(ByVal EntityID As String)
        ' Allows the user to be warned about customers being filtered out due to the lack of a price list.
        _ListOfIdsToRemove += "," & EntityID
    End Sub

    ''' <summary>
    ''' Builds the comma-separated name list that RemoveCustomersWithoutProductList shows.
    ''' </summary>
    Private Sub BuildNameList(ByVal CustomerName As String)
        ' Allows the user to be warned about customers being filtered out due to the lack of a price list.
        If _CustomersLeftOut = "new string" Then
            ' The first name replaces the marker, so the message does not begin with a separator.
            _CustomersLeftOut = CustomerName
        Else
            _CustomersLeftOut += ", " & CustomerName
        End If
    End Sub

    ''' <summary>
    ''' Values start with ", " so they can be appended directly after -1 in an IN filter. Example:
    ''' transactions 12 then 15 store ", 12, 15".
    ''' </summary>
    Private Sub BuildTransactionHash(ByVal EntityID As Long, ByVal TransactionID As Long, ByRef TableOfTransactions As Hashtable)
        ' Creates a hash containing the transactionIDs of each customer with invoices in the date range
        '   this will later be used to link customer iteminvoices and the price list to the costs collected during
        '   tax calculation.
        ' If the EntityID already exists in the hash, then the transactionID is appended to
        '   the string being stored in the same hash key
        If TableOfTransactions.ContainsKey(EntityID) Then
            ' Duplicate transaction IDs for the same entity are appended again, not skipped.
            TableOfTransactions(EntityID) &= ", " & TransactionID
        Else
            'If the EntityID is not already in the hash, then a new item is added to the hash.
            TableOfTransactions.Add(EntityID, ", " & TransactionID)
        End If

    End Sub

  ''' <summary>
  ''' Called once at the end of the Customers setter, after every customer has been checked, so all
  ''' dropped names appear in a single message.
  ''' </summary>
  Private Sub RemoveCustomersWithoutProductList()
      'Function displays customers left out who don't have a price list assigned
      '   then it excludes those customers from the research since no price means no tax
      '   liabilities
      If _CustomersLeftOut <> "new string" Then MsgBox(_CustomersLeftOut & ": Customer(s) which don't have a price list assigned are left out of the report")
      ' The "-1" seed keeps the IN list non-empty. Example: dropping customers 7 and 9 gives
      ' "EntityID Not In (-1,7,9)".
      _Customers.ActivateFilter("EntityID Not In (" & _ListOfIdsToRemove & ")", "", DataViewRowState.CurrentRows)
  End Sub

  ''' <summary>
  ''' ActiveReports raises this for each record. Setting EOF to True ends the Detail rows and leads
  ''' to the report footer.
  ''' </summary>
  Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
    ' Each successful MoveNext produces one Detail row. When the enumerator is finished, EOF ends
    ' the report and _Product is cleared.
    If _ProductEnumerator.MoveNext Then
      eArgs.EOF = False
      ' Current is read only after a successful MoveNext.
      _Product = _ProductEnumerator.Current
    Else
      eArgs.EOF = True
      _Product = Nothing
    End If
  End Sub

    ''' <summary>
    ''' Controls created in InitializeComponent. Those in the Detail section are rewritten for every
    ''' product row.
    ''' </summary>
    Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblProduct As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTax1Sales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTax2Sales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTax3Sales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTax4Sales As GrapeCity.ActiveReports.SectionReportModel.Label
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
  Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
  Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label25 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label34 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label35 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private TotalBox As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblBorder As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTTLTax1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTTLTax2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTTLTax3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTTLTax4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTax4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTax4Label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTax3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTax3Label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTax2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTax2Label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSalesTaxLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTaxTotalHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Controls for the web sales column and its totals in the footer.
    ''' </summary>
    Private WithEvents lblCollectTaxSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTTLCollectTax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblCollectSalesRoundingAdj As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblCollectTotalTaxableAdj As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblCollectSalesTaxLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblCollectSalesTax As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The web counterpart of _TaxInfoList, filled only from the web sales block in Detail_Format.
    ''' </summary>
    Private _CollectTaxInfoList As New System.Collections.Generic.List(Of TaxInfo)

    ''' <summary>
    ''' Runs once after all Detail rows. It totals per customer, prints the results and then clears
    ''' the state built up during the run.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
      Dim CustomerDetail As libLockdown.CustomerDetail
      Dim CustomerPriceListID As Integer
      ' Tax totals summed over all customers. Each comes either from the recomputed tax or from
      ' the tax captured on the lines, depending on the customer's path.
      Dim TaxCollectedSeparately As Integer
      Dim Tax2CollectedSeparately As Integer
      Dim Tax3CollectedSeparately As Integer
      Dim Tax4CollectedSeparately As Integer
      Dim WebTaxCollectedSeparately As Integer
      Dim TotalTax1Sales As Integer
      Dim TotalTax2Sales As Integer
      Dim TotalTax3Sales As Integer
      Dim TotalTax4Sales As Integer
      Dim TotalWebTaxSales As Integer
      Dim SalesAdjustments1 As Integer
      Dim SalesAdjustments2 As Integer
      Dim SalesAdjustments3 As Integer
      Dim SalesAdjustments4 As Integer
      Dim SalesAdjustments5 As Integer
      Dim TotalTaxable1 As Integer
      Dim TotalTaxable2 As Integer
      Dim TotalTaxable3 As Integer
      Dim TotalTaxable4 As Integer
      Dim TotalTaxableCollect As Integer
      ' A Double, so it keeps the fractional parts lost when each recomputed tax is stored as an
      ' Integer.
      Dim TaxAdjustments As Double
      ' Each customer is totalled separately because rates and markup methods differ per customer.
      For Each PriceListCustomer As libLockdown.FinancialEntity In _Customers
        ' Supplies the customer's regular and web tax rates used on the grouped path.
        CustomerDetail = PriceListCustomer.GetCustomerDetail
        ' A customer absent from the hash gives Nothing, which converts to a lookup ID of 0.
        CustomerPriceListID = _CustomerPricesHash(PriceListCustomer.EntityID)
        _PriceList = _PriceLists.Find(libLockdown.PriceListList.FindEnum.ByID, CustomerPriceListID)

        ' These start at 0 and are set only on the grouped path.
        Dim NonCollectTax1 As Integer = 0
        Dim NonCollectTax2 As Integer = 0
        Dim NonCollectTax3 As Integer = 0
        Dim NonCollectTax4 As Integer = 0
        Dim NonCollectTaxableSales As Integer = 0
        Dim NonCollectTotalTaxSales1 As Integer = 0
        Dim NonCollectTotalTaxSales2 As Integer = 0
        Dim NonCollectTotalTaxSales3 As Integer = 0
        Dim NonCollectTotalTaxSales4 As Integer = 0
        Dim NonCollectTaxCollectedSeparately As Integer = 0
        Dim NonCollectTax2CollectedSeparately As Integer = 0
        Dim NonCollectTax3CollectedSeparately As Integer = 0
        Dim NonCollectTax4CollectedSeparately As Integer = 0
        ' Sums the regular ItemTax records of this customer into the column totals and the
        ' captured tax amounts.
        GetTotals(PriceListCustomer.EntityID, NonCollectTaxableSales, NonCollectTotalTaxSales1, NonCollectTotalTaxSales2, NonCollectTotalTaxSales3, NonCollectTotalTaxSales4, NonCollectTaxCollectedSeparately, NonCollectTax2CollectedSeparately, NonCollectTax3CollectedSeparately, NonCollectTax4CollectedSeparately, _NonCollectListOfItemTax)

        Dim CollectTax1 As Integer = 0
        Dim CollectTaxableSales As Integer = 0
        Dim CollectTotalTaxSales1 As Integer = 0
        Dim CollectTotalTaxSales2 As Integer = 0
        Dim CollectTotalTaxSales3 As Integer = 0
        Dim CollectTotalTaxSales4 As Integer = 0
        Dim CollectTaxCollectedSeparately As Integer = 0
        Dim CollectTax2CollectedSeparately As Integer = 0
        Dim CollectTax3CollectedSeparately As Integer = 0
        Dim CollectTax4CollectedSeparately As Integer = 0
        ' Same totals for the web records. Only the slot 1 outputs can be nonzero here.
        GetTotals(PriceListCustomer.EntityID, CollectTaxableSales, CollectTotalTaxSales1, CollectTotalTaxSales2, CollectTotalTaxSales3, CollectTotalTaxSales4, CollectTaxCollectedSeparately, CollectTax2CollectedSeparately, CollectTax3CollectedSeparately, CollectTax4CollectedSeparately, _CollectListOfItemTax)


        ' Chooses between the grouped-sales path and the per-line path for this customer.
        Dim UseTaxableSales As Boolean = False
        ' For these markup methods the footer rebuilds taxable sales and tax from the TaxInfo
        ' groups. For all other methods it uses the per-line totals from GetTotals.
        If _PriceList.MarkupMethod = PriceList.MarkupMethodEnum.CopySitePriceToAllAndTax _
        OrElse _PriceList.MarkupMethod = PriceList.MarkupMethodEnum.SiteMarkonPercentageAndTaxAndResMarkupAndTax _
        OrElse _PriceList.MarkupMethod = PriceList.MarkupMethodEnum.CopySitePriceToResidentAndWebAndTaxAndVendAndTax _
        Then
            ' Four markup methods in all select the grouped path, three here and one in the ElseIf
            ' below.
            UseTaxableSales = True
        ElseIf _PriceList.MarkupMethod = PriceList.MarkupMethodEnum.CopySitePriceToResidentAndVendAndTax Then
            UseTaxableSales = True
        End If

        ' Column totals always come from the per-line figures, whichever path the customer takes
        ' below.
        TotalTax1Sales += NonCollectTotalTaxSales1
        ' These column totals come from the per-line figures on both paths, so lblTTLTax labels do
        ' not change with the markup method.
        TotalTax2Sales += NonCollectTotalTaxSales2
        TotalTax3Sales += NonCollectTotalTaxSales3
        TotalTax4Sales += NonCollectTotalTaxSales4
        TotalWebTaxSales += CollectTotalTaxSales1
        ' Tests the price list found for this customer before the path is taken.
        If _PriceList Is Nothing Then
            MsgBox("The customer site needs a Price list assigned.", MsgBoxStyle.Critical)
            Throw New Exception("The customer site does not have a Price list assigned.")
        End If
        ' Grouped path. Taxable sales and tax are rebuilt from the TaxInfo groups of this
        ' customer.
        If UseTaxableSales Then
            Dim TotalTaxableSales1 As Long = 0
            Dim TotalTaxableSales2 As Long = 0
            Dim TotalTaxableSales3 As Long = 0
            Dim TotalTaxableSales4 As Long = 0
            Dim TotalTaxableSales5 As Long = 0

            ' The TaxInfo lists hold every product formatted so far, so this call must follow all
            ' Detail_Format calls.
            TotalTaxableSales1 = getSalesExcludeTaxes(PriceListCustomer.EntityID, 1, CustomerDetail, _TaxInfoList, False)
            ' Each slot sums the groups that carry that slot's flag. If the customer has no
            ' groups, for example because its price list is taxable, each call returns 0.
            TotalTaxableSales2 = getSalesExcludeTaxes(PriceListCustomer.EntityID, 2, CustomerDetail, _TaxInfoList, False)
            TotalTaxableSales3 = getSalesExcludeTaxes(PriceListCustomer.EntityID, 3, CustomerDetail, _TaxInfoList, False)
            TotalTaxableSales4 = getSalesExcludeTaxes(PriceListCustomer.EntityID, 4, CustomerDetail, _TaxInfoList, False)
            ' Web sales use only slot 1, with the web rate fields.
            TotalTaxableSales5 = getSalesExcludeTaxes(PriceListCustomer.EntityID, 1, CustomerDetail, _CollectTaxInfoList, True)

            ' Adjusted taxable totals, summed over all customers on either path.
            TotalTaxable1 += TotalTaxableSales1
            TotalTaxable2 += TotalTaxableSales2
            TotalTaxable3 += TotalTaxableSales3
            TotalTaxable4 += TotalTaxableSales4
            TotalTaxableCollect += TotalTaxableSales5

            ' The designer hides these labels. They show only when at least one customer takes the
            ' grouped-sales path.
            lblTotalTaxableAdj1.Visible = True
            lblTotalTaxableAdj2.Visible = True
            lblTotalTaxableAdj3.Visible = True
            lblTotalTaxableAdj4.Visible = True
            lblCollectTotalTaxableAdj.Visible = True

            ' Doubles keep the exact product of sales and rate before rounding.
            Dim NewTotalTax1Sales As Double = 0
            Dim NewTotalTax2Sales As Double = 0
            Dim NewTotalTax3Sales As Double = 0
            Dim NewTotalTax4Sales As Double = 0
            Dim NewTotalCollectTax1Sales As Double = 0
            Dim NewSalesAdjustments1 As Integer = 0
            Dim NewSalesAdjustments2 As Integer = 0
            Dim NewSalesAdjustments3 As Integer = 0
            Dim NewSalesAdjustments4 As Integer = 0
            Dim NewSalesCollectAdjustments As Integer = 0

            ' Tax is recomputed from the grouped tax-exclusive sales, not from the per-line
            ' figures captured in Detail_Format.
            NewTotalTax1Sales = TotalTaxableSales1 * CustomerDetail.TaxRatePercent
            ' The rate fields are used as fractions. Example: 10000 × 0.06 = 600.
            NewTotalTax2Sales = TotalTaxableSales2 * CustomerDetail.TaxRate2Percent
            NewTotalTax3Sales = TotalTaxableSales3 * CustomerDetail.TaxRate3Percent
            NewTotalTax4Sales = TotalTaxableSales4 * CustomerDetail.TaxRate4Percent
            NewTotalCollectTax1Sales = TotalTaxableSales5 * CustomerDetail.WebTaxRatePercent
            ' Assigning the Double to an Integer rounds to the nearest whole number, with ties to
            ' even. Example: 1234 × 0.0625 = 77.125 stores 77 and leaves 0.125 for TaxAdjustments.
            NonCollectTax1 = NewTotalTax1Sales
            ' Stored into Integer locals, which rounds the same way as the first slot.
            NonCollectTax2 = NewTotalTax2Sales
            NonCollectTax3 = NewTotalTax3Sales
            NonCollectTax4 = NewTotalTax4Sales
            CollectTax1 = NewTotalCollectTax1Sales
            'This ensures the sales value used in calculations will be the sales value easily divided by the tax rate
            '  this avoids the problem of an incorrect rounding value (such as at .5) being used
            TaxAdjustments += NewTotalTax1Sales - NonCollectTax1 + (NewTotalTax2Sales - NonCollectTax2) _
                      + (NewTotalTax3Sales - NonCollectTax3) + (NewTotalTax4Sales - NonCollectTax4) + (NewTotalCollectTax1Sales - CollectTax1)

            'rounding adjustment will confirm that the sales value x the sales percentage will always equal what's shown in the price list
            NewSalesAdjustments1 = TotalTaxableSales1 - NonCollectTotalTaxSales1
            ' The difference between the grouped tax-exclusive sales and the per-line column total
            ' for the same slot.
            NewSalesAdjustments2 = TotalTaxableSales2 - NonCollectTotalTaxSales2
            NewSalesAdjustments3 = TotalTaxableSales3 - NonCollectTotalTaxSales3
            NewSalesAdjustments4 = TotalTaxableSales4 - NonCollectTotalTaxSales4
            NewSalesCollectAdjustments = TotalTaxableSales5 - CollectTotalTaxSales1
            ' These totals sum over all customers that use grouped sales. Example: grouped sales
            ' of 10000 against line totals of 9998 give 2.
            SalesAdjustments1 += NewSalesAdjustments1
            SalesAdjustments2 += NewSalesAdjustments2
            SalesAdjustments3 += NewSalesAdjustments3
            SalesAdjustments4 += NewSalesAdjustments4
            SalesAdjustments5 += NewSalesCollectAdjustments

            ' The rounding labels follow the same rule as the adjusted-taxable labels above.
            lblSalesRoundingAdj1.Visible = True
            lblSalesRoundingAdj2.Visible = True
            lblSalesRoundingAdj3.Visible = True
            lblSalesRoundingAdj4.Visible = True
            lblCollectSalesRoundingAdj.Visible = True
            Label2.Visible = True
            ' On this path the printed tax comes from the recomputed Integer amounts, not from the
            ' tax captured on the lines.
            TaxCollectedSeparately += NonCollectTax1
            Tax2CollectedSeparately += NonCollectTax2
            Tax3CollectedSeparately += NonCollectTax3
            Tax4CollectedSeparately += NonCollectTax4
            WebTaxCollectedSeparately += CollectTax1
        Else
            ' Customers on the per-line path add the tax captured on each line, and their taxable
            ' totals equal the column totals. Their sales adjustments are therefore zero.
            TaxCollectedSeparately += NonCollectTaxCollectedSeparately
            ' Per-line path. The tax captured on the lines is added as is.
            Tax2CollectedSeparately += NonCollectTax2CollectedSeparately
            Tax3CollectedSeparately += NonCollectTax3CollectedSeparately
            Tax4CollectedSeparately += NonCollectTax4CollectedSeparately
            WebTaxCollectedSeparately += CollectTaxCollectedSeparately
            TotalTaxable1 += NonCollectTotalTaxSales1
            TotalTaxable2 += NonCollectTotalTaxSales2
            TotalTaxable3 += NonCollectTotalTaxSales3
            TotalTaxable4 += NonCollectTotalTaxSales4
            TotalTaxableCollect += CollectTotalTaxSales1
        End If
      Next

      ' Column totals of the per-line base prices, over all customers.
      lblTTLTax1.Text = MoneyFormatShort(TotalTax1Sales)
      lblTTLTax2.Text = MoneyFormatShort(TotalTax2Sales)
      lblTTLTax3.Text = MoneyFormatShort(TotalTax3Sales)
      lblTTLTax4.Text = MoneyFormatShort(TotalTax4Sales)
      lblTTLCollectTax.Text = MoneyFormatShort(TotalWebTaxSales)
      ' The designer texts are replaced on every footer pass.
      lblSalesTaxLabel.Text = "Sales Tax 1:"
      lblSalesTax2Label.Text = "Sales Tax 2:"
      lblSalesTax3Label.Text = "Sales Tax 3:"
      lblSalesTax4Label.Text = "Sales Tax 4:"
      lblCollectSalesTaxLabel.Text = "Web Sales Tax:"

      ' Tax totals, each the sum of recomputed and captured amounts over all customers.
      lblSalesTax.Text = MoneyFormat(TaxCollectedSeparately)
      lblSalesTax2.Text = MoneyFormat(Tax2CollectedSeparately)
      lblSalesTax3.Text = MoneyFormat(Tax3CollectedSeparately)
      lblSalesTax4.Text = MoneyFormat(Tax4CollectedSeparately)
      lblCollectSalesTax.Text = MoneyFormat(WebTaxCollectedSeparately)

      ' Stays 0 when no customer took the grouped path.
      lblRoundingAdjustments.Text = MoneyFormat(TaxAdjustments)

      ' Written on every pass, but visible only when a customer took the grouped path.
      lblTotalTaxableAdj1.Text = MoneyFormatShort(TotalTaxable1)
      lblTotalTaxableAdj2.Text = MoneyFormatShort(TotalTaxable2)
      lblTotalTaxableAdj3.Text = MoneyFormatShort(TotalTaxable3)
      lblTotalTaxableAdj4.Text = MoneyFormatShort(TotalTaxable4)
      lblCollectTotalTaxableAdj.Text = MoneyFormatShort(TotalTaxableCollect)

      ' Summed only over customers on the grouped path. Customers on the per-line path add nothing
      ' here.
      lblSalesRoundingAdj1.Text = MoneyFormatShort(SalesAdjustments1)
      lblSalesRoundingAdj2.Text = MoneyFormatShort(SalesAdjustments2)
      lblSalesRoundingAdj3.Text = MoneyFormatShort(SalesAdjustments3)
      lblSalesRoundingAdj4.Text = MoneyFormatShort(SalesAdjustments4)
      lblCollectSalesRoundingAdj.Text = MoneyFormatShort(SalesAdjustments5)


      ' These are cleared only here, after the totals. The footer must therefore run after every
      ' Detail row, and Customers must be set again before another run rebuilds
      ' _CustomerPricesHash.
      _NonCollectTableOfTransactions.Clear()
      _CollectTableOfTransactions.Clear()
      _CustomerPricesHash.Clear()
      _CollectListOfItemTax.Clear()
      _NonCollectListOfItemTax.Clear()
      _TaxInfoList.Clear()
      _CollectTaxInfoList.Clear()
    End Sub

    ''' <summary>
    ''' Resets every output to zero and then sums only the records whose CustomerID equals EntityID.
    ''' The list itself is not changed.
    ''' </summary>
    Private Sub GetTotals(ByVal EntityID As Integer, ByRef TotalTaxableSales As Integer, ByRef TotalTax1Sales As Integer, ByRef TotalTax2Sales As Integer, ByRef TotalTax3Sales As Integer, ByRef TotalTax4Sales As Integer, ByRef TotalTaxCollectedSeparately As Integer, ByRef TotalTax2CollectedSeparately As Integer, ByRef TotalTax3CollectedSeparately As Integer, ByRef TotalTax4CollectedSeparately As Integer, ByRef ListOfItemTax As ArrayList)
        ' Outputs are ByRef, so resetting them makes repeated calls with the same variables start
        ' from 0.
        TotalTaxableSales = 0
        TotalTax1Sales = 0
        TotalTax2Sales = 0
        TotalTax3Sales = 0
        TotalTax4Sales = 0

        TotalTaxCollectedSeparately = 0
        TotalTax2CollectedSeparately = 0
        TotalTax3CollectedSeparately = 0
        TotalTax4CollectedSeparately = 0

        ' The list can hold several records per customer, one for each product and block that had
        ' sales.
        For Each lItemTax As ItemTax In ListOfItemTax
            ' Records of other customers are skipped, so the list is scanned in full once per
            ' customer and per list.
            If lItemTax.CustomerID = EntityID Then
                ' These sums are Integer, and VB checks for overflow by default, so a sum past the
                ' Integer range throws OverflowException.
                TotalTaxableSales += lItemTax.TaxableSales
                TotalTax1Sales += lItemTax.Tax1Sales
                TotalTax2Sales += lItemTax.Tax2Sales
                TotalTax3Sales += lItemTax.Tax3Sales
                TotalTax4Sales += lItemTax.Tax4Sales

                ' The SalesTax fields hold the tax amounts captured on the lines, which the footer
                ' uses on the per-line path.
                TotalTaxCollectedSeparately += lItemTax.SalesTax1
                TotalTax2CollectedSeparately += lItemTax.SalesTax2
                TotalTax3CollectedSeparately += lItemTax.SalesTax3
                TotalTax4CollectedSeparately += lItemTax.SalesTax4
            End If
        Next
      End Sub

End Class
