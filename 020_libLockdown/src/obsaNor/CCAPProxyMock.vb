Imports libLockdown
Namespace Global.obsaNor
''' <summary>
''' Every member has an empty body, so each returns Nothing, and ClearModifiedFlag returns False.
''' Callers get no account data.
''' </summary>
Public Class CCAPProxyMock
    Implements ICCAPProxy

    Public Function AccountChanges(ByVal request As obsaNor.CCAPProxy.AccountChangesRequest) As obsaNor.CCAPProxy.AccountChangesResponse Implements obsaNor.ICCAPProxy.AccountChanges
    End Function

    Public Function ClearModifiedFlag(ByVal RefNo As String) As Boolean Implements obsaNor.ICCAPProxy.ClearModifiedFlag
    End Function

    Public Function DetaineeByPermanentID(ByVal PermanentID As String) As obsaNor.CCAPProxy.ResidentAccountResult Implements obsaNor.ICCAPProxy.DetaineeByPermanentID
    End Function

    Public Function SynchronizeAccounts() As obsaNor.CCAPProxy.ResidentResult() Implements obsaNor.ICCAPProxy.SynchronizeAccounts
    End Function

    Public Function SynchronizeAccounts2() As obsaNor.CCAPProxy.ResidentResult() Implements obsaNor.ICCAPProxy.SynchronizeAccounts2
    End Function

End Class
End Namespace
