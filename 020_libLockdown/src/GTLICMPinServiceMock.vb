''' <summary>
''' Stands in for the ICM PIN service in tests. Every reply it returns has RequestStatus True,
''' ErrorCode 0, an empty ErrorDescription and TransactionId set to Nothing. The add and modify
''' calls, in all three versions, keep nothing. Deposit, get-info and refund go through the shared
''' balance store in UnitTest.DebitTimeUnitTest, keyed by ResidentID, so a deposit made here shows
''' up in a later GetInfo here and in other mocks that read that store. FailPurchaseAndRefunds
''' affects only the refund, which throws after its store call.
''' </summary>
Public Class GTLICMPinServiceMock
    Implements IGTLICMPinService
    Implements IDebitTimeMock

    ''' <summary>
    ''' In this class only ICMServiceInmateRefund reads this flag.
    ''' </summary>
    Public Property FailPurchaseAndRefunds As Boolean Implements IDebitTimeMock.FailPurchaseAndRefunds

    Public Property ExpectedDebitTimeResult As modMisc.DebitTimeResultEnum Implements IDebitTimeMock.ExpectedDebitTimeResult


    Public Event DebitTimePurchased(Amount As Double) Implements IDebitTimeMock.DebitTimePurchased

    Public Function ICMServiceInmateAccountAdd(ProxySecurityToken As String, RemoteSecurityToken As Guid, TransactionID As Guid, SubID As String, ResidentID As String, FirstName As String, MiddleName As String, LastName As String, InmatePIN As String, Comment As String) As GTLICMPinService.InmateAccountAddReply Implements IGTLICMPinService.ICMServiceInmateAccountAdd
        Dim Reply = New GTLICMPinService.InmateAccountAddReply
        Reply.RequestStatus = True
        ' The incoming TransactionID is not echoed back. Nothing resets the field to its type's
        ' default.
        Reply.TransactionId = Nothing
        Reply.ErrorCode = 0
        Reply.ErrorDescription = ""
        Return Reply
    End Function

    ''' <summary>
    ''' Builds the same fixed reply as ICMServiceInmateAccountAdd; no argument affects it.
    ''' </summary>
    Public Function ICMServiceInmateAccountAddV2(ProxySecurityToken As String, RemoteSecurityToken As Guid, TransactionID As Guid, SubID As String, ResidentID As String, FirstName As String, MiddleName As String, LastName As String, InmatePIN As String, Comment As String) As GTLICMPinService.InmateAccountAddReply Implements IGTLICMPinService.ICMServiceInmateAccountAddV2
        Dim Reply = New GTLICMPinService.InmateAccountAddReply
        Reply.RequestStatus = True
        Reply.TransactionId = Nothing
        Reply.ErrorCode = 0
        Reply.ErrorDescription = ""
        Return Reply
    End Function

    ''' <summary>
    ''' Accepts four location strings, but like the earlier versions it returns the fixed success
    ''' reply and stores nothing.
    ''' </summary>
    Public Function ICMServiceInmateAccountAddV3(ProxySecurityToken As String, RemoteSecurityToken As Guid, TransactionID As Guid, SubID As String, ResidentID As String, FirstName As String, MiddleName As String, LastName As String, InmatePIN As String, Comment As String, Location1 As String, Location2 As String, Location3 As String, Location4 As String) As GTLICMPinService.InmateAccountAddReply Implements IGTLICMPinService.ICMServiceInmateAccountAddV3
        Dim Reply = New GTLICMPinService.InmateAccountAddReply
        Reply.RequestStatus = True
        Reply.TransactionId = Nothing
        Reply.ErrorCode = 0
        Reply.ErrorDescription = ""
        Return Reply
    End Function
    ''' <summary>
    ''' Ignores IsActive and every other field, so deactivating an account here changes neither the
    ''' balance store nor later GetInfo results.
    ''' </summary>
    Public Function ICMServiceInmateAccountModify(ProxySecurityToken As String, RemoteSecurityToken As Guid, TransactionID As Guid, ResidentID As String, SubID As String, FirstName As String, MiddleName As String, LastName As String, InmatePIN As String, IsActive As String, Comment As String) As GTLICMPinService.InmateAccountModifyReply Implements IGTLICMPinService.ICMServiceInmateAccountModify
        Dim Reply = New GTLICMPinService.InmateAccountModifyReply
        Reply.RequestStatus = True
        Reply.TransactionId = Nothing
        Reply.ErrorCode = 0
        Reply.ErrorDescription = ""
        Return Reply
    End Function

    Public Function ICMServiceInmateAccountModifyV2(ProxySecurityToken As String, RemoteSecurityToken As Guid, TransactionID As Guid, ResidentID As String, SubID As String, FirstName As String, MiddleName As String, LastName As String, InmatePIN As String, IsActive As String, Comment As String) As GTLICMPinService.InmateAccountModifyReply Implements IGTLICMPinService.ICMServiceInmateAccountModifyV2
        Dim Reply = New GTLICMPinService.InmateAccountModifyReply
        Reply.RequestStatus = True
        Reply.TransactionId = Nothing
        Reply.ErrorCode = 0
        Reply.ErrorDescription = ""
        Return Reply
    End Function
    ''' <summary>
    ''' Gives the same fixed reply as ICMServiceInmateAccountModify; the location arguments are not
    ''' read.
    ''' </summary>
    Public Function ICMServiceInmateAccountModifyV3(ProxySecurityToken As String, RemoteSecurityToken As Guid, TransactionID As Guid, ResidentID As String, SubID As String, FirstName As String, MiddleName As String, LastName As String, InmatePIN As String, IsActive As String, Comment As String, Location1 As String, Location2 As String, Location3 As String, Location4 As String) As GTLICMPinService.InmateAccountModifyReply Implements IGTLICMPinService.ICMServiceInmateAccountModifyV3
        Dim Reply = New GTLICMPinService.InmateAccountModifyReply
        Reply.RequestStatus = True
        Reply.TransactionId = Nothing
        Reply.ErrorCode = 0
        Reply.ErrorDescription = ""
        Return Reply
    End Function


    Public Function ICMServiceInmateDeposit(ProxySecurityToken As String, RemoteSecurityToken As Guid, TransactionID As Guid, ResidentID As String, SubID As String, Amount As Integer, TranSource As GTLICMPinService.TransactionSource, UserID As String, Reference As String, Comment As String) As GTLICMPinService.InmateDepositReply Implements IGTLICMPinService.ICMServiceInmateDeposit
        Dim Reply = New GTLICMPinService.InmateDepositReply
        Reply.RequestStatus = True
        Reply.TransactionId = Nothing
        Reply.ErrorCode = 0
        Reply.ErrorDescription = ""
        ' Amount arrives as an Integer and goes to the shared store unchanged. No
        ' DebitTimePurchased event is raised and FailPurchaseAndRefunds is not consulted, so the
        ' flag cannot block a deposit made through this mock.
        UnitTest.DebitTimeUnitTest.AddInmateBalance(ResidentID, Amount)
        Return Reply
    End Function

    Public Function ICMServiceInmateGetInfo(ProxySecurityToken As String, RemoteSecurityToken As Guid, TransactionID As Guid, ResidentID As String, SubID As String, Comment As String) As GTLICMPinService.InmateGetInfoReply Implements IGTLICMPinService.ICMServiceInmateGetInfo
        Dim Reply = New GTLICMPinService.InmateGetInfoReply
        Reply.RequestStatus = True
        Reply.TransactionId = Nothing
        Reply.ErrorCode = 0
        Reply.ErrorDescription = ""
        ' Read from the shared store by ResidentID, so it includes deposits made by this or any
        ' other mock that writes there. SubID is not used.
        Reply.Balance = UnitTest.DebitTimeUnitTest.GetInmateBalance(ResidentID)
        Return Reply
    End Function



    Public Function ICMServiceInmateRefund(ProxySecurityToken As String, RemoteSecurityToken As Guid, TransactionID As Guid, ResidentID As String, SubID As String, TranSource As GTLICMPinService.TransactionSource, UserID As String, Reference As String, Comment As String) As GTLICMPinService.InmateRefundReply Implements IGTLICMPinService.ICMServiceInmateRefund
        Dim Reply = New GTLICMPinService.InmateRefundReply
        Reply.RequestStatus = True
        Reply.TransactionId = Nothing
        Reply.ErrorCode = 0
        Reply.ErrorDescription = ""
        ' RefundInmate runs before the FailPurchaseAndRefunds check. With the flag set, the store
        ' call has already happened when the exception takes the place of the reply, and a test
        ' checking balances after a forced refund failure must allow for that.
        Reply.RefundAmount = UnitTest.DebitTimeUnitTest.RefundInmate(ResidentID)

        If FailPurchaseAndRefunds Then
            Throw New Exception("Test Exception Thrown by Fail Refunds setting")
        End If

        Return Reply
    End Function
End Class
