Imports System.IO

''' <summary>
''' Opens the main site of the SQL Server stand-in hosted by the fixture as the program does at its
''' start (config.ini, DatabaseInitializer.InitializeForLogin, InitializeSite with the start-up
''' load), once per fixture.
''' </summary>
Public Module OpenSite

    Private _OpenedFor As SiteDatabaseFixture

    Public Sub Open(ByVal Fixture As SiteDatabaseFixture)
        If _OpenedFor Is Fixture Then Exit Sub
        Globals.InitGlobalSettings()
        Dim ConfigFile As String = Globals.GlobalSettings.StationConfig.ConfigFilename
        Dim Saved As String = If(File.Exists(ConfigFile), File.ReadAllText(ConfigFile), Nothing)
        Dim SharedFolder As String = Path.Combine(Path.GetTempPath(), "lockdown-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(SharedFolder)
        Dim Port As String = Fixture.ConnectionString("").Split(","c, """"c)(2)
        File.WriteAllLines(ConfigFile, {"12", SharedFolder, SharedFolder, "127.0.0.1," & Port, SharedFolder, "", "", "", "10", "sa", "", "", "", "", "", "", "True", "True"})
        Try
            Dim Initializer As New DatabaseInitializer
            Initializer.InitializeForLogin()
            Dim Sites As New SiteList
            Sites.DBFind(SiteList.DBFindEnum.All, 0)
            Initializer.InitializeSite(Sites.Cast(Of Site).First(Function(s) Not s.IsTraining), Update.ProcessTypes.Unspecified, "", True)
        Finally
            If Saved Is Nothing Then File.Delete(ConfigFile) Else File.WriteAllText(ConfigFile, Saved)
        End Try
        _OpenedFor = Fixture

        ' An administrator of the site's facility logged in, as the login screen leaves
        ' GlobalSettings.CurrentUser and CurrentFacility.
        Dim Facility As Facility = New FacilityList().NewFacility
        Facility.Name = "COUNTY JAIL"
        Facility.IsActive = True
        Facility.DBNew()
        Dim Clerk As New User
        Clerk.UserName = "CLERK"
        Clerk.FirstName = "Test"
        Clerk.LastName = "Clerk"
        Clerk.Password = "Secret#2026"
        Clerk.IsActive = True
        Clerk.DefaultFacilityID = Facility.FacilityID
        For Each Flag As User.UserAccessFlag In [Enum].GetValues(GetType(User.UserAccessFlag))
            Clerk.SetSecurity(Flag, True)
        Next
        Clerk.DBNew(Nothing)
        Globals.GlobalSettings.CurrentUser = Clerk
        Globals.GlobalSettings.LoadFacilityByID(Facility.FacilityID)

        ' The site's bank account and cash drawer, as a new site's first run makes them.
        Dim Banks As New BankAccountList
        Banks.DBFind(BankAccountList.DBFindEnum.All, 0)
        Bank = Banks.Item(0)
        Globals.GlobalSettings.LoadBankAccounts()
        Dim Drawers As New CashDrawerList
        Drawers.DBFind(CashDrawerList.DBFindEnum.All, 0)
        Dim Drawer As CashDrawer = Drawers.Item(0)
        Globals.GlobalSettings.CashDrawer = Drawer
        ' The savings drawer of the options (the first drawer on a new site), as the login loads it.
        Globals.GlobalSettings.LoadSavingsCashDrawer()
    End Sub

    Public Bank As BankAccount

    ''' <summary>
    ''' The ledger balance of the bank account, read again from the database.
    ''' </summary>
    Public Function BankBalance() As Long
        Dim Banks As New BankAccountList
        Banks.DBFind(BankAccountList.DBFindEnum.ByID, Bank.BankAccountID)
        Dim b As BankAccount = Banks.Item(0)
        b.LoadAccounts()
        Return b.PrimaryAccount.Balance
    End Function

    ''' <summary>
    ''' Opens an entity of the group as the intake screen does, with an initial cash deposit in cents.
    ''' </summary>
    Public Function OpenEntity(ByVal Name As String, ByVal Group As FinancialEntity.EntityGroupEnum, ByVal InitialAdd As Long) As FinancialEntity
        Dim e As New FinancialEntity
        e.ResidentIDString = Name
        e.BookingID = Name
        e.Name = Name
        e.LastName = Name
        e.EntityGroup = Group
        e.OpenEntity(Globals.GlobalSettings.Database, InitialAdd, Transaction.AddTypeEnum.Cash, "", False, Now, Now, "", 0, 0, "", False, False)
        Return e
    End Function

End Module
