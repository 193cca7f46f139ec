' Stands in for the ZenriVio inmate service. Most calls return ResponseCode 0 with an empty
' message, or code 1 with a failure message when ExpectedDebitTimeResult is Failed. Balance,
' deposit and refund calls use the shared UnitTest.DebitTimeUnitTest store, so their effects carry
' across calls and to other code using that store. FailPurchaseAndRefunds makes deposits throw
' before any change, but makes refunds throw only after the balance has been refunded. Each
' numbered variant behaves like its plain twin and ignores ExternalSiteID.
Imports libLockdown
Namespace Global.libLockdown
Public Class ZenriVioMock
    Implements IZenriVio, IDebitTimeMock

    ''' <summary>
    ''' Makes AddDebitTime, AddDebitTime2, RefundInmate and RefundInmate2 throw; every other call
    ''' ignores it.
    ''' </summary>
    Public Property FailPurchaseAndRefunds As Boolean Implements IDebitTimeMock.FailPurchaseAndRefunds
    ''' <summary>
    ''' Only the value Failed matters: it sets ResponseCode to 1 in every call except the two refund
    ''' calls, and any other value leaves code 0.
    ''' </summary>
    Public Property ExpectedDebitTimeResult As modMisc.DebitTimeResultEnum Implements IDebitTimeMock.ExpectedDebitTimeResult

    ''' <summary>
    ''' Creating an inmate stores nothing; the token, the credentials and the personal fields are
    ''' ignored, and only the expected result shapes the response.
    ''' </summary>
    Public Function CreateInmate(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, FirstName As String, MiddleName As String, LastName As String, Pin As String, Location As String) As ZenriVio.dralaDexGenericResponse Implements IZenriVio.CreateInmate
        Dim Response As New ZenriVio.dralaDexGenericResponse

        ' The success defaults are set first so the check below can overwrite both fields
        ' together.
        Response.ResponseCode = 0
        Response.ResponseMessage = String.Empty

        ' A Failed expectation is reported through the code and message rather than an exception,
        ' so the caller gets a normal return.
        If (Me.ExpectedDebitTimeResult = modMisc.DebitTimeResultEnum.Failed) Then
            Response.ResponseCode = 1
            Response.ResponseMessage = "Failure caused by ExpectedDebitTimeResult"
        End If

        Return Response
    End Function

    ''' <summary>
    ''' Same as CreateInmate; ExternalSiteID is ignored.
    ''' </summary>
    Public Function CreateInmate2(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, FirstName As String, MiddleName As String, LastName As String, Pin As String, Location As String, ExternalSiteID As String) As ZenriVio.dralaDexGenericResponse Implements IZenriVio.CreateInmate2
        Dim Response As New ZenriVio.dralaDexGenericResponse

        Response.ResponseCode = 0
        Response.ResponseMessage = String.Empty

        If (Me.ExpectedDebitTimeResult = modMisc.DebitTimeResultEnum.Failed) Then
            Response.ResponseCode = 1
            Response.ResponseMessage = "Failure caused by ExpectedDebitTimeResult"
        End If

        Return Response
    End Function

    ''' <summary>
    ''' The update, including IsActive, is not recorded anywhere, so a later GetInmateStatus does
    ''' not reflect it.
    ''' </summary>
    Public Function UpdateInmate(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, IsActive As Boolean, FirstName As String, MiddleName As String, LastName As String, Pin As String, Location As String) As ZenriVio.dralaDexGenericResponse Implements IZenriVio.UpdateInmate
        Dim Response As New ZenriVio.dralaDexGenericResponse

        Response.ResponseCode = 0
        Response.ResponseMessage = String.Empty

        If (Me.ExpectedDebitTimeResult = modMisc.DebitTimeResultEnum.Failed) Then
            Response.ResponseCode = 1
            Response.ResponseMessage = "Failure caused by ExpectedDebitTimeResult"
        End If

        Return Response
    End Function

    Public Function UpdateInmate2(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, IsActive As Boolean, FirstName As String, MiddleName As String, LastName As String, Pin As String, Location As String, ExternalSiteID As String) As ZenriVio.dralaDexGenericResponse Implements IZenriVio.UpdateInmate2
        Dim Response As New ZenriVio.dralaDexGenericResponse

        Response.ResponseCode = 0
        Response.ResponseMessage = String.Empty

        If (Me.ExpectedDebitTimeResult = modMisc.DebitTimeResultEnum.Failed) Then
            Response.ResponseCode = 1
            Response.ResponseMessage = "Failure caused by ExpectedDebitTimeResult"
        End If

        Return Response
    End Function

    ''' <summary>
    ''' Returns only the code and message; no inmate fields are filled in.
    ''' </summary>
    Public Function GetInmateInfo(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String) As ZenriVio.dralaDexInmateInfoResponse Implements IZenriVio.GetInmateInfo
        Dim Response As New ZenriVio.dralaDexInmateInfoResponse

        Response.ResponseCode = 0
        Response.ResponseMessage = String.Empty

        If (Me.ExpectedDebitTimeResult = modMisc.DebitTimeResultEnum.Failed) Then
            Response.ResponseCode = 1
            Response.ResponseMessage = "Failure caused by ExpectedDebitTimeResult"
        End If

        Return Response
    End Function

    ''' <summary>
    ''' Same as GetInmateInfo; ExternalSiteID is ignored.
    ''' </summary>
    Public Function GetInmateInfo2(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, ExternalSiteID As String) As ZenriVio.dralaDexInmateInfoResponse Implements IZenriVio.GetInmateInfo2
        Dim Response As New ZenriVio.dralaDexInmateInfoResponse

        Response.ResponseCode = 0
        Response.ResponseMessage = String.Empty

        If (Me.ExpectedDebitTimeResult = modMisc.DebitTimeResultEnum.Failed) Then
            Response.ResponseCode = 1
            Response.ResponseMessage = "Failure caused by ExpectedDebitTimeResult"
        End If

        Return Response
    End Function

    ''' <summary>
    ''' Status is not tracked, so the response holds only the code and message, whatever earlier
    ''' SetInmateStatus calls did.
    ''' </summary>
    Public Function GetInmateStatus(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String) As ZenriVio.dralaDexInmateStatusResponse Implements IZenriVio.GetInmateStatus
        Dim Response As New ZenriVio.dralaDexInmateStatusResponse

        Response.ResponseCode = 0
        Response.ResponseMessage = String.Empty

        If (Me.ExpectedDebitTimeResult = modMisc.DebitTimeResultEnum.Failed) Then
            Response.ResponseCode = 1
            Response.ResponseMessage = "Failure caused by ExpectedDebitTimeResult"
        End If

        Return Response
    End Function

    Public Function GetInmateStatus2(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, ExternalSiteID As String) As ZenriVio.dralaDexInmateStatusResponse Implements IZenriVio.GetInmateStatus2
        Dim Response As New ZenriVio.dralaDexInmateStatusResponse

        Response.ResponseCode = 0
        Response.ResponseMessage = String.Empty

        If (Me.ExpectedDebitTimeResult = modMisc.DebitTimeResultEnum.Failed) Then
            Response.ResponseCode = 1
            Response.ResponseMessage = "Failure caused by ExpectedDebitTimeResult"
        End If

        Return Response
    End Function

    ''' <summary>
    ''' StatusType is accepted but not stored.
    ''' </summary>
    Public Function SetInmateStatus(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, StatusType As libLockdown.ZenriVio.StatusTypeEnum) As ZenriVio.dralaDexGenericResponse Implements IZenriVio.SetInmateStatus
        Dim Response As New ZenriVio.dralaDexGenericResponse

        Response.ResponseCode = 0
        Response.ResponseMessage = String.Empty

        If (Me.ExpectedDebitTimeResult = modMisc.DebitTimeResultEnum.Failed) Then
            Response.ResponseCode = 1
            Response.ResponseMessage = "Failure caused by ExpectedDebitTimeResult"
        End If

        Return Response
    End Function

    Public Function SetInmateStatus2(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, StatusType As libLockdown.ZenriVio.StatusTypeEnum, ExternalSiteID As String) As ZenriVio.dralaDexGenericResponse Implements IZenriVio.SetInmateStatus2
        Dim Response As New ZenriVio.dralaDexGenericResponse

        Response.ResponseCode = 0
        Response.ResponseMessage = String.Empty

        If (Me.ExpectedDebitTimeResult = modMisc.DebitTimeResultEnum.Failed) Then
            Response.ResponseCode = 1
            Response.ResponseMessage = "Failure caused by ExpectedDebitTimeResult"
        End If

        Return Response
    End Function

    ''' <summary>
    ''' Raised by the two deposit calls with CDbl(Amount), which is passed as given rather than
    ''' divided by 100.
    ''' </summary>
    Public Event DebitTimePurchased As IDebitTimeMock.DebitTimePurchasedEventHandler Implements IDebitTimeMock.DebitTimePurchased

    ''' <summary>
    ''' The balance is read before the expectation check, so even a Failed response carries the
    ''' stored balance.
    ''' </summary>
    Public Function GetInmateBalance(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String) As ZenriVio.dralaDexInmateBalanceResponse Implements IZenriVio.GetInmateBalance
        Dim Response As New ZenriVio.dralaDexInmateBalanceResponse

        ' CStr turns the stored number into text, so a stored 750 comes back as "750".
        Response.AccountBalance = CStr(UnitTest.DebitTimeUnitTest.GetInmateBalance(InmateID))
        Response.ResponseCode = 0
        Response.ResponseMessage = String.Empty

        If (Me.ExpectedDebitTimeResult = modMisc.DebitTimeResultEnum.Failed) Then
            Response.ResponseCode = 1
            Response.ResponseMessage = "Failure caused by ExpectedDebitTimeResult"
        End If

        Return Response
    End Function

    ''' <summary>
    ''' Same as GetInmateBalance; ExternalSiteID is ignored.
    ''' </summary>
    Public Function GetInmateBalance2(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, ExternalSiteID As String) As ZenriVio.dralaDexInmateBalanceResponse Implements IZenriVio.GetInmateBalance2
        Dim Response As New ZenriVio.dralaDexInmateBalanceResponse

        Response.AccountBalance = CStr(UnitTest.DebitTimeUnitTest.GetInmateBalance(InmateID))
        Response.ResponseCode = 0
        Response.ResponseMessage = String.Empty

        If (Me.ExpectedDebitTimeResult = modMisc.DebitTimeResultEnum.Failed) Then
            Response.ResponseCode = 1
            Response.ResponseMessage = "Failure caused by ExpectedDebitTimeResult"
        End If

        Return Response
    End Function

    ''' <summary>
    ''' Amount arrives as text and is converted twice: CDbl for the event and CLng for the store.
    ''' </summary>
    Public Function AddDebitTime(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, Amount As String, TransactionID As Integer) As ZenriVio.dralaDexDebitDepositResponse Implements IZenriVio.AddDebitTime
        ' Thrown before the event and the balance change, so a failing deposit leaves the store as
        ' it was.
        If Me.FailPurchaseAndRefunds = True Then
            Throw New Exception("Test Exception Thrown by Fail Refunds setting")
        End If

        RaiseEvent DebitTimePurchased(CDbl(Amount))
        ' CLng rounds to the nearest whole number and sends halves to the even neighbour, so
        ' "12.5" adds 12 and "13.5" adds 14. Text that is not a number already fails at CDbl on
        ' the line above, before the event is raised.
        UnitTest.DebitTimeUnitTest.AddInmateBalance(InmateID, CLng(Amount))

        Dim Response As New ZenriVio.dralaDexDebitDepositResponse

        Response.ResponseCode = 0
        Response.ResponseMessage = String.Empty

        ' The deposit has already been applied by this point, so a Failed response reports failure
        ' for a balance that did change.
        If (Me.ExpectedDebitTimeResult = modMisc.DebitTimeResultEnum.Failed) Then
            Response.ResponseCode = 1
            Response.ResponseMessage = "Failure caused by ExpectedDebitTimeResult"
        End If

        Return Response
    End Function

    ''' <summary>
    ''' Same as AddDebitTime; ExternalSiteID is ignored.
    ''' </summary>
    Public Function AddDebitTime2(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, Amount As String, TransactionID As Integer, ExternalSiteID As String) As ZenriVio.dralaDexDebitDepositResponse Implements IZenriVio.AddDebitTime2
        If Me.FailPurchaseAndRefunds = True Then
            Throw New Exception("Test Exception Thrown by Fail Refunds setting")
        End If

        RaiseEvent DebitTimePurchased(CDbl(Amount))
        UnitTest.DebitTimeUnitTest.AddInmateBalance(InmateID, CLng(Amount))

        Dim Response As New ZenriVio.dralaDexDebitDepositResponse

        Response.ResponseCode = 0
        Response.ResponseMessage = String.Empty

        If (Me.ExpectedDebitTimeResult = modMisc.DebitTimeResultEnum.Failed) Then
            Response.ResponseCode = 1
            Response.ResponseMessage = "Failure caused by ExpectedDebitTimeResult"
        End If

        Return Response
    End Function

    ''' <summary>
    ''' Refunds the inmate's whole balance in the shared store, whatever TransactionID is given;
    ''' ExpectedDebitTimeResult is not consulted here.
    ''' </summary>
    Public Function RefundInmate(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, TransactionID As Integer) As ZenriVio.dralaDexCashoutResponse Implements IZenriVio.RefundInmate
        Dim Response As New ZenriVio.dralaDexCashoutResponse

        Response.ResponseCode = 0
        Response.ResponseMessage = String.Empty
        ' The returned amount is whatever RefundInmate hands back, turned into text.
        Response.Amount = CStr(UnitTest.DebitTimeUnitTest.RefundInmate(InmateID))

        ' The refund has already happened when this throws. The code and message set just before
        ' are lost along with the response, so the caller sees only the exception.
        If Me.FailPurchaseAndRefunds Then
            Response.ResponseCode = 1
            Response.ResponseMessage = "Failure caused by FailPurchaseAndRefunds"

            Throw New Exception("Test Exception Thrown by Fail Refunds setting")
        End If

        Return Response
    End Function

    ''' <summary>
    ''' Same as RefundInmate, except that the amount is taken before the success defaults are set,
    ''' which does not change the result.
    ''' </summary>
    Public Function RefundInmate2(Token As String, Endpoint As String, Username As String, Password As String, InmateID As String, TransactionID As Integer, ExternalSiteID As String) As ZenriVio.dralaDexCashoutResponse Implements IZenriVio.RefundInmate2
        Dim Response As New ZenriVio.dralaDexCashoutResponse

        Response.Amount = CStr(UnitTest.DebitTimeUnitTest.RefundInmate(InmateID))

        Response.ResponseCode = 0
        Response.ResponseMessage = String.Empty

        If Me.FailPurchaseAndRefunds Then
            Response.ResponseCode = 1
            Response.ResponseMessage = "Failure caused by FailPurchaseAndRefunds"

            Throw New Exception("Test Exception Thrown by Fail Refunds setting")
        End If

        Return Response
    End Function

    ''' <summary>
    ''' Stored for the interface; no call in this class reads it.
    ''' </summary>
    Public Property Timeout As Integer Implements IZenriVio.Timeout
End Class
End Namespace
