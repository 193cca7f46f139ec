''' <summary>
''' Test double for the SYMERIA service. Every call returns 0 and leaves its ByRef arguments as the
''' caller passed them. No balances are kept, so GetInmInfo reports whatever IBalance and AvlBal
''' already held.
''' </summary>
Public Class DRABEVOSymeriaServiceMock
    Implements libLockdown.IGTLSymeriaService
    Implements IDebitTimeMock

    Public Function AddInmate(ByRef UserName As String, Password As String, InmateID As String, ByRef Pin As String, ByRef LName As String, ByRef FName As String, ByRef MName As String, ByRef LU As Integer, ByRef lSiteNum As Integer, ByRef sLog As String) As Integer Implements IGTLSymeriaService.AddInmate
        Return 0
    End Function

    Public Function ChangeInmate(ByRef UserName As String, Password As String, InmateID As String, ByRef Pin As String, ByRef LName As String, ByRef FName As String, ByRef MName As String, ByRef LU As Integer, ByRef lSiteNum As Integer, ByRef sLog As String) As Integer Implements IGTLSymeriaService.ChangeInmate
        Return 0
    End Function

    Public Function GetInmInfo(ByRef UserName As String, Password As String, InmateID As String, ByRef Pin As String, ByRef LName As String, ByRef FName As String, ByRef MName As String, ByRef LU As Integer, ByRef lSiteNum As Integer, ByRef IStatus As Integer, ByRef IBalance As Long, ByRef AvlBal As Long, ByRef uid As Integer) As Integer Implements IGTLSymeriaService.GetInmInfo
        Return 0
    End Function

    ''' <summary>
    ''' There is no Return statement, so after the event it yields Integer's default of 0. The
    ''' deposit is recorded nowhere, and xactid and uid come back as passed.
    ''' </summary>
    Public Function InmateDeposit(ByRef UserName As String, Password As String, InmateID As String, DepAmnt As Long, DepReason As Integer, ByRef lSiteNum As Integer, ByRef xactid As Long, ByRef uid As Integer, ProcUserN As String, ByRef sLog As String) As Integer Implements IGTLSymeriaService.InmateDeposit
        ' A forced failure throws before the event, so listeners see no purchase.
        If FailPurchaseAndRefunds Then
            Throw New Exception("Test Exception Thrown by Fail Refunds setting")
        End If

        ' The Long DepAmnt divided by 100 gives a Double. For example, 1250 becomes 12.5.
        RaiseEvent DebitTimePurchased(DepAmnt / 100)

    End Function

    Public Function ReleaseInmateWithFunds(ByRef UserName As String, Password As String, InmateID As String, ByRef lSiteNum As Integer, ByRef sLog As String, ByRef iFunds As Integer) As Integer Implements IGTLSymeriaService.ReleaseInmateWithFunds
        Return 0
    End Function

    ''' <summary>
    ''' Only InmateDeposit reads this flag; every other call ignores it.
    ''' </summary>
    Public Property FailPurchaseAndRefunds As Boolean Implements IDebitTimeMock.FailPurchaseAndRefunds

    Public Property ExpectedDebitTimeResult As modMisc.DebitTimeResultEnum Implements IDebitTimeMock.ExpectedDebitTimeResult

    Public Event DebitTimePurchased(Amount As Double) Implements IDebitTimeMock.DebitTimePurchased
End Class
