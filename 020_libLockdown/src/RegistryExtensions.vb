Imports System.Runtime.CompilerServices
Imports clDatabase

''' <summary>
''' The short forms of Registry.SaveSettingDB and GetSettingDB that the settings classes call: a
''' priority without the cache flag and prior value, the scope IDs with the scope flags left out
''' (site wide, all users, as the full calls pass them), and a read without a default or a
''' database. The database, where none is passed, is the current thread's.
''' </summary>
Public Module RegistryExtensions

	<Extension()>
	Public Function SaveSettingDB(ByVal Registry As Registry, ByVal sName As String, ByVal sValue As String, ByVal Priority As Registry.Priority, ByVal Database As Database, Optional ByVal Cache As Boolean = True, Optional ByVal sPriorValue As String = "") As String
		Return Registry.SaveSettingDB(sName, sValue, Priority, Database, Cache, sPriorValue)
	End Function

	<Extension()>
	Public Function SaveSettingDB(ByVal Registry As Registry, ByVal sName As String, ByVal sValue As String, ByVal SiteID As Long, ByVal StationID As Long, ByVal UserID As Long, Optional ByVal bSiteWideSetting As Boolean = True, Optional ByVal bAllUsersSetting As Boolean = True, Optional ByVal Database As Database = Nothing, Optional ByVal Cache As Boolean = True, Optional ByVal sPriorValue As String = "") As String
		If Database Is Nothing Then Database = Globals.GlobalSettings.Database
		Return Registry.SaveSettingDB(sName, sValue, SiteID, StationID, UserID, bSiteWideSetting, bAllUsersSetting, Database, Cache, sPriorValue)
	End Function

	''' <summary>
	''' The named form the older settings pieces call (SettingName:=, SettingValue:=, ...,
	''' ClientSetting:=True): ClientSetting is the site-wide flag, and the setting is for all users.
	''' </summary>
	<Extension()>
	Public Function SaveSettingDB(ByVal Registry As Registry, ByVal SettingName As String, ByVal SettingValue As String, ByVal SiteID As Long, ByVal StationID As Long, ByVal UserID As Long, ByVal ClientSetting As Boolean, ByVal Database As Database) As String
		Return Registry.SaveSettingDB(SettingName, SettingValue, SiteID, StationID, UserID, ClientSetting, True, Database)
	End Function

	<Extension()>
	Public Function GetSettingDB(ByVal Registry As Registry, ByVal sName As String, Optional ByVal sDefaultValue As String = "", Optional ByVal Database As Database = Nothing) As String
		If Database Is Nothing Then Database = Globals.GlobalSettings.Database
		Return Registry.GetSettingDB(sName, sDefaultValue, Database)
	End Function

End Module
