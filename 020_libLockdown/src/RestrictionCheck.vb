Imports clDatabase

''' <summary>
''' Checks a resident against the restrictions: which restrictions apply to him (assigned to him,
''' or chosen by their rules), and how much of a product he may buy under their limits
''' (RestrictionLimits, with overrides) given what he has bought in the limit's period and what
''' his current order already holds.
''' </summary>
Public Class RestrictionCheck

    Public Enum RCheckTypeEnum
        Basic = 0
        NoMoneyReceipt = 1
        NoWebPack = 2
        IsKiosk = 3
        NoCommunication = 4
    End Enum

    Public Enum CollectPctTypes
        Initial = 0
        OverTime = 1
    End Enum

    ''' <summary>
    ''' Raised when a limit cuts an order line of an overridable restriction; a handler sets
    ''' Override to let the line through.
    ''' </summary>
    Public Class RestrictionAppliedEventArgs
        Public Property Resident As FinancialEntity
        Public Property Product As Product
        Public Property Restriction As Restriction
        Public Property QtyOrdered As Integer
        Public Property QtyAllowed As Integer
        Public Property Override As Boolean = False
    End Class

    Public Shared Event RestrictionApplied(ByVal e As RestrictionAppliedEventArgs)

    Private _Type As RCheckTypeEnum = RCheckTypeEnum.Basic
    Private _RestrictionID As Integer = 0
    Private _Resident As FinancialEntity
    Private _ResidentRestrictions As RestrictionList
    Private _CandidateFilter As RestrictionList
    Private _LimitCache As RestrictionLimitList
    Private _OverrideCache As RestrictionOverrideList
    Private _CheckOnly As Boolean = False

    ''' <summary>
    ''' Skip the resident's purchase history in the period limits (only the current order counts).
    ''' </summary>
    Public Property NoHistoryCheck As Boolean = False

    ''' <summary>
    ''' The order being checked, when it is a list of preorders.
    ''' </summary>
    Public Property Preorders As PreorderList

    ''' <summary>
    ''' The order being checked, when it is a list of invoice details.
    ''' </summary>
    Public Property InvoiceDetails As InvoiceDetailList

#Region "Constructors"
    ''' <summary>
    ''' Checks against every active restriction.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Checks against the one restriction.
    ''' </summary>
    Public Sub New(ByVal RestrictionID As Integer)
        _RestrictionID = RestrictionID
    End Sub

    ''' <summary>
    ''' With True, checks against the restrictions that stop communication only.
    ''' </summary>
    Public Sub New(ByVal NoCommunication As Boolean)
        If NoCommunication Then _Type = RCheckTypeEnum.NoCommunication
    End Sub

    Public Sub New(ByVal Type As RCheckTypeEnum, Optional ByVal Resident As FinancialEntity = Nothing, Optional ByVal Restrictions As RestrictionList = Nothing)
        _Type = Type
        _Resident = Resident
        _CandidateFilter = Restrictions
    End Sub
#End Region

    ''' <summary>
    ''' The resident whose orders are checked; setting another resident drops the restrictions found
    ''' for the last one.
    ''' </summary>
    Public Property Resident As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(ByVal value As FinancialEntity)
            If value Is Nothing OrElse _Resident Is Nothing OrElse value.EntityID <> _Resident.EntityID Then _ResidentRestrictions = Nothing
            _Resident = value
        End Set
    End Property

    ''' <summary>
    ''' Limits cut lines without asking for an override.
    ''' </summary>
    Public Sub SetRestrictionCheckOnly()
        _CheckOnly = True
    End Sub

    ''' <summary>
    ''' Whether the resident counts as indigent: the value given where indigent purchases are off,
    ''' else the resident's own status.
    ''' </summary>
    Public Function IsResidentIndigent(ByVal NotIndigentDefault As Boolean) As Boolean
        If _Resident Is Nothing OrElse Not Globals.GlobalSettings.UserOptions.IndigentItemPurchases Then Return NotIndigentDefault
        Return _Resident.IsIndigent
    End Function

    ''' <summary>
    ''' Limits the check to those restrictions of the list that apply to the resident.
    ''' </summary>
    Public Sub FilterByRestrictionListAndResident(ByVal Restrictions As RestrictionList, ByVal ResidentID As Integer)
        _CandidateFilter = Restrictions
        If _Resident Is Nothing OrElse _Resident.EntityID <> ResidentID Then
            Dim fl As New FinancialEntityList
            fl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, ResidentID, Nothing, Nothing)
            _Resident = If(fl.Count > 0, fl.Item(0), Nothing)
        End If
        _ResidentRestrictions = Nothing
    End Sub

#Region "Which restrictions apply"
    ''' <summary>
    ''' The restrictions this check looks at, active today.
    ''' </summary>
    Private Function LoadCandidates() As RestrictionList
        Dim l As New RestrictionList
        If _CandidateFilter IsNot Nothing Then
            _CandidateFilter.CopyInto(l.BaseDataset, "")
        ElseIf _RestrictionID > 0 Then
            l.dbfind(RestrictionList.DBFindEnum.ByID, _RestrictionID)
        Else
            Select Case _Type
                Case RCheckTypeEnum.NoMoneyReceipt
                    l.dbfind(RestrictionList.DBFindEnum.AllNoMoneyReceiptRestrictions, 0)
                Case RCheckTypeEnum.NoWebPack
                    l.dbfind(RestrictionList.DBFindEnum.ActiveNoWebPack, 0)
                Case RCheckTypeEnum.NoCommunication
                    l.dbfind(RestrictionList.DBFindEnum.AllNoCommunicationRestrictions, 0)
                Case Else
                    l.dbfind(RestrictionList.DBFindEnum.AllActive, 0)
            End Select
        End If
        Return l
    End Function

    ''' <summary>
    ''' Whether the restriction's rules choose the resident: one of its inclusive rules matches
    ''' (when it has any) and none of its exclusive rules refuses him.
    ''' </summary>
    Private Shared Function RulesMatch(ByVal Restriction As Restriction, ByVal Resident As FinancialEntity, ByVal IsIndigent As Boolean) As Boolean
        Dim rules As New RestrictionRuleList
        rules.DBFind(RestrictionRuleList.DBFindEnum.ByRestrictionID, Restriction.RestrictionID)
        If rules.Count = 0 Then Return False
        Dim hasInclusive As Boolean = False
        Dim inclusiveMatch As Boolean = False
        For Each rule As RestrictionRule In rules
            If rule.IsInclusive Then
                hasInclusive = True
                If Not inclusiveMatch AndAlso rule.IsMatch(Resident, IsIndigent) Then inclusiveMatch = True
            ElseIf Not rule.IsMatch(Resident, IsIndigent) Then
                Return False
            End If
        Next
        Return inclusiveMatch OrElse Not hasInclusive
    End Function

    ''' <summary>
    ''' The restrictions that match the resident, with the resident's indigent status of today.
    ''' </summary>
    Public Function RestrictionMatches(ByVal Resident As FinancialEntity) As RestrictionList
        Return RestrictionMatches(Resident, Resident.IsIndigent())
    End Function

    ''' <summary>
    ''' The restrictions that apply to the resident today: those assigned to him and those whose
    ''' rules choose him.
    ''' </summary>
    Public Function RestrictionMatches(ByVal Resident As FinancialEntity, ByVal IsIndigent As Boolean) As RestrictionList
        Return RestrictionMatches(Resident, IsIndigent, True)
    End Function

    ''' <summary>
    ''' With TodayOnly off, restrictions resting on today's weekday count as well.
    ''' </summary>
    Private Function RestrictionMatches(ByVal Resident As FinancialEntity, ByVal IsIndigent As Boolean, ByVal TodayOnly As Boolean) As RestrictionList
        Dim result As New RestrictionList
        If Resident Is Nothing Then Return result
        Dim candidates As RestrictionList = LoadCandidates()
        Dim assignments As New RestrictionAssignmentList
        assignments.DBFind(RestrictionAssignmentList.DBFindEnum.ByEntityIDActive, Resident.EntityID)
        Dim assigned As New HashSet(Of Integer)
        For Each a As RestrictionAssignment In assignments
            assigned.Add(a.RestrictionID)
        Next
        For Each r As Restriction In candidates
            If Not r.IsActive OrElse (TodayOnly AndAlso Not r.IsActiveToday) Then Continue For
            ' Kiosk checks leave out the restrictions excluded from the kiosk menu.
            If _Type = RCheckTypeEnum.IsKiosk AndAlso CBool(r.DataRow("ExcludeFromKioskMenu")) Then Continue For
            If assigned.Contains(r.RestrictionID) OrElse (r.IsAutoAssign AndAlso RulesMatch(r, Resident, IsIndigent)) Then
                candidates.CopyInto(result.BaseDataset, "RestrictionID = " & r.RestrictionID)
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' The restrictions of the resident that the resident export carries.
    ''' </summary>
    Public Function ResidentExportRestrictionMatches(ByVal Resident As FinancialEntity) As RestrictionList
        Return RestrictionMatches(Resident, Resident.IsIndigent)
    End Function

    Private Function ResidentRestrictions() As RestrictionList
        If _ResidentRestrictions Is Nothing Then
            Dim indigent As Boolean = False
            If Globals.GlobalSettings.UserOptions.IndigentItemPurchases Then indigent = _Resident.IsIndigent
            _ResidentRestrictions = RestrictionMatches(_Resident, indigent)
            _LimitCache = New RestrictionLimitList
            _LimitCache.DBFind(RestrictionLimitList.DBFindEnum.All, 0)
            _OverrideCache = New RestrictionOverrideList
            _OverrideCache.DBFind(RestrictionOverrideList.DBFindEnum.All, 0)
        End If
        Return _ResidentRestrictions
    End Function

    ''' <summary>
    ''' The restriction fund (billing settings of a restriction for a fund) of the first restriction
    ''' of the resident that has one for the fund, or Nothing. The callers tell whether that
    ''' restriction is active today.
    ''' </summary>
    Public Shared Function GetRestrictionFund(ByVal Resident As FinancialEntity, ByVal Fund As FinancialEntity) As RestrictionFund
        If Resident Is Nothing OrElse Fund Is Nothing Then Return Nothing
        Dim funds As New RestrictionFundList
        funds.DBFind(True, RestrictionFundList.DBFindEnum.ByFundID, Fund.EntityID)
        If funds.Count = 0 Then Return Nothing
        Dim matches As RestrictionList = New RestrictionCheck().RestrictionMatches(Resident, Resident.IsIndigent, False)
        For Each r As Restriction In matches
            Dim rf As RestrictionFund = funds.Find(r.RestrictionID, Fund.EntityID)
            If rf IsNot Nothing Then Return rf
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The percentage of a deposit that may be collected toward a bill of the fund: the lowest the
    ''' resident's restrictions set for it, 100 when none sets one.
    ''' </summary>
    Public Function GetRestrictedCollectPct(ByVal Resident As FinancialEntity, ByVal FundID As Integer, ByVal Type As CollectPctTypes) As Integer
        Dim pct As Integer = 100
        Dim funds As New RestrictionFundList
        funds.DBFind(True, RestrictionFundList.DBFindEnum.ByFundID, FundID)
        If funds.Count = 0 Then Return pct
        For Each r As Restriction In RestrictionMatches(Resident, Resident.IsIndigent)
            Dim rf As RestrictionFund = funds.Find(r.RestrictionID, FundID)
            If rf Is Nothing Then Continue For
            Dim p As Integer = If(Type = CollectPctTypes.Initial, rf.CollectPercentInitial, rf.CollectPercentOverTime)
            If p >= 0 AndAlso p < pct Then pct = p
        Next
        Return pct
    End Function
#End Region

#Region "Prices"
    ''' <summary>
    ''' The prices the resident buys at: those of his customer site's price list (of the vending
    ''' machine's when one is given), less the products his restrictions allow none of. With
    ''' neither given he orders on site, at the onsite customer's prices (those GetCustomerPrices
    ''' gives an order of no customer site).
    ''' </summary>
    Public Function RestrictionPrices(ByVal Resident As FinancialEntity, ByVal IsIndigent As Boolean, ByVal CustomerSite As FinancialEntity, ByVal VendMachine As VendingMachine) As ProductPriceList
        Me.Resident = Resident
        Dim prices As New ProductPriceList
        Dim priceListID As Integer = 0
        If VendMachine Is Nothing AndAlso CustomerSite Is Nothing Then CustomerSite = Globals.GlobalSettings.OnsiteCustomer
        If VendMachine IsNot Nothing Then
            priceListID = VendMachine.PriceListID
        ElseIf CustomerSite IsNot Nothing Then
            Dim pl As PriceList = CustomerSite.GetPricelist
            If pl IsNot Nothing Then priceListID = pl.PriceListID
        End If
        If priceListID = 0 Then Return prices
        prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, priceListID)
        Dim blocked As New List(Of DataRow)
        For Each price As ProductPrice In prices
            If Not price.IsActive OrElse (price.IsIndigent AndAlso Not IsIndigent) Then
                blocked.Add(price.DataRow)
                Continue For
            End If
            Dim p As Product = Globals.GlobalSettings.SiteProducts.Find(ProductList.FindEnum.ByProductID, price.ProductID)
            If p Is Nothing Then Continue For
            If AllowedQuantity(p, price, 0, 0, ProductPrice.CostTypeEnum.Resident, Nothing) <= 0 Then blocked.Add(price.DataRow)
        Next
        For Each row As DataRow In blocked
            prices.RemoveRow(row)
        Next
        Return prices
    End Function
