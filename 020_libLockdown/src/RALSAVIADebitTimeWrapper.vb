' Exposes the StellarCommissary client through INCICDebitTime by plain delegation. It does not
' inherit WSTokenManager, so no answer components are added. Each method forwards exactly its own
' arguments, with authentication carried in the caller's AuthObject.
Imports libLockdown.RALSAVIADebitTimeService

Public Class RALSAVIADebitTimeWrapper
    Implements INCICDebitTime
    Private _WS As StellarCommissary

    Public Sub New(Client As StellarCommissary)
        _WS = Client
    End Sub
    ''' <summary>
    ''' Holds no value of its own: reads and writes go straight to the client's Timeout, so a change
    ''' affects every later call on that client.
    ''' </summary>
    Public Property Timeout As Integer Implements INCICDebitTime.Timeout
        Get
            Return _WS.Timeout
        End Get
        Set(value As Integer)
            _WS.Timeout = value
        End Set
    End Property
    Public Function DebitInquiry(AuthObject As AuthObject, ResidentID As String) As ResponseObject Implements INCICDebitTime.DebitInquiry
        Return _WS.DebitInquiry(AuthObject, ResidentID)
    End Function

    Public Function SynchronizeAccounts(AuthObject As AuthObject, EntityObject() As EntityObject) As ResponseObject() Implements INCICDebitTime.SynchronizeAccounts
        Return _WS.SynchronizeAccounts(AuthObject, EntityObject)
    End Function

    Public Function UpdateAccount(AuthObject As AuthObject, EntityObject As EntityObject) As ResponseObject Implements INCICDebitTime.UpdateAccount
        Return _WS.UpdateAccount(AuthObject, EntityObject)
    End Function

    Public Function DebitPurchase(AuthObject As AuthObject, ResidentID As String, AmountInCents As Integer, TransactionID As Integer) As ResponseObject Implements INCICDebitTime.DebitPurchase
        Return _WS.DebitPurchase(AuthObject, ResidentID, AmountInCents, TransactionID)
    End Function

    ''' <summary>
    ''' A refund takes only the resident and the TransactionID, with no amount argument.
    ''' </summary>
    Public Function DebitRefund(AuthObject As AuthObject, ResidentID As String, TransactionID As Integer) As ResponseObject Implements INCICDebitTime.DebitRefund
        Return _WS.DebitRefund(AuthObject, ResidentID, TransactionID)
    End Function

End Class
