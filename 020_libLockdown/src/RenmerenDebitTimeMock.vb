' Stands in for the Renmeren debit-time service, holding its resident and balance state outside
' the instance through UnitTest.DebitTimeUnitTest calls keyed by PIN. The add and update calls
' upsert a resident record, keeping only the name and the active flag. Balance updates go to that
' store and then raise DebitTimePurchased. A release takes the old balance through RefundInmate
' and marks the resident inactive. The change, delete, info and list calls report success without
' touching any state.
Imports libLockdown
Namespace Global.libLockdown
Public Class RenmerenDebitTimeMock
    Implements IDebitTimeMock
    Implements IRenmerenDebitTimeService
    ''' <summary>
    ''' Provides the resident record kept in the store. Its defaults are inactive, empty strings,
    ''' PIN 0, balance 0 and an empty restrictions list; this mock writes only IsActive and
    ''' FullName.
    ''' </summary>
    Class RenmerenDebitTimeResident
        Implements IDebitTimeResident
        Public Property IsActive As Boolean = False Implements IDebitTimeResident.IsActive
        Public Property ResidentID As String = String.Empty Implements IDebitTimeResident.ResidentID
        Public Property FullName As String = String.Empty Implements IDebitTimeResident.FullName
        Public Property FirstName As String = String.Empty Implements IDebitTimeResident.FirstName
        Public Property MiddleName As String = String.Empty Implements IDebitTimeResident.MiddleName
        Public Property LastName As String = String.Empty Implements IDebitTimeResident.LastName
        Public Property Location1 As String = String.Empty Implements IDebitTimeResident.Location1
        Public Property Location2 As String = String.Empty Implements IDebitTimeResident.Location2
        Public Property Location3 As String = String.Empty Implements IDebitTimeResident.Location3
        Public Property Location4 As String = String.Empty Implements IDebitTimeResident.Location4
        Public Property PIN As Integer = 0 Implements IDebitTimeResident.PIN
        ''' <summary>
        ''' Initialising to 0 gives a new record a balance with a value rather than an empty
        ''' Nullable.
        ''' </summary>
        Public Property Balance As Nullable(Of Long) = 0 Implements IDebitTimeResident.Balance
        ''' <summary>
        ''' The initializer runs for each instance, so no two records share one list.
        ''' </summary>
        Public Property Restrictions As List(Of String) = New List(Of String) Implements IDebitTimeResident.Restrictions
    End Class
    ''' <summary>
    ''' Checked only in RenmerenUpdatePinDebitBalance, and only after the balance has been added.
    ''' </summary>
    Public Property FailPurchaseAndRefunds As Boolean Implements IDebitTimeMock.FailPurchaseAndRefunds
    ''' <summary>
    ''' Fetches the PIN's record or starts a new one, then sets the active flag and the name. The
    ''' Balance argument is not recorded here, and neither are the site, level, location or notes.
    ''' </summary>
    Public Function RenmerenAddPin(ByVal SecurityToken As String, ByVal Endpoint As String, SiteID As String, Pin As Integer, Name As String, Active As Boolean, Balance As Integer, ActivationDate As String, RecLevel As String, Location As String, Notes As String) As RenmerenDebitTimeProxy.AddPinResult Implements IRenmerenDebitTimeService.RenmerenAddPin
        Dim Result As New RenmerenDebitTimeProxy.AddPinResult
        Dim CurrentResident As RenmerenDebitTimeMock.RenmerenDebitTimeResident = UnitTest.DebitTimeUnitTest.GetInmateInformation(Pin)
        ' After this call the store always holds a record for Pin.
        If IsNothing(CurrentResident) Then CurrentResident = New RenmerenDebitTimeResident
        CurrentResident.IsActive = Active
        CurrentResident.FullName = Name
        ' Writing the record back under Pin is what makes a newly created record visible to later
        ' lookups.
        UnitTest.DebitTimeUnitTest.AddInmateInformation(Pin, CurrentResident)
        Result.Status = True
        Return Result
    End Function

    ''' <summary>
    ''' Moves nothing, so any record and balance stay under OldPin.
    ''' </summary>
    Public Function RenmerenChangePin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal OldPin As String, ByVal NewPin As String) As RenmerenDebitTimeProxy.ChangePinResult Implements IRenmerenDebitTimeService.RenmerenChangePin
        Dim Result As New RenmerenDebitTimeProxy.ChangePinResult
        Result.Status = True
        Return Result
    End Function

    ''' <summary>
    ''' Reports success but leaves the PIN's record in the store.
    ''' </summary>
    Public Function RenmerenDeletePin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer) As RenmerenDebitTimeProxy.DeletePinResult Implements IRenmerenDebitTimeService.RenmerenDeletePin
        Dim Result As New RenmerenDebitTimeProxy.DeletePinResult
        Result.Status = True
        Return Result
    End Function

    Public Function RenmerenGetPinDebitBalance(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer) As RenmerenDebitTimeProxy.GetPinDebitBalanceResult Implements IRenmerenDebitTimeService.RenmerenGetPinDebitBalance
        Dim Result As New RenmerenDebitTimeProxy.GetPinDebitBalanceResult
        Result.Status = True
        ' Reads the balance from the same store that RenmerenUpdatePinDebitBalance writes.
        Result.Balance = UnitTest.DebitTimeUnitTest.GetInmateBalance(Pin)
        Return Result
    End Function

    ''' <summary>
    ''' Only Status is set; every other result field keeps its default, and the list call below
    ''' behaves the same way.
    ''' </summary>
    Public Function RenmerenGetPinInfo(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer) As RenmerenDebitTimeProxy.GetPinInfoResult Implements IRenmerenDebitTimeService.RenmerenGetPinInfo
        Dim Result As New RenmerenDebitTimeProxy.GetPinInfoResult
        Result.Status = True
        Return Result
    End Function

    Public Function RenmerenGetPinList(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String) As RenmerenDebitTimeProxy.GetPinListResult Implements IRenmerenDebitTimeService.RenmerenGetPinList
        Dim Result As New RenmerenDebitTimeProxy.GetPinListResult
        Result.Status = True
        Return Result
    End Function

    ''' <summary>
    ''' Same upsert as RenmerenAddPin: only Active and Name are kept.
    ''' </summary>
    Public Function RenmerenUpdatePin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, Pin As Integer, Name As String, Active As Boolean, RecLevel As String, Location As String, Notes As String, ActivationDate As String) As RenmerenDebitTimeProxy.UpdatePinResult Implements IRenmerenDebitTimeService.RenmerenUpdatePin
        Dim Result As New RenmerenDebitTimeProxy.UpdatePinResult
        Dim CurrentResident As RenmerenDebitTimeMock.RenmerenDebitTimeResident = UnitTest.DebitTimeUnitTest.GetInmateInformation(Pin)
        If IsNothing(CurrentResident) Then CurrentResident = New RenmerenDebitTimeResident
        CurrentResident.IsActive = Active
        CurrentResident.FullName = Name
        UnitTest.DebitTimeUnitTest.AddInmateInformation(Pin, CurrentResident)
        Result.Status = True
        Return Result
    End Function

    ''' <summary>
    ''' Raises DebitTimePurchased with ModifyBalance divided by 100, so 250 is reported as 2.5.
    ''' </summary>
    Public Function RenmerenUpdatePinDebitBalance(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal TransactionID As String, ByVal SenderCode As String, ByVal TransDate As String, ByVal TransTime As String, ByVal PayType As String, ByVal ModifyBalance As Integer, ByVal POA As String, ByVal Notes As String) As RenmerenDebitTimeProxy.UpdatePinDebitBalanceResult Implements IRenmerenDebitTimeService.RenmerenUpdatePinDebitBalance
        Dim Result As New RenmerenDebitTimeProxy.UpdatePinDebitBalanceResult
        Result.Status = True
        ' Because the balance is stored before the failure check, a failing call still changes the
        ' stored balance, throws instead of returning, and raises no event.
        UnitTest.DebitTimeUnitTest.AddInmateBalance(Pin, ModifyBalance)
        If Me.FailPurchaseAndRefunds Then Throw New Exception("Test Exception Thrown by Fail Refunds setting")
        ' The "/" operator gives a Double, so 1234 becomes 12.34 rather than being truncated.
        RaiseEvent DebitTimePurchased(ModifyBalance / 100)
        Return Result
    End Function

    Public Function RenmerenReleasePin(ByVal SecurityToken As String, ByVal Endpoint As String, ByVal SiteID As String, ByVal Pin As Integer, ByVal TransactionID As String, ByVal SenderCode As String, ByVal TransDate As String, ByVal TransTime As String, ByVal POA As String, ByVal Notes As String) As RenmerenDebitTimeProxy.ReleasePinResult Implements IRenmerenDebitTimeService.RenmerenReleasePin
        Dim Result As New RenmerenDebitTimeProxy.ReleasePinResult
        Result.Status = True
        ' Runs the refund before reading the balance, so UpdatedBalance reports the balance after
        ' the refund.
        Result.OldBalance = UnitTest.DebitTimeUnitTest.RefundInmate(Pin)
        Result.UpdatedBalance = UnitTest.DebitTimeUnitTest.GetInmateBalance(Pin)
        Dim CurrentResident As RenmerenDebitTimeMock.RenmerenDebitTimeResident = UnitTest.DebitTimeUnitTest.GetInmateInformation(Pin)
        ' A PIN with no record gets a new one, so after a release the store always holds it marked
        ' inactive.
        If IsNothing(CurrentResident) Then CurrentResident = New RenmerenDebitTimeResident
        CurrentResident.IsActive = False
        UnitTest.DebitTimeUnitTest.AddInmateInformation(Pin, CurrentResident)
        Return Result
    End Function

    ''' <summary>
    ''' Handlers receive the amount already divided by 100.
    ''' </summary>
    Public Event DebitTimePurchased(ByVal Amount As Double) Implements IDebitTimeMock.DebitTimePurchased

    Public Property ExpectedDebitTimeResult As modMisc.DebitTimeResultEnum Implements IDebitTimeMock.ExpectedDebitTimeResult

End Class
End Namespace
