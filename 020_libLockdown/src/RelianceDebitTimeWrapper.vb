' Presents the Reliance debit-time service through IRelianceDebitTime, forwarding each call
' unchanged to RelianceDebitTimeProxy with answer components from the inherited Creds appended
' last. Each request carries the caller's SecToken, the caller's wsRelianceCredentials, and answer
' components derived from the state given to the base constructor. Timeout is delegated to the
' proxy rather than stored, so the wrapper keeps no state beyond the proxy reference and the
' base-class fields.
Imports libLockdown.RelianceDebitTimeService

Public Class RelianceDebitTimeWrapper
    Inherits WSTokenManager
    Implements IRelianceDebitTime

    Private _WS As RelianceDebitTimeProxy
    Public Sub New(Client As RelianceDebitTimeProxy, LockdownTransferAccessToken As String, EmailSiteCode As Integer)
        MyBase.New(LockdownTransferAccessToken, EmailSiteCode)
        _WS = Client
    End Sub
    ''' <summary>
    ''' Passes straight through to the proxy's Timeout, so setting it here changes the timeout for
    ''' every later call through that proxy.
    ''' </summary>
    Public Property Timeout As Integer Implements IRelianceDebitTime.Timeout
        Get
            Return _WS.Timeout
        End Get
        Set(value As Integer)
            _WS.Timeout = value
        End Set
    End Property
    Public Function AddInmate(SecToken As String, WsCredentials As wsRelianceCredentials, InmateID As String, InmatePin As String, FirstName As String, LastName As String) As addInmateResult Implements IRelianceDebitTime.AddInmate
        Return _WS.AddInmate(SecToken, WsCredentials, InmateID, InmatePin, FirstName, LastName, WSTokenManager.GetServiceAnswerComponents(Of RelianceDebitTimeService.AnswerComponents)(Creds))
    End Function

    ''' <summary>
    ''' Amount is a Decimal and reaches the proxy unrounded. CreditInmateFunds and DebitInmateFunds
    ''' share one signature, so only the method chosen decides which proxy operation runs.
    ''' </summary>
    Public Function CreditInmateFunds(SecToken As String, WsCredentials As wsRelianceCredentials, InmateID As String, Amount As Decimal) As inmateOperationResult Implements IRelianceDebitTime.CreditInmateFunds
        Return _WS.CreditInmateFunds(SecToken, WsCredentials, InmateID, Amount, WSTokenManager.GetServiceAnswerComponents(Of RelianceDebitTimeService.AnswerComponents)(Creds))
    End Function

    Public Function DebitInmateFunds(SecToken As String, WsCredentials As wsRelianceCredentials, InmateID As String, Amount As Decimal) As inmateOperationResult Implements IRelianceDebitTime.DebitInmateFunds
        Return _WS.DebitInmateFunds(SecToken, WsCredentials, InmateID, Amount, WSTokenManager.GetServiceAnswerComponents(Of RelianceDebitTimeService.AnswerComponents)(Creds))
    End Function

    Public Function DeleteInmate(SecToken As String, WsCredentials As wsRelianceCredentials, InmateID As String) As inmateOperationResult Implements IRelianceDebitTime.DeleteInmate
        Return _WS.DeleteInmate(SecToken, WsCredentials, InmateID, WSTokenManager.GetServiceAnswerComponents(Of RelianceDebitTimeService.AnswerComponents)(Creds))
    End Function

    Public Function ListActivity(SecToken As String, WsCredentials As wsRelianceCredentials, InmateID As String) As activityListResult Implements IRelianceDebitTime.ListActivity
        Return _WS.ListActivity(SecToken, WsCredentials, InmateID, WSTokenManager.GetServiceAnswerComponents(Of RelianceDebitTimeService.AnswerComponents)(Creds))
    End Function

    ''' <summary>
    ''' The LockdownInmates array is passed as the same reference, with no filtering of empty or
    ''' repeated entries, and the outcome comes back as one wsRelianceSyncInmateResult.
    ''' </summary>
    Public Function SyncInmates(SecToken As String, WsCredentials As wsRelianceCredentials, LockdownInmates() As wsRelianceInmate) As wsRelianceSyncInmateResult Implements IRelianceDebitTime.SyncInmates
        Return _WS.SyncInmates(SecToken, WsCredentials, LockdownInmates, WSTokenManager.GetServiceAnswerComponents(Of RelianceDebitTimeService.AnswerComponents)(Creds))
    End Function

    Public Function ReadInmate(SecToken As String, WsCredentials As wsRelianceCredentials, InmateID As String) As readInmateResult Implements IRelianceDebitTime.ReadInmate
        Return _WS.ReadInmate(SecToken, WsCredentials, InmateID, WSTokenManager.GetServiceAnswerComponents(Of RelianceDebitTimeService.AnswerComponents)(Creds))
    End Function

    ''' <summary>
    ''' Takes the same parameters as AddInmate but returns inmateOperationResult instead of
    ''' addInmateResult.
    ''' </summary>
    Public Function UpdateInmate(SecToken As String, WsCredentials As wsRelianceCredentials, InmateID As String, InmatePin As String, FirstName As String, LastName As String) As inmateOperationResult Implements IRelianceDebitTime.UpdateInmate
        Return _WS.UpdateInmate(SecToken, WsCredentials, InmateID, InmatePin, FirstName, LastName, WSTokenManager.GetServiceAnswerComponents(Of RelianceDebitTimeService.AnswerComponents)(Creds))
    End Function

End Class
