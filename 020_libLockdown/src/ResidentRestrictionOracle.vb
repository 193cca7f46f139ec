''' <summary>
''' What a resident may buy at the kiosk: the customer site the kiosk sells for (the onsite customer
''' site), the prices his restrictions leave him there, and whether a product is restricted from
''' him.
''' </summary>
Public Class ResidentRestrictionOracle
    Private ReadOnly _Resident As FinancialEntity
    Private ReadOnly _Check As RestrictionCheck
    Private _Prices As ProductPriceList

    Public ReadOnly Property CustomerSite As FinancialEntity

    Public Sub New(ByVal Resident As FinancialEntity)
        _Resident = Resident
        _Check = New RestrictionCheck(RestrictionCheck.RCheckTypeEnum.IsKiosk, Resident)
        CustomerSite = GlobalSettings.CustomerSites.Find(CLng(GlobalSettings.UserOptions.OnsiteCustomerID("")))
    End Sub

    ''' <summary>
    ''' The site's prices less those the resident's restrictions allow none of (loaded once).
    ''' </summary>
    Public Function GetResidentsAssignedPriceList() As ProductPriceList
        If _Prices Is Nothing Then _Prices = _Check.RestrictionPrices(_Resident, _Resident.IsIndigent(), CustomerSite, Nothing)
        Return _Prices
    End Function

    ''' <summary>
    ''' True when the resident's restrictions allow him none of the product now.
    ''' </summary>
    Public Function IsResidentRestrictedFrom(ByVal Product As Product) As Boolean
        Dim Quantity As Integer = 1
        Dim Response As SetQuantityResponse = Nothing
        _Check.Check(Product, Product.GetPriceUsing(GetResidentsAssignedPriceList()), Quantity, Response)
        Return Quantity < 1
    End Function
End Class
