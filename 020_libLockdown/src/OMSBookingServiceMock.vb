' Test doubles for a booking service and two debit-time services. The booking mock has no working
' members: each one throws. The two debit mocks share IDebitTimeMock, whose
' ExpectedDebitTimeResult and FailPurchaseAndRefunds settings a test sets before calling, and
' whose DebitTimePurchased event reports each successful purchase in dollars. Balances are read
' and changed only through UnitTest.DebitTimeUnitTest helpers (GetInmateBalance, AddInmateBalance,
' RefundInmate), so purchase, inquiry and refund calls made in sequence see each other's effects.
Imports libLockdown.OMSBookingService

''' <summary>
''' Every member throws NotImplementedException, so any test path that reaches a booking lookup
''' fails at once instead of returning data.
''' </summary>
Public Class OMSBookingMock
    Implements IOMSBookingService

    Public Function getActiveBookings(JailLocation As String) As getActiveBookingsSimpleResponseReturn Implements IOMSBookingService.getActiveBookings
        Throw New NotImplementedException()
    End Function

    Public Function getBookingsAfterDate(Date_1 As Date, Date_1Specified As Boolean, JailLocation As String) As getBookingsAfterDateResponseReturn Implements IOMSBookingService.getBookingsAfterDate
        Throw New NotImplementedException()
    End Function

    Public Function lookUpAllInmatesByPCP(ResidentID As String, JailLocation As String) As lookUpAllInmatesByPCPResponseReturn Implements IOMSBookingService.lookUpAllInmatesByPCP
        Throw New NotImplementedException()
    End Function

    Public Function lookUpInmateByPCP(ResidentID As String, JailLocation As String) As lookUpInmateByPCPResponseReturn Implements IOMSBookingService.lookUpInmateByPCP
        Throw New NotImplementedException()
    End Function
End Class

