Imports GrapeCity.ActiveReports.Document.Section

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class rptINVSalesCommissionReport
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Totals are Longs like the row figures they sum, so a large report's totals do not overflow.
    ''' </summary>
    Private _TotalSales As Long
    Private _TotalGrossSales As Long
    Private _TotalTaxableSales As Long
    ''' <summary>
    ''' Each rounded total has a Double twin that holds the unrounded running sum. If a Long
    ''' total is filled from its twin by CLng or implicit conversion, VB rounds halves to even, so
    ''' 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Private _TotalTaxableSalesUnrounded As Double
    Private _TotalTax1Unrounded As Double
    Private _TotalTax2Unrounded As Double
    Private _TotalTax3Unrounded As Double
    Private _TotalTax4Unrounded As Double
    Private _TotalTax1 As Long
    Private _TotalTax2 As Long
    Private _TotalTax3 As Long
    Private _TotalTax4 As Long
    Private _TotalWebTax1Unrounded As Double
    Private _TotalWebTax2Unrounded As Double
    Private _TotalWebTax3Unrounded As Double
    Private _TotalWebTax4Unrounded As Double
    Private _TotalWebTax1 As Long
    Private _TotalWebTax2 As Long
    Private _TotalWebTax3 As Long
    Private _TotalWebTax4 As Long
    Private _TotalTaxExempt As Long
    Private _TotalCommissionExempt As Long
    Private _TotalCommissionable As Long
    Private _TotalCommissionableUnrounded As Double
    Private _TotalCommissionCollectedUnrounded As Double
    Private _TotalCommissionCollected As Long
    ''' <summary>
    ''' These fields are Nothing until assigned, so any member read on them before assignment throws
    ''' a NullReferenceException.
    ''' </summary>
    Private _Customers As libLockdown.FinancialEntityList
    Private _Customer As libLockdown.FinancialEntity
    ''' <summary>
    ''' This is held as a field rather than a local, so the enumerator keeps its position between
    ''' method calls on this report.
    ''' </summary>
    Private _CustomerEnumerator As libLockdown.FinancialEntityList.EntityEnumerator
    Private _CustomerDetail As libLockdown.CustomerDetail
    Private _PriceList As libLockdown.PriceList
    Private _CustomerProductPrices As libLockdown.ProductPriceList
    Private _Products As libLockdown.ProductList
    Private _Product As libLockdown.Product
    ''' <summary>
    ''' Like the customer enumerator, this keeps its position between calls because it is a field.
    ''' </summary>
    Private _ProductEnumerator As libLockdown.ProductList.ProductsEnumerator
    Private _IsProductsReport As Boolean


    ''' <summary>
    ''' If these are never set, both dates keep Date's default of 1 January 0001, so an unset range
    ''' starts and ends on that day.
    ''' </summary>
    Public Property StartDate As Date
    Public Property EndDate As Date
    ''' <summary>
    ''' This is False unless set.
    ''' </summary>
    Public Property AllCustomers As Boolean

End Class
