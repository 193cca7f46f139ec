Imports libLockdown.TelmatePhoneInterfaceWS

''' <summary>
''' These types come from the TelmatePhoneInterfaceWS import, not the RALSAVIA types of the same
''' names.
''' </summary>
Public Interface ITelmatePhoneService

    Function SynchronizeAccounts(ByVal AuthObject As AuthObject, ByVal EntityObject() As EntityObject) As ResponseObject()
    Function UpdateAccount(ByVal AuthObject As AuthObject, ByVal EntityObject As EntityObject) As ResponseObject
    Function DebitInquiry(ByVal AuthObject As AuthObject, ByVal ResidentID As String) As ResponseObject
    Function DebitPurchase(ByVal AuthObject As AuthObject, ByVal ResidentID As String, ByVal AmountInCents As Integer, ByVal TransactionID As Integer) As ResponseObject
    ''' <summary>
    ''' The refund key here is a String InterfaceTransactionID, while INCICDebitTime takes an
    ''' Integer.
    ''' </summary>
    Function DebitRefund(ByVal AuthObject As AuthObject, ByVal ResidentID As String, ByVal InterfaceTransactionID As String) As ResponseObject
End Interface
