' Exposes stored settings as typed properties on UserOptions. Each getter reads through
' _Registry.GetSettingDB with fallback text and converts the result with CBool, CInt or CDate, and
' each setter writes back through _Registry.SaveSettingDB. Most getters take an optional
' ControlName; when it is non-empty, the getter first adds that control name and the setting key
' to ControlHash, so a form can tie a control to its key just by reading the property. Most
' setters pass the current site, station and user IDs from GlobalSettings along with
' GlobalSettings.Database. The cash drawer members work differently: each sets
' _Registry.CashDrawerID to one drawer, makes its read or write, then sets the ID back to 0, so
' that shared ID must be restored before any other setting call.
Option Explicit On

Imports clDatabase

Partial Public Class UserOptions

#Region " Private Members "

#End Region

#Region " Norrofen "


    ''' <summary>
    ''' The getter and setter use the same literal key. The getter falls back to the text of False,
    ''' which CBool turns into False, and the setter stores the Boolean as its text through
    ''' Value.ToString.
    ''' </summary>
    Public Property NorrofenSaveWarrantNumberOnBonds(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "NorrofenSaveWarrantNumberOnBonds")
            Return CBool(_Registry.GetSettingDB("NorrofenSaveWarrantNumberOnBonds", False.ToString, GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("NorrofenSaveWarrantNumberOnBonds", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property

#End Region

#Region " Offsite Backup Creator "

    ''' <summary>
    ''' Reads False when nothing is stored. Unlike NorrofenSaveWarrantNumberOnBonds, the setter
    ''' passes the Boolean itself rather than its text.
    ''' </summary>
    Public Property EnableOffsiteBackups(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "EnableOffsiteBackups")
            Return CBool(_Registry.GetSettingDB("EnableOffsiteBackups", False.ToString, GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("EnableOffsiteBackups", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Falls back to 0, as do the three frequency properties below. Nothing in these setters checks
    ''' the sign or range, so any Integer is stored as given.
    ''' </summary>
    Public Property OffsiteBackupRetentionPeriod(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "OffsiteBackupRetentionPeriod")
            Return CInt(_Registry.GetSettingDB("OffsiteBackupRetentionPeriod", 0.ToString, GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("OffsiteBackupRetentionPeriod", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property

    Public Property FullBackupFrequency(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "FullBackupFrequency")
            Return CInt(_Registry.GetSettingDB("FullBackupFrequency", 0.ToString, GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("FullBackupFrequency", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property

    Public Property DifferentialBackupFrequency(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "DifferentialBackupFrequency")
            Return CInt(_Registry.GetSettingDB("DifferentialBackupFrequency", 0.ToString, GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("DifferentialBackupFrequency", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property

    Public Property LogBackupFrequency(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "LogBackupFrequency")
            Return CInt(_Registry.GetSettingDB("LogBackupFrequency", 0.ToString, GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("LogBackupFrequency", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' The stored key is BackupDayOfTheWeek, not the property name, so both ControlHash and the
    ''' stored row use that shorter key. With nothing stored, the getter reads -1.
    ''' </summary>
    Public Property OffsiteBackupDayOfTheWeek(Optional ControlName As String = "") As Integer
        ' -1 = All, 0 thru 6 = Sun thru Sat
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "BackupDayOfTheWeek")
            Return CInt(_Registry.GetSettingDB("BackupDayOfTheWeek", "-1", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("BackupDayOfTheWeek", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Reads -1 when unset. The setter stores whatever Integer it gets; the hour range in the
    ''' comment below is not checked here.
    ''' </summary>
    Public Property OffsiteBackupTime(Optional ControlName As String = "") As Integer
        ' -1 = All, 0 thru 23 = 12am thru 11pm
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "OffsiteBackupTime")
            Return CInt(_Registry.GetSettingDB("OffsiteBackupTime", "-1", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("OffsiteBackupTime", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Falls back to 50 when unset, which is the middle of the stated range. The setter stores the
    ''' value as given.
    ''' </summary>
    Public Property OffsiteBackupFailureThreshold(Optional ControlName As String = "") As Integer

        ' percentage 10 to 90
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "OffsiteBackupFailureThreshold")
            Return CInt(_Registry.GetSettingDB("OffsiteBackupFailureThreshold", "50", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("OffsiteBackupFailureThreshold", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' This and the three date properties below fall back to 01/01/1900. That text names the same
    ''' day whether it is read day-first or month-first, so CDate parses it the same way under
    ''' either order.
    ''' </summary>
    Public Property LastFullBackup(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "LastFullBackup")
            Return CDate(_Registry.GetSettingDB("LastFullBackup", "01/01/1900", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("LastFullBackup", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property

    Public Property NextFullBackup(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "NextFullBackup")
            Return CDate(_Registry.GetSettingDB("NextFullBackup", "01/01/1900", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("NextFullBackup", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property

    Public Property LastDifferentialBackup(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "LastDifferentialBackup")
            Return CDate(_Registry.GetSettingDB("LastDifferentialBackup", "01/01/1900", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("LastDifferentialBackup", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property

    Public Property LastLogBackup(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "LastLogBackup")
            Return CDate(_Registry.GetSettingDB("LastLogBackup", "01/01/1900", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Date)
            _Registry.SaveSettingDB("LastLogBackup", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property

#End Region


#Region " Registry "
    ''' <summary>
    ''' A Boolean flag that reads False when unset. It is saved with the site, station and user IDs
    ''' like most setters in this file.
    ''' </summary>
    Public Property TFSitesRecoveryModelChanged(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "TFSitesRecoveryModelChanged")
            Return CBool(_Registry.GetSettingDB("TFSitesRecoveryModelChanged", False.ToString, GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("TFSitesRecoveryModelChanged", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property
#End Region

#Region " Cash Drawer "
    ''' <summary>
    ''' Read-only date of the pending count request for one drawer. CashDrawerID scopes the read to
    ''' that drawer and is reset to 0 before the value is returned. The fallback #1/1/1900# is also
    ''' the date CashdrawerCountResponse writes back once a positive count arrives, so that date
    ''' marks a drawer with no open request.
    ''' </summary>
    Public ReadOnly Property CashdrawerCountRequest(DrawerID As Integer) As Date
        Get
            _Registry.CashDrawerID = DrawerID
            Dim rv As Date = CDate(_Registry.GetSettingDB("CashdrawerCountRequest", #1/1/1900#, GlobalSettings.Database, False))
            _Registry.CashDrawerID = 0
            Return rv
        End Get
    End Property
    ''' <summary>
    ''' Writes the request date under the drawer's scope using Registry.Priority.CashDrawer instead
    ''' of the site and station IDs. It passes the caller's UserID rather than the current user's.
    ''' The debug log line runs before the drawer ID is set.
    ''' </summary>
    Public Sub SetCashDrawerCountRequest(DrawerID As Integer, Value As Date, UserID As Integer)
        LogToLog4Net("Setting cashdrawerid of registry to " & DrawerID, EventLogType.Debug, New LogWrapper(Me.GetType()))
        _Registry.CashDrawerID = DrawerID
        _Registry.SaveSettingDB("CashdrawerCountRequest", Value, Registry.Priority.CashDrawer, GlobalSettings.Database, False, String.Empty, False, UserID)
        _Registry.CashDrawerID = 0
    End Sub

    ''' <summary>
    ''' Write-only. Stores the count text for the drawer, then may clear that drawer's open request,
    ''' all while CashDrawerID points at the drawer.
    ''' </summary>
    Public WriteOnly Property CashdrawerCountResponse(DrawerID As Integer) As String
        Set(ByVal value As String)
            _Registry.CashDrawerID = DrawerID
            _Registry.SaveSettingDB("CashdrawerCountResponse", value, Registry.Priority.CashDrawer, GlobalSettings.Database, False, String.Empty)
            ' Example: for "125.40", CDbl gives 125.4, which is greater than 0, so the request
            ' resets to #1/1/1900#. "0" is saved but leaves the request date unchanged. Text that
            ' CDbl cannot parse throws after the response has already been saved.
            If CDbl(value) > 0 Then _Registry.SaveSettingDB("CashdrawerCountRequest", #1/1/1900#, Registry.Priority.CashDrawer, GlobalSettings.Database, False, String.Empty)
            _Registry.CashDrawerID = 0
        End Set
    End Property
    ''' <summary>
    ''' Reads the stored response as an Integer, or -1 when nothing is stored. CInt rounds to the
    ''' nearest whole number with ties going to the even one, so a saved "125.40" comes back as 125
    ''' and "24.50" as 24.
    ''' </summary>
    Public Function GetCashDrawerCountResponse(DrawerID As Integer) As Integer
        _Registry.CashDrawerID = DrawerID
        GetCashDrawerCountResponse = CInt(_Registry.GetSettingDB("CashdrawerCountResponse", -1, GlobalSettings.Database, False))
        _Registry.CashDrawerID = 0
    End Function

    ''' <summary>
    ''' Stores a Long status per drawer under Registry.Priority.CashDrawer, scoped by CashDrawerID,
    ''' which is reset to 0 once the write returns.
    ''' </summary>
    Public Sub SetCashDrawerBalanceStatus(DrawerID As Integer, Value As Long)
        _Registry.CashDrawerID = DrawerID
        _Registry.SaveSettingDB("CashDrawerBalanceStatus", Value, Registry.Priority.CashDrawer, GlobalSettings.Database, False, String.Empty, False)
        _Registry.CashDrawerID = 0
    End Sub
    ''' <summary>
    ''' Reads back the value SetCashDrawerBalanceStatus wrote for the same drawer, or 0 when nothing
    ''' is stored. It sets and resets CashDrawerID the same way.
    ''' </summary>
    Public Function GetCashDrawerBalanceStatus(DrawerID As Integer) As Long
        _Registry.CashDrawerID = DrawerID
        GetCashDrawerBalanceStatus = CLng(_Registry.GetSettingDB("CashDrawerBalanceStatus", 0, GlobalSettings.Database, False, False))
        _Registry.CashDrawerID = 0
    End Function

#End Region


#Region " ProductFile Cache Settings "
    ''' <summary>
    ''' Falls back to 50 here and to 15 for ProductCacheDuration below. These are plain stored
    ''' numbers; no cache is built or sized in this file.
    ''' </summary>
    Public Property ProductCacheSize(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "ProductCacheSize")
            Return CInt(_Registry.GetSettingDB("ProductCacheSize", "50", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("ProductCacheSize", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property
    Public Property ProductCacheDuration(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "ProductCacheDuration")
            Return CInt(_Registry.GetSettingDB("ProductCacheDuration", "15", GlobalSettings.Database))
        End Get
        Set(ByVal Value As Integer)
            _Registry.SaveSettingDB("ProductCacheDuration", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property
#End Region

#Region " UI Feature Switches "



    ''' <summary>
    ''' Returns the raw stored text rather than a Boolean, so an unset value comes back as the text
    ''' CStr(False). The key comes from the _EstimateTaxOnCommissionsReports field rather than a
    ''' literal.
    ''' </summary>
    Public Property EstimateTaxOnCommissionsReports(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, _EstimateTaxOnCommissionsReports)
            Return _Registry.GetSettingDB(_EstimateTaxOnCommissionsReports, CStr(False), GlobalSettings.Database)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB(_EstimateTaxOnCommissionsReports, value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property



    ''' <summary>
    ''' The key is held in the _UseSecureFileDialog field. Reads False when unset, and the setter
    ''' passes the Boolean itself.
    ''' </summary>
    Public Property UseSecureFileDialog(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, _UseSecureFileDialog)
            Return CBool(_Registry.GetSettingDB(_UseSecureFileDialog, CStr(False), GlobalSettings.Database))
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB(_UseSecureFileDialog, value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property

#End Region

#Region " Calbemex Payments - Reset PINS "


    Public Property CalbemexResetPinsForFacility(FacilityID As Integer, Optional ControlName As String = "") As Boolean
        Get
            ' Each facility gets its own key: the _CalbemexResetPins text with the facility ID
            ' appended. For example, facility 12 appends "12". ControlHash and the stored row both
            ' use that combined key.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, _CalbemexResetPins & CStr(FacilityID))
            Return CBool(_Registry.GetSettingDB(_CalbemexResetPins & CStr(FacilityID), CStr(False), GlobalSettings.Database))
        End Get
        Set(ByVal value As Boolean)
            ' The setter uses the shorter SaveSettingDB overload, which takes only the key, value
            ' and database, without the site, station and user IDs the other setters pass.
            _Registry.SaveSettingDB(_CalbemexResetPins & CStr(FacilityID), value, GlobalSettings.Database)
        End Set
    End Property


#End Region

#Region " SQL Stats Updating "


    ''' <summary>
    ''' Defaults to True when unset, unlike every other Boolean property in this file, which default
    ''' to False.
    ''' </summary>
    Public Property SQLStatsUpdate(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, _SQLStatsUpdate)
            Return CBool(_Registry.GetSettingDB(_SQLStatsUpdate, CStr(True), GlobalSettings.Database))
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB(_SQLStatsUpdate, value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property


    ''' <summary>
    ''' Falls back to 7 when unset. The key comes from the _SQLStatsUpdateFrequency field.
    ''' </summary>
    Public Property SQLStatsUpdateFrequency(Optional ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, _SQLStatsUpdateFrequency)
            Return CInt(_Registry.GetSettingDB(_SQLStatsUpdateFrequency, CStr(7), GlobalSettings.Database))
        End Get
        Set(ByVal value As Integer)
            _Registry.SaveSettingDB(_SQLStatsUpdateFrequency, value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property


    ''' <summary>
    ''' The setter stores value.ToString, whose format follows the current culture, and the getter
    ''' parses it back with CDate under whatever culture is active at read time. The fallback
    ''' "1/1/1900" names the same day in either day-month order.
    ''' </summary>
    Public Property LastSQLStatsUpdate(Optional ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, _LastSQLStatsUpdate)
            Return CDate(_Registry.GetSettingDB(_LastSQLStatsUpdate, "1/1/1900", GlobalSettings.Database))
        End Get
        Set(ByVal value As Date)
            _Registry.SaveSettingDB(_LastSQLStatsUpdate, value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property

#End Region

#Region " Failed to add Unique Index to the Accounts Table "


    ''' <summary>
    ''' Returns the stored text as is, or empty text when nothing is stored. The key comes from the
    ''' _FailedToAddUniqueIndexToAccounts field.
    ''' </summary>
    Public Property FailedToAddUniqueIndexToAccounts(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, _FailedToAddUniqueIndexToAccounts)
            Return _Registry.GetSettingDB(_FailedToAddUniqueIndexToAccounts, "", GlobalSettings.Database)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB(_FailedToAddUniqueIndexToAccounts, value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property

#End Region

#Region " EnableDebtPayoffAtForfeiture "

    ''' <summary>
    ''' Reads False when unset, and the setter stores the Boolean with the site, station and user
    ''' IDs like most setters here.
    ''' </summary>
    Public Property EnableDebtPayoffAtForfeiture(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "EnableDebtPayoffAtForfeiture")
            Return CBool(_Registry.GetSettingDB("EnableDebtPayoffAtForfeiture", CStr(False), GlobalSettings.Database))
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("EnableDebtPayoffAtForfeiture", Value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property

#End Region

    ''' <summary>
    ''' A folder path kept as plain text, with empty text as the fallback. It sits outside any
    ''' region but follows the same ControlHash and save pattern as the other properties.
    ''' </summary>
    Public Property PostingDetailExportFolder(Optional ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then Me.ControlHash.Add(ControlName, "PostingDetailExportFolder")
            Return _Registry.GetSettingDB("PostingDetailExportFolder", "", GlobalSettings.Database)
        End Get
        Set(ByVal Value As String)
            _Registry.SaveSettingDB("PostingDetailExportFolder", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property
End Class
