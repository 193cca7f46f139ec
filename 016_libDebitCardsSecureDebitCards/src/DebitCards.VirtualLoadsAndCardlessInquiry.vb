' Client-side SOAP proxy for a debit-card web service's virtual load and cardless inquiry
' operations, built on the framework's SoapHttpClientProtocol. Operations are offered in three
' styles: a blocking call, a Begin/End pair, and event-based Async overloads. All three styles
' hand an object array to the base class under the operation's name. The base class finds the SOAP
' metadata attached to the blocking method of that name and serializes the array positionally
' against that method's parameters. Async overloads lazily store one completion delegate per
' operation in a field of the class, and that delegate converts the framework's completion
' arguments into the operation's own event.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class DebitCards
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Blocking virtual cardless load. With Wrapped style and Literal use, the request becomes one
    ''' element named after the operation, with one child per parameter named exactly as the
    ''' parameter. Renaming a parameter here therefore changes the XML sent to the service.
    ''' LoadAmount is a String, so no numeric formatting happens on this side, and the caller's text
    ''' is sent as given.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://ws.cardservice.example/SecureService/DebitCards/VirtualCardlessDebitLoad", RequestNamespace:="https://ws.cardservice.example/SecureService/DebitCards", ResponseNamespace:="https://ws.cardservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function VirtualCardlessDebitLoad(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String) As clWSDebitRelease
        ' Invoke blocks until the reply arrives. It raises a SoapException when the server returns
        ' a fault, and lets transport errors through as exceptions, so callers of this method must
        ' catch them.
        Dim results() As Object = Me.Invoke("VirtualCardlessDebitLoad", New Object() {DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1})
        ' results(0) holds the deserialized return element. If the reply carries no value, CType
        ' of Nothing yields Nothing, so callers should be ready for a null release object.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Starts the same request without blocking. The string name must match the blocking method so
    ''' the base class reuses its SOAP metadata. asyncState comes back through
    ''' IAsyncResult.AsyncState, and callback runs when the reply or a failure arrives.
    ''' </summary>
    Public Function BeginVirtualCardlessDebitLoad(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("VirtualCardlessDebitLoad", New Object() {DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Must receive the IAsyncResult returned by BeginVirtualCardlessDebitLoad on this same proxy
    ''' instance.
    ''' </summary>
    Public Function EndVirtualCardlessDebitLoad(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        ' EndInvoke waits if the call has not finished yet, and rethrows any fault or transport
        ' error captured during the asynchronous request.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Shorthand for the event-based call with no user state, delegating to the overload below.
    ''' </summary>
    Public Overloads Sub VirtualCardlessDebitLoadAsync(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String)
        Me.VirtualCardlessDebitLoadAsync(DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Event-based variant: the call returns at once, and the outcome is reported through the
    ''' VirtualCardlessDebitLoadCompleted event rather than a return value.
    ''' </summary>
    Public Overloads Sub VirtualCardlessDebitLoadAsync(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal userState As Object)
        ' The completion delegate is created on first use and kept in a field, so later calls
        ' reuse the same delegate instead of allocating a new one.
        If (Me.VirtualCardlessDebitLoadOperationCompleted Is Nothing) Then
            Me.VirtualCardlessDebitLoadOperationCompleted = AddressOf Me.OnVirtualCardlessDebitLoadOperationCompleted
        End If
        ' InvokeAsync follows the framework's event-based pattern. It posts the completion
        ' delegate back through the synchronization context captured here, so handlers run on the
        ' caller's UI thread when one exists. userState identifies this call in the completed
        ' event.
        Me.InvokeAsync("VirtualCardlessDebitLoad", New Object() {DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1}, Me.VirtualCardlessDebitLoadOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Receives the framework's completion object and turns it into the operation-specific event
    ''' arguments.
    ''' </summary>
    Private Sub OnVirtualCardlessDebitLoadOperationCompleted(ByVal arg As Object)
        ' VirtualCardlessDebitLoadCompletedEvent is the hidden backing field Visual Basic
        ' generates for the event. When no handler is attached, the outcome is dropped without
        ' building any arguments.
        If (Not (Me.VirtualCardlessDebitLoadCompletedEvent) Is Nothing) Then
            ' InvokeAsync hands this callback an InvokeCompletedEventArgs, which carries the
            ' result array and any error.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are forwarded unchanged. A failed call does
            ' not throw here; the failure travels in Error for handlers to inspect.
            RaiseEvent VirtualCardlessDebitLoadCompleted(Me, New VirtualCardlessDebitLoadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Extended load that adds ANI, AgentNumber, ClientID and a TokenCredentials object to the
    ''' first load's parameters. Unlike VirtualCardlessDebitLoad, it returns the service's reply as
    ''' a plain String, which this proxy passes through without parsing.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://ws.cardservice.example/SecureService/DebitCards/VirtualCardlessDebitLoad2", RequestNamespace:="https://ws.cardservice.example/SecureService/DebitCards", ResponseNamespace:="https://ws.cardservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function VirtualCardlessDebitLoad2(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As String
        ' The array order must match the parameter list above. TokenCredentials is the tenth
        ' entry, index 9, and is serialized as a nested element by XmlSerializer.
        Dim results() As Object = Me.Invoke("VirtualCardlessDebitLoad2", New Object() {DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1, ANI, AgentNumber, ClientID, TokenCredentials})
        ' Converts the first result to String; an absent reply yields Nothing rather than an empty
        ' string.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Non-blocking start of the second load variant. It must be paired with
    ''' EndVirtualCardlessDebitLoad2 on the same instance.
    ''' </summary>
    Public Function BeginVirtualCardlessDebitLoad2(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("VirtualCardlessDebitLoad2", New Object() {DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1, ANI, AgentNumber, ClientID, TokenCredentials}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the same String the blocking call would, and rethrows any failure from the request.
    ''' </summary>
    Public Function EndVirtualCardlessDebitLoad2(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Event-based call without user state, delegating to the next overload with Nothing.
    ''' </summary>
    Public Overloads Sub VirtualCardlessDebitLoad2Async(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents)
        Me.VirtualCardlessDebitLoad2Async(DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1, ANI, AgentNumber, ClientID, TokenCredentials, Nothing)
    End Sub
    
    ''' <summary>
    ''' Same lazy delegate setup as the first load, but with this operation's own field and handler,
    ''' so completions of different operations never share a delegate.
    ''' </summary>
    Public Overloads Sub VirtualCardlessDebitLoad2Async(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal userState As Object)
        If (Me.VirtualCardlessDebitLoad2OperationCompleted Is Nothing) Then
            Me.VirtualCardlessDebitLoad2OperationCompleted = AddressOf Me.OnVirtualCardlessDebitLoad2OperationCompleted
        End If
        ' All ten arguments are boxed into the array in signature order before the asynchronous
        ' request is queued.
        Me.InvokeAsync("VirtualCardlessDebitLoad2", New Object() {DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1, ANI, AgentNumber, ClientID, TokenCredentials}, Me.VirtualCardlessDebitLoad2OperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises VirtualCardlessDebitLoad2Completed only if a handler is attached; otherwise the
    ''' completed call is silently discarded.
    ''' </summary>
    Private Sub OnVirtualCardlessDebitLoad2OperationCompleted(ByVal arg As Object)
        If (Not (Me.VirtualCardlessDebitLoad2CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent VirtualCardlessDebitLoad2Completed(Me, New VirtualCardlessDebitLoad2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Third load variant. Its second parameter is CreditCardCode in place of SiteCode, and it adds
    ''' DebitCode after ClientID. Like the second variant, it returns a String.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://ws.cardservice.example/SecureService/DebitCards/VirtualCardlessDebitLoad3", RequestNamespace:="https://ws.cardservice.example/SecureService/DebitCards", ResponseNamespace:="https://ws.cardservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function VirtualCardlessDebitLoad3(ByVal DebitLibrary As Integer, ByVal CreditCardCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As String
        ' Positions matter: CreditCardCode is index 1 and DebitCode is index 9. Swapping them in
        ' the array would send each value under the other's element name.
        Dim results() As Object = Me.Invoke("VirtualCardlessDebitLoad3", New Object() {DebitLibrary, CreditCardCode, CardGUID, LoadAmount, status, SecurityToken1, ANI, AgentNumber, ClientID, DebitCode, TokenCredentials})
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Non-blocking start of the third load variant; callback and asyncState behave as in the other
    ''' Begin methods.
    ''' </summary>
    Public Function BeginVirtualCardlessDebitLoad3(ByVal DebitLibrary As Integer, ByVal CreditCardCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("VirtualCardlessDebitLoad3", New Object() {DebitLibrary, CreditCardCode, CardGUID, LoadAmount, status, SecurityToken1, ANI, AgentNumber, ClientID, DebitCode, TokenCredentials}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Collects the String result of BeginVirtualCardlessDebitLoad3, blocking until it is
    ''' available.
    ''' </summary>
    Public Function EndVirtualCardlessDebitLoad3(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Event-based call with no user state for the third load variant.
    ''' </summary>
    Public Overloads Sub VirtualCardlessDebitLoad3Async(ByVal DebitLibrary As Integer, ByVal CreditCardCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal TokenCredentials As AccessTokenAnswerComponents)
        Me.VirtualCardlessDebitLoad3Async(DebitLibrary, CreditCardCode, CardGUID, LoadAmount, status, SecurityToken1, ANI, AgentNumber, ClientID, DebitCode, TokenCredentials, Nothing)
    End Sub
    
    ''' <summary>
    ''' Lazily wires OnVirtualCardlessDebitLoad3OperationCompleted, then queues the eleven-argument
    ''' request.
    ''' </summary>
    Public Overloads Sub VirtualCardlessDebitLoad3Async(ByVal DebitLibrary As Integer, ByVal CreditCardCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal userState As Object)
        If (Me.VirtualCardlessDebitLoad3OperationCompleted Is Nothing) Then
            Me.VirtualCardlessDebitLoad3OperationCompleted = AddressOf Me.OnVirtualCardlessDebitLoad3OperationCompleted
        End If
        ' The array mirrors the blocking method's parameter order exactly, including the DebitCode
        ' and TokenCredentials tail.
        Me.InvokeAsync("VirtualCardlessDebitLoad3", New Object() {DebitLibrary, CreditCardCode, CardGUID, LoadAmount, status, SecurityToken1, ANI, AgentNumber, ClientID, DebitCode, TokenCredentials}, Me.VirtualCardlessDebitLoad3OperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Forwards the raw Results array into the operation's event arguments, which are responsible
    ''' for exposing the String result.
    ''' </summary>
    Private Sub OnVirtualCardlessDebitLoad3OperationCompleted(ByVal arg As Object)
        If (Not (Me.VirtualCardlessDebitLoad3CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent VirtualCardlessDebitLoad3Completed(Me, New VirtualCardlessDebitLoad3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Resident-based load that identifies the account by a System.Guid instead of a card string,
    ''' and takes SecurityToken rather than SecurityToken1. Because element names follow parameter
    ''' names, these two tokens go out under different XML names. It returns the structured release
    ''' object.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://ws.cardservice.example/SecureService/DebitCards/VirtualCardDebitLoad", RequestNamespace:="https://ws.cardservice.example/SecureService/DebitCards", ResponseNamespace:="https://ws.cardservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function VirtualCardDebitLoad(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal ResidentGUID As System.Guid, ByVal LoadAmount As String, ByVal VirtualANI As String, ByVal VirtualAgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As clWSDebitRelease
        ' The Guid is a value type, so it is boxed into the array; XmlSerializer writes it in its
        ' standard string form.
        Dim results() As Object = Me.Invoke("VirtualCardDebitLoad", New Object() {SecurityToken, SiteCode, ResidentGUID, LoadAmount, VirtualANI, VirtualAgentNumber, ClientID, TokenCredentials})
        ' Cast to clWSDebitRelease, the same reply type as the first load and the inquiries.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Non-blocking start of the resident-based load, reusing the blocking method's metadata by
    ''' name.
    ''' </summary>
    Public Function BeginVirtualCardDebitLoad(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal ResidentGUID As System.Guid, ByVal LoadAmount As String, ByVal VirtualANI As String, ByVal VirtualAgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("VirtualCardDebitLoad", New Object() {SecurityToken, SiteCode, ResidentGUID, LoadAmount, VirtualANI, VirtualAgentNumber, ClientID, TokenCredentials}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Finishes the resident-based load, returning the release object or rethrowing the captured
    ''' failure.
    ''' </summary>
    Public Function EndVirtualCardDebitLoad(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Shorthand event-based call passing Nothing as user state.
    ''' </summary>
    Public Overloads Sub VirtualCardDebitLoadAsync(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal ResidentGUID As System.Guid, ByVal LoadAmount As String, ByVal VirtualANI As String, ByVal VirtualAgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents)
        Me.VirtualCardDebitLoadAsync(SecurityToken, SiteCode, ResidentGUID, LoadAmount, VirtualANI, VirtualAgentNumber, ClientID, TokenCredentials, Nothing)
    End Sub
    
    ''' <summary>
    ''' Lazily binds this operation's completion handler before queuing the eight-argument request.
    ''' </summary>
    Public Overloads Sub VirtualCardDebitLoadAsync(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal ResidentGUID As System.Guid, ByVal LoadAmount As String, ByVal VirtualANI As String, ByVal VirtualAgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal userState As Object)
        If (Me.VirtualCardDebitLoadOperationCompleted Is Nothing) Then
            Me.VirtualCardDebitLoadOperationCompleted = AddressOf Me.OnVirtualCardDebitLoadOperationCompleted
        End If
        Me.InvokeAsync("VirtualCardDebitLoad", New Object() {SecurityToken, SiteCode, ResidentGUID, LoadAmount, VirtualANI, VirtualAgentNumber, ClientID, TokenCredentials}, Me.VirtualCardDebitLoadOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises VirtualCardDebitLoadCompleted with the forwarded result, error, cancellation flag and
    ''' user state.
    ''' </summary>
    Private Sub OnVirtualCardDebitLoadOperationCompleted(ByVal arg As Object)
        If (Not (Me.VirtualCardDebitLoadCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent VirtualCardDebitLoadCompleted(Me, New VirtualCardDebitLoadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Smallest inquiry: only the library number, card identifier and token are sent. The reply is
    ''' deserialized into the same release type the loads return.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://ws.cardservice.example/SecureService/DebitCards/CardlessDebitInquiry", RequestNamespace:="https://ws.cardservice.example/SecureService/DebitCards", ResponseNamespace:="https://ws.cardservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CardlessDebitInquiry(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String) As clWSDebitRelease
        ' Three-element array in signature order.
        Dim results() As Object = Me.Invoke("CardlessDebitInquiry", New Object() {DebitLibrary, CardGUID, SecurityToken1})
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Non-blocking start of the basic inquiry.
    ''' </summary>
    Public Function BeginCardlessDebitInquiry(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CardlessDebitInquiry", New Object() {DebitLibrary, CardGUID, SecurityToken1}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Blocks until the inquiry finishes, then returns results(0) cast to the release type, which
    ''' is Nothing when the reply is empty.
    ''' </summary>
    Public Function EndCardlessDebitInquiry(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Event-based inquiry without user state.
    ''' </summary>
    Public Overloads Sub CardlessDebitInquiryAsync(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String)
        Me.CardlessDebitInquiryAsync(DebitLibrary, CardGUID, SecurityToken1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Creates the inquiry's completion delegate once, then queues the request.
    ''' </summary>
    Public Overloads Sub CardlessDebitInquiryAsync(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String, ByVal userState As Object)
        If (Me.CardlessDebitInquiryOperationCompleted Is Nothing) Then
            Me.CardlessDebitInquiryOperationCompleted = AddressOf Me.OnCardlessDebitInquiryOperationCompleted
        End If
        Me.InvokeAsync("CardlessDebitInquiry", New Object() {DebitLibrary, CardGUID, SecurityToken1}, Me.CardlessDebitInquiryOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Converts the framework completion into CardlessDebitInquiryCompletedEventArgs when a handler
    ''' is present.
    ''' </summary>
    Private Sub OnCardlessDebitInquiryOperationCompleted(ByVal arg As Object)
        If (Not (Me.CardlessDebitInquiryCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CardlessDebitInquiryCompleted(Me, New CardlessDebitInquiryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Second inquiry: appends ANI, AgentNumber and ClientID after the first inquiry's three
    ''' parameters, in that order.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://ws.cardservice.example/SecureService/DebitCards/CardlessDebitInquiry2", RequestNamespace:="https://ws.cardservice.example/SecureService/DebitCards", ResponseNamespace:="https://ws.cardservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CardlessDebitInquiry2(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String) As clWSDebitRelease
        ' Six-element array; indexes 3 to 5 carry the three added strings.
        Dim results() As Object = Me.Invoke("CardlessDebitInquiry2", New Object() {DebitLibrary, CardGUID, SecurityToken1, ANI, AgentNumber, ClientID})
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Non-blocking start of the second inquiry; the name string ties it to the blocking method's
    ''' attribute.
    ''' </summary>
    Public Function BeginCardlessDebitInquiry2(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CardlessDebitInquiry2", New Object() {DebitLibrary, CardGUID, SecurityToken1, ANI, AgentNumber, ClientID}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the release object from the second inquiry or rethrows its failure.
    ''' </summary>
    Public Function EndCardlessDebitInquiry2(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Event-based second inquiry with Nothing as user state.
    ''' </summary>
    Public Overloads Sub CardlessDebitInquiry2Async(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String)
        Me.CardlessDebitInquiry2Async(DebitLibrary, CardGUID, SecurityToken1, ANI, AgentNumber, ClientID, Nothing)
    End Sub
    
    ''' <summary>
    ''' Lazy delegate setup specific to the second inquiry, followed by the queued request.
    ''' </summary>
    Public Overloads Sub CardlessDebitInquiry2Async(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal userState As Object)
        If (Me.CardlessDebitInquiry2OperationCompleted Is Nothing) Then
            Me.CardlessDebitInquiry2OperationCompleted = AddressOf Me.OnCardlessDebitInquiry2OperationCompleted
        End If
        Me.InvokeAsync("CardlessDebitInquiry2", New Object() {DebitLibrary, CardGUID, SecurityToken1, ANI, AgentNumber, ClientID}, Me.CardlessDebitInquiry2OperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises CardlessDebitInquiry2Completed only when a handler has subscribed.
    ''' </summary>
    Private Sub OnCardlessDebitInquiry2OperationCompleted(ByVal arg As Object)
        If (Not (Me.CardlessDebitInquiry2CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CardlessDebitInquiry2Completed(Me, New CardlessDebitInquiry2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Third inquiry: same as the second, with SiteCode added as the last parameter rather than
    ''' near the front as in the load calls.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://ws.cardservice.example/SecureService/DebitCards/CardlessDebitInquiry3", RequestNamespace:="https://ws.cardservice.example/SecureService/DebitCards", ResponseNamespace:="https://ws.cardservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CardlessDebitInquiry3(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal SiteCode As String) As clWSDebitRelease
        ' SiteCode sits at index 6. Moving it to match the load methods' ordering would misalign
        ' every later value.
        Dim results() As Object = Me.Invoke("CardlessDebitInquiry3", New Object() {DebitLibrary, CardGUID, SecurityToken1, ANI, AgentNumber, ClientID, SiteCode})
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Non-blocking start of the third inquiry.
    ''' </summary>
    Public Function BeginCardlessDebitInquiry3(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal SiteCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CardlessDebitInquiry3", New Object() {DebitLibrary, CardGUID, SecurityToken1, ANI, AgentNumber, ClientID, SiteCode}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Completes the third inquiry, returning the release object.
    ''' </summary>
    Public Function EndCardlessDebitInquiry3(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Event-based third inquiry without user state.
    ''' </summary>
    Public Overloads Sub CardlessDebitInquiry3Async(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal SiteCode As String)
        Me.CardlessDebitInquiry3Async(DebitLibrary, CardGUID, SecurityToken1, ANI, AgentNumber, ClientID, SiteCode, Nothing)
    End Sub
    
    ''' <summary>
    ''' Binds OnCardlessDebitInquiry3OperationCompleted on first use, then queues the seven
    ''' arguments.
    ''' </summary>
    Public Overloads Sub CardlessDebitInquiry3Async(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal SiteCode As String, ByVal userState As Object)
        If (Me.CardlessDebitInquiry3OperationCompleted Is Nothing) Then
            Me.CardlessDebitInquiry3OperationCompleted = AddressOf Me.OnCardlessDebitInquiry3OperationCompleted
        End If
        Me.InvokeAsync("CardlessDebitInquiry3", New Object() {DebitLibrary, CardGUID, SecurityToken1, ANI, AgentNumber, ClientID, SiteCode}, Me.CardlessDebitInquiry3OperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Builds CardlessDebitInquiry3CompletedEventArgs from the completion data for subscribed
    ''' handlers.
    ''' </summary>
    Private Sub OnCardlessDebitInquiry3OperationCompleted(ByVal arg As Object)
        If (Not (Me.CardlessDebitInquiry3CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CardlessDebitInquiry3Completed(Me, New CardlessDebitInquiry3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Fourth inquiry: replaces SiteCode with DebitCode and CreditCardCode and adds
    ''' TokenCredentials. Here DebitCode comes before CreditCardCode, the reverse of their relative
    ''' order in VirtualCardlessDebitLoad3.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://ws.cardservice.example/SecureService/DebitCards/CardlessDebitInquiry4", RequestNamespace:="https://ws.cardservice.example/SecureService/DebitCards", ResponseNamespace:="https://ws.cardservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CardlessDebitInquiry4(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal CreditCardCode As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As clWSDebitRelease
        ' Nine-element array: DebitCode at index 6, CreditCardCode at index 7, TokenCredentials at
        ' index 8.
        Dim results() As Object = Me.Invoke("CardlessDebitInquiry4", New Object() {DebitLibrary, CardGUID, SecurityToken1, ANI, AgentNumber, ClientID, DebitCode, CreditCardCode, TokenCredentials})
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Non-blocking start of the fourth inquiry.
    ''' </summary>
    Public Function BeginCardlessDebitInquiry4(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal CreditCardCode As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CardlessDebitInquiry4", New Object() {DebitLibrary, CardGUID, SecurityToken1, ANI, AgentNumber, ClientID, DebitCode, CreditCardCode, TokenCredentials}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Finishes the fourth inquiry and returns its release object.
    ''' </summary>
    Public Function EndCardlessDebitInquiry4(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Event-based fourth inquiry passing Nothing as user state.
    ''' </summary>
    Public Overloads Sub CardlessDebitInquiry4Async(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal CreditCardCode As String, ByVal TokenCredentials As AccessTokenAnswerComponents)
        Me.CardlessDebitInquiry4Async(DebitLibrary, CardGUID, SecurityToken1, ANI, AgentNumber, ClientID, DebitCode, CreditCardCode, TokenCredentials, Nothing)
    End Sub
    
    ''' <summary>
    ''' Lazy completion-delegate setup for the fourth inquiry, then the queued request.
    ''' </summary>
    Public Overloads Sub CardlessDebitInquiry4Async(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal CreditCardCode As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal userState As Object)
        If (Me.CardlessDebitInquiry4OperationCompleted Is Nothing) Then
            Me.CardlessDebitInquiry4OperationCompleted = AddressOf Me.OnCardlessDebitInquiry4OperationCompleted
        End If
        Me.InvokeAsync("CardlessDebitInquiry4", New Object() {DebitLibrary, CardGUID, SecurityToken1, ANI, AgentNumber, ClientID, DebitCode, CreditCardCode, TokenCredentials}, Me.CardlessDebitInquiry4OperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises CardlessDebitInquiry4Completed with the forwarded completion data when a handler
    ''' exists.
    ''' </summary>
    Private Sub OnCardlessDebitInquiry4OperationCompleted(ByVal arg As Object)
        If (Not (Me.CardlessDebitInquiry4CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CardlessDebitInquiry4Completed(Me, New CardlessDebitInquiry4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends card track data as byte arrays and returns the service's String reply. The
    ''' base64Binary element attributes make XmlSerializer write each array as Base64 text.
    ''' IsEncryptedSwipe travels as a boolean element beside them.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://ws.cardservice.example/SecureService/DebitCards/GetLast4DigitsEncrypt", RequestNamespace:="https://ws.cardservice.example/SecureService/DebitCards", ResponseNamespace:="https://ws.cardservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetLast4DigitsEncrypt(ByVal SiteCode As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal TokenCredentials As AccessTokenAnswerComponents) As String
        ' Byte arrays are placed in the array by reference, so callers should not modify them
        ' while the call is running.
        Dim results() As Object = Me.Invoke("GetLast4DigitsEncrypt", New Object() {SiteCode, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, TokenCredentials})
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' The Begin variant has no base64Binary attributes of its own. It still uses the blocking
    ''' method's metadata through the operation name, so the arrays are encoded the same way.
    ''' </summary>
    Public Function BeginGetLast4DigitsEncrypt(ByVal SiteCode As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetLast4DigitsEncrypt", New Object() {SiteCode, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, TokenCredentials}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the String reply of the asynchronous call, or rethrows its failure.
    ''' </summary>
    Public Function EndGetLast4DigitsEncrypt(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Event-based call with no user state; it forwards every argument plus Nothing to the overload
    ''' that takes userState.
    ''' </summary>
    Public Overloads Sub GetLast4DigitsEncryptAsync(ByVal SiteCode As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal TokenCredentials As AccessTokenAnswerComponents)
        Me.GetLast4DigitsEncryptAsync(SiteCode, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, TokenCredentials, Nothing)
    End Sub
    
End Class
