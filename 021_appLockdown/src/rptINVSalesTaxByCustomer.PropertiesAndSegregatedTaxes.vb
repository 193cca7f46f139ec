' Holds the state and setup for a report of sales tax by customer. It keeps customer, price-list,
' inventory-detail and transaction collections, the date range, and per-customer tax buckets.
' Setting Customers loads each customer's price list and product prices and maps the customer to
' that list. Customers with no price list go to BuildNameList and BuildIDList, then
' RemoveCustomersWithoutProductList runs and a locked enumerator is taken.
' AddSalesToSegragatedTaxes adds sales into TaxInfo buckets keyed by customer and four taxable
' flags. getSalesExcludeTaxes later reads those buckets to back the tax out of the sales for one
' tax number.
#Region "Imports"

Imports libLockdown
Imports System.Collections.Generic

#End Region

Partial Public Class rptINVSalesTaxByCustomer
    Inherits GrapeCity.ActiveReports.SectionReport

    'locals to the class
    Private _CustPrices As New ProductPriceList
    ''' <summary>
    ''' Grows as the Customers setter loads each price list by ID, and is then searched with Find to
    ''' get the matching PriceList object.
    ''' </summary>
    Private _PriceLists As New PriceListList
    ''' <summary>
    ''' Collect and non-collect data are kept in parallel fields, so each pair must be filled and
    ''' read as a matching set.
    ''' </summary>
    Private _CollectInventoryDetails As New InventoryDetailList
    Private _NonCollectInventoryDetails As New InventoryDetailList
    Private _CustomerCollectInvoices As New TransactionList
    Private _CustomerNonCollectInvoices As New TransactionList
    Private _Customers As New FinancialEntityList
    Private _Products As ProductList
    Private _StartDate As Date
    Private _EndDate As Date
    ''' <summary>
    ''' Maps a customer's EntityID to its price list ID; when a customer appears twice, the first
    ''' mapping is kept.
    ''' </summary>
    Private _CustomerPricesHash As New Hashtable
    Private _NonCollectTableOfTransactions As New Hashtable
    Private _CollectTableOfTransactions As New Hashtable
    Private _NonCollectListOfItemTax As New ArrayList
    Private _CollectListOfItemTax As New ArrayList
    Private _ListOfIdsToRemove As String = "-1"
    Private _CustomersLeftOut As String = "new string"
    ''' <summary>
    ''' Two bucket lists, one per collect group, passed into the two tax methods below and changed
    ''' in place.
    ''' </summary>
    Private _TaxInfoList As New List(Of TaxInfo)
    Private _CollectTaxInfoList As New List(Of TaxInfo)

    ''' <summary>
    ''' Does a linear search for a bucket with the same customer and all four flags. It adds to that
    ''' bucket or creates a new one. For example, (7, 500, T,F,F,F) then (7, 300, T,F,F,F) gives one
    ''' bucket with Sales 800. A later (7, 200, T,T,F,F) starts a separate bucket, because the flag
    ''' set differs.
    ''' </summary>
    Private Sub AddSalesToSegragatedTaxes(ByVal CustomerID As Integer, ByVal sales As Long, ByVal Taxable1 As Boolean, ByVal Taxable2 As Boolean, ByVal Taxable3 As Boolean, ByVal Taxable4 As Boolean, ByRef TaxInfoList As List(Of TaxInfo))
        Dim found As TaxInfo = Nothing
        For Each t As TaxInfo In TaxInfoList
            If t.CustomerID = CustomerID AndAlso t.tax1 = Taxable1 AndAlso t.tax2 = Taxable2 AndAlso t.tax3 = Taxable3 AndAlso t.tax4 = Taxable4 Then
                found = t
                Exit For
            End If
        Next

        ' No bucket matched this customer and flag combination, so the sales open a new entry.
        If found Is Nothing Then
            Dim newOne As New TaxInfo
            newOne.CustomerID = CustomerID
            newOne.Sales = sales
            newOne.tax1 = Taxable1
            newOne.tax2 = Taxable2
            newOne.tax3 = Taxable3
            newOne.tax4 = Taxable4
            TaxInfoList.Add(newOne)
        Else
            found.Sales += sales
        End If
    End Sub

    ''' <summary>
    ''' Sums this customer's buckets that have the requested tax flag set. Each bucket's Sales is
    ''' divided by 1 plus the combined rate of every tax flagged on it, using web or regular rates.
    ''' This treats stored sales as tax-inclusive and the rates as fractions. A SalesTaxNumber
    ''' outside 1 to 4, or an empty list, returns 0.
    ''' </summary>
    Private Function getSalesExcludeTaxes(ByVal CustomerID As Integer, ByVal SalesTaxNumber As Integer, ByVal CustomerDetail As CustomerDetail, ByRef TaxInfoList As List(Of TaxInfo), WebRates As Boolean) As Long
        Dim total As Long = 0
        For Each t As TaxInfo In TaxInfoList
            If t.CustomerID = CustomerID Then
                Dim addTax As Boolean = False
                ' Reset for each bucket, because each bucket can carry a different set of taxes.
                Dim TotalRate As Double = 0
                Select Case SalesTaxNumber
                    Case 1 : If t.tax1 = True Then addTax = True
                    Case 2 : If t.tax2 = True Then addTax = True
                    Case 3 : If t.tax3 = True Then addTax = True
                    Case 4 : If t.tax4 = True Then addTax = True
                End Select

                If addTax Then

                    ' All flagged taxes are added, not just the requested one, because the
                    ' bucket's sales include every tax it was charged. For example, with tax1 at
                    ' 0.06 and tax2 at 0.04, Sales 1100 divides by 1.10 to give 1000.
                    If t.tax1 Then TotalRate += If(WebRates, CustomerDetail.WebTaxRatePercent, CustomerDetail.TaxRatePercent)
                    If t.tax2 Then TotalRate += If(WebRates, CustomerDetail.WebTaxRate2Percent, CustomerDetail.TaxRate2Percent)
                    If t.tax3 Then TotalRate += If(WebRates, CustomerDetail.WebTaxRate3Percent, CustomerDetail.TaxRate3Percent)
                    If t.tax4 Then TotalRate += If(WebRates, CustomerDetail.WebTaxRate4Percent, CustomerDetail.TaxRate4Percent)

                    ' CLng rounds the running total after each bucket, using round-half-to-even,
                    ' so rounding happens once per bucket. For example, 1000 / 1.07 ≈ 934.58
                    ' becomes 935.
                    total = CLng(total + (t.Sales / (1 + TotalRate)))


                End If

            End If
        Next
        Return total
    End Function


