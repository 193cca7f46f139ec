' Holds the cash drawer, posting, export and bond options as parameterized properties, each backed
' by one named key read through _Registry.GetSettingDB and written through
' _Registry.SaveSettingDB. A getter fetches the stored text with a literal fallback and converts
' it with CBool or CInt; BondOutNotificationStatus returns the text unconverted. A setter turns
' the value back into text and saves it with the site, station and user IDs taken from
' Globals.GlobalSettings at that moment. When a getter receives a non-empty ControlName, it first
' adds that control to a ControlHash table, keyed by the setting key it reads.
' Globals.GlobalSettings must be loaded before any property here is touched, because each access
' reaches its Database member and each setter reaches its Site, Station and CurrentUser members.
Partial Public Class UserOptions


  ''' <summary>
  ''' As in every getter here, the control is recorded before the registry read. If GetSettingDB
  ''' throws, the entry stays, and a retry with the same name throws on Add. Passing Nothing instead
  ''' of omitting ControlName throws at .Length.
  ''' </summary>
  Public Property PrintATMCashTransactionOnUnload(Optional ByVal ControlName As String = "") As Boolean
    Get
      ' ControlHash receives the same string that the next line passes to GetSettingDB. A lookup
      ' by control name therefore gives back the exact stored key, not the property name.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PrintATMCashTransactionOnUnload")
      ' CBool throws InvalidCastException on stored text that is neither a Boolean word nor a
      ' number. A stored "0" reads as False and any other number as True.
      Return CBool(_Registry.GetSettingDB("PrintATMCashTransactionOnUnload", "False", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      ' Boolean.ToString writes "True" or "False", which CBool reads back. Keep both sides in step
      ' if the stored format changes.
      _Registry.SaveSettingDB("PrintATMCashTransactionOnUnload", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' A form can read this as ResidentPayrollReceiptPrint("chkPrint"), which records the control and
  ''' reads the value, or as plain ResidentPayrollReceiptPrint. The setter never uses ControlName,
  ''' so an assignment records nothing.
  ''' </summary>
  Public Property ResidentPayrollReceiptPrint(Optional ByVal ControlName As String = "") As Boolean
    Get
      ' Records into the table of Globals.GlobalSettings.UserOptions, not this object's
      ' ControlHash. The two are the same table only when this instance is the global one.
      If ControlName.Length > 0 Then Globals.GlobalSettings.UserOptions.ControlHash.Add(ControlName, "ResidentPayrollReceiptPrint")
      ' The read still goes through this instance's _Registry, even though the line above records
      ' the control on the global instance. Only the recording changes target; the stored value
      ' does not.
      Return CBool(_Registry.GetSettingDB("ResidentPayrollReceiptPrint", "False", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      ' If any of Site, Station or CurrentUser on Globals.GlobalSettings is Nothing, this line
      ' throws NullReferenceException before anything is saved. For example, a set made before a
      ' user is loaded fails at CurrentUser.UserID.
      _Registry.SaveSettingDB("ResidentPayrollReceiptPrint", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' This option is the second of two getters here that record into the global instance's table.
  ''' The other properties record into the ControlHash of the object they are called on.
  ''' </summary>
  Public Property AllowSDCDebtPayments(Optional ByVal ControlName As String = "") As Boolean
    Get
      ' Same as above: the control goes into the global instance's table.
      If ControlName.Length > 0 Then Globals.GlobalSettings.UserOptions.ControlHash.Add(ControlName, "AllowSDCDebtPayments")
      ' A key that was never saved comes back as the text "False", and CBool turns it into False.
      ' A site that has never set this option therefore disallows it.
      Return CBool(_Registry.GetSettingDB("AllowSDCDebtPayments", "False", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      ' The setter writes this object's value under the same key that the getter reads. No control
      ' recording takes place on this side.
      _Registry.SaveSettingDB("AllowSDCDebtPayments", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' The Integer is returned as it was stored. The getter applies no range check, so zero or a
  ''' negative stored value reaches the caller unchanged.
  ''' </summary>
  Public Property MaxJobsPerInmate(Optional ByVal ControlName As String = "") As Integer
    Get
      ' Integer options record their control the same way as the Boolean ones. The caller converts
      ' the returned Integer for display.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "MaxJobsPerInmate")
      ' CInt rounds a stored fraction to even, so "2.5" reads as 2 and "3.5" as 4. Non-numeric
      ' text throws InvalidCastException. The setter only writes whole numbers.
      Return CInt(_Registry.GetSettingDB("MaxJobsPerInmate", "0", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Integer)
      ' Integer.ToString writes plain digits with a leading minus sign for negatives, so -3 is
      ' saved as "-3" and CInt reads it back as -3. The setter accepts any Integer.
      _Registry.SaveSettingDB("MaxJobsPerInmate", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' The value is a stored number that the caller uses as a fund identifier. No check here confirms
  ''' that such a fund exists.
  ''' </summary>
  Public Property ATMCollectionFundID(Optional ByVal ControlName As String = "") As Integer
    Get
      ' Only this getter records the control; the setter below does not.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ATMCollectionFundID")
      ' With nothing saved, the fallback "0" reads as 0. Callers should treat 0 as "not set"
      ' unless they check otherwise.
      Return CInt(_Registry.GetSettingDB("ATMCollectionFundID", "0", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Integer)
      ' The identifier is saved as decimal text under the same key that the getter reads, so a
      ' round trip of 17 gives back 17.
      _Registry.SaveSettingDB("ATMCollectionFundID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  Public Property ATMCollectionRestrictionID(Optional ByVal ControlName As String = "") As Integer
    Get
      ' The key is "ATMCollRestrictID", not the property name, and ControlHash receives that key.
      ' Renaming the key here or in the setter would stop reading values already saved.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ATMCollRestrictID")
      ' The fallback is "0", so an unsaved restriction reads as 0, the same as
      ' ATMCollectionFundID.
      Return CInt(_Registry.GetSettingDB("ATMCollRestrictID", "0", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Integer)
      ' The setter writes to the shortened key as well, which keeps reads and writes on one stored
      ' entry.
      _Registry.SaveSettingDB("ATMCollRestrictID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' This is a plain Boolean flag that follows the common pattern: "False" fallback, True, True
  ''' save flags and True as the getter's fourth argument.
  ''' </summary>
  Public Property ComnetixInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ComnetixInterfaceEnabled")
      ' With no saved value this reads as False, so the interface stays off until someone turns it
      ' on.
      Return CBool(_Registry.GetSettingDB("ComnetixInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      ' Value.ToString saves "True" or "False" under the same key.
      _Registry.SaveSettingDB("ComnetixInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' Stored and returned as a Boolean despite the name. A saved date text would make CBool throw.
  ''' </summary>
  Public Property PerDiemChargeEndDate(Optional ByVal ControlName As String = "") As Boolean
    Get
      ' A control that shows this flag is registered under the key "PerDiemChargeEndDate", which
      ' matches the property name.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PerDiemChargeEndDate")
      ' With nothing saved, the fallback "False" gives False. A stored "1" would read as True,
      ' because CBool treats any nonzero number as True.
      Return CBool(_Registry.GetSettingDB("PerDiemChargeEndDate", "False", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      ' The setter can only write the two Boolean words, so this key never receives a date through
      ' this property.
      _Registry.SaveSettingDB("PerDiemChargeEndDate", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' The balance is an Integer option with a zero fallback.
  ''' </summary>
  Public Property MinimumCommissaryBalance(Optional ByVal ControlName As String = "") As Integer
    Get
      ' Controls bound to this option are recorded under the property's own name as the key.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "MinimumCommissaryBalance")
      ' Whole units only. A stored "12.5" reads back as 12 through CInt's round-to-even, and an
      ' Integer setter cannot write cents.
      Return CInt(_Registry.GetSettingDB("MinimumCommissaryBalance", "0", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Integer)
      ' Negative values are accepted and saved, so a balance floor such as -20 is written as "-20"
      ' and read back as -20.
      _Registry.SaveSettingDB("MinimumCommissaryBalance", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' This is one of four daily-close and kiosk flags here whose fallbacks differ. Check the literal
  ''' before copying a neighbour.
  ''' </summary>
  Public Property CloseCashDrawersDaily(Optional ByVal ControlName As String = "") As Boolean
    Get
      ' The control is recorded under "CloseCashDrawersDaily", the same key that is used for
      ' storage.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CloseCashDrawersDaily")
      ' An unsaved key gives False, so daily closing of cash drawers is off by default.
      Return CBool(_Registry.GetSettingDB("CloseCashDrawersDaily", "False", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      ' Saving False writes the text "False", which is different from never having saved. The
      ' stored value then overrides the fallback even when it matches it.
      _Registry.SaveSettingDB("CloseCashDrawersDaily", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' This option is on by default, as the getter's fallback shows.
  ''' </summary>
  Public Property AllowBookingKioskFundEntry(Optional ByVal ControlName As String = "") As Boolean
    Get
      ' Recording happens before the read, as in the other getters, so a failing read still leaves
      ' this control in ControlHash.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AllowBookingKioskFundEntry")
      ' Falls back to "True", unlike most flags here. Changing the literal flips behaviour for
      ' every site that never saved this key.
      Return CBool(_Registry.GetSettingDB("AllowBookingKioskFundEntry", "True", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      ' Once a site saves False here, the "True" fallback no longer applies to that site.
      _Registry.SaveSettingDB("AllowBookingKioskFundEntry", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' This kiosk flag shares its "True" fallback with AllowBookingKioskFundEntry.
  ''' </summary>
  Public Property CloseBookingKioskDrawersDaily(Optional ByVal ControlName As String = "") As Boolean
    Get
      ' Controls are recorded under the property's own name.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CloseBookingKioskDrawersDaily")
      ' Falls back to "True" like AllowBookingKioskFundEntry, while CloseCashDrawersDaily and
      ' CloseATMCashDrawersDaily fall back to "False".
      Return CBool(_Registry.GetSettingDB("CloseBookingKioskDrawersDaily", "True", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      ' The setter writes with the same save flags as the other Boolean options.
      _Registry.SaveSettingDB("CloseBookingKioskDrawersDaily", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' This ATM drawer flag falls back to False, in line with CloseCashDrawersDaily.
  ''' </summary>
  Public Property CloseATMCashDrawersDaily(Optional ByVal ControlName As String = "") As Boolean
    Get
      ' The control maps to "CloseATMCashDrawersDaily", the same key that is used for storage.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CloseATMCashDrawersDaily")
      ' With no saved key, ATM drawers are not closed daily.
      Return CBool(_Registry.GetSettingDB("CloseATMCashDrawersDaily", "False", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      ' The setter writes the Boolean word under the matching key.
      _Registry.SaveSettingDB("CloseATMCashDrawersDaily", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' This is a plain Boolean flag with a "False" fallback.
  ''' </summary>
  Public Property EnableCashDrawerStashing(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableCashDrawerStashing")
      ' With no saved key, stashing reads as disabled.
      Return CBool(_Registry.GetSettingDB("EnableCashDrawerStashing", "False", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      ' Value.ToString keeps the stored text in the form that CBool reads back.
      _Registry.SaveSettingDB("EnableCashDrawerStashing", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' This is a plain Boolean flag with a "False" fallback.
  ''' </summary>
  Public Property CashDrawerSaveWarning(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CashDrawerSaveWarning")
      ' With no saved key, the save warning reads as off.
      Return CBool(_Registry.GetSettingDB("CashDrawerSaveWarning", "False", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("CashDrawerSaveWarning", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' This flag and the next, UseReceiptPrinterImmediateOnsiteReceiptPrinting, are stored under
  ''' separate keys. Setting one leaves the other unchanged.
  ''' </summary>
  Public Property ImmediateOnsitePosting(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ImmediateOnsitePosting")
      ' With no saved key, immediate onsite posting reads as off.
      Return CBool(_Registry.GetSettingDB("ImmediateOnsitePosting", "False", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("ImmediateOnsitePosting", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  Public Property UseReceiptPrinterImmediateOnsiteReceiptPrinting(Optional ByVal ControlName As String = "") As Boolean
    Get
      ' The key ends in "OnsitePosting" while the property ends in "OnsiteReceiptPrinting".
      ' ControlHash and storage both use the key, so keep this spelling.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UseReceiptPrinterImmediateOnsitePosting")
      ' The getter reads from the same misaligned key that it records above.
      Return CBool(_Registry.GetSettingDB("UseReceiptPrinterImmediateOnsitePosting", "False", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      ' The setter keeps that same key spelling, so a value saved here is the one the getter
      ' finds.
      _Registry.SaveSettingDB("UseReceiptPrinterImmediateOnsitePosting", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' This is a plain Boolean flag with a "False" fallback.
  ''' </summary>
  Public Property CommissaryPostingPrompt(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CommissaryPostingPrompt")
      ' With no saved key, no posting prompt is indicated.
      Return CBool(_Registry.GetSettingDB("CommissaryPostingPrompt", "False", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("CommissaryPostingPrompt", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' This is a plain Boolean flag with a "False" fallback.
  ''' </summary>
  Public Property PostOnsiteOffsiteSeparate(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PostOnsiteOffsiteSeparate")
      ' With no saved key, onsite and offsite posting read as not separate.
      Return CBool(_Registry.GetSettingDB("PostOnsiteOffsiteSeparate", "False", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("PostOnsiteOffsiteSeparate", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' This is a plain Boolean flag with a "False" fallback.
  ''' </summary>
  Public Property EnableOneClickDeposits(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableOneClickDeposits")
      ' With no saved key, one-click deposits read as disabled.
      Return CBool(_Registry.GetSettingDB("EnableOneClickDeposits", "False", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("EnableOneClickDeposits", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' This is a plain Boolean flag with a "False" fallback.
  ''' </summary>
  Public Property EnableSRWitsImport(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableSRWitsImport")
      ' With no saved key, the import reads as disabled.
      Return CBool(_Registry.GetSettingDB("EnableSRWitsImport", "False", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("EnableSRWitsImport", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' This export flag is on until a site saves False.
  ''' </summary>
  Public Property EnableProductFileExport(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableProductFileExport")
      ' Falls back to "True", as does EnableVendingMachineFileExport.
      Return CBool(_Registry.GetSettingDB("EnableProductFileExport", "True", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      ' Saving False writes "False", which then overrides the "True" fallback for that site.
      _Registry.SaveSettingDB("EnableProductFileExport", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' This export flag pairs with EnableProductFileExport and shares its "True" fallback.
  ''' </summary>
  Public Property EnableVendingMachineFileExport(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableVendingMachineFileExport")
      ' With no saved key, the "True" fallback makes vending machine export read as enabled.
      Return CBool(_Registry.GetSettingDB("EnableVendingMachineFileExport", "True", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("EnableVendingMachineFileExport", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' This is a plain Boolean flag with a "False" fallback.
  ''' </summary>
  Public Property BondOptionsEnabled(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondOptionsEnabled")
      ' With no saved key, bond options read as disabled.
      Return CBool(_Registry.GetSettingDB("BondOptionsEnabled", "False", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("BondOptionsEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' This is the only String option in this set; no conversion applies in either direction.
  ''' </summary>
  Public Property BondOutNotificationStatus(Optional ByVal ControlName As String = "") As String
    Get
      ' The control is recorded the same way as for the typed options.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondOutNotificationStatus")
      ' Returned as stored text with no conversion, so empty or odd values pass straight through.
      ' The fourth argument is False here, where most getters pass True.
      Return _Registry.GetSettingDB("BondOutNotificationStatus", String.Empty, Globals.GlobalSettings.Database, False, False)
    End Get
    Set(ByVal value As String)
      ' Uses the Priority.Site overload and passes no site, station or user ID, unlike the other
      ' setters. Keep the getter and setter in step if either call changes.
      _Registry.SaveSettingDB("BondOutNotificationStatus", value, clDatabase.Registry.Priority.Site, Globals.GlobalSettings.Database, False, String.Empty)
    End Set
  End Property

  ''' <summary>
  ''' The Integer is returned as it was stored. The getter applies no range check on display user
  ''' values.
  ''' </summary>
  Public Property BondListDisplayUser(Optional ByVal ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondListDisplayUser")
      ' Falls back to 1, while BondListDisplayType falls back to 0.
      Return CInt(_Registry.GetSettingDB("BondListDisplayUser", CStr(1), Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Integer)
      ' Passes False, False in the two flag positions where most setters pass True, True.
      ' BondListDisplayType does the same, so copy from these two rather than from the Boolean
      ' options.
      _Registry.SaveSettingDB("BondListDisplayUser", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, False, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  Public Property BondListDisplayType(Optional ByVal ControlName As String = "") As Integer
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondListDisplayType")
      ' With nothing saved, CStr(0) supplies "0" and CInt gives 0.
      Return CInt(_Registry.GetSettingDB("BondListDisplayType", CStr(0), Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Integer)
      ' CStr writes the Integer as decimal text, which CInt reads back unchanged; for example, 2
      ' round-trips as "2".
      _Registry.SaveSettingDB("BondListDisplayType", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, False, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' This is a plain Boolean flag with a "False" fallback.
  ''' </summary>
  Public Property ResidentReleaseWithActiveBonds(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResidentReleaseWithActiveBonds")
      ' With no saved key, release with active bonds reads as not allowed.
      Return CBool(_Registry.GetSettingDB("ResidentReleaseWithActiveBonds", "False", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("ResidentReleaseWithActiveBonds", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' This Boolean flag differs from its neighbours only in the getter's fourth argument.
  ''' </summary>
  Public Property AddBondsToClosedResidents(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AddBondsToClosedResidents")
      ' The fourth argument is False here, unlike the other Boolean getters, which pass True.
      Return CBool(_Registry.GetSettingDB("AddBondsToClosedResidents", "False", Globals.GlobalSettings.Database, False, False))
    End Get
    Set(ByVal Value As Boolean)
      ' The setter still passes True, True like the other Boolean setters, so only the read side
      ' differs.
      _Registry.SaveSettingDB("AddBondsToClosedResidents", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  Public Property ShowCancelledBondsOnReports(Optional ByVal ControlName As String = "") As Boolean
    Get
      ' The key is spelled "ShowCanceledBondsOnReports" while the property uses "Cancelled".
      ' Renaming either key string would stop reading values already saved.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ShowCanceledBondsOnReports")
      ' With nothing saved, the "True" fallback makes cancelled bonds read as shown on reports.
      Return CBool(_Registry.GetSettingDB("ShowCanceledBondsOnReports", "True", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      ' The setter writes under the one-"l" key, which keeps it paired with the getter.
      _Registry.SaveSettingDB("ShowCanceledBondsOnReports", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' This is a plain Boolean flag with a "False" fallback.
  ''' </summary>
  Public Property EnableSelvinixAccountForfeitureExport(Optional ByVal ControlName As String = "") As Boolean
    Get
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableSelvinixAccountForfeitureExport")
      ' With no saved key, the forfeiture export reads as disabled.
      Return CBool(_Registry.GetSettingDB("EnableSelvinixAccountForfeitureExport", "False", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      _Registry.SaveSettingDB("EnableSelvinixAccountForfeitureExport", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
  End Property

  ''' <summary>
  ''' Read-only in this class, which never writes this key.
  ''' </summary>
  Public Property RemoveSSNDoBFromPerDiemReport(Optional ByVal ControlName As String = "") As Boolean
    Get
      ' The control is recorded under the property's own name, as in the other getters.
      If ControlName.Length > 0 Then ControlHash.Add(ControlName, "RemoveSSNDoBFromPerDiemReport")
      ' With no saved key, the fallback "False" reads as False.
      Return CBool(_Registry.GetSettingDB("RemoveSSNDoBFromPerDiemReport", "False", Globals.GlobalSettings.Database, True, False))
    End Get
    Set(ByVal Value As Boolean)
      ' This call uses named arguments and omits several that the other setters pass positionally.
      ' The omitted parameters take whatever optional defaults SaveSettingDB declares, so compare
      ' them before assuming this matches the other setters.
      _Registry.SaveSettingDB( _
          SettingName:="RemoveSSNDoBFromPerDiemReport", SettingValue:=Value.ToString, _
          SiteID:=GlobalSettings.Site.SiteID, StationID:=GlobalSettings.Station.StationID, UserID:=GlobalSettings.CurrentUser.UserID, ClientSetting:=True, _
          Database:=GlobalSettings.Database)
    End Set
  End Property

End Class
