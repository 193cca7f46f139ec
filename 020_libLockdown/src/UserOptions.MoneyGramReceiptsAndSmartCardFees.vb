' Exposes MoneyGram V2 deposit settings, receipt toggles, an unclaimed funds letter template, fund
' IDs, smart card fees and balance limits as properties of the partial UserOptions class. Each
' property is backed by one named setting in the settings database, reached through _Registry. A
' getter may first record the calling control's name in ControlHash against the setting name. It
' then asks GetSettingDB for the stored value with a default, and VB converts the result to the
' property's type on return. A setter turns Value into text with ToString and passes it to
' SaveSettingDB with the current site, station and user IDs from Globals.GlobalSettings. Only the
' letter template setter does more: it copies the chosen file into the shared document store
' before saving its path.
Imports System.ServiceModel
Imports libLockdown.Localization
Imports clDatabase
Imports System.Data.SqlClient
Imports System.ServiceModel.Security

Partial Public Class UserOptions



  ''' <summary>
  ''' Reads and writes the MoneyGram V2 deposit path as text with an empty default. Nothing here
  ''' checks that the path exists.
  ''' </summary>
  Public Property MoneyGramDepositV2Path(Optional ControlName As String = "") As String
    Get
      ' Hashtable.Add throws ArgumentException if ControlName is already a key. This getter can
      ' therefore record a given control name only once per ControlHash. Pass "" for plain reads
      ' that should record nothing.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "MoneyGramDepositV2Path")
      ' GetSettingDB receives only the setting name, a default and the database. The site, station
      ' and user IDs are passed only when saving.
      Return _Registry.GetSettingDB("MoneyGramDepositV2Path", "", Globals.GlobalSettings.Database)
    End Get
    Set(Value As String)
      ' The two omitted arguments take the SaveSettingDB defaults, whereas the options further
      ' down pass True for both. All the MoneyGram V2 setters use this form, while the enable flag
      ' above passes True, True.
      _Registry.SaveSettingDB("MoneyGramDepositV2Path", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, , , Globals.GlobalSettings.Database, True)
    End Set
  End Property
  ''' <summary>
  ''' This getter adds without a Contains check, unlike the three MoneyGram V2 getters after it.
  ''' Reading it twice with the same non-empty control name therefore throws ArgumentException.
  ''' </summary>
  Public Property MoneyGramV2AllowClosedAccounts(Optional ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "MoneyGramV2AllowClosedAccounts")
      ' The text default "False" and any stored text are converted to Boolean on return. "True"
      ' and "False" convert in any letter case, numeric text such as "1" reads as True and "0" as
      ' False, and any other text throws InvalidCastException.
      Return _Registry.GetSettingDB("MoneyGramV2AllowClosedAccounts", "False", Globals.GlobalSettings.Database)
    End Get
    Set(Value As Boolean)
      ' Boolean.ToString gives "True" or "False", which the getter's conversion reads back
      ' unchanged.
      _Registry.SaveSettingDB("MoneyGramV2AllowClosedAccounts", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, , , Globals.GlobalSettings.Database, True)
    End Set
  End Property
  Public Property MoneyGramV2FeeAmount(Optional ControlName As String = "") As Integer
    Get
      ' Unlike the getters that call Add directly, this one skips a control name that is already
      ' present. Repeated reads keep the first mapping instead of throwing.
      If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "MoneyGramV2FeeAmount")
      ' The value read is converted to Integer on return. Stored "250" reads as 250. Text with a
      ' fraction such as "12.5" is rounded to the nearest even whole number, 12. Text that is not
      ' a number throws.
      Return _Registry.GetSettingDB("MoneyGramV2FeeAmount", "0", Globals.GlobalSettings.Database)
    End Get
    Set(Value As Integer)
      _Registry.SaveSettingDB("MoneyGramV2FeeAmount", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, , , Globals.GlobalSettings.Database, True)
    End Set
  End Property
  ''' <summary>
  ''' Unlike the other MoneyGram V2 flag, which defaults to "False", this one reads as enabled when
  ''' nothing is stored.
  ''' </summary>
  Public Property MoneyGramV2ResidentExport(Optional ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "MoneyGramV2ResidentExport")
      ' The default here is the Boolean True, not the text "True" that the other flags pass.
      Return _Registry.GetSettingDB("MoneyGramV2ResidentExport", True, Globals.GlobalSettings.Database)
    End Get
    Set(value As Boolean)
      _Registry.SaveSettingDB("MoneyGramV2ResidentExport", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, , , Globals.GlobalSettings.Database, True)
    End Set
  End Property
  ''' <summary>
  ''' With an empty default, an unset password reads as an empty string, the same as one saved
  ''' empty, so callers cannot tell the two apart through this getter.
  ''' </summary>
  Public Property MoneyGramV2ZipPassword(Optional ControlName As String = "") As String
    Get
      If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "MoneyGramV2ZipPassword")
      Return _Registry.GetSettingDB("MoneyGramV2ZipPassword", "", Globals.GlobalSettings.Database)
    End Get
    Set(value As String)
      ' value.ToString throws NullReferenceException when value is Nothing, so the password is
      ' cleared by saving an empty string.
      _Registry.SaveSettingDB("MoneyGramV2ZipPassword", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, , , Globals.GlobalSettings.Database, True)
    End Set
  End Property



  ''' <summary>
  ''' The balance line defaults to shown. Like the receipt toggles after it, this getter adds to
  ''' ControlHash without a Contains check.
  ''' </summary>
  Public Property ShowCommissaryReceiptBalance(Optional ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ShowCommissaryReceiptBalance")
      Return _Registry.GetSettingDB("ShowCommissaryReceiptBalance", "True", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      ' Boolean.ToString writes "True" or "False", the same text the getters pass as defaults, so
      ' stored and default values have one form.
      _Registry.SaveSettingDB("ShowCommissaryReceiptBalance", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property


  ''' <summary>
  ''' Zero-intake receipts default to shown, as do the reopen and zero-release toggles below. All
  ''' four receipt settings save with True, True, unlike the MoneyGram V2 setters that omit those
  ''' two arguments.
  ''' </summary>
  Public Property ShowZeroIntakeReceipt(Optional ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ShowZeroIntakeReceipt")
      Return _Registry.GetSettingDB("ShowZeroIntakeReceipt", "True", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("ShowZeroIntakeReceipt", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property

  ''' <summary>
  ''' Reopen receipts share the "True" default and the unconditional Add of the other receipt
  ''' toggles.
  ''' </summary>
  Public Property ShowReopenReceipts(Optional ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ShowReopenReceipts")
      Return _Registry.GetSettingDB("ShowReopenReceipts", "True", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("ShowReopenReceipts", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property

  ''' <summary>
  ''' A second read with a control name already recorded throws ArgumentException, because the name
  ''' is added unconditionally.
  ''' </summary>
  Public Property ShowZeroReleaseReceipt(Optional ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ShowZeroReleaseReceipt")
      Return _Registry.GetSettingDB("ShowZeroReleaseReceipt", "True", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("ShowZeroReleaseReceipt", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property

  ''' <summary>
  ''' Reports the level the letter template setting currently resolves at. The setter uses the same
  ''' lookup to choose where the copied file goes.
  ''' </summary>
  Public Function UnclaimedFundsLetterTemplatePriority() As Registry.Priority
    ' Reads only the level of the setting, not its value, and records nothing in ControlHash, so
    ' it can be called any number of times.
    Return _Registry.GetSettingPriorityDB("UnclaimedFundsLetterTemplate", Globals.GlobalSettings.Database)
  End Function
  ''' <summary>
  ''' The getter returns the saved path text, not the location of the copy made by
  ''' SharedDocument.Update. Its empty default reads the same as a path saved empty.
  ''' </summary>
  Public Property UnclaimedFundsLetterTemplate(Optional ByVal ControlName As String = "") As String
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UnclaimedFundsLetterTemplate")
      Return _Registry.GetSettingDB("UnclaimedFundsLetterTemplate", "", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As String)
      ' Only a non-blank path to an existing file is copied into the shared document store, and
      ' only when this station does not use shared folders. In every other case just the path text
      ' is saved.
      If Not String.IsNullOrWhiteSpace(Value) AndAlso IO.File.Exists(Value) AndAlso Not Globals.GlobalSettings.StationConfig.AllowSharedFolders Then
        ' The priority is read before the save below, so the copied file keeps the level the
        ' setting already resolves at.
        Dim existingPriority = _Registry.GetSettingPriorityDB("UnclaimedFundsLetterTemplate", Globals.GlobalSettings.Database)
        ' A setting with no recorded level (Unknown) has its file copied at site-folder level.
        SharedDocument.Update(Value, SharedDocument.GenericTemplateFileNames.UnclaimedFundsLetter, SharedDocument.FileTypes.GenericTemplate, If(existingPriority = Registry.Priority.NoneAssigned, Registry.Priority.Site, existingPriority))
      End If
      ' This runs after the copy, so if SharedDocument.Update throws, the path is not saved. Value
      ' must not be Nothing because ToString is called on it. An empty string is saved as is.
      _Registry.SaveSettingDB("UnclaimedFundsLetterTemplate", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property

  ''' <summary>
  ''' Falls back to a fixed text default that is converted to Date on return. Date.ToString in the
  ''' setter also writes the time of day, which that conversion keeps when the value is read back.
  ''' </summary>
  Public Property EntityIDImportExpiration(Optional ControlName As String = "") As Date
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EntityIDImportExpiration")
      Return _Registry.GetSettingDB("EntityIDImportExpiration", "1/9/2009", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Date)
      ' Date.ToString follows the current culture. The stored text, and the default passed to the
      ' getter, must both be readable as a Date under the culture of the machine that reads them.
      _Registry.SaveSettingDB("EntityIDImportExpiration", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property
  ''' <summary>
  ''' An unset fund ID and one saved as 0 both read as 0, so code using this value cannot tell them
  ''' apart. The same holds for the other fund IDs and PerDiemSelfRate below.
  ''' </summary>
  Public Property ResidentWorkerFundID(Optional ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResidentWorkerFundID")
      Return _Registry.GetSettingDB("ResidentWorkerFundID", "0", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Integer)
      _Registry.SaveSettingDB("ResidentWorkerFundID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property

  ''' <summary>
  ''' Same Integer pattern and "0" default as ResidentWorkerFundID, stored under its own key.
  ''' </summary>
  Public Property CraftSalesFundID(Optional ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CraftSalesFundID")
      Return _Registry.GetSettingDB("CraftSalesFundID", "0", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Integer)
      _Registry.SaveSettingDB("CraftSalesFundID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property

  Public Property PerDiemSelfFundID(Optional ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PerDiemSelfFundID")
      Return _Registry.GetSettingDB("PerDiemSelfFundID", "0", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Integer)
      _Registry.SaveSettingDB("PerDiemSelfFundID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property

  ''' <summary>
  ''' PerDiemSelfRate is an Integer with the same "0" default as the fund IDs, so a fraction stored
  ''' as text is rounded on return instead of kept.
  ''' </summary>
  Public Property PerDiemSelfRate(Optional ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PerDiemSelfRate")
      Return _Registry.GetSettingDB("PerDiemSelfRate", "0", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Integer)
      _Registry.SaveSettingDB("PerDiemSelfRate", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property

#Region "Smart Cards"
  ''' <summary>
  ''' All smart card getters skip a control name that is already recorded, so a form may read them
  ''' more than once with the same name.
  ''' </summary>
  Public Property SmartCardFundID(Optional ControlName As String = "") As Integer
    Get
      ' Because of the Contains check, a name already recorded keeps its first mapping. For
      ' example, if txtFund is read first by SmartCardFundID and then by SmartCardDamageFundID,
      ' ControlHash still maps txtFund to "SmartCardFundID".
      If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "SmartCardFundID")
      Return _Registry.GetSettingDB("SmartCardFundID", "0", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Integer)
      _Registry.SaveSettingDB("SmartCardFundID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property
  Public Property SmartCardDamageFundID(Optional ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "SmartCardDamageFundID")
      Return _Registry.GetSettingDB("SmartCardDamageFundID", "0", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Integer)
      _Registry.SaveSettingDB("SmartCardDamageFundID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property
  Public Property SmartCardLostFundID(Optional ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "SmartCardLostFundID")
      Return _Registry.GetSettingDB("SmartCardLostFundID", "0", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Integer)
      _Registry.SaveSettingDB("SmartCardLostFundID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property
  Public Property SmartCardStolenFundID(Optional ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "SmartCardStolenFundID")
      Return _Registry.GetSettingDB("SmartCardStolenFundID", "0", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Integer)
      _Registry.SaveSettingDB("SmartCardStolenFundID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property

  ''' <summary>
  ''' The property group and inventory IDs default to 0 like the fund IDs and are saved
  ''' independently. Nothing here checks that the inventory belongs to the group.
  ''' </summary>
  Public Property SmartCardPropertyGroupID(Optional ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "SmartCardPropertyGroupID")
      Return _Registry.GetSettingDB("SmartCardPropertyGroupID", "0", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Integer)
      _Registry.SaveSettingDB("SmartCardPropertyGroupID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property

  Public Property SmartCardPropertyInventoryID(Optional ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "SmartCardPropertyInventoryID")
      Return _Registry.GetSettingDB("SmartCardPropertyInventoryID", "0", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Integer)
      _Registry.SaveSettingDB("SmartCardPropertyInventoryID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property

  Public Property SmartCardDamagedFeeAmount(Optional ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "SmartCardDamagedFeeAmount")
      ' The damaged, lost and stolen fee amounts each default to 500 and are stored under separate
      ' keys, so changing one leaves the other two as they were.
      Return _Registry.GetSettingDB("SmartCardDamagedFeeAmount", "500", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Integer)
      _Registry.SaveSettingDB("SmartCardDamagedFeeAmount", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property

  Public Property SmartCardLostFeeAmount(Optional ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "SmartCardLostFeeAmount")
      Return _Registry.GetSettingDB("SmartCardLostFeeAmount", "500", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Integer)
      _Registry.SaveSettingDB("SmartCardLostFeeAmount", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property

  Public Property SmartCardStolenFeeAmount(Optional ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "SmartCardStolenFeeAmount")
      Return _Registry.GetSettingDB("SmartCardStolenFeeAmount", "500", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Integer)
      _Registry.SaveSettingDB("SmartCardStolenFeeAmount", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property

  Public Property SmartCardMaxReleaseBalance(Optional ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "SmartCardMaxReleaseBalance")
      ' Defaults to 10000 when nothing is stored. Nothing here compares it with MinReleaseBalance
      ' or MinCheckBalance.
      Return _Registry.GetSettingDB("SmartCardMaxReleaseBalance", "10000", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Integer)
      _Registry.SaveSettingDB("SmartCardMaxReleaseBalance", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property
#End Region

  ''' <summary>
  ''' This getter calls Add without checking, so reading it twice with the same control name throws.
  ''' </summary>
  Public Property MinReleaseBalance(Optional ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "MinReleaseBalance")
      ' Defaults to 0. The balance limits in this file are plain Integers with no range check and
      ' no ordering check between them.
      Return _Registry.GetSettingDB("MinReleaseBalance", "0", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Integer)
      _Registry.SaveSettingDB("MinReleaseBalance", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property


  Public Property MinCheckBalance(Optional ControlName As String = "") As Integer
    Get
      ' Follows MinReleaseBalance, including the unconditional Add that throws on a second read
      ' with the same control name.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "MinCheckBalance")
      Return _Registry.GetSettingDB("MinCheckBalance", "0", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Integer)
      _Registry.SaveSettingDB("MinCheckBalance", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property


  Public Property GenericInterfaceBillingAmount(Optional ControlName As String = "") As Integer
    Get
      ' The billing amount defaults to 0 and goes through the same Integer conversion on return as
      ' the fee amounts.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GenericInterfaceBillingAmount")
      Return _Registry.GetSettingDB("GenericInterfaceBillingAmount", "0", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Integer)
      _Registry.SaveSettingDB("GenericInterfaceBillingAmount", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property

  ''' <summary>
  ''' Processing through the service defaults to on, while the phone deposit demo mode below
  ''' defaults to off.
  ''' </summary>
  Public Property KioskProcessWithService(Optional ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "KioskProcessWithService")
      Return _Registry.GetSettingDB("KioskProcessWithService", "True", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("KioskProcessWithService", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property

  Public Property KioskPhoneDepositDemoMode(Optional ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "KioskPhoneDepositDemoMode")
      Return _Registry.GetSettingDB("KioskPhoneDepositDemoMode", "False", Globals.GlobalSettings.Database)
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("KioskPhoneDepositDemoMode", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True)
    End Set
  End Property

  ''' <summary>
  ''' Read-only: this option cannot be saved through this class.
  ''' </summary>
  Public Property EnableACECashlessInterface(Optional ControlName As String = "") As Boolean
    Get
      ' Only this setter in the file passes a tenth argument, an empty string, after the final
      ' True. The other setters stop at the ninth.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableACECashlessInterface")
      Return _Registry.GetSettingDB("EnableACECashlessInterface", "False", Globals.GlobalSettings.Database)
    End Get
        Set(Value As Boolean)
            ' Like every setter here, this dereferences Globals.GlobalSettings.Site, Station and
            ' CurrentUser. All three must be populated before any option is saved. The ControlName
            ' argument is ignored on set.
            _Registry.SaveSettingDB("EnableACECashlessInterface", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
  End Property

End Class
