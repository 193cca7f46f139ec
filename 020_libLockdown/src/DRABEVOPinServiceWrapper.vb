' Adapts the DRABEVOServiceProxy client to IGTLPinService for creating, updating, querying,
' refunding and posting transactions on inmate accounts. Each method passes its arguments through
' in the same order and appends one final argument: answer components built on that call from the
' Creds of the WSTokenManager base, which is constructed from the access token and email site
' code. The client's typed reply is returned unchanged, and any exception the client raises
' reaches the caller directly.
Imports libLockdown.DRABEVOServiceProxy
Imports System


Public Class DRABEVOPinServiceWrapper
    Inherits WSTokenManager
    Implements libLockdown.IGTLPinService

    Private _WS As DRABEVOServiceProxy.DRABEVOServiceProxy

    ''' <summary>
    ''' The token and site code go only to the base constructor; this class keeps nothing but the
    ''' client.
    ''' </summary>
    Public Sub New(Client As DRABEVOServiceProxy.DRABEVOServiceProxy, LockdownTransferAccessToken As String, EmailSiteCode As Integer)
        MyBase.New(LockdownTransferAccessToken, EmailSiteCode)
        _WS = Client
    End Sub

    ''' <summary>
    ''' Every parameter is forwarded by position, so this order must match the proxy's signature
    ''' exactly; swapping two String parameters such as FirstName and LastName would still compile
    ''' but send each value in the other's field.
    ''' </summary>
    Public Function PinServiceCreateInmate(SecToken As String, TransID As Guid, RemoteSecToken As Guid, FacilityCode As String, ResidentID As String, FirstName As String, LastName As String, IDNum As String, GenerateIDNum As String, IDNumLength As String, InmateAlias As String, _
                           Location As String, MaxCallLength As String, CallListType As String, SelfLearn As String, SelfLearnStartDate As Date, SelfLearnRange As String, Record As String, Monitor As String, ScheduleName As String, AlertGroup As String, Comment As String, Amount As Single) As AddAccountReturn Implements IGTLPinService.PinServiceCreateInmate
        Return _WS.PinServiceCreateInmate(SecToken, TransID, RemoteSecToken, FacilityCode, ResidentID, FirstName, LastName, IDNum, GenerateIDNum, IDNumLength, InmateAlias, Location, MaxCallLength, CallListType, SelfLearn, SelfLearnStartDate, SelfLearnRange, Record, Monitor, ScheduleName, AlertGroup, Comment, Amount, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function

    Public Function PinServiceGetInfo(SecToken As String, TransID As Guid, RemoteSecToken As Guid, ResidentID As String, FacilityCode As String, Comment As String) As GetInfoReturn Implements IGTLPinService.PinServiceGetInfo
        Return _WS.PinServiceGetInfo(SecToken, TransID, RemoteSecToken, ResidentID, FacilityCode, Comment, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function

    Public Function PinServiceGetRefund(SecToken As String, TransID As Guid, RemoteSecToken As Guid, ResidentID As String, FacilityCode As String, Comment As String) As RefundReturn Implements IGTLPinService.PinServiceGetRefund
        Return _WS.PinServiceGetRefund(SecToken, TransID, RemoteSecToken, ResidentID, FacilityCode, Comment, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function

    ''' <summary>
    ''' Amount is a Single, which holds only about seven significant digits, so larger amounts may
    ''' not keep their cents exactly when sent.
    ''' </summary>
    Public Function PinServicePostTransaction(SecToken As String, TransID As Guid, RemoteSecToken As Guid, ResidentID As String, FacilityCode As String, Amount As Single, Comment As String) As DepositReturn Implements IGTLPinService.PinServicePostTransaction
        Return _WS.PinServicePostTransaction(SecToken, TransID, RemoteSecToken, ResidentID, FacilityCode, Amount, Comment, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function

    ''' <summary>
    ''' SelfLearnStartDate, ReEnableDate and ReEnterDate are Date values and cannot be null; a
    ''' caller passing Nothing sends Date.MinValue to the service.
    ''' </summary>
    Public Function PinServiceUpdateInmate(SecToken As String, TransID As Guid, RemoteSecToken As Guid, FacilityCode As String, ResidentID As String, ChangeSubID As String, NewSubID As String, FirstName As String, LastName As String, IDNum As String, InmateAlias As String, Location As String,
                               MaxCallLength As String, CallListType As String, SelfLearn As String, SelfLearnStartDate As Date, SelfLearnRange As String, Record As String, Monitor As String, Active As String, ReEnableDate As Date, ScheduleName As String, AlertGroup As String, ReEnterDate As Date, Comment As String) As ModifyReturn Implements IGTLPinService.PinServiceUpdateInmate
        Return _WS.PinServiceUpdateInmate(SecToken, TransID, RemoteSecToken, FacilityCode, ResidentID, ChangeSubID, NewSubID, FirstName, LastName, IDNum, InmateAlias, Location, MaxCallLength, CallListType, SelfLearn, SelfLearnStartDate, SelfLearnRange, Record, Monitor, Active, ReEnableDate, ScheduleName, AlertGroup, ReEnterDate, Comment, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function

End Class
