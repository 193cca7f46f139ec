' Passes accounting requests unchanged to an AccountingWSEJBService behind IOMSAccountingService,
' so code that posts transactions or reads balances depends on the interface rather than on the
' generated client. Each method makes exactly one service call and returns the response object as
' received. Exceptions from the service are not caught and reach the caller.
Imports System.ServiceModel
Imports libLockdown.OMSAccountingService

Public Class OMSAccountingWrapper
    Implements IOMSAccountingService

    ''' <summary>
    ''' ReadOnly: the client is fixed at construction and each call goes to the same instance.
    ''' </summary>
    Private ReadOnly _WS As AccountingWSEJBService

    Public Sub New(ByVal client As AccountingWSEJBService)
        _WS = client
    End Sub

    ''' <summary>
    ''' Balance of one account type for one OMS system id.
    ''' </summary>
    Public Function getAccountBalance(ByVal OMSSysID As String, ByVal AccountType As String) As libLockdown.OMSAccountingService.getAccountBalanceResponseReturn Implements libLockdown.IOMSAccountingService.getAccountBalance
        Return _WS.getAccountBalance(OMSSysID, AccountType)
    End Function

    Public Function getAccountHistoryByPCP(ByVal ResidentID As String, ByVal JailLocation As String) As libLockdown.OMSAccountingService.getAccountHistoryByPCPResponseReturn Implements libLockdown.IOMSAccountingService.getAccountHistoryByPCP
        Return _WS.getAccountHistoryByPCP(ResidentID, JailLocation)
    End Function

    ''' <summary>
    ''' Amount is sent as text; no parsing or validation happens in this class.
    ''' </summary>
    Public Function postInmateTransactionByPCP(ByVal ResidentID As String, ByVal JailLocation As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String) As libLockdown.OMSAccountingService.postInmateTransactionByPCPResponseReturn Implements libLockdown.IOMSAccountingService.postInmateTransactionByPCP
        Return _WS.postInmateTransactionByPCP(ResidentID, JailLocation, TransactionID, TransactionCode, Amount)
    End Function

    ''' <summary>
    ''' Same posting as postInmateTransactionByPCP with DepFrom and a full address added, each sent
    ''' in the given order with no checks.
    ''' </summary>
    Public Function postInmateTransactionByPCPWithAddress(ByVal ResidentID As String, ByVal JailLocation As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String, ByVal DepFrom As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal ZipCode As String, ByVal Country As String) As libLockdown.OMSAccountingService.postInmateTransactionByPCPWithAddressResponseReturn Implements libLockdown.IOMSAccountingService.postInmateTransactionByPCPWithAddress
        Return _WS.postInmateTransactionByPCPWithAddress(ResidentID, JailLocation, TransactionID, TransactionCode, Amount, DepFrom, Address1, Address2, City, State, ZipCode, Country)
    End Function

    ''' <summary>
    ''' Adds only DepFrom to the basic posting.
    ''' </summary>
    Public Function postInmateTransactionByPCPWithDepfrom(ByVal ResidentID As String, ByVal JailLocation As String, ByVal TransactionID As String, ByVal TransactionCode As String, ByVal Amount As String, ByVal DepFrom As String) As libLockdown.OMSAccountingService.postInmateTransactionByPCPWithDepfromResponseReturn Implements libLockdown.IOMSAccountingService.postInmateTransactionByPCPWithDepfrom
        Return _WS.postInmateTransactionByPCPWithDepfrom(ResidentID, JailLocation, TransactionID, TransactionCode, Amount, DepFrom)
    End Function

    ''' <summary>
    ''' All balances for one system id in a single request.
    ''' </summary>
    Public Function getAllAccountBalances(ByVal OMSSystemID As String) As libLockdown.OMSAccountingService.getAllAccountBalancesResponseReturn Implements libLockdown.IOMSAccountingService.getAllAccountBalances
        Return _WS.getAllAccountBalances(OMSSystemID)
    End Function

End Class
