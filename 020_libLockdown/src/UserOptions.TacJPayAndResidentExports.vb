' Holds integration settings as typed properties of UserOptions and stores each one through
' _Registry as text under a fixed key. These settings include database connection strings, feature
' flags, integer IDs, folder paths, last-run dates and export frequencies. Each getter first
' optionally records which UI control shows the setting in ControlHash. It then reads the stored
' text from GlobalSettings.Database, supplying a fallback string, and converts the result with
' CBool, CInt, CLng or CDate. Each setter turns the value back into text and saves it together
' with the current site, station and user IDs. The properties share no state other than the stored
' entries, so they can be called in any order once GlobalSettings is populated.
Imports clDatabase

Partial Public Class UserOptions

#Region "TAC 1.0 (Production)"
    ''' <summary>
    ''' The ControlName parameter only affects bookkeeping in the getter; it is ignored by the
    ''' setter, so a caller may pass a control name on assignment without effect.
    ''' </summary>
    Public Property Tac10Instance(Optional ByVal ControlName As String = "") As String
        Get
            ' A non-empty ControlName registers the pair (control name, setting key) before the
            ' value is read, which lets callers map a control back to the stored key. The empty
            ' default skips registration. ControlName must not be Nothing, because .Length is read
            ' on it unconditionally.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Tac10Instance")
            ' The read depends only on GlobalSettings.Database, so getters work before a site,
            ' station or user has been chosen. The second argument is the text used when nothing
            ' is stored; here it is a non-empty instance name rather than an empty string.
            Return _Registry.GetSettingDB("Tac10Instance", "tac-db.example", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            ' Setters dereference GlobalSettings.Site, Station and CurrentUser, so all three must
            ' be set before any assignment, or a NullReferenceException is raised. Assigning
            ' Nothing to a String property also fails at Value.ToString.
            _Registry.SaveSettingDB("Tac10Instance", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property Tac10Database(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Tac10Database")
            ' An empty fallback means an unconfigured database name reads back as an empty string
            ' rather than Nothing, so callers can test it with .Length without a null check.
            Return _Registry.GetSettingDB("Tac10Database", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("Tac10Database", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property Tac10DBUser(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Tac10DBUser")
            Return _Registry.GetSettingDB("Tac10DBUser", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("Tac10DBUser", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


    Public Property Tac10DBPassword(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Tac10DBPassword")
            Return _Registry.GetSettingDB("Tac10DBPassword", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("Tac10DBPassword", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property Tac10InterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Tac10InterfaceEnabled")
            ' Boolean.ToString in the setter writes "True" or "False", which CBool reads back
            ' unchanged. Stored text that CBool cannot convert raises InvalidCastException here,
            ' in the getter, not at save time.
            Return CBool(_Registry.GetSettingDB("Tac10InterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("Tac10InterfaceEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The stored key omits the V2 that appears in the property name. The key string, not the
    ''' property name, decides which stored entry is read, written and recorded in ControlHash. The
    ''' three occurrences in this property must therefore stay identical, and changing them would
    ''' leave previously saved values unread.
    ''' </summary>
    Public Property JailTrackerV2BookingRestrictionID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JailTrackerBookingRestrictionID")
            Return CInt(_Registry.GetSettingDB("JailTrackerBookingRestrictionID", "0", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("JailTrackerBookingRestrictionID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property JailTrackerV2HousingRestrictionID(Optional ByVal ControlName As String = "") As Integer
        Get
            ' Same key pattern as the booking restriction: the stored key lacks V2, and a missing
            ' entry reads back as 0 through CInt.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JailTrackerHousingRestrictionID")
            Return CInt(_Registry.GetSettingDB("JailTrackerHousingRestrictionID", "0", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("JailTrackerHousingRestrictionID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property
#End Region


    ''' <summary>
    ''' The stored keys for this flag and for the export folder, import folder and last-run date use
    ''' the spelling JayPay. JPayV2InterfaceEnabled, JPayFundID and JPayV2LastImportExport use JPay.
    ''' Each property must keep its own exact spelling to keep reaching its existing entry.
    ''' </summary>
    Public Property JPayInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JayPayInterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("JayPayInterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("JayPayInterfaceEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The V2 flag is stored under its own key, so it and JPayInterfaceEnabled can be on or off
    ''' independently; nothing here keeps them mutually exclusive.
    ''' </summary>
    Public Property JPayV2InterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JPayV2InterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("JPayV2InterfaceEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("JPayV2InterfaceEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


    Public Property CalrevelRealTimeEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CalrevelRealTimeEnabled")
            Return CBool(_Registry.GetSettingDB("CalrevelRealTimeEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CalrevelRealTimeEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CustomerOrderUploadsEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CustomerOrderUploadsEnabled")
            ' This is the only Boolean in this file whose fallback is "True", so the feature reads
            ' as enabled until someone stores False.
            Return CBool(_Registry.GetSettingDB("CustomerOrderUploadsEnabled", "True", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CustomerOrderUploadsEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property


    Public Property JPayExportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JayPayExportFolder")
            ' The folder text is returned exactly as stored, with no check that the path exists
            ' and no trailing-separator handling. Code that joins a file name onto it must cope
            ' with both "C:\" and paths entered without a final backslash.
            Return _Registry.GetSettingDB("JayPayExportFolder", "C:\", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("JayPayExportFolder", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property JPayImportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JayPayImportFolder")
            Return _Registry.GetSettingDB("JayPayImportFolder", "C:\", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("JayPayImportFolder", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property JPayLastImportExport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JayPayLastImportExport")
            ' The date getters are the only ones here that pass False as GetSettingDB's fourth
            ' argument; every other getter passes True. The returned text, or the fallback, goes
            ' straight to CDate, and text it cannot parse raises InvalidCastException.
            Return CDate(_Registry.GetSettingDB("JayPayLastImportExport", "#1/1/1900#", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Date)
            ' CStr formats the date using the current culture, and the getter's CDate parses it
            ' the same way. A value saved on a machine with day/month order can therefore be read
            ' as month/day, or rejected, under another culture.
            _Registry.SaveSettingDB("JayPayLastImportExport", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property JPayFundID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JPayFundID")
            ' CInt rounds fractional text to the nearest even integer, so a stored "2.5" reads as
            ' 2 and "3.5" reads as 4. The setter only ever writes whole numbers from
            ' Integer.ToString, so this arises only for text saved by other means.
            Return CInt(_Registry.GetSettingDB("JPayFundID", "0", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("JPayFundID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property JPayV2LastImportExport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JPayV2LastImportExport")
            ' This date is kept under its own key, separate from JPayLastImportExport, so updating
            ' one run stamp never moves the other.
            Return CDate(_Registry.GetSettingDB("JPayV2LastImportExport", "#1/1/1900#", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("JPayV2LastImportExport", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CalrevelRealTimeFundID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CalrevelRealTimeFundID")
            ' A fallback of 0 is returned when no fund has been chosen, so callers can distinguish
            ' unset from a real ID only if 0 is never used as an ID.
            Return CInt(_Registry.GetSettingDB("CalrevelRealTimeFundID", "0", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("CalrevelRealTimeFundID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property WesternUnionFundID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WesternUnionFundID")
            ' The fund and the fee fund live under separate keys, so both may be set to the same
            ' ID or to different ones; nothing here relates them.
            Return CInt(_Registry.GetSettingDB("WesternUnionFundID", "0", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("WesternUnionFundID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property WesternUnionFeeFundID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WesternUnionFeeFundID")
            Return CInt(_Registry.GetSettingDB("WesternUnionFeeFundID", "0", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("WesternUnionFeeFundID", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property WesternUnionWebFeeAmount(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "WesternUnionWebFeeAmount")
            ' Although named an amount, this is held and converted as Integer. Stored text with a
            ' fraction is rounded by CInt, for example "1.5" reads as 2 and "0.5" as 0, and a
            ' value beyond Integer range raises OverflowException.
            Return CInt(_Registry.GetSettingDB("WesternUnionWebFeeAmount", "0", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("WesternUnionWebFeeAmount", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property



    Public Property CBMCaresResidentExportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CBMCaresResidentExportEnabled")
            ' This flag, the folder, the last-export date and the frequency below are four
            ' independent entries. Enabling the export does not by itself set a folder, which
            ' reads as "C:\" until stored.
            Return CBool(_Registry.GetSettingDB("CBMCaresResidentExportEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("CBMCaresResidentExportEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CBMCaresResidentExportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CBMCaresResidentExportFolder")
            Return _Registry.GetSettingDB("CBMCaresResidentExportFolder", "C:\", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("CBMCaresResidentExportFolder", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CBMCaresLastExport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CBMCaresLastExport")
            ' Reads through the same culture-dependent CDate path as the other last-run dates, so
            ' the saving and reading machines should share a date format.
            Return CDate(_Registry.GetSettingDB("CBMCaresLastExport", "#1/1/1900#", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("CBMCaresLastExport", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property CBMCaresExportFrequency(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "CBMCaresExportFrequency")
            ' CLng with a "60" fallback means an unset frequency reads as 60. Long.ToString in the
            ' setter writes digits that CLng reads back exactly, including values above Integer
            ' range.
            Return CLng(_Registry.GetSettingDB("CBMCaresExportFrequency", "60", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Long)
            _Registry.SaveSettingDB("CBMCaresExportFrequency", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property EliorOutsideInsideExportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EliorOutsideInsideExportEnabled")
            ' The Elior export settings mirror the CBMCares set key for key: a False flag, a "C:\"
            ' folder, the same date handling and a frequency of 60 when nothing is stored.
            Return CBool(_Registry.GetSettingDB("EliorOutsideInsideExportEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("EliorOutsideInsideExportEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property EliorOutsideInsideExportFolder(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EliorOutsideInsideExportFolder")
            Return _Registry.GetSettingDB("EliorOutsideInsideExportFolder", "C:\", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("EliorOutsideInsideExportFolder", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property EliorOutsideInsideLastExport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EliorOutsideInsideLastExport")
            Return CDate(_Registry.GetSettingDB("EliorOutsideInsideLastExport", "#1/1/1900#", GlobalSettings.Database, False, False))
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("EliorOutsideInsideLastExport", CStr(Value), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property EliorOutsideInsideExportFrequency(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EliorOutsideInsideExportFrequency")
            ' Kept separate from CBMCaresExportFrequency, so the two exports can run on different
            ' intervals even though both read 60 until changed.
            Return CLng(_Registry.GetSettingDB("EliorOutsideInsideExportFrequency", "60", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Long)
            _Registry.SaveSettingDB("EliorOutsideInsideExportFrequency", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property EliorOutsideInsideRestrictionIDExclude(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EliorOutsideInsideRestrictionIDExclude")
            ' A single Integer holds one excluded ID. A fallback of 0 applies when none is set,
            ' and there is no list form, so excluding several IDs would need a different setting.
            Return CInt(_Registry.GetSettingDB("EliorOutsideInsideRestrictionIDExclude", "0", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("EliorOutsideInsideRestrictionIDExclude", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property DRABEVONoLocationsOnResidentExport(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVONoLocationsOnResidentExport")
            ' Like the other DRABEVO flags in this file, this reads False until stored, so a fresh
            ' database exports with locations and combined payments.
            Return CBool(_Registry.GetSettingDB("DRABEVONoLocationsOnResidentExport", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DRABEVONoLocationsOnResidentExport", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property DRABEVOSeparateEMPaymentsEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVOSeparateEMPaymentsEnabled")
            Return CBool(_Registry.GetSettingDB("DRABEVOSeparateEMPaymentsEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("DRABEVOSeparateEMPaymentsEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property DRABEVOFacilityCode(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVOFacilityCode")
            ' The facility code is stored and returned as the exact text entered, with an
            ' empty-string fallback; no trimming or case change is applied.
            Return _Registry.GetSettingDB("DRABEVOFacilityCode", "", GlobalSettings.Database, True, False)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("DRABEVOFacilityCode", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property DRABEVOResidentExportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DRABEVOResidentExportEnabled")
            Return CBool(_Registry.GetSettingDB("DRABEVOResidentExportEnabled", "False", GlobalSettings.Database, True, False))
        End Get
        Set(ByVal Value As Boolean)
            ' Every setter in this file ends with the same trailing arguments: True, True,
            ' GlobalSettings.Database, True and an empty string. A new property added here should
            ' copy them exactly so its value is saved the same way as its neighbours.
            _Registry.SaveSettingDB("DRABEVOResidentExportEnabled", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True, "")
        End Set
    End Property

End Class
