Imports clDatabase
Imports System.Web.Services.Protocols
Imports System.Web
Imports System.Threading

Public Class GlobalSettings
    Public Shared SuppressGlobalExceptions As Boolean = False
    Public Shared TestReference As Integer = 1000
    ''' <summary>
    ''' Values are explicit; changing one alters what existing stored numbers mean.
    ''' </summary>
    Public Enum AlvoZaRemoteTransTypes
        Unspecified = -1
        CashDeposit = 0 'A normal deposit of cash at an ATM kiosk, meant to be applied to the inmate account
        GiftCardCCPurchase = 1 'Includes a credit card payment from a PrePaid Gift Card, applied to the account of the family member using the card
        CashBondPayment = 2 'Bond payment using cash
        CreditCardBondPayment = 3 'Bond payment using a PrePaid Gift Card, applied to the account of the family member using the card.  Only "messages" are sent if this is completed.
        CashDebtPayment = 4 'Includes cash payment on old debt owed by the inmate or the inmate's family member
        CreditCardDebtPayment = 5  'Debt payment using a PrePaid Gift Card, applied to the account of the family member using the card.
        CashPhonePayment = 6    'Allows the user of the ATM to add minutes to an inmate account by paying with cash
        CreditCardPhonePayment = 7 'Allows the user to add minutes to an inmate account by paying using a family members PrePaid Gift Card.  Funds are applied to the account of the family member using the Gift Card.
        CashPhoneDebitPayment = 8  'Purchase phone minutes and pay cash.  Only "Messages" are sent to Lockdown for these transactions
        CreditCardPhoneDebitPayment = 9 'Purchase phone minutes with a credit/debit card.  Entry is done via Gift Card.  Account affected is the account of the family member using the Gift Card to pay for account ,  The money used to purchase the account is transferred to Lockdown as a normal bank transfer.  Only "Messages are sent for these transactions."

        WebDeposit = 100    'Web deposit using credit card (Does not go through the ATM kiosk, but is logged as an "ATM" transaction since it goes to the same service) - Should never be sent to Lockdown
        LockdownPhoneDebitPayment = 200  'Phone time automatically purchased by Lockdown when inmates receive a message.
        LockdownPhoneDebitRefund = 201 'Refund of phone time when the DRABEVO phone system fails and does not connect
        AtmBankingFee = 202 'Transaction fee paid to the bank for processing an individual ATM transaction
        AtmBankingFeeVoid = 203  'Void of the transaction fee paid to the bank
        BookingBankingFee = 204  'Cost to process bookings with the Kioware Booking Station software
        BookingBankingFeeVoid = 205 'Void of the cost to process bookings with the Kioware station software
        OtherBankingFee = 206  'Other banking fees (Unused)
        OtherBankingFeeVoid = 207 'Void of other banking fees
        CommissionFee = 208  'Waived bookings fees that the bank pays to the jail (Unused)
        CommissionFeeVoid = 209  'Void of the waived bookings fees
        WRDebitFeePayment = 211 'Charge for Kioware Work Release Card Replace fees. Withdraw funds from inmate account and deposit them to the system. Only "Messages" are sent to Lockdown for these transaction.
        WRDebitFeePaymentVoid = 212 'Void of the WR debit card fee payment.  Also "Messages" only.
    End Enum

    Public Shared CurrentUser As New User
    Public Shared CashDrawer As CashDrawer
    Public Shared SavingsCashDrawer As CashDrawer
    Public Shared BankAccountTrustFund As BankAccount
    Public Shared BondAgencyCashDrawer As CashDrawer
    Public Shared WorkReleaseCashDrawer As CashDrawer
    Private Shared _CashDrawerAmount As Long
    Private Shared _iUserID As Long  'Current userID
    Public Shared CurrentFacility As Facility
    Public Shared SiteFunds As New FinancialEntityList
    Public Shared CashDrawerCache As New CashDrawerList
    Public Shared Tags As New TagList
    Public Shared BondFunds As New FinancialEntityList
    Public Shared SiteVendors As New FinancialEntityList
    Public Shared SiteRegistry As Registry
    Public Shared SiteDatabase As Database
    Public Shared CustomerSites As New FinancialEntityList
    Public Shared OnsiteCustomer As FinancialEntity
    Public Shared OnsiteCustomerDetail As CustomerDetail
    Public Shared CustomerSiteDetails As New CustomerDetailList
    Public Shared CustomerSitePrices As New Hashtable
    Public Shared AccountCache As AccountList
    Public Shared InventoryProducts As New Hashtable
    Public Shared InventoryLocations As FinancialEntityList
    Public Shared Users As New UserList
    Public Shared UserGroups As New UserList
    Public Shared Locations As New LocationList
    Public Shared Facilities As New FacilityList
    Public Shared ResidentBalanceTypes As New ResidentBalanceTypeList
    Public Shared PeriodStartDate As Date
    Public Shared SiteProducts As New ProductList
    Public Shared AllProducts As New ProductList
    Public Shared SiteProductGroups As New ProductGroupList
    Public Shared InternetConnection As Boolean 'Holds a value that is set to true if the machine is connected to the internet
    Public Shared RepeatBillsInUse As Boolean = False   'Indicates if any repeat bills have been entered so that the "Make Payments" form can be streamlined
    Public Shared PrimaryListRules As New RestrictionRuleList    'Holds business rules specific to primary recieving lists
    ''' <summary>
    ''' Registry, Database and UserOptions are per thread. Every worker thread must set them itself,
    ''' or the getters below throw.
    ''' </summary>
    <ThreadStatic()> Private Shared _Registry As Registry  'The current registry for this thread
    <ThreadStatic()> Private Shared _Database As Database  'The current database that transactions will be recorded in
    <ThreadStatic()> Private Shared _UserOptions As UserOptions  'User options for this thread
    Public Shared FacilitiesByPrimaryRestrictionID As New Hashtable
    Public Shared EntityReleasesBeingReleased As New Hashtable
    ''' <summary>
    ''' Builds a list for an SQL IN clause. The seed -1 keeps it valid when nothing is being
    ''' released: keys 5 and 9 give "(-1,5,9)", none gives "(-1)". Hashtable order is not defined.
    ''' </summary>
    Public Shared ReadOnly Property EntityReleaseIDsReleasing() As String
        Get
            EntityReleaseIDsReleasing = "(-1"
            For Each Entry As DictionaryEntry In EntityReleasesBeingReleased
                EntityReleaseIDsReleasing &= "," & Entry.Key.ToString
            Next
            EntityReleaseIDsReleasing &= ")"
        End Get
    End Property

    Private Shared AccountListPool As New ArrayList
    Private Shared _InmateVersions As New Hashtable
    Public Shared DisableMoneyTransferWarning As Boolean = False

    Public Shared Log As New DiagnosticLog(DiagnosticLog.Source.Lockdown, True)
    Public Shared TransactionFactory As New TransactionList
    Public Shared JournalEntryFactory As New JournalList

    ''' <summary>
    ''' Each get wraps the same table in a new synchronized wrapper; the setter swaps the underlying
    ''' table for all callers.
    ''' </summary>
    Public Shared Property InmateVersions() As Hashtable
        Get
            Return Hashtable.Synchronized(_InmateVersions)
        End Get
        Set(ByVal value As Hashtable)
            _InmateVersions = value
        End Set
    End Property

    Public Shared Property Registry() As Registry
        Get
            If _Registry Is Nothing Then
                Throw New Exception("Registry not set on current thread. " & Environment.StackTrace)
            End If
            Return _Registry
        End Get
        Set(ByVal value As Registry)
            _Registry = value
            UserOptions = New UserOptions(_Registry)
        End Set
    End Property
    Public Shared Property Database() As Database
        Get
            If _Database Is Nothing Then
                Throw New Exception("Database was not set on current thread. " & Environment.StackTrace)
            End If
            Return _Database
        End Get
        Set(ByVal value As Database)
            _Database = value
        End Set
    End Property

    Public Shared Property UserOptions() As UserOptions
        Get
            If _UserOptions Is Nothing Then
                Throw New Exception("User options was not set on current thread. " & Environment.StackTrace)
            End If
            Return _UserOptions
        End Get
        Set(ByVal value As UserOptions)
            _UserOptions = value
        End Set
    End Property

    ''' <summary>
    ''' Each new instance resets the shared _iUserID to 1.
    ''' </summary>
    Sub New()
        _iUserID = 1
    End Sub

    Public Shared Function GetLockdownTransactionWebService() As LockdownTransactionsWeb.LockdownWeb
        Dim Service As New LockdownTransactionsWeb.LockdownWeb
        Service.Url = UserOptions.LockdownTransactionWebEndpoint
        Return Service
    End Function

    Public Shared Function GetVisitationLogService() As VisitationLogService.VisitationLogService
        Dim Service As New VisitationLogService.VisitationLogService
        Service.Url = UserOptions.VisitationLogEndpoint
        Return Service
    End Function

    Public Shared Function GetGTLVACIService() As GTLVACI.WEBIAMPService
        Dim Service As New GTLVACI.WEBIAMPService
        Service.Url = UserOptions.GTLVACIEndpoint
        Return Service
    End Function

    ''' <summary>
    ''' Instance property. Any exception returns 0, so a failed lookup reads as an empty drawer.
    ''' With stashing on, the first result of the uncounted-cash query is used instead of the
    ''' account balance.
    ''' </summary>
    Public ReadOnly Property CashDrawerAmount()
        Get
            Try
                If GlobalSettings.CashDrawer Is Nothing Then Return 0
                If UserOptions.EnableCashDrawerStashing = True Then
                    Dim Amounts As New TransactionList
                    Amounts.DBFind(False, TransactionList.DBFindEnum.UncountedCashByDrawer, GlobalSettings.CashDrawer.CashDrawerID)
                    Return Amounts(0)
                Else
                    Return CashDrawer.PrimaryAccount.Balance
                End If
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property

    Public ReadOnly Property SavingsCashDrawerAmount()
        Get
            Try
                If GlobalSettings.SavingsCashDrawer Is Nothing Then Return 0
                If UserOptions.EnableCashDrawerStashing = True Then
                    Dim Amounts As New TransactionList
                    Amounts.DBFind(False, TransactionList.DBFindEnum.UncountedCashByDrawer, GlobalSettings.SavingsCashDrawer.CashDrawerID)
                    Return Amounts(0)
                Else
                    Return SavingsCashDrawer.PrimaryAccount.Balance
                End If
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property

    Public ReadOnly Property WorkReleaseCashDrawerAmount()
        Get
            Try
                If GlobalSettings.WorkReleaseCashDrawer Is Nothing Then Return 0
                If UserOptions.EnableCashDrawerStashing = True Then
                    Dim Amounts As New TransactionList
                    Amounts.DBFind(False, TransactionList.DBFindEnum.UncountedCashByDrawer, GlobalSettings.WorkReleaseCashDrawer.CashDrawerID)
                    Return Amounts(0)
                Else
                    Return WorkReleaseCashDrawer.PrimaryAccount.Balance
                End If
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property

    Public ReadOnly Property BondAgencyCashDrawerAmount() As Integer
        Get
            Try
                If GlobalSettings.BondAgencyCashDrawer Is Nothing Then Return 0
                If UserOptions.EnableCashDrawerStashing = True Then
                    Dim Amounts As New TransactionList
                    Amounts.DBFind(False, TransactionList.DBFindEnum.UncountedCashByDrawer, GlobalSettings.BondAgencyCashDrawer.CashDrawerID)
                    Return Amounts(0)
                Else
                    Return BondAgencyCashDrawer.PrimaryAccount.Balance
                End If
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property

    Public Shared Sub LoadCashDrawerAmount()
        If Not CashDrawer Is Nothing Then
            CashDrawer.LoadAccounts()
        End If
    End Sub
    Public Shared Sub LoadSavingsCashDrawerAmount()
        If Not SavingsCashDrawer Is Nothing Then
            SavingsCashDrawer.LoadAccounts()
        End If
    End Sub
    Public Shared Sub LoadWorkReleaseCashDrawerAmount()
        If Not WorkReleaseCashDrawer Is Nothing Then
            WorkReleaseCashDrawer.LoadAccounts()
        End If
    End Sub
    Public Shared Sub LoadBondAgencyCashDrawerAmount()
        If Not BondAgencyCashDrawer Is Nothing Then
            BondAgencyCashDrawer.LoadAccounts()
        End If
    End Sub
    Private Shared _oCustomization As New Customization
    Public ReadOnly Property Customization() As Customization
        Get
            Return _oCustomization
        End Get
    End Property
    Private Shared Sites As New SiteList
    Private Shared Stations As New StationList
    Public Shared SiteOptions As New SiteOptions
    Public Shared BankAccounts As New BankAccountList
    Public Shared BankAccountsAll As New BankAccountList
    Public Shared CheckGroups As New CheckGroupList
    Public ReadOnly Property TempUpgradeFolder() As String
        Get
            Return Global.System.IO.Path.Combine(GlobalSettings.StationConfig.ServerSharedFolder, "TempUpgrade")
        End Get
    End Property
    Public ReadOnly Property UpgradeFolder() As String
        Get
            Return Global.System.IO.Path.Combine(GlobalSettings.StationConfig.ServerSharedFolder, "Upgrade")
        End Get
    End Property
    Public Shared System As New SystemSettings
    Public Shared StationConfig As New StationConfig

    Public Function DBLoadStationConfig()
        StationConfig.DBFind()
    End Function

    ''' <summary>
    ''' Runs before any user is known. The period start is worked out last.
    ''' </summary>
    Public Function DBLoadStartup()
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
    End Function

    Public Shared PrimaryResidentRestrictions As RestrictionList
    ''' <summary>
    ''' The first facility to claim a restriction ID wins; later facilities with the same ID are
    ''' logged and left out. Facilities without a primary restriction are skipped.
    ''' </summary>
    Public Shared Sub LoadPrimaryResidentRestrictions()
        Dim lstFacilities As New FacilityList
        Dim lstRestrictions As New ArrayList
        lstFacilities.DBFind(FacilityList.DBFindEnum.All, 0, True)
        FacilitiesByPrimaryRestrictionID.Clear()
        Dim oFacility As Facility
        For Each oFacility In lstFacilities
            If oFacility.UserOptions.PrimaryResidentRestriction <> Nothing Then
                'Generate a list of facilities keyed by restriction ID so that they have a quick way to match restriction ID and can use an if statement instead of reading the registry every time
                If Not FacilitiesByPrimaryRestrictionID.ContainsKey(oFacility.UserOptions.PrimaryResidentRestriction) Then
                    lstRestrictions.Add(oFacility.UserOptions.PrimaryResidentRestriction.ToString)
                    FacilitiesByPrimaryRestrictionID.Add(oFacility.UserOptions.PrimaryResidentRestriction, oFacility)
                Else
                    modMisc.EventLogEntry("Two facilities found using the same primary restriction.  Facility " & oFacility.Name & " did not load in the restriction hashtable", EventLogEntryType.Warning)
                End If
            End If
        Next
        PrimaryResidentRestrictions = New RestrictionList
        ' With no restrictions, the list stays empty and no query runs. Otherwise the IDs become a
        ' list such as "(3,7)".
        If lstRestrictions.Count > 0 Then
            PrimaryResidentRestrictions.dbfind(RestrictionList.DBFindEnum.ByIDList, "(" & String.Join(",", CType(lstRestrictions.ToArray(GetType(String)), String())) & ")")
        End If
    End Sub
    Public Shared Sub SetOverrideDate(ByVal [Override] As Date)
        modMisc.OverrideDate([Override])
    End Sub

    Public Shared Sub ClearOverrideDate()
        modMisc.CancelOverrideDate()
    End Sub

    Public Shared Sub LoadInventoryLocations()
        InventoryLocations = New FinancialEntityList
        InventoryLocations.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Inventory)
        InventoryProducts.Clear()
        For Each oLocation As FinancialEntity In InventoryLocations
            Dim oProducts As New InventoryProductList
            oProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, oLocation.EntityID)
            InventoryProducts.Add(oLocation.EntityID, oProducts)
        Next
    End Sub
    ''' <summary>
    ''' The unused State argument lets this run as a timer callback. If the check throws, the
    ''' machine is treated as connected.
    ''' </summary>
    Public Shared Sub UpdateInternetStatus(ByVal State As Object)
        Try
            If modMisc.ConnectedToInternet() = True Then
                InternetConnection = True
            Else
                InternetConnection = False
            End If
        Catch ex As Exception
            InternetConnection = True
        End Try

    End Sub
    Public Shared Sub LoadLocations()
        Locations = New LocationList
        Locations.DBFind(True, LocationList.DBFindEnum.All, 0)
    End Sub

    Public Shared Sub LoadUsers()
        Users = New UserList
        Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
    End Sub

    Public Shared Sub LoadUserGroups()
        UserGroups = New UserList
        UserGroups.DBFind(UserList.DBFindEnum.AllGroups, 0)
    End Sub

    Public Sub LoadFacilityByID(ByVal FacilityID As Integer)
        Dim lstFacilities As New FacilityList
        lstFacilities.DBFind(FacilityList.DBFindEnum.ByFacilityID, FacilityID)
        CurrentFacility = lstFacilities.Item(0)
    End Sub
    Public Shared Sub LoadFacilities()
        Facilities = New FacilityList
        Facilities.DBFind(FacilityList.DBFindEnum.All, 0)
    End Sub

    ''' <summary>
    ''' Needs CurrentUser set first: the drawer choice and the repeat-bill check read it.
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
    ''' Repeat bills are counted only for the current user.
    ''' </summary>
    Public Sub CheckRepeatBillStatus()
        Dim List As New SavedTransactionList
        List.DBFind(SavedTransactionList.DBFindEnum.ByUserID, CurrentUser.UserID)
        If List.Count > 0 Then
            RepeatBillsInUse = True
        Else
            RepeatBillsInUse = False
        End If
    End Sub

    ''' <summary>
    ''' Also reloads inventory locations and their products.
    ''' </summary>
    Public Shared Sub LoadSiteProducts()
        SiteProductGroups = New ProductGroupList
        SiteProductGroups.DBFind(ProductGroupList.DBFindEnum.All, "0")
        SiteProducts = New ProductList
        SiteProducts.DBFind(True, ProductList.DBFindEnum.AllActiveProducts, "0")
        AllProducts = New ProductList
        AllProducts.DBFind(True, ProductList.DBFindEnum.AllProducts, "0")
        LoadInventoryLocations()
    End Sub

    ''' <summary>
    ''' Inactive products are refreshed only in AllProducts, not in SiteProducts.
    ''' </summary>
    Public Shared Sub UpdateSiteProducts(ByVal ProductID As Integer, ByVal IsActive As Boolean)
        If IsActive = True Then
            SiteProducts.DBFind(False, ProductList.DBFindEnum.ByProductID, ProductID)
        End If
        AllProducts.DBFind(False, ProductList.DBFindEnum.ByProductID, ProductID)
    End Sub

    ''' <summary>
    ''' The user's own drawer takes priority over the station option. If that drawer is not found,
    ''' the first drawer of all is used and its ID is written back to whichever source supplied the
    ''' missing one. With no drawers at all, CashDrawer keeps its previous value.
    ''' </summary>
    Public Sub LoadCashDrawer()
        Dim lDrawerID As Long
        If CurrentUser.CashDrawerID > 0 Then
            lDrawerID = CurrentUser.CashDrawerID
        Else
            lDrawerID = UserOptions.CashDrawerID
        End If
        Dim CashDrawers As New CashDrawerList
        CashDrawers.DBFind(CashDrawerList.DBFindEnum.ByID, lDrawerID, True)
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

    Public Sub LoadSavingsCashDrawer()
        Dim lDrawerID As Long
        Dim ThisUser As New GlobalSettings
        ' A user with no drawer of their own falls back to the savings drawer option even when the
        ' drawers are set to be the same.
        If UserOptions.SavingsDrawerSameAsUserDrawer Then lDrawerID = CurrentUser.CashDrawerID
        If lDrawerID < 1 Then lDrawerID = UserOptions.SavingsCashDrawerID
        Dim CashDrawers As New CashDrawerList
        CashDrawers.DBFind(CashDrawerList.DBFindEnum.ByID, lDrawerID, True)
        If CashDrawers.Count > 0 Then
            SavingsCashDrawer = CashDrawers.Item(0)
            LoadSavingsCashDrawerAmount()
        End If
    End Sub

    Public Sub LoadWorkReleaseCashDrawer()
        Dim lDrawerID As Long
        Dim ThisUser As New GlobalSettings
        lDrawerID = UserOptions.WorkReleaseCashDrawerID
        Dim CashDrawers As New CashDrawerList
        CashDrawers.DBFind(CashDrawerList.DBFindEnum.ByID, lDrawerID, True)
        If CashDrawers.Count > 0 Then
            WorkReleaseCashDrawer = CashDrawers.Item(0)
            LoadWorkReleaseCashDrawerAmount()
        End If
    End Sub

    ''' <summary>
    ''' Only the drawer is set here; its accounts are not loaded as they are for the other drawers.
    ''' </summary>
    Public Sub LoadBondAgencyCashDrawer()
        Dim lDrawerID As Long
        Dim ThisUser As New GlobalSettings
        lDrawerID = UserOptions.BondAgencyCashDrawerID
        Dim CashDrawers As New CashDrawerList
        CashDrawers.DBFind(CashDrawerList.DBFindEnum.ByID, lDrawerID, True)
        If CashDrawers.Count > 0 Then
            BondAgencyCashDrawer = CashDrawers.Item(0)
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing when the detail is missing or has no target bank account. Reads
    ''' CashDrawer.BankAccountID directly, so the regular drawer must already be loaded.
    ''' </summary>
    Public Shared Function GetDrawerForSettlementReceipt(ByVal Database As clDatabase.Database, ByVal SettlementDetail As TransactionDetail, ByVal BypassUserRestriction As Boolean) As CashDrawer
        Dim List As New CashDrawerList
        If SettlementDetail Is Nothing OrElse SettlementDetail.TargetBankAccountID = 0 Then
            Return Nothing
        ElseIf CashDrawer.BankAccountID = SettlementDetail.TargetBankAccountID Then
            'The regular drawer uses the targeted bank account, so this has to be the right drawer unless an override is presenting problems
            If UserOptions.SettlementCashDrawerID = 0 Then
                Return CashDrawer
            Else
                List.DBFind(CashDrawerList.DBFindEnum.ByID, UserOptions.SettlementCashDrawerID, BypassUserRestriction)
                If List.Count > 0 AndAlso List(0).BankAccountID = SettlementDetail.TargetBankAccountID Then
                    Return List(0)
                End If
            End If
        Else
            'Check the savings drawer bank account first
            If UserOptions.SettlementSavingsCashDrawerID = 0 Then
                List.DBFind(CashDrawerList.DBFindEnum.ByID, UserOptions.SavingsCashDrawerID, BypassUserRestriction)
            Else
                List.DBFind(CashDrawerList.DBFindEnum.ByID, UserOptions.SettlementSavingsCashDrawerID, BypassUserRestriction)
            End If
            If List.Count > 0 AndAlso List(0).BankAccountID = SettlementDetail.TargetBankAccountID Then
                GetDrawerForSettlementReceipt = List(0)
            End If
            'Bond Agency(back door, transaction engines only)
            If BondAgencyCashDrawer IsNot Nothing AndAlso SettlementDetail.TargetBankAccountID = BondAgencyCashDrawer.BankAccountID Then
                GetDrawerForSettlementReceipt = BondAgencyCashDrawer
            End If
        End If
    End Function

    ''' <summary>
    ''' BankAccounts is the default query, while BankAccountsAll passes True to the same query. The
    ''' trust fund defaults to the first account and is replaced by the one matching the configured
    ''' ID. With no accounts, BankAccountTrustFund keeps its previous value.
    ''' </summary>
    Public Sub LoadBankAccounts()
        BankAccounts = New BankAccountList
        BankAccounts.DBFind(BankAccountList.DBFindEnum.All, "0")
        BankAccountsAll = New BankAccountList
        BankAccountsAll.DBFind(BankAccountList.DBFindEnum.All, "0", True)
        If BankAccounts.Count > 0 Then
            BankAccountTrustFund = BankAccounts.Item(0)
            For Each TestAccount As BankAccount In BankAccounts
                If TestAccount.BankAccountID = UserOptions.BankAccountIDTrustFund Then BankAccountTrustFund = TestAccount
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

    Public Shared Sub LoadSiteFunds()
        SiteFunds = New FinancialEntityList
        SiteFunds.DBFind(True, FinancialEntityList.DBFindEnum.SiteFunds, 0)
    End Sub

    Public Shared Sub LoadCashDrawers()
        CashDrawerCache = New CashDrawerList
        CashDrawerCache.DBFind(CashDrawerList.DBFindEnum.All, 0)
    End Sub

    Public Shared Sub LoadTags()
        Tags = New TagList
        Tags.DBFind(TagList.DBFindEnum.All, 0)
    End Sub

    Public Shared Sub LoadSiteVendors()
        SiteVendors = New FinancialEntityList
        SiteVendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, 3)
    End Sub

    Public Shared Sub LoadCustomerSites()
        CustomerSites = New FinancialEntityList
        CustomerSites.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, 5)
        CustomerSiteDetails = New CustomerDetailList
        CustomerSiteDetails.DBFind(CustomerDetailList.DBFindEnum.All, 0)
        CustomerSitePrices = New Hashtable
        CustomerSitePrices.Clear()
        OnsiteCustomer = Nothing
        OnsiteCustomerDetail = Nothing
        ' Each price list is cached once per ID, even when several customers share it. The onsite
        ' customer is set only when its site has a customer detail.
        For Each CustomerSite As FinancialEntity In CustomerSites
            Dim CustomerDetail As CustomerDetail = CustomerSite.GetCustomerDetail
            If CustomerDetail IsNot Nothing Then
                If CustomerDetail.PriceListID > 0 Then
                    'Customer has different pricing.  Add it to the hash if it is not already there
                    Dim PriceList As New ProductPriceList
                    PriceList.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, CustomerDetail.PriceListID)
                    If Not CustomerSitePrices.ContainsKey(CustomerDetail.PriceListID) Then CustomerSitePrices.Add(CustomerDetail.PriceListID, PriceList)
                End If
                If CustomerSite.EntityID = UserOptions.OnsiteCustomerID Then
                    OnsiteCustomer = CustomerSite
                    OnsiteCustomerDetail = OnsiteCustomer.GetCustomerDetail
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' A positive ID must have a detail or ArgumentException is thrown. Zero or negative uses the
    ''' onsite customer detail, or the first detail when there is no onsite customer.
    ''' </summary>
    Public Shared Function GetCustomerPrices(ByVal CustomerSiteID As Integer) As ProductPriceList
        Dim CustomerDetail As CustomerDetail
        'Get the detail object
        If CustomerSiteID > 0 Then
            CustomerDetail = CustomerSiteDetails.Find(CustomerSiteID)
            If CustomerDetail Is Nothing Then
                Throw New ArgumentException("Missing Customer Detail Site ID: " & CustomerSiteID)
            End If
        Else
            If OnsiteCustomerDetail Is Nothing Then
                CustomerDetail = CustomerSiteDetails.Item(0)
            Else
                CustomerDetail = OnsiteCustomerDetail
            End If
        End If
        'Return the appropriate pricelist
        Dim Prices As ProductPriceList = Nothing
        ' A price list ID that is missing from the cache returns Nothing.
        If CustomerDetail.PriceListID > 0 Then
            If CustomerSitePrices.ContainsKey(CustomerDetail.PriceListID) Then
                Prices = CustomerSitePrices(CustomerDetail.PriceListID)
            End If
        Else
            ' With no price list attached, a negative ID throws, while zero gets an empty list.
            If CustomerSiteID < 0 Then
                Throw New ArgumentException("Missing prices for customer.  To fix this, attach a pricelist to the customer site.")
            Else
                Prices = New ProductPriceList
            End If
        End If
        Return Prices
    End Function

    Public Sub LoadSite(ByVal SiteID As Long)
        Sites = New SiteList
        Sites.DBFind(SiteList.DBFindEnum.ByID, SiteID)
    End Sub


    ''' <summary>
    ''' Returns the first loaded site, so LoadSite must run first.
    ''' </summary>
    Public Shared ReadOnly Property Site() As Site
        Get
            Return Sites.Item(0)
        End Get
    End Property

    Public Shared ReadOnly Property Station() As Station
        Get
            Return Stations.Item(0)
        End Get
    End Property

    ''' <summary>
    ''' When no station matches this machine name, a new one is created in SiteDatabase.
    ''' </summary>
    Public Sub LoadStation()
        Stations = New StationList
        Stations.DBFind(StationList.DBFindEnum.ByMachineName, Environment.MachineName.Trim)
        If Stations.Count < 1 Then
            Dim newStation As Station = Stations.NewStation
            newStation.DBNew(SiteDatabase)
        End If
    End Sub

    ''' <summary>
    ''' The first non-voided close seeds the search; later non-voided ones replace it when posted later.
    ''' Example: last close posted 3/15 at 17:30 gives a period start of 3/16 at 00:00. With no
    ''' close, the period starts 1/1/1990.
    ''' </summary>
    Public Sub LoadPeriodStartDate()
        Dim LastClose As Transaction = Nothing
        Dim ClosesList As New TransactionList
        ClosesList.DBFind(True, TransactionList.DBFindEnum.PeriodCloses, 0)
        For Each Transaction As Transaction In ClosesList
            If LastClose Is Nothing Then
                If Transaction.IsVoided = False Then LastClose = Transaction
            Else
                If Transaction.IsVoided = False AndAlso Transaction.DatePosted > LastClose.DatePosted Then LastClose = Transaction
            End If
        Next
        Dim ThisDate As Date
        If LastClose Is Nothing Then
            ThisDate = #12/31/1989#
        Else
            ThisDate = LastClose.DatePosted
        End If

        PeriodStartDate = ThisDate.Date.AddDays(1)
    End Sub

    Public Shared Sub TransactionFactoryDiscard(ByRef Transaction As Transaction)
        Try
            Dim UserSettings As New GlobalSettings 'This is currently needed because fa forget check can prompt so that a transaction is not yet being used by another section of the code.  While these two facilities remain dependent upon the user settings class, this is necessary
            If Transaction IsNot Nothing Then
                TransactionFactory.Remove(Transaction)
            End If
        Catch ex As Exception
            'If something goes wrong here, it is always possible that the transaction was already discarded
        End Try
    End Sub

    Public Shared Sub JournalEntryFactoryDiscard(ByRef Entry As JournalEntry)
        Try
            Dim UserSettings As New GlobalSettings 'This is currently needed because fa forget check can prompt so that a transaction is not yet being used by another section of the code.  While these two facilities remain dependent upon the user settings class, this is necessary
            If Entry IsNot Nothing Then
                JournalEntryFactory.Remove(Entry)
            End If
        Catch ex As Exception
            'If something goes wrong here, it is always possible that the transaction was already discarded
        End Try
    End Sub

    ''' <summary>
    ''' A pooled list is reused only when it is unlocked and empty; otherwise a new one is added to
    ''' the pool. The pool only grows. The caller receives the list already locked.
    ''' </summary>
    Public Shared Function GetAccountList() As AccountList
        Dim List As AccountList = Nothing
        Dim PoolListFound As Boolean = False
        SyncLock AccountListPool
        For Each List In AccountListPool
            If List.PoolLock = False And List.Count = 0 Then
                PoolListFound = True
                Exit For
            End If
        Next
        If PoolListFound = False Then
            List = New AccountList
            AccountListPool.Add(List)
        End If
        List.PoolLock = True
        End SyncLock
        Return List
    End Function

    Public Shared Function AccountListPoolCount() As Integer
        Return AccountListPool.Count
    End Function

    Public Shared Sub LoadResidentRestrictionRules()
        PrimaryListRules.DBFind(RestrictionRuleList.DBFindEnum.ByRestrictionID, UserOptions.PrimaryResidentRestriction)
    End Sub


    ''' <summary>
    ''' Zero or negative means the trust fund account, which LoadBankAccounts must have set.
    ''' </summary>
    Public Shared Function GetActualBankAccountID(ByVal BankAccountID As Integer) As Integer
        If BankAccountID > 0 Then
            Return BankAccountID
        Else
            Return BankAccountTrustFund.BankAccountID
        End If
    End Function

    ''' <summary>
    ''' Returns the later of the site and user-option backup dates.
    ''' </summary>
    Public Shared Function LastBackupDate() As Date
        Dim Settings As New GlobalSettings
        Dim WorkDate As Date = SiteOptions.LastBackupDate
        If WorkDate < UserOptions.LastBackupDate Then WorkDate = UserOptions.LastBackupDate
        Return WorkDate
    End Function

    ''' <summary>
    ''' A facility name replaces the site name unless it is "Default Facility". Returns "" when
    ''' neither is loaded.
    ''' </summary>
    Public Shared Function ReceiptNameForSite() As String
        Dim Settings As New GlobalSettings
        ReceiptNameForSite = ""
        If Site IsNot Nothing Then
            ReceiptNameForSite = Site.Name
        End If
        If CurrentFacility IsNot Nothing Then
            If CurrentFacility.Name <> "Default Facility" Then
                ReceiptNameForSite = CurrentFacility.Name
            End If
        End If
    End Function
End Class
