' Adds more UserOptions settings, mostly Boolean switches plus a few text, whole-number and enum
' values, each kept under one key that _Registry reads and writes in
' Globals.GlobalSettings.Database. When a control name is passed, every getter records it against
' its key in ControlHash, then returns the stored value or a text default, converted to the
' property type where needed. Most setters save at Registry.Priority.Site. AllowSystemPrinting and
' AllowTogglePrinting save at Priority.Global with a trailing False, and
' BalanceLocationFormDefaultIndex and DeleteOldDataDays save with the current site, station and
' user IDs. Enum settings are saved as their numbers.
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports clDatabase.Registry
Imports clDatabase
Imports libDebitCards

Partial Public Class UserOptions

    ''' <summary>
    ''' Unlike the KioskPhoneDeposit options, this setter and most others here save with a
    ''' Registry.Priority and no site, station or user ID. Assigning therefore does not read Site,
    ''' Station or CurrentUser on Globals.GlobalSettings.
    ''' </summary>
    Public Property PhoneLatticeDebitTimeEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' ControlName must not be Nothing, because .Length is read before any check. Only an
            ' empty string skips registering the control.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneLatticeDebitTimeEnabled")
            ' The read passes no priority, only the key, the fallback and the database, while the
            ' save below names Registry.Priority.Site.
            Return _Registry.GetSettingDB("PhoneLatticeDebitTimeEnabled", "False", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            ' Boolean.ToString writes "True" or "False", the same spelling the getter uses for its
            ' default.
            _Registry.SaveSettingDB("PhoneLatticeDebitTimeEnabled", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)

        End Set
    End Property
    ''' <summary>
    ''' Falls back to True, unlike PhoneLatticeDebitTimeEnabled and LatticeUseRealtimeDebitService,
    ''' which fall back to False.
    ''' </summary>
    Public Property LatticeUseFinancialInterfaceID(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LatticeUseFinancialInterfaceID")
            Return _Registry.GetSettingDB("LatticeUseFinancialInterfaceID", "True", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            ' Assigning True writes "True", matching the fallback, so a saved True and an unsaved
            ' site read the same.
            _Registry.SaveSettingDB("LatticeUseFinancialInterfaceID", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)

        End Set
    End Property


    ''' <summary>
    ''' The COntrolName spelling and the Me. prefix change nothing. Visual Basic names are
    ''' case-insensitive and Me is implied, so this registers in ControlHash like every other
    ''' getter.
    ''' </summary>
    Public Property LatticeUseRealtimeDebitService(Optional ByVal COntrolName As String = "") As Boolean
        Get
            If COntrolName.Length > 0 Then Me.ControlHash.Add(COntrolName, "LatticeUseRealtimeDebitService")
            ' Falls back to False, so this switch is off until a site saves True.
            Return _Registry.GetSettingDB("LatticeUseRealtimeDebitService", "False", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            ' Assigning False saves "False", the same text as the fallback, so a site that
            ' switches this off again reads the same as one that never set it.
            _Registry.SaveSettingDB("LatticeUseRealtimeDebitService", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)
        End Set
    End Property
    ''' <summary>
    ''' Off unless a site saves True, and stored at Priority.Site like the neighbouring switches.
    ''' </summary>
    Public Property CalrevelDepositsSecurePakSafeOutputEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CalrevelDepositsSecurePakSafeOutputEnabled")
            Return _Registry.GetSettingDB("CalrevelDepositsSecurePakSafeOutputEnabled", "False", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            ' Each switch saves at once when assigned and keeps no pending state, so a form that
            ' sets several switches issues one save per switch.
            _Registry.SaveSettingDB("CalrevelDepositsSecurePakSafeOutputEnabled", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)

        End Set
    End Property

    ''' <summary>
    ''' Falls back to False. This key and CysariaWSAppendPINToPhoneOrderID below are separate, so
    ''' setting one leaves the other as it was.
    ''' </summary>
    Public Property CalbemexSCPAppendPhoneOrderID(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CalbemexSCPAppendPhoneOrderID")
            Return _Registry.GetSettingDB("CalbemexSCPAppendPhoneOrderID", "False", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            ' Assigning True saves "True" at Priority.Site, and the getter converts that text back
            ' to True.
            _Registry.SaveSettingDB("CalbemexSCPAppendPhoneOrderID", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)

        End Set
    End Property


    ''' <summary>
    ''' Falls back to True, one of five Boolean switches here that do so; the rest fall back to
    ''' False.
    ''' </summary>
    Public Property CalbemexExternalPinIntegration(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CalbemexExternalPinIntegration")
            ' Returns True when nothing is saved, because the "True" text converts to the Boolean
            ' result.
            Return _Registry.GetSettingDB("CalbemexExternalPinIntegration", "True", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CalbemexExternalPinIntegration", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)

        End Set
    End Property


    ''' <summary>
    ''' Falls back to False. CysariaWSExportPINType further down is a separate key, and nothing in
    ''' these accessors ties the two together.
    ''' </summary>
    Public Property CysariaWSAppendPINToPhoneOrderID(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CysariaWSAppendPINToPhoneOrderID")
            ' Off by default, like CalbemexSCPAppendPhoneOrderID, which is a separate key.
            Return _Registry.GetSettingDB("CysariaWSAppendPINToPhoneOrderID", "False", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CysariaWSAppendPINToPhoneOrderID", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)

        End Set
    End Property

    ''' <summary>
    ''' Registered and read under PhoneLatticeSenderID; with nothing saved it returns "".
    ''' </summary>
    Public Property PhoneLatticeSenderID(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneLatticeSenderID")
            ' This read passes a trailing False that the setter does not pass. Keep the read and
            ' the save calls matched as they stand when editing either.
            Return _Registry.GetSettingDB("PhoneLatticeSenderID", "", Globals.GlobalSettings.Database, False)
        End Get
        Set(ByVal Value As String)
            ' ToString is called on the string value itself, so assigning Nothing throws
            ' NullReferenceException before anything is saved.
            _Registry.SaveSettingDB("PhoneLatticeSenderID", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)

        End Set
    End Property

    ''' <summary>
    ''' The key is taken from IVRResidentCreditCardAddressID rather than written out, and the same
    ''' value is used to register the control, to read and to save. Changing it moves the setting to
    ''' a new key, and text saved earlier is no longer read.
    ''' </summary>
    Public Property IVRResidentCreditCardAddress(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, IVRResidentCreditCardAddressID)
            ' With nothing saved this returns the text SWIPE AT BOOKING rather than "", unlike
            ' PhoneLatticeSenderID.
            Return _Registry.GetSettingDB(IVRResidentCreditCardAddressID, "SWIPE AT BOOKING", Globals.GlobalSettings.Database, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB(IVRResidentCreditCardAddressID, Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property PhoneLatticeIDType(Optional ByVal ControlName As String = "") As FinancialEntity.ResidentIDTypes
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneLatticeIDType")
            ' The stored digits are converted back to FinancialEntity.ResidentIDTypes on return,
            ' so "0" becomes the member whose value is 0. A number with no matching member still
            ' converts, giving a value outside the named members.
            Return _Registry.GetSettingDB("PhoneLatticeIDType", "0", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As FinancialEntity.ResidentIDTypes)
            ' ToString("D") stores the enum's numeric value rather than its name, which is why the
            ' default is "0". Renaming members keeps stored settings readable. Renumbering members
            ' changes what values already saved mean.
            _Registry.SaveSettingDB("PhoneLatticeIDType", Value.ToString("D"), Registry.Priority.Site, Globals.GlobalSettings.Database)

        End Set
    End Property

    Public Property PhoneLatticeExportIDType(Optional ByVal ControlName As String = "") As LatticeDebitTimeIO.IdFields
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneLatticeExportIDType")
            ' Converted back to LatticeDebitTimeIO.IdFields the same way, so with nothing saved
            ' the member whose value is 0 is returned.
            Return _Registry.GetSettingDB("PhoneLatticeExportIDType", "0", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As LatticeDebitTimeIO.IdFields)
            ' Stored as a number, like PhoneLatticeIDType, so existing LatticeDebitTimeIO.IdFields
            ' members must keep their values.
            _Registry.SaveSettingDB("PhoneLatticeExportIDType", Value.ToString("D"), Registry.Priority.Site, Globals.GlobalSettings.Database)

        End Set
    End Property

    Public Property PhoneLatticeMaxFinancialInterfaceID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneLatticeMaxFinancialInterfaceID")
            ' Integer.ToString in the setter writes plain digits, the same form as this default.
            Return _Registry.GetSettingDB("PhoneLatticeMaxFinancialInterfaceID", "1000000", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Integer)
            ' Assigning 250000 saves "250000", which reads back as 250000. The Integer type limits
            ' the value to at most 2147483647.
            _Registry.SaveSettingDB("PhoneLatticeMaxFinancialInterfaceID", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)

        End Set
    End Property

    Public Property CysariaWSExportPINType(Optional ByVal ControlName As String = "") As CysaRiaWSInterface.PINExportTypes
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CysariaWSExportPINType")
            ' Converted back to PINExportTypes from the stored digits, in the same way as
            ' PhoneLatticeIDType.
            Return _Registry.GetSettingDB("CysariaWSExportPINType", "0", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As CysaRiaWSInterface.PINExportTypes)
            ' Stored as a number. A site that has never saved this setting reads "0", so whatever
            ' PINExportTypes maps to 0 is the effective default.
            _Registry.SaveSettingDB("CysariaWSExportPINType", Value.ToString("D"), Registry.Priority.Site, Globals.GlobalSettings.Database)

        End Set
    End Property
    ''' <summary>
    ''' Falls back to False, while WorkSignoutGrossAmount below falls back to True, so with nothing
    ''' saved the two work signout switches read opposite values.
    ''' </summary>
    Public Property WorkSignout24HourTime(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WorkSignout24HourTime")
            Return _Registry.GetSettingDB("WorkSignout24HourTime", "False", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("WorkSignout24HourTime", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' The property name ends in Index, but the stored key is BalanceLocationFormDefault, and that
    ''' key is also what goes into ControlHash. Anything that looks this setting up by key must use
    ''' that spelling.
    ''' </summary>
    Public Property BalanceLocationFormDefaultIndex(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BalanceLocationFormDefault")
            ' With nothing saved the index reads 0. The setter writes plain digits, so 3 is stored
            ' as "3" and read back as 3.
            Return _Registry.GetSettingDB("BalanceLocationFormDefault", "0", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Integer)
            ' Saved through the overload that takes the current site, station and user IDs instead
            ' of a Priority. Site, Station and CurrentUser on Globals.GlobalSettings must
            ' therefore all be set before assigning. The getter passes none of these IDs.
            _Registry.SaveSettingDB("BalanceLocationFormDefault", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Any Integer is passed through, including 0 or a negative count; neither accessor checks the
    ''' range before saving.
    ''' </summary>
    Public Property DeleteOldDataDays(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DeleteOldDataDays")
            ' Retention falls back to 90 days when no value has been saved.
            Return _Registry.GetSettingDB("DeleteOldDataDays", "90", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Integer)
            ' Saved through the same site, station and user overload as
            ' BalanceLocationFormDefault, not at SitePatch priority like most switches in this
            ' class.
            _Registry.SaveSettingDB("DeleteOldDataDays", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property WorkSignoutGrossAmount(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WorkSignoutGrossAmount")
            ' With nothing saved this returns True. Assigning False saves "False" at site
            ' priority.
            Return _Registry.GetSettingDB("WorkSignoutGrossAmount", "True", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("WorkSignoutGrossAmount", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Falls back to False and saves at Priority.Site. The switch is only stored here, and nothing
    ''' in this property applies it to a balance.
    ''' </summary>
    Public Property PayoffIgnoresMinimumBalance(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PayoffIgnoresMinimumBalance")
            ' With nothing saved this returns False. Assigning True stores "True" at
            ' Priority.Site.
            Return _Registry.GetSettingDB("PayoffIgnoresMinimumBalance", "False", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PayoffIgnoresMinimumBalance", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' A whole-number threshold that falls back to 0. Assigning 25 stores "25", which reads back as
    ''' 25.
    ''' </summary>
    Public Property DebtLetterMinDebtBalance(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DebtLetterMinDebtBalance")
            Return _Registry.GetSettingDB("DebtLetterMinDebtBalance", "0", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("DebtLetterMinDebtBalance", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)

        End Set
    End Property

    ''' <summary>
    ''' Off by default; a site-priority save of True turns it on for later reads.
    ''' </summary>
    Public Property PreFillCCAgreement(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PreFillCCAgreement")
            Return _Registry.GetSettingDB("PreFillCCAgreement", "False", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            ' Saved at site priority. Assigning False writes "False", matching the fallback.
            _Registry.SaveSettingDB("PreFillCCAgreement", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)

        End Set
    End Property

    ''' <summary>
    ''' Falls back to False and is stored at Priority.Site under its own key.
    ''' </summary>
    Public Property TaxableAdmitKits(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TaxableAdmitKits")
            Return _Registry.GetSettingDB("TaxableAdmitKits", "False", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TaxableAdmitKits", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)

        End Set
    End Property

    ''' <summary>
    ''' Falls back to False. It is independent of DebtLetterMinDebtBalance, which is a separate key
    ''' with its own 0 fallback.
    ''' </summary>
    Public Property DebtLetterPrintWithAddressOnly(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DebtLetterPrintWithAddressOnly")
            ' Assigning True saves "True" at site priority, and later reads return True.
            Return _Registry.GetSettingDB("DebtLetterPrintWithAddressOnly", "False", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DebtLetterPrintWithAddressOnly", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)

        End Set
    End Property

    ''' <summary>
    ''' Falls back to False like the report and letter switches around it.
    ''' </summary>
    Public Property ISBAReportsEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ISBAReportsEnabled")
            Return _Registry.GetSettingDB("ISBAReportsEnabled", "False", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            ' Like the other site switches, this saves as soon as the property is assigned.
            _Registry.SaveSettingDB("ISBAReportsEnabled", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)

        End Set
    End Property

    Public Property EnableCertificateOfAccount(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableCertificateOfAccount")
            ' Off until a site saves True, like the other report switches here.
            Return _Registry.GetSettingDB("EnableCertificateOfAccount", "False", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("EnableCertificateOfAccount", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)

        End Set
    End Property

    Public Property AllowSystemPrinting(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AllowSystemPrinting")
            ' Both the read and the save of this switch pass a trailing False.
            Return _Registry.GetSettingDB("AllowSystemPrinting", "True", Globals.GlobalSettings.Database, False)
        End Get
        Set(ByVal Value As Boolean)
            ' Saved at Priority.Global rather than SitePatch. AllowTogglePrinting below uses the
            ' same priority and trailing False, so keep the two printing switches consistent when
            ' changing either one.
            _Registry.SaveSettingDB("AllowSystemPrinting", Value.ToString, Registry.Priority.Global, Globals.GlobalSettings.Database, False)

        End Set
    End Property

    ''' <summary>
    ''' Falls back to False, while AllowSystemPrinting falls back to True, so with nothing saved the
    ''' two printing switches read opposite values.
    ''' </summary>
    Public Property AllowTogglePrinting(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AllowTogglePrinting")
            Return _Registry.GetSettingDB("AllowTogglePrinting", "False", Globals.GlobalSettings.Database, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("AllowTogglePrinting", Value.ToString, Registry.Priority.Global, Globals.GlobalSettings.Database, False)

        End Set
    End Property
    ''' <summary>
    ''' Only the on or off choice is stored here; this property does not strip any letters itself.
    ''' </summary>
    Public Property StripLettersFromNumericIDsOnSearch(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "StripLettersFromNumericIDsOnSearch")
            ' Reads "False" until a site saves True. The value is a plain switch with no further
            ' data.
            Return _Registry.GetSettingDB("StripLettersFromNumericIDsOnSearch", "False", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("StripLettersFromNumericIDsOnSearch", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)

        End Set
    End Property


    ''' <summary>
    ''' Separate from StripLettersFromNumericIDsOnSearch, so both can be on at once; each falls back
    ''' to False.
    ''' </summary>
    Public Property StripCharactersAfterHyphenIDOnSearch(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "StripCharactersAfterHyphenIDOnSearch")
            Return _Registry.GetSettingDB("StripCharactersAfterHyphenIDOnSearch", "False", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            ' Saved at Priority.Site like StripLettersFromNumericIDsOnSearch, so both search
            ' switches share one priority.
            _Registry.SaveSettingDB("StripCharactersAfterHyphenIDOnSearch", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)

        End Set
    End Property


    ''' <summary>
    ''' Falls back to False and saves at Priority.Site.
    ''' </summary>
    Public Property FinalizeAfterImmediateOnsitePost(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "FinalizeAfterImmediateOnsitePost")
            Return _Registry.GetSettingDB("FinalizeAfterImmediateOnsitePost", "False", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("FinalizeAfterImmediateOnsitePost", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Falls back to True, one of the few switches here that start on.
    ''' </summary>
    Public Property ShowInventoryReceiptsEndSheet(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ShowInventoryReceiptsEndSheet")
            ' The text "True" converts to True on return, so this switch is on until a site saves
            ' False.
            Return _Registry.GetSettingDB("ShowInventoryReceiptsEndSheet", "True", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ShowInventoryReceiptsEndSheet", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Off by default; assigning True writes "True" at site priority.
    ''' </summary>
    Public Property PrintReportsFromPDF(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PrintReportsFromPDF")
            Return _Registry.GetSettingDB("PrintReportsFromPDF", "False", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PrintReportsFromPDF", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' The bond switches below are separate keys that each fall back to False, so turning one on
    ''' does not turn on another.
    ''' </summary>
    Public Property EnableBondVoiding(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableBondVoiding")
            ' Falls back to False. Assigning True saves "True" at Priority.Site, which is read
            ' back as True.
            Return _Registry.GetSettingDB("EnableBondVoiding", "False", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("EnableBondVoiding", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property EnableSelfBondAgencyOptions(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableSelfBondAgencyOptions")
            ' Falls back to False and is stored independently of EnableBondVoiding.
            Return _Registry.GetSettingDB("EnableSelfBondAgencyOptions", "False", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("EnableSelfBondAgencyOptions", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)
        End Set
    End Property

    Public Property FlexibleAdvancedBondingEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "FlexibleAdvancedBondingEnabled")
            ' Falls back to False like the other bond switches.
            Return _Registry.GetSettingDB("FlexibleAdvancedBondingEnabled", "False", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("FlexibleAdvancedBondingEnabled", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' The last switch here. Like the others, it reads with no trailing False and saves at
    ''' Priority.Site.
    ''' </summary>
    Public Property FillBondAddress(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "FillBondAddress")
            Return _Registry.GetSettingDB("FillBondAddress", "False", Globals.GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("FillBondAddress", Value.ToString, Registry.Priority.Site, Globals.GlobalSettings.Database)
        End Set
    End Property

End Class
