Imports libLockdown.CCAPProxy

''' <summary>
''' The calls of the CCAP proxy that its wrapper and its mock both answer; ServiceWrappers hands out one or the other.
''' </summary>
Public Interface ICCAPProxy

    Function AccountChanges(request As AccountChangesRequest) As AccountChangesResponse
    Function ClearModifiedFlag(RefNo As String) As Boolean
    Function DetaineeByPermanentID(PermanentID As String) As ResidentAccountResult
    Function SynchronizeAccounts() As ResidentResult()
    Function SynchronizeAccounts2() As ResidentResult()

End Interface
