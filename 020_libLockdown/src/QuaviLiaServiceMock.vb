' Fakes the debit phone-time service, keeping balances in the shared debit-time unit-test store
' keyed by resident ID. Inquiry reads a balance from that store. Purchases pass the cents amount
' to the store's add call and raise DebitTimePurchased in dollars. Refunds take their amount from
' the store's refund call. FailPurchaseAndRefunds makes purchases and successful refunds throw,
' and ExpectedDebitTimeResult picks which refund outcome is produced. Account sync and update
' calls report success without reading their input.
Imports libLockdown.modMisc

Public Class QuaviLiaServiceMock
    Implements IQuaviLiaService

    Implements IDebitTimeMock

    Public Event DebitTimePurchased(ByVal Amount As Double) Implements IDebitTimeMock.DebitTimePurchased

    Public Sub New()

    End Sub

    Public Function DebitInquiry(ProxySecurityToken As String, Endpoint As String, Auth As QuaviLiaProxy.Auth, ResidentID As String) As QuaviLiaProxy.AccountResponse Implements IQuaviLiaService.DebitInquiry
        Dim resp As New QuaviLiaProxy.AccountResponse
        resp.CurrentBalance = UnitTest.DebitTimeUnitTest.GetInmateBalance(ResidentID)
        resp.Success = True

        Return resp
    End Function
    Public Property FailPurchaseAndRefunds As Boolean Implements IDebitTimeMock.FailPurchaseAndRefunds
    Public Function DebitPurchase(ProxySecurityToken As String, Endpoint As String, authAttempt As QuaviLiaProxy.Auth, ResidentID As String, Amount As Integer, TransactionId As Integer) As QuaviLiaProxy.AccountResponse Implements IQuaviLiaService.DebitPurchase
        ' The throw comes before the event and the balance change, so a failed purchase leaves
        ' nothing recorded.
        If FailPurchaseAndRefunds Then
            Throw New Exception("Test Exception Thrown by Fail Purchase setting")
        End If
        ' Amount is in cents and the / operator yields a Double, so 250 is reported as 2.5.
        RaiseEvent DebitTimePurchased(Amount / 100)
        UnitTest.DebitTimeUnitTest.AddInmateBalance(ResidentID, Amount)
        Dim resp As New QuaviLiaProxy.AccountResponse
        resp.Success = True
        Return resp
    End Function


    Public Function RefundDebit(ProxySecurityToken As String, Endpoint As String, authAttempt As QuaviLiaProxy.Auth, ResidentID As String, TransactionId As Integer) As QuaviLiaProxy.AccountResponse Implements IQuaviLiaService.RefundDebit
        Dim resp As New QuaviLiaProxy.AccountResponse
        ' Only Success touches the balance. Failed throws. Duplicate returns
        ' IsDuplicateTransaction True with Success left False. Any other value returns a response
        ' with every field at its default.
        Select Case ExpectedDebitTimeResult
            Case DebitTimeResultEnum.Success
                resp.Success = True
                resp.RefundAmount = UnitTest.DebitTimeUnitTest.RefundInmate(ResidentID)
                ' This check runs after RefundInmate, so with FailPurchaseAndRefunds on, the
                ' refund has already been taken from the store by the time the exception reaches
                ' the caller.
                If FailPurchaseAndRefunds Then
                    Throw New Exception("Test Exception Thrown by Fail Refunds setting")
                End If
            Case DebitTimeResultEnum.Failed
                Throw New Exception("Test Exception Thrown by Expected Debit Time Response setting")
            Case DebitTimeResultEnum.Duplicate
                resp.IsDuplicateTransaction = True
            Case Else

        End Select
        Return resp
    End Function

    Public Function SynchronizeAccounts(ProxySecurityToken As String, Endpoint As String, authAttempt As QuaviLiaProxy.Auth, accts() As QuaviLiaProxy.Account) As QuaviLiaProxy.AccountResponse() Implements IQuaviLiaService.SynchronizeAccounts
        ' resp(1) declares upper bound 1, giving two slots. Only the first is filled, and the
        ' second stays Nothing.
        Dim resp(1) As QuaviLiaProxy.AccountResponse
        resp(0) = New QuaviLiaProxy.AccountResponse
        resp(0).Success = True
        Return resp
    End Function

    Public Function UpdateAccount(ProxySecurityToken As String, Endpoint As String, authAttempt As QuaviLiaProxy.Auth, acct As QuaviLiaProxy.Account) As QuaviLiaProxy.AccountResponse Implements IQuaviLiaService.UpdateAccount
        Dim resp As New QuaviLiaProxy.AccountResponse
        resp.Success = True
        Return resp
    End Function
    Public Property ExpectedDebitTimeResult As  modMisc.DebitTimeResultEnum Implements IDebitTimeMock.ExpectedDebitTimeResult
End Class
