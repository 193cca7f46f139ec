''' <summary>
''' Writes one deposit transaction for JailTracker into JailTrackerDepositFolder, one line in the
''' deposit line format of GenericDepositIO; the file name starts with JailTrackerLocationCode.
''' </summary>
Public Class clJailTrackerDepositIO
	Inherits GenericDepositIO

	Public Shadows Sub Export(ByVal DepositTrans As Transaction)
		If DepositTrans Is Nothing Then Throw New Exception("Deposit Transaction must be specified.")
		_FileName = System.IO.Path.Combine(Globals.GlobalSettings.UserOptions.JailTrackerDepositFolder, Globals.GlobalSettings.UserOptions.JailTrackerLocationCode & "_" & DepositTrans.TransactionID & ".txt")
		MyBase.Export(DepositTrans)
	End Sub

End Class
