' Runs the start-up path end to end. A config.ini is written where the program looks for it,
' pointing at the test server and a temporary shared folder. DatabaseInitializer then logs in,
' creates the main and training sites, and opens the main one. InitializeForLogin must run first,
' because InitializeSite and LoginUser work on a Site found after it. The station's earlier config
' file is restored at the end, or deleted if there was none.
Imports System.IO

''' <summary>
''' The start of every program: the station's config.ini read from where the program looks for it,
''' the sites made in a fresh TFSites, and a site's database opened and checked, against the SQL
''' Server stand-in.
''' </summary>
Public Class DatabaseInitializerTests
    Implements IClassFixture(Of SiteDatabaseFixture)

    Private ReadOnly _Fixture As SiteDatabaseFixture

    Public Sub New(ByVal Fixture As SiteDatabaseFixture)
        _Fixture = Fixture
    End Sub

    <Fact>
    Public Sub LoginMakesTheFirstSitesAndOpeningOneRegistersThisStation()
        Globals.InitGlobalSettings()
        Dim ConfigFile As String = Globals.GlobalSettings.StationConfig.ConfigFilename
        Dim Saved As String = If(File.Exists(ConfigFile), File.ReadAllText(ConfigFile), Nothing)
        Dim SharedFolder As String = Path.Combine(Path.GetTempPath(), "lockdown-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(SharedFolder)
        ' The port is the third piece of the fixture's connection string when it is split on
        ' commas and quotes.
        Dim Port As String = _Fixture.ConnectionString("").Split(","c, """"c)(2)
        File.WriteAllLines(ConfigFile, {"12", SharedFolder, SharedFolder, "127.0.0.1," & Port, SharedFolder, "", "", "", "10", "sa", "", "", "", "", "", "", "True", "True"})
        Try
            Dim Initializer As New DatabaseInitializer
            Initializer.InitializeForLogin()

            Dim Sites As New SiteList
            Sites.DBFind(SiteList.DBFindEnum.All, 0)
            Assert.Equal({"Main Database", "Training Database"}, Sites.Cast(Of Site).Select(Function(s) s.Name.Trim).ToArray)
            Dim Main As Site = Sites.Cast(Of Site).First(Function(s) Not s.IsTraining)
            Assert.Equal("PelnoLioDB1", Main.DBName)

            Initializer.InitializeSite(Main, Update.ProcessTypes.Unspecified, "", False)
            Assert.Equal(Main.SiteID, Globals.GlobalSettings.Site.SiteID)
            Dim Stations As New StationList
            Stations.DBFind(StationList.DBFindEnum.ByMachineName, Environment.MachineName.Trim)
            ' The station is registered under this machine's name exactly once.
            Assert.Equal(1, Stations.Count)
            Assert.False(Initializer.LoginUser(Main, "NOBODY", "WRONG"))
        Finally
            If Saved Is Nothing Then File.Delete(ConfigFile) Else File.WriteAllText(ConfigFile, Saved)
            Directory.Delete(SharedFolder, True)
        End Try
    End Sub

End Class
