Public Class GlobalSettings

   Public Shared StationConfig As New StationConfig
   Public Shared SiteOptions As New SiteOptions
   Public Shared Database As Database
   Public Shared SiteDatabase As Database
   Public Shared Site As Site
   Public Shared Station As Station
   Public Shared Registry As Registry
   Public Shared SiteRegistry As Registry
   Public Shared Log As BookingLog
   Public Shared Journal As BookingJournal

   Public Shared Sub UnInitializeDatabase()

   Try
      If Not SiteDatabase Is Nothing Then
         SiteDatabase.CloseConnection()
         SiteDatabase = Nothing
      End If
      If Not SiteRegistry Is Nothing Then SiteRegistry = Nothing
   Catch
      ' Ignore any unloading problems
   End Try
   End Sub

   Public Shared Sub InitializeDatabase()

      'Load the station config first
      StationConfig.DBFind()

      'Try finding a match for the computername.DefaultDatabaseName (Based on ini defaultdbnamein the \ComputerName.ini file) from the Sites table
      'If no match found, fall back to using the Defaults.DefaultSiteID (Based on the records in the Defaults table) If no match occurs, throw an exception 
      'Load the station from stations based on environment.machinename

      SiteDatabase = New Database(StationConfig.Item("TFSites"))
      SiteRegistry = New Registry(SiteDatabase, 0, 1, 0, 0)

      Dim listSites As List(Of Site) = SiteDatabase.DBLoadSites()
      For Each s As Site In listSites
         If s.Name.Trim.ToUpper = StationConfig.DefaultDatabaseName.Trim.ToUpper Then
            Site = s
            Exit For
         End If
      Next
      If Site Is Nothing Then
         For Each s As Site In listSites
            If s.SiteID = GlobalSettings.SiteOptions.DefaultSiteID Then
               Site = s
            End If
         Next
      End If
      If Site Is Nothing Then
         Throw New Exception("Could not find default site to log into.")
      End If

      Dim listStations As List(Of Station) = SiteDatabase.DBLoadStations
      For Each s As Station In listStations
         Dim myLog As New EventLog
         If s.Name.Trim.ToUpper = Environment.MachineName.Trim.ToUpper Then
            Station = s
            Exit For
         End If
      Next
      If Station Is Nothing Then
         Throw New Exception("Could not find station entry in stations table.  Make sure this computer has logged into Lockdown to create the entry.")
      End If


      Database = New Database(StationConfig.Item(Site.DBName))
      Registry = New Registry(Database, Site.SiteID, 1, Station.StationID, 0)
      Registry.CacheEnabled = False
      SiteRegistry.CacheEnabled = False

   End Sub

End Class
