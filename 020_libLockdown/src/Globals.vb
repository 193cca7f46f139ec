' Keeps one state object per thread: the database and registry handles, the user options, the
' current user, facility and drawers, and cached lists of funds, products, prices, users, bank
' accounts and restrictions read from the database. GlobalSettings hands each thread its own
' instance, and that instance must be assigned (InitGlobalSettings, then Database and Registry)
' before any accessor is used, or the accessor throws. Loading happens in stages: DBLoadStartup
' fills the site-wide lists, and DBLoadAfterUser runs once CurrentUser is set, because drawer
' choice and repeat-bill status read the user. Lookup methods read these caches and fall back to a
' database query on a miss. CleanUp drops the cached collections.
Imports System.Data.SqlClient
Imports clDatabase.Database
Imports libLockdown.FinancialEntity
Imports libLockdown.Product.Enums
Imports libLockdown.SavedTransaction
Imports libLockdown.Site
Imports libLockdown.Station


Public Class Globals
    ''' <summary>
    ''' ThreadStatic gives every thread its own copy of this field, so a worker thread starts with
    ''' Nothing even after the main thread has initialised its own.
    ''' </summary>
    <ThreadStatic()> Private Shared _Globals As Globals
    ''' <summary>
    ''' Throws with the current stack trace when the calling thread has no instance yet, so every
    ''' member reached through GlobalSettings needs InitGlobalSettings (or an explicit assignment)
    ''' on that same thread first.
    ''' </summary>
    Public Shared Property GlobalSettings As Globals
        Get
            If _Globals Is Nothing Then Throw New Exception("Database was not set on current thread. " & Environment.StackTrace)
            Return _Globals
        End Get
        Set(value As Globals)
            _Globals = value
        End Set
    End Property

    ''' <summary>
    ''' Replaces the calling thread's instance with a new, empty one. Database, Registry and the
    ''' caches must then be set and loaded again.
    ''' </summary>
    Public Shared Sub InitGlobalSettings()
        GlobalSettings = New Globals
    End Sub

    Public SuppressGlobalExceptions As Boolean = False

    ''' <summary>
    ''' Values are explicit and have gaps (after 9, 100 and 209, and between 212 and 217). A new
    ''' member needs its own number, because an unnumbered member takes the previous value plus one.
    ''' </summary>
    Public Enum AlvoZaRemoteTransTypes
        Unspecified = -1
        CashDeposit = 0
        GiftCardCCPurchase = 1
        CashBondPayment = 2
        CreditCardBondPayment = 3
        CashDebtPayment = 4
        CreditCardDebtPayment = 5
        CashPhonePayment = 6
        CreditCardPhonePayment = 7
        CashPhoneDebitPayment = 8
        CreditCardPhoneDebitPayment = 9

        WebDeposit = 100

        LockdownPhoneDebitPayment = 200
        LockdownPhoneDebitRefund = 201

        AtmBankingFee = 202
        AtmBankingFeeVoid = 203
        BookingBankingFee = 204
        BookingBankingFeeVoid = 205
        OtherBankingFee = 206
        OtherBankingFeeVoid = 207
        CommissionFee = 208
        CommissionFeeVoid = 209
        WRDebitFeePayment = 211
        WRDebitFeePaymentVoid = 212

        LockdownDebitTimeTransactionVoid = 217
        FreeDebitMovementPurchase = 218

        WesternUnionDepositFee = 219
        WesternUnionDepositFeeVoid = 220
        WesternUnionWebDepositFee = 221
        WesternUnionWebDepositFeeVoid = 222

        MoneyGramDepositFee = 223
        MoneyGramDepositFeeVoid = 224

        ACHGroupRelease = 225
        ACHGroupReleaseRefund = 226


    End Enum

    Public EntityReleasesBeingReleased As New Hashtable
    ''' <summary>
    ''' Builds a parenthesised, comma-separated list of the hashtable's keys with -1 always first,
    ''' so the text is never an empty list. An empty table gives (-1); keys 5 and 9 give (-1,5,9) or
    ''' (-1,9,5), because Hashtable order is unspecified.
    ''' </summary>
    Public ReadOnly Property EntityReleaseIDsReleasing As String
        Get
            Dim Response As String = "(-1"
            Dim HashIter As IDictionaryEnumerator

            HashIter = EntityReleasesBeingReleased.GetEnumerator
            Do While HashIter.MoveNext
                Dim Entry As DictionaryEntry = HashIter.Current
                Response = Response & "," & Entry.Key.ToString
            Loop

            Response = Response & ")"

            Return Response
        End Get
    End Property

    Public DuplicateTransProtections As New TransactionDupeProtectionList

    Public PortageLANDAVELReleaseDates As New Hashtable


    Private _Registry As clDatabase.Registry
    ''' <summary>
    ''' Reading throws until a registry is assigned. Assigning one also builds a new UserOptions
    ''' from it, which replaces any UserOptions set earlier, so set Registry before overriding
    ''' UserOptions.
    ''' </summary>
    Public Property Registry() As clDatabase.Registry
        Get
            If _Registry Is Nothing Then Throw New Exception("Registry not set on current thread. " & Environment.StackTrace)
            Return _Registry
        End Get
        Set(ByVal value As clDatabase.Registry)
            _Registry = value
            UserOptions = New UserOptions(_Registry)
        End Set
    End Property

    Private _Database As clDatabase.Database
    ''' <summary>
    ''' Throws with a stack trace when no database has been assigned on this instance.
    ''' </summary>
    Public Property Database() As clDatabase.Database
        Get
            If _Database Is Nothing Then Throw New Exception("Database was not set on current thread. " & Environment.StackTrace)
            Return _Database
        End Get
        Set(value As clDatabase.Database)
            _Database = value
        End Set
    End Property

    Private _UserOptions As UserOptions
    ''' <summary>
    ''' Throws until assigned, either directly or as a side effect of setting Registry. Most loaders
    ''' and all three service getters read it.
    ''' </summary>
    Public Property UserOptions As UserOptions
        Get
            If _UserOptions Is Nothing Then Throw New Exception("User options was not set on current thread. " & Environment.StackTrace)
            Return _UserOptions
        End Get
        Set(value As UserOptions)
            _UserOptions = value
        End Set
    End Property

    ''' <summary>
    ''' Private, so instances come only from InitGlobalSettings or from code inside this class.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Each call returns a new proxy whose Url is read from UserOptions at that moment, so a
    ''' changed endpoint takes effect on the next call.
    ''' </summary>
    Public Function GetLockdownTransactionWebService() As LockdownTransactionsWeb.LockdownWeb
        Dim web As New LockdownTransactionsWeb.LockdownWeb()
        web.Url = UserOptions.LockdownTransactionWebEndpoint
        Return web
    End Function

    ''' <summary>
    ''' Same pattern as the transaction service: a fresh proxy pointed at the endpoint currently
    ''' held in UserOptions.
    ''' </summary>
    Public Function GetVisitationLogService() As VisitationLogService.VisitationLogService
        Dim web As New VisitationLogService.VisitationLogService()
        web.Url = UserOptions.VisitationLogEndpoint
        Return web
    End Function

    ''' <summary>
    ''' Fresh proxy per call, with the endpoint taken from UserOptions.
    ''' </summary>
    Public Function GetGTLVACIService() As GTLVACI.WEBIAMPService
        Dim oResult As New GTLVACI.WEBIAMPService()
        oResult.Url = UserOptions.GTLVACIEndpoint
        Return oResult
    End Function

    Public CashDrawer As CashDrawer
    Public SavingsCashDrawer As CashDrawer
    Public BankAccountTrustFund As BankAccount
    Public BondAgencyCashDrawer As CashDrawer
    Public WorkReleaseCashDrawer As CashDrawer
    Private _CashDrawerAmount As Int64
    ''' <summary>
    ''' Returns 0 both when no main drawer is loaded and when computing the amount throws for any
    ''' reason, so a 0 here does not tell the two cases apart.
    ''' </summary>
    Public ReadOnly Property CashDrawerAmount() As Int64
        Get
            Try
                If CashDrawer Is Nothing Then Return 0
                Return CashDrawerAmountByCashdrawer(CashDrawer)
            Catch e As Exception
                Return 0
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Default property, so it can be read with the instance's indexer syntax by passing a drawer.
    ''' With stashing enabled the total is a database sum of the drawer's uncounted cash, and those
    ''' transactions are also loaded into Stash. Otherwise it is the balance of the drawer's primary
    ''' account as last loaded. TargetDrawer must not be Nothing.
    ''' </summary>
    Default Public ReadOnly Property CashDrawerAmountByCashdrawer(ByVal TargetDrawer As CashDrawer, Optional ByVal DoCountBillsInAcceptor As Boolean = False) As Int64
        Get
            Dim Stash As TransactionList = Nothing
            Dim Total As Int64 = 0

            If UserOptions.EnableCashDrawerStashing Then
                Stash = New TransactionList
                Stash.DBFind(False, TransactionList.DBFindEnum.UncountedCashByDrawer, TargetDrawer.CashDrawerID)
                Total = TransactionList.DBSum(TransactionList.DBSumEnum.UncountedCashByDrawer, TargetDrawer.CashDrawerID, Nothing, Nothing)
            Else
                Total = TargetDrawer.PrimaryAccount.Balance
            End If

            ' With DoCountBillsInAcceptor, a positive total records a fill percent from Stash,
            ' which is Nothing when stashing is off. A zero total resets a nonzero fill percent to
            ' 0. A negative total leaves the fill percent untouched.
            If DoCountBillsInAcceptor Then
                If Total > 0 Then
                    TargetDrawer.StoreFillPercent(Stash)
                ElseIf Total = 0 AndAlso TargetDrawer.FillPercent > 0 Then
                    TargetDrawer.FillPercent = 0
                End If
            End If

            Return Total
        End Get
    End Property

    ''' <summary>
    ''' Same 0-on-missing-or-error rule as CashDrawerAmount, applied to the savings drawer.
    ''' </summary>
    Public ReadOnly Property SavingsCashDrawerAmount() As Int64
        Get
            Try
                If SavingsCashDrawer Is Nothing Then Return 0
                Return CashDrawerAmountByCashdrawer(SavingsCashDrawer)
            Catch e As Exception
                Return 0
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Same 0-on-missing-or-error rule, applied to the work release drawer.
    ''' </summary>
    Public ReadOnly Property WorkReleaseCashDrawerAmount() As Int64
        Get
            Try
                If WorkReleaseCashDrawer Is Nothing Then Return 0
                Return CashDrawerAmountByCashdrawer(WorkReleaseCashDrawer)
            Catch e As Exception
                Return 0
            End Try
        End Get
    End Property

    Public ReadOnly Property BondAgencyCashDrawerAmount() As Int32
        Get
            Try
                If BondAgencyCashDrawer Is Nothing Then Return 0
                Return CashDrawerAmountByCashdrawer(BondAgencyCashDrawer)
            Catch e As Exception
                Return 0
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Reloads the main drawer's accounts so the non-stashing amount reflects current balances.
    ''' Does nothing when no drawer is loaded.
    ''' </summary>
    Public Sub LoadCashDrawerAmount()
        If CashDrawer IsNot Nothing Then CashDrawer.LoadAccounts()
    End Sub

    Public Sub LoadSavingsCashDrawerAmount()
        If SavingsCashDrawer IsNot Nothing Then SavingsCashDrawer.LoadAccounts()
    End Sub

    Public Sub LoadWorkReleaseCashDrawerAmount()
        If WorkReleaseCashDrawer IsNot Nothing Then WorkReleaseCashDrawer.LoadAccounts()
    End Sub

    Public Sub LoadBondAgencyCashDrawerAmount()
        If BondAgencyCashDrawer IsNot Nothing Then BondAgencyCashDrawer.LoadAccounts()
    End Sub

    ''' <summary>
    ''' Reads two comma-separated settings, drawer ids and matching percents, from the
    ''' database-backed registry through the private fields. An id counts as present when it is
    ''' followed by a comma or a closing parenthesis.
    ''' </summary>
    Public Sub StoreCashDrawerToDisplayAlert(ByVal CashDrawerId As Long, ByVal FillPercent As Integer)
        Dim SettingValue As String = _Registry.GetSettingDB("CashDrawersNearlyFullIds", "", _Database, False, False)
        Dim SettingPercent As String = _Registry.GetSettingDB("CashDrawersNearlyFullPercents", "", _Database, False, False)

        If SettingValue.Contains(CashDrawerId & ",") OrElse SettingValue.Contains(CashDrawerId & ")") Then
            Dim ids() As String = SettingValue.Split(","c)
            Dim percents() As String = SettingPercent.Split(","c)

        Else
            Dim newIds As String = SettingValue & "," & CashDrawerId
            Dim newPercents As String = SettingPercent & "," & FillPercent

        End If
    End Sub

    ''' <summary>
    ''' Looks up the same nearly-full id setting and tests for the id with the same comma or
    ''' parenthesis match used when storing.
    ''' </summary>
    Public Sub RemoveCashDrawerFromAlert(ByVal CashDrawerID As Long)
        Dim SettingValue As String = _Registry.GetSettingDB("CashDrawersNearlyFullIds", "", _Database, False, False)

        If SettingValue.Contains(CashDrawerID & ",") OrElse SettingValue.Contains(CashDrawerID & ")") Then

        Else

        End If
    End Sub

    Public ReadOnly Property Customization As Customization
        Get
            Return _oCustomization
        End Get
    End Property

    ''' <summary>
    ''' Returns the first loaded site, so LoadSite must have run on this instance.
    ''' </summary>
    Public ReadOnly Property Site As Site
        Get
            Return Sites.Item(0)
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing rather than throwing when LoadStation has found no station for this machine.
    ''' </summary>
    Public ReadOnly Property Station As Station
        Get
            If Stations.Count > 0 Then
                Return Stations.Item(0)
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Built under the server shared folder in StationConfig, so DBLoadStationConfig must run first
    ''' for a meaningful path.
    ''' </summary>
    Public ReadOnly Property TempUpgradeFolder As String
        Get
            Return IO.Path.Combine(StationConfig.ServerSharedFolder, "TempUpgrade")
        End Get
    End Property

    Public ReadOnly Property UpgradeFolder As String
        Get
            Return IO.Path.Combine(StationConfig.ServerSharedFolder, "Upgrade")
        End Get
    End Property

    Public Sub DBLoadStationConfig()
        StationConfig.DBFind()
    End Sub

    ''' <summary>
    ''' Loads site-wide data that does not depend on the signed-in user. LoadSiteProducts also
    ''' reloads inventory locations, and DBLoadAfterUser reloads them a second time. Period start
    ''' comes last and queries period-close transactions directly.
    ''' </summary>
    Public Sub DBLoadStartup()
        LoadSiteFunds()
        LoadCashDrawers()
        LoadTags()
        LoadBondFunds()
        LoadSiteVendors()
        LoadSiteProducts()
        LoadUsers()
        LoadUserGroups()
        LoadLocations()
        ResidentBalanceTypes = New ResidentBalanceTypeList
        ResidentBalanceTypes.DBFind(ResidentBalanceTypeList.DBFindEnum.AllActiveTypes, 1)
        LoadPeriodStartDate()
    End Sub

    Public TestReference As Integer = 1000
    Public _iUserID As Int64 = 1
    Public CurrentUser As New User
    Public CurrentFacility As Facility
    Public _oCustomization As New Customization
    Public SiteRegistry As clDatabase.Registry
    Public SiteDatabase As clDatabase.Database
    Public SiteFunds As New FinancialEntityList
    Public CashDrawerCache As New CashDrawerList 'Cache of all cashdrawers on this lockdown site
    Public Tags As New TagList
    Public BondFunds As New FinancialEntityList
    Public SiteVendors As New FinancialEntityList
    Public CustomerSites As New FinancialEntityList
    Public CustomerSiteDetails As New CustomerDetailList
    Public CustomerSitePrices As New Hashtable
    Public InventoryProducts As New Hashtable

    Public OnsiteCustomer As FinancialEntity
    Public OnsiteCustomerDetail As CustomerDetail

    Public Users As New UserList
    Public UserGroups As New UserList
    Public Locations As New LocationList
    Public Facilities As New FacilityList
    Public AccountCache As AccountList
    Public InventoryProductFundAssignmentCache As InventoryProductFundAssignmentList
    Public ResidentBalanceTypes As New ResidentBalanceTypeList
    Public SiteProducts As New ProductList
    Public AllProducts As New ProductList
    Public SiteProductGroups As New ProductGroupList
    Public AllUPCs As New ProductUPCList
    Public InventoryLocations As FinancialEntityList
    Public System As New SystemSettings
    Public StationConfig As New StationConfig
    Public BankAccounts As New BankAccountList
    Public BankAccountsAll As New BankAccountList
    Public CheckGroups As New CheckGroupList
    Public SiteOptions As New SiteOptions
    Public PeriodStartDate As DateTime

    Private Sites As New SiteList
    Private Stations As New StationList
    Public RepeatBillsInUse As Boolean = False

    Public PrimaryListRules As New RestrictionRuleList

    Public Log As New DiagnosticLog(DiagnosticLog.Source.Lockdown, True)
    Public TransactionFactory As New TransactionList
    Public JournalEntryFactory As New JournalList
    Private AccountListPool As New ArrayList

    Public InternetConnection As Boolean
    Public DisableMoneyTransferWarning As Boolean = False

    Public PrimaryResidentRestrictions As RestrictionList
    Public FacilitiesByPrimaryRestrictionID As New Hashtable

    ''' <summary>
    ''' Queries all facilities and maps each nonzero primary restriction id to the first facility
    ''' that uses it. A later facility with the same id is logged as a warning and left out. For
    ''' example, facilities using 4, 7 and 4 produce the filter (4,7) and one warning. When no
    ''' facility has a restriction, the list is empty and no query runs.
    ''' </summary>
    Public Sub LoadPrimaryResidentRestrictions()

        Dim oFacilities As New FacilityList()
        Dim lRestrictionIDs As New ArrayList
        oFacilities.DBFind(FacilityList.DBFindEnum.All, 0, True)
        ' Cleared before refilling because Hashtable.Add throws on a key that is already present.
        FacilitiesByPrimaryRestrictionID.Clear()
        For Each oFacility As Facility In oFacilities

            If oFacility.UserOptions.PrimaryResidentRestriction <> 0 Then
                If Not FacilitiesByPrimaryRestrictionID.ContainsKey(oFacility.UserOptions.PrimaryResidentRestriction) Then
                    lRestrictionIDs.Add(oFacility.UserOptions.PrimaryResidentRestriction.ToString)
                    FacilitiesByPrimaryRestrictionID.Add(oFacility.UserOptions.PrimaryResidentRestriction, oFacility)
                Else
                    modMisc.EventLogEntry(Me.GetType, "Two facilities found using the same primary restriction.  " &
                                          "Facility " & oFacility.Name & " did not load in the restriction hashtable", EventLogType.Warning)
                End If
            End If

        Next

        PrimaryResidentRestrictions = New RestrictionList()
        If lRestrictionIDs.Count > 0 Then
            Dim sRestrictions() As String = lRestrictionIDs.ToArray(GetType(String))
            PrimaryResidentRestrictions.dbfind(RestrictionList.DBFindEnum.ByIDList, "(" & String.Join(",", sRestrictions) & ")")
        End If
    End Sub

    ''' <summary>
    ''' Passes the date straight to OverrideDate; ClearOverrideDate undoes it through
    ''' CancelOverrideDate.
    ''' </summary>
    Public Sub SetOverrideDate(Override As DateTime)
        OverrideDate(Override)
    End Sub

    Public Sub ClearOverrideDate()
        CancelOverrideDate()
    End Sub

    ''' <summary>
    ''' Loads every entity in the Inventory group, then runs one product query per location and
    ''' stores each result in InventoryProducts keyed by the location's EntityID. The table is
    ''' cleared first so that reloading does not hit duplicate keys on Add. InventoryProducts must
    ''' not be Nothing, which it is after CleanUp.
    ''' </summary>
    Public Sub LoadInventoryLocations()
        Dim Iter As IEnumerator
        Dim Fund As FinancialEntity
        Dim ProductList As InventoryProductList

        InventoryLocations = New FinancialEntityList
        InventoryLocations.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory)

        InventoryProducts.Clear()
        Iter = InventoryLocations.GetEnumerator
        Do While Iter.MoveNext
            Fund = Iter.Current
            ProductList = New InventoryProductList
            ProductList.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, Fund.EntityID)
            InventoryProducts.Add(Fund.EntityID, ProductList)
        Loop

    End Sub

    ''' <summary>
    ''' Its Object parameter gives it the shape of a single-argument callback such as TimerCallback,
    ''' and because the parameter is optional it can also be called with no argument. If the
    ''' connectivity check throws, the state is set to connected.
    ''' </summary>
    Public Sub UpdateInternetStatus(Optional ByVal State As Object = Nothing)
        Try
            If modMisc.ConnectedToInternet Then
                InternetConnection = True
            Else
                InternetConnection = False
            End If
        Catch ex As Exception
            InternetConnection = True
        End Try
    End Sub

    Public Sub LoadLocations()
        Locations = New LocationList
        Locations.DBFind(True, LocationList.DBFindEnum.All, 0)
    End Sub

    Public Sub LoadUsers()
        Users = New UserList
        Users.DBFind(UserList.DBFindEnum.AllPlusInternal, 0)
    End Sub

    Public Sub LoadUserGroups()
        UserGroups = New UserList
        UserGroups.DBFind(UserList.DBFindEnum.AllGroups, 0)
    End Sub

    Public VendingMachines As New VendingMachineList
    Public VendingMachinePrices As New Hashtable
    Public UserAutoComment As String = String.Empty
    Public CurrentUserAuth As UserAuth = Nothing
    ''' <summary>
    ''' Replaces CurrentFacility with the first facility returned for the id.
    ''' </summary>
    Public Sub LoadFacilityByID(ByVal FacilityID As Integer)
        Dim LoadFacilities As New FacilityList
        LoadFacilities.DBFind(FacilityList.DBFindEnum.ByFacilityID, FacilityID)
        CurrentFacility = LoadFacilities.Item(0)
    End Sub

    Public Sub LoadFacilities()
        Facilities = New FacilityList
        Facilities.DBFind(FacilityList.DBFindEnum.All, 0)
    End Sub

    ''' <summary>
    ''' Must run after CurrentUser is set: the main and savings drawers, and the repeat-bill check,
    ''' read the user's fields. Customer sites load before anything that prices products, and bank
    ''' accounts load before any code that needs the trust fund.
    ''' </summary>
    Public Sub DBLoadAfterUser()
        LoadCustomerSites()
        LoadBankAccounts()
        LoadCheckGroups()
        LoadCashDrawer()
        LoadSavingsCashDrawer()
        LoadWorkReleaseCashDrawer()
        LoadBondAgencyCashDrawer()
        CheckRepeatBillStatus()
        LoadResidentRestrictionRules()
        LoadInventoryLocations()
        LoadFacilities()
        LoadPrimaryResidentRestrictions()
    End Sub

    ''' <summary>
    ''' Sets the cached collections to Nothing. Loaders that build a new list restore their field.
    ''' Members that reuse an existing object still need a new one first: PrimaryListRules in
    ''' LoadResidentRestrictionRules, InventoryProducts in LoadInventoryLocations, and
    ''' EntityReleasesBeingReleased in EntityReleaseIDsReleasing.
    ''' </summary>
    Public Function CleanUp() As Boolean
        SiteFunds = Nothing
        CashDrawerCache = Nothing
        Tags = Nothing
        BondFunds = Nothing
        SiteVendors = Nothing
        CustomerSites = Nothing
        CustomerSiteDetails = Nothing
        CustomerSitePrices = Nothing
        InventoryProducts = Nothing

        Users = Nothing
        UserGroups = Nothing
        Locations = Nothing
        Facilities = Nothing
        AccountCache = Nothing
        InventoryProductFundAssignmentCache = Nothing
        ResidentBalanceTypes = Nothing
        SiteProducts = Nothing
        AllProducts = Nothing
        SiteProductGroups = Nothing
        InventoryLocations = Nothing
        BankAccounts = Nothing
        BankAccountsAll = Nothing
        CheckGroups = Nothing
        SiteOptions = Nothing
        Sites = Nothing
        Stations = Nothing
        PrimaryListRules = Nothing
        TransactionFactory = Nothing
        JournalEntryFactory = Nothing

        PrimaryResidentRestrictions = Nothing
        FacilitiesByPrimaryRestrictionID = Nothing
        EntityReleasesBeingReleased = Nothing
        PortageLANDAVELReleaseDates = Nothing

        VendingMachines = Nothing
        VendingMachinePrices = Nothing

        AllUPCs = Nothing
    End Function

    ''' <summary>
    ''' Gives the vending collections fresh empty instances, so tests start without machines or
    ''' prices left from earlier runs.
    ''' </summary>
    Sub UnitTestCleanup()
        VendingMachines = New VendingMachineList
        VendingMachinePrices = New Hashtable
    End Sub

    ''' <summary>
    ''' Sets RepeatBillsInUse to True when the current user has at least one saved transaction.
    ''' </summary>
    Public Sub CheckRepeatBillStatus()
        Dim oSavedTransactionList As New SavedTransactionList

        oSavedTransactionList.DBFind(SavedTransactionList.DBFindEnum.ByUserID, CurrentUser.UserID)
        If oSavedTransactionList.Count > 0 Then
            RepeatBillsInUse = True
        Else
            RepeatBillsInUse = False
        End If
    End Sub

    ''' <summary>
    ''' Fills three caches: product groups, active products into SiteProducts, and every product
    ''' into AllProducts. It then reloads inventory locations and their product lists.
    ''' </summary>
    Public Sub LoadSiteProducts()
        SiteProductGroups = New ProductGroupList
        SiteProductGroups.DBFind(ProductGroupList.DBFindEnum.All, "0")

        SiteProducts = New ProductList
        SiteProducts.DBFind(True, ProductList.DBFindEnum.AllActiveProducts, "0")

        AllProducts = New ProductList
        AllProducts.DBFind(True, ProductList.DBFindEnum.AllProducts, "0")
        LoadInventoryLocations()
    End Sub

    Public Sub LoadUPCs()
        AllUPCs = New ProductUPCList
        AllUPCs.DBFind(ProductUPCList.DBFindEnum.All, Nothing)
    End Sub

    ''' <summary>
    ''' Refreshes a single product by id in the cached lists. SiteProducts is queried only when the
    ''' product is active; AllProducts is always queried.
    ''' </summary>
    Public Sub UpdateSiteProducts(ByVal ProductID As Integer, ByVal IsActive As Boolean)
        If IsActive Then SiteProducts.DBFind(False, ProductList.DBFindEnum.ByProductID, ProductID)
        AllProducts.DBFind(False, ProductList.DBFindEnum.ByProductID, ProductID)
    End Sub

    ''' <summary>
    ''' Looks in the cached SiteProducts of the current thread's GlobalSettings, not necessarily Me,
    ''' and falls back to a database query by order code. A product found only in the database is
    ''' not added to the cache, so each later miss queries again. Throws when neither source has the
    ''' code.
    ''' </summary>
    Public Function GetSiteProduct(ByVal OrderCode As Integer) As Product
        Dim ReturnProduct As Product

        ReturnProduct = GlobalSettings.SiteProducts.Find(ProductList.FindEnum.ByOrderCode, OrderCode)
        If ReturnProduct Is Nothing Then
            Dim ProductList As ProductList

            ProductList = New ProductList
            ProductList.DBFind(True, libLockdown.ProductList.DBFindEnum.ByOrderCode, OrderCode)
            If ProductList.Count > 0 Then
                ReturnProduct = ProductList.Item(0)
            Else
                Throw New Exception("Product code " & OrderCode & " does not exist.")
            End If
        End If

        Return ReturnProduct
    End Function

    ''' <summary>
    ''' The user's own drawer id wins when positive; otherwise the id comes from UserOptions. If
    ''' that drawer is not found, the first of all drawers is used and its id is written back to
    ''' whichever source supplied the missing id. For example, user id 0, option 12 missing and
    ''' first drawer 3 set UserOptions.CashDrawerID to 3. If no drawer exists at all, CashDrawer
    ''' keeps its previous value.
    ''' </summary>
    Public Sub LoadCashDrawer()
        Dim UserDrawer As Long

        If CurrentUser.CashDrawerID > 0 Then
            UserDrawer = CurrentUser.CashDrawerID
        Else
            UserDrawer = UserOptions.CashDrawerID
        End If

        Dim CashDrawers As New CashDrawerList
        CashDrawers.DBFind(CashDrawerList.DBFindEnum.ByID, UserDrawer, True)

        If CashDrawers.Count < 1 Then
            CashDrawers.DBFind(CashDrawerList.DBFindEnum.All, "0")
            If CashDrawers.Count > 0 Then
                If CurrentUser.CashDrawerID > 0 Then
                    CurrentUser.CashDrawerID = CashDrawers.Item(0).CashDrawerID
                Else
                    UserOptions.CashDrawerID = CashDrawers.Item(0).CashDrawerID
                End If
            End If
        End If

        If CashDrawers.Count > 0 Then
            CashDrawer = CashDrawers.Item(0)
            LoadCashDrawerAmount()
        End If
    End Sub

    ''' <summary>
    ''' With SavingsDrawerSameAsUserDrawer, the user's drawer id is tried first. When that option is
    ''' off or the user has no drawer (id below 1), UserOptions.SavingsCashDrawerID is used. A
    ''' drawer that is not found leaves SavingsCashDrawer unchanged.
    ''' </summary>
    Public Sub LoadSavingsCashDrawer()
        Dim SavingsDrawerID As Long
        If UserOptions.SavingsDrawerSameAsUserDrawer Then
            SavingsDrawerID = CurrentUser.CashDrawerID
        End If

        If SavingsDrawerID < 1 Then
            SavingsDrawerID = UserOptions.SavingsCashDrawerID
        End If

        Dim CashDrawers As New CashDrawerList
        CashDrawers.DBFind(CashDrawerList.DBFindEnum.ByID, SavingsDrawerID, True)

        If CashDrawers.Count > 0 Then
            SavingsCashDrawer = CashDrawers.Item(0)
            LoadSavingsCashDrawerAmount()
        End If
    End Sub

    ''' <summary>
    ''' Loads the work release drawer by the id in UserOptions along with its accounts, and leaves
    ''' the field unchanged when the id is not found.
    ''' </summary>
    Public Sub LoadWorkReleaseCashDrawer()
        Dim WorkReleaseDrawerId As Long = UserOptions.WorkReleaseCashDrawerID

        Dim WorkReleaseDrawers As New CashDrawerList
        WorkReleaseDrawers.DBFind(CashDrawerList.DBFindEnum.ByID, WorkReleaseDrawerId, True)

        If WorkReleaseDrawers.Count > 0 Then
            WorkReleaseCashDrawer = WorkReleaseDrawers.Item(0)
            LoadWorkReleaseCashDrawerAmount()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other drawer loaders, this does not load the drawer's accounts;
    ''' LoadBondAgencyCashDrawerAmount does that separately.
    ''' </summary>
    Public Sub LoadBondAgencyCashDrawer()
        Dim UserDrawerId As Long = CLng(UserOptions.BondAgencyCashDrawerID)

        Dim UserDrawers As New CashDrawerList
        UserDrawers.DBFind(CashDrawerList.DBFindEnum.ByID, UserDrawerId, True)

        If UserDrawers.Count > 0 Then
            BondAgencyCashDrawer = UserDrawers.Item(0)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the drawer whose bank account matches the settlement's target account, or returns
    ''' Nothing. The match is tried in this order: the main drawer's account (answered by CashDrawer
    ''' itself, or by the settlement drawer when one is configured), then the savings settlement
    ''' drawer, or the savings drawer when none is set. The bond agency drawer replaces that savings
    ''' result whenever its account matches. GlobalSettings.CashDrawer must be loaded, or the
    ''' comparison throws.
    ''' </summary>
    Function GetDrawerForSettlementReceipt(Database As clDatabase.Database, SettlementDetail As TransactionDetail, BypassUserRestriction As Boolean) As CashDrawer
        Dim oCashDrawers As New CashDrawerList()
        Dim oDrawerToReturn As CashDrawer

        If SettlementDetail Is Nothing OrElse SettlementDetail.TargetBankAccountID = 0 Then
            oDrawerToReturn = Nothing
        ElseIf GlobalSettings.CashDrawer.BankAccountID = SettlementDetail.TargetBankAccountID Then
            If UserOptions.SettlementCashDrawerID = 0 Then
                'The transaction is using the default regular cashdrawer.
                oDrawerToReturn = CashDrawer
            Else
                oCashDrawers.DBFind(CashDrawerList.DBFindEnum.ByID, UserOptions.SettlementCashDrawerID, BypassUserRestriction)
                ' A configured settlement drawer is returned only if its own account is the
                ' target; otherwise the result stays Nothing.
                If oCashDrawers.Count > 0 AndAlso oCashDrawers(0).BankAccountID = SettlementDetail.TargetBankAccountID Then
                    oDrawerToReturn = oCashDrawers(0)
                End If
            End If
        Else
            If UserOptions.SettlementSavingsCashDrawerID = 0 Then
                oCashDrawers.DBFind(CashDrawerList.DBFindEnum.ByID, UserOptions.SavingsCashDrawerID, BypassUserRestriction)
            Else
                oCashDrawers.DBFind(CashDrawerList.DBFindEnum.ByID, UserOptions.SettlementSavingsCashDrawerID, BypassUserRestriction)
            End If
            If oCashDrawers.Count > 0 AndAlso oCashDrawers(0).BankAccountID = SettlementDetail.TargetBankAccountID Then
                oDrawerToReturn = oCashDrawers(0)
            End If

            If Not BondAgencyCashDrawer Is Nothing AndAlso SettlementDetail.TargetBankAccountID = BondAgencyCashDrawer.BankAccountID Then oDrawerToReturn = BondAgencyCashDrawer
        End If


        Return oDrawerToReturn
    End Function

    ''' <summary>
    ''' Picks the trust fund as the account whose id equals UserOptions.BankAccountIDTrustFund,
    ''' defaulting to the first loaded account. With no accounts, BankAccountTrustFund keeps its
    ''' previous value.
    ''' </summary>
    Public Sub LoadBankAccounts()
        BankAccounts = New BankAccountList

        'We are going to load all accounts because Backups are looking for those that are no longer in use
        BankAccounts.DBFind(BankAccountList.DBFindEnum.All, "0")

        ' Same query with an extra True argument, giving a second list held separately from
        ' BankAccounts.
        BankAccountsAll = New BankAccountList
        'We are going to load all accounts because Backups are looking for those that are no longer in use
        BankAccountsAll.DBFind(BankAccountList.DBFindEnum.All, "0", True)

        ' Find the trust fund (first one)
        If BankAccounts.Count > 0 Then

            BankAccountTrustFund = BankAccounts.Item(0)

            For Each oBankAccount As BankAccount In BankAccounts

                If oBankAccount.BankAccountID = UserOptions.BankAccountIDTrustFund Then BankAccountTrustFund = oBankAccount

            Next
        End If
    End Sub

    Public Sub LoadCheckGroups()
        CheckGroups = New CheckGroupList

        CheckGroups.DBFind(True, CheckGroupList.DBFindEnum.All, 0)
    End Sub

    Public Sub LoadBondFunds()

        BondFunds = New FinancialEntityList
        BondFunds.DBFind(True, FinancialEntityList.DBFindEnum.BondFunds, 0)

    End Sub

    Public Sub LoadSiteFunds()

        SiteFunds = New FinancialEntityList
        SiteFunds.DBFind(True, FinancialEntityList.DBFindEnum.SiteFunds, 0)

    End Sub

    Public Sub LoadCashDrawers()
        CashDrawerCache = New CashDrawerList
        CashDrawerCache.DBFind(CashDrawerList.DBFindEnum.All, 0)
    End Sub

    Public Sub LoadTags()
        Tags = New TagList
        Tags.DBFind(TagList.DBFindEnum.All, 0)
    End Sub

    Public Sub LoadSiteVendors()
        SiteVendors = New FinancialEntityList
        SiteVendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, EntityGroupEnum.Vendor)
    End Sub

    ''' <summary>
    ''' Loads customer-group entities and their details in one query built from their entity ids.
    ''' CustomerSitePrices is keyed by price list id, not customer id. The local dictionary makes a
    ''' list shared by several customers load once: A (list 5) and B (list 5, bulk 8) query 5 and 8
    ''' once each.
    ''' </summary>
    Public Sub LoadCustomerSites()
        Dim CustomerIter As IEnumerator
        Dim CustomerItem As FinancialEntity
        Dim DetailItem As CustomerDetail

        CustomerSites = New FinancialEntityList
        CustomerSites.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, EntityGroupEnum.Customer)
        CustomerSiteDetails = New CustomerDetailList
        CustomerSiteDetails.DBFind(CustomerDetailList.DBFindEnum.ByEntityIDList, CustomerSites.BuildEntityIDListString())

        CustomerSitePrices = New Hashtable
        CustomerSitePrices.Clear()

        OnsiteCustomer = Nothing
        OnsiteCustomerDetail = Nothing

        Dim lPriceLists As New Dictionary(Of Integer, ProductPriceList)

        CustomerIter = CustomerSites.GetEnumerator
        Do While CustomerIter.MoveNext
            CustomerItem = CustomerIter.Current
            DetailItem = CustomerSiteDetails.Find(CustomerItem.EntityID)

            If DetailItem IsNot Nothing Then

                If DetailItem.PriceListID > 0 Then

                    Dim oPrices As New ProductPriceList()
                    If lPriceLists.ContainsKey(DetailItem.PriceListID) Then
                        oPrices = lPriceLists(DetailItem.PriceListID)
                    Else
                        oPrices.DBFind(True, ProductPriceList.DBFindEnum.ByPriceListID, DetailItem.PriceListID)
                        lPriceLists.Add(DetailItem.PriceListID, oPrices)
                    End If

                    If Not CustomerSitePrices.ContainsKey(DetailItem.PriceListID) Then CustomerSitePrices.Add(DetailItem.PriceListID, oPrices)
                End If


                ' A bulk list equal to the main list is skipped, since it was already handled
                ' above.
                If DetailItem.BulkPricelistID > 0 AndAlso Not DetailItem.BulkPricelistID = DetailItem.PriceListID Then
                    Dim oBulPrices As New ProductPriceList()
                    If lPriceLists.ContainsKey(DetailItem.BulkPricelistID) Then
                        oBulPrices = lPriceLists(DetailItem.BulkPricelistID)
                    Else
                        oBulPrices.DBFind(True, ProductPriceList.DBFindEnum.ByPriceListID, DetailItem.BulkPricelistID)
                        lPriceLists.Add(DetailItem.BulkPricelistID, oBulPrices)
                    End If

                    If Not CustomerSitePrices.ContainsKey(DetailItem.BulkPricelistID) Then CustomerSitePrices.Add(DetailItem.BulkPricelistID, oBulPrices)
                End If


                ' The onsite customer is set only when that customer also has a detail record.
                ' Otherwise both onsite fields stay Nothing, and GetCustomerPrices then falls back
                ' to the first detail.
                If CustomerItem.EntityID = UserOptions.OnsiteCustomerID Then
                    OnsiteCustomer = CustomerItem
                    OnsiteCustomerDetail = DetailItem
                End If
            End If
        Loop
    End Sub

    Public Sub LoadVendingMachines()
        LoadVendingMachines(0)
    End Sub

    ''' <summary>
    ''' A CustomerID of 0 or less loads every active machine. All their price lists are then fetched
    ''' in a single query and split per machine below.
    ''' </summary>
    Public Sub LoadVendingMachines(ByVal CustomerID As Integer)
        VendingMachines = New VendingMachineList

        If CustomerID > 0 Then
            VendingMachines.DBFind(True, VendingMachineList.DBFindEnum.ActiveByCustomerID, CustomerID)
        Else
            VendingMachines.DBFind(True, VendingMachineList.DBFindEnum.AllActive, Nothing)
        End If

        'At this point, all of the machines have been loaded. Let's bring in all
        'of the prices for those machines.
        Dim oPriceLists As New ProductPriceList
        oPriceLists.DBFind(True, ProductPriceList.DBFindEnum.ByPriceListIDList, VendingMachines.BuildList(VendingMachineList.BuildListEnum.PriceLists))

        VendingMachinePrices = New Hashtable
        VendingMachinePrices.Clear()

        ' Each machine gets its own copy of the rows whose PriceListID matches, keyed by
        ' VendingMachineID; a repeated machine id keeps the first copy. Machines without a price
        ' list get no entry and are priced through their customer in
        ' GetCachedVendingMachinePrices.
        For Each oVendingMachine As VendingMachine In VendingMachines
            If oVendingMachine.PriceListID > 0 Then
                Dim oCurrentPrices As New ProductPriceList()

                'Copy the data subset into the current price set.
                oPriceLists.CopyInto(oCurrentPrices.BaseDataset, String.Format("PriceListID = {0}", oVendingMachine.PriceListID), DataViewRowState.CurrentRows)
                If Not VendingMachinePrices.ContainsKey(oVendingMachine.VendingMachineID) Then VendingMachinePrices.Add(oVendingMachine.VendingMachineID, oCurrentPrices)
            End If
        Next

    End Sub

    ''' <summary>
    ''' A positive id must match a loaded customer detail, or an ArgumentException is thrown.
    ''' Otherwise the onsite detail is used, or the first detail when there is no onsite customer. A
    ''' detail with a price list returns the cached list, which is Nothing if that id is not cached.
    ''' Without a price list, a negative id throws and any other id gets an empty list.
    ''' </summary>
    Public Function GetCustomerPrices(ByVal CustomerSiteID As Integer) As ProductPriceList
        Dim DetailRecord As CustomerDetail
        If CustomerSiteID > 0 Then
            DetailRecord = CustomerSiteDetails.Find(CustomerSiteID)
            If DetailRecord Is Nothing Then Throw New ArgumentException("Missing Customer Detail Site ID: " & CustomerSiteID)
        Else
            If OnsiteCustomerDetail Is Nothing Then
                DetailRecord = CustomerSiteDetails.Item(0)
            Else
                DetailRecord = OnsiteCustomerDetail
            End If
        End If

        Dim LoadPriceList As ProductPriceList
        If DetailRecord.PriceListID > 0 Then
            If CustomerSitePrices.ContainsKey(DetailRecord.PriceListID) Then LoadPriceList = CustomerSitePrices.Item(DetailRecord.PriceListID)
        Else
            If CustomerSiteID < 0 Then Throw New ArgumentException("Missing prices for customer.  To fix this, attach a pricelist to the customer site.")

            LoadPriceList = New ProductPriceList
        End If

        Return LoadPriceList

    End Function

    ''' <summary>
    ''' An id of 0 or less returns an empty list. An unknown machine throws. A machine with its own
    ''' price list reads VendingMachinePrices, and Hashtable indexing yields Nothing for a missing
    ''' key. A machine without one falls back to its customer's prices.
    ''' </summary>
    Public Function GetCachedVendingMachinePrices(ByVal VendingMachineID As Integer) As ProductPriceList
        Dim Item As VendingMachine
        Dim Prices As ProductPriceList

        If VendingMachineID > 0 Then
            Item = VendingMachines.FindByType(VendingMachineList.FindEnum.ByVendingMachineID, VendingMachineID)
            If Item Is Nothing Then Throw New ArgumentException("Missing Vending Machine ID: " & VendingMachineID)

            If Item.PriceListID > 0 Then
                Prices = VendingMachinePrices.Item(Item.VendingMachineID)
            Else
                Prices = GetCustomerPrices(Item.CustomerID)
            End If
        Else
            Prices = New ProductPriceList
        End If

        Return Prices
    End Function


    Public Sub LoadSite(ByVal SiteID As Long)
        Sites = New SiteList
        Sites.DBFind(SiteList.DBFindEnum.ByID, SiteID)
    End Sub

    ''' <summary>
    ''' Finds this machine's station by its trimmed machine name and, if none exists, creates one in
    ''' SiteDatabase, so SiteDatabase must be set first.
    ''' </summary>
    Public Sub LoadStation()
        Stations = New StationList
        Stations.DBFind(StationList.DBFindEnum.ByMachineName, Environment.MachineName.Trim)
        If Stations.Count < 1 Then
            Dim ThisStation As Station = Stations.NewStation
            ThisStation.DBNew(SiteDatabase)
        End If
    End Sub

    ''' <summary>
    ''' Queries by machine name on every call without touching the Stations cache, and creates the
    ''' station record through the cached list when none is found.
    ''' </summary>
    Public Function GetStation() As Station
        Dim TargetStation As Station
        Dim FoundStations As New StationList

        FoundStations.DBFind(StationList.DBFindEnum.ByMachineName, Environment.MachineName.Trim)
        If FoundStations.Count < 1 Then
            TargetStation = Stations.NewStation
            TargetStation.DBNew(SiteDatabase)
        Else
            TargetStation = FoundStations.Item(0)
        End If

        Return TargetStation
    End Function

    ''' <summary>
    ''' Uses the latest non-voided period close by DatePosted; with equal dates, the one seen first
    ''' is kept. The start is the calendar day after that close, so a close posted in the afternoon
    ''' of day D gives midnight of D+1. With no close, a fixed early date stands in.
    ''' </summary>
    Public Sub LoadPeriodStartDate()
        Dim PeriodCloseTransList As New TransactionList
        PeriodCloseTransList.DBFind(True, TransactionList.DBFindEnum.PeriodCloses, 0)
        Dim LastClosing As Transaction = Nothing

        For Each target As Transaction In PeriodCloseTransList
            If LastClosing Is Nothing Then
                If Not target.IsVoided Then LastClosing = target
            Else
                If Not target.IsVoided AndAlso target.DatePosted > LastClosing.DatePosted Then LastClosing = target
            End If
        Next

        Dim ClosingDate As Date
        If LastClosing Is Nothing Then
            ClosingDate = New Date(1989, 12, 31)
        Else
            ClosingDate = LastClosing.DatePosted()
        End If
        PeriodStartDate = ClosingDate.Date.AddDays(1)
    End Sub

    ''' <summary>
    ''' Removes the transaction from the shared factory list. Any exception, such as an item not in
    ''' the list or a factory cleared by CleanUp, is swallowed.
    ''' </summary>
    Public Sub TransactionFactoryDiscard(ByRef Transaction As Transaction)
        Try
            If Transaction IsNot Nothing Then TransactionFactory.Remove(Transaction)
        Catch e As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as TransactionFactoryDiscard, for journal entries.
    ''' </summary>
    Public Sub JournalEntryFactoryDiscard(ByRef Entry As JournalEntry)
        Try
            If Entry IsNot Nothing Then JournalEntryFactory.Remove(Entry)
        Catch e As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Under a lock on the pool, reuses the first list that is both unlocked and empty, or adds a
    ''' new one. The list is marked PoolLock before it is returned. A caller returns it to the pool
    ''' only by clearing PoolLock and emptying it; an unlocked list that still holds items is never
    ''' reused, so the pool grows instead.
    ''' </summary>
    Public Function GetAccountList() As AccountList
        Dim Target As AccountList
        Dim SearchStatus As Boolean = False

        SyncLock AccountListPool
        Dim Iter As IEnumerator = AccountListPool.GetEnumerator
        Do While Iter.MoveNext
            Target = CType(Iter.Current, AccountList)
            If Not Target.PoolLock And Target.Count = 0 Then
                SearchStatus = True
                Exit Do
            End If
        Loop

        If Not SearchStatus Then
            Target = New AccountList
            AccountListPool.Add(Target)
        End If

        Target.PoolLock = True
        End SyncLock
        Return Target
    End Function

    Public Function AccountListPoolCount() As Integer
        Return AccountListPool.Count
    End Function

    ''' <summary>
    ''' Any id of 0 or less stands for the trust fund: 0 returns BankAccountTrustFund's id, while 14
    ''' returns 14. LoadBankAccounts must have set the trust fund.
    ''' </summary>
    Public Function GetActualBankAccountID(ByVal BankAccountID As Integer) As Integer

        If BankAccountID > 0 Then
            Return BankAccountID
        Else

            Return CInt(BankAccountTrustFund.BankAccountID)

        End If

    End Function


    ''' <summary>
    ''' Returns the later of the site option and the user option backup dates.
    ''' </summary>
    Public Function LastBackupDate() As DateTime
        Dim TestDate As DateTime = SiteOptions.LastBackupDate

        If TestDate < UserOptions.LastBackupDate Then TestDate = UserOptions.LastBackupDate

        Return TestDate
    End Function

    ''' <summary>
    ''' Fills the existing PrimaryListRules object, so the object must not be Nothing.
    ''' </summary>
    Public Sub LoadResidentRestrictionRules()
        PrimaryListRules.DBFind(RestrictionRuleList.DBFindEnum.ByRestrictionID, UserOptions.PrimaryResidentRestriction)
    End Sub

    ''' <summary>
    ''' The facility name replaces the site name unless it is exactly "Default Facility". Returns an
    ''' empty string when neither a site nor a facility is available.
    ''' </summary>
    Public Function ReceiptNameForSite() As String
        Dim ReturnValue As String = ""

        If Site IsNot Nothing Then ReturnValue = Site.Name
        If CurrentFacility IsNot Nothing Then
            If Not CurrentFacility.Name = "Default Facility" Then ReturnValue = CurrentFacility.Name
        End If

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Re-reads the current auth record from the database by id and returns that copy, without
    ''' replacing the cached CurrentUserAuth. Returns Nothing when no auth is set.
    ''' </summary>
    Function GetCurrentUserAuthDBSafe() As UserAuth
        If Not IsNothing(GlobalSettings.CurrentUserAuth) Then
            Dim db As New UserAuthList
            db.DBFind(True, UserAuthList.DBFindEnum.ByUserAuthID, GlobalSettings.CurrentUserAuth.UserAuthID, 0)
            Return db.Item(0)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Re-reads the auth record, stamps AccessHeartbeat with the current time, saves it, and makes
    ''' the saved copy the cached CurrentUserAuth.
    ''' </summary>
    Sub UserAuthHeartbeat()
        If Not IsNothing(GlobalSettings.CurrentUserAuth) Then
            Dim db As New UserAuthList
            db.DBFind(True, UserAuthList.DBFindEnum.ByUserAuthID, GlobalSettings.CurrentUserAuth.UserAuthID, 0)
            db.Item(0).AccessHeartbeat = modMisc.DateNow
            db.Item(0).DBUpdate(Nothing)
            GlobalSettings.CurrentUserAuth = db.Item(0)
        End If

    End Sub

    ''' <summary>
    ''' Stamps AccessEnd on a fresh copy of the record and saves it. CurrentUserAuth is left in
    ''' place, so later heartbeats still find it.
    ''' </summary>
    Sub UserAuthEnd()

        If Not IsNothing(GlobalSettings.CurrentUserAuth) Then


            Dim db As New UserAuthList
            db.DBFind(True, UserAuthList.DBFindEnum.ByUserAuthID, GlobalSettings.CurrentUserAuth.UserAuthID, 0)
            db.Item(0).AccessEnd = modMisc.DateNow
            db.Item(0).DBUpdate(Nothing)
        End If

    End Sub

End Class
