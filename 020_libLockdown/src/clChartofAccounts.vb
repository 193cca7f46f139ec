''' <summary>
''' Holds a single public AccountList field, Accounts, with no other behavior.
''' </summary>
Public Class clChartofAccounts
    Public Accounts As AccountList
End Class
