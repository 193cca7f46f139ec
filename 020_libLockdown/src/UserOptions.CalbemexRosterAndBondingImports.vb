' Exposes facility settings for phone, roster export, bonding import and related interfaces as
' parameterized properties on UserOptions, each reading or writing one named key in the registry
' store under GlobalSettings.Database, most through the _Registry field. Each getter can first
' record a UI control name against its key in the shared ControlHash, so a form that passes its
' control names builds a control-to-key map as it reads them. Setters write either with the
' current site, station and user IDs or at one fixed Priority. InvoiceLogoPath also copies its
' image into SharedDocument, using the same priority lookup that InvoiceLogoPathPriority exposes,
' and System.IO supplies the File.Exists check it needs.
Imports System.IO

Partial Public Class UserOptions


    ''' <summary>
    ''' Every property here takes the optional control name as an index, but only the getter uses
    ''' it; the setter ignores it, so assigning through a named index writes the same key as
    ''' assigning without one.
    ''' </summary>
    Public Property LegacyInmatePhonesEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' ControlName must not be Nothing, since Length is read on it, and an empty name skips
            ' registration. A second call with the same name throws, because Hashtable.Add rejects
            ' a key already present.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LegacyInmatePhonesEnabled")
            ' The getter passes only the key, a text default and the database, with no site,
            ' station or user ID, while the setter passes all three; resolving which stored value
            ' applies is left to GetSettingDB.
            Return _Registry.GetSettingDB("LegacyInmatePhonesEnabled", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            ' The Boolean itself is passed here, while several sibling setters pass
            ' Value.ToString; both forms go out with the current site, station and user IDs and
            ' the same two True flags.
            _Registry.SaveSettingDB("LegacyInmatePhonesEnabled", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
    Public Property PhoneInterfaceServiceEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneInterfaceServiceEndpoint")
            Return _Registry.GetSettingDB("PhoneInterfaceServiceEndpoint", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            ' No ToString call here, so a Nothing Value reaches SaveSettingDB as it is, while the
            ' String setters that call Value.ToString throw on Nothing before saving.
            _Registry.SaveSettingDB("PhoneInterfaceServiceEndpoint", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
    Public Property MovePhoneTimeFees(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "MovePhoneTimeFees")
            ' Reads in the plain form, although the setter saves at Facility priority, so the read
            ' and the write do not name the same level explicitly.
            Return _Registry.GetSettingDB("MovePhoneTimeFees", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            ' Saved at Facility priority only, unlike the site, station and user form most setters
            ' here use. The same holds for the other setters passing Priority.Facility.
            _Registry.SaveSettingDB("MovePhoneTimeFees", Value.ToString, clDatabase.Registry.Priority.Facility, GlobalSettings.Database)
        End Set
    End Property
    Public Property ACHPhoneFeesFund(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ACHPhoneFeesFund")
            ' The fund default is the text 0, while the setter writes the Integer itself rather
            ' than its text.
            Return _Registry.GetSettingDB("ACHPhoneFeesFund", "0", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Integer)
            ' Saved in the full site, station and user form, unlike MovePhoneTimeFees just above,
            ' which writes at Facility priority.
            _Registry.SaveSettingDB("ACHPhoneFeesFund", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
    Public Property LegacyLANDAVELStripLeadingZeroes(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LegacyLANDAVELStripLeadingZeroes")
            Return _Registry.GetSettingDB("LegacyLANDAVELStripLeadingZeroes", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            ' Value.ToString gives True or False, the same spelling as the getter's False default,
            ' so stored and default text take one form.
            _Registry.SaveSettingDB("LegacyLANDAVELStripLeadingZeroes", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
    Public Property RALSAVIAInterfacePINImportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "RALSAVIAInterfacePINImportEnabled")
            Return _Registry.GetSettingDB("RALSAVIAInterfacePINImportEnabled", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("RALSAVIAInterfacePINImportEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
    Public Property UseSiteAddressOnDebitReleases(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' Unlike the other getters, this one checks ContainsKey first, so repeat calls with
            ' the same control name do not throw and the first mapping stays.
            If ControlName.Length > 0 AndAlso Not ControlHash.ContainsKey(ControlName) Then ControlHash.Add(ControlName, "UseSiteAddressOnDebitReleases")
            Return _Registry.GetSettingDB("UseSiteAddressOnDebitReleases", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            ' The ContainsKey guard lives only in the getter, since the setter never touches
            ' ControlHash; the Boolean is passed without ToString.
            _Registry.SaveSettingDB("UseSiteAddressOnDebitReleases", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
    Public Property WingsInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WingsInterfaceEnabled")
            Return _Registry.GetSettingDB("WingsInterfaceEnabled", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("WingsInterfaceEnabled", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
    Public Property TagRemittanceCutOffDate(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TagRemittanceCutOffDate")
            ' This property goes through Registry, not the _Registry field the other members of
            ' this class use.
            Return GlobalSettings.Registry.GetSettingDB("TagRemittanceCutOffDate", "1/1/1900", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Date)
            ' Stored as text from Date.ToString, which follows the current culture's date format.
            GlobalSettings.Registry.SaveSettingDB("TagRemittanceCutOffDate", Value.ToString, clDatabase.Registry.Priority.Facility, GlobalSettings.Database)
        End Set
    End Property
    Public Property WingsCloseAccountsEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WingsCloseAccountsEnabled")
            ' Read on its own; nothing in this class ties it to WingsInterfaceEnabled, so each
            ' flag must be checked separately where both matter.
            Return _Registry.GetSettingDB("WingsCloseAccountsEnabled", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("WingsCloseAccountsEnabled", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
    Public Property CalbemexRosterLastExport(Optional ByVal ControlName As String = "") As Date
        Get
            ' Registers and reads the key LastCalbemexRosterExport, which orders its words
            ' differently from the property name. Search for this key when tracing the setting.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastCalbemexRosterExport")
            ' This getter passes a trailing False after the database, as do
            ' EnableFundCollectionThresholdOverride, the two LANDAVEL closing flags, PartnerCode
            ' and AutomaticInventoryAdjustImportError; the other getters here omit it. Its default
            ' is a date given as text.
            Return _Registry.GetSettingDB("LastCalbemexRosterExport", "#7/1/2008 1:00:00 AM#", GlobalSettings.Database, False)
        End Get
        Set(ByVal Value As Date)
            ' The key must match the getter's LastCalbemexRosterExport exactly; the Date itself is
            ' written, while TagRemittanceCutOffDate stores Value.ToString at Facility priority.
            _Registry.SaveSettingDB("LastCalbemexRosterExport", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
    Public Property CalbemexRosterExportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CalbemexRosterExportEnabled")
            ' Stored separately from the folder and append options below; reading this flag does
            ' not touch those keys.
            Return _Registry.GetSettingDB("CalbemexRosterExportEnabled", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CalbemexRosterExportEnabled", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
    Public Property CalbemexRosterExportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CalbemexRosterExportFolder")
            ' The folder text is returned as stored; nothing here checks that it exists, unlike
            ' InvoiceLogoPath, which tests File.Exists before copying.
            Return _Registry.GetSettingDB("CalbemexRosterExportFolder", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("CalbemexRosterExportFolder", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
    Public Property CalbemexRosterExportAppendPhoneOrderID(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CalbemexRosterExportAppendPhoneOrderID")
            ' Read in the plain form, while the setter writes at Facility priority, as for the
            ' next append option.
            Return _Registry.GetSettingDB("CalbemexRosterExportAppendPhoneOrderID", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CalbemexRosterExportAppendPhoneOrderID", Value.ToString, clDatabase.Registry.Priority.Facility, GlobalSettings.Database)
        End Set
    End Property
    Public Property CalbemexRosterExportAppendLocations(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CalbemexRosterExportAppendLocations")
            Return _Registry.GetSettingDB("CalbemexRosterExportAppendLocations", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CalbemexRosterExportAppendLocations", Value.ToString, clDatabase.Registry.Priority.Facility, GlobalSettings.Database)
        End Set
    End Property
    Public Property CalbemexRosterExportFirstCallFree(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CalbemexRosterExportFirstCallFree")
            ' Kept as text with a default of N, unlike the Boolean export flags around it.
            Return _Registry.GetSettingDB("CalbemexRosterExportFirstCallFree", "N", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            ' ToString on a String returns the same text but still throws when Value is Nothing,
            ' and no check limits the stored text to N or any other value.
            _Registry.SaveSettingDB("CalbemexRosterExportFirstCallFree", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
    Public Property SolnotraLANDAVELCloseAccountsEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SolnotraLANDAVELCloseAccountsEnabled")
            Return _Registry.GetSettingDB("SolnotraLANDAVELCloseAccountsEnabled", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SolnotraLANDAVELCloseAccountsEnabled", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
    Public Property SolnotraLANDAVELCloseZeroBalance(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SolnotraLANDAVELCloseZeroBalance")
            ' Close-zero-balance is its own key with a False default, independent of
            ' SolnotraLANDAVELCloseAccountsEnabled above.
            Return _Registry.GetSettingDB("SolnotraLANDAVELCloseZeroBalance", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SolnotraLANDAVELCloseZeroBalance", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    Public Property EnableFundCollectionThresholdOverride(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableFundCollectionThresholdOverride")
            ' Both this getter and its setter pass a trailing False, where the Facility setters of
            ' MovePhoneTimeFees, TagRemittanceCutOffDate and the two roster append options do not;
            ' the LANDAVEL closing flags follow this form.
            Return _Registry.GetSettingDB("EnableFundCollectionThresholdOverride", "False", GlobalSettings.Database, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("EnableFundCollectionThresholdOverride", Value.ToString, clDatabase.Registry.Priority.Facility, GlobalSettings.Database, False)
        End Set
    End Property

    Public Property ZalnoriaBondingInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ZalnoriaBondingInterfaceEnabled")
            Return _Registry.GetSettingDB("ZalnoriaBondingInterfaceEnabled", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            ' The Boolean is written as True or False text, like the Fenmenix flag below; each
            ' interface keeps its own enabled flag and import folder key.
            _Registry.SaveSettingDB("ZalnoriaBondingInterfaceEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    Public Property ZalnoriaBondingImportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ZalnoriaBondingImportFolder")
            ' Empty by default; the folder is saved as given, with no existence check and no
            ' handling of a trailing separator.
            Return _Registry.GetSettingDB("ZalnoriaBondingImportFolder", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("ZalnoriaBondingImportFolder", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    Public Property FenmenixBondingInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "FenmenixBondingInterfaceEnabled")
            ' Same shape as the Zalnoria pair above: a False text default, with the folder kept
            ' under its own key.
            Return _Registry.GetSettingDB("FenmenixBondingInterfaceEnabled", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("FenmenixBondingInterfaceEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    Public Property FenmenixBondingImportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "FenmenixBondingImportFolder")
            Return _Registry.GetSettingDB("FenmenixBondingImportFolder", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("FenmenixBondingImportFolder", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Enables closing accounts for the LANDAVEL facility.  Defaults to false so things are tested out before turned on.
    ''' </summary>
    Public Property LANDAVELEnableClosingAccounts(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LANDAVELEnableClosingAccounts")
            Return _Registry.GetSettingDB("LANDAVELEnableClosingAccounts", "False", GlobalSettings.Database, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("LANDAVELEnableClosingAccounts", Value.ToString, clDatabase.Registry.Priority.Facility, GlobalSettings.Database, False)
        End Set
    End Property

    ''' <summary>
    ''' Enables closing accounts for the LANDAVEL facility with funds left.   Defaults to false so it is enabled manually.
    ''' </summary>
    Public Property LANDAVELEnableClosingAccountsWithFunds(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LANDAVELEnableClosingAccountsWithFunds")
            ' Nothing here makes this flag depend on LANDAVELEnableClosingAccounts; each key is
            ' read and written on its own, so both must be checked where the funds case requires
            ' closing to be on.
            Return _Registry.GetSettingDB("LANDAVELEnableClosingAccountsWithFunds", "False", GlobalSettings.Database, False)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("LANDAVELEnableClosingAccountsWithFunds", Value.ToString, clDatabase.Registry.Priority.Facility, GlobalSettings.Database, False)
        End Set
    End Property

    Public Property DefaultOnsiteOrderIOFormat(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DefaultOnsiteOrderIOFormat")
            ' ToString("D") gives the enum's underlying integer as text, so the default is a
            ' number, not the member name.
            Return _Registry.GetSettingDB("DefaultOnsiteOrderIOFormat", TFOrderIO.OrderFormatEnum.TFFormatV12.ToString("D"), GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            ' Any text is accepted; nothing checks that it is the number of an OrderFormatEnum
            ' member, so a stray value reaches callers unchanged.
            _Registry.SaveSettingDB("DefaultOnsiteOrderIOFormat", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    Public Property PartnerSupportEmail(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PartnerSupportEmail")
            Return _Registry.GetSettingDB("PartnerSupportEmail", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            ' Stored as given, with no check on the address format.
            _Registry.SaveSettingDB("PartnerSupportEmail", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Reports the priority level at which InvoiceLogoPath is currently set. The InvoiceLogoPath
    ''' setter does the same lookup to choose where the shared copy goes.
    ''' </summary>
    Public Function InvoiceLogoPathPriority() As clDatabase.Registry.Priority
        ' Takes no control name, so unlike the properties it never adds to ControlHash, and it
        ' calls GetSettingPriorityDB on each call.
        Return _Registry.GetSettingPriorityDB("InvoiceLogoPath", GlobalSettings.Database)
    End Function

    Public Property InvoiceLogoPath(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "InvoiceLogoPath")
            ' Returns the stored path only; the copy into SharedDocument is made by the setter,
            ' not here.
            Return _Registry.GetSettingDB("InvoiceLogoPath", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            ' If this is set system-wide, then use the Facility level for the SharedDocument
            If Not String.IsNullOrWhiteSpace(Value) AndAlso File.Exists(Value) AndAlso Not GlobalSettings.StationConfig.AllowSharedFolders Then
                ' The image is copied to the shared document store only when the path is
                ' non-blank, the file exists and shared folders are off. The priority is read
                ' before the save below, so it is the level of the value being replaced, not of
                ' the new one.
                Dim RegistryPriority As clDatabase.Registry.Priority = _Registry.GetSettingPriorityDB("InvoiceLogoPath", GlobalSettings.Database)
                ' System level maps to Facility and every other level is kept as it is. For
                ' example, System gives Facility and Station stays Station.
                RegistryPriority = If(RegistryPriority = clDatabase.Registry.Priority.Global, clDatabase.Registry.Priority.Facility, RegistryPriority)
                ' Update runs before the save below, so if it throws, the new path is not saved
                ' and the earlier value stays in the registry.
                SharedDocument.Update(Value, SharedDocument.GenericTemplateFileNames.InvoiceLogoImage, SharedDocument.FileTypes.GenericTemplate, RegistryPriority)
            End If
            ' This runs whether or not the copy above happened, so a blank or missing path is
            ' still saved. Value must not be Nothing, since ToString is called on it.
            _Registry.SaveSettingDB("InvoiceLogoPath", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    Public Property PartnerCode(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PartnerCode")
            ' Read with the same trailing False as the roster export date getter, but saved in the
            ' full site, station and user form.
            Return _Registry.GetSettingDB("PartnerCode", "", GlobalSettings.Database, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("PartnerCode", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    Public Property AutomaticInventoryAdjustImportError(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "AutomaticInventoryAdjustImportError")
            ' Holds error text as a setting, empty by default; like PartnerCode it is read with a
            ' trailing False and saved in the full form.
            Return _Registry.GetSettingDB("AutomaticInventoryAdjustImportError", "", GlobalSettings.Database, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("AutomaticInventoryAdjustImportError", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    Public Property Tac10Server(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Tac10Server")
            ' The server name is kept as plain text with an empty default and saved in the full
            ' site, station and user form.
            Return _Registry.GetSettingDB("Tac10Server", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("Tac10Server", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property


End Class
