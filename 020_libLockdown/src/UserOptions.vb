' Holds application options that are stored through a database-backed settings registry, one
' property per option. Each getter reads a named key with a text default, and each setter writes
' the value back at a chosen priority scope. Getters take an optional control name; when one is
' given, they record in ControlHash which registry key that control is bound to. The registry is
' fixed at construction, but a few properties go straight to the global registry. Path settings
' switch to a per-station key with a "Local" suffix unless the station allows shared folders or is
' the server.
Imports System.DirectoryServices
Imports clDatabase

Partial Public Class UserOptions
    ''' <summary>
    ''' Fixed service endpoints. Nothing in this class reads or overrides them, so changing one
    ''' means rebuilding.
    ''' </summary>
    Public Const ServicesURL As String = "https://deposits.vendor.example/services"
    Public Const DepositsURL As String = "https://deposits.vendor.example/webdeposits"
    Public Const SecureURL As String = "https://secure.vendor.example"
    Public Const WebserverURL As String = "https://deposits.vendor.example/Webserver"
    Public Const LoftsURL As String = "https://www.vendor.example/FileTransferMgmtWS.asmx"
    ''' <summary>
    ''' These two are defaults only, so code elsewhere can replace them with a configured endpoint.
    ''' </summary>
    Public Const OMSAcctDefault As String = "http://oms-app.example:8081/OMS-API/Accounting?wsdl"
    Public Const OMSBookDefault As String = "http://oms-app.example:8081/OMS-API/Book?wsdl"
    ''' <summary>
    ''' Created with each instance, so every UserOptions carries its own print options object.
    ''' </summary>
    Public PrintOptions As New UserPrintOptions

    ''' <summary>
    ''' These are Shared, so every UserOptions instance in the process sees the same counters and
    ''' values. A change made through one instance is visible through all the others.
    ''' </summary>
    Private Shared _LastCustInvcNum, _LastInvAdjNum, _LastPONumber, _LastCheckNumber As Int32
    Private Shared _LastCheckNumberHash As New Collections.Hashtable
    Private Shared _LastRefundTransID As String
    ''' <summary>
    ''' Maps a control name to the registry key its getter read. The getters below fill it with
    ''' Hashtable.Add, which throws on a key that is already there. So a getter called twice with
    ''' the same non-empty control name throws, except in the smart card properties, which check
    ''' Contains first.
    ''' </summary>
    Public ControlHash As New Hashtable
    ''' <summary>
    ''' Registry key name kept as a constant, not as a property like the names below, so it can be
    ''' used in constant expressions.
    ''' </summary>
    Private Const IVRResidentCreditCardAddressID As String = "IVRResidentCreditCardAddress"

    ''' <summary>
    ''' These hold registry key names, not option values. Each initializer equals the key text, so a
    ''' property reading one of them looks up that literal key. Renaming a member is harmless, but
    ''' changing its string points the option at a different stored setting.
    ''' </summary>
    Private Property _DebitCardBarcodeScanner As String = "DebitCardBarcodeScanner"
    Private Property _EnforceFullBatchImport As String = "EnforceFullBatchImport"
    Private Property sLastLTProductUpload As String = "LastLTProductUpload"
    Private Property sUsePositivePayExportFrequency As String = "UsePositivePayExportFrequency"
    Private Property sPositivePayExportFrequencyMinutes As String = "PositivePayExportFrequencyMinutes"
    Private Property sLastAutoPositivePayExportTime As String = "LastAutoPositivePayExportTime"
    Private Property _SelvinixNoPhoneRestrictionID As String = "SelvinixNoPhoneRestrictionID"
    Private Property _SelvinixNoVisitationRestrictionID As String = "SelvinixNoVisitationRestrictionID"
    Private _ODISHttpApproved As String = "ODISHttpApproved"
    Private Property _EnableDebtCollectionVoids As String = "EnableDebtCollectionVoids"
    Public PrimaryResidentRestrictionName As String = "PrimaryResidentRestriction"
    Private Property KioskCheckRestrictionsDuringOrder_RegistryName As String = "KioskCheckRestrictions"
    Private Property _PayMyJailerAutoAtRelease As String = "PayMyJailerAutoAtRelease"
    Private Property _PayMyJailerAutoAtReleaseFrom As String = "PayMyJailerAutoAtReleaseFrom"
    Private _PositivePayTemplatePath As String = "PositivePayTemplatePath"
    Private _CloseBondsOnRelease As String = "CloseBondsOnRelease"
    Private Property _UnitTestCenterDirectory As String = "UnitTestCenterDirectory"
    Private _TokenizedDebitServiceEndpoint As String = "TokenizedDebitServiceEndpoint"
    Private _CalendarEventExportEnabled As String = "CalendarEventExportEnabled"
    Private _VisitationScheduleUploadEnabled As String = "VisitationScheduleUploadEnabled"
    Private _CactasExportEnabled As String = "CactasExportEnabled"
    Private _CactasExportURL As String = "CactasExportURL"
    Private _CactasExportToken As String = "CactasExportToken"
    Private _CactasBookingExportToken As String = "CactasBookingExportToken"
    Private _LastRapidACHImport As String = "LastRapidACHImport"
    Private _LastRapidACHBatchDate As String = "LastRapidACHBatchDate"
    Private Property _EstimateTaxOnCommissionsReports As String = "EstimateTaxOnCommissionsReports"
    Private Property _UseSecureFileDialog As String = "UseSecureFileDialog"
    Private Property _CalbemexResetPins As String = "CalbemexResetPins"
    Private Property _SQLStatsUpdate As String = "SQLStatsUpdate"
    Private Property _SQLStatsUpdateFrequency As String = "SQLStatsUpdateFrequency"
    Private Property _LastSQLStatsUpdate As String = "LastSQLStatsUpdate"
    Private Property _FailedToAddUniqueIndexToAccounts As String = "FailedToAddUniqueIndexToAccounts"

    ''' <summary>
    ''' Passing Nothing makes the other constructor fall back to the global registry.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing)
    End Sub

    ''' <summary>
    ''' A caller can inject its own Registry, for example a test double. Any property that goes
    ''' through _Registry then reads and writes there instead of the global registry.
    ''' </summary>
    Public Sub New(ByVal Registry As Registry)
        If Registry Is Nothing Then
            _Registry = Globals.GlobalSettings.Registry
        Else
            _Registry = Registry
        End If
    End Sub

    ''' <summary>
    ''' Decides whether auto-credit posting should happen today by comparing the chosen day with
    ''' DateToday's day of week. For example, Friday returns True only when DateToday falls on a
    ''' Friday, and Every_Day returns True on any date.
    ''' </summary>
    Public Function IsAutoCreditDayToday(aCPD As AutoCreditPostingDays) As Boolean
        Dim bReturn As Boolean = False
        Select Case aCPD
            Case UserOptions.AutoCreditPostingDays.Every_Day
                bReturn = True
            Case UserOptions.AutoCreditPostingDays.Sunday
                bReturn = (DateToday.DayOfWeek = DayOfWeek.Sunday)
            Case UserOptions.AutoCreditPostingDays.Monday
                bReturn = (DateToday.DayOfWeek = DayOfWeek.Monday)
            Case UserOptions.AutoCreditPostingDays.Tuesday
                bReturn = (DateToday.DayOfWeek = DayOfWeek.Tuesday)
            Case UserOptions.AutoCreditPostingDays.Wednesday
                bReturn = (DateToday.DayOfWeek = DayOfWeek.Wednesday)
            Case UserOptions.AutoCreditPostingDays.Thursday
                bReturn = (DateToday.DayOfWeek = DayOfWeek.Thursday)
            Case UserOptions.AutoCreditPostingDays.Friday
                bReturn = (DateToday.DayOfWeek = DayOfWeek.Friday)
            Case UserOptions.AutoCreditPostingDays.Saturday
                bReturn = (DateToday.DayOfWeek = DayOfWeek.Saturday)
            ' An enum value outside the eight handled cases throws, so adding a member to
            ' AutoCreditPostingDays without adding a case here breaks callers at run time.
            Case Else
                Throw New Exception("Unknown AutoCreditPostingDays")
        End Select
        Return bReturn
    End Function

