' Stands in for the TALSALIA debit service behind ICPCDebitService, backed by the shared in-memory
' store in UnitTest.DebitTimeUnitTest. InmateBalances reads that store and PurchasePINDebit adds
' to it, while RefundInmate follows ExpectedDebitTimeResult. The booking, release, update, sync
' and enable calls return fresh response objects without touching anything. FailPurchaseAndRefunds
' and ExpectedDebitTimeResult drive failure paths as in the other debit mocks, and
' DebitTimePurchased fires for each purchase that passes the failure check. The token, site and
' endpoint arguments are never read.
Imports libLockdown.TALSALIADebitTimeProxy
Imports log4net

Public Class TALSALIADebitServiceMock
	Implements ICPCDebitService
	Implements IDebitTimeMock

	' "Public" variable just makes it a bit eaier to debug
	Public Property FailPurchaseAndRefunds As Boolean Implements IDebitTimeMock.FailPurchaseAndRefunds
	Public Property ExpectedDebitTimeResult As modMisc.DebitTimeResultEnum Implements IDebitTimeMock.ExpectedDebitTimeResult

	Event DebitTimePurchased(PurchaseAmount As Double) Implements IDebitTimeMock.DebitTimePurchased

	''' <summary>
	''' Only the first resident in the list is answered. For "A12" holding 2500, the result is one
	''' Data3 with balance 2500 and apin "A12". An empty list returns the response with response and
	''' statusCode left at their defaults, and a Nothing list throws when Count is read.
	''' </summary>
	Function InmateBalances(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates As List(Of TALSALIADebitTimeProxy.TALSALIAResident)) As TALSALIADebitTimeProxy.TALSALIAInmateBalanceResponse Implements ICPCDebitService.InmateBalances
		Dim TALSALIAResult As New TALSALIADebitTimeProxy.TALSALIAInmateBalanceResponse
		If inmates.Count > 0 Then
			Dim balance = UnitTest.DebitTimeUnitTest.GetInmateBalance(inmates(0).ResidentIDString)
			Dim NewData As New libLockdown.TALSALIADebitTimeProxy.Data3 With
					{.balance = balance, .apin = inmates(0).ResidentIDString}
			' The one-item list is converted to the array type that the response field holds.
			TALSALIAResult.response = New List(Of TALSALIADebitTimeProxy.Data3) From {NewData}.ToArray
			TALSALIAResult.statusCode = libLockdown.TALSALIADebitTimeProxy.TALSALIAResponseCodes5.Success
		End If
		Return TALSALIAResult
	End Function

	Function PurchasePINDebit(ByVal encryptedAnswer As String,
														ByVal emailCode As Integer,
														ByVal TALSALIAAuthToken As String,
														ByVal Endpoint As String,
														ByVal siteId As String,
														ByVal productId As TALSALIADebitTimeProxy.TALSALIAProducts,
														ByVal customerTransactionId As System.Guid,
														ByVal purchaseDate As Date,
														ByVal residentId As String,
														ByVal amount As Integer,
														ByVal paymentType As Integer) As TALSALIADebitTimeProxy.TALSALIAPurchasePINDebitResponse Implements ICPCDebitService.PurchasePINDebit
		' The check runs before the event and the store update, so a failing purchase leaves the
		' balance unchanged. The event gets amount / 100 (1500 gives 15.0), while the store gets
		' the raw amount. productId, customerTransactionId, purchaseDate and paymentType are not
		' used.
		If _FailPurchaseAndRefunds Then Throw New Exception("Test Exception Thrown by Fail Purchase setting")
		RaiseEvent DebitTimePurchased(amount / 100)
		UnitTest.DebitTimeUnitTest.AddInmateBalance(residentId, amount)

		Dim TALSALIAPurchaseResult = New TALSALIADebitTimeProxy.TALSALIAPurchasePINDebitResponse
		TALSALIAPurchaseResult.statusCode = TALSALIADebitTimeProxy.TALSALIAResponseCodes.Success
		Return TALSALIAPurchaseResult
	End Function

	''' <summary>
	''' Returns a fresh response without setting statusCode or changing the store; ReleaseInmates,
	''' UpdateInmates and RosterSync below do the same.
	''' </summary>
	Function BookInmates(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates As List(Of TALSALIADebitTimeProxy.TALSALIAResident)) As TALSALIADebitTimeProxy.TALSALIABookInmatesResponse Implements ICPCDebitService.BookInmates
		Dim talsaliaResult As New TALSALIADebitTimeProxy.TALSALIABookInmatesResponse
		Return talsaliaResult
	End Function

	Function ReleaseInmates(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates As List(Of TALSALIADebitTimeProxy.TALSALIAResident)) As TALSALIADebitTimeProxy.TALSALIAReleaseInmatesResponse Implements ICPCDebitService.ReleaseInmates
		Dim talsaliaResult As New TALSALIADebitTimeProxy.TALSALIAReleaseInmatesResponse
		Return talsaliaResult
	End Function

	Function UpdateInmates(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates As List(Of TALSALIADebitTimeProxy.TALSALIAResident)) As TALSALIADebitTimeProxy.TALSALIAUpdateInmatesResponse Implements ICPCDebitService.UpdateInmates
		Dim talsaliaResult As New TALSALIADebitTimeProxy.TALSALIAUpdateInmatesResponse
		Return talsaliaResult
	End Function

	Function RosterSync(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates As List(Of TALSALIADebitTimeProxy.TALSALIAResident)) As TALSALIADebitTimeProxy.TALSALIARosterSyncResponse Implements ICPCDebitService.RosterSync
		Dim talsaliaResult As New TALSALIADebitTimeProxy.TALSALIARosterSyncResponse
		Return talsaliaResult
	End Function

	Function RefundInmate(ByVal encryptedAnswer As String,
												ByVal emailCode As Integer,
												ByVal TALSALIAAuthToken As String,
												ByVal Endpoint As String,
												ByVal siteId As String,
												ByVal productId As TALSALIADebitTimeProxy.TALSALIAProducts,
												ByVal customerTransactionId As System.Guid,
												ByVal residentId As String) As TALSALIADebitTimeProxy.TALSALIARefundResponse Implements ICPCDebitService.RefundInmate
		Dim TALSALIARefundResult = New libLockdown.TALSALIADebitTimeProxy.TALSALIARefundResponse

		' On Success the store is refunded before FailPurchaseAndRefunds is checked, so a thrown
		' exception still leaves the balance refunded, and refundAmount holds what RefundInmate
		' returned. Failed throws before anything changes. Duplicate and any other value fall to
		' Case Else and return the response with no statusCode or refundAmount set, whereas the
		' other debit mocks flag IsDuplicateTransaction.
		Select Case ExpectedDebitTimeResult
			Case modMisc.DebitTimeResultEnum.Success
				TALSALIARefundResult.statusCode = TALSALIADebitTimeProxy.TALSALIAResponseCodes6.Success
				TALSALIARefundResult.refundAmount = UnitTest.DebitTimeUnitTest.RefundInmate(residentId)

				If _FailPurchaseAndRefunds Then Throw New Exception("Test Exception Thrown by Fail Refunds setting")
			Case modMisc.DebitTimeResultEnum.Failed
				Throw New Exception("Test Exception Thrown by Expected Debit Time Response setting")
			Case Else
				' Unknown Reponse
		End Select

		Return TALSALIARefundResult
	End Function


	''' <summary>
	''' Like the booking calls, returns a fresh response and leaves the store alone.
	''' </summary>
	Function EnableInmate(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates As List(Of TALSALIADebitTimeProxy.TALSALIAResident)) As TALSALIADebitTimeProxy.TALSALIAEnableInmatesResponse Implements ICPCDebitService.EnableInmate
		Dim TALSALIAResult As New TALSALIADebitTimeProxy.TALSALIAEnableInmatesResponse
		Return TALSALIAResult
	End Function

	Function BookInmatesWithOptions(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates As List(Of TALSALIADebitTimeProxy.TALSALIAResident), ByVal requestOptions As TALSALIADebitTimeProxy.RequestOptions) As TALSALIADebitTimeProxy.TALSALIABookInmatesResponse Implements ICPCDebitService.BookInmatesWithOptions
		Throw New NotImplementedException
	End Function

	Function UpdateInmatesWithOptions(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates As List(Of TALSALIADebitTimeProxy.TALSALIAResident), ByVal requestOptions As TALSALIADebitTimeProxy.RequestOptions) As TALSALIADebitTimeProxy.TALSALIAUpdateInmatesResponse Implements ICPCDebitService.UpdateInmatesWithOptions
		Throw New NotImplementedException
	End Function

	Function RosterSyncWithOptions(ByVal encryptedAnswer As String, ByVal emailCode As Integer, ByVal TALSALIAAuthToken As String, ByVal Endpoint As String, ByVal siteId As String, ByVal inmates As List(Of TALSALIADebitTimeProxy.TALSALIAResident), ByVal requestOptions As TALSALIADebitTimeProxy.RequestOptions) As TALSALIADebitTimeProxy.TALSALIARosterSyncResponse Implements ICPCDebitService.RosterSyncWithOptions
		Throw New NotImplementedException
	End Function
End Class
