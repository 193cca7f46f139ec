' Exposes backup scheduling, resident-tracking switches, fund IDs, purchase and receipt limits and
' the default export format as properties of the partial UserOptions class. Each one is backed by
' a named setting that is read with _Registry.GetSettingDB against the global database and written
' with _Registry.SaveSettingDB along with the current site, station and user IDs. Most getters
' take an optional control name and, when it is not empty, record in ControlHash which setting key
' that control shows, so a form can link controls to keys by reading each property once. Changing
' the backup time or the station backup path calls ScheduleBackup, which passes the stored site
' backup path and backup time to the database's own ScheduleBackup.
Imports libLockdown.SystemUtils
Imports libDebitCards.clsQueryHelper
Imports libSecurityProviders
Imports System.ServiceModel
Imports libINIFile
Imports libImageUtils
Imports libLockdown.Network.XMLDocHelper
Imports libLockdown.Network.clsLockdownService
Imports clDatabase
Imports clDatabase.clDatabase
Imports System.Net.Http
Imports libLockdown.TFOrderIO
Imports libLockdown.Network


Partial Public Class UserOptions

    ''' <summary>
    ''' The getter ignores ControlName and never registers in ControlHash, unlike most properties
    ''' here. When nothing is stored, the default text "3/12/2004" is returned as the Date.
    ''' </summary>
    Public Property DatabaseBackupTime(Optional ByVal ControlName As String = "") As Date
        Get
            ' The fourth argument is False here, as it is for the other two date settings in this
            ' file, while the flag and number settings pass True.
            Return _Registry.GetSettingDB("DBBackupTime", "3/12/2004", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(ByVal value As Date)
            ' Reads the stored time before saving so the comparison below sees the old value.
            ' Reading it after the save would always match, and the backup would never be
            ' rescheduled.
            Dim o As Date = DatabaseBackupTime
            ' Date.ToString formats with the current culture, so the stored text follows the
            ' machine's regional settings when it is saved and converted back.
            _Registry.SaveSettingDB("DBBackupTime", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
            ' Only a real change reschedules. Saving 02:00 over 02:00 gives 0 and skips
            ' ScheduleBackup, while 03:00 over 02:00 gives a nonzero result. Compare checks the
            ' full date and time, so the same clock time on a different date also counts as a
            ' change.
            If DateTime.Compare(value, o) <> 0 Then
                ScheduleBackup()
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter passes False as the sixth SaveSettingDB argument, where every other setter in
    ''' this file that passes that flag passes True. Keep that difference when copying this pattern.
    ''' </summary>
    Public Property DBBackupOnExit(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' A non-empty name is mapped to the storage key "DBBackupOnExit" so the form can tell
            ' which setting the control edits. An empty name skips this, and a Nothing name would
            ' throw on .Length.
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "DBBackupOnExit")
            End If
            ' Reads as False until a value has been saved.
            Return _Registry.GetSettingDB("DBBackupOnExit", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("DBBackupOnExit", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, False, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Unlike most flags here, this one defaults to "True", so daily backups are on until someone
    ''' turns them off.
    ''' </summary>
    Public Property DBBackupDaily(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DBBackupDaily")
            Return _Registry.GetSettingDB("DBBackupDaily", "True", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("DBBackupDaily", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The property name and the key differ: ControlHash and storage both use
    ''' "LastBackupDateSingle", so lookups by control must use that key.
    ''' </summary>
    Public Property LastBackupDate(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LastBackupDateSingle")
            End If
            ' Falls back to 1/1/1900 when unset, which is earlier than any date a real backup
            ' would save.
            Return _Registry.GetSettingDB("LastBackupDateSingle", "1/1/1900", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(ByVal value As Date)
            ' This setter passes False as the ninth SaveSettingDB argument, like
            ' LastAutoDebitReconcileDate, where the other setters here pass True. It also never
            ' reschedules anything.
            _Registry.SaveSettingDB("LastBackupDateSingle", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Same storage pattern as LastBackupDate: a culture-formatted date string, a 1/1/1900 default,
    ''' and False as both the fourth read flag and the ninth save flag.
    ''' </summary>
    Public Property LastAutoDebitReconcileDate(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LastAutoDebitReconcileDate")
            End If
            Return _Registry.GetSettingDB("LastAutoDebitReconcileDate", "1/1/1900", Globals.GlobalSettings.Database, False, False)
        End Get
        Set(ByVal value As Date)
            _Registry.SaveSettingDB("LastAutoDebitReconcileDate", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, False, "")
        End Set
    End Property

    ''' <summary>
    ''' Defaults to "True", like DBBackupDaily, so the warning is on until it is saved as False.
    ''' </summary>
    Public Property DBBackupWarning(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DBBackupWarning")
            Return _Registry.GetSettingDB("DBBackupWarning", "True", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("DBBackupWarning", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Defaults to "False". Setting it does not trigger ScheduleBackup; only the backup time and
    ''' station path setters do.
    ''' </summary>
    Public Property InactiveBackups(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "InactiveBackups")
            Return _Registry.GetSettingDB("InactiveBackups", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("InactiveBackups", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Takes no arguments and reads both inputs from the globals: the site-level DBBackupPath and
    ''' DatabaseBackupTime from the global UserOptions instance, which need not be Me. Because it
    ''' reads the stored time, callers must save first, as both setters here do.
    ''' </summary>
    Private Sub ScheduleBackup()
        Globals.GlobalSettings.Database.ScheduleBackup(Globals.GlobalSettings.SiteOptions.DBBackupPath, Globals.GlobalSettings.UserOptions.DatabaseBackupTime)
    End Sub

    ''' <summary>
    ''' Goes through GetPathRegistrySetting with the station's shared folder as the default, so an
    ''' unset path falls back to that folder. ControlName is handed to that helper instead of being
    ''' added to ControlHash here.
    ''' </summary>
    Public Property StationDatabaseBackupPath(Optional ByVal ControlName As String = "") As String
        Get
            ' The key is "DBBackupPath", the same name SiteOptions uses for the site path passed
            ' to ScheduleBackup, but here it goes through the station path helper.
            Return GetPathRegistrySetting(ControlName, "DBBackupPath", Globals.GlobalSettings.StationConfig.SharedFolder)
        End Get
        Set(ByVal value As String)
            ' Captures the current path before saving so the check below compares the old text
            ' with the new.
            Dim OriginalPath As String = StationDatabaseBackupPath
            SavePathRegistrySetting("DBBackupPath", value, True, True)
            ' Reschedules only when the text differs. ScheduleBackup takes its path from
            ' SiteOptions.DBBackupPath, not from this property.
            If value <> OriginalPath Then ScheduleBackup()
        End Set
    End Property

    ''' <summary>
    ''' Defaults to "False". It is stored as the text of the Boolean, as are the other flag settings
    ''' that use value.ToString.
    ''' </summary>
    Public Property UseNewAddressTracking(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "UseNewAddressTracking")
            Return _Registry.GetSettingDB("UseNewAddressTracking", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("UseNewAddressTracking", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Defaults to "False". It sits beside the two fund ID settings below, which are stored
    ''' separately and read independently.
    ''' </summary>
    Public Property EnableElectronicMonitoring(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "EnableElectronicMonitoring")
            End If
            Return _Registry.GetSettingDB("EnableElectronicMonitoring", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("EnableElectronicMonitoring", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The key keeps the spelling "ElectronicMontioringFundID". Changing that string in either the
    ''' getter or the setter would stop reading values already saved under it.
    ''' </summary>
    Public Property ElectronicMontioringFundID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ElectronicMontioringFundID")
            ' CInt turns the stored text into the fund ID. It gives 0 when unset and throws if the
            ' stored text is not numeric.
            Return CInt(_Registry.GetSettingDB("ElectronicMontioringFundID", "0", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal value As Integer)

            ' Integer.ToString of, for example, 12 stores "12", which CInt reads back as 12.
            _Registry.SaveSettingDB("ElectronicMontioringFundID", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as the monitoring fund ID: default "0", converted with CInt, saved as integer
    ''' text.
    ''' </summary>
    Public Property SupervisionFundID(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SupervisionFundID")
            End If
            Return CInt(_Registry.GetSettingDB("SupervisionFundID", "0", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal value As Integer)
            _Registry.SaveSettingDB("SupervisionFundID", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property


    ''' <summary>
    ''' Defaults to "False" and is registered under a key that matches its property name.
    ''' </summary>
    Public Property EnableUserAssignedEntities(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableUserAssignedEntities")
            Return _Registry.GetSettingDB("EnableUserAssignedEntities", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("EnableUserAssignedEntities", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Defaults to "False"; the setter uses the same flag arguments as most settings here.
    ''' </summary>
    Public Property FederalIDTracking(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "FederalIDTracking")
            Return _Registry.GetSettingDB("FederalIDTracking", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("FederalIDTracking", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Defaults to "False".
    ''' </summary>
    Public Property ScheduledReleaseTracking(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ScheduledReleaseTracking")
            ' CBool makes the conversion explicit here, while the other Boolean getters return the
            ' GetSettingDB result directly.
            Return CBool(_Registry.GetSettingDB("ScheduledReleaseTracking", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("ScheduledReleaseTracking", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Defaults to "False", so checks are not printed by default until this is saved as True.
    ''' </summary>
    Public Property PrintCheckByDefault(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PrintCheckByDefault")
            Return _Registry.GetSettingDB("PrintCheckByDefault", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("PrintCheckByDefault", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Each of the resident tracking flags from here down is a separate setting. Turning one on
    ''' does not change any other.
    ''' </summary>
    Public Property ResidentSSNTracked(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResidentSSNTracked")
            Return _Registry.GetSettingDB("ResidentSSNTracked", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("ResidentSSNTracked", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Defaults to "False" and is stored under its own property name.
    ''' </summary>
    Public Property ResidentDriversLicenseTracked(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResidentDriversLicenseTracked")
            Return _Registry.GetSettingDB("ResidentDriversLicenseTracked", "False", Globals.GlobalSettings.Database, True, False)

        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("ResidentDriversLicenseTracked", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Defaults to "False" and is stored under its own property name.
    ''' </summary>
    Public Property ResidentDOCNumberTracked(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResidentDOCNumberTracked")
            Return _Registry.GetSettingDB("ResidentDOCNumberTracked", "False", Globals.GlobalSettings.Database, True, False)

        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("ResidentDOCNumberTracked", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Defaults to "False" and is stored under its own property name.
    ''' </summary>
    Public Property ResidentMiscIDTracked(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResidentMiscIDTracked")
            Return _Registry.GetSettingDB("ResidentMiscIDTracked", "False", Globals.GlobalSettings.Database, True, False)

        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("ResidentMiscIDTracked", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Defaults to "False" and is stored under its own property name.
    ''' </summary>
    Public Property ResidentOPUSIDTracked(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResidentOPUSIDTracked")
            Return _Registry.GetSettingDB("ResidentOPUSIDTracked", "False", Globals.GlobalSettings.Database, True, False)

        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("ResidentOPUSIDTracked", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' From here the resident flags use short storage keys such as "ResGenderTrack" that differ
    ''' from the property names. Gender defaults to "True".
    ''' </summary>
    Public Property ResidentGenderTracked(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' ControlHash receives the storage key, not the property name, so code that maps
            ' controls back to settings must use "ResGenderTrack".
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResGenderTrack")
            Return _Registry.GetSettingDB("ResGenderTrack", "True", Globals.GlobalSettings.Database, True, False)

        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("ResGenderTrack", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Stored under "ResBookInTrack" and defaults to "False".
    ''' </summary>
    Public Property ResidentBookInTracked(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResBookInTrack")
            Return _Registry.GetSettingDB("ResBookInTrack", "False", Globals.GlobalSettings.Database, True, False)

        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("ResBookInTrack", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Stored under "ResEthnicTrack" and defaults to "False".
    ''' </summary>
    Public Property ResidentEthnicTracked(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResEthnicTrack")
            Return _Registry.GetSettingDB("ResEthnicTrack", "False", Globals.GlobalSettings.Database, True, False)

        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("ResEthnicTrack", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Stored under "ResBirthdayTrack" and, like gender, defaults to "True".
    ''' </summary>
    Public Property ResidentBirthdayTracked(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResBirthdayTrack")
            Return _Registry.GetSettingDB("ResBirthdayTrack", "True", Globals.GlobalSettings.Database, True, False)

        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("ResBirthdayTrack", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Stored under "ResPrivilegeTrack" and defaults to "False".
    ''' </summary>
    Public Property ResidentPrivilegeTracked(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResPrivilegeTrack")
            Return _Registry.GetSettingDB("ResPrivilegeTrack", "False", Globals.GlobalSettings.Database, True, False)

        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("ResPrivilegeTrack", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Stored under "ResAddressTrack". This is separate from UseNewAddressTracking above, which has
    ''' its own key.
    ''' </summary>
    Public Property ResidentAddressTracked(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResAddressTrack")
            Return _Registry.GetSettingDB("ResAddressTrack", "False", Globals.GlobalSettings.Database, True, False)

        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("ResAddressTrack", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Stored under "ResAutoID" and defaults to "False".
    ''' </summary>
    Public Property ResidentAutoID(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResAutoID")
            Return _Registry.GetSettingDB("ResAutoID", "False", Globals.GlobalSettings.Database, True, False)

        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("ResAutoID", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Stored under "ResLocFields" and reads as 3 when unset.
    ''' </summary>
    Public Property ResidentLocationFields(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResLocFields")
            Return _Registry.GetSettingDB("ResLocFields", "3", Globals.GlobalSettings.Database, True, False)

        End Get
        Set(ByVal value As Long)
            ' Negative values are ignored and the old setting stays: -1 is dropped, while 0 or 5
            ' is saved. The Long itself is passed to SaveSettingDB rather than its ToString text.
            If value > -1 Then _Registry.SaveSettingDB("ResLocFields", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")

        End Set
    End Property
    ''' <summary>
    ''' Stored under "MaxPurchaseAmount" and reads as 100000 when unset.
    ''' </summary>
    Public Property ResidentMaxPurchaseAmount(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "MaxPurchaseAmount")
            Return _Registry.GetSettingDB("MaxPurchaseAmount", "100000", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Long)
            ' Only positive amounts are saved. Setting 0 or -50 keeps the previous limit, so this
            ' setter cannot bring the limit down to zero.
            If value > 0 Then _Registry.SaveSettingDB("MaxPurchaseAmount", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Stored under "MaxReceiptBalance" and reads as 0 when unset.
    ''' </summary>
    Public Property ResidentMaxReceiptBalance(Optional ByVal ControlName As String = "") As Long
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "MaxReceiptBalance")
            Return _Registry.GetSettingDB("MaxReceiptBalance", "0", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Long)
            ' Zero is accepted here, unlike the purchase limit; only negative values are skipped.
            ' For example, 0 saves and -1 leaves the old balance limit.
            If value >= 0 Then _Registry.SaveSettingDB("MaxReceiptBalance", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' Works alongside ResidentMaxReceiptBalance as a separate on/off setting and defaults to
    ''' "False".
    ''' </summary>
    Public Property EnableResidentMaxReceiptBalance(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "EnableResidentMaxReceiptBalance")
            Return _Registry.GetSettingDB("EnableResidentMaxReceiptBalance", "False", Globals.GlobalSettings.Database, True, False)
        End Get
        Set(ByVal value As Boolean)
                ' Passes the Boolean itself rather than its ToString text, unlike most flag
                ' setters in this file.
                _Registry.SaveSettingDB("EnableResidentMaxReceiptBalance", value, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' When unset, the default CStr(1) reads back as the OrderFormatEnum member whose value is 1.
    ''' </summary>
    Public Property DefaultExportFormat(Optional ByVal ControlName As String = "") As OrderFormatEnum
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "DefaultExportFormat")
            ' The stored text goes through CInt and then CType. Non-numeric text throws, and a
            ' number with no matching member still converts because CType to an enum does not
            ' check membership.
            Return CType(CInt(_Registry.GetSettingDB("DefaultExportFormat", CStr(1), Globals.GlobalSettings.Database, True, False)), OrderFormatEnum)
        End Get
        Set(ByVal Value As TFOrderIO.OrderFormatEnum)
            ' The enum is saved as its integer text, so for example value 2 is saved as "2".
            _Registry.SaveSettingDB("DefaultExportFormat", CStr(CInt(Value)), GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID)
        End Set
    End Property
End Class
