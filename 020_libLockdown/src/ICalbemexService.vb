' Declares an account contract whose response types come from the imported CalbemexProxy
' namespace: create, activate, update, change PIN, release, pay, credit and look up. Every method
' starts with the same four parameters: a security token, an endpoint, a transaction identifier
' and its timestamp. They are followed by a user name and a customer identifier, in that order
' except in ApplyPayment and CreditAccount, where the customer identifier comes first. Each method
' returns its own response wrapper, and amounts travel as strings, so their formatting is set by
' the caller.
Imports libLockdown.CalbemexProxy

Public Interface ICalbemexService
    ''' <summary>
    ''' Identifies the new account by SiteId and AccountNumber, while most later calls name an
    ''' existing one by ResidentID; SendCallingRestriction is a separate flag beside
    ''' CallingRestrictionName.
    ''' </summary>
    Function CreateAccount(ByVal SecToken As String,
               ByVal Endpoint As String,
               ByVal TransactionId As String,
               ByVal TransactionTS As Date,
               ByVal UserName As String,
               ByVal CustomerId As String,
               ByVal SiteId As String,
               ByVal AccountNumber As String,
               ByVal AccountPIN As String,
               ByVal FirstName As String,
               ByVal MiddleName As String,
               ByVal LastName As String,
               ByVal Housing As String,
               ByVal FirstCallsFreeAllowed As Boolean,
               ByVal CallingRestrictionName As String,
               ByVal SendCallingRestriction As Boolean) As CreateAccountResponse1

    ''' <summary>
    ''' Shares the calling-restriction pair with CreateAccount but takes no PIN; among these methods
    ''' only CreateAccount, ActivateAccount, UpdatePin and GetAccountInformation carry one.
    ''' </summary>
    Function UpdateAccount(ByVal SecToken As String,
               ByVal Endpoint As String,
               ByVal TransID As String,
               ByVal TransactionTS As Date,
               ByVal Username As String,
               ByVal CustomerID As String,
               ByVal ResidentID As String,
               ByVal ResidentFirstName As String,
               ByVal ResidentMiddleName As String,
               ByVal ResidentLastName As String,
               ByVal Housing As String,
               ByVal CallingRestrictionName As String,
               ByVal SendCallingRestriction As Boolean) As UpdateAccountInformationResponse1

    Function ActivateAccount(ByVal SecToken As String,
               ByVal Endpoint As String,
               ByVal TransID As String,
               ByVal TransactionTS As Date,
               ByVal Username As String,
               ByVal CustomerID As String,
               ByVal ResidentID As String,
               ByVal ResidentPIN As String,
               ByVal FirstCallsFreeAllowed As Boolean) As ActivateAccountResponse1

    Function UpdatePin(ByVal SecToken As String,
               ByVal Endpoint As String,
               ByVal TransID As String,
               ByVal TransactionTS As Date,
               ByVal Username As String,
               ByVal CustomerID As String,
               ByVal ResidentID As String,
               ByVal ResidentPIN As String) As UpdateAccountPINResponse1

    Function ReleaseAccount(ByVal SecToken As String,
               ByVal Endpoint As String,
               ByVal TransID As String,
               ByVal TransactionTS As Date,
               ByVal Username As String,
               ByVal CustomerID As String,
               ByVal ResidentID As String,
               ByVal IssueRefund As Boolean) As ReleaseAccountResponse1

    ''' <summary>
    ''' CustomerID precedes Username here and in CreditAccount, unlike the other methods, so
    ''' positional callers must not copy the argument order from them.
    ''' </summary>
    Function ApplyPayment(ByVal SecToken As String,
               ByVal Endpoint As String,
               ByVal TransID As String,
               ByVal TransactionTS As Date,
               ByVal CustomerID As String,
               ByVal Username As String,
               ByVal ResidentID As String,
               ByVal Amount As String,
               ByVal Comments As String) As ApplyPaymentResponse1

    ''' <summary>
    ''' Looks up by the same SiteId and AccountNumber pair that CreateAccount uses, plus PIN and
    ''' names, rather than by ResidentID.
    ''' </summary>
    Function GetAccountInformation(ByVal SecToken As String,
               ByVal Endpoint As String,
               ByVal TransactionId As String,
               ByVal TransactionTS As Date,
               ByVal UserName As String,
               ByVal CustomerId As String,
               ByVal SiteId As String,
               ByVal AccountNumber As String,
               ByVal AccountPIN As String,
               ByVal LastName As String,
               ByVal FirstName As String) As GetAccountInformationResponse1

    ''' <summary>
    ''' Same parameter list and order as ApplyPayment, differing only in the response type, with
    ''' Amount again a string.
    ''' </summary>
    Function CreditAccount( _
       ByVal SecToken As String, _
       ByVal Endpoint As String, _
       ByVal TransID As String, _
       ByVal TransactionTS As Date, _
       ByVal CustomerID As String, _
       ByVal Username As String, _
       ByVal ResidentID As String, _
       ByVal Amount As String, _
       ByVal Comments As String _
  ) As CreditAccountResponse1

End Interface
