' Adapts a CCAPProxy web service to ICCAPProxy by keeping the token and credentials object given
' at construction and adding them to each call, so callers pass only the request data.
Imports libLockdown.CCAPProxy
Public Class CCAPProxyWrapper
    Implements ICCAPProxy
    Private _WS As CCAPProxy.CCAPProxy
    Private _Token As String
    Private _Credentials As CCAPProxy.WSCCAPPProxyCredentials
    Public Sub New(WS As CCAPProxy.CCAPProxy, Token As String, Credentials As CCAPProxy.WSCCAPPProxyCredentials)
        _WS = WS
        _Token = Token
        _Credentials = Credentials
    End Sub
    Public Function AccountChanges(request As AccountChangesRequest) As AccountChangesResponse Implements ICCAPProxy.AccountChanges
        Return _WS.AccountChanges(_Token, _Credentials, request)
    End Function

    Public Function ClearModifiedFlag(RefNo As String) As Boolean Implements ICCAPProxy.ClearModifiedFlag
        Return _WS.ClearModifiedFlag(_Token, _Credentials, RefNo)
    End Function

    Public Function DetaineeByPermanentID(PermanentID As String) As ResidentAccountResult Implements ICCAPProxy.DetaineeByPermanentID
        ' The service takes PermanentID before the credentials here, unlike the other calls.
        Return _WS.DetaineeByPermanentID(_Token, PermanentID, _Credentials)
    End Function

    Public Function SynchronizeAccounts() As ResidentResult() Implements ICCAPProxy.SynchronizeAccounts
        ' Sends only the credentials' EndPoint, whereas SynchronizeAccounts2 sends the whole
        ' credentials object.
        Return _WS.SynchronizeAccounts(_Token, _Credentials.EndPoint)
    End Function

    Public Function SynchronizeAccounts2() As ResidentResult() Implements ICCAPProxy.SynchronizeAccounts2
        Return _WS.SynchronizeAccounts2(_Token, _Credentials)
    End Function

End Class
