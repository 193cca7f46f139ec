' Stands in for ICCAPProxy with members that have no bodies. Each one therefore returns its return
' type's default: Nothing for the response objects and result arrays, and False for the Boolean.
Imports libLockdown
Namespace Global.libLockdown
Public Class CCAPProxyMock
    Implements ICCAPProxy

    Public Function AccountChanges(ByVal request As libLockdown.CCAPProxy.AccountChangesRequest) As libLockdown.CCAPProxy.AccountChangesResponse Implements libLockdown.ICCAPProxy.AccountChanges
    End Function

    ''' <summary>
    ''' Returns False, the Boolean default, whatever RefNo holds.
    ''' </summary>
    Public Function ClearModifiedFlag(ByVal RefNo As String) As Boolean Implements libLockdown.ICCAPProxy.ClearModifiedFlag
    End Function

    Public Function DetaineeByPermanentID(ByVal PermanentID As String) As libLockdown.CCAPProxy.ResidentAccountResult Implements libLockdown.ICCAPProxy.DetaineeByPermanentID
    End Function

    Public Function SynchronizeAccounts() As libLockdown.CCAPProxy.ResidentResult() Implements libLockdown.ICCAPProxy.SynchronizeAccounts
    End Function

    Public Function SynchronizeAccounts2() As libLockdown.CCAPProxy.ResidentResult() Implements libLockdown.ICCAPProxy.SynchronizeAccounts2
    End Function

End Class
End Namespace
