' Exposes a group of stored settings on the partial UserOptions class as parameterized properties:
' phone purchases and refunds, resident passcodes, debit time limits, kiosk checks and cash drawer
' reporting. A getter first records the caller's control name against the setting's store key in
' ControlHash. It then fetches the stored value through _Registry.GetSettingDB, which is given a
' per-setting default, and converts the result with CBool, CInt or CDate. A setter turns the value
' back into text and passes it to _Registry.SaveSettingDB together with the IDs from
' GlobalSettings. Registration happens in the same call that loads the value, so it is done before
' the value is returned. KioskCheckRestrictionsDuringOrder is the one property whose getter also
' reads another property, PhoneCheckRestrictionsDuringOrder.
Imports System.Security.Cryptography
Imports System.ComponentModel
Imports clDatabase
Imports libDebitCards.Kiosk
Imports System.Data.SqlClient
Imports System.Windows.Forms

Partial Public Class UserOptions

    ''' <summary>
    ''' Every option here follows one pattern. The getter reads the store on each call with no
    ''' caching, and the setter writes the site, station and current user IDs from GlobalSettings
    ''' alongside the value. CInt parses the stored text: non-numeric text throws
    ''' InvalidCastException, and halves round to even, so "2.5" gives 2 and "3.5" gives 4.
    ''' </summary>
    Public Property ManualBillPhoneCardFund(Optional ByVal ControlName As String = "") As Integer
        Get
            ' Hashtable.Add throws ArgumentException if the control name is already a key. So each
            ' control name can be registered only once for the life of ControlHash, and a second
            ' read with the same name fails. ControlName must be "" rather than Nothing, because
            ' .Length is read first.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ManualBillPhoneCardFund")
            ' The default "0" makes a missing setting read as 0. A stored "12" gives 12 through
            ' CInt, and because the setter writes Value.ToString, any Integer, including a
            ' negative one, reads back exactly as it was saved.
            Return CInt(_Registry.GetSettingDB("ManualBillPhoneCardFund", "0", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            ' The ControlName argument is ignored when setting, so assigning a value never
            ' registers a control in ControlHash.
            _Registry.SaveSettingDB("ManualBillPhoneCardFund", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' CBool accepts "True" or "False" in any case, and numeric text such as "0" (False) or "1"
    ''' (True). Any other text throws InvalidCastException.
    ''' </summary>
    Public Property PhoneCheckRestrictionsDuringOrder(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' The store key "PhoneCheckRestrict" differs from the property name. ControlHash
            ' records the key, and changing either string here or in the setter would detach the
            ' property from values already saved.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneCheckRestrict")
            ' The default text is "True", so the getter returns True until a False has been saved
            ' under this key.
            Return CBool(_Registry.GetSettingDB("PhoneCheckRestrict", "True", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            ' The value is saved under the same "PhoneCheckRestrict" key the getter reads.
            ' Value.ToString writes "True" or "False", and CBool reads either back unchanged.
            _Registry.SaveSettingDB("PhoneCheckRestrict", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


    ''' <summary>
    ''' The store key comes from KioskCheckRestrictionsDuringOrder_RegistryName rather than a
    ''' literal. The getter, the setter and the ControlHash entry all use it, so the three stay in
    ''' step if its value changes.
    ''' </summary>
    Public Property KioskCheckRestrictionsDuringOrder(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, KioskCheckRestrictionsDuringOrder_RegistryName)
            ' The kiosk value only counts when PhoneCheckRestrictionsDuringOrder is also True,
            ' because the two are joined with AndAlso. The setter stores the raw value, so after
            ' setting True this getter can still return False. When the stored kiosk value is
            ' False, the phone setting is not read at all. The inner call passes no control name,
            ' so it never adds to ControlHash.
            Return CBool(_Registry.GetSettingDB(KioskCheckRestrictionsDuringOrder_RegistryName, "False", GlobalSettings.Database, True, False)) AndAlso PhoneCheckRestrictionsDuringOrder()
        End Get
        Set(ByVal Value As Boolean)
            ' Only the kiosk key is written here; the phone key is left as it is. Making the
            ' getter return True therefore takes two saves: this one with True, and
            ' PhoneCheckRestrictionsDuringOrder set to True.
            _Registry.SaveSettingDB(KioskCheckRestrictionsDuringOrder_RegistryName, Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PhoneICSPhoneTimeInterface(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneICSPhoneTimeInterface")
            ' The default is "False". CBool also turns stored numeric text into a Boolean, so "1"
            ' or "-1" reads as True and "0" reads as False.
            Return CBool(_Registry.GetSettingDB("PhoneICSPhoneTimeInterface", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PhoneICSPhoneTimeInterface", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PhoneAllowPhoneTimePurchases(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneAllowPhoneTimePurchases")
            ' With nothing stored, time purchases read as False.
            Return CBool(_Registry.GetSettingDB("PhoneAllowPhoneTimePurchases", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PhoneAllowPhoneTimePurchases", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property PhoneAllowPhoneTimeRefunds(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneAllowPhoneTimeRefunds")
            ' Refunds default to "True" while purchases default to "False". With no stored values
            ' at all, PhoneAllowPhoneTimeRefunds returns True while PhoneAllowPhoneTimePurchases
            ' returns False.
            Return CBool(_Registry.GetSettingDB("PhoneAllowPhoneTimeRefunds", "True", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PhoneAllowPhoneTimeRefunds", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PhoneAllowDigitalPhoneCardPurchases(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneAllowDigitalPhoneCardPurchases")
            ' The default is "False", so this option reads as off until a value is saved.
            Return CBool(_Registry.GetSettingDB("PhoneAllowDigitalPhoneCardPurchases", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal value As Boolean)
            ' The parameter is spelled value here and Value elsewhere. Visual Basic names are not
            ' case sensitive, so the behaviour is the same.
            _Registry.SaveSettingDB("PhoneAllowDigitalPhoneCardPurchases", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PhoneEdovoAlternateRefund(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneEdovoAlternateRefund")
            ' The default is "False"; the key matches the property name, as it does for the
            ' ControlHash entry.
            Return CBool(_Registry.GetSettingDB("PhoneEdovoAlternateRefund", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("PhoneEdovoAlternateRefund", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property EnableResidentBalanceOnPhone(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableResidentBalanceOnPhone")
            ' Two things differ from most getters in this file: the default is the Boolean True
            ' rather than the text "True", and the fourth argument to GetSettingDB is False where
            ' most pass True. Keep both when editing, since how that argument is handled lies
            ' inside GetSettingDB.
            Return CBool(_Registry.GetSettingDB("EnableResidentBalanceOnPhone", True, GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("EnableResidentBalanceOnPhone", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PhoneAllowChargeListing(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneAllowChargeListing")
            ' The default is the Boolean False, and the fourth argument is False, as in
            ' EnableResidentBalanceOnPhone.
            Return CBool(_Registry.GetSettingDB("PhoneAllowChargeListing", False, GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Boolean)
            ' The ninth argument to SaveSettingDB is False here, while every other setter in this
            ' file passes True in that position.
            _Registry.SaveSettingDB("PhoneAllowChargeListing", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property DebitTimeTransMaxEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DebitTimeTransMaxEnabled")
            ' The default is "False"; this flag and DebitTimeTransMaxAmount are read and saved
            ' separately.
            Return CBool(_Registry.GetSettingDB("DebitTimeTransMaxEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DebitTimeTransMaxEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The transaction and period amounts are stored whether or not their Enabled flags are set. No
    ''' setter here checks one amount against the other, for example a transaction maximum above the
    ''' period maximum.
    ''' </summary>
    Public Property DebitTimeTransMaxAmount(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DebitTimeTransMaxAmount")
            ' With nothing stored, the amount is 5000. A stored "2500" gives 2500, and text such
            ' as "abc" throws on CInt.
            Return CInt(_Registry.GetSettingDB("DebitTimeTransMaxAmount", "5000", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            ' Any Integer is accepted and saved as given, including zero or a negative number;
            ' nothing here clamps it.
            _Registry.SaveSettingDB("DebitTimeTransMaxAmount", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property DebitTimePeriodMaxEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DebitTimePeriodMaxEnabled")
            ' The default is "False", independent of DebitTimeTransMaxEnabled.
            Return CBool(_Registry.GetSettingDB("DebitTimePeriodMaxEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DebitTimePeriodMaxEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property DebitTimePeriodMaxLength(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DebitTimePeriodMaxLength")
            ' The default is 1 when nothing is stored. A stored "0" or negative text comes back as
            ' it is, because nothing here checks the range.
            Return CInt(_Registry.GetSettingDB("DebitTimePeriodMaxLength", "1", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("DebitTimePeriodMaxLength", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property DebitTimePeriodMaxAmount(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DebitTimePeriodMaxAmount")
            ' The default 5000 equals the DebitTimeTransMaxAmount default, so with nothing stored
            ' the two amounts read the same.
            Return CInt(_Registry.GetSettingDB("DebitTimePeriodMaxAmount", "5000", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("DebitTimePeriodMaxAmount", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PhoneCreditCardAllowed(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneCreditCardAllowed")
            ' The default is "False".
            Return CBool(_Registry.GetSettingDB("PhoneCreditCardAllowed", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PhoneCreditCardAllowed", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PhoneCommissaryOrderingEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneCommissaryOrderingEnabled")
            ' The default is "True", so this reads as enabled until False is saved.
            Return CBool(_Registry.GetSettingDB("PhoneCommissaryOrderingEnabled", "True", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PhoneCommissaryOrderingEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property RequireSecurePasscode(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "RequireSecurePasscode")
            ' The default is "False"; this flag is stored apart from MinimumPasscode and
            ' PasscodeLength.
            Return CBool(_Registry.GetSettingDB("RequireSecurePasscode", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("RequireSecurePasscode", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property MinimumPasscode(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "MinimumPasscode")
            ' With the defaults, 1000 is the smallest number with 4 digits, which matches
            ' PasscodeLength. Neither setter adjusts the other, so changing one can leave the pair
            ' inconsistent.
            Return CInt(_Registry.GetSettingDB("MinimumPasscode", 1000, GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            ' Only the MinimumPasscode key is written; PasscodeLength keeps whatever it held.
            _Registry.SaveSettingDB("MinimumPasscode", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PasscodeLength(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PasscodeLength")
            ' The default is the Integer 4 rather than text. For example, saving 6 here leaves
            ' MinimumPasscode at its default of 1000, which has only four digits.
            Return CInt(_Registry.GetSettingDB("PasscodeLength", 4, GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("PasscodeLength", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PhoneAllowResidentsChangePasscode(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneAllowResidentsChangePasscode")
            ' The default is the Boolean True rather than the text "True", so the option reads
            ' True until False is saved.
            Return CBool(_Registry.GetSettingDB("PhoneAllowResidentsChangePasscode", True, GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PhoneAllowResidentsChangePasscode", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property KioskOrderVerificationCutoffDate(Optional ByVal ControlName As String = "") As DateTime
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "KioskOrderVerificationCutoffDate")
            ' The date is written with Value.ToString and read back with CDate, both in the
            ' current culture. A value saved under one day and month order can fail to parse, or
            ' parse as a different date, under another. When nothing is stored, the fallback is
            ' the 1900 date built here, also formatted in the current culture.
            Return CDate(_Registry.GetSettingDB("KioskOrderVerificationCutoffDate", New DateTime(1900, 1, 1).ToString, GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As DateTime)
            ' DateTime.ToString with no format uses the general pattern, which keeps whole seconds
            ' and drops fractions. A value of 12:30:15.750 therefore reads back as 12:30:15.
            _Registry.SaveSettingDB("KioskOrderVerificationCutoffDate", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Its setter passes False as the sixth SaveSettingDB argument, where every other setter in
    ''' this file passes True.
    ''' </summary>
    Public Property DebugLogEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' The key "DebugLog" differs from the property name DebugLogEnabled. ControlHash and
            ' the store both use "DebugLog".
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DebugLog")
            ' The default is "False", so debug logging reads as off until a value is saved.
            Return CBool(_Registry.GetSettingDB("DebugLog", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            ' CStr on a Boolean writes "True" or "False", the same text ToString gives, so the
            ' getter's CBool reads it back unchanged.
            _Registry.SaveSettingDB("DebugLog", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property LogoffMinutes(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LogoffMinutes")
            ' The default is the Integer 0 when nothing is stored; any stored integer text is
            ' returned through CInt unchanged.
            Return CInt(_Registry.GetSettingDB("LogoffMinutes", 0, GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("LogoffMinutes", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property POContactID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "POContactID")
            ' There is no CInt here. The value GetSettingDB returns is converted to Integer
            ' implicitly on Return, with the default 0 when nothing is stored.
            Return _Registry.GetSettingDB("POContactID", 0, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            ' The ID is saved as its decimal text, which the getter's implicit conversion reads
            ' back as the same Integer.
            _Registry.SaveSettingDB("POContactID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property DepositBreakdown(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DepositBreakdown")
            ' The default is "False"; this flag and CashDrawerDepositBreakdown are separate keys.
            Return CBool(_Registry.GetSettingDB("DepositBreakdown", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            ' CStr(Value) saves "True" or "False", the same text the other Boolean setters write.
            _Registry.SaveSettingDB("DepositBreakdown", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The cash drawer flags from here on share one form: the key equals the property name, the
    ''' default is "False", and the value is saved with CStr.
    ''' </summary>
    Public Property CashDrawerDepositBreakdown(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CashDrawerDepositBreakdown")
            Return CBool(_Registry.GetSettingDB("CashDrawerDepositBreakdown", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CashDrawerDepositBreakdown", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property CashDrawerTransTypeCount(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CashDrawerTransTypeCount")
            ' With nothing stored this reads False; CBool accepts only Boolean or numeric text.
            Return CBool(_Registry.GetSettingDB("CashDrawerTransTypeCount", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CashDrawerTransTypeCount", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    Public Property CashDrawerPrevTransaction(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CashDrawerPrevTransaction")
            ' The default is "False", like the other cash drawer flags.
            Return CBool(_Registry.GetSettingDB("CashDrawerPrevTransaction", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CashDrawerPrevTransaction", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property LockdownUpgrade(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LockdownUpgrade")
            ' The default text is "True", and the fourth GetSettingDB argument is False, unlike
            ' most getters in this file.
            Return CBool(_Registry.GetSettingDB("LockdownUpgrade", "True", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("LockdownUpgrade", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property AllowFourDigitSKUs(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AllowFourDigitSKUs")
            ' The default is "False", and the fourth GetSettingDB argument is False, as in
            ' LockdownUpgrade.
            Return CBool(_Registry.GetSettingDB("AllowFourDigitSKUs", "False", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Boolean)
            ' Value is passed as a Boolean rather than as text as in the other setters, so the
            ' form in which it is stored depends on how SaveSettingDB's second parameter converts
            ' it.
            _Registry.SaveSettingDB("AllowFourDigitSKUs",
                Value,
                GlobalSettings.Site.SiteID,
                GlobalSettings.Station.StationID,
                GlobalSettings.CurrentUser.UserID,
                True,
                True,
                GlobalSettings.Database,
                True,
                "")
        End Set
    End Property
End Class
