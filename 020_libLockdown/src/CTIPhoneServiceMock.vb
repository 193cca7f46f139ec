' Stands in for the CTI phone debit service, so debit-time flows can run without the real
' endpoint. Each call builds the matching response object. Balances come from one of two places,
' chosen by UseLocalFileMock: per-resident text files under ConstFilePath, handled through
' DebitTimeMockTesting, or the shared in-memory store in UnitTest.DebitTimeUnitTest.
' FailPurchaseAndRefunds and ExpectedDebitTimeResult drive the failure paths, and
' DebitTimePurchased fires for each purchase that passes the failure check.
Imports System.IO
Imports libLockdown.CTIDebitTimeService
Imports log4net

Public Class CTIPhoneServiceMock
	Implements ICTIPhoneService
	Implements IDebitTimeMock

	Const ConstFilePath = "C:\Lockdown\DebitTime\CTI"
	Private _UseLocalFileMock As Boolean = False
	''' <summary>
	''' Write-only switch. Setting it True also creates ConstFilePath if it is missing, because
	''' ReadBalance lists that directory and DirectoryInfo.GetFiles throws when the directory does
	''' not exist.
	''' </summary>
	Public WriteOnly Property UseLocalFileMock As Boolean
		Set(value As Boolean)
			_UseLocalFileMock = value
			If value Then
				'make sure directory exists
				Dim filepath As New DirectoryInfo(ConstFilePath)
				If filepath.Exists = False Then filepath.Create()
			End If

		End Set
	End Property
	Public Property FailPurchaseAndRefunds As Boolean Implements IDebitTimeMock.FailPurchaseAndRefunds
	Public Property ExpectedDebitTimeResult As modMisc.DebitTimeResultEnum Implements IDebitTimeMock.ExpectedDebitTimeResult

	Function DebitInquiry(DebitInquiry1 As DebitInquiry) As DebitInquiryResponse Implements ICTIPhoneService.DebitInquiry
		Dim DebitSVCResp = New DebitInquiryResponse
		DebitSVCResp.DebitInquiryResult = New ResponseObject

		If _UseLocalFileMock = True Then
			Dim FileSystem = New DebitTimeMockTesting()
			FileSystem.FilePath = ConstFilePath
			FileSystem.ResidentID = DebitInquiry1.inmate_id
			' ReadBalance returns 0 when the resident has no file, so an unknown resident reports
			' a balance of "0".
			DebitSVCResp.DebitInquiryResult.CurrentBalance = CStr(FileSystem.ReadBalance(DebitInquiry1.inmate_id))
		Else
			DebitSVCResp.DebitInquiryResult.CurrentBalance = CStr(UnitTest.DebitTimeUnitTest.GetInmateBalance(DebitInquiry1.inmate_id))
		End If

		DebitSVCResp.DebitInquiryResult.Success = True

		Return DebitSVCResp
	End Function

	Event DebitTimePurchased(PurchaseAmount As Double) Implements IDebitTimeMock.DebitTimePurchased

	Function DebitPurchase(DebitPurchase1 As DebitPurchase) As DebitPurchaseResponse Implements ICTIPhoneService.DebitPurchase
		' The failure check runs first, so a failed purchase neither raises the event nor changes
		' the balance. The event gets amount / 100 (2500 gives 25.0), while the stored balance
		' grows by the raw amount.
		If _FailPurchaseAndRefunds Then Throw New Exception("Test Exception Thrown by Fail Refunds setting")
		RaiseEvent DebitTimePurchased(DebitPurchase1.amount / 100)

		Dim DebitSVCResp = New DebitPurchaseResponse
		DebitSVCResp.DebitPurchaseResult = New ResponseObject

		If _UseLocalFileMock = True Then
			Dim FileSystem = New DebitTimeMockTesting()
			FileSystem.FilePath = ConstFilePath
			FileSystem.ResidentID = DebitPurchase1.inmate_id
			' This is a read-add-write sequence: a file holding 1000 plus a purchase of 2500 is
			' written back as 3500.
			Dim Balance As Long = FileSystem.ReadBalance(DebitPurchase1.inmate_id)
			FileSystem.Balance = Balance + DebitPurchase1.amount
			FileSystem.Export()
		Else
			UnitTest.DebitTimeUnitTest.AddInmateBalance(DebitPurchase1.inmate_id, DebitPurchase1.amount)
		End If

		DebitSVCResp.DebitPurchaseResult.Success = True

		Return DebitSVCResp
	End Function

	Function DebitRefund(DebitRefund1 As DebitRefund) As DebitRefundResponse Implements ICTIPhoneService.DebitRefund
		Dim DebitSVCResp = New DebitRefundResponse
		DebitSVCResp.DebitRefundResult = New ResponseObject

		' File mode ignores ExpectedDebitTimeResult and FailPurchaseAndRefunds. It returns the
		' whole balance as RefundAmount and then writes 0, so a balance of 3500 gives RefundAmount
		' "3500".
		If _UseLocalFileMock = True Then
			Dim FileSystem = New DebitTimeMockTesting()
			FileSystem.FilePath = ConstFilePath
			FileSystem.ResidentID = DebitRefund1.inmate_id
			Dim Balance As Long = FileSystem.ReadBalance(DebitRefund1.inmate_id)
			DebitSVCResp.DebitRefundResult.RefundAmount = CStr(Balance)
			FileSystem.Balance = 0
			FileSystem.Export()
		Else
			Select Case ExpectedDebitTimeResult
				Case modMisc.DebitTimeResultEnum.Success
					DebitSVCResp.DebitRefundResult.RefundAmount = CStr(UnitTest.DebitTimeUnitTest.RefundInmate(DebitRefund1.inmate_id))
					DebitSVCResp.DebitRefundResult.Success = True
					' This is thrown after RefundInmate has run, so the store is already refunded
					' when the caller sees the exception.
					If _FailPurchaseAndRefunds Then Throw New Exception("Test Exception Thrown by Fail Refunds setting")
				Case modMisc.DebitTimeResultEnum.Failed
					Throw New Exception("Test Exception Thrown by Expected Debit Time Response setting")
				Case modMisc.DebitTimeResultEnum.Duplicate
					' A duplicate sets only the flag and leaves the store untouched.
					DebitSVCResp.DebitRefundResult.IsDuplicateTransaction = True
			End Select
		End If

		Return DebitSVCResp
	End Function

	''' <summary>
	''' The accounts passed in are ignored, and the result is a one-element array whose single entry
	''' is successful.
	''' </summary>
	Function SynchronizeAccounts(SynchronizeAccounts1 As SynchronizeAccounts) As SynchronizeAccountsResponse Implements ICTIPhoneService.SynchronizeAccounts
		Dim DebitSVCResp = New SynchronizeAccountsResponse
		Dim ResultObject(0) As ResponseObject
		ResultObject(0) = New ResponseObject
		ResultObject(0).Success = True
		DebitSVCResp.SynchronizeAccountsResult = ResultObject
		Return DebitSVCResp
	End Function

	Function UpdateAccount(UpdateAccount1 As UpdateAccount) As UpdateAccountResponse Implements ICTIPhoneService.UpdateAccount
		Dim DebitSVCResp = New UpdateAccountResponse
		DebitSVCResp.UpdateAccountResult = New ResponseObject
		DebitSVCResp.UpdateAccountResult.Success = True
		Return DebitSVCResp
	End Function

End Class
