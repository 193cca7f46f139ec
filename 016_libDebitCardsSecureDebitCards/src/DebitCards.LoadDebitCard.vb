' Exposes client calls to a SOAP debit-card service for changing cardholder details and loading
' funds onto cards, with the base protocol class doing the HTTP transport and XML serialization.
' Each operation comes in up to three shapes: a blocking call through Invoke, a Begin/End pair on
' the IAsyncResult pattern, and a pair of event-based Async overloads that report through a
' Completed event. All shapes of one operation pass the same operation name and the same ordered
' argument array, so the serialization rules taken from the attributed blocking method apply to
' every shape. The event-based shape creates one completion delegate per operation on first use,
' keeps it in a field for later calls, and routes the result through a private handler that raises
' the typed event. A Begin call must be finished by the matching End call, which returns the same
' typed result as the blocking form.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class DebitCards
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.cardservice.example/SecureService/DebitCards/ChangeDebitCardInformation3", RequestNamespace:="https://secure.cardservice.example/SecureService/DebitCards", ResponseNamespace:="https://secure.cardservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ChangeDebitCardInformation3(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String) As clWSDebitRelease
        ' Invoke finds the operation by this name among the class's attributed methods and
        ' serializes the 22 values by position. Each array slot is written as the child element
        ' named by the parameter in the same position, all inside one wrapper element, and the
        ' three byte arrays go out as base64 text. Reordering, adding or dropping an entry here
        ' without changing the signature sends values under the wrong element names. The call
        ' blocks until the HTTP response arrives, and a SOAP fault from the service surfaces as a
        ' SoapException.
        Dim results() As Object = Me.Invoke("ChangeDebitCardInformation3", New Object() {DebitLibrary, DebitCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode})
        ' Invoke returns the operation's return value at index 0, followed by any out parameters,
        ' and this operation has none; a missing result passes through the cast as Nothing.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    '''<remarks/>
    Public Function BeginChangeDebitCardInformation3(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the same request without blocking. The shared operation name ties this call to
        ' the blocking method's metadata, so the byte arrays are still sent as base64 although
        ' this signature carries no XmlElement attributes. The callback runs when the response
        ' arrives, and asyncState comes back through IAsyncResult.AsyncState.
        Return Me.BeginInvoke("ChangeDebitCardInformation3", New Object() {DebitLibrary, DebitCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndChangeDebitCardInformation3(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        ' EndInvoke waits if the request is still running and rethrows any transport error or SOAP
        ' fault raised during it; asyncResult must be the value that
        ' BeginChangeDebitCardInformation3 returned.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Unpacked the same way as the blocking form: slot 0 holds the returned object.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    '''<remarks/>
    Public Overloads Sub ChangeDebitCardInformation3Async(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String)
        ' Passes Nothing as userState, so the Completed handler sees Nothing in UserState and
        ' cannot tell overlapping calls made through this overload apart.
        Me.ChangeDebitCardInformation3Async(DebitLibrary, DebitCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub ChangeDebitCardInformation3Async(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal userState As Object)
        ' The completion delegate is created on first use and kept in a field, so later async
        ' calls of this operation on the same instance reuse it instead of allocating a new one.
        If (Me.ChangeDebitCardInformation3OperationCompleted Is Nothing) Then
            ' Points the delegate at the private handler that turns the generic completion
            ' arguments into this operation's typed event.
            Me.ChangeDebitCardInformation3OperationCompleted = AddressOf Me.OnChangeDebitCardInformation3OperationCompleted
        End If
        ' InvokeAsync captures the caller's synchronization context, so the completion delegate,
        ' and with it the Completed event, runs on that context (for example a UI thread) rather
        ' than on a worker thread. userState travels with the request, comes back in the event
        ' arguments, and is the key CancelAsync takes to cancel this particular call.
        Me.InvokeAsync("ChangeDebitCardInformation3", New Object() {DebitLibrary, DebitCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode}, Me.ChangeDebitCardInformation3OperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Receives the completion notice from InvokeAsync; arg is the InvokeCompletedEventArgs that
    ''' the base class builds for the finished request.
    ''' </summary>
    Private Sub OnChangeDebitCardInformation3OperationCompleted(ByVal arg As Object)
        ' ChangeDebitCardInformation3CompletedEvent is the hidden delegate field behind the
        ' Completed event. When no handler is attached, no event arguments are built and the
        ' result, including any error, is dropped without notice.
        If (Not (Me.ChangeDebitCardInformation3CompletedEvent) Is Nothing) Then
            ' The cast is needed because the callback delegate passes its argument as Object.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results holds the raw response array, Error is set when the request failed, and
            ' Cancelled is set when CancelAsync stopped it, so a handler should check Error and
            ' Cancelled before it relies on the result.
            RaiseEvent ChangeDebitCardInformation3Completed(Me, New ChangeDebitCardInformation3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.cardservice.example/SecureService/DebitCards/ChangeDebitCardInformation4", RequestNamespace:="https://secure.cardservice.example/SecureService/DebitCards", ResponseNamespace:="https://secure.cardservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ChangeDebitCardInformation4(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal Birthdate As Date, ByVal TokenCredentials As AccessTokenAnswerComponents) As clWSDebitRelease
        ' Same positional serialization as version 3 with 24 values; the two new ones come last.
        ' Birthdate is a Date value type, so an unset Birthdate is sent as the default Date and
        ' never omitted. TokenCredentials goes out as a nested element built from its public
        ' members.
        Dim results() As Object = Me.Invoke("ChangeDebitCardInformation4", New Object() {DebitLibrary, DebitCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode, Birthdate, TokenCredentials})
        ' Slot 0 is the sole return value; version 4 returns the same result type as version 3.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    '''<remarks/>
    Public Function BeginChangeDebitCardInformation4(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal Birthdate As Date, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The 24-value array must match the blocking form's order exactly, because both calls map
        ' positions onto the same parameter metadata by operation name.
        Return Me.BeginInvoke("ChangeDebitCardInformation4", New Object() {DebitLibrary, DebitCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode, Birthdate, TokenCredentials}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndChangeDebitCardInformation4(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        ' Rethrows any failure from the request and requires the IAsyncResult from
        ' BeginChangeDebitCardInformation4.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The result is unpacked exactly as in the blocking version 4 call.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    '''<remarks/>
    Public Overloads Sub ChangeDebitCardInformation4Async(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal Birthdate As Date, ByVal TokenCredentials As AccessTokenAnswerComponents)
        ' Delegates with a Nothing userState, so a handler cannot distinguish concurrent version 4
        ' calls made through this overload.
        Me.ChangeDebitCardInformation4Async(DebitLibrary, DebitCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode, Birthdate, TokenCredentials, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub ChangeDebitCardInformation4Async(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal Birthdate As Date, ByVal TokenCredentials As AccessTokenAnswerComponents, ByVal userState As Object)
        ' The version 4 delegate field is separate from the version 3 one, so each operation keeps
        ' its own callback and raises only its own Completed event.
        If (Me.ChangeDebitCardInformation4OperationCompleted Is Nothing) Then
            ' Created once per instance and reused by every later version 4 async call.
            Me.ChangeDebitCardInformation4OperationCompleted = AddressOf Me.OnChangeDebitCardInformation4OperationCompleted
        End If
        ' Sends the same 24 values as the blocking form, on the captured synchronization context,
        ' with userState as the cancellation and matching key.
        Me.InvokeAsync("ChangeDebitCardInformation4", New Object() {DebitLibrary, DebitCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode, Birthdate, TokenCredentials}, Me.ChangeDebitCardInformation4OperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises the version 4 Completed event from the base class's completion notice.
    ''' </summary>
    Private Sub OnChangeDebitCardInformation4OperationCompleted(ByVal arg As Object)
        ' Skips all work when nothing subscribes to ChangeDebitCardInformation4Completed, so
        ' unobserved results and errors are discarded.
        If (Not (Me.ChangeDebitCardInformation4CompletedEvent) Is Nothing) Then
            ' Unpacks the generic completion data that InvokeAsync supplies.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Passes the results, error, cancel flag and user state straight through; none of them
            ' is inspected here.
            RaiseEvent ChangeDebitCardInformation4Completed(Me, New ChangeDebitCardInformation4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.cardservice.example/SecureService/DebitCards/LoadDebitCard", RequestNamespace:="https://secure.cardservice.example/SecureService/DebitCards", ResponseNamespace:="https://secure.cardservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function LoadDebitCard(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte) As clWSDebitRelease
        ' Sends 10 values. The second slot goes out under the SiteCode element, while versions 3
        ' onward send DebitCode in that position, so the two families are not interchangeable.
        ' LoadAmount travels as text exactly as the caller formats it; no numeric conversion or
        ' validation happens in this class.
        Dim results() As Object = Me.Invoke("LoadDebitCard", New Object() {DebitLibrary, SiteCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN})
        ' Returns the same result type as the card-information operations, taken from slot 0 of
        ' the response array.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    '''<remarks/>
    Public Function BeginLoadDebitCard(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the 10-value LoadDebitCard request in the background; base64 encoding of the
        ' track and KSN arrays still comes from the blocking method's attributes.
        Return Me.BeginInvoke("LoadDebitCard", New Object() {DebitLibrary, SiteCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndLoadDebitCard(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        ' Waits for and completes the request started by BeginLoadDebitCard, rethrowing any fault
        ' it raised.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Slot 0 carries the returned object; there are no out parameters.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    '''<remarks/>
    Public Overloads Sub LoadDebitCardAsync(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte)
        ' Convenience overload that forwards with a Nothing userState.
        Me.LoadDebitCardAsync(DebitLibrary, SiteCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub LoadDebitCardAsync(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal userState As Object)
        ' Lazily creates the LoadDebitCard completion delegate, once per instance.
        If (Me.LoadDebitCardOperationCompleted Is Nothing) Then
            ' Binds the delegate to the handler that raises LoadDebitCardCompleted.
            Me.LoadDebitCardOperationCompleted = AddressOf Me.OnLoadDebitCardOperationCompleted
        End If
        ' The argument order matches the blocking LoadDebitCard signature; the event is raised on
        ' the caller's captured synchronization context.
        Me.InvokeAsync("LoadDebitCard", New Object() {DebitLibrary, SiteCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN}, Me.LoadDebitCardOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Converts the base class's completion notice into the LoadDebitCardCompleted event.
    ''' </summary>
    Private Sub OnLoadDebitCardOperationCompleted(ByVal arg As Object)
        ' With no subscriber attached, the outcome of the request, including any error, is
        ' silently dropped.
        If (Not (Me.LoadDebitCardCompletedEvent) Is Nothing) Then
            ' The callback argument arrives as Object and is cast to its known completion type.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are forwarded unchanged to the typed event
            ' arguments.
            RaiseEvent LoadDebitCardCompleted(Me, New LoadDebitCardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.cardservice.example/SecureService/DebitCards/LoadDebitCard2", RequestNamespace:="https://secure.cardservice.example/SecureService/DebitCards", ResponseNamespace:="https://secure.cardservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function LoadDebitCard2(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String) As clWSDebitRelease
        ' Sends 13 values: LoadDebitCard's ten, still with SiteCode second, followed by ANI,
        ' AgentNumber and ClientID after KSN.
        Dim results() As Object = Me.Invoke("LoadDebitCard2", New Object() {DebitLibrary, SiteCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID})
        ' Slot 0 holds the returned object for LoadDebitCard2.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    '''<remarks/>
    Public Function BeginLoadDebitCard2(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same 13-value order as the blocking LoadDebitCard2; a mismatch would send values under
        ' the wrong element names.
        Return Me.BeginInvoke("LoadDebitCard2", New Object() {DebitLibrary, SiteCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndLoadDebitCard2(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        ' Finishes a request started by BeginLoadDebitCard2 and surfaces any failure as an
        ' exception here.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Unpacked like every other result in this class.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    '''<remarks/>
    Public Overloads Sub LoadDebitCard2Async(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String)
        ' Supplies Nothing as userState, so UserState in the event arguments will be Nothing.
        Me.LoadDebitCard2Async(DebitLibrary, SiteCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub LoadDebitCard2Async(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal userState As Object)
        ' The LoadDebitCard2 delegate is built on first use and reused for later calls on this
        ' instance.
        If (Me.LoadDebitCard2OperationCompleted Is Nothing) Then
            ' Binds to the LoadDebitCard2 handler, which raises only LoadDebitCard2Completed.
            Me.LoadDebitCard2OperationCompleted = AddressOf Me.OnLoadDebitCard2OperationCompleted
        End If
        ' Posts the 13-value request; userState lets CancelAsync target this call and lets the
        ' handler tell it apart.
        Me.InvokeAsync("LoadDebitCard2", New Object() {DebitLibrary, SiteCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID}, Me.LoadDebitCard2OperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Translates the LoadDebitCard2 completion notice into its typed event.
    ''' </summary>
    Private Sub OnLoadDebitCard2OperationCompleted(ByVal arg As Object)
        ' Nothing is raised, and the result is discarded, when no handler is attached.
        If (Not (Me.LoadDebitCard2CompletedEvent) Is Nothing) Then
            ' Casts the Object callback argument back to the completion data InvokeAsync produced.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Passes the raw results and status through; a handler should check Error and
            ' Cancelled first.
            RaiseEvent LoadDebitCard2Completed(Me, New LoadDebitCard2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.cardservice.example/SecureService/DebitCards/LoadDebitCard3", RequestNamespace:="https://secure.cardservice.example/SecureService/DebitCards", ResponseNamespace:="https://secure.cardservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function LoadDebitCard3(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String) As clWSDebitRelease
        ' Sends 14 values: the second slot is now DebitCode rather than SiteCode, and
        ' CreditCardCode follows ClientID, matching the tail of the version 3 card-information
        ' call.
        Dim results() As Object = Me.Invoke("LoadDebitCard3", New Object() {DebitLibrary, DebitCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode})
        ' Slot 0 is the sole result.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    '''<remarks/>
    Public Function BeginLoadDebitCard3(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The 14 values are sent in the same order as the blocking LoadDebitCard3; the callback
        ' and state ride along outside the SOAP body.
        Return Me.BeginInvoke("LoadDebitCard3", New Object() {DebitLibrary, DebitCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndLoadDebitCard3(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        ' Completes a LoadDebitCard3 request and rethrows any fault it ended with.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Same unpacking of slot 0 as the blocking form.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    '''<remarks/>
    Public Overloads Sub LoadDebitCard3Async(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String)
        ' Forwards with Nothing as userState.
        Me.LoadDebitCard3Async(DebitLibrary, DebitCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub LoadDebitCard3Async(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal userState As Object)
        ' The LoadDebitCard3 delegate field is set once and then reused.
        If (Me.LoadDebitCard3OperationCompleted Is Nothing) Then
            ' Binds to the handler that raises LoadDebitCard3Completed.
            Me.LoadDebitCard3OperationCompleted = AddressOf Me.OnLoadDebitCard3OperationCompleted
        End If
        ' Sends the 14 values asynchronously; the event is raised on the captured synchronization
        ' context.
        Me.InvokeAsync("LoadDebitCard3", New Object() {DebitLibrary, DebitCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode}, Me.LoadDebitCard3OperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises LoadDebitCard3Completed from the base class's completion data.
    ''' </summary>
    Private Sub OnLoadDebitCard3OperationCompleted(ByVal arg As Object)
        ' Without a subscriber, the request's outcome is dropped without any event.
        If (Not (Me.LoadDebitCard3CompletedEvent) Is Nothing) Then
            ' The callback receives Object, so the known completion type is recovered by a cast.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards results, error, cancel flag and state unchanged.
            RaiseEvent LoadDebitCard3Completed(Me, New LoadDebitCard3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.cardservice.example/SecureService/DebitCards/LoadDebitCard4", RequestNamespace:="https://secure.cardservice.example/SecureService/DebitCards", ResponseNamespace:="https://secure.cardservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function LoadDebitCard4(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal ResidentID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Suffix As String) As clWSDebitRelease
        ' Sends 19 values. The cardholder name follows CreditCardCode in the order ResidentID,
        ' FirstName, MiddleName, LastName, Suffix, whereas the card-information calls put LastName
        ' before FirstName near the start, so positional edits must follow each signature
        ' separately.
        Dim results() As Object = Me.Invoke("LoadDebitCard4", New Object() {DebitLibrary, DebitCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode, ResidentID, FirstName, MiddleName, LastName, Suffix})
        ' Slot 0 carries the returned object.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    '''<remarks/>
    Public Function BeginLoadDebitCard4(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal ResidentID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Suffix As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The 19-value array must mirror the blocking LoadDebitCard4 order, including the name
        ' fields after CreditCardCode.
        Return Me.BeginInvoke("LoadDebitCard4", New Object() {DebitLibrary, DebitCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode, ResidentID, FirstName, MiddleName, LastName, Suffix}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndLoadDebitCard4(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        ' Waits for and ends a LoadDebitCard4 request, surfacing any failure here.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Unpacks slot 0 as in every other operation.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    '''<remarks/>
    Public Overloads Sub LoadDebitCard4Async(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal ResidentID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Suffix As String)
        ' Forwards with a Nothing userState, so overlapping calls through this overload cannot be
        ' told apart in the handler.
        Me.LoadDebitCard4Async(DebitLibrary, DebitCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode, ResidentID, FirstName, MiddleName, LastName, Suffix, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub LoadDebitCard4Async(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal ResidentID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Suffix As String, ByVal userState As Object)
        ' The LoadDebitCard4 delegate is created on first use and kept for later calls.
        If (Me.LoadDebitCard4OperationCompleted Is Nothing) Then
            ' Binds to the handler that raises LoadDebitCard4Completed.
            Me.LoadDebitCard4OperationCompleted = AddressOf Me.OnLoadDebitCard4OperationCompleted
        End If
        ' Posts the 19-value request; userState is the key for CancelAsync and for matching the
        ' completion.
        Me.InvokeAsync("LoadDebitCard4", New Object() {DebitLibrary, DebitCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode, ResidentID, FirstName, MiddleName, LastName, Suffix}, Me.LoadDebitCard4OperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Turns the LoadDebitCard4 completion notice into its typed event.
    ''' </summary>
    Private Sub OnLoadDebitCard4OperationCompleted(ByVal arg As Object)
        ' When no handler is attached, nothing is raised and the result is discarded.
        If (Not (Me.LoadDebitCard4CompletedEvent) Is Nothing) Then
            ' Recovers the completion data from the Object callback argument.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards Results, Error, Cancelled and UserState without inspecting them.
            RaiseEvent LoadDebitCard4Completed(Me, New LoadDebitCard4CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.cardservice.example/SecureService/DebitCards/LoadDebitCard5", RequestNamespace:="https://secure.cardservice.example/SecureService/DebitCards", ResponseNamespace:="https://secure.cardservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function LoadDebitCard5(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal ResidentID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Suffix As String, ByVal ResidentGUID As System.Guid, ByVal TokenCredentials As AccessTokenAnswerComponents) As clWSDebitRelease
        ' Sends 21 values: the version 4 list plus ResidentGUID and TokenCredentials at the end.
        ' ResidentGUID is a value type, so it is always written and cannot be left out by passing
        ' Nothing. TokenCredentials is serialized as a nested element in the same way as in
        ' ChangeDebitCardInformation4.
        Dim results() As Object = Me.Invoke("LoadDebitCard5", New Object() {DebitLibrary, DebitCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode, ResidentID, FirstName, MiddleName, LastName, Suffix, ResidentGUID, TokenCredentials})
        ' As with the other operations, slot 0 of the response array is the returned object.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
End Class