#Region "Properties"
    ''' <summary>
    ''' Setting this property has side effects. It loads price lists and prices from the database
    ''' and may drop customers. It can throw partway through, after _Customers has already been
    ''' replaced.
    ''' </summary>
    Public Property Customers() As FinancialEntityList
        Get
            Return _Customers
        End Get
        Set(ByVal Value As FinancialEntityList)
            'check to see if customers have price lists
            _Customers = Value
            ' Each customer's detail is read once to get its price list ID; an ID of 0 means the
            ' customer has no price list.
            For Each _Customer In _Customers
                Dim iPriceListID As Integer = _Customer.GetCustomerDetail.PriceListID
                If iPriceListID <> 0 Then
                    ' Loads the price list with this ID into _PriceLists, so the Find on the next
                    ' line can return it.
                    _PriceLists.DBFind(False, libLockdown.PriceListList.DBFindEnum.ByID, iPriceListID, False)
                    _PriceList = _PriceLists.Find(PriceListList.FindEnum.ByID, iPriceListID)
                    ' Any customer on a markon-plus-tax or markup-plus-tax list stops the whole
                    ' assignment. No later customers are processed and the enumerator is not
                    ' taken.
                    If _PriceList.MarkupMethod = PriceList.MarkupMethodEnum.MarkonPercentageAndTax Or _PriceList.MarkupMethod = PriceList.MarkupMethodEnum.MarkupPercentageAndTax Then
                        Throw New System.NotImplementedException("Sales Tax Report does not currently support Markon + Tax or Markup + Tax pricing methods")
                    End If
                    ' Loads product prices for this price list into _CustPrices, once for each
                    ' customer that has a price list, including repeats of the same list.
                    _CustPrices.DBFind(False, ProductPriceList.DBFindEnum.ByPriceListID, iPriceListID)
                    ' Hashtable.Add throws on a duplicate key, so a customer listed more than once
                    ' is only mapped once.
                    If Not _CustomerPricesHash.ContainsKey(_Customer.EntityID) Then
                        _CustomerPricesHash.Add(_Customer.EntityID, _PriceList.PriceListID)
                    End If
                Else
                    ' Customers without a price list are passed by name and by ID, before the
                    ' removal step after the loop.
                    BuildNameList(_Customer.Name)
                    BuildIDList(_Customer.EntityID)
                End If
            Next _Customer
            ' Runs only after every customer has been examined, so it sees the full set gathered
            ' in the loop.
            RemoveCustomersWithoutProductList()

            ' Taken last, so the enumeration covers the customer list as it stands after
            ' RemoveCustomersWithoutProductList.
            _CustomerEnumerator = _Customers.GetLockedEnumerator
        End Set
    End Property

    ''' <summary>
    ''' The product list is stored as given; this class does not copy it or check it.
    ''' </summary>
    Public Property Products() As ProductList
        Get
            Return _Products
        End Get
        Set(ByVal Value As ProductList)
            _Products = Value
        End Set
    End Property

    ''' <summary>
    ''' The start and end dates are stored as given; nothing here checks that the start is on or
    ''' before the end.
    ''' </summary>
    Public Property StartDate() As Date
        Get
            Return _StartDate
        End Get
        Set(ByVal Value As Date)
            _StartDate = Value
        End Set
    End Property

    Public Property EndDate() As Date
        Get
            Return _EndDate
        End Get
        Set(ByVal Value As Date)
            _EndDate = Value
        End Set
    End Property
