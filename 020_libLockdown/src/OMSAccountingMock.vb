''' <summary>
''' Every member throws NotImplementedException, so a test that calls the accounting service through
''' this mock fails at that call.
''' </summary>
Public Class OMSAccountingMock
    Implements IOMSAccountingService

    ''' <summary>
    ''' Throws on every call.
    ''' </summary>
    Public Function getAccountBalance(OMSSysID As String, AccountType As String) As OMSAccountingService.getAccountBalanceResponseReturn Implements IOMSAccountingService.getAccountBalance
        ' None of the arguments are read, so the outcome does not depend on the system ID or
        ' account type passed in.
        Throw New NotImplementedException()
    End Function

    ''' <summary>
    ''' Neither the resident ID nor the jail location is checked, so even empty or Nothing arguments
    ''' reach the throw below.
    ''' </summary>
    Public Function getAccountHistoryByPCP(ResidentID As String, JailLocation As String) As OMSAccountingService.getAccountHistoryByPCPResponseReturn Implements IOMSAccountingService.getAccountHistoryByPCP
        Throw New NotImplementedException()
    End Function

    ''' <summary>
    ''' Amount arrives as a String and is never parsed here, so a malformed amount raises the same
    ''' exception as a valid one.
    ''' </summary>
    Public Function postInmateTransactionByPCP(ResidentID As String, JailLocation As String, TransactionID As String, TransactionCode As String, Amount As String) As OMSAccountingService.postInmateTransactionByPCPResponseReturn Implements IOMSAccountingService.postInmateTransactionByPCP
        Throw New NotImplementedException()
    End Function

    ''' <summary>
    ''' The address fields change nothing; this variant ends the same way as the plain posting
    ''' method.
    ''' </summary>
    Public Function postInmateTransactionByPCPWithAddress(ResidentID As String, JailLocation As String, TransactionID As String, TransactionCode As String, Amount As String, DepFrom As String, Address1 As String, Address2 As String, City As String, State As String, ZipCode As String, Country As String) As OMSAccountingService.postInmateTransactionByPCPWithAddressResponseReturn Implements IOMSAccountingService.postInmateTransactionByPCPWithAddress
        Throw New NotImplementedException()
    End Function

    ''' <summary>
    ''' Like the address variant, the extra DepFrom argument is ignored before the exception.
    ''' </summary>
    Public Function postInmateTransactionByPCPWithDepfrom(ResidentID As String, JailLocation As String, TransactionID As String, TransactionCode As String, Amount As String, DepFrom As String) As OMSAccountingService.postInmateTransactionByPCPWithDepfromResponseReturn Implements IOMSAccountingService.postInmateTransactionByPCPWithDepfrom
        Throw New NotImplementedException()
    End Function

    ''' <summary>
    ''' Throws on every call, like the other members.
    ''' </summary>
    Public Function getAllAccountBalances(OMSSystemID As String) As OMSAccountingService.getAllAccountBalancesResponseReturn Implements IOMSAccountingService.getAllAccountBalances
        ' No response object is built, so a caller expecting the all-balances result gets an
        ' exception instead of Nothing.
        Throw New NotImplementedException()
    End Function
End Class
