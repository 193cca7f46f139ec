Imports System.Math
Public Class ResidentDepositImport
	Inherits TFFileFromString
	''' <summary>
	''' Each value is the index of its field in the split line, from 0 for TransactionID to 6 for
	''' Comment.
	''' </summary>
	Private Enum DepositFormat
		TransactionID
		TransactionType
		PermanentID
		InmateID
		DepositDate
		DepositAmount
		Comment
	End Enum
	Private Structure Importinfo

		Dim TransactionID As Integer
		Dim Transactiontype As Transaction.AddTypeEnum
		Dim PermanentID As String
		Dim InmateID As String
		Dim DepositDate As Date
		Dim DepositAmount As Double
		Dim Comment As String
	End Structure

	Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
		Dim ResidenttoChange As FinancialEntity
		' Empty lines are skipped without error.
		If Line.Length > 0 Then
			Dim importinfo As Importinfo = ParseImportLine(Line)
			Dim imported As New InterfaceTransactionDetailList
			imported.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransactionID, importinfo.TransactionID)
			' Any detail row already holding this interface ID means the deposit was posted by an
			' earlier import.
			If imported.Count > 0 Then
				Throw New Exception("Transaction with ID " & importinfo.TransactionID & " has already been processed.")
			End If
			' Rejects zero, negative and sub-cent amounts; 0.004 fails, while 0.01 passes.
			If importinfo.DepositAmount < 0.01 Then
				Throw New Exception("Amount must be greater than zero.")
			End If
			Dim ResidentTmp As New FinancialEntityList
			' ParseImportLine stores 0 for a blank permanent ID, so such lines skip the booking
			' lookup and go straight to the resident ID string.
			If importinfo.PermanentID > 0 Then
				ResidentTmp.DBFind(True, FinancialEntityList.DBFindEnum.BookingID, importinfo.PermanentID)
			End If
			If (ResidentTmp.Count = 0) Then
				ResidentTmp.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, importinfo.InmateID)
			End If
			If (ResidentTmp.Count = 0) Then
				Throw New Exception("Could not find inmate with ID: " & importinfo.InmateID)
			End If
			ResidenttoChange = ResidentTmp(0)

			Dim trans As Long
			' With the site option on, a closed resident fails the line. A notification is
			' attempted first through the kiosk service, with an email to support when the service
			' returns False.
			If GlobalSettings.UserOptions.DisableTransactionsOnClosedResidents AndAlso Not ResidenttoChange.IsActive Then
				EventLogEntry(Me.GetType, "Inmate " & ResidenttoChange.DisplayNameID & " is closed and received a gift card deposit " & importinfo.TransactionID, EventLogType.Error)
				Try
					Dim alvoZaService = ServiceWrappers.GetAlvoZaKioskService()
					If alvoZaService.TFNotification(GlobalSettings.UserOptions.AlvoZaKioskServiceToken, GlobalSettings.UserOptions.TFSupportEmail, "Problem Importing GC Transaction", "Inmate " & ResidenttoChange.DisplayNameID & " is closed and received a gift card deposit #" & importinfo.TransactionID & ", Site: " & GlobalSettings.Site.Name & ", Facility Card Code: " & GlobalSettings.UserOptions.CreditCardSiteCode & ", Deposit Received " & importinfo.DepositDate.ToString("M/d/yyyy h:mm tt")) Then
						EventLogEntry(Me.GetType, "Notified Lanlalin of the transaction, no further action needs to be taken.", EventLogType.Information)
					Else
						EMail.SendMailTF(GlobalSettings.UserOptions.TFSupportEmail, "Problem Importing GC Transaction", "Inmate " & ResidenttoChange.DisplayNameID & " is closed and received a gift card deposit #" & importinfo.TransactionID & ", Site: " & GlobalSettings.Site.Name & ", Facility Card Code: " & GlobalSettings.UserOptions.CreditCardSiteCode & ", Deposit Received " & importinfo.DepositDate.ToString("M/d/yyyy h:mm tt"), False, "")
						EventLogEntry(Me.GetType, "Notified Lanlalin of the transaction, no further action needs to be taken.", EventLogType.Information)
					End If
				Catch ex As Exception
					' A failed notification is only logged; the throw below still rejects the
					' line.
					EventLogEntry(Me.GetType, "Failed to send Gift Card Deposit error notification: " & ex.ToString(), EventLogType.Error)
				End Try
				Throw New Exception("Inmate " & ResidenttoChange.DisplayNameID & " is closed and received a gift card deposit " & importinfo.TransactionID)
			End If
			Dim ImportComment As String
			' The 1/1/1900 value set by ParseImportLine for an unreadable date keeps the date out
			' of the comment, leaving only the transaction number and comment text.
			If importinfo.DepositDate.Year > 1900 Then
				ImportComment = "Deposit Received " & importinfo.DepositDate.ToString("M/d/yyyy h:mm tt")
			End If
			ImportComment &= " Transaction " & importinfo.TransactionID & vbCrLf & importinfo.Comment

			If importinfo.Transactiontype = Transaction.AddTypeEnum.CreditCard Then
				Dim GiftCardFund As FinancialEntity = GlobalSettings.SiteFunds.Find(GlobalSettings.UserOptions.GiftCardEntityID)
				If (GiftCardFund Is Nothing) Then
					Throw New Exception("A Gift Card fund must be specified to process credit cards.")
				End If
				' Dollars become whole cents, so 25.50 is billed as 2550.
				trans = GiftCardFund.BillInternal(Nothing, ResidenttoChange, Round(importinfo.DepositAmount * 100, 0),
				ImportComment, Transaction.BillTypeEnum.GiftCardDeposit,
				GlobalSettings.CashDrawer.BankAccountID, 0,
				DateTime.Now, DateTime.Now, "", 0, 0, 0, True, 0,
				True, True, 0, False, False, False, Nothing, String.Empty, True, Nothing, "", "",
				CInt(GlobalSettings.CashDrawer.CashDrawerID), 0)
			Else
				trans = ResidenttoChange.CashReceipt(GlobalSettings.Database, Nothing, CLng(Round((importinfo.DepositAmount * 100))), ImportComment, importinfo.Transactiontype, DateNow, DateNow, "", 0, 0, False, Nothing, "", 0, Nothing, 0)
			End If
			' Log this deposit.
			Dim newDeposit As InterfaceTransactionDetail = imported.NewInterfaceTransactionDetail
			newDeposit.TransactionID = trans
			newDeposit.InterfaceTransactionID = importinfo.TransactionID
			newDeposit.DBNew()
		End If
	End Function


	Private Function ParseImportLine(ByVal Line As String) As Importinfo
		Dim returnInfo As New Importinfo
		' A line with fewer than seven fields fails with an index error. Numeric and date fields
		' are converted implicitly from text, so non-numeric text there throws a cast error.
		Dim lineArr() As String = Line.Split(";")

		If lineArr(DepositFormat.TransactionID).Length = 0 Then
			Throw New Exception("TransactionID must be specified.")
		End If
		returnInfo.TransactionID = lineArr(DepositFormat.TransactionID)

		If lineArr(DepositFormat.TransactionType).Length = 0 Then
			Throw New Exception("Transaction Type must be specified.")
		End If
		' Accepts type codes 0 through 4; the message takes its upper bound from the numeric value
		' of CreditCard.
		If lineArr(DepositFormat.TransactionType) < 0 Or lineArr(DepositFormat.TransactionType) > 4 Then
			Throw New Exception("Transaction type must be between 0 and " & Transaction.AddTypeEnum.CreditCard.ToString("D"))
		End If

		returnInfo.Transactiontype = lineArr(DepositFormat.TransactionType)
		If lineArr(DepositFormat.PermanentID).Length = 0 Then
			returnInfo.PermanentID = 0
		Else
			returnInfo.PermanentID = lineArr(DepositFormat.PermanentID)
		End If
		returnInfo.InmateID = lineArr(DepositFormat.InmateID)
		' Dates that do not parse are replaced by 1/1/1900, which ProcessImportLine treats as no
		' date.
		If IsDate(lineArr(DepositFormat.DepositDate)) Then
			returnInfo.DepositDate = lineArr(DepositFormat.DepositDate)
		Else
			returnInfo.DepositDate = #1/1/1900#
		End If
		If lineArr(DepositFormat.DepositAmount).Length = 0 Then
			Throw New Exception("An amount must be specified.")
		End If
		returnInfo.DepositAmount = lineArr(DepositFormat.DepositAmount)
		' The comment is the seventh field only, so text after a further semicolon in the comment
		' is dropped.
		returnInfo.Comment = lineArr(DepositFormat.Comment)
		Return returnInfo
	End Function

End Class
