' Exposes per-interface configuration values as properties, each tied to one fixed setting key
' that is read and written through a settings store. Every getter first records an optional
' caller-supplied control name against that key in ControlHash. It then fetches the stored value
' and returns it as the property's type, using CBool or CInt where the file converts explicitly.
' Every setter saves the new value along with GlobalSettings.Database and the current site,
' station and user IDs from GlobalSettings. The boolean flags passed to the read and save calls
' split the properties into two groups, and within each property the getter's fourth argument and
' the setter's ninth argument always carry the same value.
Partial Public Class UserOptions

    #Region "Registry Settings"


#End Region
#Region "Registry Settings"
    ''' <summary>
    ''' Getter and setter share the key SouthernSoftwareDefaultBondingAgency and both use True for
    ''' the matched flag (getter's fourth argument, setter's ninth), so keep the two in step when
    ''' editing either side.
    ''' </summary>
    Public Property SouthernSoftwareDefaultBondingAgency(Optional ControlName As String = "") As Long
        Get
            ' A non-empty ControlName is added to ControlHash with the setting key as its value;
            ' the empty default skips this, and ControlName must not be Nothing because Length is
            ' read directly.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SouthernSoftwareDefaultBondingAgency")
            ' The result leaves through the Long return type, so the stored value must be a whole
            ' number in Long range; saving 42 through the setter writes "42", which reads back as
            ' 42.
            Return _Registry.GetSettingDB("SouthernSoftwareDefaultBondingAgency", "0", GlobalSettings.Database, True, False)
        End Get
        Set(value As Long)
            ' Reads GlobalSettings.Site, Station and CurrentUser at save time, so all three must
            ' already be set before this property is assigned.
            _Registry.SaveSettingDB("SouthernSoftwareDefaultBondingAgency", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


    ''' <summary>
    ''' Same Long pattern as the bonding agency above, but under its own key, so each interface
    ''' keeps an independent agency value.
    ''' </summary>
    Public Property BluHorseDefaultBondingAgency(Optional ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BluHorseDefaultBondingAgency")
            Return _Registry.GetSettingDB("BluHorseDefaultBondingAgency", "0", GlobalSettings.Database, True, False)
        End Get
        Set(value As Long)
            _Registry.SaveSettingDB("BluHorseDefaultBondingAgency", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
#End Region
#Region "Registry Settings"
    ''' <summary>
    ''' Another Long bonding agency setting in the True-flag group, stored under
    ''' JailTrackerDefaultBondingAgency.
    ''' </summary>
    Public Property JailTrackerDefaultBondingAgency(Optional ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JailTrackerDefaultBondingAgency")
            Return _Registry.GetSettingDB("JailTrackerDefaultBondingAgency", "0", GlobalSettings.Database, True, False)
        End Get
        Set(value As Long)
            _Registry.SaveSettingDB("JailTrackerDefaultBondingAgency", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Long ID setting following the same read and save calls as the bonding agencies; nothing here
    ''' checks that the ID refers to an existing record.
    ''' </summary>
    Public Property BluHorseDiabeticRestrictionID(Optional ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BluHorseDiabeticRestrictionID")
            Return _Registry.GetSettingDB("BluHorseDiabeticRestrictionID", "0", GlobalSettings.Database, True, False)
        End Get
        Set(value As Long)
            _Registry.SaveSettingDB("BluHorseDiabeticRestrictionID", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Same Long pattern as the diabetic restriction ID, under the key
    ''' BluHorseContractRestrictionID.
    ''' </summary>
    Public Property BluHorseContractRestrictionID(Optional ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BluHorseContractRestrictionID")
            Return _Registry.GetSettingDB("BluHorseContractRestrictionID", "0", GlobalSettings.Database, True, False)
        End Get
        Set(value As Long)
            _Registry.SaveSettingDB("BluHorseContractRestrictionID", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Long setting in the True-flag group, stored under XJailInmateWorkerRestriction.
    ''' </summary>
    Public Property XJailInmateWorkerRestriction(Optional ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "XJailInmateWorkerRestriction")
            Return _Registry.GetSettingDB("XJailInmateWorkerRestriction", "0", GlobalSettings.Database, True, False)
        End Get
        Set(value As Long)
            _Registry.SaveSettingDB("XJailInmateWorkerRestriction", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
#End Region

#Region "Registry Settings"
    ''' <summary>
    ''' String setting: the getter returns the stored text with no conversion, so unlike the Boolean
    ''' and Integer settings no parse can fail on read.
    ''' </summary>
    Public Property JailManagement2kFacilityID(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JailManagement2kFacilityID")
            Return _Registry.GetSettingDB("JailManagement2kFacilityID", "", GlobalSettings.Database, True, False)
        End Get
        Set(value As String)
            ' ToString on a String yields the same text, so the value is saved unchanged; it
            ' requires a non-Nothing value.
            _Registry.SaveSettingDB("JailManagement2kFacilityID", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property QuickBooksDataFolder(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "QuickBooksDataFolder")
            Return _Registry.GetSettingDB("QuickBooksDataFolder", "", GlobalSettings.Database, True, False)
        End Get
        Set(value As String)
            ' Unlike the facility ID above, the folder text is passed straight to SaveSettingDB
            ' without ToString.
            _Registry.SaveSettingDB("QuickBooksDataFolder", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

#End Region

#Region "Registry Settings"
    ''' <summary>
    ''' Boolean settings round-trip through text: assigning True saves "True" via ToString, and
    ''' CBool("True") in the getter returns True.
    ''' </summary>
    Public Property QuickBooksInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "QuickBooksInterfaceEnabled")
            ' CBool accepts "True" or "False" in any letter case and numeric text, where "0" is
            ' False and any other number is True; any other text raises InvalidCastException.
            Return CBool(_Registry.GetSettingDB("QuickBooksInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("QuickBooksInterfaceEnabled", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Same Boolean round trip as the QuickBooks flag, under the key ILEADSBondingInterfaceEnabled.
    ''' </summary>
    Public Property ILEADSBondingInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ILEADSBondingInterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("ILEADSBondingInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ILEADSBondingInterfaceEnabled", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' CInt parses the stored text and rounds fractions to the nearest even integer, so "2.5" gives
    ''' 2 and "3.5" gives 4; text outside Integer range raises OverflowException.
    ''' </summary>
    Public Property QuickBooksInterfaceEntitySetID(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "QuickBooksInterfaceEntitySetID")
            Return CInt(_Registry.GetSettingDB("QuickBooksInterfaceEntitySetID", "0", GlobalSettings.Database, True, False))
        End Get
        Set(value As Integer)
            ' The Integer is saved as plain digits, for example 7 becomes "7", which CInt reads
            ' back unchanged.
            _Registry.SaveSettingDB("QuickBooksInterfaceEntitySetID", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
#End Region

#Region "Registry Settings"
    ''' <summary>
    ''' Start of the Golden Eagle settings; all of them are in the True-flag group, as are the
    ''' neighbouring jurisdiction flags that follow.
    ''' </summary>
    Public Property GoldenEagleInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GoldenEagleInterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("GoldenEagleInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("GoldenEagleInterfaceEnabled", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Boolean flag using the same CBool round trip, stored under IberiaLANDAVELImport.
    ''' </summary>
    Public Property IberiaLANDAVELImport(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IberiaLANDAVELImport")
            Return CBool(_Registry.GetSettingDB("IberiaLANDAVELImport", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("IberiaLANDAVELImport", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Boolean flag stored under DentonInterfaceEnabled, with the same flags and conversion as its
    ''' neighbours.
    ''' </summary>
    Public Property DentonInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DentonInterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("DentonInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("DentonInterfaceEnabled", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Boolean flag stored under PortsmouthOSSIInterfaceEnabled; reading it raises
    ''' InvalidCastException if the stored text is not Boolean or numeric.
    ''' </summary>
    Public Property PortsmouthOSSIInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PortsmouthOSSIInterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("PortsmouthOSSIInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("PortsmouthOSSIInterfaceEnabled", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Boolean flag stored under NorthLasVegasInterfacesEnabled; the key keeps the plural
    ''' "Interfaces", so lookups by key must match it exactly.
    ''' </summary>
    Public Property NorthLasVegasInterfacesEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "NorthLasVegasInterfacesEnabled")
            Return CBool(_Registry.GetSettingDB("NorthLasVegasInterfacesEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("NorthLasVegasInterfacesEnabled", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Boolean setting whose key matches its property name, so ControlHash maps a control to
    ''' "SwapGoldenEagleIDs".
    ''' </summary>
    Public Property SwapGoldenEagleIDs(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SwapGoldenEagleIDs")
            Return CBool(_Registry.GetSettingDB("SwapGoldenEagleIDs", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            ' Unlike most setters here, this one hands the Boolean itself to SaveSettingDB rather
            ' than its ToString text, so how it is stored depends on that method's parameter type.
            _Registry.SaveSettingDB("SwapGoldenEagleIDs", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Boolean setting stored under UseEagleSONumber; its setter uses ToString like the other
    ''' Golden Eagle flags.
    ''' </summary>
    Public Property UseEagleSONumber(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UseEagleSONumber")
            Return CBool(_Registry.GetSettingDB("UseEagleSONumber", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("UseEagleSONumber", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Boolean setting stored under GoldenEagleResidentsOnly, in the same flag group as the other
    ''' Golden Eagle settings.
    ''' </summary>
    Public Property GoldenEagleResidentsOnly(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GoldenEagleResidentsOnly")
            Return CBool(_Registry.GetSettingDB("GoldenEagleResidentsOnly", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("GoldenEagleResidentsOnly", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The property name differs from the stored key GoldenEagleDisableImp, and ControlHash records
    ''' the key rather than the property name, so anything resolving controls through ControlHash
    ''' sees "GoldenEagleDisableImp".
    ''' </summary>
    Public Property GoldenEagleDisableOnImport(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GoldenEagleDisableImp")
            ' This is the only Boolean getter in the file that passes "True" rather than "False"
            ' as its second argument; CBool turns that text into True whenever it is what comes
            ' back.
            Return CBool(_Registry.GetSettingDB("GoldenEagleDisableImp", "True", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("GoldenEagleDisableImp", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
#End Region

#Region "Registry Settings"
    ''' <summary>
    ''' Boolean setting in the True-flag group, stored under PrinebexInterfaceEnabled.
    ''' </summary>
    Public Property PrinebexInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PrinebexInterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("PrinebexInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            ' Passes the Boolean directly instead of its ToString text, like the
            ' SwapGoldenEagleIDs setter.
            _Registry.SaveSettingDB("PrinebexInterfaceEnabled", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Reads and writes through GlobalSettings.Registry instead of the _Registry field that every
    ''' other property here uses, so the two stores stay separate unless they refer to the same
    ''' object.
    ''' </summary>
    Public Property BratevioDirectInterfaceClosesEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BratevioDirectInterfaceClosesEnabled")
            Return CBool(GlobalSettings.Registry.GetSettingDB("BratevioDirectInterfaceClosesEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            ' The save call has the same argument order and flags as the _Registry setters; only
            ' the target object differs.
            GlobalSettings.Registry.SaveSettingDB("BratevioDirectInterfaceClosesEnabled", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

#Region "Registry Settings"
    ''' <summary>
    ''' Boolean setting in the True-flag group whose setter passes the Boolean directly rather than
    ''' its text.
    ''' </summary>
    Public Property TFOrderIOPadItemCodesTo4Digits(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TFOrderIOPadItemCodesTo4Digits")
            Return CBool(_Registry.GetSettingDB("TFOrderIOPadItemCodesTo4Digits", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("TFOrderIOPadItemCodesTo4Digits", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
#End Region

    ''' <summary>
    ''' From here the Telerus and Western Union settings use False for the matched flag, unlike the
    ''' settings above; GenericInterfaceBillingBillClosed further down goes back to True.
    ''' </summary>
    Public Property TelerusInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TelerusInterfaceEnabled")
            ' A False fourth argument places this read in the other flag group, so the setter's
            ' ninth argument must also stay False to keep the pair consistent.
            Return CBool(_Registry.GetSettingDB("TelerusInterfaceEnabled", "False", GlobalSettings.Database, False, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("TelerusInterfaceEnabled", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Integer setting in the False-flag group; the setter passes the Integer itself rather than
    ''' its text.
    ''' </summary>
    Public Property TelerusOutputFrequency(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TelerusOutputFrequency")
            ' CInt("10") yields 10 whenever the "10" argument is what comes back, and fractional
            ' stored text is rounded as for the entity set ID.
            Return CInt(_Registry.GetSettingDB("TelerusOutputFrequency", "10", GlobalSettings.Database, False, False))
        End Get
        Set(value As Integer)
            _Registry.SaveSettingDB("TelerusOutputFrequency", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' String path setting returned as stored; nothing here checks that the path exists or is well
    ''' formed.
    ''' </summary>
    Public Property TelerusPath(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TelerusPath")
            Return _Registry.GetSettingDB("TelerusPath", "", GlobalSettings.Database, False, False)
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("TelerusPath", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Boolean flag in the False-flag group whose setter passes the Boolean directly.
    ''' </summary>
    Public Property WesternUnionResidentExportEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WesternUnionResidentExportEnabled")
            Return CBool(_Registry.GetSettingDB("WesternUnionResidentExportEnabled", "False", GlobalSettings.Database, False, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("WesternUnionResidentExportEnabled", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' String path returned without conversion, in the same False-flag group as the export flag
    ''' above.
    ''' </summary>
    Public Property WesternUnionResidentExportPath(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WesternUnionResidentExportPath")
            Return _Registry.GetSettingDB("WesternUnionResidentExportPath", "", GlobalSettings.Database, False, False)
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("WesternUnionResidentExportPath", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

#Region "Registry Settings"
    ''' <summary>
    ''' Stored under the key WesternUnionResidentIO, not the property name, and that key is what
    ''' ControlHash records for a bound control.
    ''' </summary>
    Public Property WesternUnionResidentIOPath(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WesternUnionResidentIO")
            Return _Registry.GetSettingDB("WesternUnionResidentIO", "", GlobalSettings.Database, False, False)
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("WesternUnionResidentIO", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property
#End Region

#Region "Registry Settings"
    ''' <summary>
    ''' String path in the False-flag group, returned without conversion.
    ''' </summary>
    Public Property GenericInterfaceBillingPath(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GenericInterfaceBillingPath")
            Return _Registry.GetSettingDB("GenericInterfaceBillingPath", "", GlobalSettings.Database, False, False)
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("GenericInterfaceBillingPath", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Kept as free text; no parsing or format checks happen on read or save.
    ''' </summary>
    Public Property GenericInterfaceBillingEmailErrors(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GenericInterfaceBillingEmailErrors")
            Return _Registry.GetSettingDB("GenericInterfaceBillingEmailErrors", "", GlobalSettings.Database, False, False)
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("GenericInterfaceBillingEmailErrors", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' The only GenericInterfaceBilling setting in the True-flag group, with True for both matched
    ''' flags unlike its three neighbours.
    ''' </summary>
    Public Property GenericInterfaceBillingBillClosed(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GenericInterfaceBillingBillClosed")
            Return CBool(_Registry.GetSettingDB("GenericInterfaceBillingBillClosed", "False", GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("GenericInterfaceBillingBillClosed", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Free-text String setting in the False-flag group, saved and returned as given.
    ''' </summary>
    Public Property GenericInterfaceBillingComment(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GenericInterfaceBillingComment")
            Return _Registry.GetSettingDB("GenericInterfaceBillingComment", "", GlobalSettings.Database, False, False)
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("GenericInterfaceBillingComment", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property
#End Region
#Region "Registry Settings"

    ''' <summary>
    ''' Although it carries "False"-style text, this is a String property with no CBool, so callers
    ''' get the exact stored text and must compare it themselves, for example "False" against
    ''' "false".
    ''' </summary>
    Public Property WesternUnionResidentIOEnabled(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WesternUnionResidentIOEnabled")
            Return _Registry.GetSettingDB("WesternUnionResidentIOEnabled", "False", GlobalSettings.Database, False, False)
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("WesternUnionResidentIOEnabled", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Same String-typed flag as above; the setter saves whatever text is assigned, so nothing
    ''' limits it to True or False.
    ''' </summary>
    Public Property WesternUnionResidentIOHourlyUpdatesEnabled(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WesternUnionResidentIOHourlyUpdatesEnabled")
            Return _Registry.GetSettingDB("WesternUnionResidentIOHourlyUpdatesEnabled", "False", GlobalSettings.Database, False, False)
        End Get
        Set(value As String)
            _Registry.SaveSettingDB("WesternUnionResidentIOHourlyUpdatesEnabled", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Date setting kept as text, so its value depends on how the date is formatted when saved and
    ''' parsed when read.
    ''' </summary>
    Public Property WesternUnionResidentIOLastExport(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WesternUnionResidentIOLastExport")
            ' The returned text converts to Date using the current culture; "1/1/1970" reads as 1
            ' January 1970 in both month-first and day-first cultures because both parts are 1.
            Return _Registry.GetSettingDB("WesternUnionResidentIOLastExport", "1/1/1970", GlobalSettings.Database, False, False)
        End Get
        Set(Value As Date)
            ' CStr writes the date in the current culture's short date form and appends the time
            ' only when it is not midnight, so reading it back depends on the reading culture
            ' parsing that text the same way.
            _Registry.SaveSettingDB("WesternUnionResidentIOLastExport", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property
#End Region

End Class