#End Region


    Private _iPageNumber As Long = 0

#Region " Public Properties "
    Private _sTitle As String = ""
    Private _SubTitle As String = ""
    ''' <summary>
    ''' Setting the title also renames the report document, so the document name always matches the
    ''' last title set.
    ''' </summary>
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            Me.Document.Name = Value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _SubTitle
        End Get
        Set(ByVal Value As String)
            _SubTitle = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' InitializeComponent creates the label, shape, line and section objects declared in the
    ''' designer fields below.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region " ActiveDataReports Designer generated code "
    ''' <summary>
    ''' Designer-created layout controls; WithEvents lets event handlers for these controls be bound
    ''' by name.
    ''' </summary>
    Private WithEvents lblTotalWebTaxableAdj4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblWebSalesTax4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblWebSalesTax4Label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblWebSalesTax3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblWebSalesTax3Label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblWebSalesTax2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblWebSalesTax2Label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblWebSalesTax1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblWebSalesTax1Label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Shape6 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblRoundingAdjustments As GrapeCity.ActiveReports.SectionReportModel.Label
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
    ''' Report sections start as Nothing and are assigned when InitializeComponent runs in the
    ''' constructor.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
    Friend WithEvents lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Friend WithEvents Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Friend WithEvents Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Friend WithEvents Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Friend WithEvents Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Friend WithEvents Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Friend WithEvents Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Friend WithEvents Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Friend WithEvents Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Friend WithEvents lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Friend WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents Label15 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents Label17 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents Label24 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents Label25 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents Label26 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents Label34 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents Label35 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents lblCustomer As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents lblTax1Sales As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents lblTax2Sales As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents lblTax3Sales As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents lblTax4Sales As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Friend WithEvents lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Friend WithEvents lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents TotalBox As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Friend WithEvents lblBorder As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents lblTTLTax1 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents lblTTLTax2 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents lblTTLTax3 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents lblTTLTax4 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents lblSalesTax4 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents lblSalesTax4Label As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents lblSalesTax3 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents lblSalesTax3Label As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents lblSalesTax2 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents lblSalesTax2Label As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents lblSalesTax As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents lblSalesTaxLabel As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Friend WithEvents lblTaxTotalHeader As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
#End Region

End Class
