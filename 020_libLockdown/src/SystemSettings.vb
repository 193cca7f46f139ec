''' <summary>
''' Settings of the whole system (one value per database, Global priority), read and written
''' through the current thread's registry.
''' </summary>
Public Class SystemSettings

	''' <summary>
	''' Day the daily maintenance last ran; 1/1/1900 when it never ran.
	''' </summary>
	Public Property LastDailyMaintenance() As Date
		Get
			Return CDate(Globals.GlobalSettings.Registry.GetSettingDB("LastDailyMaintenance", "1/1/1900", Globals.GlobalSettings.Database))
		End Get
		Set(ByVal Value As Date)
			Globals.GlobalSettings.Registry.SaveSettingDB("LastDailyMaintenance", Value.ToString, clDatabase.Registry.Priority.Global, Globals.GlobalSettings.Database, True, "")
		End Set
	End Property

End Class
