''' <summary>
''' Test double for the DRABEVO PIN service. Balances use the shared in-memory store in
''' UnitTest.DebitTimeUnitTest.
''' </summary>
Public Class DRABEVOPinServiceMock
    Implements libLockdown.IGTLPinService
    Implements IDebitTimeMock

    ''' <summary>
    ''' When set True, PinServicePostTransaction throws before it raises DebitTimePurchased or
    ''' touches the shared balance store, so a forced purchase failure leaves balances as they were.
    ''' </summary>
    Public Property FailPurchaseAndRefunds As Boolean Implements IDebitTimeMock.FailPurchaseAndRefunds

    ''' <summary>
    ''' Raised only from PinServicePostTransaction, carrying the deposit amount rounded to two
    ''' decimals.
    ''' </summary>
    Public Event DebitTimePurchased(Amount As Double) Implements IDebitTimeMock.DebitTimePurchased

    Public Property ExpectedDebitTimeResult As modMisc.DebitTimeResultEnum Implements IDebitTimeMock.ExpectedDebitTimeResult

    ''' <summary>
    ''' Stores nothing. It only logs the inmate's name to the event log and reports success, so no
    ''' account record is created for later calls to find.
    ''' </summary>
    Public Function PinServiceCreateInmate(SecToken As String, TransID As Guid, RemoteSecToken As Guid, FacilityCode As String, ResidentID As String, FirstName As String, LastName As String, IDNum As String, GenerateIDNum As String, IDNumLength As String, InmateAlias As String, Location As String, MaxCallLength As String, CallListType As String, SelfLearn As String, SelfLearnStartDate As Date, SelfLearnRange As String, Record As String, Monitor As String, ScheduleName As String, AlertGroup As String, Comment As String, Amount As Single) As DRABEVOServiceProxy.AddAccountReturn Implements IGTLPinService.PinServiceCreateInmate
        Dim Reply = New DRABEVOServiceProxy.AddAccountReturn
        Reply.RequestStatus = True
        EventLogEntry(Me.GetType, "Pin was updated for Inmate " & FirstName & " " & LastName & ".", EventLogType.Information)
        Return Reply
    End Function

    Public Function PinServiceGetInfo(SecToken As String, TransID As Guid, RemoteSecToken As Guid, ResidentID As String, FacilityCode As String, Comment As String) As DRABEVOServiceProxy.GetInfoReturn Implements IGTLPinService.PinServiceGetInfo
        Dim Reply = New DRABEVOServiceProxy.GetInfoReturn
        Reply.RequestStatus = True
        ' Read from the shared store by ResidentID, so the balance includes deposits posted here
        ' and by the other mocks that write that store.
        Reply.AvailableBalance = UnitTest.DebitTimeUnitTest.GetInmateBalance(ResidentID)
        Return Reply

    End Function

    Public Function PinServiceGetRefund(SecToken As String, TransID As Guid, RemoteSecToken As Guid, ResidentID As String, FacilityCode As String, Comment As String) As DRABEVOServiceProxy.RefundReturn Implements IGTLPinService.PinServiceGetRefund
        Dim Reply = New DRABEVOServiceProxy.RefundReturn
        Reply.RequestStatus = True
        ' RefundAmount is whatever the shared store's RefundInmate reports for this ResidentID. No
        ' other field of the reply is filled in.
        Reply.RefundAmount = UnitTest.DebitTimeUnitTest.RefundInmate(ResidentID)

        Return Reply


    End Function

    Public Function PinServicePostTransaction(SecToken As String, TransID As Guid, RemoteSecToken As Guid, ResidentID As String, FacilityCode As String, Amount As Single, Comment As String) As DRABEVOServiceProxy.DepositReturn Implements IGTLPinService.PinServicePostTransaction
        ' Checked first so that a forced failure produces neither the event nor a balance change.
        If FailPurchaseAndRefunds Then
            Throw New Exception("Test Exception Thrown by Fail Refunds setting")
        End If

        ' Rounds to cents for listeners. Amount 5.678 becomes 567.8, CInt gives 568, and 568 / 100
        ' yields the Double 5.68; CInt rounds exact halves to even. The store below still receives
        ' the unrounded Single.
        RaiseEvent DebitTimePurchased(CInt(Amount * 100) / 100)

        UnitTest.DebitTimeUnitTest.AddInmateBalance(ResidentID, Amount)
        Dim Reply = New DRABEVOServiceProxy.DepositReturn
        Reply.RequestStatus = True
        Return Reply
    End Function

    ''' <summary>
    ''' Reports success and logs the name. None of the changed fields, including Active, reach the
    ''' balance store.
    ''' </summary>
    Public Function PinServiceUpdateInmate(SecToken As String, TransID As Guid, RemoteSecToken As Guid, FacilityCode As String, ResidentID As String, ChangeSubID As String, NewSubID As String, FirstName As String, LastName As String, IDNum As String, InmateAlias As String, Location As String, MaxCallLength As String, CallListType As String, SelfLearn As String, SelfLearnStartDate As Date, SelfLearnRange As String, Record As String, Monitor As String, Active As String, ReEnableDate As Date, ScheduleName As String, AlertGroup As String, ReEnterDate As Date, Comment As String) As DRABEVOServiceProxy.ModifyReturn Implements IGTLPinService.PinServiceUpdateInmate
        Dim Reply = New DRABEVOServiceProxy.ModifyReturn
        Reply.RequestStatus = True
        EventLogEntry(Me.GetType, "Pin was updated for Inmate " & FirstName & " " & LastName & ".", EventLogType.Information)
        Return Reply
    End Function

End Class
