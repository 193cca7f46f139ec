' Exposes persisted options as properties on UserOptions: interface switches, LANDAVEL and
' debt-export values, timestamps and fund numbers, each backed by one text setting read and
' written through _Registry. Every getter except TripOrSDCEnabled first records ControlName
' against its setting key in ControlHash, then reads the stored text with a default and converts
' it with CBool, CInt, CDate or CType. Every setter turns the value into text and saves it along
' with the current site, station and user IDs. ControlHash and _Registry are shared by all the
' properties, and TripOrSDCEnabled is the only member that reads another property instead of a
' setting of its own. Most getters add to ControlHash without checking, so each control name can
' be bound once. OnsiteCustomerID, FilterOrderPostByOnsiteCustomer and the four WRDebitCard
' properties skip names that are already present.
Imports libLockdown.Model

Imports System.Net.Http
Imports System.Linq

Imports clDatabase

Partial Public Class UserOptions

#Region " Fields "

#End Region

#Region " Properties "

    ''' <summary>
    ''' Each property reads and writes one named setting, and the getter and setter keys must match
    ''' exactly or saved values are never read back. Only an empty ControlName skips registration;
    ''' passing Nothing throws on Length.
    ''' </summary>
    Public Property SpillmanWS46UseBookingID(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' Hashtable.Add throws ArgumentException when the key is already present, so this
            ' getter can register a given control name only once. The properties further down
            ' check Contains first, so a screen can call those more than once.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SpillmanWS46UseBookingID")
            ' CBool accepts stored text such as "True", "False" or a number, and throws
            ' InvalidCastException on anything else.
            Return CBool(_Registry.GetSettingDB("SpillmanWS46UseBookingID", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            ' Boolean.ToString writes "True" or "False", which the getter's CBool reads back.
            _Registry.SaveSettingDB("SpillmanWS46UseBookingID", Value.ToString, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' A Boolean switch stored as the text "True" or "False". When nothing is stored, the getter
    ''' returns False.
    ''' </summary>
    Public Property SpillmanWSNameNumberConversion(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' The control name is the Hashtable key and the setting name is the value, so looking
            ' up this control name gives "SpillmanWSNameNumberConversion".
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SpillmanWSNameNumberConversion")
            ' Each read calls _Registry again against GlobalSettings.Database. No value is held in
            ' a field here.
            Return CBool(_Registry.GetSettingDB("SpillmanWSNameNumberConversion", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            ' Site, station and user IDs are read from GlobalSettings at the moment of saving, so
            ' those objects must already be set. If any of them is Nothing, the member access
            ' throws before anything is saved.
            _Registry.SaveSettingDB("SpillmanWSNameNumberConversion", Value.ToString, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The same Boolean pattern under its own key. An unset value reads as False.
    ''' </summary>
    Public Property SpillmanWSInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' Every property in this class shares one ControlHash, so a control name already added
            ' by any other property also throws here.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SpillmanWSInterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("SpillmanWSInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SpillmanWSInterfaceEnabled", Value.ToString, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' A Boolean switch kept apart from the other Spillman settings. Changing it affects none of
    ''' them.
    ''' </summary>
    Public Property SpillmanWSUseInmateNumberPrimary(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' The hash value is the literal key, which has to match the literal passed to
            ' GetSettingDB on the next line.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SpillmanWSUseInmateNumberPrimary")
            Return CBool(_Registry.GetSettingDB("SpillmanWSUseInmateNumberPrimary", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SpillmanWSUseInmateNumberPrimary", Value.ToString, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' DaproInterfaceEnabled and DaproSyncInterfaceEnabled are separate keys. Setting one leaves
    ''' the other unchanged, and both read as False when unset.
    ''' </summary>
    Public Property DaproInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DaproInterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("DaproInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DaproInterfaceEnabled", Value.ToString, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The sync switch is independent of DaproInterfaceEnabled, and nothing here checks whether
    ''' that one is on.
    ''' </summary>
    Public Property DaproSyncInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DaproSyncInterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("DaproSyncInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DaproSyncInterfaceEnabled", Value.ToString, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The setting key depends on the value of the field _ODISHttpApproved. Changing that value
    ''' moves the setting to a new key, and values saved under the old key are no longer read.
    ''' </summary>
    Public Property ODISHttpApproved(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' The key comes from _ODISHttpApproved rather than a literal, so the same field value
            ' names both the hash entry and the database setting.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, _ODISHttpApproved)
            ' CStr(False) gives "False", the same default text the other Boolean settings use.
            Return CBool(_Registry.GetSettingDB(_ODISHttpApproved, CStr(False), GlobalSettings.Database, True, False))
        End Get
        Set(ByVal value As Boolean)
            ' CStr on a Boolean gives "True" or "False", the same text that Value.ToString
            ' produces in the other setters.
            _Registry.SaveSettingDB(_ODISHttpApproved, CStr(value), _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' An enum-valued setting. The conversion from the stored number does not check that any
    ''' Interfaces member has that value, so any integer text gives an Interfaces value. For
    ''' example, saving a member whose value is 3 stores "3", and reading "3" gives that member
    ''' back.
    ''' </summary>
    Public Property CurrentLANDAVELInterface(Optional ByVal ControlName As String = "") As TFFileIOBase.Interfaces
        Get
            ' The hash records the setting key, not the enum type, so code that reads ControlHash
            ' has to know that this key holds a number.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CurrentLANDAVELInterface")
            ' CType turns the stored text back into the enum through its integer value, so the
            ' text must be a number.
            Return CType(_Registry.GetSettingDB("CurrentLANDAVELInterface", "0", GlobalSettings.Database, True, False), TFFileIOBase.Interfaces)
        End Get
        Set(ByVal Value As TFFileIOBase.Interfaces)
            ' Saved as the underlying Integer rather than the member name, so the getter's numeric
            ' conversion can read it back.
            _Registry.SaveSettingDB("CurrentLANDAVELInterface", CType(Value, Integer).ToString, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Free text returned without conversion, and String.Empty when unset. Both the read and the
    ''' save pass False in the position where the Boolean settings pass True.
    ''' </summary>
    Public Property LANDAVELReleaseResidentErrorNotification(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LANDAVELReleaseResidentErrorNotification")
            Return _Registry.GetSettingDB("LANDAVELReleaseResidentErrorNotification", String.Empty, GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            ' Keeps at most the first 2000 characters, so a longer notification is cut silently
            ' rather than rejected.
            If Value.Length > 2000 Then Value = Value.Substring(0, 2000)
            ' Value.Length is evaluated first, so a Nothing value throws before this save. A value
            ' of exactly 2000 characters is saved whole, and one of 2001 characters loses only its
            ' last character.
            _Registry.SaveSettingDB("LANDAVELReleaseResidentErrorNotification", Value, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' A Boolean switch, False when unset, stored apart from CurrentLANDAVELInterface.
    ''' </summary>
    Public Property LegacyLANDAVELInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LegacyLANDAVELInterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("LegacyLANDAVELInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("LegacyLANDAVELInterfaceEnabled", Value.ToString, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' A Date setting read through GetSettingDBSafe, the only getter here that uses it. It takes
    ''' three arguments where GetSettingDB takes five.
    ''' </summary>
    Public Property LegacyLANDAVELLastImport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LegacyLANDAVELLastImport")
            ' CDate parses with the current culture, and the setter writes Date.ToString in the
            ' current culture. The value reads back correctly only while both run under the same
            ' culture. The 1/1/1900 default parses the same whether day or month comes first.
            Return CDate(_Registry.GetSettingDBSafe("LegacyLANDAVELLastImport", "1/1/1900", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Date)
            ' Date.ToString includes the time of day, so the stored text keeps the time and CDate
            ' restores it. This save passes False as its ninth argument, as
            ' LANDAVELReleaseResidentErrorNotification and LastPayMyJailerExport also do.
            _Registry.SaveSettingDB("LegacyLANDAVELLastImport", Value.ToString, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Plain text, empty when unset. The setter passes Value straight through, so unlike
    ''' DebtExportFolder it makes no ToString call that could throw on Nothing.
    ''' </summary>
    Public Property JailTrackerLastImportedFile(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JailTrackerLastImportedFile")
            Return _Registry.GetSettingDB("JailTrackerLastImportedFile", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("JailTrackerLastImportedFile", Value, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' SynergisticInterfaceEnabled and SynergisticSyncInterfaceEnabled are stored under separate
    ''' keys, and both default to False.
    ''' </summary>
    Public Property SynergisticInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SynergisticInterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("SynergisticInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SynergisticInterfaceEnabled", Value.ToString, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Nothing here ties this switch to SynergisticInterfaceEnabled, so either one can be on while
    ''' the other is off.
    ''' </summary>
    Public Property SynergisticSyncInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SynergisticSyncInterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("SynergisticSyncInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("SynergisticSyncInterfaceEnabled", Value.ToString, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' A folder path stored as text, empty when unset. Callers that build file paths from it get an
    ''' empty string when no folder has been chosen.
    ''' </summary>
    Public Property DebtExportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DebtExportFolder")
            Return _Registry.GetSettingDB("DebtExportFolder", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' On a String, ToString returns the same string, but when Value is Nothing the call
            ' throws NullReferenceException before the save.
            _Registry.SaveSettingDB("DebtExportFolder", Value.ToString, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' An Integer code. The values 2 and 4 also make TripOrSDCEnabled True, and any other stored
    ''' number leaves it False.
    ''' </summary>
    Public Property DebtExportFormat(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DebtExportFormat")
            ' CInt throws when the stored text is not numeric or lies outside the Integer range.
            Return CInt(_Registry.GetSettingDB("DebtExportFormat", "0", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            ' Any Integer is saved here, including values that TripOrSDCEnabled does not test for.
            _Registry.SaveSettingDB("DebtExportFormat", Value.ToString, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' An Integer counter. Reading it does not change it, and only a call to the setter stores a
    ''' new number.
    ''' </summary>
    Public Property LastDebtNumberUsed(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastDebtNumberUsed")
            ' When nothing is stored, the getter reports 10000 as the last number used.
            Return CInt(_Registry.GetSettingDB("LastDebtNumberUsed", "10000", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            ' The number is saved as plain decimal text, which the getter's CInt reads back.
            _Registry.SaveSettingDB("LastDebtNumberUsed", Value.ToString, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Derived from DebtExportFormat. It has no setting of its own and takes no control name.
    ''' </summary>
    Public ReadOnly Property TripOrSDCEnabled() As Boolean
        Get
            ' Reading into x once lets a single DebtExportFormat call serve both comparisons. The
            ' Or evaluates both sides, which does no harm when both are plain Boolean comparisons.
            Dim x As Integer = DebtExportFormat()
            ' Only export formats 2 and 4 count. For example, a stored 4 gives True and a stored 3
            ' gives False. Calling DebtExportFormat without a name registers no control.
            Return x = 2 Or x = 4
        End Get
    End Property

    ''' <summary>
    ''' A Boolean switch, False when unset, with no link to DebtExportFormat in this code.
    ''' </summary>
    Public Property DebtTransferExportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DebtTransferExportEnabled")
            Return CBool(_Registry.GetSettingDB("DebtTransferExportEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DebtTransferExportEnabled", Value.ToString, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Kept as text, not as a Date, so the getter returns the stored string unparsed and never
    ''' checks it as a date.
    ''' </summary>
    Public Property LastGiftCardReceiptPrint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastGiftCardReceiptPrint")
            ' Kept as text in the form of this default, year first and with milliseconds. The
            ' setter stores whatever string it is given, so callers must supply that form.
            Return _Registry.GetSettingDB("LastGiftCardReceiptPrint", "1900-01-01 00:00:00.000", GlobalSettings.Database, False, False)
        End Get
        Set(ByVal Value As String)
            ' This save and the read both pass False in the positions where the Boolean settings
            ' pass True.
            _Registry.SaveSettingDB("LastGiftCardReceiptPrint", Value, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' A Date setting read through GetSettingDB rather than GetSettingDBSafe, and saved with True
    ''' as the ninth argument.
    ''' </summary>
    Public Property LastTransferHistoryCleanup(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastTransferHistoryCleanup")
            ' The same culture rule as LegacyLANDAVELLastImport applies here and to the other Date
            ' settings.
            Return CDate(_Registry.GetSettingDB("LastTransferHistoryCleanup", "1/1/1900", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("LastTransferHistoryCleanup", Value.ToString, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' A Date setting whose read passes True but whose save passes False in the matching ninth
    ''' position.
    ''' </summary>
    Public Property LastPayMyJailerExport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastPayMyJailerExport")
            Return CDate(_Registry.GetSettingDB("LastPayMyJailerExport", "1/1/1900", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("LastPayMyJailerExport", Value.ToString, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' A Date setting with the "1/1/1900" default. It is saved through Date.ToString, so it carries
    ''' the time as well as the date.
    ''' </summary>
    Public Property LastTransysaACHImport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastTransysaACHImport")
            Return CDate(_Registry.GetSettingDB("LastTransysaACHImport", "1/1/1900", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("LastTransysaACHImport", Value.ToString, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' A Boolean switch that reads as False when unset.
    ''' </summary>
    Public Property UsePreDefinedLocations(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UsePreDefinedLocations")
            Return CBool(_Registry.GetSettingDB("UsePreDefinedLocations", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("UsePreDefinedLocations", Value.ToString, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' An Integer ID that reads as 0 when nothing is stored.
    ''' </summary>
    Public Property OnsiteCustomerID(Optional ByVal ControlName As String = "") As Integer
        Get
            ' The Contains check skips a name that is already registered, so repeated binding
            ' keeps the first mapping instead of throwing.
            If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "OnsiteCustomerID")
            Return CInt(_Registry.GetSettingDB("OnsiteCustomerID", "0", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            ' The same save arguments as the other Integer settings. Only the line layout differs.
            _Registry.SaveSettingDB("OnsiteCustomerID", Value.ToString, _
                                    GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
                                    GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' A Boolean setting that reads as False when unset and uses the same registration guard as
    ''' OnsiteCustomerID.
    ''' </summary>
    Public Property FilterOrderPostByOnsiteCustomer(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' If the name is already present, even when mapped to another setting, the old mapping
            ' stays and this setting is not recorded for that control.
            If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "FilterOrderPostByOnsiteCustomer")
            Return CBool(_Registry.GetSettingDB("FilterOrderPostByOnsiteCustomer", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("FilterOrderPostByOnsiteCustomer", Value.ToString, _
                                    GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
                                    GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' An Integer fund ID, 0 when unset. Unlike OnsiteCustomerID, its getter has no Contains guard,
    ''' so a repeated control name throws.
    ''' </summary>
    Public Property DebtCollectionFundID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DebtCollectionFundID")
            Return CInt(_Registry.GetSettingDB("DebtCollectionFundID", "0", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("DebtCollectionFundID", Value.ToString, _
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The first of four WRDebitCard Integer settings. Each reads as 0 when unset and each skips a
    ''' control name that is already registered.
    ''' </summary>
    Public Property WRDebitCardBillingRestriction(Optional ByVal ControlName As String = "") As Integer
        Get
            ' On a Hashtable, ContainsKey and Contains perform the same test.
            If ControlName.Length > 0 AndAlso Not ControlHash.ContainsKey(ControlName) Then ControlHash.Add(ControlName, "WRDebitCardBillingRestriction")
            Return CInt(_Registry.GetSettingDB("WRDebitCardBillingRestriction", "0", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            ' The arguments run over several lines without underscores, relying on implicit line
            ' continuation after each comma.
            _Registry.SaveSettingDB("WRDebitCardBillingRestriction", Value.ToString,
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID,
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The same Integer pattern as WRDebitCardBillingRestriction, under its own key.
    ''' </summary>
    Public Property WRDebitCardBillingFund(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 AndAlso Not ControlHash.ContainsKey(ControlName) Then ControlHash.Add(ControlName, "WRDebitCardBillingFund")
            Return CInt(_Registry.GetSettingDB("WRDebitCardBillingFund", "0", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("WRDebitCardBillingFund", Value.ToString,
             GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID,
             GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The same guarded Integer pattern, 0 when unset.
    ''' </summary>
    Public Property WRDebitCardIBFFund(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 AndAlso Not ControlHash.ContainsKey(ControlName) Then ControlHash.Add(ControlName, "WRDebitCardIBFFund")
            Return CInt(_Registry.GetSettingDB("WRDebitCardIBFFund", "0", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("WRDebitCardIBFFund", Value.ToString,
                                    GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The last of the four guarded WRDebitCard settings. Any Integer is stored as given.
    ''' </summary>
    Public Property WRDebitCardBillingMethod(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 AndAlso Not ControlHash.ContainsKey(ControlName) Then ControlHash.Add(ControlName, "WRDebitCardBillingMethod")
            Return CInt(_Registry.GetSettingDB("WRDebitCardBillingMethod", "0", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("WRDebitCardBillingMethod", Value.ToString,
                                    GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' BondFeeFundID and SecondBondFeeFundID are separate keys. Both are 0 when unset, and neither
    ''' getter guards against a repeated control name.
    ''' </summary>
    Public Property BondFeeFundID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BondFeeFundID")
            Return CInt(_Registry.GetSettingDB("BondFeeFundID", "0", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("BondFeeFundID", Value.ToString,
                                    GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID,
                                    GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' A second fund ID stored apart from BondFeeFundID. Setting one does not change the other.
    ''' </summary>
    Public Property SecondBondFeeFundID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SecondBondFeeFundID")
            Return CInt(_Registry.GetSettingDB("SecondBondFeeFundID", "0", GlobalSettings.Database, True, False))
        End Get
    Set(ByVal Value As Integer)
      ' The setter takes site, station, user and database from Globals.GlobalSettings, while the
      ' getter reads the database from GlobalSettings.
      _Registry.SaveSettingDB("SecondBondFeeFundID", Value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
    End Set
    End Property

#End Region


End Class
