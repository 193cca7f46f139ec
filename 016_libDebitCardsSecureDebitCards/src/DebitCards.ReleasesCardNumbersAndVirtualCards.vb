' Client-side SOAP calls for debit card work: inquiries by card number or encrypted swipe data, an
' ACH lookup over a date range, loading and last-four-digit queries over arrays of debit release
' loader records, physical and virtual card pairs, virtual card balances, and saving a virtual
' card. The operations share one pattern: a synchronous method packs its arguments in declared
' order into an object array and hands it, with the operation name, to the inherited Invoke, then
' casts element zero of the reply. A Begin/End pair does the same through BeginInvoke and
' EndInvoke, and an Async pair uses InvokeAsync with a completion delegate cached in an instance
' field, which raises a typed Completed event. The operation name string ties these paths
' together, so it must keep matching the method that carries the SOAP attribute.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class DebitCards
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Finishes a call started by the matching Begin method on this same client instance. EndInvoke
    ''' blocks until the reply has arrived, and it rethrows any transport error or SOAP fault, so
    ''' exception handling belongs around this call rather than around the Begin call.
    ''' </summary>
    Public Overloads Function EndDebitCardInquiry3(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' If the reply holds no value, results(0) is Nothing and CType returns Nothing instead of
        ' throwing, so callers must check the clWSDebitRelease for Nothing before reading it.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Forwards with a Nothing userState. The Completed event then reports UserState as Nothing, so
    ''' a caller that starts several inquiries at once cannot tell the replies apart from the event
    ''' alone.
    ''' </summary>
    Public Overloads Sub DebitCardInquiry3Async(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal SiteCode As String)
        Me.DebitCardInquiry3Async(DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, SiteCode, Nothing)
    End Sub
    
    ''' <summary>
    ''' The userState travels with the call unchanged, comes back in the Completed event args, and
    ''' identifies this call to CancelAsync.
    ''' </summary>
    Public Overloads Sub DebitCardInquiry3Async(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal SiteCode As String, ByVal userState As Object)
        ' The completion delegate is built on first use and kept in the instance field, so later
        ' calls reuse one delegate instead of creating a new one each time.
        If (Me.DebitCardInquiry3OperationCompleted Is Nothing) Then
            Me.DebitCardInquiry3OperationCompleted = AddressOf Me.OnDebitCardInquiry3OperationCompleted
        End If
        ' InvokeAsync serializes this array against the parameters of the method whose name is
        ' given, sends the request in the background, and later calls the cached delegate with an
        ' InvokeCompletedEventArgs. Element order must follow that method's parameter list, or
        ' values end up in the wrong SOAP elements.
        Me.InvokeAsync("DebitCardInquiry3", New Object() {DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, SiteCode}, Me.DebitCardInquiry3OperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Receives the end of a DebitCardInquiry3Async call. Event-based calls post this callback
    ''' through the synchronization context captured when the call started, so in a UI application
    ''' the event handlers run on the thread that started the call.
    ''' </summary>
    Private Sub OnDebitCardInquiry3OperationCompleted(ByVal arg As Object)
        ' DebitCardInquiry3CompletedEvent is the hidden backing field that Visual Basic creates
        ' for the DebitCardInquiry3Completed event. It is Nothing while no handler is attached,
        ' and in that case the reply, including any error, is dropped without notice.
        If (Not (Me.DebitCardInquiry3CompletedEvent) Is Nothing) Then
            ' InvokeAsync hands its callback an InvokeCompletedEventArgs, which is why a direct
            ' cast is used here.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Handlers should check Error and Cancelled before using the result, because after a
            ' failure or a cancellation there is no usable return value in Results.
            RaiseEvent DebitCardInquiry3Completed(Me, New DebitCardInquiry3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Document/literal wrapped binding: the arguments become child elements of a wrapper element
    ''' named after the operation in the service namespace, and the first attribute argument is sent
    ''' as the SOAPAction header. The Begin, End and Async variants carry no attribute; they pass
    ''' the name DebitCardInquiry4 to the base class, which finds this method's metadata by that
    ''' name.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.alvoza.com/SecureService/DebitCards/DebitCardInquiry4", RequestNamespace:="https://secure.alvoza.com/SecureService/DebitCards", ResponseNamespace:="https://secure.alvoza.com/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DebitCardInquiry4(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal CreditCardCode As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As clWSDebitRelease
        ' Unlike the parameter list used by DebitCardInquiry3Async, this one adds DebitCode,
        ' CreditCardCode and a TokenCredentials object and has no SiteCode. The three byte arrays
        ' are written as base64 text because of their base64Binary element attributes. The call
        ' blocks until the reply arrives or the client Timeout elapses; a SOAP fault surfaces as a
        ' SoapException.
        Dim results() As Object = Me.Invoke("DebitCardInquiry4", New Object() {DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, DebitCode, CreditCardCode, TokenCredentials})
        ' Element zero of the Invoke result is the operation's return value. Any out values would
        ' follow it, and this operation declares none.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Starts the same request without blocking and returns an IAsyncResult. The callback, if one
    ''' is given, may run on a background thread rather than the caller's, and it has to call
    ''' EndDebitCardInquiry4 with that IAsyncResult to get the clWSDebitRelease or the exception.
    ''' </summary>
    Public Function BeginDebitCardInquiry4(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal CreditCardCode As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Both this array and the synchronous call are serialized against the DebitCardInquiry4
        ' parameters, so the two must keep the same order and contents.
        Return Me.BeginInvoke("DebitCardInquiry4", New Object() {DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, DebitCode, CreditCardCode, TokenCredentials}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Pairs only with BeginDebitCardInquiry4. An IAsyncResult from another operation's Begin call
    ''' would give a result of a different type, and the cast would fail.
    ''' </summary>
    Public Function EndDebitCardInquiry4(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Shorthand that passes Nothing as the userState, so the Completed event cannot tell which of
    ''' several overlapping inquiries it reports.
    ''' </summary>
    Public Overloads Sub DebitCardInquiry4Async(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal CreditCardCode As String, ByVal TokenCredentials As AccessTokenAnswerComponents)
        Me.DebitCardInquiry4Async(DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, DebitCode, CreditCardCode, TokenCredentials, Nothing)
    End Sub
    
    Public Overloads Sub DebitCardInquiry4Async(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal CreditCardCode As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal userState As Object)
        ' The delegate is created only once per client instance; after that every
        ' DebitCardInquiry4Async call shares it.
        If (Me.DebitCardInquiry4OperationCompleted Is Nothing) Then
            Me.DebitCardInquiry4OperationCompleted = AddressOf Me.OnDebitCardInquiry4OperationCompleted
        End If
        ' The Async overload uses the same thirteen values in the same order as the synchronous
        ' DebitCardInquiry4, including the TokenCredentials object at the end.
        Me.InvokeAsync("DebitCardInquiry4", New Object() {DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, DebitCode, CreditCardCode, TokenCredentials}, Me.DebitCardInquiry4OperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Callback for DebitCardInquiry4Async. It turns the generic completion data into the typed
    ''' DebitCardInquiry4CompletedEventArgs.
    ''' </summary>
    Private Sub OnDebitCardInquiry4OperationCompleted(ByVal arg As Object)
        ' This checks whether any handler is subscribed to DebitCardInquiry4Completed. With no
        ' subscriber, nothing is raised and the completed call leaves no trace.
        If (Not (Me.DebitCardInquiry4CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The sender passed to handlers is this client, so one handler can serve several
            ' client instances and tell them apart by sender.
            RaiseEvent DebitCardInquiry4Completed(Me, New DebitCardInquiry4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The ACH lookup returns a plain String rather than a typed object, so any structure inside it
    ''' must be parsed by the caller. DateFrom and DateTo are sent as XML dateTime values. The proxy
    ''' does not check that DateFrom comes before DateTo, so an inverted range is sent as given.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.alvoza.com/SecureService/DebitCards/LookupTransysaACH", RequestNamespace:="https://secure.alvoza.com/SecureService/DebitCards", ResponseNamespace:="https://secure.alvoza.com/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function LookupTransysaACH(ByVal DebitLibrary As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal SiteCode As String, ByVal DateFrom As Date, ByVal DateTo As Date) As String
        ' No card number is sent here; the request carries the library number, token, ANI, agent,
        ' client and site values plus the two dates, in that order.
        Dim results() As Object = Me.Invoke("LookupTransysaACH", New Object() {DebitLibrary, SecurityToken1, ANI, AgentNumber, ClientID, SiteCode, DateFrom, DateTo})
        ' A Nothing result stays Nothing after the cast, and callers must tell it apart from an
        ' empty string.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Non-blocking start of the ACH lookup; the matching EndLookupTransysaACH gives back the
    ''' String or rethrows the failure.
    ''' </summary>
    Public Function BeginLookupTransysaACH(ByVal DebitLibrary As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal SiteCode As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("LookupTransysaACH", New Object() {DebitLibrary, SecurityToken1, ANI, AgentNumber, ClientID, SiteCode, DateFrom, DateTo}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Converts element zero to String. Calling this before the operation has finished blocks the
    ''' thread until it does.
    ''' </summary>
    Public Function EndLookupTransysaACH(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Passes a Nothing userState through to the full overload.
    ''' </summary>
    Public Overloads Sub LookupTransysaACHAsync(ByVal DebitLibrary As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal SiteCode As String, ByVal DateFrom As Date, ByVal DateTo As Date)
        Me.LookupTransysaACHAsync(DebitLibrary, SecurityToken1, ANI, AgentNumber, ClientID, SiteCode, DateFrom, DateTo, Nothing)
    End Sub
    
    Public Overloads Sub LookupTransysaACHAsync(ByVal DebitLibrary As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal SiteCode As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal userState As Object)
        ' The first call stores the delegate in LookupTransysaACHOperationCompleted; later calls
        ' find it already set.
        If (Me.LookupTransysaACHOperationCompleted Is Nothing) Then
            Me.LookupTransysaACHOperationCompleted = AddressOf Me.OnLookupTransysaACHOperationCompleted
        End If
        ' The array order matches LookupTransysaACH exactly; swapping DateFrom and DateTo here
        ' would silently invert the range sent to the service.
        Me.InvokeAsync("LookupTransysaACH", New Object() {DebitLibrary, SecurityToken1, ANI, AgentNumber, ClientID, SiteCode, DateFrom, DateTo}, Me.LookupTransysaACHOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Runs when the background ACH lookup finishes and forwards the outcome to
    ''' LookupTransysaACHCompleted subscribers.
    ''' </summary>
    Private Sub OnLookupTransysaACHOperationCompleted(ByVal arg As Object)
        ' Without a subscriber to LookupTransysaACHCompleted, the lookup result and any error are
        ' discarded.
        If (Not (Me.LookupTransysaACHCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed event args carry the same Results, Error, Cancelled and UserState values
            ' that InvokeAsync produced.
            RaiseEvent LookupTransysaACHCompleted(Me, New LookupTransysaACHCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends a whole array of clWSDebitReleaseLoader records in a single request. Every element is
    ''' serialized into one message body, so a large array makes one large request that has to
    ''' finish within the client Timeout.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.alvoza.com/SecureService/DebitCards/LoadOldDebitReleases", RequestNamespace:="https://secure.alvoza.com/SecureService/DebitCards", ResponseNamespace:="https://secure.alvoza.com/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function LoadOldDebitReleases(ByVal SiteCode As String, ByVal DebitReleaseLoader() As clWSDebitReleaseLoader, ByVal SecurityToken1 As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As Boolean
        ' Argument order is SiteCode, the loader array, SecurityToken1 and TokenCredentials, the
        ' same order as the declared parameters.
        Dim results() As Object = Me.Invoke("LoadOldDebitReleases", New Object() {SiteCode, DebitReleaseLoader, SecurityToken1, TokenCredentials})
        ' If results(0) were Nothing, converting it to Boolean would give False rather than an
        ' error.
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Asynchronous start of the bulk load. Because the array is serialized when the request is
    ''' sent, the caller should not change its contents until the call is done.
    ''' </summary>
    Public Function BeginLoadOldDebitReleases(ByVal SiteCode As String, ByVal DebitReleaseLoader() As clWSDebitReleaseLoader, ByVal SecurityToken1 As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("LoadOldDebitReleases", New Object() {SiteCode, DebitReleaseLoader, SecurityToken1, TokenCredentials}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the Boolean outcome of the load, or throws the error that ended the request.
    ''' </summary>
    Public Function EndLoadOldDebitReleases(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Forwards with no userState, leaving UserState Nothing in the Completed event.
    ''' </summary>
    Public Overloads Sub LoadOldDebitReleasesAsync(ByVal SiteCode As String, ByVal DebitReleaseLoader() As clWSDebitReleaseLoader, ByVal SecurityToken1 As String, ByVal TokenCredentials As AccessTokenAnswerComponents)
        Me.LoadOldDebitReleasesAsync(SiteCode, DebitReleaseLoader, SecurityToken1, TokenCredentials, Nothing)
    End Sub
    
    Public Overloads Sub LoadOldDebitReleasesAsync(ByVal SiteCode As String, ByVal DebitReleaseLoader() As clWSDebitReleaseLoader, ByVal SecurityToken1 As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal userState As Object)
        ' Lazily binds OnLoadOldDebitReleasesOperationCompleted once per client and reuses it
        ' afterwards.
        If (Me.LoadOldDebitReleasesOperationCompleted Is Nothing) Then
            Me.LoadOldDebitReleasesOperationCompleted = AddressOf Me.OnLoadOldDebitReleasesOperationCompleted
        End If
        ' Uses the same four arguments in the same order as the synchronous LoadOldDebitReleases.
        Me.InvokeAsync("LoadOldDebitReleases", New Object() {SiteCode, DebitReleaseLoader, SecurityToken1, TokenCredentials}, Me.LoadOldDebitReleasesOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Completion callback for the bulk load, raised through LoadOldDebitReleasesCompleted.
    ''' </summary>
    Private Sub OnLoadOldDebitReleasesOperationCompleted(ByVal arg As Object)
        ' When nothing has subscribed to LoadOldDebitReleasesCompleted, the load's outcome is not
        ' reported anywhere.
        If (Not (Me.LoadOldDebitReleasesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Handlers get the Boolean outcome only when Error is Nothing and Cancelled is False.
            RaiseEvent LoadOldDebitReleasesCompleted(Me, New LoadOldDebitReleasesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends an array of loader records and gets an array of the same type back. The reply is a
    ''' newly deserialized array, and the caller's input array is not updated in place, so callers
    ''' must use the returned value.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.alvoza.com/SecureService/DebitCards/GetLast4DigitCardNumbers", RequestNamespace:="https://secure.alvoza.com/SecureService/DebitCards", ResponseNamespace:="https://secure.alvoza.com/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetLast4DigitCardNumbers(ByVal SiteCode As String, ByVal DebitReleaseLoads() As clWSDebitReleaseLoader, ByVal SecurityToken1 As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As clWSDebitReleaseLoader()
        ' The ByVal input array is only read for serialization; the answer comes solely from
        ' element zero of the result.
        Dim results() As Object = Me.Invoke("GetLast4DigitCardNumbers", New Object() {SiteCode, DebitReleaseLoads, SecurityToken1, TokenCredentials})
        ' If results(0) is Nothing, the array cast gives Nothing rather than throwing, so check
        ' before iterating.
        Return CType(results(0),clWSDebitReleaseLoader())
    End Function
    
    ''' <summary>
    ''' Begins the last-four-digit query in the background; the result is collected with
    ''' EndGetLast4DigitCardNumbers.
    ''' </summary>
    Public Function BeginGetLast4DigitCardNumbers(ByVal SiteCode As String, ByVal DebitReleaseLoads() As clWSDebitReleaseLoader, ByVal SecurityToken1 As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetLast4DigitCardNumbers", New Object() {SiteCode, DebitReleaseLoads, SecurityToken1, TokenCredentials}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Blocks until the reply is ready, then returns the deserialized clWSDebitReleaseLoader array.
    ''' </summary>
    Public Function EndGetLast4DigitCardNumbers(ByVal asyncResult As System.IAsyncResult) As clWSDebitReleaseLoader()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitReleaseLoader())
    End Function
    
    ''' <summary>
    ''' Delegates to the full overload with userState set to Nothing.
    ''' </summary>
    Public Overloads Sub GetLast4DigitCardNumbersAsync(ByVal SiteCode As String, ByVal DebitReleaseLoads() As clWSDebitReleaseLoader, ByVal SecurityToken1 As String, ByVal TokenCredentials As AccessTokenAnswerComponents)
        Me.GetLast4DigitCardNumbersAsync(SiteCode, DebitReleaseLoads, SecurityToken1, TokenCredentials, Nothing)
    End Sub
    
    Public Overloads Sub GetLast4DigitCardNumbersAsync(ByVal SiteCode As String, ByVal DebitReleaseLoads() As clWSDebitReleaseLoader, ByVal SecurityToken1 As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal userState As Object)
        ' The completion delegate is cached on first use, so repeated async calls do not rebind
        ' it.
        If (Me.GetLast4DigitCardNumbersOperationCompleted Is Nothing) Then
            Me.GetLast4DigitCardNumbersOperationCompleted = AddressOf Me.OnGetLast4DigitCardNumbersOperationCompleted
        End If
        ' Same four values and order as the synchronous GetLast4DigitCardNumbers.
        Me.InvokeAsync("GetLast4DigitCardNumbers", New Object() {SiteCode, DebitReleaseLoads, SecurityToken1, TokenCredentials}, Me.GetLast4DigitCardNumbersOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Completion handler for the last-four-digit query; it turns the base class callback into the
    ''' typed event.
    ''' </summary>
    Private Sub OnGetLast4DigitCardNumbersOperationCompleted(ByVal arg As Object)
        ' No subscribers means the returned array is never delivered.
        If (Not (Me.GetLast4DigitCardNumbersCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The returned loader array reaches handlers through the event args built from
            ' invokeArgs.Results.
            RaiseEvent GetLast4DigitCardNumbersCompleted(Me, New GetLast4DigitCardNumbersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The SOAPAction string is split across two source lines with the &amp; operator. The joined
    ''' value ends in GetLast4DigitCardNumbersWithinRange and must stay identical to the action the
    ''' service expects.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.alvoza.com/SecureService/DebitCards/GetLast4DigitCardNumbersWithinR"& _ 
        "ange", RequestNamespace:="https://secure.alvoza.com/SecureService/DebitCards", ResponseNamespace:="https://secure.alvoza.com/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetLast4DigitCardNumbersWithinRange(ByVal SiteCode As String, ByVal DebitReleaseLoads() As clWSDebitReleaseLoader, ByVal BeginCCNum As String, ByVal EndCCNum As String, ByVal SecurityToken1 As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As clWSDebitReleaseLoader()
        ' BeginCCNum and EndCCNum are sent as strings, placed between the loader array and the
        ' token. The proxy makes no numeric or ordering check on them.
        Dim results() As Object = Me.Invoke("GetLast4DigitCardNumbersWithinRange", New Object() {SiteCode, DebitReleaseLoads, BeginCCNum, EndCCNum, SecurityToken1, TokenCredentials})
        ' The reply is cast to a clWSDebitReleaseLoader array just as in GetLast4DigitCardNumbers,
        ' and it may be Nothing.
        Return CType(results(0),clWSDebitReleaseLoader())
    End Function
    
    ''' <summary>
    ''' Non-blocking form of the range query; its argument array must match the six synchronous
    ''' parameters in order.
    ''' </summary>
    Public Function BeginGetLast4DigitCardNumbersWithinRange(ByVal SiteCode As String, ByVal DebitReleaseLoads() As clWSDebitReleaseLoader, ByVal BeginCCNum As String, ByVal EndCCNum As String, ByVal SecurityToken1 As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetLast4DigitCardNumbersWithinRange", New Object() {SiteCode, DebitReleaseLoads, BeginCCNum, EndCCNum, SecurityToken1, TokenCredentials}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Completes the range query and rethrows any fault raised during it.
    ''' </summary>
    Public Function EndGetLast4DigitCardNumbersWithinRange(ByVal asyncResult As System.IAsyncResult) As clWSDebitReleaseLoader()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitReleaseLoader())
    End Function
    
    ''' <summary>
    ''' Convenience overload with no userState.
    ''' </summary>
    Public Overloads Sub GetLast4DigitCardNumbersWithinRangeAsync(ByVal SiteCode As String, ByVal DebitReleaseLoads() As clWSDebitReleaseLoader, ByVal BeginCCNum As String, ByVal EndCCNum As String, ByVal SecurityToken1 As String, ByVal TokenCredentials As AccessTokenAnswerComponents)
        Me.GetLast4DigitCardNumbersWithinRangeAsync(SiteCode, DebitReleaseLoads, BeginCCNum, EndCCNum, SecurityToken1, TokenCredentials, Nothing)
    End Sub
    
    Public Overloads Sub GetLast4DigitCardNumbersWithinRangeAsync(ByVal SiteCode As String, ByVal DebitReleaseLoads() As clWSDebitReleaseLoader, ByVal BeginCCNum As String, ByVal EndCCNum As String, ByVal SecurityToken1 As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal userState As Object)
        ' Binds OnGetLast4DigitCardNumbersWithinRangeOperationCompleted once and keeps it for
        ' later calls.
        If (Me.GetLast4DigitCardNumbersWithinRangeOperationCompleted Is Nothing) Then
            Me.GetLast4DigitCardNumbersWithinRangeOperationCompleted = AddressOf Me.OnGetLast4DigitCardNumbersWithinRangeOperationCompleted
        End If
        ' Swapping BeginCCNum and EndCCNum in this array would send the range reversed without any
        ' error from the proxy.
        Me.InvokeAsync("GetLast4DigitCardNumbersWithinRange", New Object() {SiteCode, DebitReleaseLoads, BeginCCNum, EndCCNum, SecurityToken1, TokenCredentials}, Me.GetLast4DigitCardNumbersWithinRangeOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Receives the end of the range query started through
    ''' GetLast4DigitCardNumbersWithinRangeAsync.
    ''' </summary>
    Private Sub OnGetLast4DigitCardNumbersWithinRangeOperationCompleted(ByVal arg As Object)
        ' Raises the event only when at least one handler is attached.
        If (Not (Me.GetLast4DigitCardNumbersWithinRangeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The handler should read the result only after checking Error and Cancelled on the
            ' event args.
            RaiseEvent GetLast4DigitCardNumbersWithinRangeCompleted(Me, New GetLast4DigitCardNumbersWithinRangeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes an array of Guids plus separate ANI and agent number values for the physical side and
    ''' the virtual side; IncludeBalances is passed through as a flag. Keeping the physical and
    ''' virtual values in their own positions matters, because they are all Strings and a swap would
    ''' still compile.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.alvoza.com/SecureService/DebitCards/GetPhysicalVirtualPairs", RequestNamespace:="https://secure.alvoza.com/SecureService/DebitCards", ResponseNamespace:="https://secure.alvoza.com/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetPhysicalVirtualPairs(ByVal SecurityToken1 As String, ByVal Guids() As System.Guid, ByVal ClientID As String, ByVal PhysicalANI As String, ByVal PhysicalAgentNumber As String, ByVal VirtualANI As String, ByVal VirtualAgentNumber As String, ByVal IncludeBalances As Boolean, ByVal TokenCredentials As AccessTokenAnswerComponents) As PhysicalVirtualPair()
        ' Nine values in declared order, starting with SecurityToken1 and ending with
        ' TokenCredentials.
        Dim results() As Object = Me.Invoke("GetPhysicalVirtualPairs", New Object() {SecurityToken1, Guids, ClientID, PhysicalANI, PhysicalAgentNumber, VirtualANI, VirtualAgentNumber, IncludeBalances, TokenCredentials})
        ' The answer is a PhysicalVirtualPair array, or Nothing if no value came back.
        Return CType(results(0),PhysicalVirtualPair())
    End Function
    
    ''' <summary>
    ''' Starts the pair lookup without blocking; EndGetPhysicalVirtualPairs returns the array.
    ''' </summary>
    Public Function BeginGetPhysicalVirtualPairs(ByVal SecurityToken1 As String, ByVal Guids() As System.Guid, ByVal ClientID As String, ByVal PhysicalANI As String, ByVal PhysicalAgentNumber As String, ByVal VirtualANI As String, ByVal VirtualAgentNumber As String, ByVal IncludeBalances As Boolean, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetPhysicalVirtualPairs", New Object() {SecurityToken1, Guids, ClientID, PhysicalANI, PhysicalAgentNumber, VirtualANI, VirtualAgentNumber, IncludeBalances, TokenCredentials}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Waits for the pair lookup if it is still running, then casts its return value.
    ''' </summary>
    Public Function EndGetPhysicalVirtualPairs(ByVal asyncResult As System.IAsyncResult) As PhysicalVirtualPair()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),PhysicalVirtualPair())
    End Function
    
    ''' <summary>
    ''' Shorthand for the full async overload with a Nothing userState.
    ''' </summary>
    Public Overloads Sub GetPhysicalVirtualPairsAsync(ByVal SecurityToken1 As String, ByVal Guids() As System.Guid, ByVal ClientID As String, ByVal PhysicalANI As String, ByVal PhysicalAgentNumber As String, ByVal VirtualANI As String, ByVal VirtualAgentNumber As String, ByVal IncludeBalances As Boolean, ByVal TokenCredentials As AccessTokenAnswerComponents)
        Me.GetPhysicalVirtualPairsAsync(SecurityToken1, Guids, ClientID, PhysicalANI, PhysicalAgentNumber, VirtualANI, VirtualAgentNumber, IncludeBalances, TokenCredentials, Nothing)
    End Sub
    
    Public Overloads Sub GetPhysicalVirtualPairsAsync(ByVal SecurityToken1 As String, ByVal Guids() As System.Guid, ByVal ClientID As String, ByVal PhysicalANI As String, ByVal PhysicalAgentNumber As String, ByVal VirtualANI As String, ByVal VirtualAgentNumber As String, ByVal IncludeBalances As Boolean, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal userState As Object)
        ' One delegate per client instance, created the first time an async pair lookup is made.
        If (Me.GetPhysicalVirtualPairsOperationCompleted Is Nothing) Then
            Me.GetPhysicalVirtualPairsOperationCompleted = AddressOf Me.OnGetPhysicalVirtualPairsOperationCompleted
        End If
        ' The argument order matches GetPhysicalVirtualPairs, with IncludeBalances just before
        ' TokenCredentials.
        Me.InvokeAsync("GetPhysicalVirtualPairs", New Object() {SecurityToken1, Guids, ClientID, PhysicalANI, PhysicalAgentNumber, VirtualANI, VirtualAgentNumber, IncludeBalances, TokenCredentials}, Me.GetPhysicalVirtualPairsOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Callback that reports a finished pair lookup through GetPhysicalVirtualPairsCompleted.
    ''' </summary>
    Private Sub OnGetPhysicalVirtualPairsOperationCompleted(ByVal arg As Object)
        ' If no handler is attached, the pairs returned by the service are dropped.
        If (Not (Me.GetPhysicalVirtualPairsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The event args wrap the raw completion data so handlers can read a typed result
            ' after checking Error.
            RaiseEvent GetPhysicalVirtualPairsCompleted(Me, New GetPhysicalVirtualPairsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The first parameter is named SecurityToken, not SecurityToken1 as elsewhere. In wrapped
    ''' literal style the parameter name becomes the XML element name, so renaming it would change
    ''' the request the service receives. ResidentGuid is a value type and is always sent.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.alvoza.com/SecureService/DebitCards/GetVirtualCardBalance", RequestNamespace:="https://secure.alvoza.com/SecureService/DebitCards", ResponseNamespace:="https://secure.alvoza.com/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetVirtualCardBalance(ByVal SecurityToken As String, ByVal ResidentGuid As System.Guid, ByVal VirtualANI As String, ByVal VirtualAgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As GetVirtualCardBalanceResponse
        ' Six values in declared order: token, ResidentGuid, virtual ANI and agent number, client
        ' ID, then TokenCredentials.
        Dim results() As Object = Me.Invoke("GetVirtualCardBalance", New Object() {SecurityToken, ResidentGuid, VirtualANI, VirtualAgentNumber, ClientID, TokenCredentials})
        ' Returns a GetVirtualCardBalanceResponse object rather than a bare number, and it may be
        ' Nothing if the reply carries no value.
        Return CType(results(0),GetVirtualCardBalanceResponse)
    End Function
    
    ''' <summary>
    ''' Background start of the balance request; finish it with EndGetVirtualCardBalance.
    ''' </summary>
    Public Function BeginGetVirtualCardBalance(ByVal SecurityToken As String, ByVal ResidentGuid As System.Guid, ByVal VirtualANI As String, ByVal VirtualAgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetVirtualCardBalance", New Object() {SecurityToken, ResidentGuid, VirtualANI, VirtualAgentNumber, ClientID, TokenCredentials}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the balance response or throws the failure recorded for this IAsyncResult.
    ''' </summary>
    Public Function EndGetVirtualCardBalance(ByVal asyncResult As System.IAsyncResult) As GetVirtualCardBalanceResponse
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),GetVirtualCardBalanceResponse)
    End Function
    
    ''' <summary>
    ''' Passes Nothing as the userState to the full overload.
    ''' </summary>
    Public Overloads Sub GetVirtualCardBalanceAsync(ByVal SecurityToken As String, ByVal ResidentGuid As System.Guid, ByVal VirtualANI As String, ByVal VirtualAgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents)
        Me.GetVirtualCardBalanceAsync(SecurityToken, ResidentGuid, VirtualANI, VirtualAgentNumber, ClientID, TokenCredentials, Nothing)
    End Sub
    
    Public Overloads Sub GetVirtualCardBalanceAsync(ByVal SecurityToken As String, ByVal ResidentGuid As System.Guid, ByVal VirtualANI As String, ByVal VirtualAgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal userState As Object)
        ' Caches OnGetVirtualCardBalanceOperationCompleted the first time an async balance request
        ' is made.
        If (Me.GetVirtualCardBalanceOperationCompleted Is Nothing) Then
            Me.GetVirtualCardBalanceOperationCompleted = AddressOf Me.OnGetVirtualCardBalanceOperationCompleted
        End If
        ' Uses the same argument order as GetVirtualCardBalance, so the SecurityToken element
        ' stays first.
        Me.InvokeAsync("GetVirtualCardBalance", New Object() {SecurityToken, ResidentGuid, VirtualANI, VirtualAgentNumber, ClientID, TokenCredentials}, Me.GetVirtualCardBalanceOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Completion callback that raises GetVirtualCardBalanceCompleted.
    ''' </summary>
    Private Sub OnGetVirtualCardBalanceOperationCompleted(ByVal arg As Object)
        ' With no subscribed handler, the balance response is discarded.
        If (Not (Me.GetVirtualCardBalanceCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Handlers receive this client as the sender, along with the original userState for
            ' matching replies to requests.
            RaiseEvent GetVirtualCardBalanceCompleted(Me, New GetVirtualCardBalanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends only three Strings and no TokenCredentials object; the Boolean reply is the service's
    ''' answer to the save.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.alvoza.com/SecureService/DebitCards/SaveVirtualCard", RequestNamespace:="https://secure.alvoza.com/SecureService/DebitCards", ResponseNamespace:="https://secure.alvoza.com/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SaveVirtualCard(ByVal SecurityToken1 As String, ByVal CardNumber As String, ByVal SiteCode As String) As Boolean
        ' The order is SecurityToken1, CardNumber, SiteCode, the same as the declared parameters.
        Dim results() As Object = Me.Invoke("SaveVirtualCard", New Object() {SecurityToken1, CardNumber, SiteCode})
        ' A Nothing result would convert to False, the same value as an explicit false reply.
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Starts the save without blocking; the callback or a later EndSaveVirtualCard call collects
    ''' the outcome.
    ''' </summary>
    Public Function BeginSaveVirtualCard(ByVal SecurityToken1 As String, ByVal CardNumber As String, ByVal SiteCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SaveVirtualCard", New Object() {SecurityToken1, CardNumber, SiteCode}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Gets the Boolean result of the save, rethrowing any error from the request.
    ''' </summary>
    Public Function EndSaveVirtualCard(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Forwards to the full overload with no userState.
    ''' </summary>
    Public Overloads Sub SaveVirtualCardAsync(ByVal SecurityToken1 As String, ByVal CardNumber As String, ByVal SiteCode As String)
        Me.SaveVirtualCardAsync(SecurityToken1, CardNumber, SiteCode, Nothing)
    End Sub
    
    Public Overloads Sub SaveVirtualCardAsync(ByVal SecurityToken1 As String, ByVal CardNumber As String, ByVal SiteCode As String, ByVal userState As Object)
        ' The delegate field is filled once and reused by every later SaveVirtualCardAsync call on
        ' this instance.
        If (Me.SaveVirtualCardOperationCompleted Is Nothing) Then
            Me.SaveVirtualCardOperationCompleted = AddressOf Me.OnSaveVirtualCardOperationCompleted
        End If
        ' InvokeAsync later calls the cached SaveVirtualCardOperationCompleted delegate and hands
        ' back the same userState.
        Me.InvokeAsync("SaveVirtualCard", New Object() {SecurityToken1, CardNumber, SiteCode}, Me.SaveVirtualCardOperationCompleted, userState)
    End Sub
    
End Class
