' Exposes installation options as properties of the partial UserOptions class, each backed by one
' named setting that _Registry reads from and writes to GlobalSettings.Database. Every getter
' follows the same path: if a ControlName is passed, it first records that control name against
' the setting key in ControlHash, then asks GetSettingDB for the stored value with a default given
' as text, and returns the result as the property's type. Setters turn the value into text and
' save it in one of two ways: with the current site, station and user IDs plus flags, or with a
' Registry.Priority level. The shared state is _Registry, ControlHash and GlobalSettings. The
' ID-based setters dereference GlobalSettings.Site, Station and CurrentUser, so those must be set
' before any of these setters runs.
Imports System.IO
Imports System.Linq
Imports clDatabase

Partial Public Class UserOptions

#Region "User Permissions"

#Region "Maintenance Module"
#Region "System Administration"

#Region "Database Tasks"
    ''' <summary>
    ''' Boolean option whose key comes from the _CloseBondsOnRelease field rather than a literal.
    ''' ControlHash, the read and the save all use that same field, so changing the field's value
    ''' moves all three to a new key together. The text default "False" becomes False on return.
    ''' </summary>
    Public Property CloseBondsOnRelease(Optional ByVal ControlName As String = "") As Boolean
        Get
            ' A caller that omits ControlName skips registration and just reads the value. Passing
            ' Nothing explicitly would fail here, because .Length is called on it.
            If ControlName.Length > 0 Then
                ' Records the control name against the setting key, not against the current value.
                ' The registration repeats on every read that passes a name.
                ControlHash.Add(ControlName, _CloseBondsOnRelease)
            End If
            ' The field-keyed reads pass False as the fourth argument, while
            ' UnitTestCenterDirectory passes True. Keep each as it is when copying this pattern.
            Return _Registry.GetSettingDB(_CloseBondsOnRelease, "False", GlobalSettings.Database, False)
        End Get
        Set(ByVal value As Boolean)
            ' Saves with the current site, station and user IDs and both flags True, and without
            ' the trailing argument that most literal-keyed ID setters add. The other field-keyed
            ' Booleans and LastFullResidentWebExport use the same True, True shape.
            _Registry.SaveSettingDB(_CloseBondsOnRelease, value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Directory setting whose default is built from the process's current directory. The default
    ''' string is computed on every read, even when a stored value exists, because it is evaluated
    ''' before GetSettingDB is called.
    ''' </summary>
    Public Property UnitTestCenterDirectory(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, _UnitTestCenterDirectory)
            End If
            ' Splits the current directory on backslashes and keeps the segments before the first
            ' one exactly equal to "slnLockdown"; the match is case-sensitive. It then rejoins
            ' them and appends \TestFiles. Example: C:\work\slnLockdown\bin\Debug gives
            ' C:\work\TestFiles. C:\app\bin has no such segment, so every segment is kept and the
            ' result is C:\app\bin\TestFiles.
            Dim defaultDir = String.Join("\", Directory.GetCurrentDirectory().Split("\"c).TakeWhile(Function(s) Not s.Equals("slnLockdown"))) & "\TestFiles"
            Return _Registry.GetSettingDB(_UnitTestCenterDirectory, defaultDir, GlobalSettings.Database, True)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB(_UnitTestCenterDirectory, value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

#End Region '#Region "System Administration"

#End Region '#Region "Maintenance Module"

#Region "Site"


    ''' <summary>
    ''' Boolean option where the ControlHash entry and the storage key are the same literal as the
    ''' property name, so renaming the property does not rename the stored setting.
    ''' </summary>
    Public Property UseDOBAndNewDOCIDFields(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "UseDOBAndNewDOCIDFields")
            End If
            Return _Registry.GetSettingDB("UseDOBAndNewDOCIDFields", "False", GlobalSettings.Database)
        End Get
        Set(ByVal value As Boolean)
            ' Unlike the field-keyed Boolean setters, this save passes an extra trailing True
            ' after the database. Most of the literal-keyed ID setters below pass it too.
            _Registry.SaveSettingDB("UseDOBAndNewDOCIDFields", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Boolean option defaulting to False. Its getter has the same shape as the ID-saved options;
    ''' only the setter takes the priority form.
    ''' </summary>
    Public Property ComAppDebitWSInterfaceEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ComAppDebitWSInterfaceEnabled")
            End If
            Return _Registry.GetSettingDB("ComAppDebitWSInterfaceEnabled", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            ' This SaveSettingDB overload takes a priority in place of site, station and user IDs.
            ' The value is saved at Registry.Priority.Global.
            _Registry.SaveSettingDB("ComAppDebitWSInterfaceEnabled", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, True)
        End Set
    End Property
    ''' <summary>
    ''' Count option whose default text "4" is returned as the Integer 4. Any stored text must also
    ''' convert to a whole number for the read to succeed.
    ''' </summary>
    Public Property NumberOfEmailConnectorThreads(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "NumberOfEmailConnectorThreads")
            End If
            Return _Registry.GetSettingDB("NumberOfEmailConnectorThreads", "4", GlobalSettings.Database)
        End Get
        Set(ByVal value As Integer)
            ' The first flag is False here, as for the batch sizes, limits, keys, paths and
            ' intervals below. The field-keyed Booleans and the endpoints pass True.
            _Registry.SaveSettingDB("NumberOfEmailConnectorThreads", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' The storage key is the literal "_TokenizedDebitServiceEndpoint", which has a leading
    ''' underscore the property name lacks.
    ''' </summary>
    Public Property TokenizedDebitServiceEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ' The ControlHash entry, the read and the save all use the underscored key text. A
                ' change to the key must touch all three or the control mapping and stored value
                ' drift apart.
                ControlHash.Add(ControlName, "_TokenizedDebitServiceEndpoint")
            End If
            ' The default is a fixed service address given as text. The setter stores value as
            ' given, without calling ToString.
            Return _Registry.GetSettingDB("_TokenizedDebitServiceEndpoint", "https://deposits.example/services/TokenizedDebitCardsService.svc?wsdl", GlobalSettings.Database)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("_TokenizedDebitServiceEndpoint", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Endpoint setting with the same shape as TokenizedDebitServiceEndpoint, but keyed by the
    ''' plain property name and with its own fixed default address.
    ''' </summary>
    Public Property LockdownTransferEndpoint(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LockdownTransferEndpoint")
            End If
            Return _Registry.GetSettingDB("LockdownTransferEndpoint", "https://deposits.example/services/LockdownTransfer.svc?wsdl", GlobalSettings.Database)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("LockdownTransferEndpoint", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Token text read from the database. The getter returns whatever text is stored, with no
    ''' trimming or checking here.
    ''' </summary>
    Public Property LockdownTransferAccessToken(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LockdownTransferAccessToken")
            End If
            Return _Registry.GetSettingDB("LockdownTransferAccessToken", "", GlobalSettings.Database)
        End Get
        Set(ByVal value As String)
            ' This is the only setting here saved at Registry.Priority.Site rather than
            ' Priority.Global or explicit IDs.
            _Registry.SaveSettingDB("LockdownTransferAccessToken", value, Registry.Priority.Site, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Batch size returned as Integer. It is saved with the first flag False, like the other count
    ''' and limit settings.
    ''' </summary>
    Public Property LockdownTransferResidentBatchQty(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LockdownTransferResidentBatchQty")
            End If
            ' The default batch size is 50 residents. SyvedexResidentBatchQty uses the same
            ' default but is a separate key.
            Return _Registry.GetSettingDB("LockdownTransferResidentBatchQty", "50", GlobalSettings.Database)
        End Get
        Set(ByVal value As Integer)
            _Registry.SaveSettingDB("LockdownTransferResidentBatchQty", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True)
        End Set
    End Property

    Public Property SyvedexResidentBatchQty(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "SyvedexResidentBatchQty")
            End If
            Return _Registry.GetSettingDB("SyvedexResidentBatchQty", "50", GlobalSettings.Database)
        End Get
        Set(ByVal value As Integer)
            _Registry.SaveSettingDB("SyvedexResidentBatchQty", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Field-keyed Boolean built like CloseBondsOnRelease. It uses the key from
    ''' _CalendarEventExportEnabled, False as the fourth read argument, and both save flags True
    ''' with no trailing argument.
    ''' </summary>
    Public Property CalendarEventExportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, _CalendarEventExportEnabled)
            End If
            Return _Registry.GetSettingDB(_CalendarEventExportEnabled, "False", GlobalSettings.Database, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB(_CalendarEventExportEnabled, value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Enum-typed option. The default text "1" converts to whichever
    ''' TFFileIOBase.CalendarEventFormats member has the underlying value 1.
    ''' </summary>
    Public Property CalendarEventUploadFormat(Optional ByVal ControlName As String = "") As TFFileIOBase.CalendarEventFormats
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CalendarEventUploadFormat")
            End If
            Return _Registry.GetSettingDB("CalendarEventUploadFormat", "1", GlobalSettings.Database)
        End Get
        Set(ByVal value As TFFileIOBase.CalendarEventFormats)
            ' Saved at Registry.Priority.Global. The text written is value.ToString of the enum.
            _Registry.SaveSettingDB("CalendarEventUploadFormat", value.ToString, Registry.Priority.Global, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Path text read at whatever level it was stored. No existence or format check happens here.
    ''' </summary>
    Public Property CalendarEventImportPath(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "CalendarEventImportPath")
            End If
            Return _Registry.GetSettingDB("CalendarEventImportPath", "", GlobalSettings.Database)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("CalendarEventImportPath", value.ToString, Registry.Priority.Global, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Field-keyed Boolean with the same shape as CalendarEventExportEnabled, using the key held in
    ''' _VisitationScheduleUploadEnabled.
    ''' </summary>
    Public Property VisitationScheduleUploadEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, _VisitationScheduleUploadEnabled)
            End If
            Return _Registry.GetSettingDB(_VisitationScheduleUploadEnabled, "False", GlobalSettings.Database, False)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB(_VisitationScheduleUploadEnabled, value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as CalendarEventUploadFormat. The default "1" converts to the
    ''' TFFileIOBase.VisitationScheduleFormats member with underlying value 1.
    ''' </summary>
    Public Property VisitationScheduleUploadFormat(Optional ByVal ControlName As String = "") As TFFileIOBase.VisitationScheduleFormats
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "VisitationScheduleUploadFormat")
            End If
            Return _Registry.GetSettingDB("VisitationScheduleUploadFormat", "1", GlobalSettings.Database)
        End Get
        Set(ByVal value As TFFileIOBase.VisitationScheduleFormats)
            _Registry.SaveSettingDB("VisitationScheduleUploadFormat", value.ToString, Registry.Priority.Global, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Global path setting. The getter returns the stored text unchanged, and the setter writes
    ''' value.ToString at global priority.
    ''' </summary>
    Public Property VisitationScheduleImportPath(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "VisitationScheduleImportPath")
            End If
            Return _Registry.GetSettingDB("VisitationScheduleImportPath", "", GlobalSettings.Database)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("VisitationScheduleImportPath", value.ToString, Registry.Priority.Global, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Enum-typed option from LockdownTransfer. The default CStr(0) is the text "0", which converts
    ''' to the member with underlying value 0.
    ''' </summary>
    Public Property ManualResidentUploadType(Optional ByVal ControlName As String = "") As LockdownTransfer.ILockdownTransferResidentUploadTypes
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "ManualResidentUploadType")
            End If
            Return _Registry.GetSettingDB("ManualResidentUploadType", CStr(0), GlobalSettings.Database)
        End Get
        Set(ByVal value As LockdownTransfer.ILockdownTransferResidentUploadTypes)
            ' CStr on an enum yields its underlying number, so the stored text is numeric: a
            ' member valued 2 is saved as "2". This matches the numeric form of the default.
            _Registry.SaveSettingDB("ManualResidentUploadType", CStr(value), Registry.Priority.Global, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other Booleans in this file, this one defaults to "True", so it reads as enabled
    ''' until False is saved.
    ''' </summary>
    Public Property WebserviceGCDepositImportingEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WebserviceGCDepositImportingEnabled")
            End If
            Return _Registry.GetSettingDB("WebserviceGCDepositImportingEnabled", "True", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("WebserviceGCDepositImportingEnabled", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Export path text, read as stored and saved at global priority.
    ''' </summary>
    Public Property IssueExportPath(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "IssueExportPath")
            End If
            Return _Registry.GetSettingDB("IssueExportPath", "", GlobalSettings.Database)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("IssueExportPath", value.ToString, Registry.Priority.Global, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Boolean option defaulting to False and saved at global priority through the priority
    ''' overload.
    ''' </summary>
    Public Property IssueExportEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "IssueExportEnabled")
            End If
            Return _Registry.GetSettingDB("IssueExportEnabled", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("IssueExportEnabled", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Boolean option defaulting to False. Like the issue export settings, it is saved globally
    ''' rather than with explicit IDs.
    ''' </summary>
    Public Property WebExportsEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "WebExportsEnabled")
            End If
            Return _Registry.GetSettingDB("WebExportsEnabled", "False", GlobalSettings.Database)
        End Get
        Set(ByVal Value As Boolean)
            _Registry.SaveSettingDB("WebExportsEnabled", Value.ToString, Registry.Priority.Global, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Date of the last full export. The default text "1/1/1900" converts to 1 January 1900 whether
    ''' the culture reads month or day first, because both parts are 1.
    ''' </summary>
    Public Property LastFullResidentWebExport(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LastFullResidentWebExport")
            End If
            ' Passes False as a fourth argument, as the field-keyed Booleans do. Most
            ' literal-keyed reads pass only three arguments.
            Return _Registry.GetSettingDB("LastFullResidentWebExport", "1/1/1900", GlobalSettings.Database, False)
        End Get
        Set(ByVal Value As Date)
            ' Value.ToString formats the date in the current culture. The stored text therefore
            ' reads back as the same date when converted under that culture.
            _Registry.SaveSettingDB("LastFullResidentWebExport", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database)
        End Set
    End Property

    ''' <summary>
    ''' Integer limit whose default text "1000" returns 1000. It is saved per site, station and user
    ''' with the first flag False.
    ''' </summary>
    Public Property LockdownTransferDepositInfoTransactionLimit(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LockdownTransferDepositInfoTransactionLimit")
            End If
            Return _Registry.GetSettingDB("LockdownTransferDepositInfoTransactionLimit", "1000", GlobalSettings.Database)
        End Get
        Set(ByVal value As Integer)
            _Registry.SaveSettingDB("LockdownTransferDepositInfoTransactionLimit", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Integer limit defaulting to 10000, ten times the deposit info limit, with the same save
    ''' shape.
    ''' </summary>
    Public Property LockdownTransferMessagesLimit(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LockdownTransferMessagesLimit")
            End If
            Return _Registry.GetSettingDB("LockdownTransferMessagesLimit", "10000", GlobalSettings.Database)
        End Get
        Set(ByVal value As Integer)
            _Registry.SaveSettingDB("LockdownTransferMessagesLimit", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Key text stored exactly as given, without ToString. It is saved with the IDs, the first flag
    ''' False and the trailing True.
    ''' </summary>
    Public Property LockdownTransferDepositInfoAsymmetricKey(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LockdownTransferDepositInfoAsymmetricKey")
            End If
            Return _Registry.GetSettingDB("LockdownTransferDepositInfoAsymmetricKey", "", GlobalSettings.Database)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("LockdownTransferDepositInfoAsymmetricKey", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Counterpart of LockdownTransferDepositInfoAsymmetricKey for messages. It has the same
    ''' defaults and save shape under its own key.
    ''' </summary>
    Public Property LockdownTransferMessagesAsymmetricKey(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LockdownTransferMessagesAsymmetricKey")
            End If
            Return _Registry.GetSettingDB("LockdownTransferMessagesAsymmetricKey", "", GlobalSettings.Database)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("LockdownTransferMessagesAsymmetricKey", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Path text saved per site, station and user with the first flag False. The getter applies no
    ''' check to it.
    ''' </summary>
    Public Property LockdownTransferMessagesPath(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LockdownTransferMessagesPath")
            End If
            Return _Registry.GetSettingDB("LockdownTransferMessagesPath", "", GlobalSettings.Database)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("LockdownTransferMessagesPath", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Path text with the same shape as LockdownTransferMessagesPath, but under its own key.
    ''' </summary>
    Public Property LockdownTransferDepositInfoPath(Optional ByVal ControlName As String = "") As String
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LockdownTransferDepositInfoPath")
            End If
            Return _Registry.GetSettingDB("LockdownTransferDepositInfoPath", "", GlobalSettings.Database)
        End Get
        Set(ByVal value As String)
            _Registry.SaveSettingDB("LockdownTransferDepositInfoPath", value, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Boolean option whose default is written in lowercase.
    ''' </summary>
    Public Property LockdownTransferDepositInfoEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LockdownTransferDepositInfoEnabled")
            End If
            ' The lowercase default "false" still converts to False, because Visual Basic's
            ' string-to-Boolean conversion ignores case.
            Return _Registry.GetSettingDB("LockdownTransferDepositInfoEnabled", "false", GlobalSettings.Database)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("LockdownTransferDepositInfoEnabled", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Boolean option defaulting to False, saved with the same IDs and flags as the other message
    ''' settings.
    ''' </summary>
    Public Property LockdownTransferMessageDownloadEnabled(Optional ByVal ControlName As String = "") As Boolean
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LockdownTransferMessageDownloadEnabled")
            End If
            Return _Registry.GetSettingDB("LockdownTransferMessageDownloadEnabled", "False", GlobalSettings.Database)
        End Get
        Set(ByVal value As Boolean)
            _Registry.SaveSettingDB("LockdownTransferMessageDownloadEnabled", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Interval returned as Integer with default 24. No unit or range is applied here, so zero or
    ''' negative values pass through as stored.
    ''' </summary>
    Public Property LockdownTransferMessagesDownloadInterval(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LockdownTransferMessagesDownloadInterval")
            End If
            Return _Registry.GetSettingDB("LockdownTransferMessagesDownloadInterval", "24", GlobalSettings.Database)
        End Get
        Set(ByVal value As Integer)
            _Registry.SaveSettingDB("LockdownTransferMessagesDownloadInterval", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Same default and save shape as LockdownTransferMessagesDownloadInterval, but under its own
    ''' key.
    ''' </summary>
    Public Property LockdownTransferDepositInfoDownloadInterval(Optional ByVal ControlName As String = "") As Integer
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LockdownTransferDepositInfoDownloadInterval")
            End If
            Return _Registry.GetSettingDB("LockdownTransferDepositInfoDownloadInterval", "24", GlobalSettings.Database)
        End Get
        Set(ByVal value As Integer)
            _Registry.SaveSettingDB("LockdownTransferDepositInfoDownloadInterval", value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, GlobalSettings.CurrentUser.UserID, False, True, GlobalSettings.Database, True)
        End Set
    End Property

    ''' <summary>
    ''' Date of the last deposit info download. It uses the same "1/1/1900" default and False fourth
    ''' read argument as LastFullResidentWebExport.
    ''' </summary>
    Public Property LockdownTransferLastDepositInfoDownload(Optional ByVal ControlName As String = "") As Date
        Get
            If ControlName.Length > 0 Then
                ControlHash.Add(ControlName, "LockdownTransferLastDepositInfoDownload")
            End If
            Return _Registry.GetSettingDB("LockdownTransferLastDepositInfoDownload", "1/1/1900", GlobalSettings.Database, False)
        End Get
    Set(ByVal Value As Date)
      ' This is the only setter in this file that passes False plus an extra text argument after
      ' the database. The call spans two lines via the _ continuation character.
      _Registry.SaveSettingDB("LockdownTransferLastDepositInfoDownload", Value.ToString, GlobalSettings.Site.SiteID, GlobalSettings.Station.StationID, _
                                                 GlobalSettings.CurrentUser.UserID, True, True, GlobalSettings.Database, False, "")
    End Set
    End Property

#End Region

End Class