#Region "Network Paths"
#Region "Depreciated Paths"

    ''' <summary>
    ''' Reads a path setting whose key depends on the station. Servers and stations that allow
    ''' shared folders use SettingName with the given default. Every other station uses SettingName
    ''' &amp; "Local", and its default is the parent of the current working directory, not
    ''' DefaultPath. For example, "ReportPath" read on a workstation running from C:\App\bin uses
    ''' key "ReportPathLocal" and defaults to C:\App.
    ''' </summary>
    Private Function GetPathRegistrySetting(ByVal ControlName As String, ByVal SettingName As String, ByVal DefaultPath As String) As String
        Dim sReturn As String = String.Empty
        If Globals.GlobalSettings.StationConfig.AllowSharedFolders OrElse Globals.GlobalSettings.StationConfig.IsServer Then
            ' The control is mapped to the key that was actually read, so on a local station it is
            ' bound to the "Local" variant of the setting.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, SettingName)
            sReturn = _Registry.GetSettingDB(SettingName, DefaultPath, Globals.GlobalSettings.Database, True, False)
        Else
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, SettingName & "Local")
            sReturn = _Registry.GetSettingDB(SettingName & "Local", IO.Directory.GetParent(IO.Directory.GetCurrentDirectory).FullName, Globals.GlobalSettings.Database, True, False)
        End If
        Return sReturn
    End Function

    ''' <summary>
    ''' Writes a path setting to the same key that GetPathRegistrySetting reads, chosen by the same
    ''' two station flags. If AllowSharedFolders changes between a save and a later read, the read
    ''' looks at the other key.
    ''' </summary>
    Private Sub SavePathRegistrySetting(ByVal SettingName As String, ByVal Value As String, ByVal Priority As Registry.Priority, ByVal Database As Database, ByVal Cache As Boolean, ByVal sPriorValue As String)
        If Globals.GlobalSettings.StationConfig.AllowSharedFolders OrElse Globals.GlobalSettings.StationConfig.IsServer Then
            _Registry.SaveSettingDB(SettingName, Value, Priority, Database, Cache, sPriorValue)
        Else
            ' On a local station the caller's Priority is ignored and the value is always saved at
            ' Facility priority under the "Local" key.
            _Registry.SaveSettingDB(SettingName & "Local", Value, Registry.Priority.Facility, Database, Cache, sPriorValue)
        End If
    End Sub

    ''' <summary>
    ''' The same branch as the overload above, but this one saves with the current site, station and
    ''' user IDs. On a local station SiteWideSetting is forced to False, so a per-station path never
    ''' becomes site-wide, while AllUsersSetting is passed through unchanged.
    ''' </summary>
    Private Sub SavePathRegistrySetting(ByVal SettingName As String, ByVal Value As String, ByVal SiteWideSetting As Boolean, ByVal AllUsersSetting As Boolean)
        If Globals.GlobalSettings.StationConfig.AllowSharedFolders OrElse Globals.GlobalSettings.StationConfig.IsServer Then
            _Registry.SaveSettingDB(SettingName, Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, SiteWideSetting, AllUsersSetting, Globals.GlobalSettings.Database, True, "")
        Else
            _Registry.SaveSettingDB(SettingName & "Local", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, AllUsersSetting, Globals.GlobalSettings.Database, True, "")
        End If
    End Sub

#End Region

#End Region 'Network Paths


    ''' <summary>
    ''' A Long option that defaults to "0" when unset. The stored registry value is converted to
    ''' Long on return.
    ''' </summary>
    Public Property CheckPrintDetailHeight(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CheckPrintDetailHeight")
            Return _Registry.GetSettingDB("CheckPrintDetailHeight", "0", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Long)
            ' Negative values are dropped without an error, so the stored height never goes below
            ' zero through this setter. The value is saved with the current site, station and user
            ' IDs, with both the site-wide and all-users flags set to True.
            If value >= 0 Then _Registry.SaveSettingDB("CheckPrintDetailHeight", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

#Region "Check Printing Options"

#End Region 'Check Printing Options

    ''' <summary>
    ''' This getter, and the others like it below, passes its default as text. The registry result
    ''' is converted to the property's type on return.
    ''' </summary>
    Public Property DisableCommissionGetTotals(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DisableCommissionGetTotals")
            Return _Registry.GetSettingDB("DisableCommissionGetTotals", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            ' Global priority makes the value apply across scopes, unlike the Facility-priority
            ' options further down.
            _Registry.SaveSettingDB("DisableCommissionGetTotals", value.ToString, Registry.Priority.Global, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property ShowUnverifiedItemsAsOutOfStock(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ShowUnverifiedItemsAsOutOfStock")
            Return _Registry.GetSettingDB("ShowUnverifiedItemsAsOutOfStock", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ShowUnverifiedItemsAsOutOfStock", value.ToString, Registry.Priority.Global, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 5 when unset. The setter stores the integer as text, which the getter converts
    ''' back.
    ''' </summary>
    Public Property FinancialInterfacesMinuteMod(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "FinancialInterfacesMinuteMod")
            Return _Registry.GetSettingDB("FinancialInterfacesMinuteMod", "5", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Integer)
            _Registry.SaveSettingDB("FinancialInterfacesMinuteMod", value.ToString, Registry.Priority.Global, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 50 when unset. Nothing here checks the value, so zero or a negative number is
    ''' stored as given.
    ''' </summary>
    Public Property FinancialInterfacesBatchSize(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "FinancialInterfacesBatchSize")
            Return _Registry.GetSettingDB("FinancialInterfacesBatchSize", "50", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Integer)
            _Registry.SaveSettingDB("FinancialInterfacesBatchSize", value.ToString, Registry.Priority.Global, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The default is a wildcard pattern matching .txt files with a fixed prefix. The setter stores
    ''' any string, including an empty one.
    ''' </summary>
    Public Property ARMMSFileFilter(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ARMMSFileFilter")
            Return _Registry.GetSettingDB("ARMMSFileFilter", "SBSO_*.txt", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("ARMMSFileFilter", value.ToString, Registry.Priority.Global, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property ResidentTaxBySubtotal(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResidentTaxBySubtotal")
            Return _Registry.GetSettingDB("ResidentTaxBySubtotal", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ResidentTaxBySubtotal", value.ToString, Registry.Priority.Global, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property AutoImportCustomerOrders(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AutoImportCustomerOrders")
            Return _Registry.GetSettingDB("AutoImportCustomerOrders", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("AutoImportCustomerOrders", value.ToString, Registry.Priority.Global, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property ShowBinLocInPlaceOfStockLocOnResidentReceipts(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ShowBinLocInPlaceOfStockLocOnResidentReceipts")
            Return _Registry.GetSettingDB("ShowBinLocInPlaceOfStockLocOnResidentReceipts", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ShowBinLocInPlaceOfStockLocOnResidentReceipts", value.ToString, Registry.Priority.Global, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' This getter and setter call Globals.GlobalSettings.Registry directly, as do the next two
    ''' properties. A Registry passed to the constructor therefore has no effect on these three
    ''' options.
    ''' </summary>
    Public Property OrderVerificationCreditImport(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OrderVerificationCreditImport")
            Return Globals.GlobalSettings.Registry.GetSettingDB("OrderVerificationCreditImport", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            Globals.GlobalSettings.Registry.SaveSettingDB("OrderVerificationCreditImport", value.ToString, Registry.Priority.Global, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property OrderVerificationCreditExport(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OrderVerificationCreditExport")
            Return Globals.GlobalSettings.Registry.GetSettingDB("OrderVerificationCreditExport", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            Globals.GlobalSettings.Registry.SaveSettingDB("OrderVerificationCreditExport", value.ToString, Registry.Priority.Global, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' When the export has never been recorded, the getter returns a fixed early default date, so
    ''' any comparison with the current time sees the last export as long past. The setter stores
    ''' value.ToString, which the getter converts back to Date.
    ''' </summary>
    Public Property LastOrderVerificationCreditExport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastOrderVerificationCreditExport")
            Return Globals.GlobalSettings.Registry.GetSettingDB("LastOrderVerificationCreditExport", "1/1/1900", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Date)
            Globals.GlobalSettings.Registry.SaveSettingDB("LastOrderVerificationCreditExport", value.ToString, Registry.Priority.Global, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CreditWithWarehouseReceiptView(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CreditWithWarehouseReceiptView")
            Return _Registry.GetSettingDB("CreditWithWarehouseReceiptView", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("CreditWithWarehouseReceiptView", value.ToString, Registry.Priority.Global, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Unlike most flags here, this one defaults to True when no value has been stored.
    ''' </summary>
    Public Property DeactiveItemsOnProductImport(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DeactiveItemsOnProductImport")
            Return _Registry.GetSettingDB("DeactiveItemsOnProductImport", "True", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("DeactiveItemsOnProductImport", value.ToString, Registry.Priority.Global, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Defaults to True when unset.
    ''' </summary>
    Public Property AllowMultilineProductsOnWarehouseReceipts(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AllowMultilineProductsOnWarehouseReceipts")
            Return _Registry.GetSettingDB("AllowMultilineProductsOnWarehouseReceipts", "True", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("AllowMultilineProductsOnWarehouseReceipts", value.ToString, Registry.Priority.Global, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property PrintReceiptOnOrderVerify(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PrintReceiptOnOrderVerify")
            Return _Registry.GetSettingDB("PrintReceiptOnOrderVerify", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("PrintReceiptOnOrderVerify", value.ToString, Registry.Priority.Global, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

#Region "Smart Card Options"
    ''' <summary>
    ''' Checks Contains before Add, so repeated reads with the same control name don't throw. The
    ''' existing mapping is kept rather than replaced.
    ''' </summary>
    Public Property UseSmartCardService(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 AndAlso (Not ControlHash.Contains(ControlName)) Then ControlHash.Add(ControlName, "UseSmartCardService")
            Return _Registry.GetSettingDB("UseSmartCardService", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            ' Saved at Facility priority rather than Global, so the flag is scoped to the
            ' facility.
            _Registry.SaveSettingDB("UseSmartCardService", value.ToString, Registry.Priority.Facility, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Same guarded mapping and Facility scope as UseSmartCardService.
    ''' </summary>
    Public Property SmartCardReaderPresent(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 AndAlso (Not ControlHash.Contains(ControlName)) Then ControlHash.Add(ControlName, "SmartCardReaderPresent")
            Return _Registry.GetSettingDB("SmartCardReaderPresent", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("SmartCardReaderPresent", value.ToString, Registry.Priority.Facility, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
#End Region '"Smart Card Options"

    ''' <summary>
    ''' Uses a plain Add, so unlike the two smart card properties above, it throws if the control
    ''' name is already mapped. The value is saved at Facility priority.
    ''' </summary>
    Public Property SmartPodKioskIncludeDebt(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SmartPodKioskIncludeDebt")
            Return _Registry.GetSettingDB("SmartPodKioskIncludeDebt", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("SmartPodKioskIncludeDebt", value.ToString, Registry.Priority.Facility, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Defaults to True when unset and is saved at Global priority.
    ''' </summary>
    Public Property EnableFinancialBackup(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableFinancialBackup")
            Return _Registry.GetSettingDB("EnableFinancialBackup", "True", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("EnableFinancialBackup", value.ToString, Registry.Priority.Global, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False when unset and is saved at Global priority. A duplicate control name
    ''' throws, as in the other unguarded getters.
    ''' </summary>
    Public Property CheckForCountsOnCreditAdjust(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CheckForCountsOnCreditAdjust")
            Return _Registry.GetSettingDB("CheckForCountsOnCreditAdjust", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("CheckForCountsOnCreditAdjust", value.ToString, Registry.Priority.Global, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

End Class