#End Region

#Region "Limits"
    ''' <summary>
    ''' Cuts Quantity of the product to what the resident's restrictions allow, and says why in
    ''' Response. Returns the quantity allowed.
    ''' </summary>
    Public Function Check(ByVal Product As Product, ByVal Price As ProductPrice, ByRef Quantity As Integer, ByRef Response As SetQuantityResponse, Optional ByVal PropertyGroupID As Integer = 0, Optional ByVal LineID As Integer = 0, Optional ByVal OriginType As ProductPrice.CostTypeEnum = ProductPrice.CostTypeEnum.Resident) As Integer
        If _Resident Is Nothing OrElse Product Is Nothing OrElse Quantity <= 0 Then Return Quantity
        If Response Is Nothing Then Response = New SetQuantityResponse
        Dim limiting As Restriction = Nothing
        Dim allowed As Integer = AllowedQuantity(Product, Price, PropertyGroupID, LineID, OriginType, limiting)
        If allowed < Quantity Then
            Dim e As New RestrictionAppliedEventArgs With {.Resident = _Resident, .Product = Product, .Restriction = limiting, .QtyOrdered = Quantity, .QtyAllowed = Math.Max(0, allowed)}
            If Not _CheckOnly AndAlso CBool(limiting.DataRow("IsOverridable")) Then RaiseEvent RestrictionApplied(e)
            If Not e.Override Then
                Quantity = Math.Max(0, allowed)
                Response.Type = SetQuantityResponse.SetQuantityResponseType.RestrictionLimit
                Response.Restriction = limiting
                Response.ErrorMessage = "Limited by restriction " & limiting.Name
            End If
        End If
        Return Quantity
    End Function

    ''' <summary>
    ''' The most of the product the resident may order now, over all his restrictions' limits
    ''' (Integer.MaxValue when none limits it). Limiting returns the restriction that allows least.
    ''' </summary>
    Private Function AllowedQuantity(ByVal Product As Product, ByVal Price As ProductPrice, ByVal PropertyGroupID As Integer, ByVal LineID As Integer, ByVal OriginType As ProductPrice.CostTypeEnum, ByRef Limiting As Restriction) As Integer
        Dim allowed As Integer = Integer.MaxValue
        Dim unitPrice As Long = 0
        If Price IsNot Nothing Then unitPrice = Price.Cost(1, False, OriginType)
        Dim restrictions As RestrictionList = ResidentRestrictions()
        For Each r As Restriction In restrictions
            Dim limits As RestrictionLimitList = RestrictionLimitList.GetLimitsForRestrictionWithOverrides(r, restrictions, _LimitCache, _OverrideCache)
            For Each lim As RestrictionLimit In limits
                Dim covered As HashSet(Of Integer) = LimitProducts(lim, limits, Product, PropertyGroupID)
                If covered Is Nothing Then Continue For
                Dim a As Integer = AllowedByLimit(lim, r, covered, unitPrice, LineID, OriginType)
                If a < allowed Then
                    allowed = a
                    Limiting = r
                End If
            Next
        Next
        Return allowed
    End Function

    ''' <summary>
    ''' The IDs of the products the limit counts together, Nothing when the limit does not cover the
    ''' product.
    ''' </summary>
    Private Function LimitProducts(ByVal Limit As RestrictionLimit, ByVal Limits As RestrictionLimitList, ByVal Product As Product, ByVal PropertyGroupID As Integer) As HashSet(Of Integer)
        Dim limitedProducts As New HashSet(Of Integer)
        Dim limitedGroups As New HashSet(Of Integer)
        For Each l As RestrictionLimit In Limits
            If l.LimitType = RestrictionLimit.RestrictionLimitType.SingleProduct Then limitedProducts.Add(l.ProductID)
            If l.LimitType = RestrictionLimit.RestrictionLimitType.SingleGroup Then limitedGroups.Add(l.ProductGroupID)
        Next
        Dim isLimited As Func(Of Product, Boolean) = Function(p) limitedProducts.Contains(p.ProductID) OrElse limitedGroups.Contains(p.GroupID)
        Dim covers As Func(Of Product, Boolean)
        Select Case Limit.LimitType
            Case RestrictionLimit.RestrictionLimitType.SingleProduct
                If Limit.ProductID <> Product.ProductID Then Return Nothing
                Return New HashSet(Of Integer) From {Product.ProductID}
            Case RestrictionLimit.RestrictionLimitType.SingleGroup
                If Limit.ProductGroupID <> Product.GroupID Then Return Nothing
                covers = Function(p) p.GroupID = Product.GroupID
            Case RestrictionLimit.RestrictionLimitType.SinglePropertyGroup
                If PropertyGroupID = 0 OrElse Limit.PropertyGroupID <> PropertyGroupID Then Return Nothing
                Dim ids As New HashSet(Of Integer)
                Dim inv As New InventoryProductList
                inv.DBFind(True, InventoryProductList.DBFindEnum.AllByPropertyGroupID, PropertyGroupID)
                For Each ip As InventoryProduct In inv
                    ids.Add(ip.ProductID)
                Next
                ids.Add(Product.ProductID)
                Return ids
            Case RestrictionLimit.RestrictionLimitType.TotalAllProducts, RestrictionLimit.RestrictionLimitType.TotalAllPropertyGroups
                covers = Function(p) True
            Case RestrictionLimit.RestrictionLimitType.TotalLimitedProducts, RestrictionLimit.RestrictionLimitType.TotalLimitedGroups, RestrictionLimit.RestrictionLimitType.TotalLimitedPropertyGroups
                If Not isLimited(Product) Then Return Nothing
                covers = isLimited
            Case Else
                If isLimited(Product) Then Return Nothing
                covers = Function(p) Not isLimited(p)
        End Select
        Dim result As New HashSet(Of Integer) From {Product.ProductID}
        For Each p As Product In Globals.GlobalSettings.SiteProducts
            If covers(p) Then result.Add(p.ProductID)
        Next
        Return result
    End Function

    ''' <summary>
    ''' What one limit allows: its per-order quantity and amount less what the order already holds,
    ''' and its period quantity and amount less what was also bought in the period. A negative limit
    ''' value means no limit.
    ''' </summary>
    Private Function AllowedByLimit(ByVal Limit As RestrictionLimit, ByVal Restriction As Restriction, ByVal Products As HashSet(Of Integer), ByVal UnitPrice As Long, ByVal LineID As Integer, ByVal OriginType As ProductPrice.CostTypeEnum) As Integer
        Dim orderQty As Long = 0, orderAmount As Long = 0
        OrderTotals(Products, LineID, OriginType, orderQty, orderAmount)
        Dim allowed As Long = Integer.MaxValue
        If Limit.QtySingle >= 0 Then allowed = Math.Min(allowed, Limit.QtySingle - orderQty)
        If Limit.AmountSingle >= 0 AndAlso UnitPrice > 0 Then allowed = Math.Min(allowed, (Limit.AmountSingle - orderAmount) \ UnitPrice)
        If Limit.QtyPeriod >= 0 OrElse Limit.AmountPeriod >= 0 Then
            Dim histQty As Long = 0, histAmount As Long = 0
            If Not NoHistoryCheck AndAlso Limit.Period >= 0 Then HistoryTotals(Products, Restriction.PeriodDate(Limit.Period), histQty, histAmount)
            If Limit.QtyPeriod >= 0 Then allowed = Math.Min(allowed, Limit.QtyPeriod - histQty - orderQty)
            If Limit.AmountPeriod >= 0 AndAlso UnitPrice > 0 Then allowed = Math.Min(allowed, (Limit.AmountPeriod - histAmount - orderAmount) \ UnitPrice)
        End If
        Return CInt(Math.Max(Math.Min(allowed, Integer.MaxValue), Integer.MinValue))
    End Function

    ''' <summary>
    ''' Quantity and amount of the other open lines of the current order for the products.
    ''' </summary>
    Private Sub OrderTotals(ByVal Products As HashSet(Of Integer), ByVal LineID As Integer, ByVal OriginType As ProductPrice.CostTypeEnum, ByRef Qty As Long, ByRef Amount As Long)
        If Preorders IsNot Nothing Then
            For Each p As Preorder In Preorders
                If (LineID <> 0 AndAlso p.LineID = LineID) OrElse p.IsPosted OrElse Not Products.Contains(p.ProductID) Then Continue For
                Qty += p.Quantity
                Dim price As ProductPrice = Globals.GlobalSettings.GetCustomerPrices(p.CustomerSiteID).Find(ProductPriceList.FindEnum.ByProductID, p.ProductID)
                If price IsNot Nothing Then Amount += price.Cost(p.Quantity, False, OriginType)
            Next
        ElseIf InvoiceDetails IsNot Nothing Then
            For Each d As InvoiceDetail In InvoiceDetails
                If (LineID <> 0 AndAlso d.InvoiceDetailID = LineID) OrElse Not Products.Contains(d.ProductID) Then Continue For
                Qty += d.QtyShipped
                Amount += CLng(d.ResidentPrice) * d.QtyShipped
            Next
        End If
    End Sub

    ''' <summary>
    ''' Quantity and amount of the products the resident bought since the date, credits taken off.
    ''' </summary>
    Private Sub HistoryTotals(ByVal Products As HashSet(Of Integer), ByVal Since As Date, ByRef Qty As Long, ByRef Amount As Long)
        Dim details As New InvoiceDetailList
        details.DBFind(True, InvoiceDetailList.DBFindEnum.ByOrderingEntity, _Resident.EntityID)
        For Each d As InvoiceDetail In details
            If d.DateFinalized < Since OrElse Not Products.Contains(d.ProductID) Then Continue For
            Dim q As Long = d.QtyShipped - d.QtyCredited
            Qty += q
            Amount += CLng(d.ResidentPrice) * q
        Next
    End Sub
#End Region

End Class
