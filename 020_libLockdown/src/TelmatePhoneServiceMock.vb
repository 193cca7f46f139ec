' Fakes the phone debit service, keeping each resident's balance in cents in one of two places. By
' default it uses the shared debit-time unit-test store. When UseLocalFileMock is set, it uses
' files under a fixed folder, read and written through DebitTimeMockTesting. Inquiry reads the
' balance, purchase adds to it and raises DebitTimePurchased in dollars, and refund reports the
' amount taken back. FailPurchaseAndRefunds makes purchases and refunds throw.
' ExpectedDebitTimeResult is exposed but never read here.
Imports libLockdown.modMisc

Public Class TelmatePhoneServiceMock
    Implements ITelmatePhoneService
    Implements IDebitTimeMock
    ''' <summary>
    ''' Root folder for the file-backed balances. Every file-mode call points DebitTimeMockTesting
    ''' at it.
    ''' </summary>
    Private Const ConstFilePath As String = "C:\Lockdown\DebitTime\Telmate"

    Private _UseLocalFileMock As Boolean = False
    Public WriteOnly Property UseLocalFileMock As Boolean
        Set(value As Boolean)
            _UseLocalFileMock = value
            ' The folder is created only when the option is switched on. Switching it off keeps
            ' the folder and any balance files in it.
            If value Then
                Dim folder As New IO.DirectoryInfo(ConstFilePath)
                If Not folder.Exists Then folder.Create()
            End If
        End Set
    End Property

    Public Property ExpectedDebitTimeResult As DebitTimeResultEnum Implements IDebitTimeMock.ExpectedDebitTimeResult
    Public Property FailPurchaseAndRefunds As Boolean Implements IDebitTimeMock.FailPurchaseAndRefunds
    Public Event DebitTimePurchased(amount As Double) Implements IDebitTimeMock.DebitTimePurchased

    Public Function DebitInquiry(AuthObject As TelmatePhoneInterfaceWS.AuthObject, ResidentID As String) As TelmatePhoneInterfaceWS.ResponseObject Implements ITelmatePhoneService.DebitInquiry
        Dim inquire As New TelmatePhoneInterfaceWS.ResponseObject
        ' The store is chosen on each call, so switching UseLocalFileMock between calls moves a
        ' test onto a different set of balances. The two stores are not synchronized with each
        ' other.
        If _UseLocalFileMock Then
            Dim debitMock As New DebitTimeMockTesting
            debitMock.FilePath = ConstFilePath
            debitMock.ResidentID = ResidentID
            inquire.CurrentBalance = debitMock.ReadBalance(ResidentID)
        Else
            inquire.CurrentBalance = UnitTest.DebitTimeUnitTest.GetInmateBalance(ResidentID)
        End If
        inquire.Success = True
        Return inquire
    End Function

    Public Function DebitPurchase(AuthObject As TelmatePhoneInterfaceWS.AuthObject, ResidentID As String, AmountInCents As Integer, TransactionID As Integer) As TelmatePhoneInterfaceWS.ResponseObject Implements ITelmatePhoneService.DebitPurchase
        ' Checked before the event and any balance change, so a failed purchase records nothing in
        ' either store.
        If FailPurchaseAndRefunds Then
            Throw New Exception("Test Exception Thrown by Fail Refunds setting")
        End If

        ' AmountInCents / 100 gives a Double, so 1999 cents is reported as 19.99.
        RaiseEvent DebitTimePurchased(AmountInCents / 100)
        If _UseLocalFileMock Then
            Dim debitMock As New DebitTimeMockTesting
            debitMock.FilePath = ConstFilePath
            debitMock.ResidentID = ResidentID
            ' Read, add, then Export: a stored balance of 500 plus a purchase of 250 is written
            ' back as 750.
            Dim mockBalance As Long = debitMock.ReadBalance(ResidentID)
            debitMock.Balance = mockBalance + AmountInCents
            debitMock.Export()
        Else
            UnitTest.DebitTimeUnitTest.AddInmateBalance(ResidentID, AmountInCents)
        End If

        Dim purchased As New TelmatePhoneInterfaceWS.ResponseObject()
        purchased.Success = True
        Return purchased
    End Function

    Public Function DebitRefund(AuthObject As TelmatePhoneInterfaceWS.AuthObject, ResidentID As String, InterfaceTransactionID As String) As TelmatePhoneInterfaceWS.ResponseObject Implements ITelmatePhoneService.DebitRefund
        Dim refunded As New TelmatePhoneInterfaceWS.ResponseObject
        refunded.Success = True
        ' The file path reports the whole stored balance as the refund and writes 0, so a balance
        ' of 500 refunds 500 and leaves 0. The store path delegates to RefundInmate.
        If _UseLocalFileMock Then
            Dim debitMock As New DebitTimeMockTesting
            debitMock.FilePath = ConstFilePath
            debitMock.ResidentID = ResidentID
            Dim mockBalance As Long = debitMock.ReadBalance(ResidentID)
            refunded.RefundAmount = mockBalance
            debitMock.Balance = 0
            debitMock.Export()
        Else
            refunded.RefundAmount = UnitTest.DebitTimeUnitTest.RefundInmate(ResidentID)
        End If
        ' This check runs after the balance has already been changed, so with
        ' FailPurchaseAndRefunds on, the caller gets an exception even though the refund was
        ' applied.
        If FailPurchaseAndRefunds Then
            Throw New Exception("Test Exception Thrown by Fail Refunds setting")
        End If
        Return refunded
    End Function

    Public Function SynchronizeAccounts(AuthObject As TelmatePhoneInterfaceWS.AuthObject, EntityObject() As TelmatePhoneInterfaceWS.EntityObject) As TelmatePhoneInterfaceWS.ResponseObject() Implements ITelmatePhoneService.SynchronizeAccounts
        ' sync(0) has upper bound 0, one slot, so the result is a single success entry however
        ' many entities are sent.
        Dim sync(0) As TelmatePhoneInterfaceWS.ResponseObject
        sync(0) = New TelmatePhoneInterfaceWS.ResponseObject
        sync(0).Success = True
        Return sync
    End Function

    Public Function UpdateAccount(AuthObject As TelmatePhoneInterfaceWS.AuthObject, EntityObject As TelmatePhoneInterfaceWS.EntityObject) As TelmatePhoneInterfaceWS.ResponseObject Implements ITelmatePhoneService.UpdateAccount
        Dim update As New TelmatePhoneInterfaceWS.ResponseObject
        update.Success = True
        Return update
    End Function
End Class
