' Exposes settings for posting detail export, a debit interface, financial interface retries and
' phone synchronization as properties stored through _Registry in GlobalSettings.Database, along
' with enums for receipt, search, fee, posting and money options. Each getter reads one named
' setting, supplies a fixed default when nothing is stored, and converts the stored text to the
' property's type. Each setter writes the value under the same name, tagged with the current site,
' station and user IDs. When a getter is given a control name, it first maps that control to the
' setting name in ControlHash. GlobalSettings' Site, Station and CurrentUser must be set before
' any setter runs, because every setter reads their IDs.
Imports System
Imports System.Collections
Imports System.DirectoryServices
Imports System.IO
Imports System.Math

Imports Xceed.Ftp
Imports Xceed.Zip

Imports clDatabase
Imports clDatabase.MiscFN
Imports libDebitCards

Partial Public Class UserOptions

#Region " Posting Detail File "
    ''' <summary>
    ''' ControlName defaults to an empty string, so a caller that wants only the value can leave it
    ''' out and ControlHash stays unchanged.
    ''' </summary>
    Property PostingDetailExportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' The control name is added only when it is not already a key, so this getter may
            ' be called with the same control name more than once, like the later getters.
            If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "PostingDetailExportEnabled")
            ' CBool accepts the "True" or "False" text that the setter writes with
            ' Value.ToString(). When no row is stored, the default "False" gives False.
            Return CBool(_Registry.GetSettingDB("PostingDetailExportEnabled", "False", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("PostingDetailExportEnabled", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Property PostingExportFormat(Optional ByVal ControlName As String = "") As PendingExport.ExportTypeEnum
        Get
            ' As in PostingDetailExportEnabled, a repeated control name is added only once.
            If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "PostingExportFormat")
            ' The default is passed as the number 7 rather than as text.
            Dim sP As String = _Registry.GetSettingDB("PostingExportFormat", 7, GlobalSettings.Database)
            ' CInt parses the stored text as a number before the cast to the enum, so only numeric
            ' text round-trips. Text holding an enum member's name would fail here.
            Return CType(CInt(sP), PendingExport.ExportTypeEnum)
        End Get
        Set(ByVal Value As PendingExport.ExportTypeEnum)
            ' Format "D" writes the enum's underlying number, so a member whose value is 3 is
            ' stored as "3", which is the form CInt in the getter expects.
            _Registry.SaveSettingDB("PostingExportFormat", Value.ToString("D"), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)

        End Set
    End Property
#End Region
    Property TALSALIADebitInterfaceInmateAPIEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "TALSALIADebitInterfaceInmateAPIEnabled")
            ' The result comes from an implicit conversion of the returned setting to Boolean, so
            ' stored "True" or "False" text maps directly to the property.
            Return _Registry.GetSettingDB("TALSALIADebitInterfaceInmateAPIEnabled", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            ' Value is passed without ToString, which leaves its conversion to whatever parameter
            ' type SaveSettingDB declares.
            _Registry.SaveSettingDB("TALSALIADebitInterfaceInmateAPIEnabled", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Property TALSALIADebitInterfaceIncludePINs(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "TALSALIADebitInterfaceIncludePINs")
            Return _Registry.GetSettingDB("TALSALIADebitInterfaceIncludePINs", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TALSALIADebitInterfaceIncludePINs", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Property FinancialInterfaceMaxRetries(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "FinancialInterfaceMaxRetries")
            ' With no stored row, the default "3" converts to 3. Stored text that is not numeric
            ' fails the implicit Integer conversion.
            Return _Registry.GetSettingDB("FinancialInterfaceMaxRetries", "3", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("FinancialInterfaceMaxRetries", Value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property

#Region " Daily Phone Sync "
    ''' <summary>
    ''' The daily and interval flags are stored separately, and neither setter clears the other, so
    ''' both can be True at once.
    ''' </summary>
    Property UseDailyPhoneSync(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "UseDailyPhoneSync")
            Return _Registry.GetSettingDB("UseDailyPhoneSync", "False", GlobalSettings.Database)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("UseDailyPhoneSync", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Property UseIntervalPhoneSync(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "UseIntervalPhoneSync")
            Return _Registry.GetSettingDB("UseIntervalPhoneSync", "False", GlobalSettings.Database)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("UseIntervalPhoneSync", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Property DailyPhoneSyncTime(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "DailyPhoneSyncTime")
            ' The default "3:00 AM" converts to a Date that has only a meaningful time of day, so
            ' readers should use the time part only.
            Return _Registry.GetSettingDB("DailyPhoneSyncTime", "3:00 AM", GlobalSettings.Database)
        End Get
        Set(ByVal value As Date)
            ' value.ToString() formats the Date in the current culture, and the getter parses it
            ' back with the current culture. The round trip therefore relies on both running under
            ' the same culture.
            _Registry.SaveSettingDB("DailyPhoneSyncTime", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, , , GlobalSettings.Database)
        End Set
    End Property
    Property LastDailyPhoneRosterSync(Optional ByVal ControlName As String = "") As Date
        Get
            ' A repeated control name is added only once.
            If ControlName.Length > 0 AndAlso Not ControlHash.Contains(ControlName) Then ControlHash.Add(ControlName, "LastDailyPhoneRosterSync")
            ' Both calls pass extra flag arguments that the other settings in this file leave at
            ' their defaults. Keep the getter and setter flags consistent when changing either
            ' one.
            Return _Registry.GetSettingDB("LastDailyPhoneRosterSync", "1/1/1900", GlobalSettings.Database, False, False)
        End Get
        Set(value As Date)
            _Registry.SaveSettingDB("LastDailyPhoneRosterSync", value.ToString(), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False)
        End Set
    End Property
#End Region

#Region " Receipt Settings "
    ''' <summary>
    ''' The numbers are assigned explicitly, so a value that is stored or compared keeps its meaning
    ''' only while these numbers stay fixed.
    ''' </summary>
    Enum ReceiptPrintEnum
        Tractor1Part = 0
        Laser3Part = 1
        Laser1Part = 2
        Thermal80MM = 3
        Mobile55MPrinter = 4
    End Enum
    Enum ReceiptNameEnum
        DefaultFormat = 0
        FullIDAndName = 1
        Last4IDAndName = 2
        NameOnly = 3
        FullIDNameSSNAndAddr = 4
    End Enum
#End Region

    Enum ResidentSearchFormatEnum
        DefaultFormat = 0
        FullIDAndName = 1
        FullIDNameAndBirthDay = 2
        BookingIDAndName = 3
    End Enum

    ''' <summary>
    ''' Failed is -1, so a test such as value &gt; 0 selects only Pending, and value &gt;= 0
    ''' excludes only Failed.
    ''' </summary>
    Enum AtmFeeReporting
        Failed = -1
        Successful = 0
        Pending = 1
    End Enum
    Enum AutoOrderPosting
        None = 0
        SemiAuto = 1
        FullAuto = 2
    End Enum
    Enum AutoCreditPosting
        None = 0
        FullAuto = 1
    End Enum
    ''' <summary>
    ''' This numbering differs from System.DayOfWeek, where Sunday is 0. Converting between the two
    ''' needs an offset of one: DayOfWeek.Monday (1) corresponds to Monday (2) here, and Every_Day
    ''' (0) has no DayOfWeek counterpart.
    ''' </summary>
    Enum AutoCreditPostingDays
        Every_Day = 0
        Sunday = 1
        Monday = 2
        Tuesday = 3
        Wednesday = 4
        Thursday = 5
        Friday = 6
        Saturday = 7
    End Enum
    Enum WesternUnionFileFormatEnum
        Standard = 0
        WesternUnionWADS = 1
    End Enum
    Enum MoneyFormatEnum
        DefaultFormat = 0
        ParenthesizedNegatives = 1
    End Enum
End Class
