' Declares a debit-account contract over the AuthObject, EntityObject and ResponseObject types of
' the imported RALSAVIADebitTimeService namespace, with a settable Timeout. Every call takes an
' AuthObject first. SynchronizeAccounts takes an array and returns an array of responses, while
' the other calls handle one entity or resident.
Imports libLockdown.RALSAVIADebitTimeService

''' <summary>
''' The AuthObject, EntityObject and ResponseObject types come from the RALSAVIADebitTimeService import.
''' They are distinct from the same-named Telmate types.
''' </summary>
Public Interface INCICDebitTime

    Property Timeout() As Integer

    Function SynchronizeAccounts(ByVal AuthObject As AuthObject,
                             ByVal EntityObject() As EntityObject) As ResponseObject()

    Function UpdateAccount(ByVal AuthObject As AuthObject,
                             ByVal EntityObject As EntityObject) As ResponseObject

    Function DebitInquiry(ByVal AuthObject As AuthObject,
                             ByVal ResidentID As String) As ResponseObject

    Function DebitPurchase(ByVal AuthObject As AuthObject,
                            ByVal ResidentID As String,
                            ByVal AmountInCents As Integer,
                            ByVal TransactionID As Integer) As ResponseObject

    ''' <summary>
    ''' Names the purchase by the same Integer TransactionID type that DebitPurchase takes.
    ''' </summary>
    Function DebitRefund(ByVal AuthObject As AuthObject,
                              ByVal ResidentID As String,
                              ByVal TransactionID As Integer) As ResponseObject

End Interface
