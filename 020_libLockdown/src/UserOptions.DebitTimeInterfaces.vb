' Gives UserOptions a property for each debit-time and interface setting, and every property
' stores its value as a setting in the database. Each getter can first record a mapping from a
' caller's control name to the setting key in the shared ControlHash, so a caller that binds a
' control to a property can later find which key that control edits. The getter then reads through
' _Registry.GetSettingDB, passing the key and a default, and the result is converted to the
' property's Date, Boolean, Integer or String type on return. Each setter writes through
' _Registry.SaveSettingDB. Almost all setters stamp the write with the current site, station and
' user IDs from the global settings.
Imports System.Data.SqlClient
Imports libLockdown.Database

Partial Public Class UserOptions

#Region "Options"


    ''' <summary>
    ''' This is a Date setting, but its default is passed as text, so the Date result depends on the
    ''' implicit conversion applied to whatever GetSettingDB returns.
    ''' </summary>
    Public Property AlriVoLastSalesImport(Optional ControlName As String = "") As Date
        Get
            ' ControlName defaults to an empty string, and an empty name skips the ControlHash
            ' step. A plain read such as AlriVoLastSalesImport() therefore leaves the map
            ' unchanged.
            If ControlName.Length > 0 Then
                ' The value recorded for the control is the stored key, not the property name, and
                ' here the two differ. Renaming the key string would point the control and all
                ' reads and writes at a new key, and values already saved under the old key would
                ' no longer be found.
                ControlHash.Add(ControlName, "MidAmLastSaleImport")
            End If

            ' The True flag passed here is matched by the True that the setter passes after
            ' Database. Every property in this class passes the same flag to both of its calls, so
            ' a change to one call should be mirrored in the other.
            Return _Registry.GetSettingDB("MidAmLastSaleImport", "1/1/1990", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Date)
            ' The Date value is handed to SaveSettingDB unchanged, together with the site, station
            ' and user IDs of the current session.
            _Registry.SaveSettingDB("MidAmLastSaleImport", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Same default as AlriVoLastSalesImport. Both read "1/1/1990" as 1 January 1990 in
    ''' either date order.
    ''' </summary>
    Public Property UnionLastInventoryImport(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then
                ' Here the key in ControlHash is the same as the property name, unlike the key
                ' used by the previous property.
                ControlHash.Add(ControlName, "UnionLastInventoryImport")
            End If

            Return _Registry.GetSettingDB("UnionLastInventoryImport", "1/1/1990", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Date)
            ' A Date is passed to SaveSettingDB as it is. LastPhoneRosterSync is different,
            ' because it turns its Date into text before saving.
            _Registry.SaveSettingDB("UnionLastInventoryImport", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property EtsInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "EtsInterfaceEnabled")
            End If

            ' The default text "False" converts to Boolean False, so this interface reads as
            ' disabled when no value is stored. The other Boolean flags below use the same
            ' default.
            Return _Registry.GetSettingDB("EtsInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("EtsInterfaceEnabled", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CalbemexInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CalbemexInterfaceEnabled")
            End If

            ' This flag is stored under its own key, separate from the key that
            ' CalbemexDebitInterfaceEnabled uses. Each flag is therefore read and written
            ' independently of the other.
            Return _Registry.GetSettingDB("CalbemexInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CalbemexInterfaceEnabled", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property TelmateCSVBalanceExportEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TelmateCSVBalanceExportEnabled")
            End If

            ' The balance export and the products export each have their own key, so turning one
            ' of these flags on does not change the other.
            Return _Registry.GetSettingDB("TelmateCSVBalanceExportEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TelmateCSVBalanceExportEnabled", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property TelmateCSVProductsExportEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TelmateCSVProductsExportEnabled")
            End If

            Return _Registry.GetSettingDB("TelmateCSVProductsExportEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TelmateCSVProductsExportEnabled", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CalbemexDebitInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CalbemexDebitInterfaceEnabled")
            End If

            ' The getter reads only its own key and does not consult CalbemexInterfaceEnabled, so
            ' the two flags can be saved with different values.
            Return _Registry.GetSettingDB("CalbemexDebitInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CalbemexDebitInterfaceEnabled", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CalbemexSCPExportLocations(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CalbemexSCPExportLocations")
            End If

            ' Like the enable flags, this Boolean reads as False until a True is saved.
            Return _Registry.GetSettingDB("CalbemexSCPExportLocations", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CalbemexSCPExportLocations", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property RALSAVIADebitInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "RALSAVIADebitInterfaceEnabled")
            End If

            Return _Registry.GetSettingDB("RALSAVIADebitInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("RALSAVIADebitInterfaceEnabled", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property SyvedexDebitInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SyvedexDebitInterfaceEnabled")
            End If

            Return _Registry.GetSettingDB("SyvedexDebitInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SyvedexDebitInterfaceEnabled", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property TelmateDebitTimeTransfersEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "TelmateDebitTimeTransfersEnabled")
            End If

            Return _Registry.GetSettingDB("TelmateDebitTimeTransfersEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TelmateDebitTimeTransfersEnabled", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property TALSALIADebitInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ' Contains checks ControlHash for the control name before Add. Reading this
                ' property again for the same control therefore keeps the entry that control
                ' already has instead of adding another.
                If Not ControlHash.Contains(ControlName) Then
                    ControlHash.Add(ControlName, "TALSALIADebitInterfaceEnabled")
                End If
            End If

            Return _Registry.GetSettingDB("TALSALIADebitInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TALSALIADebitInterfaceEnabled", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property


    Public Property EdovoDebitInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "EdovoDebitInterfaceEnabled")
            End If

            ' This flag follows the same pattern as the other enable flags: the default is
            ' "False", and the Database flag is True on both the read and the write.
            Return _Registry.GetSettingDB("EdovoDebitInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("EdovoDebitInterfaceEnabled", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property EdovoDebitTimeProxyEndpoint(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "EdovoDebitTimeProxyEndpoint")
            End If

            ' The default is a full service address. Because the property returns a String, no
            ' conversion is applied, and callers receive that address whenever no other value is
            ' stored.
            Return _Registry.GetSettingDB("EdovoDebitTimeProxyEndpoint", "https://deposits.example/services/EdovoDebitTimeProxy.svc", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            ' The String is saved as given. Unlike the setter for CSGDebitWSProxyEndpoint, this
            ' one uses the overload that takes site, station and user IDs.
            _Registry.SaveSettingDB("EdovoDebitTimeProxyEndpoint", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property


    Public Property EdovoLastSyncedTransaction(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "EdovoLastSyncedTransaction")
            End If

            ' This is the only default in the class passed as the number 0 rather than as text.
            ' When nothing is stored, the Integer result therefore needs no string conversion.
            Return _Registry.GetSettingDB("EdovoLastSyncedTransaction", 0, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Integer)
            ' The setter stores whatever number it is given, without comparing it to the value
            ' already stored. Any rule that the number may only increase is left to the callers.
            _Registry.SaveSettingDB("EdovoLastSyncedTransaction", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property


    Public Property PhoneRosterSyncInterval(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ' Same Contains guard as TALSALIADebitInterfaceEnabled, so repeated reads for one
                ' control are allowed here.
                If Not ControlHash.Contains(ControlName) Then
                    ControlHash.Add(ControlName, "PhoneRosterSyncInterval")
                End If
            End If

            ' The default text "10" converts to the Integer 10 on return.
            Return _Registry.GetSettingDB("PhoneRosterSyncInterval", "10", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("PhoneRosterSyncInterval", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property LastPhoneRosterSync(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LastPhoneRosterSync")
            End If

            ' This read and the matching write both pass False in the slot where most properties
            ' pass True. With nothing stored, the default text "1/1/1900" becomes 1 January 1900.
            Return _Registry.GetSettingDB("LastPhoneRosterSync", "1/1/1900", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As Date)
            ' Value.ToString formats the Date using the current culture, and the getter converts
            ' the text back to a Date using the current culture. The stored text therefore
            ' round-trips only when the save and the read run under the same culture.
            _Registry.SaveSettingDB("LastPhoneRosterSync", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property CSGDebitInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CSGDebitInterfaceEnabled")
            End If

            ' This read follows the same pattern as the other enable flags: the default is
            ' "False", and the Database flag is True.
            Return _Registry.GetSettingDB("CSGDebitInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CSGDebitInterfaceEnabled", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CSGDebitInterfaceSyncResidentsEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CSGDebitInterfaceSyncResidentsEnabled")
            End If

            ' This flag is separate from CSGDebitInterfaceEnabled, and the getter does not check
            ' that flag. It can therefore read True while the main interface reads False.
            Return _Registry.GetSettingDB("CSGDebitInterfaceSyncResidentsEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CSGDebitInterfaceSyncResidentsEnabled", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CSGDebitWSProxyEndpoint(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CSGDebitWSProxyEndpoint")
            End If

            ' As with the other endpoint defaults, the address is returned as a String, so no
            ' conversion is applied.
            Return _Registry.GetSettingDB("CSGDebitWSProxyEndpoint", "https://deposits.example/services/CSGDebitTimeProxy.asmx", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' This setter uses a shorter SaveSettingDB overload that takes
            ' clDatabase.Registry.Priority.Site instead of the site, station and user IDs. Calling
            ' ToString on the String gives back the same text, but a Nothing value makes ToString
            ' throw before anything is saved.
            _Registry.SaveSettingDB("CSGDebitWSProxyEndpoint", Value.ToString, clDatabase.Registry.Priority.Site, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property HomeWAVDebitTimeTransfersEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "HomeWAVDebitTimeTransfersEnabled")
            End If

            ' This is a Boolean flag with the "False" default, and it is stored independently of
            ' the endpoint setting that follows it.
            Return _Registry.GetSettingDB("HomeWAVDebitTimeTransfersEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("HomeWAVDebitTimeTransfersEnabled", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property HomeWAVDebitWSProxyEndpoint(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "HomeWAVDebitWSProxyEndpoint")
            End If

            ' Unlike the other endpoint properties, this one passes False on the read, and the
            ' setter passes False to match.
            Return _Registry.GetSettingDB("HomeWAVDebitWSProxyEndpoint", "https://deposits.example/services/HomeWAVDebitTimeProxy.asmx", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            ' The String is saved with the site, station and user IDs, and the False flag matches
            ' the one used by the getter.
            _Registry.SaveSettingDB("HomeWAVDebitWSProxyEndpoint", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property CTIDebitInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CTIDebitInterfaceEnabled")
            End If

            ' This is an enable flag with the "False" default, and its Database flag is True on
            ' both calls.
            Return _Registry.GetSettingDB("CTIDebitInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CTIDebitInterfaceEnabled", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CTIPhoneServiceEndpoint(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CTIPhoneServiceEndpoint")
            End If

            ' Like the previous endpoint property, this read passes False, and the setter passes
            ' False to match.
            Return _Registry.GetSettingDB("CTIPhoneServiceEndpoint", "https://rpc.customteleconnect.com/soap/ccn?wsdl", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            ' The String value is saved unchanged, and the False flag matches the one used by the
            ' getter.
            _Registry.SaveSettingDB("CTIPhoneServiceEndpoint", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    Public Property ZuercherWSInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ZuercherWSInterfaceEnabled")
            End If

            ' The default "False" converts to Boolean False when nothing is stored.
            Return _Registry.GetSettingDB("ZuercherWSInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ZuercherWSInterfaceEnabled", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property LANVAVIODebitInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LANVAVIODebitInterfaceEnabled")
            End If

            ' The ID setting that follows is stored under a separate key, so this flag and that ID
            ' are read and saved independently.
            Return _Registry.GetSettingDB("LANVAVIODebitInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("LANVAVIODebitInterfaceEnabled", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property LANVAVIODebitInterfaceSystemID(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LANVAVIODebitInterfaceSystemID")
            End If

            ' The default is an empty string, and a String needs no conversion, so callers see an
            ' empty result whenever no value has been saved.
            Return _Registry.GetSettingDB("LANVAVIODebitInterfaceSystemID", "", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' An empty String is saved as given and reads back empty, the same result as when
            ' nothing has been stored.
            _Registry.SaveSettingDB("LANVAVIODebitInterfaceSystemID", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property GTLVACIDebitInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "GTLVACIDebitInterfaceEnabled")
            End If

            ' This enable flag is read on its own, and it does not gate the padding flag or the
            ' site number that follow.
            Return _Registry.GetSettingDB("GTLVACIDebitInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("GTLVACIDebitInterfaceEnabled", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property GTLVACIResidentIDPaddingEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "GTLVACIResidentIDPaddingEnabled")
            End If

            ' This is a separate Boolean key with the "False" default, so padding reads as off
            ' until a True is saved.
            Return _Registry.GetSettingDB("GTLVACIResidentIDPaddingEnabled", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("GTLVACIResidentIDPaddingEnabled", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' The default "0" converts to
    ''' the Integer 0 on return.
    ''' </summary>
    Public Property GTLVACIDebitInterfaceSiteNumber(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "GTLVACIDebitInterfaceSiteNumber")
            End If

            ' This is an Integer setting whose default is passed as text and converted on return.
            Return _Registry.GetSettingDB("GTLVACIDebitInterfaceSiteNumber", "0", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As Integer)

            ' The Integer is passed to SaveSettingDB as it is. This setter refers to
            ' GlobalSettings without the Globals qualifier that the other setters use, but it
            ' passes the same three IDs and the same True flags.
            _Registry.SaveSettingDB("GTLVACIDebitInterfaceSiteNumber", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")

        End Set
    End Property


#End Region

End Class
