' Declares a debit-account contract over the Auth, Account and AccountResponse types of the
' imported QuaviLiaProxy namespace. Every call takes the same three leading arguments: a proxy
' security token, an endpoint and an Auth object. SynchronizeAccounts takes an array of accounts
' and returns an array of responses, while the others act on one account or resident.
Imports libLockdown.QuaviLiaProxy

''' <summary>
''' Bracketed type names refer to the QuaviLiaProxy types imported above.
''' </summary>
Public Interface IQuaviLiaService

    Function UpdateAccount( _
        ByVal ProxySecurityToken As String, _
        ByVal Endpoint As String, _
        ByVal authAttempt As [Auth], _
        ByVal acct As QuaviLiaProxy.Account _
    ) As [AccountResponse]

    Function SynchronizeAccounts( _
        ByVal ProxySecurityToken As String, _
        ByVal Endpoint As String, _
        ByVal authAttempt As [Auth], _
        ByVal accts() As QuaviLiaProxy.Account _
    ) As [AccountResponse]()

    Function DebitInquiry( _
        ByVal ProxySecurityToken As String, _
        ByVal Endpoint As String, _
        ByVal authAttempt As [Auth], _
        ByVal ResidentID As String _
    ) As [AccountResponse]

    ''' <summary>
    ''' Amount and TransactionId are Integers; RefundDebit identifies the purchase by the same
    ''' Integer TransactionId.
    ''' </summary>
    Function DebitPurchase( _
        ByVal ProxySecurityToken As String, _
        ByVal Endpoint As String, _
        ByVal authAttempt As [Auth], _
        ByVal ResidentID As String, _
        ByVal Amount As Integer, _
        ByVal TransactionId As Integer _
    ) As [AccountResponse]

    Function RefundDebit( _
        ByVal ProxySecurityToken As String, _
        ByVal Endpoint As String, _
        ByVal authAttempt As [Auth], _
        ByVal ResidentID As String, _
        ByVal TransactionId As Integer _
    ) As [AccountResponse]


End Interface
