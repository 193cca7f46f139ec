' Exposes a block of user options as properties, each backed by one named database setting read
' and written through _Registry. On a read, a non-empty ControlName is first recorded in
' ControlHash against the setting key, then the stored text is fetched with a default and
' converted with CBool, CLng, CInt or CDbl. Each setter turns the value back into text and saves
' it together with the current site, station and user IDs from Globals.GlobalSettings. The two
' check memo setters instead pass clDatabase.Registry.Priority.User. Folder settings for exports,
' ACE and photos go through GetPathRegistrySetting and SavePathRegistrySetting with the station's
' site folder as the default. Because every value round-trips as text, the string a setter writes
' must be one the matching getter can convert back.
Option Strict On
Option Explicit On

Imports System.Data.SqlClient
Imports System.Management
Imports CspInterface
Imports libLockdown.DataBase
Imports libLockdown.Database.Lockdown

Partial Public Class UserOptions


    ''' <summary>
    ''' The Boolean VendEnabledUsesMarkon flag. ControlName matters only on reads, where it links a
    ''' UI control to the setting key; the setter ignores it.
    ''' </summary>
    Public Property VendEnabledUsesMarkon(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' A non-empty ControlName is added to ControlHash as the key, with the setting name as
            ' the value. An empty name skips the registration, so internal callers pass "". This
            ' getter calls Add each time it runs with a name and does not check Contains first.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "VendEnabledUsesMarkon")
            ' The default CStr(False) is the text "False", so an absent setting reads as False.
            ' The fourth argument is False here, as in VendEnabledUsesMarkup,
            ' BinLocationsInvCountSheetExt and FirstCyrelorZipTransID. The other getters that call
            ' GetSettingDB pass True.
            Return CBool(_Registry.GetSettingDB("VendEnabledUsesMarkon", CStr(False), Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Boolean)
            ' CStr on a Boolean gives "True" or "False", which CBool in the getter parses back
            ' unchanged.
            _Registry.SaveSettingDB("VendEnabledUsesMarkon", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Same pattern and default as VendEnabledUsesMarkon, under its own key.
    ''' </summary>
    Public Property VendEnabledUsesMarkup(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "VendEnabledUsesMarkup")
            Return CBool(_Registry.GetSettingDB("VendEnabledUsesMarkup", CStr(False), Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("VendEnabledUsesMarkup", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Another Boolean flag that defaults to False and uses the same GetSettingDB arguments as the
    ''' two vend flags above.
    ''' </summary>
    Public Property BinLocationsInvCountSheetExt(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BinLocationsInvCountSheetExt")
            Return CBool(_Registry.GetSettingDB("BinLocationsInvCountSheetExt", CStr(False), Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("BinLocationsInvCountSheetExt", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    'LBCSS-1431
    Public Property NewWorldMSDBondingImportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "NewWorldMSDBondingImportFolder")
            ' The default is an empty string, so an unset folder comes back as "" rather than
            ' Nothing.
            Return _Registry.GetSettingDB("NewWorldMSDBondingImportFolder", "", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("NewWorldMSDBondingImportFolder", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Stored as text and read back through CLng. A saved 1500 is written as "1500" and returns
    ''' 1500, and an unset key returns 0 from the CStr(0) default.
    ''' </summary>
    Public Property NewWorldMSDUrinalysisFundID(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "NewWorldMSDUrinalysisFundID")
            ' If the stored text is not numeric, CLng raises InvalidCastException and the read
            ' fails instead of returning the default.
            Return CLng(_Registry.GetSettingDB("NewWorldMSDUrinalysisFundID", CStr(0), Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Long)
            _Registry.SaveSettingDB("NewWorldMSDUrinalysisFundID", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Same Long round trip as NewWorldMSDUrinalysisFundID. An unset amount reads as 0.
    ''' </summary>
    Public Property NewWorldMSDUrinalysisFeeAmount(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "NewWorldMSDUrinalysisFeeAmount")
            Return CLng(_Registry.GetSettingDB("NewWorldMSDUrinalysisFeeAmount", CStr(0), Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Long)
            _Registry.SaveSettingDB("NewWorldMSDUrinalysisFeeAmount", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' A Long fund id, stored and defaulted like the other NewWorldMSD ids.
    ''' </summary>
    Public Property NewWorldMSDIDCardFeeFundID(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "NewWorldMSDIDCardFeeFundID")
            Return CLng(_Registry.GetSettingDB("NewWorldMSDIDCardFeeFundID", CStr(0), Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Long)
            _Registry.SaveSettingDB("NewWorldMSDIDCardFeeFundID", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' A Long amount under its own key. The setter writes CStr(Value), for example 250 as "250".
    ''' </summary>
    Public Property NewWorldMSDIDCardFeeAmount(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "NewWorldMSDIDCardFeeAmount")
            Return CLng(_Registry.GetSettingDB("NewWorldMSDIDCardFeeAmount", CStr(0), Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Long)
            _Registry.SaveSettingDB("NewWorldMSDIDCardFeeAmount", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property TrinityCreditImportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TrinityCreditImportFolder")
            ' This default is a fixed absolute path, not one built from the site folder or the
            ' import folder.
            Return _Registry.GetSettingDB("TrinityCreditImportFolder", "D:\InterfaceFiles\TrinityCredits", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("TrinityCreditImportFolder", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The getter passes ControlName straight to GetPathRegistrySetting and adds nothing to
    ''' ControlHash itself. The station's SiteFolder is the default.
    ''' </summary>
    Public Property DRABEVOExportFolder(Optional ByVal ControlName As String = "") As String
        Get
            Return GetPathRegistrySetting(ControlName, "DRABEVOExportFolder", Globals.GlobalSettings.StationConfig.SiteFolder)
        End Get
        Set(ByVal Value As String)
            ' Every path setter in this file passes the same two True arguments to
            ' SavePathRegistrySetting.
            SavePathRegistrySetting("DRABEVOExportFolder", Value, True, True)
        End Set
    End Property

    Public Property CalrevelMediaSalesExportFolder(Optional ByVal ControlName As String = "") As String
        Get
            ' Same path-helper pattern as DRABEVOExportFolder, defaulting to the site folder.
            Return GetPathRegistrySetting(ControlName, "CalrevelMediaSalesExportFolder", Globals.GlobalSettings.StationConfig.SiteFolder)
        End Get
        Set(ByVal Value As String)
            SavePathRegistrySetting("CalrevelMediaSalesExportFolder", Value, True, True)
        End Set
    End Property

    Public Property SmartCopBondingImportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SmartCopBondingImportFolder")
            ' The default is built from ImportFolder("") plus "Bonding". An import folder of
            ' D:\Imports gives D:\Imports\Bonding. That argument is evaluated on every read, even
            ' when a value is stored, and the "" argument keeps ImportFolder from registering a
            ' control.
            Return _Registry.GetSettingDB("SmartCopBondingImportFolder", IO.Path.Combine(Globals.GlobalSettings.UserOptions.ImportFolder(""), "Bonding"), Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("SmartCopBondingImportFolder", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property BluHorseBondingImportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BluHorseBondingImportFolder")
            ' Unlike the SmartCop folder above, this one has no derived default and reads as ""
            ' until set.
            Return _Registry.GetSettingDB("BluHorseBondingImportFolder", "", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("BluHorseBondingImportFolder", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property ACEExportPath(Optional ByVal ControlName As String = "") As String
        Get
            ' The export path and the import folder below both default to the same site folder, so
            ' they coincide until one is changed.
            Return GetPathRegistrySetting(ControlName, "ACEExportPath", Globals.GlobalSettings.StationConfig.SiteFolder)
        End Get

        Set(ByVal Value As String)
            SavePathRegistrySetting("ACEExportPath", Value, True, True)
        End Set
    End Property

    Public Property ACEImportFolder(Optional ByVal ControlName As String = "") As String
        Get
            ' Routed through the path helper like ACEExportPath.
            Return GetPathRegistrySetting(ControlName, "ACEImportFolder", Globals.GlobalSettings.StationConfig.SiteFolder)
        End Get
        Set(ByVal Value As String)
            SavePathRegistrySetting("ACEImportFolder", Value, True, True)
        End Set
    End Property

    'LBCSS-1392
    Public Property PrimaryResidentRestriction(Optional ByVal ControlName As String = "") As Integer
        Get
            ' Checking Contains first means repeated reads with the same ControlName register the
            ' mapping only once. The other getters in this file call Add without that check.
            If ControlName.Length > 0 AndAlso ControlHash.Contains(ControlName) = False Then
                ' The key comes from PrimaryResidentRestrictionName instead of a literal, so the
                ' ControlHash entry, the read and the write all use one name.
                ControlHash.Add(ControlName, PrimaryResidentRestrictionName)

            End If
            ' Read as an Integer with a default of "0". Stored text such as "2" converts to 2
            ' through CInt.
            Return CInt(_Registry.GetSettingDB(PrimaryResidentRestrictionName, CStr(0), Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB(PrimaryResidentRestrictionName, CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PhotoFolder(Optional ByVal ControlName As String = "") As String
        Get
            ' The default joins SiteFolder and "\Photos" by plain concatenation, not Path.Combine.
            ' A site folder of C:\Site gives C:\Site\Photos.
            Return GetPathRegistrySetting(ControlName, "PhotoFolder", Globals.GlobalSettings.StationConfig.SiteFolder & "\Photos")
        End Get
        Set(ByVal Value As String)
            SavePathRegistrySetting("PhotoFolder", Value, True, True)
        End Set
    End Property

    'LBCSS-1340
    Public Property JailTrackerFeeComment(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JailTrackerFeeComment")
            ' Free text with an empty default. The stored string is returned as is, with no
            ' conversion.
            Return _Registry.GetSettingDB("JailTrackerFeeComment", "", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("JailTrackerFeeComment", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CyrelorImportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CyrelorImportFolder")
            ' An empty default, like the other import folders that have no derived path.
            Return _Registry.GetSettingDB("CyrelorImportFolder", "", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("CyrelorImportFolder", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property FirstCyrelorZipTransID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "FirstCyrelorZipTransID")
            ' The fourth argument is False here, unlike the other Integer and Long getters in this
            ' file. An unset value reads as 0.
            Return CInt(_Registry.GetSettingDB("FirstCyrelorZipTransID", CStr(0), Globals.GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("FirstCyrelorZipTransID", CStr(Value), Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CommissionRatePercent(Optional ByVal ControlName As String = "") As Double
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CommissionRatePercent")
            ' CDbl parses with the current culture, and the setter's value.ToString formats with
            ' it too. Under a dot-decimal culture, 2.5 is saved as "2.5" and read back as 2.5.
            Return CDbl(_Registry.GetSettingDB("CommissionRatePercent", CStr(0R), Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal value As Double)
            _Registry.SaveSettingDB("CommissionRatePercent", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CheckMemoHeight(Optional ByVal ControlName As String = "") As Double
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CheckMemoHeight")
            ' Under a dot-decimal culture the default text "0.625" converts to 0.625 when nothing
            ' is stored.
            Return CDbl(_Registry.GetSettingDB("CheckMemoHeight", "0.625", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal value As Double)
            ' Uses the SaveSettingDB overload that takes clDatabase.Registry.Priority.User instead
            ' of explicit site, station and user IDs.
            _Registry.SaveSettingDB("CheckMemoHeight", value.ToString, clDatabase.Registry.Priority.User, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CheckMemoCanGrow(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CheckMemoCanGrow")
            ' Defaults to "True", so unlike the flags around it this one is on until it is saved
            ' as False.
            Return CBool(_Registry.GetSettingDB("CheckMemoCanGrow", "True", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            ' Saved with the same Priority.User overload as CheckMemoHeight. CStr gives "True" or
            ' "False" for the getter's CBool.
            _Registry.SaveSettingDB("CheckMemoCanGrow", CStr(Value), clDatabase.Registry.Priority.User, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    '.50 Phone Interface
    Public Property PhoneInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneInterfaceEnabled")
            ' Defaults to "False". It is given as a literal string, where the earlier flags use
            ' CStr(False).
            Return CBool(_Registry.GetSettingDB("PhoneInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            ' Boolean.ToString yields "True" or "False", the same text CStr produces, so the
            ' getter reads it back unchanged.
            _Registry.SaveSettingDB("PhoneInterfaceEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PhoneSiteCode(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneSiteCode")
            ' The default "0" is returned as a string, not converted, so callers receive the text
            ' "0" when nothing is set.
            Return _Registry.GetSettingDB("PhoneSiteCode", "0", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' ToString on a String returns the same string. A Nothing value raises
            ' NullReferenceException before SaveSettingDB is reached.
            _Registry.SaveSettingDB("PhoneSiteCode", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PhoneServerAddress(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneServerAddress")
            ' An empty default, so an unset server address reads as "".
            Return _Registry.GetSettingDB("PhoneServerAddress", "", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("PhoneServerAddress", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PhoneServerPort(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneServerPort")
            ' The default text "8080" converts through CInt to 8080. Non-numeric text, or a number
            ' outside the Integer range, makes CInt throw.
            Return CInt(_Registry.GetSettingDB("PhoneServerPort", "8080", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            ' Integer.ToString writes plain digits, for example 5060 as "5060", which CInt parses
            ' back.
            _Registry.SaveSettingDB("PhoneServerPort", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PhoneSipTransferEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneSipTransferEnabled")
            ' Defaults to "False" like the other phone flags.
            Return CBool(_Registry.GetSettingDB("PhoneSipTransferEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PhoneSipTransferEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PhoneSipTransferToUser(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneSipTransferToUser")
            ' String.Empty default, so an unset transfer user reads as "".
            Return _Registry.GetSettingDB("PhoneSipTransferToUser", String.Empty, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            ' As with the other string setters here, a Nothing value fails at ToString before
            ' anything is saved.
            _Registry.SaveSettingDB("PhoneSipTransferToUser", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PhoneSipTransferToHost(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneSipTransferToHost")
            ' String.Empty default like PhoneSipTransferToUser.
            Return _Registry.GetSettingDB("PhoneSipTransferToHost", String.Empty, Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("PhoneSipTransferToHost", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PhoneBasicInformationEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneBasicInformationEnabled")
            ' Another phone flag defaulting to "False" and saved with the site, station and user
            ' IDs.
            Return CBool(_Registry.GetSettingDB("PhoneBasicInformationEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PhoneBasicInformationEnabled", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property PhoneIncludeHoldReasons(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PhoneIncludeHoldReasons")
            ' Off by default through the "False" text.
            Return CBool(_Registry.GetSettingDB("PhoneIncludeHoldReasons", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PhoneIncludeHoldReasons", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    'BI- Phone System
    Public Property EnableFreePhoneTimeFeePeriod(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableFreePhoneTimeFeePeriod")
            ' Defaults to "False" and uses the same GetSettingDB arguments as the phone flags
            ' above.
            Return CBool(_Registry.GetSettingDB("EnableFreePhoneTimeFeePeriod", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            ' Saved with the same site, station and user IDs as the other phone settings.
            ' Boolean.ToString gives text the getter's CBool accepts.
            _Registry.SaveSettingDB("EnableFreePhoneTimeFeePeriod", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

End Class
