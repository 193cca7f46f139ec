' Adapts the GTLICMServiceProxy client to IGTLICMPinService for adding, modifying, querying,
' depositing to and refunding inmate accounts. Arguments are forwarded in order, and the add and
' modify calls each come in three variants: the first converts the PIN string to Integer, V2
' passes it as a string, and V3 also passes four location strings. Only the V3, deposit, get-info
' and refund calls append answer components built from the WSTokenManager base's Creds; the first
' two add and modify variants send no such credentials.
Imports libLockdown.GTLICMPinService


Public Class GTLICMPinServiceWrapper
    Inherits WSTokenManager
    Implements libLockdown.IGTLICMPinService

    Private _WS As GtlicmPinService.GTLICMServiceProxy

    ''' <summary>
    ''' The access token and email site code go only to the base constructor; the class itself keeps
    ''' just the client.
    ''' </summary>
    Public Sub New(Client As GTLICMPinService.GTLICMServiceProxy, LockdownTransferAccessToken As String, EmailSiteCode As Integer)
        MyBase.New(LockdownTransferAccessToken, EmailSiteCode)
        _WS = Client
    End Sub

    ''' <summary>
    ''' CInt converts InmatePIN before the call, so leading zeros are lost, for example "0042" is
    ''' sent as 42, and an empty or non-numeric PIN throws InvalidCastException here before the
    ''' service is reached.
    ''' </summary>
    Public Function ICMServiceInmateAccountAdd(ProxySecurityToken As String, RemoteSecurityToken As Guid, TransactionID As Guid, SubID As String, ResidentID As String, FirstName As String, MiddleName As String, LastName As String, InmatePIN As String, Comment As String) As InmateAccountAddReply Implements IGTLICMPinService.ICMServiceInmateAccountAdd
        Return _WS.ICMServiceInmateAccountAdd(ProxySecurityToken, RemoteSecurityToken, TransactionID, SubID, ResidentID, FirstName, MiddleName, LastName, CInt(InmatePIN), Comment)
    End Function

    ''' <summary>
    ''' V2 sends InmatePIN as the string given, so leading zeros and non-numeric text reach the
    ''' service unchanged.
    ''' </summary>
    Public Function ICMServiceInmateAccountAddV2(ProxySecurityToken As String, RemoteSecurityToken As Guid, TransactionID As Guid, SubID As String, ResidentID As String, FirstName As String, MiddleName As String, LastName As String, InmatePIN As String, Comment As String) As InmateAccountAddReply Implements IGTLICMPinService.ICMServiceInmateAccountAddV2
        Return _WS.ICMServiceInmateAccountAddV2(ProxySecurityToken, RemoteSecurityToken, TransactionID, SubID, ResidentID, FirstName, MiddleName, LastName, InmatePIN, Comment)
    End Function

    ''' <summary>
    ''' V3 places Location1 through Location4 after Comment and then the answer components; all four
    ''' are passed even when empty.
    ''' </summary>
    Public Function ICMServiceInmateAccountAddV3(ProxySecurityToken As String, RemoteSecurityToken As Guid, TransactionID As Guid, SubID As String, ResidentID As String, FirstName As String, MiddleName As String, LastName As String, InmatePIN As String, Comment As String, Location1 As String, Location2 As String, Location3 As String, Location4 As String) As InmateAccountAddReply Implements IGTLICMPinService.ICMServiceInmateAccountAddV3
        Return _WS.ICMServiceInmateAccountAddV3(ProxySecurityToken, RemoteSecurityToken, TransactionID, SubID, ResidentID, FirstName, MiddleName, LastName, InmatePIN, Comment, Location1, Location2, Location3, Location4, GetServiceAnswerComponents(Of GtlicmPinService.AnswerComponents)(Creds))
    End Function

    ''' <summary>
    ''' ResidentID comes before SubID here, the reverse of the add methods, and the forwarding keeps
    ''' that order; InmatePIN goes through CInt with the same leading-zero and exception behavior as
    ''' the first add method.
    ''' </summary>
    Public Function ICMServiceInmateAccountModify(ProxySecurityToken As String, RemoteSecurityToken As Guid, TransactionID As Guid, ResidentID As String, SubID As String, FirstName As String, MiddleName As String, LastName As String, InmatePIN As String, IsActive As String, Comment As String) As InmateAccountModifyReply Implements IGTLICMPinService.ICMServiceInmateAccountModify
        Return _WS.ICMServiceInmateAccountModify(ProxySecurityToken, RemoteSecurityToken, TransactionID, ResidentID, SubID, FirstName, MiddleName, LastName, CInt(InmatePIN), IsActive, Comment)
    End Function

    Public Function ICMServiceInmateAccountModifyV2(ProxySecurityToken As String, RemoteSecurityToken As Guid, TransactionID As Guid, ResidentID As String, SubID As String, FirstName As String, MiddleName As String, LastName As String, InmatePIN As String, IsActive As String, Comment As String) As InmateAccountModifyReply Implements IGTLICMPinService.ICMServiceInmateAccountModifyV2
        Return _WS.ICMServiceInmateAccountModifyV2(ProxySecurityToken, RemoteSecurityToken, TransactionID, ResidentID, SubID, FirstName, MiddleName, LastName, InmatePIN, IsActive, Comment)
    End Function

    Public Function ICMServiceInmateAccountModifyV3(ProxySecurityToken As String, RemoteSecurityToken As Guid, TransactionID As Guid, ResidentID As String, SubID As String, FirstName As String, MiddleName As String, LastName As String, InmatePIN As String, IsActive As String, Comment As String, Location1 As String, Location2 As String, Location3 As String, Location4 As String) As InmateAccountModifyReply Implements IGTLICMPinService.ICMServiceInmateAccountModifyV3
        Return _WS.ICMServiceInmateAccountModifyV3(ProxySecurityToken, RemoteSecurityToken, TransactionID, ResidentID, SubID, FirstName, MiddleName, LastName, InmatePIN, IsActive, Comment, Location1, Location2, Location3, Location4, GetServiceAnswerComponents(Of GtlicmPinService.AnswerComponents)(Creds))
    End Function

    ''' <summary>
    ''' Amount is an Integer forwarded as is; no unit conversion happens here, so the caller must
    ''' already use the unit the service expects.
    ''' </summary>
    Public Function ICMServiceInmateDeposit(ProxySecurityToken As String, RemoteSecurityToken As Guid, TransactionID As Guid, ResidentID As String, SubID As String, Amount As Integer, TranSource As TransactionSource, UserID As String, Reference As String, Comment As String) As InmateDepositReply Implements IGTLICMPinService.ICMServiceInmateDeposit
        Return _WS.ICMServiceInmateDeposit(ProxySecurityToken, RemoteSecurityToken, TransactionID, ResidentID, SubID, Amount, TranSource, UserID, Reference, Comment, GetServiceAnswerComponents(Of GtlicmPinService.AnswerComponents)(Creds))
    End Function

    Public Function ICMServiceInmateGetInfo(ProxySecurityToken As String, RemoteSecurityToken As Guid, TransactionID As Guid, ResidentID As String, SubID As String, Comment As String) As InmateGetInfoReply Implements IGTLICMPinService.ICMServiceInmateGetInfo
        Return _WS.ICMServiceInmateGetInfo(ProxySecurityToken, RemoteSecurityToken, TransactionID, ResidentID, SubID, Comment, GetServiceAnswerComponents(Of GtlicmPinService.AnswerComponents)(Creds))
    End Function

    ''' <summary>
    ''' No amount is taken: the refund is identified only by ResidentID, SubID, TranSource, UserID
    ''' and Reference.
    ''' </summary>
    Public Function ICMServiceInmateRefund(ProxySecurityToken As String, RemoteSecurityToken As Guid, TransactionID As Guid, ResidentID As String, SubID As String, TranSource As TransactionSource, UserID As String, Reference As String, Comment As String) As InmateRefundReply Implements IGTLICMPinService.ICMServiceInmateRefund
        Return _WS.ICMServiceInmateRefund(ProxySecurityToken, RemoteSecurityToken, TransactionID, ResidentID, SubID, TranSource, UserID, Reference, Comment, GetServiceAnswerComponents(Of GtlicmPinService.AnswerComponents)(Creds))
    End Function

End Class
