' Adapts generated web-service clients and two smart-card libraries to the program's own
' interfaces, so callers depend on IBratevioBiDirectional, ICalbemexService, ITelmatePhoneService,
' ISmartCard and ISmartCardErrorsInterface rather than on a concrete client. Every wrapper except
' SmartCardServiceWrapper receives its client in the constructor; SmartCardServiceWrapper builds
' its own BookingKiosk.Communication from the kiosk port setting. Most members forward a call
' unchanged, while the Calbemex wrapper fills the service parameters it does not expose with
' blanks and appends answer components built from Creds. Both smart-card wrappers turn each
' library error into an object from ServiceWrappers.GetSmartCardError. SmartCardWrapper relays
' insert and remove events raised by SmartCardInterop, whereas SmartCardServiceWrapper detects
' them itself by polling the reader every second.
Imports libLockdown.CalbemexProxy
Imports libLockdown.BratevioBiDirectional
Imports libLockdown.TelmatePhoneInterfaceWS
Imports SmartCardInterop

''' <summary>
''' Forwards every IBratevioBiDirectional member unchanged to the wrapped CBMInterfaceService, so
''' callers work against the interface instead of the generated client. Each Begin call must be
''' paired with the matching End call on this same instance, passing the IAsyncResult that Begin
''' returned.
''' </summary>
Public Class BratevioBiDirectionalWrapper
    Implements IBratevioBiDirectional

    ''' <summary>
    ''' The generated client that every member delegates to; only the constructor assigns it.
    ''' </summary>
    Private _WS As CBMInterfaceService

    ''' <summary>
    ''' The client is stored without a check, so passing Nothing surfaces only as a
    ''' NullReferenceException on the first call through any member.
    ''' </summary>
    Public Sub New(ByVal Client As CBMInterfaceService)
        _WS = Client
    End Sub
    ''' <summary>
    ''' Nothing in this class catches exceptions, so a fault or timeout thrown by the client reaches
    ''' the caller unchanged.
    ''' </summary>
    Public Function AccountInquiry(ByVal AccountInquiryRequest As AccountInquiryRequest) As AccountInquiryResponse Implements IBratevioBiDirectional.AccountInquiry
        Return _WS.AccountInquiry(AccountInquiryRequest)
    End Function
    Public Function BeginAccountInquiry(ByVal AccountInquiryRequest As AccountInquiryRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBratevioBiDirectional.BeginAccountInquiry
        Return _WS.BeginAccountInquiry(AccountInquiryRequest, callback, asyncState)
    End Function
    Public Function BeginMassPostTransaction(ByVal MassPostTransactionRequest As MassPostTransactionRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBratevioBiDirectional.BeginMassPostTransaction
        Return _WS.BeginMassPostTransaction(MassPostTransactionRequest, callback, asyncState)
    End Function
    Public Function BeginPostTransaction(ByVal PostTransactionRequest As PostTransactionRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBratevioBiDirectional.BeginPostTransaction
        Return _WS.BeginPostTransaction(PostTransactionRequest, callback, asyncState)
    End Function
    Public Function BeginSynchronizeAccounts(ByVal SynchronizeAccountsRequest As SynchronizeAccountsRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBratevioBiDirectional.BeginSynchronizeAccounts
        Return _WS.BeginSynchronizeAccounts(SynchronizeAccountsRequest, callback, asyncState)
    End Function
    Public Function BeginSynchronizeAccountUpdates(ByVal SynchronizeAccountUpdatesRequest As SynchronizeAccountUpdatesRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult Implements IBratevioBiDirectional.BeginSynchronizeAccountUpdates
        Return _WS.BeginSynchronizeAccountUpdates(SynchronizeAccountUpdatesRequest, callback, asyncState)
    End Function
    Public Function EndAccountInquiry(ByVal asyncResult As System.IAsyncResult) As AccountInquiryResponse Implements IBratevioBiDirectional.EndAccountInquiry
        Return _WS.EndAccountInquiry(asyncResult)
    End Function
    Public Function EndMassPostTransaction(ByVal asyncResult As System.IAsyncResult) As MassPostTransactionResponse Implements IBratevioBiDirectional.EndMassPostTransaction
        Return _WS.EndMassPostTransaction(asyncResult)
    End Function
    Public Function EndPostTransaction(ByVal asyncResult As System.IAsyncResult) As PostTransactionResponse Implements IBratevioBiDirectional.EndPostTransaction
        Return _WS.EndPostTransaction(asyncResult)
    End Function
    Public Function EndSynchronizeAccounts(ByVal asyncResult As System.IAsyncResult) As SynchronizeAccountsResponse Implements IBratevioBiDirectional.EndSynchronizeAccounts
        Return _WS.EndSynchronizeAccounts(asyncResult)
    End Function
    Public Function EndSynchronizeAccountUpdates(ByVal asyncResult As System.IAsyncResult) As SynchronizeAccountUpdatesResponse Implements IBratevioBiDirectional.EndSynchronizeAccountUpdates
        Return _WS.EndSynchronizeAccountUpdates(asyncResult)
    End Function
    Public Function MassPostTransaction(ByVal MassPostTransactionRequest As MassPostTransactionRequest) As MassPostTransactionResponse Implements IBratevioBiDirectional.MassPostTransaction
        Return _WS.MassPostTransaction(MassPostTransactionRequest)
    End Function
    Public Function PostTransaction(ByVal PostTransactionRequest As PostTransactionRequest) As PostTransactionResponse Implements IBratevioBiDirectional.PostTransaction
        Return _WS.PostTransaction(PostTransactionRequest)
    End Function
    Public Function SynchronizeAccounts(ByVal SynchronizeAccountsRequest As SynchronizeAccountsRequest) As SynchronizeAccountsResponse Implements IBratevioBiDirectional.SynchronizeAccounts
        Return _WS.SynchronizeAccounts(SynchronizeAccountsRequest)
    End Function
    Public Function SynchronizeAccountUpdates(ByVal SynchronizeAccountUpdatesRequest As SynchronizeAccountUpdatesRequest) As SynchronizeAccountUpdatesResponse Implements IBratevioBiDirectional.SynchronizeAccountUpdates
        Return _WS.SynchronizeAccountUpdates(SynchronizeAccountUpdatesRequest)
    End Function
End Class

''' <summary>
''' Maps ICalbemexService's short parameter lists onto the longer CalbemexProxy operations, and
''' inherits WSTokenManager so that every request ends with answer components built from Creds.
''' </summary>
Public Class CalbemexServiceWrapper
    Inherits WSTokenManager
    Implements ICalbemexService

    Private _WS As CalbemexProxy.CalbemexProxy

    ''' <summary>
    ''' The access token and email site code go only to the WSTokenManager base constructor; this
    ''' class keeps just the client.
    ''' </summary>
    Public Sub New(ByVal Client As CalbemexProxy.CalbemexProxy, ByVal LockdownTransferAccessToken As String, _
    ByVal EmailSiteCode As Integer)
        MyBase.New(LockdownTransferAccessToken, EmailSiteCode)
        _WS = Client
    End Sub

    ''' <summary>
    ''' Arguments are positional, so the order of the literal blanks ("", 0, False) that fill the
    ''' unexposed fields decides which service field receives every later value; moving one shifts
    ''' CallingRestrictionName, FirstCallsFreeAllowed and SendCallingRestriction into the wrong
    ''' slots.
    ''' </summary>
    Public Function CreateAccount(SecToken As String, Endpoint As String, TransactionId As String, TransactionTS As Date, UserName As String, CustomerId As String, SiteId As String, AccountNumber As String, AccountPIN As String, FirstName As String, MiddleName As String, LastName As String, Housing As String, FirstCallsFreeAllowed As Boolean, CallingRestrictionName As String, SendCallingRestriction As Boolean) As CreateAccountResponse1 Implements ICalbemexService.CreateAccount
        Return _WS.CreateAccount2(SecToken, Endpoint, TransactionId, TransactionTS, UserName, CustomerId, SiteId, AccountNumber, AccountPIN, FirstName,
                MiddleName, LastName, "", "", "", "", "", "", "", Housing, "", "", 0, "", "", False, "", "", "",
                "", CallingRestrictionName, False, "", FirstCallsFreeAllowed, SendCallingRestriction, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function

    ''' <summary>
    ''' Follows the same pattern as CreateAccount but calls UpdateAccount2, which has no
    ''' FirstCallsFreeAllowed slot, so SendCallingRestriction sits directly before the answer
    ''' components.
    ''' </summary>
    Public Function UpdateAccount(SecToken As String, Endpoint As String, TransID As String, TransactionTS As Date, Username As String, CustomerID As String, ResidentID As String, ResidentFirstName As String, ResidentMiddleName As String, ResidentLastName As String, Housing As String, CallingRestrictionName As String, SendCallingRestriction As Boolean) As UpdateAccountInformationResponse1 Implements ICalbemexService.UpdateAccount
        Return _WS.UpdateAccount2(SecToken, Endpoint, TransID, TransactionTS, Username, CustomerID, ResidentID, ResidentFirstName, _
            ResidentMiddleName, ResidentLastName, "", "", "", "", "", "", "", Housing, "", "", 0, "", "", False, "", "", "", "", _
            CallingRestrictionName, False, "", SendCallingRestriction, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function

    ''' <summary>
    ''' All nine interface arguments are forwarded in their original order, with the answer
    ''' components appended last.
    ''' </summary>
    Public Function ActivateAccount(SecToken As String, Endpoint As String, TransID As String, TransactionTS As Date, Username As String, CustomerID As String, ResidentID As String, ResidentPIN As String, FirstCallsFreeAllowed As Boolean) As ActivateAccountResponse1 Implements ICalbemexService.ActivateAccount
        Return _WS.ActivateAccount(SecToken, Endpoint, TransID, TransactionTS, Username, CustomerID, ResidentID, _
            ResidentPIN, FirstCallsFreeAllowed, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function

    Public Function UpdatePin(SecToken As String, Endpoint As String, TransID As String, TransactionTS As Date, Username As String, CustomerID As String, ResidentID As String, ResidentPIN As String) As UpdateAccountPINResponse1 Implements ICalbemexService.UpdatePin
        Return _WS.UpdatePIN(SecToken, Endpoint, TransID, TransactionTS, Username, CustomerID, ResidentID, ResidentPIN, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function

    ''' <summary>
    ''' IssueRefund is passed straight through; this wrapper does not decide whether a refund
    ''' happens.
    ''' </summary>
    Public Function ReleaseAccount(SecToken As String, Endpoint As String, TransID As String, TransactionTS As Date, Username As String, CustomerID As String, ResidentID As String, IssueRefund As Boolean) As ReleaseAccountResponse1 Implements ICalbemexService.ReleaseAccount
        Return _WS.ReleaseAccount(SecToken, Endpoint, TransID, TransactionTS, Username, CustomerID, ResidentID, IssueRefund, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function

    ''' <summary>
    ''' Amount arrives as a string and is converted with CDbl under the current culture before the
    ''' call, so "12.50" becomes 12.5, while an empty or non-numeric string throws
    ''' InvalidCastException and the service is never contacted. CustomerID comes before Username
    ''' here, the reverse of ActivateAccount.
    ''' </summary>
    Public Function ApplyPayment(SecToken As String, Endpoint As String, TransID As String, TransactionTS As Date, CustomerID As String, Username As String, ResidentID As String, Amount As String, Comments As String) As ApplyPaymentResponse1 Implements ICalbemexService.ApplyPayment
        Return _WS.ApplyPayment(SecToken, Endpoint, TransID, TransactionTS, CustomerID, Username, ResidentID, CDbl(Amount), Comments, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function

    ''' <summary>
    ''' LastName is passed before FirstName, matching the proxy's parameter order, and the three
    ''' trailing literals ("", False, False) fill the options this interface does not expose.
    ''' </summary>
    Public Function GetAccountInformation(SecToken As String, Endpoint As String, TransactionId As String, TransactionTS As Date, UserName As String, CustomerId As String, Site_Prov_ID As String, AccountNumber As String, AccountPIN As String, LastName As String, FirstName As String) As GetAccountInformationResponse1 Implements ICalbemexService.GetAccountInformation
        Return _WS.GetAccountInformation(SecToken, Endpoint, TransactionId, TransactionTS, UserName, CustomerId, Site_Prov_ID, AccountNumber, _
            AccountPIN, LastName, FirstName, "", False, False, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function

    ''' <summary>
    ''' Uses the same CDbl conversion of Amount as ApplyPayment, with the same InvalidCastException
    ''' on text that cannot be parsed.
    ''' </summary>
    Public Function CreditAccount(SecToken As String, Endpoint As String, TransID As String, TransactionTS As Date, CustomerID As String, Username As String, ResidentID As String, Amount As String, Comments As String) As CreditAccountResponse1 Implements ICalbemexService.CreditAccount
        Return _WS.CreditAccount(SecToken, Endpoint, TransID, TransactionTS, CustomerID, Username, ResidentID, CDbl(Amount), Comments, GetServiceAnswerComponents(Of AnswerComponents)(Creds))
    End Function
End Class

''' <summary>
''' Passes each call straight through to RalsaviaPhoneWsService; DebitRefund is the only member that
''' converts an argument.
''' </summary>
Public Class TelmatePhoneServiceWrapper
    Implements ITelmatePhoneService

    ''' <summary>
    ''' The generated phone client that every member delegates to.
    ''' </summary>
    Private _WS As RalsaviaPhoneWsService

    Public Sub New(ByVal Client As RalsaviaPhoneWsService)
        _WS = Client
    End Sub

#Region "ITelmatePhoneService Members"

    Public Function DebitInquiry(ByVal AuthObject As AuthObject, ByVal ResidentID As String) As ResponseObject Implements ITelmatePhoneService.DebitInquiry
        Return _WS.DebitInquiry(AuthObject, ResidentID)
    End Function

    ''' <summary>
    ''' AmountInCents and TransactionID are already integers, so no conversion happens before the
    ''' call.
    ''' </summary>
    Public Function DebitPurchase(ByVal AuthObject As AuthObject, ByVal ResidentID As String, ByVal AmountInCents As Integer, ByVal TransactionID As Integer) As ResponseObject Implements ITelmatePhoneService.DebitPurchase
        Return _WS.DebitPurchase(AuthObject, ResidentID, AmountInCents, TransactionID)

    End Function

    ''' <summary>
    ''' CInt turns "42" into 42, rounds "2.5" to 2 (banker's rounding), throws InvalidCastException
    ''' on non-numeric text and OverflowException above Int32.MaxValue, all before the service is
    ''' called.
    ''' </summary>
    Public Function DebitRefund(ByVal AuthObject As AuthObject, ByVal ResidentID As String, ByVal InterfaceTransactionID As String) As ResponseObject Implements ITelmatePhoneService.DebitRefund
        Return _WS.DebitRefund(AuthObject, ResidentID, CInt(InterfaceTransactionID))
    End Function

    ''' <summary>
    ''' The whole array is sent in one call, and the response array is returned as the client
    ''' produced it.
    ''' </summary>
    Public Function SynchronizeAccounts(ByVal AuthObject As AuthObject, ByVal EntityObject() As TelmatePhoneInterfaceWS.EntityObject) As ResponseObject() Implements ITelmatePhoneService.SynchronizeAccounts
        Return _WS.SynchronizeAccounts(AuthObject, EntityObject)
    End Function

    Public Function UpdateAccount(ByVal AuthObject As AuthObject, ByVal EntityObject As TelmatePhoneInterfaceWS.EntityObject) As ResponseObject Implements ITelmatePhoneService.UpdateAccount
        Return _WS.UpdateAccount(AuthObject, EntityObject)
    End Function

#End Region
End Class

''' <summary>
''' Implements ISmartCard over a BookingKiosk.Communication that it creates itself, and finds card
''' insertion and removal by polling IsCardPresent instead of relying on library events.
''' </summary>
Public Class SmartCardServiceWrapper
    Implements ISmartCard
    Implements IDisposable


    ''' <summary>
    ''' Created in the constructor and finalized in Dispose; every property and method reads from or
    ''' writes to it directly.
    ''' </summary>
    Private Service As BookingKiosk.Communication

    Public Sub New()
        ' The port comes from the KioskPort user option; nothing here checks whether the reader
        ' opened.
        Me.Service = New BookingKiosk.Communication(GlobalSettings.UserOptions.KioskPort(""))

        ' PollTimer is a field initializer, which VB runs before the constructor body, so it
        ' already exists here and polling begins as soon as the object is built.
        PollTimer.Start()
    End Sub

    ''' <summary>
    ''' Nothing is cached, so each read calls Service.GetBalance again and each assignment goes
    ''' straight to Service.SetBalance.
    ''' </summary>
    Public Property Balance As String Implements ISmartCard.Balance
        Get
            Return Service.GetBalance()
        End Get
        Set(value As String)
            Service.SetBalance(value)
        End Set
    End Property

    ''' <summary>
    ''' Raised only from PollTimer_Elapsed, and so on the timer's thread-pool thread, because
    ''' PollTimer has no SynchronizingObject.
    ''' </summary>
    Public Event CardInserted As ISmartCard.CardInsertedEventHandler Implements ISmartCard.CardInserted
    Public Event cardremoved As ISmartCard.cardremovedEventHandler Implements ISmartCard.cardremoved

    Public ReadOnly Property CSN As String Implements ISmartCard.CSN
        Get
            Return Service.GetCSN()
        End Get
    End Property

    ''' <summary>
    ''' The BookingKiosk error is turned into the interface type by ReturnCardError; its code and
    ''' message are copied unchanged.
    ''' </summary>
    Public Function InitializeReader() As ISmartCardErrorsInterface Implements ISmartCard.InitializeReader
        Return ReturnCardError(Service.InitializeReader())
    End Function

    Public Function IsCardPresent() As Boolean Implements ISmartCard.IsCardPresent
        Return Service.IsCardPresent()
    End Function

    Public ReadOnly Property IsValid As Boolean Implements ISmartCard.IsValid
        Get
            Return Service.IsValid()
        End Get
    End Property

    ''' <summary>
    ''' Passes the string straight through, whereas SmartCardWrapper converts LastLoadID to a Long.
    ''' </summary>
    Public Property LastLoadID As String Implements ISmartCard.LastLoadID
        Get
            Return Service.GetLastLoadID
        End Get
        Set(value As String)
            Service.SetLastLoadID(value)
        End Set
    End Property

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
    Public ReadOnly Property LoginPollingEnabled As Boolean Implements ISmartCard.LoginPollingEnabled
        Get
            Throw New System.NotImplementedException()
        End Get
    End Property

    Public Event LoginPollResult As ISmartCard.LoginPollResultEventHandler Implements ISmartCard.LoginPollResult

    Public Function ReadCard() As ISmartCardErrorsInterface Implements ISmartCard.ReadCard
        Return ReturnCardError(Service.ReadCard())
    End Function

    Public Property ResidentID As Long Implements ISmartCard.ResidentID
        Get
            Return Service.GetResidentID()
        End Get
        Set(value As Long)
            Service.SetResidentID(value)
        End Set
    End Property

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
    Public Sub StartLoginPolling(SynchronizingObject As Object) Implements ISmartCard.StartLoginPolling
        Throw New System.NotImplementedException
    End Sub

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)>
    Public Sub StopLoginPolling() Implements ISmartCard.StopLoginPolling
        Throw New System.NotImplementedException
    End Sub

    Public Function WriteCard() As ISmartCardErrorsInterface Implements ISmartCard.WriteCard
        Return ReturnCardError(Service.WriteCard())
    End Function

    ''' <summary>
    ''' Follows the standard dispose pattern; SuppressFinalize is called after the reader has been
    ''' released.
    ''' </summary>
    Public Sub Dispose() Implements Global.System.IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Stopping the timer first keeps new ticks from calling Service after FinalizeReader has run,
    ''' and FinalizeReader runs whether disposing is True or False.
    ''' </summary>
    Protected Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            'Stop polling the card reader
            If PollTimer IsNot Nothing Then
                PollTimer.Stop()
                PollTimer.Dispose()
            End If

        End If

        Service.FinalizeReader()
    End Sub

#Region "Background Polling For LoginPoll"

    ''' <summary>
    ''' An interval of 1000 ms with the default AutoReset, so without the Stop and Start in the
    ''' handler, ticks could overlap while a slow IsCardPresent call is still running.
    ''' </summary>
    Private WithEvents PollTimer As New Timers.Timer(1000)
    ''' <summary>
    ''' A value to cache the last known state of the card presence.
    ''' </summary>
    Dim _CardPresent As Boolean

    Private Sub PollTimer_Elapsed(sender As Object, e As Timers.ElapsedEventArgs) Handles PollTimer.Elapsed
        ' Each tick compares card presence with the value cached on the previous tick and raises
        ' an event only on a change: False to True raises CardInserted, True to False raises
        ' cardremoved, and no change raises nothing. Because _CardPresent starts False, a card
        ' already in the reader on the first tick raises CardInserted.
        Try
            'Stop polling temporarily
            PollTimer.Stop()

            ' The old value is captured before _CardPresent is overwritten, so the comparison
            ' below sees both states.
            Dim OldCardPresent As Object = _CardPresent

            ' If IsCardPresent throws, _CardPresent keeps its previous value, the Catch ignores
            ' the error and the next tick tries again.
            _CardPresent = Service.IsCardPresent()

            ' For example, if the previous tick saw no card and this one sees a card, False
            ' differs from True and the insert branch runs; two ticks that both see a card raise
            ' nothing.
            If OldCardPresent <> _CardPresent Then
                If _CardPresent Then
                    'Card was inserted
                    Debug.WriteLine("(" & AppDomain.GetCurrentThreadId() & ") Inserted Event Raised")

                    ' Handlers run synchronously on the timer thread, and the timer restarts only
                    ' in Finally, so a slow handler delays the next poll.
                    RaiseEvent CardInserted(Me, EventArgs.Empty)
                Else
                    'Card was removed
                    RaiseEvent cardremoved(Me, EventArgs.Empty)
                End If
            End If
        Catch ex As Exception
            'Skip Errors
        Finally
            ' The restart sits in Finally so that polling continues after a failed tick as well as
            ' after a successful one.
            PollTimer.Start()
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Convert Service Error to Smart card
    ''' </summary>
    Private Function ReturnCardError(ByVal CardError As BookingKiosk.Communication.SmartCardError) As ISmartCardErrorsInterface
        ' The result object is supplied by ServiceWrappers.GetSmartCardError, and only the code
        ' and message are copied onto it.
        Dim SmartCardError = ServiceWrappers.GetSmartCardError()
        SmartCardError.ErrorCode = CardError.ErrorCode

        SmartCardError.ErrorMessage = CardError.ErrorMessage

        Return SmartCardError
    End Function
End Class

''' <summary>
''' Wrapper for the SmartCardInterop DLL.
''' </summary>
Public Class SmartCardWrapper
    Implements ISmartCard
    Implements IDisposable


    ''' <summary>
    ''' The SmartCardInterop object that does the actual reader work; this wrapper keeps no card
    ''' state of its own.
    ''' </summary>
    Private _SmartCard As SmartCard

    ''' <summary>
    ''' These three subscriptions are the only way the library's events reach this wrapper's
    ''' subscribers, so removing one silences the matching ISmartCard event.
    ''' </summary>
    Public Sub New(ByVal Client As SmartCard)
        _SmartCard = Client

        AddHandler _SmartCard.LoginPollResult, AddressOf LoginPollResultHandler
        AddHandler _SmartCard.CardInserted, AddressOf CardInsertedHandler
        AddHandler _SmartCard.CardRemoved, AddressOf CardRemovedHandler
    End Sub

    Public Event CardInserted As ISmartCard.CardInsertedEventHandler Implements ISmartCard.CardInserted

    ''' <summary>CardRemoved Event</summary>
    Private Event CardRemoved As ISmartCard.cardremovedEventHandler Implements ISmartCard.cardremoved

    ''' <summary>
    ''' The original sender is forwarded, so subscribers receive the SmartCard object rather than
    ''' this wrapper.
    ''' </summary>
    Private Sub CardInsertedHandler(sender As Object, e As System.EventArgs)
        RaiseEvent CardInserted(sender, e)
    End Sub

    ''' <summary>
    ''' Raises CardRemoved with Me as sender, unlike CardInserted, and is Overridable so a subclass
    ''' can intercept removals before they are raised.
    ''' </summary>
    Public Overridable Sub OnCardRemoved(ByVal e As EventArgs)
        RaiseEvent CardRemoved(Me, e)
    End Sub

    ''' <summary>
    ''' Card removal goes through OnCardRemoved so that an override sees every removal the library
    ''' reports.
    ''' </summary>
    Private Sub CardRemovedHandler(sender As Object, e As System.EventArgs)
        OnCardRemoved(e)
    End Sub

    ''' <summary>
    ''' Library errors become interface errors through ReturnCardError, so callers never see
    ''' SmartCard.SmartCardError.
    ''' </summary>
    Public Function InitializeReader() As ISmartCardErrorsInterface Implements ISmartCard.InitializeReader
        Return ReturnCardError(_SmartCard.InitializeReader())
    End Function

    Public Function IsCardPresent() As Boolean Implements ISmartCard.IsCardPresent
        Return _SmartCard.IsCardPresent()
    End Function

    Public Function ReadCard() As ISmartCardErrorsInterface Implements ISmartCard.ReadCard
        Return ReturnCardError(_SmartCard.ReadCard())
    End Function

    Public Function WriteCard() As ISmartCardErrorsInterface Implements ISmartCard.WriteCard
        Return ReturnCardError(_SmartCard.WriteCard())
    End Function

    Public ReadOnly Property CSN As String Implements ISmartCard.CSN
        Get
            Return _SmartCard.CSN
        End Get
    End Property

    Public Property Balance As String Implements ISmartCard.Balance
        Get
            Return _SmartCard.Balance
        End Get
        Set(value As String)
            _SmartCard.Balance = value
        End Set
    End Property

    Public Property LastLoadID As String Implements ISmartCard.LastLoadID
        Get
            ' The library value is converted to a String with CStr for the interface.
            Return CStr(_SmartCard.LastLoadID)
        End Get
        Set(value As String)
            ' CLng parses the string, so "15" becomes 15, while empty or non-numeric text throws
            ' InvalidCastException and the card is left unchanged.
            _SmartCard.LastLoadID = CLng(value)
        End Set
    End Property

    Public Property ResidentID As Long Implements ISmartCard.ResidentID
        Get
            Return _SmartCard.ResidentID
        End Get
        Set(value As Long)
            _SmartCard.ResidentID = value
        End Set
    End Property

    ''' <summary>
    ''' Same conversion as the BookingKiosk version, but from the SmartCardInterop error type.
    ''' </summary>
    Private Function ReturnCardError(ByVal CardError As SmartCard.SmartCardError) As ISmartCardErrorsInterface
        Dim SmartCardError = ServiceWrappers.GetSmartCardError()
        SmartCardError.ErrorCode = CardError.ErrorCode
        SmartCardError.ErrorMessage = CardError.ErrorMessage

        Return SmartCardError
    End Function

    Public ReadOnly Property IsValid() As Boolean Implements ISmartCard.IsValid
        Get
            Return _SmartCard.IsValid
        End Get
    End Property

    Public Event LoginPollResult As ISmartCard.LoginPollResultEventHandler Implements ISmartCard.LoginPollResult

    ''' <summary>
    ''' Copies ResidentID and CurrentBalance into this wrapper's own event-args type, so subscribers
    ''' depend on ISmartCard.ILoginPollResultEventArgs instead of SmartCardInterop, and passes the
    ''' library's sender through.
    ''' </summary>
    Private Sub LoginPollResultHandler(sender As Object, e As SmartCard.LoginPollResultEventArgs)
        Dim Temp = New LoginPollResultEventArgs
        Temp.ResidentID = e.ResidentID
        Temp.CurrentBalance = e.CurrentBalance

        RaiseEvent LoginPollResult(sender, Temp)
    End Sub

    Public ReadOnly Property LoginPollingEnabled As Boolean Implements ISmartCard.LoginPollingEnabled
        Get
            Return _SmartCard.LoginPollingEnabled
        End Get
    End Property

    ''' <summary>
    ''' SynchronizingObject is passed to the library unchanged; this class never inspects it.
    ''' </summary>
    Public Sub StartLoginPolling(SynchronizingObject As Object) Implements ISmartCard.StartLoginPolling
        _SmartCard.StartLoginPolling(SynchronizingObject)
    End Sub
    Public Sub StopLoginPolling() Implements ISmartCard.StopLoginPolling
        _SmartCard.StopLoginPolling()
    End Sub
    Private _Disposing As Boolean = False

    Public Sub Dispose() Implements Global.System.IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
    ''' <summary>
    ''' The SmartCard object is disposed whether disposing is True or False.
    ''' </summary>
    Protected Sub Dispose(ByVal disposing As Boolean)
        If disposing Then

        End If

        _SmartCard.Dispose()
    End Sub

    ''' <summary>
    ''' A slim class to contain login poll results.
    ''' </summary>
    Public Class LoginPollResultEventArgs
        Implements ISmartCard.ILoginPollResultEventArgs
        ''' <summary>
        ''' Holds the resident ID as a string, in whatever format the poll result supplied.
        ''' </summary>
        Private _ResidentID As String
        ''' <summary>
        ''' The balance from the poll result, stored as an Integer.
        ''' </summary>
        Private _Balance As Integer
        Property ResidentID As String Implements ISmartCard.ILoginPollResultEventArgs.ResidentID
            Get
                Return _ResidentID
            End Get
            Set(value As String)
                _ResidentID = value
            End Set
        End Property

        Property CurrentBalance As Integer Implements ISmartCard.ILoginPollResultEventArgs.CurrentBalance
            Get
                Return _Balance
            End Get
            Set(value As Integer)
                _Balance = value
            End Set
        End Property
    End Class
End Class

''' <summary>
''' Lets an error from either library be returned through ISmartCardErrorsInterface; both
''' constructors end up holding a SmartCard.SmartCardError.
''' </summary>
Public Class SmartCardErrorWrapper
    Implements ISmartCardErrorsInterface

    Private _SmartCardError As SmartCard.SmartCardError

    Public Sub New(ByVal Client As SmartCard.SmartCardError)
        _SmartCardError = Client
    End Sub

    ''' <summary>
    ''' The code and message are copied into a new SmartCard.SmartCardError at construction, so
    ''' later changes to Client are not seen through this wrapper.
    ''' </summary>
    Public Sub New(ByVal Client As BookingKiosk.Communication.SmartCardError)
        _SmartCardError = New SmartCard.SmartCardError
        _SmartCardError.ErrorCode = Client.ErrorCode
        _SmartCardError.ErrorMessage = Client.ErrorMessage
    End Sub

    Public Property ErrorCode As ISmartCardErrorsInterface.SmartCardErrorEnum Implements ISmartCardErrorsInterface.ErrorCode
        Get
            Return _SmartCardError.ErrorCode
        End Get
        Set(value As ISmartCardErrorsInterface.SmartCardErrorEnum)
            _SmartCardError.ErrorCode = value
        End Set
    End Property

    Public Property ErrorMessage As String Implements ISmartCardErrorsInterface.ErrorMessage
        Get
            Return _SmartCardError.ErrorMessage
        End Get
        Set(value As String)
            _SmartCardError.ErrorMessage = value
        End Set
    End Property
End Class
