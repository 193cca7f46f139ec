' Stands in for the ComApp debit service, using only the shared in-memory store in
' UnitTest.DebitTimeUnitTest; there is no file mode. Purchases check FailPurchaseAndRefunds, raise
' DebitTimePurchased and add to the store. Refunds follow ExpectedDebitTimeResult, and inquiry
' reads the store. The account, sync and collect calls ignore their arguments and report success,
' and the token, endpoint and facility parameters are never read.
Imports libLockdown.ComAppDebitTimeProxy
Imports log4net

Public Class ComAppDebitServiceMock
	Implements IComAppDebitService
	Implements IDebitTimeMock

	' "Public" variable just makes it a bit eaier to debug
	Public Property FailPurchaseAndRefunds As Boolean Implements IDebitTimeMock.FailPurchaseAndRefunds
	Public Property ExpectedDebitTimeResult As modMisc.DebitTimeResultEnum Implements IDebitTimeMock.ExpectedDebitTimeResult

	Event DebitTimePurchased(PurchaseAmount As Double) Implements IDebitTimeMock.DebitTimePurchased

	Public Function DebitInquiry(ByVal ProxySecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal ResidentID As String) As ResponseObject Implements IComAppDebitService.DebitInquiry
		Dim AppResponse As New ComAppDebitTimeProxy.ResponseObject
		' CInt rounds the stored balance and throws OverflowException when the balance lies
		' outside the Integer range.
		AppResponse.CurrentBalance = CInt(UnitTest.DebitTimeUnitTest.GetInmateBalance(ResidentID))
		AppResponse.Success = True

		Return AppResponse
	End Function
	Public Function DebitPurchase(ByVal ProxySecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal Amount As Integer, ByVal TransactionId As String) As ComAppDebitTimeProxy.ResponseObject Implements IComAppDebitService.DebitPurchase
		' The failure check comes before the event and the store update, so a failed purchase
		' changes nothing. The event gets Amount / 100, so 1999 gives 19.99.
		If _FailPurchaseAndRefunds Then Throw New Exception("Test Exception Thrown by Fail Purchase setting")
		RaiseEvent DebitTimePurchased(Amount / 100)

		UnitTest.DebitTimeUnitTest.AddInmateBalance(ResidentID, Amount)

		Dim AppResponse As New ComAppDebitTimeProxy.ResponseObject
		AppResponse.Success = True

		Return AppResponse
	End Function

	Public Function DebitRefund(ByVal ProxySecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal ResidentID As String, ByVal TransactionId As String) As ComAppDebitTimeProxy.ResponseObject Implements IComAppDebitService.DebitRefund
		Dim AppResponse As New ComAppDebitTimeProxy.ResponseObject

		' On Success the store is refunded before FailPurchaseAndRefunds is checked, so a thrown
		' exception still leaves the balance refunded. Duplicate only sets IsDuplicateTransaction.
		' Any other value returns the response with nothing set.
		Select Case ExpectedDebitTimeResult
			Case modMisc.DebitTimeResultEnum.Success
				AppResponse.Success = True
				AppResponse.RefundAmount = UnitTest.DebitTimeUnitTest.RefundInmate(ResidentID)

				If _FailPurchaseAndRefunds Then Throw New Exception("Test Exception Thrown by Fail Refunds setting")
			Case modMisc.DebitTimeResultEnum.Failed
				Throw New Exception("Test Exception Thrown by Expected Debit Time Response setting")
			Case modMisc.DebitTimeResultEnum.Duplicate
				AppResponse.IsDuplicateTransaction = True

		End Select

		Return AppResponse
	End Function

	Public Function SynchronizeAccounts(ByVal ProxySecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal Accts() As ComAppDebitTimeProxy.EntityObject) As ComAppDebitTimeProxy.ResponseObject() Implements IComAppDebitService.SynchronizeAccounts
		Dim ResponseObjs(0) As ComAppDebitTimeProxy.ResponseObject
		ResponseObjs(0) = New ComAppDebitTimeProxy.ResponseObject
		ResponseObjs(0).Success = True
		Return ResponseObjs
	End Function

	Public Function UpdateAccount(ByVal ProxySecurityToken As String, ByVal Endpoint As String, ByVal FacilityCode As String, ByVal Acct As ComAppDebitTimeProxy.EntityObject) As ComAppDebitTimeProxy.ResponseObject Implements IComAppDebitService.UpdateAccount
		Dim ResponseObjs As New ComAppDebitTimeProxy.ResponseObject
		ResponseObjs.Success = True
		Return ResponseObjs
	End Function

	''' <summary>
	''' Neither raises DebitTimePurchased nor touches the store, so a collect purchase never shows
	''' up in a later DebitInquiry.
	''' </summary>
	Public Function CollectPurchase(ByVal ProxySecurityToken As String, ByVal Endpoint As String, ByVal PhoneNumber As String, ByVal FacilityCode As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal firstName As String, ByVal LastName As String, ByVal AmountInCents As Integer, ByVal TransactionID As String) As ComAppDebitTimeProxy.ResponseObject Implements IComAppDebitService.CollectPurchase
		Dim ResponseObjs As New ComAppDebitTimeProxy.ResponseObject
		ResponseObjs.Success = True
		Return ResponseObjs
	End Function
End Class
