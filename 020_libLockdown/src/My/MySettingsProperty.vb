' Exposes the project's default settings instance as My.Settings, without naming the settings
' class.
Namespace My
	<HideModuleName(), Global.System.Diagnostics.DebuggerNonUserCode()>
	Friend Module MySettingsProperty
		<Global.System.ComponentModel.Design.HelpKeyword("My.Settings")>
		Friend ReadOnly Property Settings() As Global.libLockdown.Settings
			Get
				Return Global.libLockdown.Settings.Default
			End Get
		End Property
	End Module
End Namespace
