' Exposes system-wide settings as properties of UserOptions, each stored as text in the settings
' database through _Registry against GlobalSettings.Database. A getter that gets a non-empty
' control name first records that control against the setting key in ControlHash. It then reads
' the stored text with a default and converts it to the property's type, and the setter writes the
' value back. Most setters save at Registry.Priority.Global, but some use an overload that also
' takes the current site, station and user IDs, so GlobalSettings must already hold those objects
' when they are assigned. Both PositivePay path getters go through GetPathRegistrySetting, and a
' few keys come from fields rather than literals.
Imports libLockdown.BLL
Imports clDatabase

Partial Public Class UserOptions


#Region "System Options"

    ''' <summary>
    ''' Boolean options follow one pattern. The getter optionally registers the control, then reads
    ''' text from GlobalSettings.Database with "False" as the default. The setter writes the value's
    ''' text with Priority.Global.
    ''' </summary>
    Public Property PhoneChargesExportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' An omitted ControlName defaults to an empty string, so plain reads skip registration
            ' and only a named control is mapped in ControlHash, with the setting key as the
            ' value. Passing Nothing explicitly, rather than omitting the argument, fails at
            ' .Length before anything is read.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PhoneChargesExportEnabled")
            End If
            ' The setter stores Value.ToString, which is "True" or "False", and CBool parses that
            ' text back, so the value round-trips. With nothing stored, the "False" default gives
            ' False. Numeric text also converts, for example "0" to False and "1" to True, but any
            ' other text makes CBool throw InvalidCastException.
            Return CBool(_Registry.GetSettingDB("PhoneChargesExportEnabled", "False", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PhoneChargesExportEnabled", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property PhoneChargesExportLocation(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PhoneChargesExportLocation")
            End If
            ' The stored text is returned without conversion or trimming, so an unset location
            ' comes back as the empty-string default. Callers have to treat "" as not configured.
            Return _Registry.GetSettingDB("PhoneChargesExportLocation", "", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            ' Calling ToString on a String yields the same text. Assigning Nothing throws
            ' NullReferenceException here, so nothing is saved.
            _Registry.SaveSettingDB("PhoneChargesExportLocation", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property SelvinixBusinessRulesForAgenciesLocation(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SelvinixBusinessRulesForAgenciesLocation")
            End If
            ' Unlike the export location above, an unset value falls back to the drive root "C:\"
            ' rather than empty text, so a caller always gets a non-empty path.
            Return _Registry.GetSettingDB("SelvinixBusinessRulesForAgenciesLocation", "C:\", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("SelvinixBusinessRulesForAgenciesLocation", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property WellaTecInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WellaTecInterfaceEnabled")
            End If
            Return CBool(_Registry.GetSettingDB("WellaTecInterfaceEnabled", "False", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("WellaTecInterfaceEnabled", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property WellaTecCloseAccounts(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WellaTecCloseAccounts")
            End If
            Return CBool(_Registry.GetSettingDB("WellaTecCloseAccounts", "False", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("WellaTecCloseAccounts", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property WellaTecUsePins(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WellaTecUsePins")
            End If
            Return CBool(_Registry.GetSettingDB("WellaTecUsePins", "False", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("WellaTecUsePins", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property EnableFundSweepByDate(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "EnableFundSweepByDate")
            End If
            ' The key string appears in both the ControlHash entry and the GetSettingDB call, so
            ' renaming the setting means changing both literals as well as the one in the setter.
            Return CBool(_Registry.GetSettingDB("EnableFundSweepByDate", "False", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("EnableFundSweepByDate", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property ScheduledPaymentDates(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ScheduledPaymentDates")
            End If
            Return CBool(_Registry.GetSettingDB("ScheduledPaymentDates", "False", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Boolean)
            ' The same key literal must match the one the getter reads, or a saved value would
            ' never be read back.
            _Registry.SaveSettingDB("ScheduledPaymentDates", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property TiburonLANDAVELInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TiburonLANDAVELInterfaceEnabled")
            End If
            Return CBool(_Registry.GetSettingDB("TiburonLANDAVELInterfaceEnabled", "False", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TiburonLANDAVELInterfaceEnabled", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property NCICJMSInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "NCICJMSInterfaceEnabled")
            End If
            Return CBool(_Registry.GetSettingDB("NCICJMSInterfaceEnabled", "False", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("NCICJMSInterfaceEnabled", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property ARMMSInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ARMMSInterfaceEnabled")
            End If
            Return CBool(_Registry.GetSettingDB("ARMMSInterfaceEnabled", "False", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ARMMSInterfaceEnabled", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property EnableLatticePhoneTimeRefunds(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "EnableLatticePhoneTimeRefunds")
            End If
            Return CBool(_Registry.GetSettingDB("EnableLatticePhoneTimeRefunds", "False", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("EnableLatticePhoneTimeRefunds", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property LatticePhoneTimeEndPoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LatticePhoneTimeEndPoint")
            End If
            ' Returned as raw text with an empty default. No format check happens here, so
            ' anything saved through the setter is handed back unchanged.
            Return _Registry.GetSettingDB("LatticePhoneTimeEndPoint", "", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("LatticePhoneTimeEndPoint", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Exposed as Long although the stored setting is text, so the value is converted when the
    ''' getter returns.
    ''' </summary>
    Public Property CytaToIndigentRestrictionID(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CytaToIndigentRestrictionID")
            End If
            ' The default is passed as the number 0 rather than as text, and the result is
            ' converted implicitly to Long on return. With nothing stored the property yields 0,
            ' and stored text that is not a whole number fails that conversion. From here through
            ' LogEventFolder the fourth GetSettingDB argument is True, whereas the flags above
            ' pass False.
            Return _Registry.GetSettingDB("CytaToIndigentRestrictionID", 0, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Long)
            ' This overload takes the site, station and user IDs plus two True flags instead of a
            ' Priority value. GlobalSettings.Site, Station and CurrentUser must all be set before
            ' assignment, or reading their IDs throws. The Long is passed as is, not as text.
            _Registry.SaveSettingDB("CytaToIndigentRestrictionID", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PayMyJailerResidentRestrictionID(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PayMyJailerResidentRestrictionID")
            End If
            ' Same Long read as the previous property, with a 0 default and implicit conversion,
            ' under its own key.
            Return _Registry.GetSettingDB("PayMyJailerResidentRestrictionID", 0, GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Long)
            _Registry.SaveSettingDB("PayMyJailerResidentRestrictionID", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PayMyJailerIncludeFacilityID(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PayMyJailerIncludeFacilityID")
            End If
            ' Reads with the True fourth argument, like the rest of this group, and converts the
            ' text with CBool, so an unset value is False.
            Return CBool(_Registry.GetSettingDB("PayMyJailerIncludeFacilityID", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            ' Passes the Boolean itself rather than Value.ToString, unlike the earlier Boolean
            ' setters. The getter still reads the stored result back through CBool.
            _Registry.SaveSettingDB("PayMyJailerIncludeFacilityID", Value, Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PayMyJailerFacilityID(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PayMyJailerFacilityID")
            End If
            ' The facility identifier is kept as free text with an empty default. It is read
            ' independently of the include flag above, so a caller has to check both.
            Return _Registry.GetSettingDB("PayMyJailerFacilityID", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("PayMyJailerFacilityID", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PayMyJailerOnlyNewDebts(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PayMyJailerOnlyNewDebts")
            End If
            Return CBool(_Registry.GetSettingDB("PayMyJailerOnlyNewDebts", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            ' Like the include-facility setter, this passes the Boolean directly with
            ' Priority.Global.
            _Registry.SaveSettingDB("PayMyJailerOnlyNewDebts", Value, Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property


    ''' <summary>
    ''' The key comes from the field _PayMyJailerAutoAtRelease rather than a literal. ControlHash,
    ''' the getter and the setter all use that field, so changing its value moves all three to the
    ''' new key together.
    ''' </summary>
    Public Property PayMyJailerAutoAtRelease(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, _PayMyJailerAutoAtRelease)
            End If
            ' CStr(False) evaluates to "False", so the default matches the literal default the
            ' other Boolean getters use.
            Return CBool(_Registry.GetSettingDB(_PayMyJailerAutoAtRelease, CStr(False), GlobalSettings.Database, True, False))
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB(_PayMyJailerAutoAtRelease, value, Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property


    Public Property PayMyJailerAutoAtReleaseFrom(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, _PayMyJailerAutoAtReleaseFrom)
            End If
            ' CInt parses the stored text, and the "0" default makes an unset value 0. For
            ' example, stored "3" yields 3, while stored "2.5" becomes 2 because CInt rounds
            ' halves to even. Non-numeric text throws InvalidCastException.
            Return CInt(_Registry.GetSettingDB(_PayMyJailerAutoAtReleaseFrom, "0", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal value As Integer)
            ' The Integer is passed directly, and its stored text has to stay parseable by CInt in
            ' the getter above.
            _Registry.SaveSettingDB(_PayMyJailerAutoAtReleaseFrom, value, Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property LogEventsInsteadOfEventViewer(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LogEventsInsteadOfEventViewer")
            End If
            ' Stored as text and parsed with CBool, so an unset value is False, like the other
            ' flags.
            Return CBool(_Registry.GetSettingDB("LogEventsInsteadOfEventViewer", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("LogEventsInsteadOfEventViewer", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property LogEventFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LogEventFolder")
            End If
            ' The default folder is a fixed path string, so a fresh database yields "C:\Lockdown"
            ' rather than an empty value.
            Return _Registry.GetSettingDB("LogEventFolder", "C:\Lockdown", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("LogEventFolder", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PositivePayExportFolder(Optional ByVal ControlName As String = "") As String
        Get
            ' Registration and reading are delegated to GetPathRegistrySetting, which receives
            ' ControlName, the key and the default folder. That is why this property has no
            ' ControlHash.Add of its own.
            Return GetPathRegistrySetting(ControlName, "PositivePayExportFolder", "C:\Lockdown")
        End Get
        Set(ByVal Value As String)
            ' Saving also goes through the path helper, SavePathRegistrySetting, with the same
            ' Priority, database and flag arguments that the direct _Registry saves use.
            SavePathRegistrySetting("PositivePayExportFolder", Value, Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PositivePayTemplatePath(Optional ByVal ControlName As String = "") As String
        Get
            ' Reads through the same path helper as the export folder, using a key held in
            ' _PositivePayTemplatePath and String.Empty as the default. With nothing stored the
            ' template path is empty.
            Return GetPathRegistrySetting(ControlName, _PositivePayTemplatePath, String.Empty)
        End Get
        Set(ByVal value As String)
            ' Unlike the export folder, this setter writes straight through
            ' _Registry.SaveSettingDB rather than SavePathRegistrySetting, so the read and write
            ' sides take different routes. Assigning Nothing throws at ToString.
            _Registry.SaveSettingDB(_PositivePayTemplatePath, value.ToString, Registry.Priority.Global, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PositivePayManualExport(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "PositivePayManualExport")
            End If
            ' Back to the False fourth argument used by the earlier flags. An unset value reads as
            ' False.
            Return CBool(_Registry.GetSettingDB("PositivePayManualExport", "False", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PositivePayManualExport", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property EnableXJailBillingCodeRestriction(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "EnableXJailBillingCodeRestriction")
            End If
            Return CBool(_Registry.GetSettingDB("EnableXJailBillingCodeRestriction", "False", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("EnableXJailBillingCodeRestriction", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property XJailBillingCodePrivilegeList(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "XJailBillingCodePrivilegeList")
            End If
            ' The list is returned as one raw comma-separated string, with the two-entry default
            ' when nothing is stored. Nothing here splits, trims or validates the entries, so each
            ' caller does its own parsing.
            Return _Registry.GetSettingDB("XJailBillingCodePrivilegeList", "-1,5", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            ' Whatever text is assigned is stored verbatim, including spaces or empty entries, and
            ' comes back the same way from the getter.
            _Registry.SaveSettingDB("XJailBillingCodePrivilegeList", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property EnablePickListsOrderVerification(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "EnablePickListsOrderVerification")
            End If
            Return CBool(_Registry.GetSettingDB("EnablePickListsOrderVerification", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("EnablePickListsOrderVerification", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property SouthernSofwareCloseAccountsWithBalance(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SouthernSofwareCloseAccountsWithBalance")
            End If
            ' Read with the True fourth argument and parsed with CBool. An unset value is False.
            Return CBool(_Registry.GetSettingDB("SouthernSofwareCloseAccountsWithBalance", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SouthernSofwareCloseAccountsWithBalance", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property CalbemexWebDebitServiceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CalbemexWebDebitServiceEnabled")
            End If
            ' The read uses the False fourth argument and the "False" default, so the service
            ' counts as disabled until a value is stored.
            Return CBool(_Registry.GetSettingDB("CalbemexWebDebitServiceEnabled", "False", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Boolean)
            ' Saved through the site, station and user overload with the Boolean passed directly,
            ' so GlobalSettings.Site, Station and CurrentUser must be set at assignment time.
            _Registry.SaveSettingDB("CalbemexWebDebitServiceEnabled", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property CalbemexWebEndPoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CalbemexWebEndPoint")
            End If
            ' An unset endpoint returns the built-in address string. The value is not checked for
            ' form, so any saved text is returned as the endpoint.
            Return _Registry.GetSettingDB("CalbemexWebEndPoint", "https://pppartnerservices.calbemextech.net/scnservices", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            ' Saving goes through the site/station/user overload, while the proxy endpoint below
            ' saves with Priority.Global. Changing one does not change how the other is written.
            _Registry.SaveSettingDB("CalbemexWebEndPoint", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property CalbemexWebProxyEndPoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CalbemexWebProxyEndPoint")
            End If
            ' The proxy endpoint also has a built-in default address and no validation. Its setter
            ' writes at Priority.Global, as the note on the endpoint setter above describes.
            Return _Registry.GetSettingDB("CalbemexWebProxyEndPoint", "https://services.vendor.example/services/calbemexproxy.asmx", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("CalbemexWebProxyEndPoint", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property RemoveRestrictionsOnClose(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "RemoveRestrictionsOnClose")
            End If
            ' Parsed with CBool, with False when unset. The setter stores through the site,
            ' station and user overload.
            Return CBool(_Registry.GetSettingDB("RemoveRestrictionsOnClose", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            ' The Boolean is passed directly, and GlobalSettings.Site, Station and CurrentUser
            ' must be non-Nothing for the ID reads to succeed.
            _Registry.SaveSettingDB("RemoveRestrictionsOnClose", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property SetFocusToResidentSearchAfterTransaction(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SetFocusToResidentSearchAfterTransaction")
            End If
            ' An unset value reads as False, so the behavior stays off until it is saved.
            Return CBool(_Registry.GetSettingDB("SetFocusToResidentSearchAfterTransaction", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SetFocusToResidentSearchAfterTransaction", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property LegacyInmateServiceProxyEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LegacyInmateServiceProxyEndpoint")
            End If
            ' Read with the True fourth argument and a built-in default address, and returned as
            ' stored text.
            Return _Registry.GetSettingDB("LegacyInmateServiceProxyEndpoint", "https://services.vendor.example/services/legacyinmateproxyservice.asmx", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' Uses the site, station and user overload like the properties above, but with one
            ' argument fewer: the trailing empty string the other calls pass is left out.
            _Registry.SaveSettingDB("LegacyInmateServiceProxyEndpoint", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property

#End Region


End Class
