' Calls a remote debit card SOAP service from the client side. Each remote operation is offered
' three ways: a blocking call, a Begin/End pair, and an event-based Async pair. All of them pass
' the operation name and an object array of arguments to the base SoapHttpClientProtocol's Invoke,
' BeginInvoke/EndInvoke or InvokeAsync. The name and the array order must match a method on this
' class that carries SoapDocumentMethodAttribute, because the base class reads that method's
' attributes to build the wrapped, literal XML request and to parse the reply. In the Async style,
' each operation caches one completion delegate in a field, and its On...Completed handler raises
' the matching public event with the reply's results, error, cancellation flag and user state.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class DebitCards
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    '''<remarks/>
    Public Overloads Sub GetLast4DigitsEncryptAsync(ByVal SiteCode As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal userState As Object)
        ' The completion delegate is created on the first call and kept in this field, so later
        ' calls reuse the same delegate instead of building a new one each time.
        If (Me.GetLast4DigitsEncryptOperationCompleted Is Nothing) Then
            Me.GetLast4DigitsEncryptOperationCompleted = AddressOf Me.OnGetLast4DigitsEncryptOperationCompleted
        End If
        ' The operation name here is GetLast4DigitsEncrypt, and the array carries TokenCredentials
        ' as a seventh value. InvokeAsync therefore uses the SOAP metadata of the method with
        ' exactly that name, while the blocking and Begin/End calls below target
        ' GetLast4DigitsEncrypted with six values. userState comes back unchanged on the completed
        ' event, and the same object can be passed to CancelAsync to cancel this call.
        Me.InvokeAsync("GetLast4DigitsEncrypt", New Object() {SiteCode, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, TokenCredentials}, Me.GetLast4DigitsEncryptOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Runs when InvokeAsync finishes. It is posted to the synchronization context that was current
    ''' when the call started, so a UI caller receives the event on its own thread.
    ''' </summary>
    Private Sub OnGetLast4DigitsEncryptOperationCompleted(ByVal arg As Object)
        ' GetLast4DigitsEncryptCompletedEvent is the hidden backing field that Visual Basic
        ' creates for the event. When no handler is attached, the reply, including any error, is
        ' dropped without notice.
        If (Not (Me.GetLast4DigitsEncryptCompletedEvent) Is Nothing) Then
            ' The base class hands this callback an InvokeCompletedEventArgs, so the cast holds.
            ' Its Results array holds the reply's return value at index 0.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error and Cancelled are forwarded, not thrown, so a handler should check them before
            ' reading the result.
            RaiseEvent GetLast4DigitsEncryptCompleted(Me, New GetLast4DigitsEncryptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.service.example/SecureService/DebitCards/GetLast4DigitsEncrypted", RequestNamespace:="https://secure.service.example/SecureService/DebitCards", ResponseNamespace:="https://secure.service.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetLast4DigitsEncrypted(ByVal SiteCode As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte) As String
        ' Blocks until the reply arrives. This method's attributes fix the wire format: the
        ' parameters become child elements, in order, of one wrapper element in the request
        ' namespace, and each byte array is written as base64 text. For example, a 48-byte track
        ' becomes a 64-character string. A SOAP fault or a transport failure surfaces here as an
        ' exception, not as a return value.
        Dim results() As Object = Me.Invoke("GetLast4DigitsEncrypted", New Object() {SiteCode, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN})
        ' With no ByRef parameters, index 0 is the only entry of interest in the results array.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginGetLast4DigitsEncrypted(ByVal SiteCode As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the same call without blocking and returns at once. The byte arrays are still
        ' base64-encoded, because the base class takes the format from the GetLast4DigitsEncrypted
        ' method's attributes, not from this signature. callback runs on completion, and
        ' asyncState is exposed on the returned IAsyncResult.
        Return Me.BeginInvoke("GetLast4DigitsEncrypted", New Object() {SiteCode, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndGetLast4DigitsEncrypted(ByVal asyncResult As System.IAsyncResult) As String
        ' Takes the IAsyncResult returned by BeginGetLast4DigitsEncrypted. It waits if the call is
        ' still running, and any failure from the remote call is thrown here, not from the Begin
        ' call.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The unpacking matches the blocking call, so both styles give the same string for the
        ' same reply.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub GetLast4DigitsEncryptedAsync(ByVal SiteCode As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte)
        ' Passing Nothing as user state means the completed event carries no caller token, so a
        ' caller running several of these at once cannot tell the replies apart by UserState.
        Me.GetLast4DigitsEncryptedAsync(SiteCode, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub GetLast4DigitsEncryptedAsync(ByVal SiteCode As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal userState As Object)
        ' This field is separate from the GetLast4DigitsEncrypt one, so each operation's
        ' completion raises only its own event.
        If (Me.GetLast4DigitsEncryptedOperationCompleted Is Nothing) Then
            Me.GetLast4DigitsEncryptedOperationCompleted = AddressOf Me.OnGetLast4DigitsEncryptedOperationCompleted
        End If
        ' Unlike the GetLast4DigitsEncrypt overload above, this sends six values and no
        ' TokenCredentials, matching the blocking GetLast4DigitsEncrypted signature position by
        ' position.
        Me.InvokeAsync("GetLast4DigitsEncrypted", New Object() {SiteCode, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN}, Me.GetLast4DigitsEncryptedOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetLast4DigitsEncryptedOperationCompleted(ByVal arg As Object)
        ' Subscribers to GetLast4DigitsEncryptCompleted never see replies raised here, and the
        ' reverse is also true, even though the names differ by only two letters.
        If (Not (Me.GetLast4DigitsEncryptedCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The reply array, error, cancel flag and user state are wrapped in the operation's
            ' own typed args before the event is raised.
            RaiseEvent GetLast4DigitsEncryptedCompleted(Me, New GetLast4DigitsEncryptedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.service.example/SecureService/DebitCards/StoreCardEncrypted", RequestNamespace:="https://secure.service.example/SecureService/DebitCards", ResponseNamespace:="https://secure.service.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function StoreCardEncrypted(ByVal SiteCode As String, ByVal SecurityToken1 As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte) As String
        ' This call has no IsEncryptedSwipe flag, unlike the last-four calls, so the five values
        ' line up with the five declared parameters. The string reply is passed through without
        ' inspection.
        Dim results() As Object = Me.Invoke("StoreCardEncrypted", New Object() {SiteCode, SecurityToken1, EncryptedTrack1, EncryptedTrack2, KSN})
        ' A Nothing reply stays Nothing after CType to String, so callers should test for it
        ' before using the text.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginStoreCardEncrypted(ByVal SiteCode As String, ByVal SecurityToken1 As String, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The array is mapped to StoreCardEncrypted's parameters by position, not by name.
        ' Swapping two track arrays here would silently send each under the other's element.
        Return Me.BeginInvoke("StoreCardEncrypted", New Object() {SiteCode, SecurityToken1, EncryptedTrack1, EncryptedTrack2, KSN}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndStoreCardEncrypted(ByVal asyncResult As System.IAsyncResult) As String
        ' Failures from the remote call are rethrown here, so the try block belongs around this
        ' End call, not around BeginStoreCardEncrypted.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub StoreCardEncryptedAsync(ByVal SiteCode As String, ByVal SecurityToken1 As String, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte)
        ' Delegates to the overload below with no user state.
        Me.StoreCardEncryptedAsync(SiteCode, SecurityToken1, EncryptedTrack1, EncryptedTrack2, KSN, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub StoreCardEncryptedAsync(ByVal SiteCode As String, ByVal SecurityToken1 As String, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal userState As Object)
        ' As with the other operations, the handler delegate is created once and then reused from
        ' this field.
        If (Me.StoreCardEncryptedOperationCompleted Is Nothing) Then
            Me.StoreCardEncryptedOperationCompleted = AddressOf Me.OnStoreCardEncryptedOperationCompleted
        End If
        ' The five values and their order must stay identical to the blocking StoreCardEncrypted
        ' call, because the metadata for that name decides the element layout.
        Me.InvokeAsync("StoreCardEncrypted", New Object() {SiteCode, SecurityToken1, EncryptedTrack1, EncryptedTrack2, KSN}, Me.StoreCardEncryptedOperationCompleted, userState)
    End Sub
    
    Private Sub OnStoreCardEncryptedOperationCompleted(ByVal arg As Object)
        ' If no handler is attached to StoreCardEncryptedCompleted, the stored-card reply is
        ' discarded.
        If (Not (Me.StoreCardEncryptedCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are copied over as the base class supplied
            ' them.
            RaiseEvent StoreCardEncryptedCompleted(Me, New StoreCardEncryptedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.service.example/SecureService/DebitCards/DebitCreditTrustVirtual", RequestNamespace:="https://secure.service.example/SecureService/DebitCards", ResponseNamespace:="https://secure.service.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DebitCreditTrustVirtual(ByVal SiteCode As String, ByVal Amount As String, ByVal ResidentGUID As System.Guid, ByVal ClientID As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal SecurityToken1 As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As DebitCreditLoadVirtualResponse
        ' Amount travels as a string, so nothing is parsed or rounded on this side: a value such
        ' as 12.50 reaches the server exactly as written. ResidentGUID is a value type and is
        ' always written into the request.
        Dim results() As Object = Me.Invoke("DebitCreditTrustVirtual", New Object() {SiteCode, Amount, ResidentGUID, ClientID, ANI, AgentNumber, SecurityToken1, TokenCredentials})
        ' The XML deserializer has already built a DebitCreditLoadVirtualResponse, so this cast
        ' only retypes the Object reference.
        Return CType(results(0),DebitCreditLoadVirtualResponse)
    End Function
    
    '''<remarks/>
    Public Function BeginDebitCreditTrustVirtual(ByVal SiteCode As String, ByVal Amount As String, ByVal ResidentGUID As System.Guid, ByVal ClientID As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal SecurityToken1 As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The eight values follow the same order as the blocking DebitCreditTrustVirtual
        ' signature, with TokenCredentials last.
        Return Me.BeginInvoke("DebitCreditTrustVirtual", New Object() {SiteCode, Amount, ResidentGUID, ClientID, ANI, AgentNumber, SecurityToken1, TokenCredentials}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndDebitCreditTrustVirtual(ByVal asyncResult As System.IAsyncResult) As DebitCreditLoadVirtualResponse
        ' Waits for completion if needed and rethrows any fault from the service.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Returns the same response type as the blocking call.
        Return CType(results(0),DebitCreditLoadVirtualResponse)
    End Function
    
    '''<remarks/>
    Public Overloads Sub DebitCreditTrustVirtualAsync(ByVal SiteCode As String, ByVal Amount As String, ByVal ResidentGUID As System.Guid, ByVal ClientID As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal SecurityToken1 As String, ByVal TokenCredentials As AccessTokenAnswerComponents)
        ' Forwards with Nothing as user state.
        Me.DebitCreditTrustVirtualAsync(SiteCode, Amount, ResidentGUID, ClientID, ANI, AgentNumber, SecurityToken1, TokenCredentials, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DebitCreditTrustVirtualAsync(ByVal SiteCode As String, ByVal Amount As String, ByVal ResidentGUID As System.Guid, ByVal ClientID As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal SecurityToken1 As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal userState As Object)
        ' The delegate is cached on the first Async call for this operation.
        If (Me.DebitCreditTrustVirtualOperationCompleted Is Nothing) Then
            Me.DebitCreditTrustVirtualOperationCompleted = AddressOf Me.OnDebitCreditTrustVirtualOperationCompleted
        End If
        ' Passes userState through so the completed event can be matched to the call that started
        ' it.
        Me.InvokeAsync("DebitCreditTrustVirtual", New Object() {SiteCode, Amount, ResidentGUID, ClientID, ANI, AgentNumber, SecurityToken1, TokenCredentials}, Me.DebitCreditTrustVirtualOperationCompleted, userState)
    End Sub
    
    Private Sub OnDebitCreditTrustVirtualOperationCompleted(ByVal arg As Object)
        ' No handler means no event, and the response object is lost.
        If (Not (Me.DebitCreditTrustVirtualCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The reply array is wrapped in DebitCreditTrustVirtualCompletedEventArgs together
            ' with the error and cancel state.
            RaiseEvent DebitCreditTrustVirtualCompleted(Me, New DebitCreditTrustVirtualCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.service.example/SecureService/DebitCards/CardToCard", RequestNamespace:="https://secure.service.example/SecureService/DebitCards", ResponseNamespace:="https://secure.service.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CardToCard(ByVal SiteCode As String, ByVal Amount As String, ByVal CardGUID As String, ByVal ToCardGUID As String, ByVal ClientID As String, ByVal SecurityToken1 As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As Boolean
        ' Both card identifiers are strings here, unlike ResidentGUID in DebitCreditTrustVirtual,
        ' so no Guid format check happens before sending. Amount again stays a string.
        Dim results() As Object = Me.Invoke("CardToCard", New Object() {SiteCode, Amount, CardGUID, ToCardGUID, ClientID, SecurityToken1, TokenCredentials})
        ' The Boolean comes straight from the reply element. A failed call raises an exception
        ' instead of returning False, so False here is a value the service chose to send.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Function BeginCardToCard(ByVal SiteCode As String, ByVal Amount As String, ByVal CardGUID As String, ByVal ToCardGUID As String, ByVal ClientID As String, ByVal SecurityToken1 As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same seven values in the same order as CardToCard, plus callback and state.
        Return Me.BeginInvoke("CardToCard", New Object() {SiteCode, Amount, CardGUID, ToCardGUID, ClientID, SecurityToken1, TokenCredentials}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndCardToCard(ByVal asyncResult As System.IAsyncResult) As Boolean
        ' Any fault from the transfer surfaces here when the result is collected.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Unboxes the reply's Boolean from index 0.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Overloads Sub CardToCardAsync(ByVal SiteCode As String, ByVal Amount As String, ByVal CardGUID As String, ByVal ToCardGUID As String, ByVal ClientID As String, ByVal SecurityToken1 As String, ByVal TokenCredentials As AccessTokenAnswerComponents)
        ' Forwards with no user state.
        Me.CardToCardAsync(SiteCode, Amount, CardGUID, ToCardGUID, ClientID, SecurityToken1, TokenCredentials, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub CardToCardAsync(ByVal SiteCode As String, ByVal Amount As String, ByVal CardGUID As String, ByVal ToCardGUID As String, ByVal ClientID As String, ByVal SecurityToken1 As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal userState As Object)
        ' The CardToCard completion delegate is built once and then reused.
        If (Me.CardToCardOperationCompleted Is Nothing) Then
            Me.CardToCardOperationCompleted = AddressOf Me.OnCardToCardOperationCompleted
        End If
        ' The seven values must stay in the order of the blocking CardToCard signature.
        Me.InvokeAsync("CardToCard", New Object() {SiteCode, Amount, CardGUID, ToCardGUID, ClientID, SecurityToken1, TokenCredentials}, Me.CardToCardOperationCompleted, userState)
    End Sub
    
    Private Sub OnCardToCardOperationCompleted(ByVal arg As Object)
        ' The transfer outcome is only delivered if a CardToCardCompleted handler is attached.
        If (Not (Me.CardToCardCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed args carry the reply array plus the error and cancel state for the handler
            ' to check.
            RaiseEvent CardToCardCompleted(Me, New CardToCardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.service.example/SecureService/DebitCards/SaveSwipedCardEncrypted", RequestNamespace:="https://secure.service.example/SecureService/DebitCards", ResponseNamespace:="https://secure.service.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function SaveSwipedCardEncrypted(ByVal DebitLibrary As DebitLibrary, ByVal Password As String, ByVal SiteCode As String, ByVal ResidentGUID As System.Guid, ByVal Type As PaymentMethodTypes, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Track1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Track2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal InmateLastName As String, ByVal InmateFirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal ANI As String, ByVal VirtualANI As String, ByVal AgentNumber As String, ByVal VirtualAgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents) As Boolean
        ' Twenty-three values are sent, in exactly the order of the parameter list. Inserting or
        ' reordering one without changing the signature shifts every later element, for example
        ' putting City's text into the State element. Track1, Track2 and KSN go out as base64, and
        ' Type is written through its own XML mapping.
        Dim results() As Object = Me.Invoke("SaveSwipedCardEncrypted", New Object() {DebitLibrary, Password, SiteCode, ResidentGUID, Type, Track1, Track2, KSN, InmateLastName, InmateFirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, ANI, VirtualANI, AgentNumber, VirtualAgentNumber, ClientID, TokenCredentials})
        ' The result is a plain Boolean; faults arrive as exceptions instead.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Function BeginSaveSwipedCardEncrypted(ByVal DebitLibrary As DebitLibrary, ByVal Password As String, ByVal SiteCode As String, ByVal ResidentGUID As System.Guid, ByVal Type As PaymentMethodTypes, ByVal Track1() As Byte, ByVal Track2() As Byte, ByVal KSN() As Byte, ByVal InmateLastName As String, ByVal InmateFirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal ANI As String, ByVal VirtualANI As String, ByVal AgentNumber As String, ByVal VirtualAgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Takes the same 23 values plus callback and state. The tracks are still base64-encoded,
        ' because the format comes from the synchronous method's attributes.
        Return Me.BeginInvoke("SaveSwipedCardEncrypted", New Object() {DebitLibrary, Password, SiteCode, ResidentGUID, Type, Track1, Track2, KSN, InmateLastName, InmateFirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, ANI, VirtualANI, AgentNumber, VirtualAgentNumber, ClientID, TokenCredentials}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndSaveSwipedCardEncrypted(ByVal asyncResult As System.IAsyncResult) As Boolean
        ' Rethrows any fault from the save and then returns the service's Boolean.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Overloads Sub SaveSwipedCardEncryptedAsync(ByVal DebitLibrary As DebitLibrary, ByVal Password As String, ByVal SiteCode As String, ByVal ResidentGUID As System.Guid, ByVal Type As PaymentMethodTypes, ByVal Track1() As Byte, ByVal Track2() As Byte, ByVal KSN() As Byte, ByVal InmateLastName As String, ByVal InmateFirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal ANI As String, ByVal VirtualANI As String, ByVal AgentNumber As String, ByVal VirtualAgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents)
        ' Appends Nothing as user state and calls the full overload.
        Me.SaveSwipedCardEncryptedAsync(DebitLibrary, Password, SiteCode, ResidentGUID, Type, Track1, Track2, KSN, InmateLastName, InmateFirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, ANI, VirtualANI, AgentNumber, VirtualAgentNumber, ClientID, TokenCredentials, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub SaveSwipedCardEncryptedAsync(ByVal DebitLibrary As DebitLibrary, ByVal Password As String, ByVal SiteCode As String, ByVal ResidentGUID As System.Guid, ByVal Type As PaymentMethodTypes, ByVal Track1() As Byte, ByVal Track2() As Byte, ByVal KSN() As Byte, ByVal InmateLastName As String, ByVal InmateFirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal ANI As String, ByVal VirtualANI As String, ByVal AgentNumber As String, ByVal VirtualAgentNumber As String, ByVal ClientID As String, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal userState As Object)
        ' The completion delegate for this operation is created on first use.
        If (Me.SaveSwipedCardEncryptedOperationCompleted Is Nothing) Then
            Me.SaveSwipedCardEncryptedOperationCompleted = AddressOf Me.OnSaveSwipedCardEncryptedOperationCompleted
        End If
        ' The array must mirror the 23-value order used by the blocking SaveSwipedCardEncrypted
        ' call.
        Me.InvokeAsync("SaveSwipedCardEncrypted", New Object() {DebitLibrary, Password, SiteCode, ResidentGUID, Type, Track1, Track2, KSN, InmateLastName, InmateFirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, ANI, VirtualANI, AgentNumber, VirtualAgentNumber, ClientID, TokenCredentials}, Me.SaveSwipedCardEncryptedOperationCompleted, userState)
    End Sub
    
    Private Sub OnSaveSwipedCardEncryptedOperationCompleted(ByVal arg As Object)
        ' The outcome of the save is only reported when a handler is attached.
        If (Not (Me.SaveSwipedCardEncryptedCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The reply array, error, cancel flag and user state go to
            ' SaveSwipedCardEncryptedCompletedEventArgs.
            RaiseEvent SaveSwipedCardEncryptedCompleted(Me, New SaveSwipedCardEncryptedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.service.example/SecureService/DebitCards/DebitCardInquiry", RequestNamespace:="https://secure.service.example/SecureService/DebitCards", ResponseNamespace:="https://secure.service.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DebitCardInquiry(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte) As clWSDebitRelease
        ' DebitLibrary is an Integer here, whereas SaveSwipedCardEncrypted takes a DebitLibrary
        ' object, so callers pass a number in this call. CardNumber, IsEncryptedSwipe and the
        ' encrypted tracks with KSN are all sent together in one request.
        Dim results() As Object = Me.Invoke("DebitCardInquiry", New Object() {DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN})
        ' The deserializer builds the clWSDebitRelease from the reply, and the cast only retypes
        ' it.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    '''<remarks/>
    Public Function BeginDebitCardInquiry(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The seven values follow DebitCardInquiry's parameter order, which the base class maps by
        ' position.
        Return Me.BeginInvoke("DebitCardInquiry", New Object() {DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndDebitCardInquiry(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        ' Collects the inquiry result or rethrows the fault raised during the call.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    '''<remarks/>
    Public Overloads Sub DebitCardInquiryAsync(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte)
        ' Forwards with no user state.
        Me.DebitCardInquiryAsync(DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DebitCardInquiryAsync(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal userState As Object)
        ' The handler delegate for DebitCardInquiry is cached here.
        If (Me.DebitCardInquiryOperationCompleted Is Nothing) Then
            Me.DebitCardInquiryOperationCompleted = AddressOf Me.OnDebitCardInquiryOperationCompleted
        End If
        ' userState is carried through so the completed event can be tied back to this request.
        Me.InvokeAsync("DebitCardInquiry", New Object() {DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN}, Me.DebitCardInquiryOperationCompleted, userState)
    End Sub
    
    Private Sub OnDebitCardInquiryOperationCompleted(ByVal arg As Object)
        ' Without a DebitCardInquiryCompleted handler, the inquiry reply is dropped.
        If (Not (Me.DebitCardInquiryCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed args get the reply array along with the error and cancel state.
            RaiseEvent DebitCardInquiryCompleted(Me, New DebitCardInquiryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.service.example/SecureService/DebitCards/DebitCardInquiry2", RequestNamespace:="https://secure.service.example/SecureService/DebitCards", ResponseNamespace:="https://secure.service.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DebitCardInquiry2(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String) As clWSDebitRelease
        ' Sends the same first seven values as DebitCardInquiry, followed by ANI, AgentNumber and
        ' ClientID. It targets the separate DebitCardInquiry2 action, so the service treats it as
        ' a distinct operation.
        Dim results() As Object = Me.Invoke("DebitCardInquiry2", New Object() {DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID})
        ' Returns the same reply type as DebitCardInquiry.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    '''<remarks/>
    Public Function BeginDebitCardInquiry2(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The ten values keep the blocking DebitCardInquiry2 order, with ClientID last.
        Return Me.BeginInvoke("DebitCardInquiry2", New Object() {DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndDebitCardInquiry2(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        ' Any fault from the inquiry is thrown here.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    '''<remarks/>
    Public Overloads Sub DebitCardInquiry2Async(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String)
        ' Calls the full overload with Nothing as user state.
        Me.DebitCardInquiry2Async(DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub DebitCardInquiry2Async(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal userState As Object)
        ' This operation has its own cached completion delegate.
        If (Me.DebitCardInquiry2OperationCompleted Is Nothing) Then
            Me.DebitCardInquiry2OperationCompleted = AddressOf Me.OnDebitCardInquiry2OperationCompleted
        End If
        ' The array must match the ten-parameter signature position by position.
        Me.InvokeAsync("DebitCardInquiry2", New Object() {DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID}, Me.DebitCardInquiry2OperationCompleted, userState)
    End Sub
    
    Private Sub OnDebitCardInquiry2OperationCompleted(ByVal arg As Object)
        ' Replies are discarded when no DebitCardInquiry2Completed handler is attached.
        If (Not (Me.DebitCardInquiry2CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The error and cancel state are forwarded with the result for the handler to check.
            RaiseEvent DebitCardInquiry2Completed(Me, New DebitCardInquiry2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.service.example/SecureService/DebitCards/DebitCardInquiry3", RequestNamespace:="https://secure.service.example/SecureService/DebitCards", ResponseNamespace:="https://secure.service.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DebitCardInquiry3(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal SiteCode As String) As clWSDebitRelease
        ' Extends DebitCardInquiry2's list with SiteCode as the eleventh and last value. Because
        ' mapping is positional, SiteCode must stay at the end here, even though most other
        ' operations in this class send it first.
        Dim results() As Object = Me.Invoke("DebitCardInquiry3", New Object() {DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, SiteCode})
        ' The reply is retyped to clWSDebitRelease, like the other inquiry calls.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    '''<remarks/>
    Public Function BeginDebitCardInquiry3(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal SiteCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts DebitCardInquiry3 without blocking. The returned IAsyncResult is what EndInvoke
        ' needs to collect the clWSDebitRelease reply or rethrow a failure.
        Return Me.BeginInvoke("DebitCardInquiry3", New Object() {DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, SiteCode}, callback, asyncState)
    End Function
    
End Class
