' Exposes stored settings as typed properties: the site's IDs, bank identifiers for positive pay,
' check defaults, inmate-account quarter dates, report switches, booking options and interface
' switches. Every getter does the same two steps. It optionally records which UI control shows the
' setting in ControlHash, then reads the value through _Registry from GlobalSettings.Database,
' with a default for when nothing is stored. Most setters write with the current site, station and
' user IDs plus two True flags. The booking, pen package and interface setters instead pass a
' Priority level, Facility or Global.
Imports clDatabase.Registry
Partial Public Class UserOptions

#Region "DOC MAINTENANCE IN BOOKING REPORTS"
#End Region


#Region "PORTAGE MAIL ROOM"
    ''' <summary>
    ''' The optional ControlName is part of every property here, so callers can read a value and
    ''' register the control that displays it in a single access.
    ''' </summary>
    Public Property PortageExportIDNumber(Optional ByVal ControlName As String = "") As String
        Get
            ' A non-empty control name is added to ControlHash as the key, with the setting's
            ' registry name as the value. This lets a control be mapped back to the setting it
            ' edits. Calling with the default empty string records nothing and only reads.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PortageExportIDNumber")
            ' When no value is stored, the empty string is returned, so callers should treat empty
            ' as "not configured".
            Return _Registry.GetSettingDB("PortageExportIDNumber", "", GlobalSettings.Database)
        End Get
        Set(ByVal value As String)
            ' The setter scopes the write with the current site, station and user IDs plus two
            ' True flags. This argument list is repeated by every setter down to
            ' LastRandomlyGeneratedInmateNum; the booking and later regions use the Priority
            ' overload instead.
            _Registry.SaveSettingDB("PortageExportIDNumber", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
#End Region


#Region "CASHIERING"
    ''' <summary>
    ''' The positive pay settings are all kept as text, so identifiers with leading zeros survive a
    ''' round trip.
    ''' </summary>
    Public Property PositivePayRiversideRegionalAreaCode(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PositivePayRiversideRegionalAreaCode")
            ' An empty default means an unset area code reads back as an empty string.
            Return _Registry.GetSettingDB("PositivePayRiversideRegionalAreaCode", "", GlobalSettings.Database)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("PositivePayRiversideRegionalAreaCode", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
    Public Property PositivePayWellsGarderioBankID(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PositivePayWellsGarderioBankID")
            ' Unlike the other positive pay identifiers, the fallback is a five-character zero
            ' string rather than empty. A check for empty text will not detect that this value was
            ' never set.
            Return _Registry.GetSettingDB("PositivePayWellsGarderioBankID", "00000", GlobalSettings.Database)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("PositivePayWellsGarderioBankID", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
    Public Property PositivePayMICASHBankNumber(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PositivePayMICASHBankNumber")
            ' Falls back to the empty string when nothing is stored.
            Return _Registry.GetSettingDB("PositivePayMICASHBankNumber", "", GlobalSettings.Database)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("PositivePayMICASHBankNumber", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
#End Region


#Region "SYSTEM PROPERTIES"
    ''' <summary>
    ''' This is the only integer setting in the system region; the getter's default supplies 120
    ''' when nothing is stored.
    ''' </summary>
    Public Property GoldenEagleSQLTimeOut(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GoldenEagleSQLTimeOut")
            Return _Registry.GetSettingDB("GoldenEagleSQLTimeOut", 120, GlobalSettings.Database)
        End Get
        Set(value As Integer)
            ' The Integer is passed to SaveSettingDB as is, while the inmate-account integer
            ' setter converts to text first; both paths store through the same method.
            _Registry.SaveSettingDB("GoldenEagleSQLTimeOut", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
#End Region


#Region "CHECK DEFAULTS"
    ''' <summary>
    ''' This flag is paired with LastCheckNumber below, and SaveCheckComment is paired in the same
    ''' way with LastCheckComment.
    ''' </summary>
    Public Property SaveCheckNumber(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SaveCheckNumber")
            ' The default is False, so a site with no stored value reads as switched off.
            Return _Registry.GetSettingDB("SaveCheckNumber", False, GlobalSettings.Database)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("SaveCheckNumber", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    Public Property LastCheckNumber(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastCheckNumber")
            ' The check number is kept as a string, so formats such as leading zeros or
            ' non-numeric text are stored exactly as entered. An unset value reads back as empty.
            Return _Registry.GetSettingDB("LastCheckNumber", "", GlobalSettings.Database)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("LastCheckNumber", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    Public Property SaveCheckComment(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SaveCheckComment")
            ' The default is False when no value has been stored.
            Return _Registry.GetSettingDB("SaveCheckComment", False, GlobalSettings.Database)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("SaveCheckComment", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    Public Property LastCheckComment(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastCheckComment")
            ' Falls back to the empty string when no comment has been saved.
            Return _Registry.GetSettingDB("LastCheckComment", "", GlobalSettings.Database)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("LastCheckComment", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
#End Region


#Region "BULK PROPERTY RECEIPTING"
    Public Property LastBulkPropertyNumber(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastBulkPropertyNumber")
            ' The default is the text "0" rather than empty, so an unset value still parses as the
            ' number zero for callers that convert it.
            Return _Registry.GetSettingDB("LastBulkPropertyNumber", "0", GlobalSettings.Database)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("LastBulkPropertyNumber", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
#End Region


#Region "HOUSING"
    Public Property PagePerPayGrade(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PagePerPayGrade")
            ' This setting defaults to True, unlike most Boolean settings in this file. A site
            ' that never stored it reads as switched on.
            Return _Registry.GetSettingDB("PagePerPayGrade", True, GlobalSettings.Database)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("PagePerPayGrade", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
#End Region


#Region "INMATE ACCOUNTS"
    Public Property LessThanMinBalanceRelease(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LessThanMinBalanceRelease")
            ' Falls back to 0 when nothing is stored.
            Return _Registry.GetSettingDB("LessThanMinBalanceRelease", 0, GlobalSettings.Database)
        End Get
        Set(ByVal value As Integer)
            ' The Integer is converted to text before saving. For example, 25 is stored as "25",
            ' and the getter relies on GetSettingDB turning it back into an Integer.
            _Registry.SaveSettingDB("LessThanMinBalanceRelease", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' The eight quarter properties describe four date ranges. Their defaults sit in 1900 and run
    ''' end to start without gaps: Q1 is 1/1–3/31, Q2 is 4/1–6/30, Q3 is 7/1–9/30 and Q4 is
    ''' 10/1–12/31. None of the setters checks that stored values stay ordered or contiguous.
    ''' </summary>
    Public Property Quarter1Start(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Quarter1Start")
            Return _Registry.GetSettingDB("Quarter1Start", #1/1/1900#, GlobalSettings.Database)
        End Get
        Set(ByVal value As Date)
            ' Date.ToString writes the date in the current culture's format. Reading it back
            ' depends on GetSettingDB converting that text to a Date under the same culture.
            _Registry.SaveSettingDB("Quarter1Start", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    Public Property Quarter1End(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Quarter1End")
            ' Only the end-of-quarter defaults pass through MaxDayDate; the start defaults are
            ' used as plain date literals.
            Return _Registry.GetSettingDB("Quarter1End", MaxDayDate(#3/31/1900#), GlobalSettings.Database)
        End Get
        Set(ByVal value As Date)
            _Registry.SaveSettingDB("Quarter1End", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    Public Property Quarter2Start(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Quarter2Start")
            ' The default start is the day after the Q1 end default of 3/31/1900.
            Return _Registry.GetSettingDB("Quarter2Start", #4/1/1900#, GlobalSettings.Database)
        End Get
        Set(ByVal value As Date)
            _Registry.SaveSettingDB("Quarter2Start", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    Public Property Quarter2End(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Quarter2End")
            ' The end default goes through MaxDayDate in the same way as Quarter1End.
            Return _Registry.GetSettingDB("Quarter2End", MaxDayDate(#6/30/1900#), GlobalSettings.Database)
        End Get
        Set(ByVal value As Date)
            _Registry.SaveSettingDB("Quarter2End", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    Public Property Quarter3Start(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Quarter3Start")
            ' The default start is the day after the Q2 end default of 6/30/1900.
            Return _Registry.GetSettingDB("Quarter3Start", #7/1/1900#, GlobalSettings.Database)
        End Get
        Set(ByVal value As Date)
            _Registry.SaveSettingDB("Quarter3Start", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    Public Property Quarter3End(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Quarter3End")
            ' The end default goes through MaxDayDate in the same way as the other quarter ends.
            Return _Registry.GetSettingDB("Quarter3End", MaxDayDate(#9/30/1900#), GlobalSettings.Database)
        End Get
        Set(ByVal value As Date)
            _Registry.SaveSettingDB("Quarter3End", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    Public Property Quarter4Start(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Quarter4Start")
            ' The default start is the day after the Q3 end default of 9/30/1900.
            Return _Registry.GetSettingDB("Quarter4Start", #10/1/1900#, GlobalSettings.Database)
        End Get
        Set(ByVal value As Date)
            _Registry.SaveSettingDB("Quarter4Start", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    Public Property Quarter4End(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "Quarter4End")
            ' This closes the default year at 12/31/1900 through MaxDayDate.
            Return _Registry.GetSettingDB("Quarter4End", MaxDayDate(#12/31/1900#), GlobalSettings.Database)
        End Get
        Set(ByVal value As Date)
            ' Like the other quarter setters, this stores the culture-formatted text of the date
            ' rather than a Date value.
            _Registry.SaveSettingDB("Quarter4End", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
#End Region


#Region "PIN REPORTS"
    Public Property PrintResidentIDOnPinReport(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PrintResidentIDOnPinReport")
            ' The default is False when nothing is stored.
            Return _Registry.GetSettingDB("PrintResidentIDOnPinReport", False, GlobalSettings.Database)
        End Get
        Set(ByVal value As Boolean)
            ' The Boolean is saved as its text form, "True" or "False"; the getter relies on
            ' GetSettingDB converting that back.
            _Registry.SaveSettingDB("PrintResidentIDOnPinReport", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
#End Region


#Region "REMITTANCE REPORTING"
    Public Property TagRemittanceDates(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "TagRemittanceDates")
            ' The default is False when nothing is stored.
            Return _Registry.GetSettingDB("TagRemittanceDates", False, GlobalSettings.Database)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("TagRemittanceDates", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
#End Region


#Region "BONDING"
    Public Property IncludeSavingsOnBondPayoff(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IncludeSavingsOnBondPayoff")
            ' The default is False when nothing is stored.
            Return _Registry.GetSettingDB("IncludeSavingsOnBondPayoff", False, GlobalSettings.Database)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("IncludeSavingsOnBondPayoff", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
    Public Property EnableBondSweepReport(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableBondSweepReport")
            ' This setting defaults to True, so the report reads as enabled until a False value is
            ' saved.
            Return _Registry.GetSettingDB("EnableBondSweepReport", True, GlobalSettings.Database)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("EnableBondSweepReport", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
#End Region


#Region "DEPOSITS TO ACCOUNTS"
    Public Property NoMoneyReceiptsIncludedInExport(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "NoMoneyReceiptsIncludedInExport")
            ' This is the only getter in this file that passes a fourth argument, True, to
            ' GetSettingDB. Its effect is decided inside the registry class. The default of True
            ' applies when nothing is stored.
            Return _Registry.GetSettingDB("NoMoneyReceiptsIncludedInExport", True, GlobalSettings.Database, True)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("NoMoneyReceiptsIncludedInExport", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
#End Region


#Region "INMATE RECEIVING NUMBER"
    Public Property LastRandomlyGeneratedInmateNum(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LastRandomlyGeneratedInmateNum")
            ' Falls back to 0 when nothing is stored.
            Return _Registry.GetSettingDB("LastRandomlyGeneratedInmateNum", 0, GlobalSettings.Database)
        End Get
        Set(ByVal value As Integer)
            ' The Integer is saved as text, as with LessThanMinBalanceRelease.
            _Registry.SaveSettingDB("LastRandomlyGeneratedInmateNum", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
#End Region


#Region "PICKLIST REPORTS"
    Public Property IncludeSeparatePicklistReports(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IncludeSeparatePicklistReports")
            ' This setting defaults to True.
            Return _Registry.GetSettingDB("IncludeSeparatePicklistReports", True, GlobalSettings.Database)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("IncludeSeparatePicklistReports", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
#End Region

#Region "BOOKING"
    Public Property BlockOrdering(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "BlockOrdering")
            ' From here on, the Boolean defaults are given as the text "False" rather than the
            ' Boolean False. The Boolean result depends on that text converting.
            Return _Registry.GetSettingDB("BlockOrdering", "False", GlobalSettings.Database)
        End Get
        Set(ByVal value As Boolean)
            ' The booking setters use the Priority overload at Facility level in place of the
            ' site, station and user IDs passed by the earlier setters.
            _Registry.SaveSettingDB("BlockOrdering", value.ToString, Priority.Facility, GlobalSettings.Database)
        End Set
    End Property

    Public Property PostingRestrictionID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PostingRestrictionID")
            ' Falls back to 0 when nothing is stored.
            Return _Registry.GetSettingDB("PostingRestrictionID", 0, GlobalSettings.Database)
        End Get
        Set(ByVal value As Integer)
            ' The Integer is saved as text at Facility priority, like BlockOrdering.
            _Registry.SaveSettingDB("PostingRestrictionID", value.ToString, Priority.Facility, GlobalSettings.Database)
        End Set
    End Property
#End Region

#Region "PEN PACKAGES"
    Public Property PoliceCentral2NewFormat(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PoliceCentral2NewFormat")
            ' The default is the text "False", as in the booking region.
            Return _Registry.GetSettingDB("PoliceCentral2NewFormat", "False", GlobalSettings.Database)
        End Get
        Set(ByVal value As Boolean)
            ' This setter and the interface setter below write at Global priority, not Facility.
            ' The setting is therefore not tied to one facility.
            _Registry.SaveSettingDB("PoliceCentral2NewFormat", value.ToString, Priority.[Global], GlobalSettings.Database)
        End Set
    End Property
#End Region


#Region "Interface Parameters"
    Public Property SelvinixBondingInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SelvinixBondingInterfaceEnabled")
            ' The default is the text "False", so the interface reads as disabled until a value is
            ' saved.
            Return _Registry.GetSettingDB("SelvinixBondingInterfaceEnabled", "False", GlobalSettings.Database)
        End Get
        Set(ByVal value As Boolean)
            ' Saved at Global priority with the Boolean's text form, like PoliceCentral2NewFormat.
            _Registry.SaveSettingDB("SelvinixBondingInterfaceEnabled", value.ToString, Priority.[Global], GlobalSettings.Database)
        End Set
    End Property
#End Region
End Class
