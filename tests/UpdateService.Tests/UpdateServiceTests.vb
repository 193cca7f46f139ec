Imports System.Configuration
Imports System.IO.Compression
Imports System.Reflection
Imports System.ServiceModel.Configuration

''' <summary>
''' The update service's timer job, one tick as its timer runs it: it opens the site from
''' config.ini, logs in with the service user and stages the update its update server (the
''' stand-in, hosted here at the address the service's App.config names) has queued, in the shared update folder.
''' </summary>
Public Class UpdateServiceTests
    Implements IClassFixture(Of SiteDatabaseFixture), IDisposable

    Private Const ServiceUser As String = "UPDATER"
    Private ReadOnly _Work As String = Path.Combine(Path.GetTempPath(), "updateservice-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _Packages As String = Path.Combine(_Work, "packages")
    Private ReadOnly _Staged As String = Path.Combine(_Work, "shared", "Upgrade")
    Private ReadOnly _ConfigFile As String
    Private ReadOnly _SavedConfig As String
    Private ReadOnly _SavedDirectory As String = Environment.CurrentDirectory
    Private ReadOnly _Server As Global.UpdateService.UpdateServiceHost
    Private Shared ReadOnly _ConfigSystem As FieldInfo = GetType(ConfigurationManager).GetField("configSystem", BindingFlags.NonPublic Or BindingFlags.Static)
    Private Shared ReadOnly _AppConfigSystem As Object = _ConfigSystem?.GetValue(Nothing)

    Public Sub New(ByVal Fixture As SiteDatabaseFixture)
        Directory.CreateDirectory(_Packages)
        Dim SharedFolder As String = Path.Combine(_Work, "shared")
        Directory.CreateDirectory(SharedFolder)

        ' This station's config.ini: the SQL Server stand-in, the shared folder and the service user.
        libLockdown.Globals.InitGlobalSettings()
        _ConfigFile = libLockdown.Globals.GlobalSettings.StationConfig.ConfigFilename
        _SavedConfig = If(File.Exists(_ConfigFile), File.ReadAllText(_ConfigFile), Nothing)
        Dim Port As String = Fixture.ConnectionString("").Split(","c, """"c)(2)
        File.WriteAllLines(_ConfigFile, {"12", SharedFolder, SharedFolder, "127.0.0.1," & Port, SharedFolder, "", "", "", "10", "sa", "", "", ServiceUser, "", "", "", "True", "True"})

        ' The service user, made in the site as the users screen makes it, with the password the service logs in with.
        Dim Init As New DatabaseInitializer
        Init.InitializeForLogin()
        Init.InitializeSite(Init.LoadSite(""), Update.ProcessTypes.Unspecified)
        Dim Users As New UserList
        Users.DBFind(UserList.DBFindEnum.ByUserName, ServiceUser)
        If Users.Count = 0 Then
            Dim u As New User
            u.UserName = ServiceUser
            u.FirstName = "Update"
            u.LastName = "Service"
            u.Password = "<service-user-password>"
            u.IsActive = True
            Dim Facility As Facility = New FacilityList().NewFacility
            Facility.Name = "COUNTY JAIL"
            Facility.DBNew()
            u.DefaultFacilityID = Facility.FacilityID
            For Each Flag As User.UserAccessFlag In [Enum].GetValues(GetType(User.UserAccessFlag))
                u.SetSecurity(Flag, True)
            Next
            u.DBNew(Nothing)
        End If

        ' The site's transfer access token, which the service's calls carry.
        libLockdown.Globals.GlobalSettings.UserOptions.LockdownTransferAccessToken = "00112233445566778899AABBCCDDEEFF00112233445566778899AABBCCDDEEFF"

        ' The update server, at the address the service's configuration names for it.
        Dim Endpoint As Uri = CType(ConfigurationManager.GetSection("system.serviceModel/client"), ClientSection).Endpoints(0).Address
        _Server = New Global.UpdateService.UpdateServiceHost(_Packages, Endpoint.Port)

        ' The service unpacks into tempUpgrade under its current folder.
        Environment.CurrentDirectory = _Work
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Mono's System.Web.Services, once the service makes its LockdownTransactionsWeb client, turns
        ' ConfigurationManager over to web configuration, which holds no client endpoints: the next
        ' test gets the application's configuration back.
        _ConfigSystem?.SetValue(Nothing, _AppConfigSystem)
        Environment.CurrentDirectory = _SavedDirectory
        _Server.Dispose()
        If _SavedConfig Is Nothing Then File.Delete(_ConfigFile) Else File.WriteAllText(_ConfigFile, _SavedConfig)
        Directory.Delete(_Work, True)
    End Sub

    Private Sub MakePackage(ByVal Files As Dictionary(Of String, Byte()))
        Using Zip As ZipArchive = ZipFile.Open(Path.Combine(_Packages, "update.zip"), ZipArchiveMode.Create)
            For Each f In Files
                Using s As Stream = Zip.CreateEntry(f.Key).Open()
                    s.Write(f.Value, 0, f.Value.Length)
                End Using
            Next
        End Using
    End Sub

    ''' <summary>One tick of the service's timer; returns the service's count of failed attempts.</summary>
    Private Function Tick() As Integer
        Dim Service As New Global.LockdownUpdateService.LockdownUpdateService
        Service._log = New LogWrapper(Service.GetType)
        Dim T As Type = Service.GetType
        T.GetMethod("timUpdateTimer_tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Service, {Nothing, EventArgs.Empty})
        Return CInt(T.GetField("_FailedAttempts", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Service))
    End Function

    <Fact>
    Public Sub TheTimerStagesTheQueuedPackageAfterCheckingItsMD5s()
        Dim ServiceExe As Byte() = File.ReadAllBytes(GetType(Global.LockdownUpdateService.LockdownUpdateService).Assembly.Location)
        MakePackage(New Dictionary(Of String, Byte()) From {
            {"LockdownUpdateService/LockdownUpdateService.exe", ServiceExe},
            {"Notes.txt", Text.Encoding.ASCII.GetBytes("release notes")}})

        Tick()

        Assert.Equal(ServiceExe, File.ReadAllBytes(Path.Combine(_Staged, "LockdownUpdateService", "LockdownUpdateService.exe")))
        Assert.Equal("release notes", File.ReadAllText(Path.Combine(_Staged, "Notes.txt")))
        Assert.True(File.Exists(Path.Combine(_Staged, "md5.txt")))
        ' The service reported the staged version back to the update server.
        Assert.Equal(FileVersionInfo.GetVersionInfo(GetType(Global.LockdownUpdateService.LockdownUpdateService).Assembly.Location).FileVersion, _Server.Service.Verified.Values.Single())
    End Sub

    <Fact>
    Public Sub APackageFailingItsMD5IsNotStaged()
        MakePackage(New Dictionary(Of String, Byte()) From {
            {"Notes.txt", Text.Encoding.ASCII.GetBytes("release notes")},
            {"md5.txt", Text.Encoding.ASCII.GetBytes("""Notes.txt"",""00112233445566778899AABBCCDDEEFF""")}})

        Assert.Equal(1, Tick())

        Assert.True(File.Exists(Path.Combine(_Work, "tempUpgrade", "Notes.txt")))
        Assert.False(File.Exists(Path.Combine(_Staged, "Notes.txt")))
        Assert.Empty(_Server.Service.Verified)
    End Sub

    <Fact>
    Public Sub ATickThatCannotReachTheDatabaseLeavesTheNextTickToStageThePackage()
        MakePackage(New Dictionary(Of String, Byte()) From {{"Notes.txt", Text.Encoding.ASCII.GetBytes("release notes")}})
        Dim Service As New Global.LockdownUpdateService.LockdownUpdateService
        Service._log = New LogWrapper(Service.GetType)
        Dim TimerTick As MethodInfo = Service.GetType.GetMethod("timUpdateTimer_tick", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim Config As String() = File.ReadAllLines(_ConfigFile)
        ' No SQL Server answers on port 1.
        File.WriteAllLines(_ConfigFile, Config.Select(Function(l, i) If(i = 3, "127.0.0.1,1", l)))
        Assert.ThrowsAny(Of Exception)(Sub() TimerTick.Invoke(Service, {Nothing, EventArgs.Empty}))

        File.WriteAllLines(_ConfigFile, Config)
        TimerTick.Invoke(Service, {Nothing, EventArgs.Empty})

        Assert.Equal("release notes", File.ReadAllText(Path.Combine(_Staged, "Notes.txt")))
    End Sub

End Class
