Imports System.Reflection

''' <summary>
''' The site database of the SQL Server stand-in opened as the programs open it (OpenSite), with
''' the user the services log in as (StationConfig.ServiceUserName, "Lockdown" by default), the
''' commissary's inventory location, and this station's config.ini, also in the server shared
''' folder as the service's auto-configuration wants it, left in place while the services run.
''' </summary>
Public Class ServiceSiteFixture
    Implements IDisposable

    Public ReadOnly Database As New SiteDatabaseFixture
    Public ReadOnly SharedFolder As String
    Public ReadOnly ServerName As String
    Private ReadOnly _ConfigFile As String
    Private ReadOnly _SavedConfig As String

    Public Sub New()
        OpenSite.Open(Database)
        Dim ServiceUser As New User
        ServiceUser.UserName = "Lockdown"
        ServiceUser.FirstName = "Lockdown"
        ServiceUser.LastName = "Service"
        ServiceUser.Password = "<service-user-password>"
        ServiceUser.IsActive = True
        ServiceUser.DefaultFacilityID = Globals.GlobalSettings.CurrentFacility.FacilityID
        For Each Flag As User.UserAccessFlag In [Enum].GetValues(GetType(User.UserAccessFlag))
            ServiceUser.SetSecurity(Flag, True)
        Next
        ServiceUser.DBNew(Nothing)
        OpenSite.OpenEntity("STORE", FinancialEntity.EntityGroupEnum.Inventory, 0)

        _ConfigFile = Globals.GlobalSettings.StationConfig.ConfigFilename
        _SavedConfig = If(File.Exists(_ConfigFile), File.ReadAllText(_ConfigFile), Nothing)
        SharedFolder = Path.Combine(Path.GetTempPath(), "lockdown-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(SharedFolder)
        ServerName = "127.0.0.1," & Database.ConnectionString("").Split(","c, """"c)(2)
        Dim Lines As String() = {"12", SharedFolder, SharedFolder, ServerName, SharedFolder, "", "", "", "10", "sa", "", "", "", "", "", "", "True", "True"}
        File.WriteAllLines(_ConfigFile, Lines)
        File.WriteAllLines(Path.Combine(SharedFolder, "config.ini"), Lines)

        ' Self-update goes through WMI (Windows only): the site turns it off for the services here.
        LogIn()
        Globals.GlobalSettings.UserOptions.LockdownAutoUpdatingEnabled = False
    End Sub

    ''' <summary>Opens the site on the calling thread as the services do, logged in as the service user.</summary>
    Public Sub LogIn()
        Globals.InitGlobalSettings()
        Dim Initializer As New DatabaseInitializer
        Initializer.InitializeForLogin()
        Dim Site As Site = Initializer.LoadSite("")
        Initializer.InitializeSite(Site, Update.ProcessTypes.LockdownService)
        Assert.True(Initializer.LoginUser(Site, "Lockdown", "<service-user-password>"))
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        If _SavedConfig Is Nothing Then File.Delete(_ConfigFile) Else File.WriteAllText(_ConfigFile, _SavedConfig)
        Database.Dispose()
        Directory.Delete(SharedFolder, True)
    End Sub
End Class

''' <summary>
''' The back-office service started on the site as mono-service starts it (OnStart: its timers),
''' and stopped at the end (OnStop).
''' </summary>
Public Class LockdownServiceFixture
    Inherits ServiceSiteFixture

    Public ReadOnly Service As New LockdownService.LockdownService

    Public Sub New()
        Run("OnStart", New Object() {New String() {}})
    End Sub

    Private Sub Run(ByVal Name As String, ByVal Args As Object())
        GetType(LockdownService.LockdownService).GetMethod(Name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Service, Args)
    End Sub

    ''' <summary>
    ''' Waits until the service's ten-second work starts a tick after this call. A tick logs in and
    ''' reads the site's options when it starts, so one that started before a test set its options
    ''' works with the earlier ones until it ends.
    ''' </summary>
    Public Sub AwaitNextTick()
        Dim Since As Date = Date.Now
        Dim Started As FieldInfo = GetType(LockdownService.LockdownService).GetField("_StartTenSecProcessing", BindingFlags.Instance Or BindingFlags.NonPublic)
        Do While CDate(Started.GetValue(Service)) <= Since AndAlso Date.Now < Since.AddSeconds(150)
            Threading.Thread.Sleep(500)
        Loop
    End Sub

    Public Overrides Sub Dispose()
        Try
            Run("OnStop", New Object() {})
        Finally
            MyBase.Dispose()
        End Try
    End Sub
End Class
