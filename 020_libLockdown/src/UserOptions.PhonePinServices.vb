' Exposes a set of service and interface settings as parameterized properties of UserOptions, each
' tied to one literal key in the settings store behind _Registry. A getter first records an
' optional control name in the shared ControlHash, mapping that control name to the property's
' key, and then reads the key with GetSettingDB, passing a default text that is used when nothing
' is stored. A setter writes the value back with SaveSettingDB and passes the current site,
' station and user IDs from GlobalSettings. The only state the properties share is ControlHash,
' _Registry and GlobalSettings, so reads and writes can happen in any order. The two regions
' declare nothing.
Partial Public Class UserOptions

#Region "Private Variables"

#End Region


#Region "Public Variables"

#End Region



    ''' <summary>
    ''' In this group, the getter and the setter both pass True as their final argument to the
    ''' registry. Keep the flag matched between the two halves of a pair when editing either one.
    ''' </summary>
    Public Property GTLVACIDebitInterfaceDepReason(Optional ByVal ControlName As String = "") As Integer
        Get

            ' The control is recorded before the setting is read, so it stays in ControlHash even
            ' if the read then fails. A second read with the same non-empty ControlName throws,
            ' because that name is already a key. An empty name skips recording. Nothing is not
            ' allowed, since .Length is taken on it.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GTLVACIDebitInterfaceDepReason")

            ' The getter returns Integer, so the default text "0" must stay convertible to a whole
            ' number. A stored value that is not a whole number fails the conversion.
            Return _Registry.GetSettingDB("GTLVACIDebitInterfaceDepReason", "0", GlobalSettings.Database, True, False)

        End Get
        Set(ByVal Value As Integer)

            ' Saves to the same key the getter reads, with the same final flag. The two must
            ' change together.
            _Registry.SaveSettingDB("GTLVACIDebitInterfaceDepReason", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")

        End Set
    End Property

    ''' <summary>
    ''' A Boolean switch that reads as False until a value has been saved. The key text appears
    ''' three times, in the ControlHash entry, the read and the save, so renaming the key means
    ''' changing all three strings together.
    ''' </summary>
    Public Property GTLVACIExportInmate(Optional ByVal ControlName As String = "") As Boolean
        Get

            ' Example: reading this property with ControlName "chkExport" adds one ControlHash
            ' entry whose key is "chkExport" and whose value is the setting key on this line. A
            ' read with the default empty ControlName returns the setting and adds nothing.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GTLVACIExportInmate")

            ' The default text "False" must stay a form that Boolean conversion accepts, since
            ' this getter returns Boolean.
            Return _Registry.GetSettingDB("GTLVACIExportInmate", "False", GlobalSettings.Database, True, False)

        End Get
        Set(ByVal Value As Boolean)

            ' The Boolean is passed to SaveSettingDB as it is, not turned into text first as the
            ' setters in the phone-hours file do. The trailing empty string fills a further
            ' parameter that those setters do not pass.
            _Registry.SaveSettingDB("GTLVACIExportInmate", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")

        End Set
    End Property

    Public Property GTLVACIGetPinsFromDRABEVO(Optional ByVal ControlName As String = "") As Boolean
        Get

            ' ControlHash is shared by every property of UserOptions in both files. A control name
            ' already recorded by any other getter makes this Add throw as well, not only a repeat
            ' of this same getter.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GTLVACIGetPinsFromDRABEVO")

            Return _Registry.GetSettingDB("GTLVACIGetPinsFromDRABEVO", "False", GlobalSettings.Database, True, False)

        End Get
        Set(ByVal Value As Boolean)

            _Registry.SaveSettingDB("GTLVACIGetPinsFromDRABEVO", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")

        End Set
    End Property

    ''' <summary>
    ''' Each interface switch in this file has its own key and is read and saved on its own. Turning
    ''' one on through its setter changes no other setting in this class.
    ''' </summary>
    Public Property CysaRiaInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CysaRiaInterfaceEnabled")

            Return _Registry.GetSettingDB("CysaRiaInterfaceEnabled", "False", GlobalSettings.Database, True, False)

        End Get
        Set(ByVal Value As Boolean)

            _Registry.SaveSettingDB("CysaRiaInterfaceEnabled", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")

        End Set
    End Property

    ''' <summary>
    ''' This switch and the next one differ only by "V2" in their keys, so they are stored
    ''' separately and can hold different values at the same time.
    ''' </summary>
    Public Property JailTrackerAutogeneratePINs(Optional ByVal ControlName As String = "") As Boolean
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JailTrackerAutogeneratePINs")

            Return _Registry.GetSettingDB("JailTrackerAutogeneratePINs", "False", GlobalSettings.Database, True, False)

        End Get
        Set(ByVal Value As Boolean)

            _Registry.SaveSettingDB("JailTrackerAutogeneratePINs", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")

        End Set
    End Property

    Public Property JailTrackerV2AutogeneratePINs(Optional ByVal ControlName As String = "") As Boolean
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JailTrackerV2AutogeneratePINs")

            Return _Registry.GetSettingDB("JailTrackerV2AutogeneratePINs", "False", GlobalSettings.Database, True, False)

        End Get
        Set(ByVal Value As Boolean)

            _Registry.SaveSettingDB("JailTrackerV2AutogeneratePINs", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")

        End Set
    End Property

    ''' <summary>
    ''' The photo switch and the photo-name switch below are separate keys. Nothing here requires
    ''' the name switch to be off while the photo switch is off.
    ''' </summary>
    Public Property CysaRiaPhotosEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CysaRiaPhotosEnabled")

            Return _Registry.GetSettingDB("CysaRiaPhotosEnabled", "False", GlobalSettings.Database, True, False)

        End Get
        Set(ByVal Value As Boolean)

            _Registry.SaveSettingDB("CysaRiaPhotosEnabled", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")

        End Set
    End Property

    Public Property CysaRiaSendPhotoName(Optional ByVal ControlName As String = "") As Boolean
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CysaRiaSendPhotoName")

            Return _Registry.GetSettingDB("CysaRiaSendPhotoName", "False", GlobalSettings.Database, True, False)

        End Get
        Set(ByVal Value As Boolean)

            _Registry.SaveSettingDB("CysaRiaSendPhotoName", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")

        End Set
    End Property

    Public Property RentaNexInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "RentaNexInterfaceEnabled")

            Return _Registry.GetSettingDB("RentaNexInterfaceEnabled", "False", GlobalSettings.Database, True, False)

        End Get
        Set(ByVal Value As Boolean)

            _Registry.SaveSettingDB("RentaNexInterfaceEnabled", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")

        End Set
    End Property

    ''' <summary>
    ''' The key is spelled "Rentanex" here, unlike RentaNexInterfaceEnabled. Keep it as written, since it
    ''' is the name under which this setting's values are saved.
    ''' </summary>
    Public Property RentanexInterfaceAppendSSNToID(Optional ByVal ControlName As String = "") As Boolean
        Get

            ' The text recorded in ControlHash uses this same lower-case spelling as the key
            ' passed to GetSettingDB and SaveSettingDB, so all three strings must stay identical.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "RentanexInterfaceAppendSSNToID")

            Return _Registry.GetSettingDB("RentanexInterfaceAppendSSNToID", "False", GlobalSettings.Database, True, False)

        End Get
        Set(ByVal Value As Boolean)

            _Registry.SaveSettingDB("RentanexInterfaceAppendSSNToID", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")

        End Set
    End Property

    ''' <summary>
    ''' The XML and web service interface switches that follow are independent keys, and both can be
    ''' saved as True together. Nothing in this class chooses between them.
    ''' </summary>
    Public Property CysaRiaXMLInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CysaRiaXMLInterfaceEnabled")

            Return _Registry.GetSettingDB("CysaRiaXMLInterfaceEnabled", "False", GlobalSettings.Database, True, False)

        End Get
        Set(ByVal Value As Boolean)

            _Registry.SaveSettingDB("CysaRiaXMLInterfaceEnabled", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")

        End Set
    End Property

    Public Property CysaRiaWSInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CysaRiaWSInterfaceEnabled")

            Return _Registry.GetSettingDB("CysaRiaWSInterfaceEnabled", "False", GlobalSettings.Database, True, False)

        End Get
        Set(ByVal Value As Boolean)

            _Registry.SaveSettingDB("CysaRiaWSInterfaceEnabled", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")

        End Set
    End Property

    ''' <summary>
    ''' Birthdate handling on booking and on reset are two separate keys. Each defaults to False and
    ''' reads as True only after its own setter has saved True.
    ''' </summary>
    Public Property PhonePINSetBirthdateOnBookin(Optional ByVal ControlName As String = "") As Boolean
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhonePINSetBirthdateOnBookin")

            Return _Registry.GetSettingDB("PhonePINSetBirthdateOnBookin", "False", GlobalSettings.Database, True, False)

        End Get
        Set(ByVal Value As Boolean)

            _Registry.SaveSettingDB("PhonePINSetBirthdateOnBookin", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")

        End Set
    End Property

    Public Property PhonePINSetBirthdateOnReset(Optional ByVal ControlName As String = "") As Boolean
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhonePINSetBirthdateOnReset")

            Return _Registry.GetSettingDB("PhonePINSetBirthdateOnReset", "False", GlobalSettings.Database, True, False)

        End Get
        Set(ByVal Value As Boolean)

            _Registry.SaveSettingDB("PhonePINSetBirthdateOnReset", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")

        End Set
    End Property

    ''' <summary>
    ''' This switch and the birthdate-on-reset switch above can both read True at the same time.
    ''' Nothing in these properties makes them exclusive.
    ''' </summary>
    Public Property PhonePINSetRandomOnReset(Optional ByVal ControlName As String = "") As Boolean
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhonePINSetRandomOnReset")

            Return _Registry.GetSettingDB("PhonePINSetRandomOnReset", "False", GlobalSettings.Database, True, False)

        End Get
        Set(ByVal Value As Boolean)

            _Registry.SaveSettingDB("PhonePINSetRandomOnReset", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")

        End Set
    End Property

    ''' <summary>
    ''' From this property on, both the getter and the setter pass False as the final registry
    ''' argument instead of True. The key is spelled "Cysaria", unlike the CysaRia keys above. It is
    ''' the saved name, so keep it as written.
    ''' </summary>
    Public Property CysariaWSEndpoint(Optional ByVal ControlName As String = "") As String
        Get

            ' The default is empty text, so an endpoint that has never been saved reads as an
            ' empty string rather than an address.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CysariaWSEndpoint")

            ' In the earlier run the getter's last argument was already False. For getters, what
            ' changes from here on is the argument before it, which is now False instead of True.
            Return _Registry.GetSettingDB("CysariaWSEndpoint", "", GlobalSettings.Database, False, False)

        End Get
        Set(ByVal Value As String)

            ' Value is passed on without a ToString call, so assigning Nothing does not throw in
            ' this setter. The Nothing goes straight to SaveSettingDB.
            _Registry.SaveSettingDB("CysariaWSEndpoint", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")

        End Set
    End Property

    Public Property HDIWSEndpoint(Optional ByVal ControlName As String = "") As String
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "HDIWSEndpoint")

            ' The address passed here is the default text for this key. A site that saves its own
            ' address through the setter replaces it for later reads.
            Return _Registry.GetSettingDB("HDIWSEndpoint", "https://landavel.example:8888/landavel.asmx", GlobalSettings.Database, False, False)

        End Get
        Set(ByVal Value As String)

            _Registry.SaveSettingDB("HDIWSEndpoint", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")

        End Set
    End Property

    Public Property LANVAVIOEndpoint(Optional ByVal ControlName As String = "") As String
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LANVAVIOEndpoint")

            ' The default text includes a query string, and the getter returns it exactly as
            ' written. Nothing here checks that a saved replacement is a well-formed address.
            Return _Registry.GetSettingDB("LANVAVIOEndpoint", "https://ws.pcsinmates.com/axis2/services/PCSKioskManagerWebService?wsdl", GlobalSettings.Database, False, False)

        End Get
        Set(ByVal Value As String)

            _Registry.SaveSettingDB("LANVAVIOEndpoint", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")

        End Set
    End Property

    ''' <summary>
    ''' The two PIN services keep their endpoints, sub IDs and enable switches under separate keys,
    ''' so configuring one leaves every setting of the other as it was.
    ''' </summary>
    Public Property DRABEVOPinServiceEndpoint(Optional ByVal ControlName As String = "") As String
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVOPinServiceEndpoint")

            Return _Registry.GetSettingDB("DRABEVOPinServiceEndpoint", "https://deposits.example/services/gtlserviceproxy.asmx", GlobalSettings.Database, False, False)

        End Get
        Set(ByVal Value As String)

            _Registry.SaveSettingDB("DRABEVOPinServiceEndpoint", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")

        End Set
    End Property

    Public Property GTLICMPinServiceEndpoint(Optional ByVal ControlName As String = "") As String
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GTLICMPinServiceEndpoint")

            Return _Registry.GetSettingDB("GTLICMPinServiceEndpoint", "https://deposits.example/services/gtlicmserviceproxy.asmx", GlobalSettings.Database, False, False)

        End Get
        Set(ByVal Value As String)

            _Registry.SaveSettingDB("GTLICMPinServiceEndpoint", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")

        End Set
    End Property

    Public Property GTLICMPinServiceUseSecurityPINs(Optional ByVal ControlName As String = "") As Boolean
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GTLICMPinServiceUseSecurityPINs")

            ' This is the only Boolean setting here whose default text is "True". It reads as on
            ' until a value is saved.
            Return _Registry.GetSettingDB("GTLICMPinServiceUseSecurityPINs", "True", GlobalSettings.Database, False, False)

        End Get
        Set(ByVal Value As Boolean)

            ' Once any value has been saved under this key, the True default no longer applies.
            ' Saving False makes later reads return False.
            _Registry.SaveSettingDB("GTLICMPinServiceUseSecurityPINs", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")

        End Set
    End Property

    Public Property GTLICMPinServicePINLength(Optional ByVal ControlName As String = "") As Integer
        Get

            ' Worked example: with nothing stored this reads 4. After the setter saves 6, it reads
            ' 6.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GTLICMPinServicePINLength")

            ' The default text "4" makes the PIN length 4 when nothing is stored. A stored value
            ' that is not a whole number fails the Integer conversion on return.
            Return _Registry.GetSettingDB("GTLICMPinServicePINLength", "4", GlobalSettings.Database, False, False)

        End Get
        Set(ByVal Value As Integer)

            ' The setter passes any Integer on unchanged, including 0 or a negative number.
            ' Nothing in this class limits the PIN length to a usable range.
            _Registry.SaveSettingDB("GTLICMPinServicePINLength", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")

        End Set
    End Property

    Public Property DRABEVOPinServiceSubID(Optional ByVal ControlName As String = "") As String
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVOPinServiceSubID")

            ' String settings need no conversion on return, so whatever text is stored is returned
            ' as it stands.
            Return _Registry.GetSettingDB("DRABEVOPinServiceSubID", "", GlobalSettings.Database, False, False)

        End Get
        Set(ByVal Value As String)

            ' Like the other string setters in this file, this passes the text unchanged. Leading
            ' or trailing spaces are saved and read back as part of the sub ID.
            _Registry.SaveSettingDB("DRABEVOPinServiceSubID", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")

        End Set
    End Property

    Public Property DRABEVOPinServiceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVOPinServiceEnabled")

            ' The enable switches for the two PIN services are separate keys that both default to
            ' False. Both can be saved as True, and this class does not prevent it.
            Return _Registry.GetSettingDB("DRABEVOPinServiceEnabled", "False", GlobalSettings.Database, False, False)

        End Get
        Set(ByVal Value As Boolean)

            _Registry.SaveSettingDB("DRABEVOPinServiceEnabled", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")

        End Set
    End Property

    Public Property GTLICMPinServiceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GTLICMPinServiceEnabled")

            Return _Registry.GetSettingDB("GTLICMPinServiceEnabled", "False", GlobalSettings.Database, False, False)

        End Get
        Set(ByVal Value As Boolean)

            _Registry.SaveSettingDB("GTLICMPinServiceEnabled", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")

        End Set
    End Property

    Public Property DRABEVOAddSecurityPins(Optional ByVal ControlName As String = "") As Boolean
        Get

            ' This security-PIN switch defaults to False, while the other service's security-PIN
            ' switch above defaults to True. An unconfigured site therefore reads them
            ' differently.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVOAddSecurityPins")

            Return _Registry.GetSettingDB("DRABEVOAddSecurityPins", "False", GlobalSettings.Database, False, False)

        End Get
        Set(ByVal Value As Boolean)

            _Registry.SaveSettingDB("DRABEVOAddSecurityPins", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")

        End Set
    End Property

    Public Property GTLICMSubID(Optional ByVal ControlName As String = "") As String
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GTLICMSubID")

            ' This sub ID and the other service's sub ID above are separate keys with the same
            ' empty default. Setting one leaves the other empty until it is saved too.
            Return _Registry.GetSettingDB("GTLICMSubID", "", GlobalSettings.Database, False, False)

        End Get
        Set(ByVal Value As String)

            _Registry.SaveSettingDB("GTLICMSubID", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")

        End Set
    End Property

    Public Property GTLICMUseICSEnforcerIDLength(Optional ByVal ControlName As String = "") As Boolean
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GTLICMUseICSEnforcerIDLength")

            ' A Boolean switch that reads as False until saved. The getter returns it through the
            ' same implicit conversion from the stored text as the other Boolean getters here.
            Return _Registry.GetSettingDB("GTLICMUseICSEnforcerIDLength", "False", GlobalSettings.Database, False, False)

        End Get
        Set(ByVal Value As Boolean)

            _Registry.SaveSettingDB("GTLICMUseICSEnforcerIDLength", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")

        End Set
    End Property

    Public Property GTLVACIEndpoint(Optional ByVal ControlName As String = "") As String
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GTLVACIEndpoint")

            ' The default ends in a "?WSDL" query, and that text is returned unchanged. Any
            ' address saved through the setter replaces it for later reads.
            Return _Registry.GetSettingDB("GTLVACIEndpoint", "https://iamp.example/iampwebservice/webiampservice.asmx?WSDL", GlobalSettings.Database, False, False)

        End Get
        Set(ByVal Value As String)

            _Registry.SaveSettingDB("GTLVACIEndpoint", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")

        End Set
    End Property

    Public Property SpillmanWSEndpoint(Optional ByVal ControlName As String = "") As String
        Get

            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SpillmanWSEndpoint")

            ' Unset, this reads as an empty string. Unlike the endpoints above that carry a
            ' default address, it has no fallback.
            Return _Registry.GetSettingDB("SpillmanWSEndpoint", "", GlobalSettings.Database, False, False)

        End Get
        Set(ByVal Value As String)

            _Registry.SaveSettingDB("SpillmanWSEndpoint", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")

        End Set
    End Property

    ''' <summary>
    ''' Read-only, so this class can read the address and record its control, but it cannot save the
    ''' address.
    ''' </summary>
    Public Property TelmateDebitWSEndpoint(Optional ByVal ControlName As String = "") As String
        Get

            ' The getter follows the same pattern as the rest of this run. It records the control
            ' and then reads with the default empty text and two False flags.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TelmateDebitWSEndpoint")

            Return _Registry.GetSettingDB("TelmateDebitWSEndpoint", "", GlobalSettings.Database, False, False)

        End Get
        Set(ByVal Value As String)
            ' This setter reaches the site, station, user and database through
            ' Globals.GlobalSettings, while the others use GlobalSettings directly. It also leaves
            ' the sixth argument empty and stops after the database, so that parameter and every
            ' later one take their declared defaults instead of the explicit values the other
            ' setters pass.
            _Registry.SaveSettingDB("TelmateDebitWSEndpoint", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID,, True, Globals.GlobalSettings.Database)
        End Set
    End Property

End Class
