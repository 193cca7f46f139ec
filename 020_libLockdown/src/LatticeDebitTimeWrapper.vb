' Presents the Lattice debit-time operations through ILatticeDebitTimeService by passing each call
' straight to the generated LatticeDebitTimeProxy, with answer components from the inherited Creds
' added as the final argument. The constructor hands the transfer token and site code to
' WSTokenManager and keeps the proxy. After that, every method reads only that proxy and Creds, so
' no call depends on another having run first. Interface methods ending in 2 call the proxy's II
' operations and return its II result types, which the Imports lets appear unqualified.
Imports libLockdown.LatticeDebitTimeProxy
Public Class LatticeDebitTimeWrapper
    Inherits WSTokenManager
    Implements ILatticeDebitTimeService

    ''' <summary>
    ''' Assigned only in the constructor, and the same instance serves every method; it is never
    ''' checked for Nothing.
    ''' </summary>
    Private _WS As LatticeDebitTimeProxy.LatticeDebitTimeProxy

    Public Sub New(WS As LatticeDebitTimeProxy.LatticeDebitTimeProxy, LockdownTransferAccessToken As String, EmailSiteCode As Integer)
        MyBase.New(LockdownTransferAccessToken, EmailSiteCode)
        _WS = WS
    End Sub

    ''' <summary>
    ''' All eighteen caller arguments are strings, including Balance, ActivationDate and flag-like
    ''' fields such as Active, so the compiler cannot catch a swapped pair; they are forwarded in
    ''' exactly this order.
    ''' </summary>
    Public Function LatticeAddPin(SecurityToken As String, Endpoint As String, SiteID As String, KeyField As String, PinID As String, DocID As String, Pin2 As String, Name As String, Balance As String, ActivationDate As String, TMClass As String, RecLevel As String, Active As String, CallsPerInterval As String, SpeakerVerificationRequired As String, RadioFrequencyID As String, PinClass As String, AllowedNumbersOnly As String) As PinInfoResult Implements ILatticeDebitTimeService.LatticeAddPin
        Return _WS.LatticeAddPin(SecurityToken, Endpoint, SiteID, KeyField, PinID, DocID, Pin2, Name, Balance, ActivationDate, TMClass, RecLevel, Active, CallsPerInterval, SpeakerVerificationRequired, RadioFrequencyID, PinClass, AllowedNumbersOnly, WSTokenManager.GetServiceAnswerComponents(Of LatticeDebitTimeProxy.AnswerComponents)(Creds))
    End Function
    ''' <summary>
    ''' Calls LatticeAddPinII rather than LatticeAddPin, with the same arguments plus Birthday at
    ''' the end, and returns PinInfoResultII.
    ''' </summary>
    Public Function LatticeAddPin2(SecurityToken As String, Endpoint As String, SiteID As String, KeyField As String, PinID As String, DocID As String, Pin2 As String, Name As String, Balance As String, ActivationDate As String, TMClass As String, RecLevel As String, Active As String, CallsPerInterval As String, SpeakerVerificationRequired As String, RadioFrequencyID As String, PinClass As String, AllowedNumbersOnly As String, Birthday As String) As PinInfoResultII Implements ILatticeDebitTimeService.LatticeAddPin2
        Return _WS.LatticeAddPinII(SecurityToken, Endpoint, SiteID, KeyField, PinID, DocID, Pin2, Name, Balance, ActivationDate, TMClass, RecLevel, Active, CallsPerInterval, SpeakerVerificationRequired, RadioFrequencyID, PinClass, AllowedNumbersOnly, Birthday, WSTokenManager.GetServiceAnswerComponents(Of LatticeDebitTimeProxy.AnswerComponents)(Creds))
    End Function
    ''' <summary>
    ''' NewPin comes before OldPin in both the wrapper and the proxy call; both are strings, so
    ''' reversing them compiles.
    ''' </summary>
    Public Function LatticeChangePin(SecurityToken As String, Endpoint As String, SiteID As String, NewPin As String, OldPin As String) As PinInfoResult Implements ILatticeDebitTimeService.LatticeChangePin
        Return _WS.LatticeChangePin(SecurityToken, Endpoint, SiteID, NewPin, OldPin, WSTokenManager.GetServiceAnswerComponents(Of LatticeDebitTimeProxy.AnswerComponents)(Creds))
    End Function
    Public Function LatticeGetPinInfo(SecurityToken As String, Endpoint As String, SiteID As String, ApinID As String, DocID As String) As PinInfoResult Implements ILatticeDebitTimeService.LatticeGetPinInfo
        Return _WS.LatticeGetPinInfo(SecurityToken, Endpoint, SiteID, ApinID, DocID, WSTokenManager.GetServiceAnswerComponents(Of LatticeDebitTimeProxy.AnswerComponents)(Creds))
    End Function
    ''' <summary>
    ''' Takes the same inputs as LatticeGetPinInfo but is routed to LatticeGetPinInfoII, which
    ''' returns PinInfoResultII.
    ''' </summary>
    Public Function LatticeGetPinInfo2(SecurityToken As String, Endpoint As String, SiteID As String, ApinID As String, DocID As String) As PinInfoResultII Implements ILatticeDebitTimeService.LatticeGetPinInfo2
        Return _WS.LatticeGetPinInfoII(SecurityToken, Endpoint, SiteID, ApinID, DocID, WSTokenManager.GetServiceAnswerComponents(Of LatticeDebitTimeProxy.AnswerComponents)(Creds))
    End Function
    ''' <summary>
    ''' Unlike LatticeAddPin, this takes no Balance and adds SpeakerVerificationStatus after
    ''' SpeakerVerificationRequired. An argument list copied from the add call would shift every
    ''' later field by one place.
    ''' </summary>
    Public Function LatticeUpdatePin(SecurityToken As String, Endpoint As String, SiteID As String, KeyField As String, PinID As String, DocID As String, Pin2 As String, Name As String, ActivationDate As String, TMClass As String, RecLevel As String, Active As String, CallsPerInterval As String, SpeakerVerificationRequired As String, SpeakerVerificationStatus As String, RadioFrequencyID As String, PinClass As String, AllowedNumbersOnly As String) As PinInfoResult Implements ILatticeDebitTimeService.LatticeUpdatePin
        Return _WS.LatticeUpdatePin(SecurityToken, Endpoint, SiteID, KeyField, PinID, DocID, Pin2, Name, ActivationDate, TMClass, RecLevel, Active, CallsPerInterval, SpeakerVerificationRequired, SpeakerVerificationStatus, RadioFrequencyID, PinClass, AllowedNumbersOnly, WSTokenManager.GetServiceAnswerComponents(Of LatticeDebitTimeProxy.AnswerComponents)(Creds))
    End Function
    ''' <summary>
    ''' Routed to LatticeUpdatePinII with Birthday appended; otherwise it matches LatticeUpdatePin
    ''' argument for argument.
    ''' </summary>
    Public Function LatticeUpdatePin2(SecurityToken As String, Endpoint As String, SiteID As String, KeyField As String, PinID As String, DocID As String, Pin2 As String, Name As String, ActivationDate As String, TMClass As String, RecLevel As String, Active As String, CallsPerInterval As String, SpeakerVerificationRequired As String, SpeakerVerificationStatus As String, RadioFrequencyID As String, PinClass As String, AllowedNumbersOnly As String, Birthday As String) As PinInfoResultII Implements ILatticeDebitTimeService.LatticeUpdatePin2
        Return _WS.LatticeUpdatePinII(SecurityToken, Endpoint, SiteID, KeyField, PinID, DocID, Pin2, Name, ActivationDate, TMClass, RecLevel, Active, CallsPerInterval, SpeakerVerificationRequired, SpeakerVerificationStatus, RadioFrequencyID, PinClass, AllowedNumbersOnly, Birthday, WSTokenManager.GetServiceAnswerComponents(Of LatticeDebitTimeProxy.AnswerComponents)(Creds))
    End Function
    ''' <summary>
    ''' Takes the same five values as LatticeGetPinInfo but returns a PinDebitInfoResult; the
    ''' identifier is named ApinID here and Apin in the update call.
    ''' </summary>
    Public Function LatticeGetPinDebitBalance(SecurityToken As String, Endpoint As String, SiteID As String, ApinID As String, DocID As String) As PinDebitInfoResult Implements ILatticeDebitTimeService.LatticeGetPinDebitBalance
        Return _WS.LatticeGetPinDebitBalance(SecurityToken, Endpoint, SiteID, ApinID, DocID, WSTokenManager.GetServiceAnswerComponents(Of LatticeDebitTimeProxy.AnswerComponents)(Creds))
    End Function
    ''' <summary>
    ''' TransDate, TransTime and ModifyBalance are strings forwarded unparsed, so their format is
    ''' whatever the caller supplies and nothing here validates it.
    ''' </summary>
    Public Function LatticeUpdatePinDebitBalance(SecurityTOken As String, Endpoint As String, SiteID As String, Apin As String, DocID As String, TransactionID As String, SenderID As String, TransDate As String, TransTime As String, PayType As String, ModifyBalance As String, POA As String, Notes As String) As PinDebitInfoResult Implements ILatticeDebitTimeService.LatticeUpdatePinDebitBalance
        Return _WS.LatticeUpdatePinDebitBalance(SecurityTOken, Endpoint, SiteID, Apin, DocID, TransactionID, SenderID, TransDate, TransTime, PayType, ModifyBalance, POA, Notes, WSTokenManager.GetServiceAnswerComponents(Of LatticeDebitTimeProxy.AnswerComponents)(Creds))
    End Function

End Class
