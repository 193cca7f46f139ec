' Declares an accounting contract over response types from the imported OMSAccountingService
' namespace. Balance lookups are keyed by a system ID, while history and posting calls are keyed
' by a resident ID and jail location. The three posting variants share their first five parameters
' and add depositor and address details in turn, and Amount is passed as a string.
Imports libLockdown.OMSAccountingService

Public Interface IOMSAccountingService


    Function getAccountBalance(ByVal OMSSysID As String, ByVal AccountType As String) As getAccountBalanceResponseReturn
    Function getAccountHistoryByPCP(ByVal ResidentID As String, ByVal JailLocation As String) As getAccountHistoryByPCPResponseReturn
    Function postInmateTransactionByPCP(ByVal ResidentID As String, ByVal JailLocation As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String) As postInmateTransactionByPCPResponseReturn
    ''' <summary>
    ''' Adds six address fields after DepFrom, making it a superset of the WithDepfrom form.
    ''' </summary>
    Function postInmateTransactionByPCPWithAddress(ByVal ResidentID As String, ByVal JailLocation As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String, ByVal DepFrom As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal Country As String) As postInmateTransactionByPCPWithAddressResponseReturn
    Function postInmateTransactionByPCPWithDepfrom(ByVal ResidentID As String, ByVal JailLocation As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String, ByVal DepFrom As String) As postInmateTransactionByPCPWithDepfromResponseReturn
    Function getAllAccountBalances(ByVal OMSSystemID As String) As getAllAccountBalancesResponseReturn

End Interface
