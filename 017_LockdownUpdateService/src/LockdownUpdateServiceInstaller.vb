Imports System.ComponentModel
Imports System.Configuration.Install

<RunInstaller(True)> Public Class LockdownUpdateServiceInstaller
	Inherits System.Configuration.Install.Installer

	'Installer overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

	'Required by the Component Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Component Designer
	'It can be modified using the Component Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.UpdateServiceProcessInstaller = New System.ServiceProcess.ServiceProcessInstaller()
		Me.UpdateServiceInstaller = New System.ServiceProcess.ServiceInstaller()
		'
		'UpdateServiceProcessInstaller
		'
		Me.UpdateServiceProcessInstaller.Account = System.ServiceProcess.ServiceAccount.LocalSystem
		Me.UpdateServiceProcessInstaller.Password = Nothing
		Me.UpdateServiceProcessInstaller.Username = Nothing
		'
		'UpdateServiceInstaller
		'
		Me.UpdateServiceInstaller.ServiceName = "LockdownUpdateService"
		Me.UpdateServiceInstaller.StartType = System.ServiceProcess.ServiceStartMode.Automatic
		'
		'LockdownUpdateServiceInstaller
		'
		Me.Installers.AddRange(New System.Configuration.Install.Installer() {Me.UpdateServiceProcessInstaller, Me.UpdateServiceInstaller})

	End Sub

	Friend WithEvents UpdateServiceProcessInstaller As System.ServiceProcess.ServiceProcessInstaller
	Friend WithEvents UpdateServiceInstaller As System.ServiceProcess.ServiceInstaller

	Public Sub New()
		MyBase.New()

		'This call is required by the Component Designer.
		InitializeComponent()

	End Sub

End Class
