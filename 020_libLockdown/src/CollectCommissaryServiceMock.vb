' Stands in for ICollectCommissaryService in tests. A test scripts the answers ahead of time
' through the Push, Add and Set members, and each service call then consumes them. Codes and
' statuses are kept on stacks, so they come back last-in-first-out: the code pushed last is
' returned first. Once a stack is empty, the scripted calls answer GeneralError. Hold balances and
' settle failures are gathered in lists that the next successful read hands out whole and then
' clears. SettleHoldsRequests exposes the order totals from the latest SettleHolds call so the
' test can inspect them, and the upload and invoice-reference calls always answer Success.
Imports libLockdown
Imports libLockdown.CollectCommissaryWS
Namespace Global.libLockdown
Public Class CollectCommissaryServiceMock
    Implements libLockdown.ICollectCommissaryService

    ''' <summary>
    ''' Holds statuses for GetBatchStatus and is paired with _BatchStatusResponse.
    ''' PushGetBatchStatus pushes to both and GetBatchStatus pops both, so the two stacks stay the
    ''' same depth.
    ''' </summary>
    Private _BatchStatusStack As New Stack
    Private _BatchStatusResponse As New Stack
    Private _SettleHoldsResponses As New Stack
    Private _TriggerHoldsResponses As New Stack
    ''' <summary>
    ''' Runs parallel to _TriggerHoldsResponses. TriggerHolds pops both stacks but checks only the
    ''' count of the codes, so they must always be pushed together.
    ''' </summary>
    Private _TriggerHoldsStatuses As New Stack
    ''' <summary>
    ''' Holds CollectBalance entries built by AddHoldBalance, which wait until a GetHoldBalances
    ''' call that has a scripted code.
    ''' </summary>
    Private _HoldBalances As New ArrayList
    Private _SettleHoldFailures As New ArrayList
    ''' <summary>
    ''' When True, GetSettleHoldFailures reports GeneralError but still returns and clears the
    ''' queued failures.
    ''' </summary>
    Private _SettleHoldFailuresFailed As Boolean = False
    ''' <summary>
    ''' Replaced, not appended to, on each SettleHolds call.
    ''' </summary>
    Private _SettleHoldsRequests As New ArrayList
    Private _HoldBalanceResponses As New Stack

    ''' <summary>
    ''' Queues one answer pair for GetBatchStatus. This is a Function with no return value, so its
    ''' result is Nothing.
    ''' </summary>
    Public Function PushGetBatchStatus(ByVal Code As Codes, ByVal Status As Statuses)
        _BatchStatusStack.Push(Status)
        _BatchStatusResponse.Push(Code)
    End Function

    ''-------------------------------------------------------------------------------------------------
    '''  <summary>   Adds a hold balance.   </summary>
    '''-------------------------------------------------------------------------------------------------

    Public Sub AddHoldBalance(ByVal Entity As FinancialEntity, ByVal Balance As Integer, ByVal RemoteEntityID As Integer, ByVal Orders As String)
        ' Builds one CollectBalance. Orders has the form "A1,2,300|B2,1,150", which yields two
        ' products: A1 with quantity 2 and price 300, and B2 with quantity 1 and price 150. Orders
        ' must not be Nothing, because Trim is called on it.
        Dim Bal As New CollectCommissaryWS.CollectBalance
        Bal.ResidentGuid = Entity.GUIDRef
        Bal.Balance = Balance
        Bal.FundingEntityID = RemoteEntityID
        ' When Orders is blank or whitespace, the balance is added without an Order.
        If Orders.Trim.Length > 0 Then
            ' parse orders and add to order
            ' code, quantity, price|code, quantity, price
            Dim Buy As New ArrayList
            ' Each pipe starts a new segment, so a trailing pipe, as in "A1,2,300|", leaves an
            ' empty segment that throws below.
            Dim Strings() As String = Orders.Split(New Char() {"|"c})
            If Strings.Length > 0 Then
                For Each s1 As String In Strings
                    Dim Strings3() As String = s1.Split(New Char() {","c})
                    ' Each segment needs exactly three comma fields. "A1,2" or "A1,2,300,9"
                    ' throws, and the message names the bad segment.
                    If Strings3.Length = 3 Then
                        Dim Prod As New CollectCommissaryWS.SelectedProduct
                        Prod.OrderCode = Strings3(0)
                        ' CInt converts the text and throws if it is not numeric. Fractional text
                        ' such as "2.6" is rounded, giving 3.
                        Prod.Quantity = CInt(Strings3(1))
                        Prod.Price = CInt(Strings3(2))
                        Buy.Add(Prod)
                    Else
                        Throw New Exception("Product Code/Quantity not found : " + s1)
                    End If
                Next
            End If
            If Buy.Count > 0 Then
                Bal.Order = New CollectCommissaryWS.CollectOrder
                ' Every scripted order gets the same OrderID, 11111.
                Bal.Order.OrderID = 11111
                ' Passing the element type makes ToArray return a typed SelectedProduct array
                ' rather than an Object array.
                Bal.Order.ProductList = Buy.ToArray(GetType(CollectCommissaryWS.SelectedProduct))
            Else
                Throw New Exception("Orders should be pipe delimited and consists of Order Code/Quantity comma delimited pairs. - " + Orders)
            End If
        End If

        ' Stays queued until a GetHoldBalances call pops a code.
        _HoldBalances.Add(Bal)
    End Sub

    ''' <summary>
    ''' Queues one failure for the next GetSettleHoldFailures call. FamilyID is stored as
    ''' FundingEntityID.
    ''' </summary>
    Public Sub AddSettleHoldFailures(ByVal FamilyID As Integer, ByVal ResidentGUID As System.Guid, ByVal IsWebOrder As Boolean)
        Dim fail As New CollectCommissaryWS.SettleFailures
        fail.FundingEntityID = FamilyID
        fail.ResidentGuid = ResidentGUID
        fail.IsWebOrder = IsWebOrder
        _SettleHoldFailures.Add(fail)
    End Sub

    ''' <summary>
    ''' The setting stays in force for every later GetSettleHoldFailures call until it is changed
    ''' again.
    ''' </summary>
    Public Sub SetFailureonSettleHoldsFailure(ByVal Fail As Boolean)
        _SettleHoldFailuresFailed = Fail
    End Sub

    ''' <summary>
    ''' Returns the live list itself, so it reflects only the most recent SettleHolds call.
    ''' </summary>
    Public ReadOnly Property SettleHoldsRequests As ArrayList
        Get
            Return _SettleHoldsRequests
        End Get
    End Property

    ''-------------------------------------------------------------------------------------------------
    '''  <summary>   Pushes a hold balance response.   </summary>
    '''-------------------------------------------------------------------------------------------------

    Public Function PushHoldBalanceResponse(ByVal Response As CollectCommissaryWS.Codes)
        _HoldBalanceResponses.Push(Response)
    End Function
    Public Sub PushSettleResponse(ByVal Response As CollectCommissaryWS.Codes)
        _SettleHoldsResponses.Push(Response)
    End Sub

    ''' <summary>
    ''' Pushes the code and the status together to keep the two TriggerHolds stacks aligned.
    ''' </summary>
    Public Sub PushTriggerHoldsResponse(ByVal Response As CollectCommissaryWS.Codes, ByVal Status As CollectCommissaryWS.Statuses)
        _TriggerHoldsResponses.Push(Response)
        _TriggerHoldsStatuses.Push(Status)
    End Sub


    ''' <summary>
    ''' The arguments are ignored. With (Success, s1) pushed and then (GeneralError, s2), the first
    ''' call returns GeneralError with s2, the second returns Success with s1, and the third returns
    ''' GeneralError with BatchStatus left unset.
    ''' </summary>
    Public Function GetBatchStatus(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As Guid) As CollectCommissaryWS.GetBatchStatusResponse Implements ICollectCommissaryService.GetBatchStatus
        Dim Result As New CollectCommissaryWS.GetBatchStatusResponse
        If _BatchStatusStack.Count > 0 Then
            Result.Code = _BatchStatusResponse.Pop
            Result.BatchStatus = _BatchStatusStack.Pop()
        Else
            Result.Code = Codes.GeneralError
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Balances are released only when a code was pushed, even if that code is an error. Without a
    ''' code the call answers GeneralError and keeps the balances for a later call.
    ''' </summary>
    Public Function GetHoldBalances(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As Guid) As CollectCommissaryWS.GetHoldBalancesResponse Implements ICollectCommissaryService.GetHoldBalances
        Dim Result As New CollectCommissaryWS.GetHoldBalancesResponse
        If _HoldBalanceResponses.Count > 0 Then
            Result.Code = _HoldBalanceResponses.Pop()
            Result.Balances = _HoldBalances.ToArray(GetType(CollectCommissaryWS.CollectBalance))
            ' Clearing the list means each balance is returned once, and the next batch starts
            ' empty.
            _HoldBalances.Clear()
        Else
            Result.Code = CollectCommissaryWS.Codes.GeneralError
        End If
        Return Result
    End Function

    ''' <summary>
    ''' The order totals are recorded whatever code is returned. Request and its OrderTotals must
    ''' not be Nothing, because the loop walks them.
    ''' </summary>
    Public Function SettleHolds(ByVal ApiKey As String, ByVal Request As CollectCommissaryWS.SettleHoldsRequest) As CollectCommissaryWS.SettleHoldsResponse Implements ICollectCommissaryService.SettleHolds
        Dim Result As New CollectCommissaryWS.SettleHoldsResponse
        If _SettleHoldsResponses.Count > 0 Then
            Result.Code = _SettleHoldsResponses.Pop()
        Else
            Result.Code = CollectCommissaryWS.Codes.GeneralError
        End If
        ' Clearing first means SettleHoldsRequests shows only this call's totals.
        _SettleHoldsRequests.Clear()
        For Each Amount As CollectCommissaryWS.OrderAmount In Request.OrderTotals
            _SettleHoldsRequests.Add(Amount)
        Next
        Return Result
    End Function

    ''' <summary>
    ''' The arguments are ignored. The code and the status pop as a pair, in the same
    ''' last-in-first-out order as GetBatchStatus.
    ''' </summary>
    Public Function TriggerHolds(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As Guid, ByVal ResidentsToPost() As Guid, ByVal AllEligibleResidentsForWebCommissary() As Guid, ByVal FacilityProductList() As CollectCommissaryWS.CollectCommissaryProduct) As CollectCommissaryWS.TriggerHoldsResponse Implements ICollectCommissaryService.TriggerHolds
        Dim Result As New CollectCommissaryWS.TriggerHoldsResponse
        If _TriggerHoldsResponses.Count > 0 Then
            Result.Code = _TriggerHoldsResponses.Pop
            Result.BatchStatus = _TriggerHoldsStatuses.Pop()
        Else
            Result.Code = CollectCommissaryWS.Codes.GeneralError
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Ignores its data and always answers Success; UploadCreditData below behaves the same way.
    ''' </summary>
    Public Function UploadReceiptData(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As Guid, ByVal ReceiptData() As CollectCommissaryWS.ReceiptData, ByVal CurrentProducts() As String) As CollectCommissaryWS.UploadReceiptDataResponse Implements ICollectCommissaryService.UploadReceiptData
        Dim Result As New CollectCommissaryWS.UploadReceiptDataResponse
        Result.Code = Codes.Success
        Return Result
    End Function

    Public Function UploadCreditData(ByVal ApiKey As String, ByVal FacilityCode As String, ByVal InvoiceRef As Guid, ByVal ReceiptData() As CollectCommissaryWS.ReceiptData) As CollectCommissaryWS.UploadCreditDataResponse Implements ICollectCommissaryService.UploadCreditData
        Dim Result As New CollectCommissaryWS.UploadCreditDataResponse
        Result.Code = Codes.Success
        Return Result
    End Function

    ''' <summary>
    ''' The queued failures are returned whatever Code is set. With none queued, Failures stays
    ''' Nothing rather than becoming an empty array.
    ''' </summary>
    Public Function GetSettleHoldFailures(ApiKey As String, FacilityCode As String, InvoiceRef As Guid) As CollectCommissaryWS.GetSettleHoldFailuresResponse Implements ICollectCommissaryService.GetSettleHoldFailures
        ' load failures from _SettleHoldFailures/_SettleHoldFailuresFailed
        Dim Result As New CollectCommissaryWS.GetSettleHoldFailuresResponse
        If _SettleHoldFailuresFailed Then
            Result.Code = Codes.GeneralError
        Else
            Result.Code = Codes.Success
        End If
        Dim Cnt1 As Integer = 0
        Dim Failures() As CollectCommissaryWS.SettleFailures
        If _SettleHoldFailures.Count > 0 Then
            ' ReDim takes the upper bound, so a count of 3 gives slots 0 to 2.
            ReDim Failures(_SettleHoldFailures.Count - 1)
            Dim Fail As CollectCommissaryWS.SettleFailures
            For Each Fail In _SettleHoldFailures
                Failures(Cnt1) = Fail
                Cnt1 += 1
            Next
        End If
        Result.Failures = Failures
        ' Clearing the list means each failure is reported by one call only.
        _SettleHoldFailures.Clear()
        Return Result
    End Function

    ''' <summary>
    ''' Always answers Success without recording anything; the offsite and clear calls below do the
    ''' same.
    ''' </summary>
    Function UploadOnsiteInvoiceReference(ByVal ApiKey As String, ByVal LockdownReference As System.Guid, ByVal OnsiteReference As String) As CollectCommissaryWS.UploadInvoiceReferenceResponse Implements ICollectCommissaryService.UploadOnsiteInvoiceReference
        Dim Result As New CollectCommissaryWS.UploadInvoiceReferenceResponse
        Result.Code = Codes.Success
        Return Result
    End Function

    Function UploadOffsiteInvoiceReference(ByVal ApiKey As String, ByVal LockdownReference As System.Guid, ByVal OffsiteReference As String) As CollectCommissaryWS.UploadInvoiceReferenceResponse Implements ICollectCommissaryService.UploadOffsiteInvoiceReference
        Dim Result As New CollectCommissaryWS.UploadInvoiceReferenceResponse
        Result.Code = Codes.Success
        Return Result
    End Function

    Function ClearInvoiceReference(ByVal ApiKey As String, ByVal LockdownReference As System.Guid) As CollectCommissaryWS.UploadInvoiceReferenceResponse Implements ICollectCommissaryService.ClearInvoiceReference
        Dim Result As New CollectCommissaryWS.UploadInvoiceReferenceResponse
        Result.Code = Codes.Success
        Return Result
    End Function

End Class
End Namespace
