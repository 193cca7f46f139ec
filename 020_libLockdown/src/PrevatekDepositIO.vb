''' <summary>
''' Writes one deposit transaction for the Prevatek system into PrevatekDepositFolder, one line in
''' the deposit line format of GenericDepositIO.
''' </summary>
Public Class PrevatekDepositIO
	Inherits GenericDepositIO

	Public Shadows Sub Export(ByVal DepositTrans As Transaction)
		If DepositTrans Is Nothing Then Throw New Exception("Deposit Transaction must be specified.")
		_FileName = System.IO.Path.Combine(Globals.GlobalSettings.UserOptions.PrevatekDepositFolder, "Deposit_" & DepositTrans.TransactionID & ".txt")
		MyBase.Export(DepositTrans)
	End Sub

End Class
