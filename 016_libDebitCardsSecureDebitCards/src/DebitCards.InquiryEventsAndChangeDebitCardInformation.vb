' Client-side SOAP proxy that sends debit-card update requests to a remote web service and returns
' the service's clWSDebitRelease reply. It declares completion events for several inquiry and
' lookup operations, and implements ChangeDebitCardInformation and ChangeDebitCardInformation2 in
' three calling styles: a blocking call, a Begin/End pair built on IAsyncResult, and an
' event-based Async call that raises a Completed event. Every style packs the arguments into an
' object array whose order must match the parameter list of the synchronous method carrying the
' SoapDocumentMethod attribute, and every style reads the reply from element 0 of the returned
' array. The event-based path lazily stores one completion delegate per operation in a field, and
' that delegate is shared by all later calls on the same proxy instance.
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
    Public Event DebitCardInquiryCompleted As DebitCardInquiryCompletedEventHandler
    
    '''<remarks/>
    Public Event DebitCardInquiry2Completed As DebitCardInquiry2CompletedEventHandler
    
    '''<remarks/>
    Public Event DebitCardInquiry3Completed As DebitCardInquiry3CompletedEventHandler
    
    '''<remarks/>
    Public Event DebitCardInquiry4Completed As DebitCardInquiry4CompletedEventHandler
    
    '''<remarks/>
    Public Event LookupTransysaACHCompleted As LookupTransysaACHCompletedEventHandler
    
    '''<remarks/>
    Public Event LoadOldDebitReleasesCompleted As LoadOldDebitReleasesCompletedEventHandler
    
    '''<remarks/>
    Public Event GetLast4DigitCardNumbersCompleted As GetLast4DigitCardNumbersCompletedEventHandler
    
    '''<remarks/>
    Public Event GetLast4DigitCardNumbersWithinRangeCompleted As GetLast4DigitCardNumbersWithinRangeCompletedEventHandler
    
    '''<remarks/>
    Public Event GetPhysicalVirtualPairsCompleted As GetPhysicalVirtualPairsCompletedEventHandler
    
    '''<remarks/>
    Public Event GetVirtualCardBalanceCompleted As GetVirtualCardBalanceCompletedEventHandler
    
    '''<remarks/>
    Public Event SaveVirtualCardCompleted As SaveVirtualCardCompletedEventHandler
    
    '''<remarks/>
    Public Event GetACHDaysForReconcileCompleted As GetACHDaysForReconcileCompletedEventHandler
    
    '''<remarks/>
    Public Event GetReconcileTransactionsCompleted As GetReconcileTransactionsCompletedEventHandler
    
    '''<remarks/>
    Public Event TestTransysaCredentialsCompleted As TestTransysaCredentialsCompletedEventHandler
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.debitservice.example/SecureService/DebitCards/ChangeDebitCardInformation", RequestNamespace:="https://secure.debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://secure.debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ChangeDebitCardInformation(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte) As clWSDebitRelease
        ' Invoke matches the array to the parameters of this method by position, so reordering
        ' either the array or the parameter list silently sends values under the wrong SOAP
        ' element names; the three byte arrays travel as base64 because of their XmlElement
        ' attributes. The call blocks until the response arrives, and a fault returned by the
        ' service surfaces as a SoapException.
        Dim results() As Object = Me.Invoke("ChangeDebitCardInformation", New Object() {DebitLibrary, SiteCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN})
        ' With the wrapped style and no ByRef parameters, the results array carries only the
        ' return value. A missing return element passes through as Nothing, while a value of
        ' another type makes CType throw InvalidCastException.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    '''<remarks/>
    Public Function BeginChangeDebitCardInformation(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Returns at once; the callback runs when the response arrives, and asyncState comes back
        ' through the AsyncState property of the returned IAsyncResult. The SOAP action and
        ' namespaces are taken from the synchronous method of the same name, which is why this
        ' method carries no attribute.
        Return Me.BeginInvoke("ChangeDebitCardInformation", New Object() {DebitLibrary, SiteCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndChangeDebitCardInformation(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        ' The IAsyncResult must be the one returned by the matching Begin call. EndInvoke waits if
        ' the call is still running and rethrows any error the call raised, so failures appear
        ' here rather than in Begin.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Unpacking and casting match the synchronous method, so both paths return the same object
        ' for the same reply.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    '''<remarks/>
    Public Overloads Sub ChangeDebitCardInformationAsync(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte)
        ' Convenience overload that passes Nothing as userState, so a completion handler cannot
        ' tell this call apart from others started the same way.
        Me.ChangeDebitCardInformationAsync(DebitLibrary, SiteCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub ChangeDebitCardInformationAsync(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal userState As Object)
        ' The delegate is created only on the first Async call and then reused, so every call of
        ' this operation funnels into the same completion method.
        If (Me.ChangeDebitCardInformationOperationCompleted Is Nothing) Then
            Me.ChangeDebitCardInformationOperationCompleted = AddressOf Me.OnChangeDebitCardInformationOperationCompleted
        End If
        ' InvokeAsync returns without waiting and later calls the stored delegate through the
        ' synchronization context captured here, so a call started on a UI thread completes on
        ' that thread. userState is handed back unchanged in the completion arguments.
        Me.InvokeAsync("ChangeDebitCardInformation", New Object() {DebitLibrary, SiteCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN}, Me.ChangeDebitCardInformationOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Receives the InvokeCompletedEventArgs that InvokeAsync passes in as a plain Object.
    ''' </summary>
    Private Sub OnChangeDebitCardInformationOperationCompleted(ByVal arg As Object)
        ' ChangeDebitCardInformationCompletedEvent is the hidden delegate field Visual Basic
        ' creates for the event. It is Nothing when no handler is attached, in which case the
        ' results and any error from the call are dropped without notice.
        If (Not (Me.ChangeDebitCardInformationCompletedEvent) Is Nothing) Then
            ' The cast cannot fail here, because this method is reached only through the delegate
            ' handed to InvokeAsync.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The error and cancellation flags travel alongside the raw results array, so a failed
            ' or cancelled call still raises the event, and handlers have to check those flags
            ' before using the reply.
            RaiseEvent ChangeDebitCardInformationCompleted(Me, New ChangeDebitCardInformationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://secure.debitservice.example/SecureService/DebitCards/ChangeDebitCardInformation2", RequestNamespace:="https://secure.debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://secure.debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ChangeDebitCardInformation2(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String) As clWSDebitRelease
        ' Same request as the first operation with ANI, AgentNumber and ClientID appended after
        ' KSN. Because binding is positional, the three new values must stay last in both the
        ' array and the parameter list.
        Dim results() As Object = Me.Invoke("ChangeDebitCardInformation2", New Object() {DebitLibrary, SiteCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID})
        ' As in the first operation, only the return value is present, and it is cast to the same
        ' reply type.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    '''<remarks/>
    Public Function BeginChangeDebitCardInformation2(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Keeps the 21 request values in the same order as the synchronous method, followed by the
        ' callback and state that BeginInvoke consumes separately.
        Return Me.BeginInvoke("ChangeDebitCardInformation2", New Object() {DebitLibrary, SiteCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndChangeDebitCardInformation2(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        ' Must receive the IAsyncResult from BeginChangeDebitCardInformation2; any error from the
        ' remote call is rethrown here.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Unpacks the reply exactly as the synchronous version does.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    '''<remarks/>
    Public Overloads Sub ChangeDebitCardInformation2Async(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String)
        ' Forwards with a Nothing userState, as the first operation's short overload does.
        Me.ChangeDebitCardInformation2Async(DebitLibrary, SiteCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub ChangeDebitCardInformation2Async(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal userState As Object)
        ' This operation keeps its own delegate field, separate from the first operation's, so
        ' completions of the two operations raise their own events.
        If (Me.ChangeDebitCardInformation2OperationCompleted Is Nothing) Then
            ' Created once per proxy instance and reused by every later call of this operation.
            Me.ChangeDebitCardInformation2OperationCompleted = AddressOf Me.OnChangeDebitCardInformation2OperationCompleted
        End If
        ' Starts the request without blocking; completion is marshalled to the captured context
        ' and routed to the method below together with userState.
        Me.InvokeAsync("ChangeDebitCardInformation2", New Object() {DebitLibrary, SiteCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID}, Me.ChangeDebitCardInformation2OperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Completion target registered above; it receives the InvokeCompletedEventArgs as an Object.
    ''' </summary>
    Private Sub OnChangeDebitCardInformation2OperationCompleted(ByVal arg As Object)
        ' Hidden event delegate field; when it is Nothing, the outcome of the call is discarded.
        If (Not (Me.ChangeDebitCardInformation2CompletedEvent) Is Nothing) Then
            ' The argument always comes from InvokeAsync through the delegate field, so the cast
            ' is expected to hold.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the results, error, cancel flag and userState in the operation-specific
            ' arguments and notifies every handler attached to
            ' ChangeDebitCardInformation2Completed.
            RaiseEvent ChangeDebitCardInformation2Completed(Me, New ChangeDebitCardInformation2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
End Class
