' Adds interface on/off switches, import and export folders, export times and the IXVELIO balance
' import stamp to UserOptions. Switches and times are kept as text in the settings database:
' getters fetch their key through _Registry.GetSettingDB and convert it explicitly with CBool or
' CDate, and setters write value.ToString through _Registry.SaveSettingDB. Folder properties hand
' their key and the station's SiteFolder to GetPathRegistrySetting and save through
' SavePathRegistrySetting. Non-folder getters record a non-empty ControlName in ControlHash, which
' is shared with the rest of the class, while folder getters pass it to the helper. Each
' non-folder setter except IXVELIOLastBalanceImport's passes the site, station and user IDs from
' Globals.GlobalSettings.
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.ServiceModel
Imports System.Management
Imports Xceed.Zip
Imports Xceed.FileSystem
Imports System.Security
Imports libLockdown.ConsoleEnhancementInterop
Imports log4net
Partial Public Class UserOptions

#Region "Interfaces"


    ''' <summary>
    ''' Pattern shared by every Boolean switch below. The getter records ControlName against the
    ''' key, then converts the stored text with CBool. The setter writes value.ToString ("True" or
    ''' "False") under the same key, along with the current site, station and user IDs. The key
    ''' literal appears three times in each property, and all three must stay identical.
    ''' </summary>
    Public Property NewWorld2InterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            ' An empty ControlName skips the mapping, so plain reads from code leave ControlHash
            ' untouched.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "NewWorld2InterfaceEnabled")
            ' CBool accepts "True" or "False" in any letter case, and numeric text where zero is
            ' False and anything else True. Any other stored text throws InvalidCastException.
            Return CBool(_Registry.GetSettingDB("NewWorld2InterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            ' Needs Globals.GlobalSettings.Site, Station and CurrentUser all set. A save while any
            ' of them is Nothing throws NullReferenceException.
            _Registry.SaveSettingDB("NewWorld2InterfaceEnabled", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Reads from its own key. Enabling it changes no other interface setting, since each property
    ''' reads and writes only its own literal.
    ''' </summary>
    Public Property SoutheasternSoftware1InterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SoutheasternSoftware1InterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("SoutheasternSoftware1InterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            ' Writes value.ToString, which gives text in the same form as the "False" fallback. A
            ' fresh key and a saved key therefore convert through CBool the same way.
            _Registry.SaveSettingDB("SoutheasternSoftware1InterfaceEnabled", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The "False" fallback applies only while the key has never been saved. Once False is saved,
    ''' CBool reads the stored text instead, with the same result.
    ''' </summary>
    Public Property SmartJAILInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SmartJAILInterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("SmartJAILInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("SmartJAILInterfaceEnabled", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' A fresh database reads this switch as False, so the interface stays off until True is saved.
    ''' </summary>
    Public Property HDIResidentInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "HDIResidentInterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("HDIResidentInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("HDIResidentInterfaceEnabled", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Stored apart from ProPhoenixInterfaceEnabled below. Nothing here ties the two, so this one
    ''' can read True while that switch reads False.
    ''' </summary>
    Public Property ProPhoenixInterfaceClosesEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ProPhoenixInterfaceClosesEnabled")
            Return CBool(_Registry.GetSettingDB("ProPhoenixInterfaceClosesEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ProPhoenixInterfaceClosesEnabled", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' This getter does not consult ProPhoenixInterfaceClosesEnabled, so code that needs both
    ''' values must read both properties.
    ''' </summary>
    Public Property ProPhoenixInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ProPhoenixInterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("ProPhoenixInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ProPhoenixInterfaceEnabled", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Nothing is cached in this property itself; each read calls GetSettingDB again.
    ''' </summary>
    Public Property SyvetraInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "SyvetraInterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("SyvetraInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("SyvetraInterfaceEnabled", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Has a companion, PoliceCentral2NoBalanceRelease, stored under a separate key, and this
    ''' getter does not read it.
    ''' </summary>
    Public Property PoliceCentral2InterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PoliceCentral2InterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("PoliceCentral2InterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("PoliceCentral2InterfaceEnabled", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Read without checking PoliceCentral2InterfaceEnabled, so it can be True while that interface
    ''' switch is False.
    ''' </summary>
    Public Property PoliceCentral2NoBalanceRelease(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "PoliceCentral2NoBalanceRelease")
            Return CBool(_Registry.GetSettingDB("PoliceCentral2NoBalanceRelease", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("PoliceCentral2NoBalanceRelease", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property LANTEBEXInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "LANTEBEXInterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("LANTEBEXInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            ' Each save passes, in order: the key, the text, the site, station and user IDs, two
            ' True flags, the database, a True flag and an empty string. Keep that order when
            ' copying this line for a new switch.
            _Registry.SaveSettingDB("LANTEBEXInterfaceEnabled", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The property name and the key both read JalteLinSoftwareEnabled, without the word Interface
    ''' that the neighbouring switches carry. The key must keep that exact spelling to reach values
    ''' already saved.
    ''' </summary>
    Public Property JalteLinSoftwareEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "JalteLinSoftwareEnabled")
            Return CBool(_Registry.GetSettingDB("JalteLinSoftwareEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("JalteLinSoftwareEnabled", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property VisionsInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "VisionsInterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("VisionsInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("VisionsInterfaceEnabled", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property
    ''' <summary>
    ''' GEO1 and GEONoPadding are two separate keys, and this getter does not read the padding
    ''' switch.
    ''' </summary>
    Public Property GEO1InterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GEO1InterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("GEO1InterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("GEO1InterfaceEnabled", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Read independently of GEO1InterfaceEnabled, so it can hold True while GEO1 is off.
    ''' </summary>
    Public Property GEONoPaddingInterfaceEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "GEONoPaddingInterfaceEnabled")
            Return CBool(_Registry.GetSettingDB("GEONoPaddingInterfaceEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("GEONoPaddingInterfaceEnabled", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The property name and the stored key differ: the key is "ResPhotosEnabled". Renaming the
    ''' property does not move the data, and changing the key strands values already saved under the
    ''' old one.
    ''' </summary>
    Public Property ResidentPhotosEnabled(Optional ControlName As String = "") As Boolean
        Get
            ' ControlHash receives the stored key "ResPhotosEnabled", not the property name, so
            ' code mapping controls back to keys sees that shorter name.
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "ResPhotosEnabled")
            Return CBool(_Registry.GetSettingDB("ResPhotosEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("ResPhotosEnabled", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Folder settings go through GetPathRegistrySetting and SavePathRegistrySetting instead of
    ''' GetSettingDB, with the station's SiteFolder passed to the read. ControlName is forwarded to
    ''' that helper rather than added to ControlHash here, so new folder settings should use the
    ''' same pair of helpers.
    ''' </summary>
    Public Property ImportFolder(Optional ControlName As String = "") As String
        Get
            Return GetPathRegistrySetting(ControlName, "ImportFolder", Globals.GlobalSettings.StationConfig.SiteFolder)
        End Get
        Set(value As String)
            ' Passes the same two True flags as every folder setter in this file.
            SavePathRegistrySetting("ImportFolder", value, True, True)
        End Set
    End Property

    ''' <summary>
    ''' Resolved like ImportFolder, with the station's SiteFolder passed in, but under its own key.
    ''' </summary>
    Public Property CalrevelExportFolder(Optional ControlName As String = "") As String
        Get
            Return GetPathRegistrySetting(ControlName, "CalrevelExportFolder", Globals.GlobalSettings.StationConfig.SiteFolder)
        End Get
        Set(value As String)
            SavePathRegistrySetting("CalrevelExportFolder", value, True, True)
        End Set
    End Property

    ''' <summary>
    ''' The IXVELIO balance import keeps its switch, last-run stamp and folder under three separate
    ''' keys. Turning the switch off leaves the folder and stamp stored.
    ''' </summary>
    Public Property IXVELIOBalanceImportEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IXVELIOBalanceImportEnabled")
            ' Read on its own, without consulting the folder or last-import keys, so an enabled
            ' import with an unset folder still reads True here.
            Return CBool(_Registry.GetSettingDB("IXVELIOBalanceImportEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("IXVELIOBalanceImportEnabled", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Unlike every other setting in this file, the setter uses the Priority.Site overload of
    ''' SaveSettingDB and passes no site, station or user ID.
    ''' </summary>
    Public Property IXVELIOLastBalanceImport(Optional ControlName As String = "") As DateTime
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IXVELIOLastBalanceImport")
            ' "1/1/1900" reads the same whether the current culture puts day or month first, so
            ' the default parses under either order. Stored values are written by
            ' DateTime.ToString and read back by CDate, both using the current culture. If the
            ' culture changes between save and read, any date whose day is 12 or less can come
            ' back with day and month swapped.
            Return CDate(_Registry.GetSettingDB("IXVELIOLastBalanceImport", "1/1/1900", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As DateTime)
            ' value.ToString uses the current culture, so the text saved here is only as portable
            ' as the culture that reads it back in the getter.
            _Registry.SaveSettingDB("IXVELIOLastBalanceImport", value.ToString, clDatabase.Registry.Priority.Site, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The balance import folder is resolved by the path helpers. Changing it leaves
    ''' IXVELIOLastBalanceImport untouched.
    ''' </summary>
    Public Property IXVELIOBalanceImportFolder(Optional ControlName As String = "") As String
        Get
            Return GetPathRegistrySetting(ControlName, "IXVELIOBalanceImportFolder", Globals.GlobalSettings.StationConfig.SiteFolder)
        End Get
        Set(value As String)
            SavePathRegistrySetting("IXVELIOBalanceImportFolder", value, True, True)
        End Set
    End Property

    ''' <summary>
    ''' Its folder is IXVELIOResidentImportFolder, defined with the export settings, and this getter
    ''' does not read it.
    ''' </summary>
    Public Property IXVELIOResidentImportEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IXVELIOResidentImportEnabled")
            Return CBool(_Registry.GetSettingDB("IXVELIOResidentImportEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("IXVELIOResidentImportEnabled", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Paired with IXVELIOPropertyImportFolder below, but the two share nothing beyond their key
    ''' prefix, and each is read and saved on its own.
    ''' </summary>
    Public Property IXVELIOPropertyImportEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IXVELIOPropertyImportEnabled")
            Return CBool(_Registry.GetSettingDB("IXVELIOPropertyImportEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("IXVELIOPropertyImportEnabled", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property IXVELIOPropertyImportFolder(Optional ControlName As String = "") As String
        Get
            ' Reads Globals.GlobalSettings.StationConfig.SiteFolder before calling the helper, so
            ' a StationConfig of Nothing makes this getter throw NullReferenceException.
            Return GetPathRegistrySetting(ControlName, "IXVELIOPropertyImportFolder", Globals.GlobalSettings.StationConfig.SiteFolder)
        End Get
        Set(value As String)
            SavePathRegistrySetting("IXVELIOPropertyImportFolder", value, True, True)
        End Set
    End Property

    ''' <summary>
    ''' The IXVELIO order export time and folder are the separate keys IXVELIOOrderExportTime and
    ''' IXVELIOOrderExportFolder, and none of them is read here.
    ''' </summary>
    Public Property IXVELIOOrderExportEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IXVELIOOrderExportEnabled")
            Return CBool(_Registry.GetSettingDB("IXVELIOOrderExportEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("IXVELIOOrderExportEnabled", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The KSDOCJUV order and credit settings mirror their IXVELIO counterparts but live under
    ''' their own keys. Enabling, disabling or moving the folder of one export does not change the
    ''' other.
    ''' </summary>
    Public Property KSDOCJUVOrderExportEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "KSDOCJUVOrderExportEnabled")
            Return CBool(_Registry.GetSettingDB("KSDOCJUVOrderExportEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("KSDOCJUVOrderExportEnabled", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' KSDOCJUVOrderExportFolder below is a separate key, so both can be set, even to the same
    ''' path, without one overwriting the other.
    ''' </summary>
    Public Property IXVELIOOrderExportFolder(Optional ControlName As String = "") As String
        Get
            Return GetPathRegistrySetting(ControlName, "IXVELIOOrderExportFolder", Globals.GlobalSettings.StationConfig.SiteFolder)
        End Get
        Set(value As String)
            SavePathRegistrySetting("IXVELIOOrderExportFolder", value, True, True)
        End Set
    End Property

    Public Property KSDOCJUVOrderExportFolder(Optional ControlName As String = "") As String
        Get
            Return GetPathRegistrySetting(ControlName, "KSDOCJUVOrderExportFolder", Globals.GlobalSettings.StationConfig.SiteFolder)
        End Get
        Set(value As String)
            SavePathRegistrySetting("KSDOCJUVOrderExportFolder", value, True, True)
        End Set
    End Property

    ''' <summary>
    ''' CDate of the time-only default "12:00 AM" gives midnight on 1/1/0001, the Date minimum. The
    ''' setter writes value.ToString, which includes the date part, so the stored text keeps
    ''' whatever date the caller's value carried alongside the time.
    ''' </summary>
    Public Property IXVELIOOrderExportTime(Optional ControlName As String = "") As DateTime
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IXVELIOOrderExportTime")
            ' CDate throws InvalidCastException if the stored text is not a date or time it can
            ' parse under the current culture.
            Return CDate(_Registry.GetSettingDB("IXVELIOOrderExportTime", "12:00 AM", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As DateTime)
            ' Stored with the date part as well as the time, like the other export times. Code
            ' comparing it as a daily time should use only its time of day.
            _Registry.SaveSettingDB("IXVELIOOrderExportTime", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' A separate key with the same "12:00 AM" fallback, so an unset time for either order export
    ''' reads as midnight.
    ''' </summary>
    Public Property KSDOCJUVOrderExportTime(Optional ControlName As String = "") As DateTime
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "KSDOCJUVOrderExportTime")
            Return CDate(_Registry.GetSettingDB("KSDOCJUVOrderExportTime", "12:00 AM", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As DateTime)
            _Registry.SaveSettingDB("KSDOCJUVOrderExportTime", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' The credit export settings repeat the order export set: a switch, folder and time for
    ''' IXVELIO and for KSDOCJUV. The one exception is the KSDOCJUV credit time, which is kept with
    ''' the gross sales settings.
    ''' </summary>
    Public Property IXVELIOCreditExportEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IXVELIOCreditExportEnabled")
            Return CBool(_Registry.GetSettingDB("IXVELIOCreditExportEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("IXVELIOCreditExportEnabled", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    Public Property KSDOCJUVCreditExportEnabled(Optional ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "KSDOCJUVCreditExportEnabled")
            Return CBool(_Registry.GetSettingDB("KSDOCJUVCreditExportEnabled", "False", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As Boolean)
            _Registry.SaveSettingDB("KSDOCJUVCreditExportEnabled", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property

    ''' <summary>
    ''' Read through the helper with StationConfig.SiteFolder, like every folder property in this
    ''' file.
    ''' </summary>
    Public Property IXVELIOCreditExportFolder(Optional ControlName As String = "") As String
        Get
            Return GetPathRegistrySetting(ControlName, "IXVELIOCreditExportFolder", Globals.GlobalSettings.StationConfig.SiteFolder)
        End Get
        Set(value As String)
            SavePathRegistrySetting("IXVELIOCreditExportFolder", value, True, True)
        End Set
    End Property

    Public Property KSDOCJUVCreditExportFolder(Optional ControlName As String = "") As String
        Get
            Return GetPathRegistrySetting(ControlName, "KSDOCJUVCreditExportFolder", Globals.GlobalSettings.StationConfig.SiteFolder)
        End Get
        Set(value As String)
            SavePathRegistrySetting("KSDOCJUVCreditExportFolder", value, True, True)
        End Set
    End Property

    ''' <summary>
    ''' Converted with an explicit CDate. The KSDOCJUV credit time kept with the gross sales
    ''' settings relies on the conversion at Return instead.
    ''' </summary>
    Public Property IXVELIOCreditExportTime(Optional ControlName As String = "") As DateTime
        Get
            If ControlName.Length > 0 Then ControlHash.Add(ControlName, "IXVELIOCreditExportTime")
            Return CDate(_Registry.GetSettingDB("IXVELIOCreditExportTime", "12:00 AM", Globals.GlobalSettings.Database, True, False))
        End Get
        Set(value As DateTime)
            ' Saved with the current site, station and user IDs, unlike IXVELIOLastBalanceImport,
            ' which uses the Priority.Site overload.
            _Registry.SaveSettingDB("IXVELIOCreditExportTime", value.ToString, Globals.GlobalSettings.Site.SiteID, Globals.GlobalSettings.Station.StationID, Globals.GlobalSettings.CurrentUser.UserID, True, True, Globals.GlobalSettings.Database, True, "")
        End Set
    End Property



#End Region

End Class
