' Exposes a group of settings as typed properties of UserOptions, all stored through _Registry
' against Globals.GlobalSettings.Database. Each getter reads a named key with GetSettingDB and
' lets Visual Basic convert the result to the property's type (Integer, Boolean, String or
' DateTime). Each setter writes the value back with SaveSettingDB, tagged with the current site,
' station and user IDs. When a getter receives a non-empty ControlName, it first records that
' control against the setting's name in the shared ControlHash. The properties share only
' _Registry, ControlHash and the global settings, so they can be read or written in any order.
Imports clDatabase

Partial Public Class UserOptions


    ''' <summary>
    ''' The returned setting is converted implicitly to Integer, so the default text "0" reads as 0
    ''' and a stored "250" reads as 250. Stored text that is not a whole number would fail that
    ''' conversion and throw instead of returning a value.
    ''' </summary>
    Property PhoneCCAddDebtOverrideAmount(Optional ByVal ControlName As String = "") As Integer
        Get
            ' ControlName defaults to an empty string, which skips the mapping; an explicit
            ' Nothing would throw here on .Length, so callers must pass a real string.
            If ControlName.Length > 0 Then
                ' ControlHash is keyed by the control name and its value is the property name, so
                ' one control maps to exactly one setting; reading the same property again with
                ' the same control name adds the same key a second time.
                ControlHash.Add(ControlName, "PhoneCCAddDebtOverrideAmount")
            End If
            ' The fourth argument is True here and for the interface switches further down, but
            ' False for the ICS settings; each setter passes the same flag in its ninth position,
            ' and any new setting should keep that pair matched.
            Return _Registry.GetSettingDB("PhoneCCAddDebtOverrideAmount", "0", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Integer)
            ' Saving dereferences Site, Station and CurrentUser on Globals.GlobalSettings, so all
            ' three must be loaded before any setter in this class runs, or the call throws before
            ' reaching the database.
            _Registry.SaveSettingDB("PhoneCCAddDebtOverrideAmount", value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Booleans round-trip as the text "True" or "False": value.ToString() writes that text, and
    ''' the getter's implicit conversion turns it back, with "False" as the default when the key is
    ''' missing.
    ''' </summary>
    Property EnablePhoneCCAddDebtOverride(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "EnablePhoneCCAddDebtOverride")
            End If
            Return _Registry.GetSettingDB("EnablePhoneCCAddDebtOverride", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("EnablePhoneCCAddDebtOverride", value.ToString(), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' From here through the ICS settings, both the getter's fourth argument and the setter's ninth
    ''' argument are False, unlike the properties above and the interface switches below.
    ''' </summary>
    Property ICSEnforcerEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ICSEnforcerEnabled")
            End If
            Return _Registry.GetSettingDB("ICSEnforcerEnabled", "False", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(value As Boolean)
            ' The Boolean value is passed as is, not converted with ToString or CStr as in the
            ' neighbouring setters. When the parameter takes a string, Visual Basic converts it to
            ' the same "True"/"False" text, so the stored form does not change.
            _Registry.SaveSettingDB("ICSEnforcerEnabled", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Property ICSEnforcerFastSync(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ICSEnforcerFastSync")
            End If
            Return _Registry.GetSettingDB("ICSEnforcerFastSync", "False", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ICSEnforcerFastSync", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Property ICSWebServiceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ICSWebServiceEnabled")
            End If
            Return _Registry.GetSettingDB("ICSWebServiceEnabled", "False", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ICSWebServiceEnabled", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Returns the web-service proxy address as plain text; the string is passed through without
    ''' any check that it is a valid URI.
    ''' </summary>
    Property ICSWebServiceProxyEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ' The name recorded for the control is "ICSWebServiceProxyEndpoint", while the
                ' value is stored under the shorter key "ICSWebServiceProxy". Code that looks up
                ' the setting by the name in ControlHash will not find the same string as the
                ' database key.
                ControlHash.Add(ControlName, "ICSWebServiceProxyEndpoint")
            End If
            ' The default address is returned only when the key has no stored value; once a value
            ' is saved, the stored text wins even if it is empty.
            Return _Registry.GetSettingDB("ICSWebServiceProxy", "https://deposits.example/services/zenrivioproxy.asmx", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(value As String)
            ' Writes to the same shortened key the getter reads, so the two key strings must
            ' change together or saved values will stop being read back.
            _Registry.SaveSettingDB("ICSWebServiceProxy", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Property ICSWebServiceExportLocations(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ICSWebServiceExportLocations")
            End If
            ' CStr(False) produces the same "False" default text that other properties write as a
            ' literal, so both styles store and read identical values.
            Return _Registry.GetSettingDB("ICSWebServiceExportLocations", CStr(False), Globals.GlobalSettings.Database, False, False)

        End Get
        Set(value As Boolean)
            ' CStr(value) gives "True" or "False", the text the getter's implicit Boolean
            ' conversion expects.
            _Registry.SaveSettingDB("ICSWebServiceExportLocations", CStr(value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")

        End Set
    End Property

    Property ICSWebServiceExportPins(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ICSWebServiceExportPins")
            End If
            ' Together with the next property, this flag stores an independent switch; nothing
            ' here makes the SSN option depend on the PIN option being on.
            Return _Registry.GetSettingDB("ICSWebServiceExportPins", CStr(False), Globals.GlobalSettings.Database, False, False)

        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ICSWebServiceExportPins", CStr(value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")

        End Set
    End Property

    Property ICSWebServiceExportSsnForPins(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ICSWebServiceExportSsnForPins")
            End If
            Return _Registry.GetSettingDB("ICSWebServiceExportSsnForPins", CStr(False), Globals.GlobalSettings.Database, False, False)

        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ICSWebServiceExportSsnForPins", CStr(value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")

        End Set
    End Property

    ''' <summary>
    ''' Unlike every other Boolean in this class, this setting defaults to True. A database with no
    ''' stored value therefore reads as enabled until False is saved explicitly.
    ''' </summary>
    Property ICSWebServiceReAttemptFailedReleases(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ICSWebServiceReAttemptFailedReleases")
            End If
            Return _Registry.GetSettingDB("ICSWebServiceReAttemptFailedReleases", CStr(True), Globals.GlobalSettings.Database, False, False)

        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ICSWebServiceReAttemptFailedReleases", CStr(value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")

        End Set
    End Property

    Property ICSWebServiceSyncEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ICSWebServiceSyncEnabled")
            End If
            Return _Registry.GetSettingDB("ICSWebServiceSyncEnabled", CStr(False), Globals.GlobalSettings.Database, False, False)

        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ICSWebServiceSyncEnabled", CStr(value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")

        End Set
    End Property

    ''' <summary>
    ''' The stored text is converted to DateTime with the current culture's rules, so a value
    ''' written on a machine with one date format may not parse on a machine with another.
    ''' </summary>
    Property ICSWebServiceLastSync(Optional ByVal ControlName As String = "") As DateTime
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ICSWebServiceLastSync")
            End If
            ' The default is a fixed early date string, so a never-synced database yields a date
            ' far in the past rather than an error or Nothing. Any comparison against "now" then
            ' treats a sync as long overdue.
            Return _Registry.GetSettingDB("ICSWebServiceLastSync", "1/1/1900", Globals.GlobalSettings.Database, False, False)

        End Get
        Set(value As DateTime)
            ' CStr on a DateTime writes only the short date when the time part is midnight, and
            ' the date with the time otherwise. The getter converts both forms back to a DateTime,
            ' but reading back only matches the saved value under the same culture.
            _Registry.SaveSettingDB("ICSWebServiceLastSync", CStr(value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")

        End Set
    End Property

    ''' <summary>
    ''' Shares the ICS storage flags (False in both positions), even though its name refers to phone
    ''' cards rather than the ICS service.
    ''' </summary>
    Property SortPhoneCardsByBatch(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SortPhoneCardsByBatch")
            End If
            Return _Registry.GetSettingDB("SortPhoneCardsByBatch", "False", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("SortPhoneCardsByBatch", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' This and the two following ICS enforcer export flags are stored under separate keys from the
    ''' similar ICS web-service export flags above. Changing one group leaves the other untouched.
    ''' </summary>
    Property ICSEnforcerExportPIN(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ICSEnforcerExportPIN")
            End If
            Return _Registry.GetSettingDB("ICSEnforcerExportPIN", "False", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ICSEnforcerExportPIN", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Property ICSEnforcerExportSSNAsPIN(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ICSEnforcerExportSSNAsPIN")
            End If
            Return _Registry.GetSettingDB("ICSEnforcerExportSSNAsPIN", "False", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ICSEnforcerExportSSNAsPIN", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Property ICSEnforcerExportLocations(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ICSEnforcerExportLocations")
            End If
            Return _Registry.GetSettingDB("ICSEnforcerExportLocations", "False", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ICSEnforcerExportLocations", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Read and written like the ICS settings, with False flags and a "False" default, so it is off
    ''' until it is explicitly saved as True.
    ''' </summary>
    Property ResidentPINEdit(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ResidentPINEdit")
            End If
            Return _Registry.GetSettingDB("ResidentPINEdit", "False", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ResidentPINEdit", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' From here to the end of the class, each interface switch passes True as the getter's fourth
    ''' argument and the setter's ninth argument, the same pair used by the two phone-override
    ''' properties at the top.
    ''' </summary>
    Property SunGardOSSIInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SunGardOSSIInterfaceEnabled")
            End If
            ' Each switch in this group defaults to "False", so every interface reads as disabled
            ' in a database where it was never saved.
            Return _Registry.GetSettingDB("SunGardOSSIInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("SunGardOSSIInterfaceEnabled", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' This PIN-import flag is stored apart from the interface flag above, so reading it does not
    ''' check whether that interface is enabled.
    ''' </summary>
    Property SunGardOSSIPINImportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SunGardOSSIPINImportEnabled")
            End If
            Return _Registry.GetSettingDB("SunGardOSSIPINImportEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("SunGardOSSIPINImportEnabled", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Property DalrerelOSSIInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DalrerelOSSIInterfaceEnabled")
            End If
            Return _Registry.GetSettingDB("DalrerelOSSIInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("DalrerelOSSIInterfaceEnabled", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The property name "SmartInterfaceEnable" is used both as the ControlHash value and as the
    ''' stored key, so renaming the property does not change the stored key unless both strings
    ''' change too.
    ''' </summary>
    Property SmartInterfaceEnable(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SmartInterfaceEnable")
            End If
            Return _Registry.GetSettingDB("SmartInterfaceEnable", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("SmartInterfaceEnable", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Property CJMSInterfaceEnable(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CJMSInterfaceEnable")
            End If
            Return _Registry.GetSettingDB("CJMSInterfaceEnable", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("CJMSInterfaceEnable", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Property PrevatechInterfaceEnable(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PrevatechInterfaceEnable")
            End If
            Return _Registry.GetSettingDB("PrevatechInterfaceEnable", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("PrevatechInterfaceEnable", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Property SelridexInterfaceEnable(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SelridexInterfaceEnable")
            End If
            Return _Registry.GetSettingDB("SelridexInterfaceEnable", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("SelridexInterfaceEnable", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Keeps the plural key "SolraTecInterfacesEnabled" as written, and the getter and setter must
    ''' use exactly the same spelling.
    ''' </summary>
    Property SolraTecInterfacesEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SolraTecInterfacesEnabled")
            End If
            Return _Registry.GetSettingDB("SolraTecInterfacesEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("SolraTecInterfacesEnabled", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Property RalvotecGCDInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "RalvotecGCDInterfaceEnabled")
            End If
            Return _Registry.GetSettingDB("RalvotecGCDInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("RalvotecGCDInterfaceEnabled", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Property InterSLamInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "InterSLamInterfaceEnabled")
            End If
            Return _Registry.GetSettingDB("InterSLamInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("InterSLamInterfaceEnabled", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Property PortageInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PortageInterfaceEnabled")
            End If
            Return _Registry.GetSettingDB("PortageInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("PortageInterfaceEnabled", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Follows the same pattern as the interface switches: a "False" default and True in both
    ''' storage flag positions. Its key also matches the string recorded in ControlHash.
    ''' </summary>
    Property LockdownGenericLANDAVELWithDeposits(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LockdownGenericLANDAVELWithDeposits")
            End If
            Return _Registry.GetSettingDB("LockdownGenericLANDAVELWithDeposits", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(value As Boolean)
            ' Like the other setters in this group, it passes the Boolean directly and relies on
            ' implicit conversion to store "True" or "False".
            _Registry.SaveSettingDB("LockdownGenericLANDAVELWithDeposits", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

End Class
