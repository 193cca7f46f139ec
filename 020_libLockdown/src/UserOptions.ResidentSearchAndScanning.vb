' Exposes UserOptions settings for on-site inventory export, product mass and volume display,
' resident search and ID entry, transaction display and scanning, each backed by one named key in
' the settings database. Every getter reads its key through GetSettingDB with a fixed default,
' converting the text to the property's type where needed. When a control name is passed, the
' getter first records that control against the key in ControlHash. Setters write the value back
' through SaveSettingDB, most of them with the current site, station and user IDs from
' GlobalSettings. The two product display formats go through GlobalSettings.Registry rather than
' the _Registry field, and two setters pass a different argument list.
Imports System.ServiceModel
Imports System.Runtime.InteropServices
Imports libLockdown.Globals
Imports libLockdown.modMisc
Imports clDatabase
Imports System.ComponentModel

Partial Public Class UserOptions

#Region "Order Export options"


    ''' <summary>
    ''' Reads as False until the key is first saved; CBool turns the stored text back into a
    ''' Boolean, so the setter's Value.ToString output of True or False round-trips.
    ''' </summary>
    Public Property OnsiteInvExportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' A non-empty ControlName maps that control to the settings key in ControlHash before
            ' the read; the default empty string skips this, while passing Nothing fails on the
            ' Length call with a NullReferenceException.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OnsiteInvExportEnabled")
            Return CBool(_Registry.GetSettingDB("OnsiteInvExportEnabled", "False"))
        End Get
        Set(ByVal Value As Boolean)
            ' The site, station and user IDs are taken from GlobalSettings at the moment of
            ' assignment and sent along with the value, so a save uses whichever site, station and
            ' user are current at that time.
            _Registry.SaveSettingDB("OnsiteInvExportEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    Public Property OnsiteInvExportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OnsiteInvExportFolder")
            Return _Registry.GetSettingDB("OnsiteInvExportFolder", "")
        End Get
        Set(ByVal Value As String)
            ' Value.ToString on a String returns the same text, but assigning Nothing makes this
            ' call throw a NullReferenceException before anything is saved.
            _Registry.SaveSettingDB("OnsiteInvExportFolder", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    Public Property DefaultOnsiteInvExportFormat(Optional ByVal ControlName As String = "") As TFOrderIO.OrderFormatEnum
        Get
            ' ControlHash receives the stored key DefaultOnsiteExportFormat, which differs from
            ' the property name, so anything matching ControlHash entries must use the key.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DefaultOnsiteExportFormat")
            ' With nothing saved, the default text 1 converts to the enum member whose value is 1.
            ' A saved value is the enum's integer written by the setter: a member with value 3 is
            ' stored as 3 and read back as the same member.
            Return CType(_Registry.GetSettingDB("DefaultOnsiteExportFormat", CStr(1)), TFOrderIO.OrderFormatEnum)
        End Get
        Set(ByVal Value As TFOrderIO.OrderFormatEnum)
            _Registry.SaveSettingDB("DefaultOnsiteExportFormat", CStr(CInt(Value)), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    Public Property OnsiteInvExportRestrictionID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OnsiteInvExportRestrictionID")
            ' The stored text is converted to Integer implicitly on return; with no saved value
            ' the result is 0.
            Return _Registry.GetSettingDB("OnsiteInvExportRestrictionID", "0")
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("OnsiteInvExportRestrictionID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    Public Property OnsiteInvExportAltSiteCode(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "OnsiteInvExportAltSiteCode")
            Return _Registry.GetSettingDB("OnsiteInvExportAltSiteCode", "")
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("OnsiteInvExportAltSiteCode", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set

    End Property
#End Region

    ''' <summary>
    ''' This property and ProductVolumeDisplayFormat read and write through GlobalSettings.Registry
    ''' instead of _Registry; both accessors of each use the same object, so what is saved here is
    ''' what is read back.
    ''' </summary>
    Public Property ProductMassDisplayFormat(Optional ByVal ControlName As String = "") As MassDisplayFormat
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ProductMassDisplayFormat")
            ' The stored text goes through CInt and is then converted implicitly to
            ' MassDisplayFormat; unsaved, it reads as the member with value 0.
            Return CInt(GlobalSettings.Registry.GetSettingDB("ProductMassDisplayFormat", CStr(0)))
        End Get
        Set(ByVal Value As MassDisplayFormat)
            GlobalSettings.Registry.SaveSettingDB("ProductMassDisplayFormat", CStr(CInt(Value)), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set

    End Property

    Public Property ProductVolumeDisplayFormat(Optional ByVal ControlName As String = "") As VolumeDisplayFormat
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ProductVolumeDisplayFormat")
            ' Unlike the mass format, the unsaved default here is 2, so a fresh setting reads as
            ' the VolumeDisplayFormat member with value 2.
            Return CInt(GlobalSettings.Registry.GetSettingDB("ProductVolumeDisplayFormat", CStr(2)))
        End Get
        Set(ByVal Value As VolumeDisplayFormat)
            GlobalSettings.Registry.SaveSettingDB("ProductVolumeDisplayFormat", CStr(CInt(Value)), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set

    End Property

    Public Property ResidentSearchFormat(Optional ByVal ControlName As String = "") As UserOptions.ResidentSearchFormatEnum
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResSearchFormat")
            ' The key is ResSearchFormat rather than the property name; unsaved, it reads as the
            ' ResidentSearchFormatEnum member with value 0, and the setter stores the enum's
            ' integer as text.
            Return CInt(_Registry.GetSettingDB("ResSearchFormat", CStr(0)))
        End Get
        Set(ByVal Value As UserOptions.ResidentSearchFormatEnum)
            _Registry.SaveSettingDB("ResSearchFormat", CStr(CInt(Value)), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    ''' <summary>
    ''' Reads 9 when unsaved, while ResidentIDMinDigits reads 1; the two keys are stored separately,
    ''' so any ordering between them is left to whoever sets them.
    ''' </summary>
    Public Property ResidentIDDigits(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResIDDigits")
            Return _Registry.GetSettingDB("ResIDDigits", "9")
        End Get
        Set(ByVal Value As Long)
            ' Zero and negative values are dropped without error: assigning 0 leaves the
            ' previously saved count, or the default 9, in place.
            If Value > 0 Then
                ' Value is passed as a Long rather than as text, unlike most setters in this
                ' class.
                _Registry.SaveSettingDB("ResIDDigits", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
            End If
        End Set
    End Property

    Public Property ResidentIDMinDigits(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResIDMinDigits")
            Return _Registry.GetSettingDB("ResIDMinDigits", "1")
        End Get
        Set(ByVal Value As Long)
            ' Same guard as ResidentIDDigits: only a positive minimum is saved, so setting 0 when
            ' nothing was saved before still reads back as 1.
            If Value > 0 Then
                _Registry.SaveSettingDB("ResIDMinDigits", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
            End If
        End Set
    End Property


    Public Property ResidentIDAllowNonnumeric(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResIDAllowNonNum")
            Return CBool(_Registry.GetSettingDB("ResIDAllowNonNum", "False"))
        End Get
        Set(ByVal Value As Boolean)
            ' Passes the Boolean itself rather than Value.ToString; the getter relies on CBool to
            ' read back whatever the store returns.
            _Registry.SaveSettingDB("ResIDAllowNonNum", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    Public Property UnionInventoryImport(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UnionInventoryImport")
            Return CBool(_Registry.GetSettingDB("UnionInventoryImport", "False"))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("UnionInventoryImport", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    Public Property ResidentAdvancedEntrySearch(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResAdvEntrySearch")
            ' Returned without CBool, so the stored text becomes a Boolean through implicit
            ' conversion; unsaved, it reads True.
            Return _Registry.GetSettingDB("ResAdvEntrySearch", "True")
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ResAdvEntrySearch", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    Public Property ReverseAdvancedSearchOnEntry(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ReverseAdvancedSearchOnEntry")
            Return CBool(_Registry.GetSettingDB("ReverseAdvancedSearchOnEntry", "False"))
        End Get
        Set(ByVal Value As Boolean)
            ' Unlike the setters around it, this one saves with
            ' clDatabase.Registry.Priority.Global, the database from GlobalSettings and a True
            ' flag instead of the site, station and user IDs. The getter still reads through the
            ' same GetSettingDB call as the rest.
            _Registry.SaveSettingDB("ReverseAdvancedSearchOnEntry", Value.ToString, clDatabase.Registry.Priority.Global, GlobalSettings.Database, True)
        End Set
    End Property

    Public Property ResidentAdvancedScanSearch(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResAdvScanSearch")
            ' Defaults to True and, like ResidentAdvancedEntrySearch, relies on implicit
            ' conversion rather than CBool.
            Return _Registry.GetSettingDB("ResAdvScanSearch", "True")
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ResAdvScanSearch", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    Public Property DisplayTransactionFade(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DispTransFade")
            ' DispTransFade and DispTransEntTop below both read as True until saved.
            Return CBool(_Registry.GetSettingDB("DispTransFade", "True"))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DispTransFade", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    Public Property DisplayTransactionEntryTopMost(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DispTransEntTop")
            Return CBool(_Registry.GetSettingDB("DispTransEntTop", "True"))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DispTransEntTop", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    Public Property ScanSortByGroup(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScanSortByGroup")
            ' Defaults to True, unlike most of the scan flags that follow, which default to False.
            Return CBool(_Registry.GetSettingDB("ScanSortByGroup", "True"))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ScanSortByGroup", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    Public Property ScanApplication(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScanApplication")
            ' Unsaved, this reads 101; the stored text is converted to Integer implicitly.
            Return _Registry.GetSettingDB("ScanApplication", "101")
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("ScanApplication", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set

    End Property

    Public Property ScanSelectStacker(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScanSelectStacker")
            Return CBool(_Registry.GetSettingDB("ScanSelectStacker", "False"))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ScanSelectStacker", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    Public Property ScanPort(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScanPort")
            ' The port is kept as its name text, with COM1 when nothing is saved.
            Return _Registry.GetSettingDB("ScanPort", "COM1")
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("ScanPort", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set

    End Property

    Public Property ScannerPresent(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScannerPresent")
            Return CBool(_Registry.GetSettingDB("ScannerPresent", "False"))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ScannerPresent", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    ''' <summary>
    ''' This flag and the four ScanReject flags after it, plus ScanRejectSheetClearsOrder, each have
    ''' their own ScanRJ key and read False until saved. They are stored independently, so setting
    ''' one changes no other.
    ''' </summary>
    Public Property ScanRejectLowBalance(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScanRJLowBalance")
            Return CBool(_Registry.GetSettingDB("ScanRJLowBalance", "False"))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ScanRJLowBalance", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    Public Property ScanRejectSiteSpending(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScanRJSiteSpending")
            Return CBool(_Registry.GetSettingDB("ScanRJSiteSpending", "False"))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ScanRJSiteSpending", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    Public Property ScanRejectPrivilege(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScanRJPrivilege")
            Return CBool(_Registry.GetSettingDB("ScanRJPrivilege", "False"))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ScanRJPrivilege", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    Public Property ScanRejectRestrictions(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScanRJRestrictions")
            Return CBool(_Registry.GetSettingDB("ScanRJRestrictions", "False"))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ScanRJRestrictions", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    Public Property ScanRejectIndigent(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScanRJIndigent")
            Return CBool(_Registry.GetSettingDB("ScanRJIndigent", "False"))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ScanRJIndigent", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    Public Property ScanRejectIndigentBalance(Optional ByVal ControlName As String = "") As Int64
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScanRJIndigentBal")
            ' CLng converts the stored text, rounding fractions to the nearest even whole number:
            ' 2.5 becomes 2 and 3.5 becomes 4. Text that is not numeric makes CLng throw
            ' InvalidCastException; unsaved, the balance reads 0.
            Return CLng(_Registry.GetSettingDB("ScanRJIndigentBal", "0"))
        End Get
        Set(ByVal Value As Int64)
            _Registry.SaveSettingDB("ScanRJIndigentBal", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    Public Property ScanRejectSheetClearsOrder(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScanRJSheetClr")
            Return CBool(_Registry.GetSettingDB("ScanRJSheetClr", "False"))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ScanRJSheetClr", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    Public Property ScanToFile(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScanToFile")
            Return CBool(_Registry.GetSettingDB("ScanToFile", "False"))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("ScanToFile", Value.ToString, GlobalSettings.Site.SiteID,
                                    GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    Public Property ScanExportPath(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScanExportPath")
            ' Unsaved, the export path reads C:\.
            Return _Registry.GetSettingDB("ScanExportPath", "C:\")
        End Get
        Set(ByVal Value As String)
            ' Value is passed directly rather than through ToString, so assigning Nothing reaches
            ' SaveSettingDB instead of throwing here.
            _Registry.SaveSettingDB("ScanExportPath", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property

    Public Property PGPEncryptionKey(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PGPEncryptionKey")
            ' The default is the empty string.
            Return _Registry.GetSettingDB("PGPEncryptionKey", "")
        End Get
		Set(ByVal Value As String)
			' This save passes two True flags and the database object after the usual site,
			' station and user IDs; the other per-site setters here pass only the IDs.
			_Registry.SaveSettingDB("PGPEncryptionKey", Value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database)
		End Set
    End Property
End Class