''' <summary>
''' Sync and balance calls ignore the settings, while purchase and refund pick their outcome from
''' ExpectedDebitTimeResult.
''' </summary>
Public Class CSGDebitServiceMock
    Implements ICSGDebitService, IDebitTimeMock
    ''' <summary>
    ''' Ignores every argument, including the inmate, and reports success without touching any
    ''' balance.
    ''' </summary>
    Public Function CSGInmateSync(encryptedAnswer As String, emailCode As Integer, Endpoint As String, CSGSiteID As String, inmate As CSGDebitTimeProxy.CSGInmate) As CSGDebitTimeProxy.CSGInmateSyncApiResponse Implements ICSGDebitService.CSGInmateSync
        Return New CSGDebitTimeProxy.CSGInmateSyncApiResponse() With {
        .status = "success",
        .message = "Inmates are done syncing."
    }
    End Function

    ''' <summary>
    ''' Reads the balance through the same helper store that purchases add to and refunds draw from.
    ''' </summary>
    Public Function CSGInmateBalance(encryptedAnswer As String, emailCode As Integer, Endpoint As String, CSGSiteID As String, ResidentID As String) As CSGDebitTimeProxy.CSGInmateBalanceApiResponse Implements ICSGDebitService.CSGInmateBalance
        Return New CSGDebitTimeProxy.CSGInmateBalanceApiResponse() With {
        .status = "success",
        .balance = UnitTest.DebitTimeUnitTest.GetInmateBalance(ResidentID)
    }
    End Function

    Public Function CSGPurchaseDebitime(encryptedAnswer As String, emailCode As Integer, Endpoint As String, CSGSiteID As String, ResidentID As String, OrderNumber As Integer, Amount As Decimal, TransactionDate As Date) As CSGDebitTimeProxy.CSGPurchaseDebittimeAPIResponse Implements ICSGDebitService.CSGPurchaseDebitime
        Select Case Me.ExpectedDebitTimeResult
            Case modMisc.DebitTimeResultEnum.Success
                ' On success the event fires with the dollar amount first, then the balance is
                ' stored in cents: Amount 12.34 gives CDbl 12.34 × 100 = 1234, which CLng rounds
                ' to a whole 1234.
                RaiseEvent DebitTimePurchased(CDbl(Amount))
                UnitTest.DebitTimeUnitTest.AddInmateBalance(ResidentID, CLng(CDbl(Amount) * 100))

                Return New CSGDebitTimeProxy.CSGPurchaseDebittimeAPIResponse() With {
                    .status = "Success",
                    .message = String.Format("Order {0} processed successfully!", OrderNumber)
                }

            ' Failed returns Nothing rather than a response object, so callers under test must
            ' handle a null result.
            Case modMisc.DebitTimeResultEnum.Failed
                Return Nothing
            Case modMisc.DebitTimeResultEnum.Duplicate
                Return New CSGDebitTimeProxy.CSGPurchaseDebittimeAPIResponse() With {
                    .status = "error",
                    .message = "This order is a potential duplicate. Please contact IT for assistance."
                }

            ' The message is derived from the order amount: an Amount of 50 produces "$49 is the
            ' maximum order amount at this time."
            Case modMisc.DebitTimeResultEnum.Overage
                Return New CSGDebitTimeProxy.CSGPurchaseDebittimeAPIResponse() With {
                    .status = "error",
                    .message = String.Format("${0} is the maximum order amount at this time.", Amount - 1)
                }

            ' Reached by any enum value not matched above, and reports an error status rather than
            ' throwing.
            Case Else
                Return New CSGDebitTimeProxy.CSGPurchaseDebittimeAPIResponse() With {
                    .status = "error",
                    .message = "Unknown DebitTimeResult"
                }

        End Select
    End Function

    ''' <summary>
    ''' Only Success and Failed are handled. Any other setting leaves the Select without a Return,
    ''' so the function returns Nothing.
    ''' </summary>
    Public Function CSGRefundDebitime(encryptedAnswer As String, emailCode As Integer, Endpoint As String, CSGSiteID As String, ResidentID As String, OrderNumber As Integer, TransactionDate As Date) As CSGDebitTimeProxy.CSGRefundDebittimeAPIResponse Implements ICSGDebitService.CSGRefundDebitime
        Select Case Me.ExpectedDebitTimeResult
            Case modMisc.DebitTimeResultEnum.Success
                ' Whatever RefundInmate reports is used as both the refunded and total amount,
                ' because the fee is fixed at zero.
                Dim RefundedAmount = UnitTest.DebitTimeUnitTest.RefundInmate(ResidentID)
                Return New CSGDebitTimeProxy.CSGRefundDebittimeAPIResponse() With {
                    .status = "Success",
                    .message = "Order 10 processed successfully!",
                    .amount_refunded = RefundedAmount,
                    .fee_amount = 0D,
                    .total_amount = RefundedAmount
                }
            Case modMisc.DebitTimeResultEnum.Failed
                Throw New Exception("Test Exception Thrown by Expected Debit Time Response setting")

        End Select
    End Function

    Public Property FailPurchaseAndRefunds As Boolean = False Implements IDebitTimeMock.FailPurchaseAndRefunds

    ''' <summary>
    ''' Tests set this before a call to choose between the success, failure, duplicate, overage and
    ''' fallback branches.
    ''' </summary>
    Public Property ExpectedDebitTimeResult As modMisc.DebitTimeResultEnum Implements IDebitTimeMock.ExpectedDebitTimeResult

    ''' <summary>
    ''' Raised only by a successful purchase, after the outcome checks and before the balance is
    ''' updated.
    ''' </summary>
    Public Event DebitTimePurchased(amount As Double) Implements IDebitTimeMock.DebitTimePurchased
End Class

''' <summary>
''' The amounts here are whole cents rather than the dollar Decimal used by the other debit mock.
''' </summary>
Public Class SyvedexDebitServiceMock
    Implements ISyvedexDebitTime, IDebitTimeMock

    Public Property FailPurchaseAndRefunds As Boolean = False Implements IDebitTimeMock.FailPurchaseAndRefunds

    Public Property ExpectedDebitTimeResult As modMisc.DebitTimeResultEnum Implements IDebitTimeMock.ExpectedDebitTimeResult

    Public Event DebitTimePurchased(amount As Double) Implements IDebitTimeMock.DebitTimePurchased

    ''' <summary>
    ''' Returns one success entry no matter how many residents are passed in, so callers that index
    ''' entry 0 always find it.
    ''' </summary>
    Public Function SynchronizeAccounts(EncryptedAnswer As String, EmailCode As Integer, Endpoint As String, AuthObject As SyvedexDebitTimeProxy.LanlaLinAuthenticationModel, Residents As SyvedexDebitTimeProxy.ArrayOfLanlaLinResidentModel) As SyvedexDebitTimeProxy.ArrayOfLanlaLinResponseModel Implements ISyvedexDebitTime.SynchronizeAccounts
        Dim Response As New SyvedexDebitTimeProxy.ArrayOfLanlaLinResponseModel

        Response.Add(New SyvedexDebitTimeProxy.LanlaLinResponseModel)
        Response(0).Success = True

        Return Response
    End Function

    Public Function UpdateAccount(EncryptedAnswer As String, EmailCode As Integer, Endpoint As String, AuthObject As libLockdown.SyvedexDebitTimeProxy.LanlaLinAuthenticationModel, Resident As libLockdown.SyvedexDebitTimeProxy.LanlaLinResidentModel) As SyvedexDebitTimeProxy.LanlaLinResponseModel Implements ISyvedexDebitTime.UpdateAccount
        Dim Response As New SyvedexDebitTimeProxy.LanlaLinResponseModel

        Response.Success = True

        Return Response
    End Function

    Public Function DebitInquiry(EncryptedAnswer As String, EmailCode As Integer, Endpoint As String, AuthObject As libLockdown.SyvedexDebitTimeProxy.LanlaLinAuthenticationModel, ResidentID As String) As SyvedexDebitTimeProxy.LanlaLinResponseModel Implements ISyvedexDebitTime.DebitInquiry
        Dim Response As New SyvedexDebitTimeProxy.LanlaLinResponseModel

        ' CInt narrows the stored balance to Integer and throws OverflowException if the value
        ' falls outside that range.
        Response.CurrentBalance = CInt(UnitTest.DebitTimeUnitTest.GetInmateBalance(ResidentID))
        Response.Success = True

        Return Response
    End Function

    Public Function DebitPurchase(EncryptedAnswer As String, EmailCode As Integer, Endpoint As String, AuthObject As libLockdown.SyvedexDebitTimeProxy.LanlaLinAuthenticationModel, ResidentID As String, AmountInCents As Integer, TransactionID As Integer) As SyvedexDebitTimeProxy.LanlaLinResponseModel Implements ISyvedexDebitTime.DebitPurchase
        ' The check comes before the event and the balance update, so a forced failure leaves both
        ' untouched.
        If Me.FailPurchaseAndRefunds Then Throw New Exception("Test Exception Thrown by Fail Purchase setting")

        ' The / operator gives floating-point division, so 1250 cents is reported as 12.5 dollars
        ' instead of being truncated.
        RaiseEvent DebitTimePurchased(AmountInCents / 100)
        UnitTest.DebitTimeUnitTest.AddInmateBalance(ResidentID, AmountInCents)
        Dim Response As New SyvedexDebitTimeProxy.LanlaLinResponseModel

        Response.Success = True

        Return Response
    End Function

    ''' <summary>
    ''' The three settings produce a response with Success set, a thrown exception, or a response
    ''' flagged as a duplicate. Any other setting returns the new response with none of these fields
    ''' assigned.
    ''' </summary>
    Public Function DebitRefund(EncryptedAnswer As String, EmailCode As Integer, Endpoint As String, AuthObject As libLockdown.SyvedexDebitTimeProxy.LanlaLinAuthenticationModel, ResidentID As String, TransactionID As Integer) As SyvedexDebitTimeProxy.LanlaLinResponseModel Implements ISyvedexDebitTime.DebitRefund
        Dim Response As New SyvedexDebitTimeProxy.LanlaLinResponseModel

        Select Case Me.ExpectedDebitTimeResult
            Case modMisc.DebitTimeResultEnum.Success
                Response.Success = True
                Response.RefundAmount = CInt(UnitTest.DebitTimeUnitTest.RefundInmate(ResidentID))
                ' This runs after RefundInmate, so the test store already shows the refund even
                ' though the caller receives an exception.
                If Me.FailPurchaseAndRefunds Then Throw New Exception("Test Exception Thrown by Fail Refunds setting")
            Case modMisc.DebitTimeResultEnum.Failed
                Throw New Exception("Test Exception Thrown by Expected Debit Time Response setting")
            Case modMisc.DebitTimeResultEnum.Duplicate
                ' A duplicate leaves Success unassigned and refunds nothing, so only the flag
                ' tells the caller what happened.
                Response.IsDuplicateTransaction = True
        End Select

        Return Response
    End Function
End Class
