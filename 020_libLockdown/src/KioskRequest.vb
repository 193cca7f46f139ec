' Sends text commands to a kiosk cash drawer. Each public method passes one fixed command word to
' SendRequest. SendRequest gets a service from ServiceWrappers on every call and uploads the
' drawer together with the command.
Imports libLockdown.Globals
Imports libLockdown.Globals.GlobalSettings
Imports System.Data.SqlClient
Imports System.ServiceModel

Public Class KioskRequest

	Public Shared Sub StopKiosk(ByVal KioskCashDrawer As CashDrawer)
		SendRequest(KioskCashDrawer, "STOP")
	End Sub
	Public Shared Sub CountedKiosk(ByVal KioskCashDrawer As CashDrawer)
		SendRequest(KioskCashDrawer, "COUNTED")
	End Sub
	Public Shared Sub StartKiosk(ByVal KioskCashDrawer As CashDrawer)
		SendRequest(KioskCashDrawer, "START")
	End Sub
	Public Shared Sub UnloadKiosk(ByVal KioskCashDrawer As CashDrawer)
		' The command is "UNLOAD", a space, and then the drawer's KioskLastTransaction value as
		' text, for example "UNLOAD 42".
		SendRequest(KioskCashDrawer, "UNLOAD " & CStr(KioskCashDrawer.KioskLastTransaction))
	End Sub
	Public Shared Sub StatusRequest(ByVal KioskCashDrawer As CashDrawer)
		SendRequest(KioskCashDrawer, "STATUS")
	End Sub


	Private Shared Sub SendRequest(ByVal KioskCashDrawer As CashDrawer, ByVal Message As String)
		Dim svc As IAlvoZaKioskSVC = ServiceWrappers.GetAlvoZaKioskSVC()
		svc.UploadATMCommand(KioskCashDrawer, Message)
	End Sub
End Class
