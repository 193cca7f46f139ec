' Adapts the WEBIAMPService client to IGTLSymeriaService; each method hands every argument
' straight to the client method of the same name and returns its Integer result unchanged. There
' is no WSTokenManager base here, so the caller supplies UserName and Password on each call.
Imports libLockdown.GTLVACI


Public Class DRABEVOSymeriaServiceWrapper
    Implements libLockdown.IGTLSymeriaService

    Private _WS As WEBIAMPService

    Public Sub New(Client As WEBIAMPService)
        _WS = Client
    End Sub

    ''' <summary>
    ''' Because most parameters are ByRef, anything the client call writes into them, such as sLog,
    ''' is visible in the caller's variables afterwards; Password and InmateID are ByVal and never
    ''' change for the caller.
    ''' </summary>
    Public Function AddInmate(ByRef UserName As String, Password As String, InmateID As String, ByRef Pin As String, ByRef LName As String, ByRef FName As String, ByRef MName As String, ByRef LU As Integer, ByRef lSiteNum As Integer, ByRef sLog As String) As Integer Implements IGTLSymeriaService.AddInmate
        Return _WS.AddInmate(UserName, Password, InmateID, Pin, LName, FName, MName, LU, lSiteNum, sLog)
    End Function

    Public Function ChangeInmate(ByRef UserName As String, Password As String, InmateID As String, ByRef Pin As String, ByRef LName As String, ByRef FName As String, ByRef MName As String, ByRef LU As Integer, ByRef lSiteNum As Integer, ByRef sLog As String) As Integer Implements IGTLSymeriaService.ChangeInmate
        Return _WS.ChangeInmate(UserName, Password, InmateID, Pin, LName, FName, MName, LU, lSiteNum, sLog)
    End Function

    ''' <summary>
    ''' Balances come back through the ByRef Long parameters IBalance and AvlBal, not through the
    ''' Integer return value.
    ''' </summary>
    Public Function GetInmInfo(ByRef UserName As String, Password As String, InmateID As String, ByRef Pin As String, ByRef LName As String, ByRef FName As String, ByRef MName As String, ByRef LU As Integer, ByRef lSiteNum As Integer, ByRef IStatus As Integer, ByRef IBalance As Long, ByRef AvlBal As Long, ByRef uid As Integer) As Integer Implements IGTLSymeriaService.GetInmInfo
        Return _WS.GetInmInfo(UserName, Password, InmateID, Pin, LName, FName, MName, LU, lSiteNum, IStatus, IBalance, AvlBal, uid)
    End Function

    Public Function InmateDeposit(ByRef UserName As String, Password As String, InmateID As String, DepAmnt As Long, DepReason As Integer, ByRef lSiteNum As Integer, ByRef xactid As Long, ByRef uid As Integer, ProcUserN As String, ByRef sLog As String) As Integer Implements IGTLSymeriaService.InmateDeposit
        Return _WS.InmateDeposit(UserName, Password, InmateID, DepAmnt, DepReason, lSiteNum, xactid, uid, ProcUserN, sLog)
    End Function

    Public Function ReleaseInmateWithFunds(ByRef UserName As String, Password As String, InmateID As String, ByRef lSiteNum As Integer, ByRef sLog As String, ByRef iFunds As Integer) As Integer Implements IGTLSymeriaService.ReleaseInmateWithFunds
        Return _WS.ReleaseInmateWithFunds(UserName, Password, InmateID, lSiteNum, sLog, iFunds)
    End Function

End Class
