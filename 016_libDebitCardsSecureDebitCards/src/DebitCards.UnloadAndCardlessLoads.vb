' Calls a remote SOAP service to load debit cards, load virtual cards without a swipe, unload
' cards and make cardless loads, all through the SoapHttpClientProtocol base class. Each operation
' comes in up to three forms that share one wire format: a blocking call on Invoke, a Begin/End
' pair on BeginInvoke and EndInvoke, and an event-based pair on InvokeAsync. The blocking method
' carries the SoapDocumentMethodAttribute that fixes the SOAP action, the namespaces and the
' literal, wrapped layout. The Begin and Async forms name that method by string, so the base class
' reuses its metadata. Event-based calls share one callback field per operation, filled on first
' use, and completion is routed through a private handler that raises the matching Completed
' event.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class DebitCards
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Starts LoadDebitCard5 without blocking and returns an IAsyncResult, which must later be
    ''' passed to EndLoadDebitCard5 to get the reply. The callback, if not Nothing, runs when the
    ''' response arrives. asyncState comes back as IAsyncResult.AsyncState, so a caller that passes
    ''' an order object can read it from the result inside the callback.
    ''' </summary>
    Public Function BeginLoadDebitCard5(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal ResidentID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Suffix As String, ByVal ResidentGUID As System.Guid, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The operation string must match the name of the attributed web method on this class, and
        ' the 21 array entries must follow that method's parameter order, because the base class
        ' maps values to SOAP elements by position. ResidentGUID travels as a Guid, unlike the
        ' string CardGUID that the unload and cardless calls use.
        Return Me.BeginInvoke("LoadDebitCard5", New Object() {DebitLibrary, DebitCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode, ResidentID, FirstName, MiddleName, LastName, Suffix, ResidentGUID, TokenCredentials}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Waits until the call started by BeginLoadDebitCard5 completes. A SOAP fault or transport
    ''' error from that call is thrown when this method runs, so wrap the End call, not only the
    ''' Begin call, in error handling.
    ''' </summary>
    Public Function EndLoadDebitCard5(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' EndInvoke returns the unwrapped response parts in order, so element 0 is the return
        ' value. CType yields Nothing when the reply carried no value, so callers must allow for a
        ' Nothing clWSDebitRelease.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    Public Overloads Sub LoadDebitCard5Async(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal ResidentID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Suffix As String, ByVal ResidentGUID As System.Guid, ByVal TokenCredentials As AccessTokenAnswerComponents)
        ' Passes Nothing as user state. Handlers of LoadDebitCard5Completed then cannot use
        ' UserState to tell this call apart from other calls on the same instance.
        Me.LoadDebitCard5Async(DebitLibrary, DebitCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode, ResidentID, FirstName, MiddleName, LastName, Suffix, ResidentGUID, TokenCredentials, Nothing)
    End Sub
    
    ''' <summary>
    ''' Event-based form: instead of returning a value, the reply is delivered by raising
    ''' LoadDebitCard5Completed, and userState reappears as the UserState of the event arguments.
    ''' </summary>
    Public Overloads Sub LoadDebitCard5Async(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal ResidentID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Suffix As String, ByVal ResidentGUID As System.Guid, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal userState As Object)
        ' The completion delegate is created once per instance and cached in this field, so later
        ' calls reuse it instead of building a new delegate each time.
        If (Me.LoadDebitCard5OperationCompleted Is Nothing) Then
            Me.LoadDebitCard5OperationCompleted = AddressOf Me.OnLoadDebitCard5OperationCompleted
        End If
        ' InvokeAsync captures the caller's synchronization context, so the completion callback,
        ' and with it the event, is posted back to that context, for example the UI thread of a
        ' form.
        Me.InvokeAsync("LoadDebitCard5", New Object() {DebitLibrary, DebitCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode, ResidentID, FirstName, MiddleName, LastName, Suffix, ResidentGUID, TokenCredentials}, Me.LoadDebitCard5OperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Completion target handed to InvokeAsync. arg is the InvokeCompletedEventArgs built by the
    ''' base class, holding the results array, any error, the cancelled flag and the user state.
    ''' </summary>
    Private Sub OnLoadDebitCard5OperationCompleted(ByVal arg As Object)
        ' LoadDebitCard5CompletedEvent is the hidden backing field of the LoadDebitCard5Completed
        ' event. With no subscribers it is Nothing, and the reply is discarded without building
        ' event arguments.
        If (Not (Me.LoadDebitCard5CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error and Cancelled are passed on as received, so a failed call still
            ' raises the event and a handler must check Error before using the result.
            RaiseEvent LoadDebitCard5Completed(Me, New LoadDebitCard5CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Literal use with Wrapped style sends the parameters as child elements of one wrapper element
    ''' named after the operation, in declaration order and under the parameter names. The three
    ''' byte arrays are marked base64Binary so they go out as base64 text. This operation returns a
    ''' plain String, not clWSDebitRelease, and has no DebitCode, name or resident fields.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.alvoza.com/SecureService/DebitCards/LoadVirtualDebitCardless", RequestNamespace:="https://secure.alvoza.com/SecureService/DebitCards", ResponseNamespace:="https://secure.alvoza.com/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function LoadVirtualDebitCardless(ByVal DebitLibrary As Integer, ByVal CreditCardCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As String
        ' Invoke blocks the calling thread for the full round trip, bounded by the Timeout set on
        ' the base class, and throws a SoapException if the service returns a fault. The 14 array
        ' entries mirror the parameter list above one for one.
        Dim results() As Object = Me.Invoke("LoadVirtualDebitCardless", New Object() {DebitLibrary, CreditCardCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, TokenCredentials})
        ' The string reply is returned unchanged. Nothing here parses it, so interpreting any
        ' status it carries is left to the caller.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Takes the same parameters as LoadVirtualDebitCardless plus callback and asyncState. The byte
    ''' arrays carry no attribute here because serialization follows the metadata of the method
    ''' named in the operation string.
    ''' </summary>
    Public Function BeginLoadVirtualDebitCardless(ByVal DebitLibrary As Integer, ByVal CreditCardCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Keep this array identical in order to the one in LoadVirtualDebitCardless; if the two
        ' drift apart, the async path sends values under the wrong element names.
        Return Me.BeginInvoke("LoadVirtualDebitCardless", New Object() {DebitLibrary, CreditCardCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, TokenCredentials}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Must receive the IAsyncResult from BeginLoadVirtualDebitCardless. A result from another
    ''' operation's Begin call would be cast to String from a different reply.
    ''' </summary>
    Public Function EndLoadVirtualDebitCardless(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Element 0 is the response's return value. A missing value gives Nothing rather than an
        ' empty string.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub LoadVirtualDebitCardlessAsync(ByVal DebitLibrary As Integer, ByVal CreditCardCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents)
        ' Forwards to the overload below with a Nothing user state.
        Me.LoadVirtualDebitCardlessAsync(DebitLibrary, CreditCardCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, TokenCredentials, Nothing)
    End Sub
    
    ''' <summary>
    ''' Runs LoadVirtualDebitCardless through the event pattern. The reply, error or cancellation
    ''' arrives in the LoadVirtualDebitCardlessCompleted event, together with userState.
    ''' </summary>
    Public Overloads Sub LoadVirtualDebitCardlessAsync(ByVal DebitLibrary As Integer, ByVal CreditCardCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal userState As Object)
        ' The cached delegate is shared by every event-based call of this operation on this
        ' instance and is set only when still Nothing.
        If (Me.LoadVirtualDebitCardlessOperationCompleted Is Nothing) Then
            Me.LoadVirtualDebitCardlessOperationCompleted = AddressOf Me.OnLoadVirtualDebitCardlessOperationCompleted
        End If
        ' Same 14 values in the same order as the blocking call, with the cached delegate as the
        ' completion target.
        Me.InvokeAsync("LoadVirtualDebitCardless", New Object() {DebitLibrary, CreditCardCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, TokenCredentials}, Me.LoadVirtualDebitCardlessOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Runs on the context captured when InvokeAsync was called and turns the base-class arguments
    ''' into the operation's own event arguments.
    ''' </summary>
    Private Sub OnLoadVirtualDebitCardlessOperationCompleted(ByVal arg As Object)
        ' Skips all work when no handler is attached to LoadVirtualDebitCardlessCompleted.
        If (Not (Me.LoadVirtualDebitCardlessCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The cast holds because InvokeAsync always completes with InvokeCompletedEventArgs.
            RaiseEvent LoadVirtualDebitCardlessCompleted(Me, New LoadVirtualDebitCardlessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Differs from LoadVirtualDebitCardless only by a DebitCode parameter between ClientID and
    ''' TokenCredentials. In the 15-entry request, DebitCode therefore sits at index 13, while
    ''' LoadDebitCard5 puts DebitCode at index 1. The wrapped request follows declaration order, so
    ''' this slot must stay the same in the Begin and Async forms below.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.alvoza.com/SecureService/DebitCards/LoadVirtualDebitCardless2", RequestNamespace:="https://secure.alvoza.com/SecureService/DebitCards", ResponseNamespace:="https://secure.alvoza.com/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function LoadVirtualDebitCardless2(ByVal DebitLibrary As Integer, ByVal CreditCardCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As String
        ' Moving DebitCode in the signature without moving it in this array would send the values
        ' under the wrong element names.
        Dim results() As Object = Me.Invoke("LoadVirtualDebitCardless2", New Object() {DebitLibrary, CreditCardCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, DebitCode, TokenCredentials})
        ' Like the first cardless form, this returns the raw reply string without interpreting it.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Asynchronous start for LoadVirtualDebitCardless2. Pair it only with
    ''' EndLoadVirtualDebitCardless2.
    ''' </summary>
    Public Function BeginLoadVirtualDebitCardless2(ByVal DebitLibrary As Integer, ByVal CreditCardCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' DebitCode stays at index 13, matching the blocking method.
        Return Me.BeginInvoke("LoadVirtualDebitCardless2", New Object() {DebitLibrary, CreditCardCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, DebitCode, TokenCredentials}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Waits for completion if needed, then rethrows any fault from the call before the cast.
    ''' </summary>
    Public Function EndLoadVirtualDebitCardless2(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Returns Nothing when the response has no value.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub LoadVirtualDebitCardless2Async(ByVal DebitLibrary As Integer, ByVal CreditCardCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal TokenCredentials As AccessTokenAnswerComponents)
        ' Nothing as user state, so the completion carries no caller tag.
        Me.LoadVirtualDebitCardless2Async(DebitLibrary, CreditCardCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, DebitCode, TokenCredentials, Nothing)
    End Sub
    
    ''' <summary>
    ''' Event-based start. The outcome is raised as LoadVirtualDebitCardless2Completed, with
    ''' userState carried through.
    ''' </summary>
    Public Overloads Sub LoadVirtualDebitCardless2Async(ByVal DebitLibrary As Integer, ByVal CreditCardCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal userState As Object)
        ' The delegate is cached on first use. It is not cleared afterwards, so it lives as long
        ' as this instance.
        If (Me.LoadVirtualDebitCardless2OperationCompleted Is Nothing) Then
            Me.LoadVirtualDebitCardless2OperationCompleted = AddressOf Me.OnLoadVirtualDebitCardless2OperationCompleted
        End If
        ' The same 15 values as the blocking call, in the same order.
        Me.InvokeAsync("LoadVirtualDebitCardless2", New Object() {DebitLibrary, CreditCardCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, DebitCode, TokenCredentials}, Me.LoadVirtualDebitCardless2OperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Builds the specific event arguments from the generic completion data.
    ''' </summary>
    Private Sub OnLoadVirtualDebitCardless2OperationCompleted(ByVal arg As Object)
        ' With no subscriber, the completion data is dropped here.
        If (Not (Me.LoadVirtualDebitCardless2CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error and Cancelled are passed on as received, so handlers must check Error
            ' and Cancelled themselves.
            RaiseEvent LoadVirtualDebitCardless2Completed(Me, New LoadVirtualDebitCardless2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Unloads UnloadAmount from the card named by the CardGUID string at SiteCode and returns a
    ''' clWSDebitRelease. It sends only six values and no ANI, agent, client or token data. The
    ''' amount and status go out as given, with no client-side checks, so their format is up to the
    ''' caller.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.alvoza.com/SecureService/DebitCards/UnloadDebitCard", RequestNamespace:="https://secure.alvoza.com/SecureService/DebitCards", ResponseNamespace:="https://secure.alvoza.com/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function UnloadDebitCard(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal UnloadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String) As clWSDebitRelease
        ' The six entries match the parameter order exactly: library, site, card, amount, status,
        ' token.
        Dim results() As Object = Me.Invoke("UnloadDebitCard", New Object() {DebitLibrary, SiteCode, CardGUID, UnloadAmount, Status, SecurityToken1})
        ' A reply with no return element yields Nothing, which callers must check before reading
        ' the release.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Begin form of UnloadDebitCard. callback and asyncState are not sent to the service; they
    ''' only travel inside the IAsyncResult.
    ''' </summary>
    Public Function BeginUnloadDebitCard(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal UnloadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("UnloadDebitCard", New Object() {DebitLibrary, SiteCode, CardGUID, UnloadAmount, Status, SecurityToken1}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Use only with an IAsyncResult from BeginUnloadDebitCard. Faults from the call are thrown
    ''' here.
    ''' </summary>
    Public Function EndUnloadDebitCard(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    Public Overloads Sub UnloadDebitCardAsync(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal UnloadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String)
        ' Forwards with a Nothing user state.
        Me.UnloadDebitCardAsync(DebitLibrary, SiteCode, CardGUID, UnloadAmount, Status, SecurityToken1, Nothing)
    End Sub
    
    ''' <summary>
    ''' The outcome arrives through UnloadDebitCardCompleted, not as a return value.
    ''' </summary>
    Public Overloads Sub UnloadDebitCardAsync(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal UnloadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal userState As Object)
        ' Lazily fills the field that holds the completion delegate for this operation.
        If (Me.UnloadDebitCardOperationCompleted Is Nothing) Then
            Me.UnloadDebitCardOperationCompleted = AddressOf Me.OnUnloadDebitCardOperationCompleted
        End If
        ' The argument order is the same as in the blocking call.
        Me.InvokeAsync("UnloadDebitCard", New Object() {DebitLibrary, SiteCode, CardGUID, UnloadAmount, Status, SecurityToken1}, Me.UnloadDebitCardOperationCompleted, userState)
    End Sub
    
    Private Sub OnUnloadDebitCardOperationCompleted(ByVal arg As Object)
        ' Tests the event's backing field so that no arguments are built when nobody listens.
        If (Not (Me.UnloadDebitCardCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the base-class results for the UnloadDebitCardCompleted subscribers.
            RaiseEvent UnloadDebitCardCompleted(Me, New UnloadDebitCardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same as UnloadDebitCard, with ANI, AgentNumber and ClientID added after SecurityToken1, for
    ''' nine values in all, and the same clWSDebitRelease return type.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.alvoza.com/SecureService/DebitCards/UnloadDebitCard2", RequestNamespace:="https://secure.alvoza.com/SecureService/DebitCards", ResponseNamespace:="https://secure.alvoza.com/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function UnloadDebitCard2(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal UnloadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String) As clWSDebitRelease
        ' The nine entries keep the declaration order, with the three new values at indexes 6 to
        ' 8.
        Dim results() As Object = Me.Invoke("UnloadDebitCard2", New Object() {DebitLibrary, SiteCode, CardGUID, UnloadAmount, Status, SecurityToken1, ANI, AgentNumber, ClientID})
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Begin form with the nine request values followed by callback and asyncState.
    ''' </summary>
    Public Function BeginUnloadDebitCard2(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal UnloadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("UnloadDebitCard2", New Object() {DebitLibrary, SiteCode, CardGUID, UnloadAmount, Status, SecurityToken1, ANI, AgentNumber, ClientID}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Waits for BeginUnloadDebitCard2 to finish and casts element 0 of the reply.
    ''' </summary>
    Public Function EndUnloadDebitCard2(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    Public Overloads Sub UnloadDebitCard2Async(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal UnloadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String)
        ' Nothing as user state.
        Me.UnloadDebitCard2Async(DebitLibrary, SiteCode, CardGUID, UnloadAmount, Status, SecurityToken1, ANI, AgentNumber, ClientID, Nothing)
    End Sub
    
    ''' <summary>
    ''' Event-based form. The outcome arrives in UnloadDebitCard2Completed along with userState.
    ''' </summary>
    Public Overloads Sub UnloadDebitCard2Async(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal UnloadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal userState As Object)
        ' This operation caches its own delegate, separate from the other operations' fields.
        If (Me.UnloadDebitCard2OperationCompleted Is Nothing) Then
            Me.UnloadDebitCard2OperationCompleted = AddressOf Me.OnUnloadDebitCard2OperationCompleted
        End If
        ' Same nine values as the blocking call.
        Me.InvokeAsync("UnloadDebitCard2", New Object() {DebitLibrary, SiteCode, CardGUID, UnloadAmount, Status, SecurityToken1, ANI, AgentNumber, ClientID}, Me.UnloadDebitCard2OperationCompleted, userState)
    End Sub
    
    Private Sub OnUnloadDebitCard2OperationCompleted(ByVal arg As Object)
        ' No subscriber means no event arguments and no event.
        If (Not (Me.UnloadDebitCard2CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error and Cancelled are passed on as received for the handler to inspect.
            RaiseEvent UnloadDebitCard2Completed(Me, New UnloadDebitCard2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Differs from UnloadDebitCard2 by sending DebitCode instead of SiteCode as the second value,
    ''' and by adding CreditCardCode and TokenCredentials at the end. TokenCredentials is sent as a
    ''' nested XML element whose content comes from the public members of
    ''' AccessTokenAnswerComponents.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.alvoza.com/SecureService/DebitCards/UnloadDebitCard3", RequestNamespace:="https://secure.alvoza.com/SecureService/DebitCards", ResponseNamespace:="https://secure.alvoza.com/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function UnloadDebitCard3(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardGUID As String, ByVal UnloadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As clWSDebitRelease
        ' Eleven values. DebitCode is at index 1, where the earlier unload forms send SiteCode.
        Dim results() As Object = Me.Invoke("UnloadDebitCard3", New Object() {DebitLibrary, DebitCode, CardGUID, UnloadAmount, Status, SecurityToken1, ANI, AgentNumber, ClientID, CreditCardCode, TokenCredentials})
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Begin form of UnloadDebitCard3. Keep its array in step with the blocking method.
    ''' </summary>
    Public Function BeginUnloadDebitCard3(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardGUID As String, ByVal UnloadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("UnloadDebitCard3", New Object() {DebitLibrary, DebitCode, CardGUID, UnloadAmount, Status, SecurityToken1, ANI, AgentNumber, ClientID, CreditCardCode, TokenCredentials}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Rethrows any fault from the call and returns element 0 as clWSDebitRelease, or Nothing if
    ''' the reply has none.
    ''' </summary>
    Public Function EndUnloadDebitCard3(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    Public Overloads Sub UnloadDebitCard3Async(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardGUID As String, ByVal UnloadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal TokenCredentials As AccessTokenAnswerComponents)
        ' Forwards with Nothing as user state.
        Me.UnloadDebitCard3Async(DebitLibrary, DebitCode, CardGUID, UnloadAmount, Status, SecurityToken1, ANI, AgentNumber, ClientID, CreditCardCode, TokenCredentials, Nothing)
    End Sub
    
    ''' <summary>
    ''' Event-based form. The outcome arrives in UnloadDebitCard3Completed.
    ''' </summary>
    Public Overloads Sub UnloadDebitCard3Async(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardGUID As String, ByVal UnloadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal userState As Object)
        ' Creates the cached delegate only once per instance.
        If (Me.UnloadDebitCard3OperationCompleted Is Nothing) Then
            Me.UnloadDebitCard3OperationCompleted = AddressOf Me.OnUnloadDebitCard3OperationCompleted
        End If
        ' The same eleven values as the blocking call, with DebitCode second.
        Me.InvokeAsync("UnloadDebitCard3", New Object() {DebitLibrary, DebitCode, CardGUID, UnloadAmount, Status, SecurityToken1, ANI, AgentNumber, ClientID, CreditCardCode, TokenCredentials}, Me.UnloadDebitCard3OperationCompleted, userState)
    End Sub
    
    Private Sub OnUnloadDebitCard3OperationCompleted(ByVal arg As Object)
        ' Returns early in effect when UnloadDebitCard3Completed has no handlers.
        If (Not (Me.UnloadDebitCard3CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Copies the generic completion data into UnloadDebitCard3CompletedEventArgs.
            RaiseEvent UnloadDebitCard3Completed(Me, New UnloadDebitCard3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes the same six parameters in the same positions as UnloadDebitCard, with LoadAmount in
    ''' place of UnloadAmount; the operation name is what separates a load from an unload. The
    ''' lower-case status parameter is sent under that exact element name, because wrapped elements
    ''' take their names from the parameters and XML names are case-sensitive.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.alvoza.com/SecureService/DebitCards/CardlessDebitLoad", RequestNamespace:="https://secure.alvoza.com/SecureService/DebitCards", ResponseNamespace:="https://secure.alvoza.com/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CardlessDebitLoad(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String) As clWSDebitRelease
        ' The argument array follows the declared order, so renaming or reordering parameters
        ' changes the request the service receives.
        Dim results() As Object = Me.Invoke("CardlessDebitLoad", New Object() {DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1})
        ' Converts element 0 to clWSDebitRelease. Nothing comes back when the service sends no
        ' value.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Begin form of CardlessDebitLoad. Pair it only with EndCardlessDebitLoad.
    ''' </summary>
    Public Function BeginCardlessDebitLoad(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CardlessDebitLoad", New Object() {DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Waits for completion if needed, then rethrows any fault from the call.
    ''' </summary>
    Public Function EndCardlessDebitLoad(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    Public Overloads Sub CardlessDebitLoadAsync(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String)
        ' Forwards with Nothing as user state.
        Me.CardlessDebitLoadAsync(DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1, Nothing)
    End Sub
    
    ''' <summary>
    ''' Event-based form. The outcome arrives in CardlessDebitLoadCompleted.
    ''' </summary>
    Public Overloads Sub CardlessDebitLoadAsync(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal userState As Object)
        ' The cached completion delegate is created only when the field is still Nothing.
        If (Me.CardlessDebitLoadOperationCompleted Is Nothing) Then
            Me.CardlessDebitLoadOperationCompleted = AddressOf Me.OnCardlessDebitLoadOperationCompleted
        End If
        ' Same six values and order as the blocking call.
        Me.InvokeAsync("CardlessDebitLoad", New Object() {DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1}, Me.CardlessDebitLoadOperationCompleted, userState)
    End Sub
    
    Private Sub OnCardlessDebitLoadOperationCompleted(ByVal arg As Object)
        ' Without a subscriber, the completion is dropped.
        If (Not (Me.CardlessDebitLoadCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Hands Results, Error, Cancelled and UserState to the event arguments as received.
            RaiseEvent CardlessDebitLoadCompleted(Me, New CardlessDebitLoadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Adds ANI, AgentNumber, ClientID and TokenCredentials after SecurityToken1, for ten values.
    ''' That matches the extra fields of UnloadDebitCard2 plus the token object.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.alvoza.com/SecureService/DebitCards/CardlessDebitLoad2", RequestNamespace:="https://secure.alvoza.com/SecureService/DebitCards", ResponseNamespace:="https://secure.alvoza.com/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CardlessDebitLoad2(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As clWSDebitRelease
        ' Ten entries in declaration order, with TokenCredentials last at index 9.
        Dim results() As Object = Me.Invoke("CardlessDebitLoad2", New Object() {DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1, ANI, AgentNumber, ClientID, TokenCredentials})
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Begin form. The ten request values come before callback and asyncState.
    ''' </summary>
    Public Function BeginCardlessDebitLoad2(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CardlessDebitLoad2", New Object() {DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1, ANI, AgentNumber, ClientID, TokenCredentials}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Must be given the IAsyncResult from BeginCardlessDebitLoad2. Faults are thrown here.
    ''' </summary>
    Public Function EndCardlessDebitLoad2(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    Public Overloads Sub CardlessDebitLoad2Async(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents)
        ' Forwards with Nothing as user state.
        Me.CardlessDebitLoad2Async(DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1, ANI, AgentNumber, ClientID, TokenCredentials, Nothing)
    End Sub
    
    ''' <summary>
    ''' Event-based form. The outcome, error or cancellation arrives in CardlessDebitLoad2Completed
    ''' together with userState.
    ''' </summary>
    Public Overloads Sub CardlessDebitLoad2Async(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal userState As Object)
        ' Fills the per-instance delegate field on first use and reuses it afterwards.
        If (Me.CardlessDebitLoad2OperationCompleted Is Nothing) Then
            Me.CardlessDebitLoad2OperationCompleted = AddressOf Me.OnCardlessDebitLoad2OperationCompleted
        End If
        ' The same ten values as the blocking call, with the cached delegate as the completion
        ' target.
        Me.InvokeAsync("CardlessDebitLoad2", New Object() {DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1, ANI, AgentNumber, ClientID, TokenCredentials}, Me.CardlessDebitLoad2OperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Last completion handler. It runs on the context captured by InvokeAsync.
    ''' </summary>
    Private Sub OnCardlessDebitLoad2OperationCompleted(ByVal arg As Object)
        ' The backing field of CardlessDebitLoad2Completed is Nothing until a handler is attached,
        ' and then nothing is raised.
        If (Not (Me.CardlessDebitLoad2CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' A failed or cancelled call still raises the event, so the handler must check Error
            ' and Cancelled before reading Results.
            RaiseEvent CardlessDebitLoad2Completed(Me, New CardlessDebitLoad2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
End Class
