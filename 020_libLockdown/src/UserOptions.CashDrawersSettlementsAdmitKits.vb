' Defines the financial, cash drawer, ACH settlement, admission kit and scan options of
' UserOptions as properties, each tied to one named setting in the settings store. Every setter
' writes through _Registry.SaveSettingDB to Globals.GlobalSettings.Database. Most pass the current
' site, station and user IDs, while the settlement group passes Registry.Priority.SITE. Each
' read-write getter reads through _Registry.GetSettingDB with a default used when nothing is
' stored. Given a nonempty ControlName, the getter first records that name against the setting key
' in the shared ControlHash, which the guarded getters skip when the name is already present. Some
' values lean on others: BankFundID falls back to OverShortEntityID, both kit entity IDs fall back
' to DefaultSaleEntityID, and WorkReleaseCashDrawerEnabled is derived from
' WorkReleaseCashDrawerID.
Imports clUtility
Imports clDatabase
Imports Microsoft.VisualBasic
Imports libTransactions
Imports libDrawers
Imports libProducts
Imports libInventory
Imports libLicensing
Imports libCreditProcessing
Imports libCreditProcessing.SharedDefs

Partial Public Class UserOptions

  ' All Database and registry setting definitions kept here.

  ' Registry items needed before database connection is possible

#Region " Financial "


  ''' <summary>
  ''' The setter passes Value itself as a Boolean and the getter gives a Boolean False as its
  ''' default, while most flags below pass Value.ToString and a "False" text default.
  ''' TiburonEnableBirthyearPINs and IXVELIOInterfaceEnabled use the same Boolean form, so keep the
  ''' form when copying one of these three.
  ''' </summary>
  Public Property TiburonInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("TiburonInterfaceEnabled", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      ' An empty ControlName, the default, only reads the value and registers nothing. ControlName
      ' must not be Nothing, since Length is read from it.
      If ControlName.Length > 0 Then
        ' There is no Contains check here, unlike the cash drawer getters further down, so reading
        ' again with the same ControlName sends that name straight to ControlHash.Add a second
        ' time.
        ControlHash.Add(ControlName, "TiburonInterfaceEnabled")
      End If
      Return _Registry.GetSettingDB("TiburonInterfaceEnabled", False, Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  Public Property TiburonEnableBirthyearPINs(Optional ByVal ControlName As String = "") As Boolean
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("TiburonEnableBirthyearPINs", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "TiburonEnableBirthyearPINs")
      End If
      Return _Registry.GetSettingDB("TiburonEnableBirthyearPINs", False, Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  Public Property IXVELIOInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("IXVELIOInterfaceEnabled", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "IXVELIOInterfaceEnabled")
      End If
      Return _Registry.GetSettingDB("IXVELIOInterfaceEnabled", False, Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  ''' <summary>
  ''' Unlike the Tiburon and IXVELIO flags above, this one is saved as Value.ToString, giving "True"
  ''' or "False", and read with the text default "False". A saved value and the default are
  ''' therefore in the same text form.
  ''' </summary>
  Public Property JalvevoLANDAVELInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("JalvevoLANDAVELInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "JalvevoLANDAVELInterfaceEnabled")
      End If
      Return _Registry.GetSettingDB("JalvevoLANDAVELInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  Public Property InvoiceAccountCache(Optional ByVal ControlName As String = "") As Boolean
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("InvoiceAcctCache", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "InvoiceAcctCache")
      End If
      ' Unlike the other flags here, this one defaults to True. The key is InvoiceAcctCache, not
      ' the property name, and that key is what ControlHash records.
      Return _Registry.GetSettingDB("InvoiceAcctCache", "True", Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  ''' <summary>
  ''' The setter passes False, True after the user ID, as the drawer ID setters below do, where the
  ''' interface flags above and the kit settings below pass True, True. What those flags select is
  ''' decided inside SaveSettingDB, so keep them as they are for the group a setting belongs to.
  ''' </summary>
  Public Property BankAccountIDTrustFund(Optional ByVal ControlName As String = "") As Long
    Set(ByVal Value As Long)
      _Registry.SaveSettingDB("BankAcctIDTrust", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "BankAcctIDTrust")
      End If
      ' Defaults to account ID 1 when nothing is stored.
      Return _Registry.GetSettingDB("BankAcctIDTrust", "1", Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  ' Warning!!! this needs to stay as the first station variable in the class. Even though not alphebetical, this needs to be loaded first.
  ' The station variable need this one.

  Public Property CashDrawerID(Optional ByVal ControlName As String = "") As Long
    Set(ByVal Value As Long)
      _Registry.SaveSettingDB("StationCashDrawer", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      ' With the Contains guard the same control can be read more than once, and the first key
      ' registered for a control name is the one kept.
      If (ControlName.Length > 0) AndAlso Not ControlHash.Contains(ControlName) Then
        ControlHash.Add(ControlName, "StationCashDrawer")
      End If
      ' With nothing stored, the station uses drawer 1. SavingsCashDrawerID also defaults to 1,
      ' while the settlement, settlement savings, work release, petty cash and disbursement drawer
      ' IDs default to 0.
      Return _Registry.GetSettingDB("StationCashDrawer", "1", Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  Public Property SavingsCashDrawerID(Optional ByVal ControlName As String = "") As Long
    Set(ByVal Value As Long)
      _Registry.SaveSettingDB("SavingsCashDrawerID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If (ControlName.Length > 0) AndAlso Not ControlHash.Contains(ControlName) Then
        ControlHash.Add(ControlName, "SavingsCashDrawerID")
      End If
      Return _Registry.GetSettingDB("SavingsCashDrawerID", "1", Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  ''' <summary>
  ''' bank settlement Cash Drawer. most sites/stations are NOT using this should be 0
  ''' </summary>
  Public Property SettlementCashDrawerID(Optional ByVal ControlName As String = "") As Long
    Set(ByVal Value As Long)
      _Registry.SaveSettingDB("StationSettlementCashDrawer", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If (ControlName.Length > 0) AndAlso Not ControlHash.Contains(ControlName) Then
        ControlHash.Add(ControlName, "StationSettlementCashDrawer")
      End If
      Return _Registry.GetSettingDB("StationSettlementCashDrawer", "0", Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  Public Property SettlementAchFundIdDefault(Optional ByVal ControlName As String = "") As Long
    Set(ByVal Value As Long)
      ' Saved through the overload taking Registry.Priority.SITE, not the site, station and user
      ' IDs the drawer settings pass. The settlement settings through
      ' LastAutoACHSettlementDateTime all do the same.
      _Registry.SaveSettingDB("SettlementAchFundIdDefault", Value.ToString, Registry.Priority.SITE, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If (ControlName.Length > 0) AndAlso Not ControlHash.Contains(ControlName) Then
        ControlHash.Add(ControlName, "SettlementAchFundIdDefault")
      End If
      ' Only the save side names a priority. The read uses the same GetSettingDB call as the
      ' station-level getters, so which stored level comes back is left to the registry.
      Return _Registry.GetSettingDB("SettlementAchFundIdDefault", "0", Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  Public Property SettlementUseAchSettlements(Optional ByVal ControlName As String = "") As Boolean
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("SettlementUseAchSettlements", Value.ToString, Registry.Priority.SITE, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If (ControlName.Length > 0) AndAlso Not ControlHash.Contains(ControlName) Then
        ControlHash.Add(ControlName, "SettlementUseAchSettlements")
      End If
      Return _Registry.GetSettingDB("SettlementUseAchSettlements", "False", Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  Public Property SettlementUseAutomaticAchSettlements(Optional ByVal ControlName As String = "") As Boolean
    Set(ByVal Value As Boolean)
      ' ToString saves "True" or "False", the same text form as the "False" default read back
      ' below. SettlementUseAchSettlements does the same.
      _Registry.SaveSettingDB("SettlementUseAutomaticAchSettlements", Value.ToString, Registry.Priority.SITE, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If (ControlName.Length > 0) AndAlso Not ControlHash.Contains(ControlName) Then
        ControlHash.Add(ControlName, "SettlementUseAutomaticAchSettlements")
      End If
      Return _Registry.GetSettingDB("SettlementUseAutomaticAchSettlements", "False", Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  Public Property AutoACHSettlementsMinutesDelay(Optional ByVal ControlName As String = "") As Long
    Set(ByVal Value As Long)
      _Registry.SaveSettingDB("AutoACHSettlementsMinutesDelay", Value.ToString, Registry.Priority.SITE, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If (ControlName.Length > 0) AndAlso Not ControlHash.Contains(ControlName) Then
        ControlHash.Add(ControlName, "AutoACHSettlementsMinutesDelay")
      End If
      ' Default 1440 minutes, which is 24 hours.
      Return _Registry.GetSettingDB("AutoACHSettlementsMinutesDelay", "1440", Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  Public Property LastAutoACHSettlementDateTime(Optional ByVal ControlName As String = "") As DateTime
    Set(ByVal Value As DateTime)
      ' Stored as text in the current culture's date format.
      _Registry.SaveSettingDB("LastAutoACHSettlementDateTime", Value.ToString, Registry.Priority.SITE, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      ' Unlike the other settlement getters, this one has no Contains guard, so a repeated
      ' ControlName reaches ControlHash.Add again. Its read below also passes False where they
      ' pass True as the fourth GetSettingDB argument.
      If (ControlName.Length > 0) Then
        ControlHash.Add(ControlName, "LastAutoACHSettlementDateTime")
      End If
      ' With nothing stored this returns 1/1/1900, earlier than any settlement time actually
      ' saved.
      Return _Registry.GetSettingDB("LastAutoACHSettlementDateTime", #1/1/1900#, Globals.GlobalSettings.Database, False, False)
    End Get
  End Property

  Public Property WorkReleaseCashDrawerID(Optional ByVal ControlName As String = "") As Long
    Set(value As Long)
      _Registry.SaveSettingDB("WorkReleaseCashDrawerID", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If (ControlName.Length > 0) AndAlso Not ControlHash.Contains(ControlName) Then
        ControlHash.Add(ControlName, "WorkReleaseCashDrawerID")
      End If
      ' Returns 0 when nothing is stored, which WorkReleaseCashDrawerEnabled reads as disabled.
      Return _Registry.GetSettingDB("WorkReleaseCashDrawerID", "0", Globals.GlobalSettings.Database, True, False)
    End Get

  End Property
  ''' <summary>
  ''' For example, a stored ID of 3 gives 3 &gt; 0 and so True, while a stored 0 or a negative ID
  ''' gives False.
  ''' </summary>
  Public ReadOnly Property WorkReleaseCashDrawerEnabled() As Boolean
    Get
      ' Any ID of 0 or below counts as disabled. The getter is called without a ControlName, so
      ' nothing is added to ControlHash.
      Return (WorkReleaseCashDrawerID > 0)

    End Get

  End Property

  Public Property SettlementSavingsCashDrawerID(Optional ByVal ControlName As String = "") As Long
    Set(ByVal Value As Long)
      _Registry.SaveSettingDB("StationSettlementSavingsCashDrawerID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      ' ControlHash records the key StationSettlementSavingsCashDrawerID, with its Station prefix,
      ' not the property name.
      If (ControlName.Length > 0) AndAlso Not ControlHash.Contains(ControlName) Then
        ControlHash.Add(ControlName, "StationSettlementSavingsCashDrawerID")
      End If
      Return _Registry.GetSettingDB("StationSettlementSavingsCashDrawerID", "0", Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  ''' <summary>
  ''' The key is PettyCashDrawer, without the ID suffix, and that key is what ControlHash records
  ''' for the control.
  ''' </summary>
  Public Property PettyCashDrawerID(Optional ByVal ControlName As String = "") As Long
    Set(ByVal Value As Long)
      _Registry.SaveSettingDB("PettyCashDrawer", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If (ControlName.Length > 0) AndAlso Not ControlHash.Contains(ControlName) Then
        ControlHash.Add(ControlName, "PettyCashDrawer")
      End If
      Return _Registry.GetSettingDB("PettyCashDrawer", "0", Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  Public Property CashDisbursementDrawerID(Optional ByVal ControlName As String = "") As Long
    Set(ByVal Value As Long)
      _Registry.SaveSettingDB("CashDisbursementDrawerID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If (ControlName.Length > 0) AndAlso Not ControlHash.Contains(ControlName) Then
        ControlHash.Add(ControlName, "CashDisbursementDrawerID")
      End If
      Return _Registry.GetSettingDB("CashDisbursementDrawerID", "0", Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  ''' <summary>
  ''' Because the default is an argument, OverShortEntityID is evaluated on every read, even when
  ''' BankFundID is stored and the default goes unused. For example, with BankFundID never saved and
  ''' OverShortEntityID reading 5, this returns 5. After BankFundID is saved as 9, it returns 9
  ''' whatever OverShortEntityID holds.
  ''' </summary>
  Public Property BankFundID(Optional ByVal ControlName As String = "") As Long
    Set(ByVal Value As Long)
      _Registry.SaveSettingDB("BankFundID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "BankFundID")
      End If
      ' With nothing stored, the current OverShortEntityID is returned. An unset BankFundID
      ' therefore follows that setting and changes when it changes.
      Return _Registry.GetSettingDB("BankFundID", OverShortEntityID, Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  ''' <summary>
  ''' Each second-kit setting mirrors the first-kit setting of the same name without Second. It has
  ''' its own key but the same default: DefaultSaleEntityID for the entity, 100 for the price, False
  ''' for enabled and the same comment text. Changing one kit's setting never changes the other's.
  ''' </summary>
  Public Property SecondAdmitKitSaleEntityID(Optional ByVal ControlName As String = "") As Long
    Set(ByVal Value As Long)
      _Registry.SaveSettingDB("SecondAdmitKitSaleEntityID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "SecondAdmitKitSaleEntityID")
      End If
      ' Falls back to DefaultSaleEntityID, read at each call, as AdmitKitSaleEntityID also does.
      Return _Registry.GetSettingDB("SecondAdmitKitSaleEntityID", DefaultSaleEntityID, Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  Public Property SecondAdmitKitSalePrice(Optional ByVal ControlName As String = "") As Long
    Set(ByVal Value As Long)
      _Registry.SaveSettingDB("SecondAdmitKitSalePrice", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "SecondAdmitKitSalePrice")
      End If
      ' Both kit prices fall back to 100 when nothing is stored, so a kit enabled without a saved
      ' price still sells at that amount.
      Return _Registry.GetSettingDB("SecondAdmitKitSalePrice", "100", Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  Public Property SecondAdmitKitEnabled(Optional ByVal ControlName As String = "") As Boolean
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("SecondAdmitKitEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "SecondAdmitKitEnabled")
      End If
      Return _Registry.GetSettingDB("SecondAdmitKitEnabled", "False", Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  ''' <summary>
  ''' DefaultSaleEntityID is evaluated on each read as the default argument, whether or not a value
  ''' is stored under AdmitKitSaleEntityID.
  ''' </summary>
  Public Property AdmitKitSaleEntityID(Optional ByVal ControlName As String = "") As Long
    Set(ByVal Value As Long)
      _Registry.SaveSettingDB("AdmitKitSaleEntityID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "AdmitKitSaleEntityID")
      End If
      Return _Registry.GetSettingDB("AdmitKitSaleEntityID", DefaultSaleEntityID, Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  Public Property AdmitKitSalePrice(Optional ByVal ControlName As String = "") As Long
    Set(ByVal Value As Long)
      _Registry.SaveSettingDB("AdmitKitSalePrice", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "AdmitKitSalePrice")
      End If
      Return _Registry.GetSettingDB("AdmitKitSalePrice", "100", Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  ''' <summary>
  ''' AdmitKitEnabled and SecondAdmitKitEnabled are separate keys, and nothing here ties them.
  ''' Either kit can be enabled while the other is off.
  ''' </summary>
  Public Property AdmitKitEnabled(Optional ByVal ControlName As String = "") As Boolean
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("AdmitKitEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "AdmitKitEnabled")
      End If
      Return _Registry.GetSettingDB("AdmitKitEnabled", "False", Globals.GlobalSettings.Database, True, False)
    End Get
  End Property
  ''' <summary>
  ''' The key is ScanDiagEnabled, shorter than the property name, and that key is what ControlHash
  ''' records for the control.
  ''' </summary>
  Public Property ScanDiagnosticsEnabled(Optional ByVal ControlName As String = "") As Boolean
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("ScanDiagEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "ScanDiagEnabled")
      End If
      Return _Registry.GetSettingDB("ScanDiagEnabled", "False", Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  ''' <summary>
  ''' Stored under its own property name with a "False" text default. Like the kit and scan getters
  ''' around it, it registers a ControlName with a plain Add and no Contains check.
  ''' </summary>
  Public Property ScanRemoveNonNumericsInID(Optional ByVal ControlName As String = "") As Boolean
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("ScanRemoveNonNumericsInID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "ScanRemoveNonNumericsInID")
      End If
      Return _Registry.GetSettingDB("ScanRemoveNonNumericsInID", "False", Globals.GlobalSettings.Database, True, False)
    End Get
  End Property


  Public Property AdmitKitComment(Optional ByVal ControlName As String = "") As String
    Set(ByVal Value As String)
      ' Value must not be Nothing, since ToString is called on it.
      _Registry.SaveSettingDB("AdmitKitComment", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "AdmitKitComment")
      End If
      ' Both admission kit comments share the same default text.
      Return _Registry.GetSettingDB("AdmitKitComment", "Admission Kit Sale", Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  Public Property SecondAdmitKitComment(Optional ByVal ControlName As String = "") As String
    Set(ByVal Value As String)
      ' Value must not be Nothing, since ToString is called on it.
      _Registry.SaveSettingDB("SecondAdmitKitComment", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
    Get
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "SecondAdmitKitComment")
      End If
      Return _Registry.GetSettingDB("SecondAdmitKitComment", "Admission Kit Sale", Globals.GlobalSettings.Database, True, False)
    End Get
  End Property

  Public Property AllowManualMoneyReceipts2(Optional ByVal ControlName As String = "") As Boolean
    Set(ByVal Value As Boolean)
      ' Saved under AllowManualMoneyReceipts, the key without the 2, so anything else using that
      ' key shares this value. Value is passed as a Boolean, not as text as most setters here do.
      _Registry.SaveSettingDB("AllowManualMoneyReceipts", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, False, "")
    End Set
    Get
      ' Both the save and the read here pass False where the kit settings above pass True: the
      ' ninth SaveSettingDB argument and the fourth GetSettingDB argument. Keep the two in step
      ' when changing either side.
      If ControlName.Length > 0 Then
        ControlHash.Add(ControlName, "AllowManualMoneyReceipts")
      End If
      ' Defaults to True when nothing is stored.
      Return _Registry.GetSettingDB("AllowManualMoneyReceipts", "True", Globals.GlobalSettings.Database, False, False)
    End Get
  End Property


#End Region

End Class
