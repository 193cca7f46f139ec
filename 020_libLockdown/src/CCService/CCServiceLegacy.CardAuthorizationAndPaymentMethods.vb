' Wraps a set of remote SOAP operations for card authorization, saving swiped cards, listing,
' fetching and deleting stored payment methods, and reading transaction results, so callers can
' invoke them like local methods. Every operation comes in three call styles: a blocking call, a
' Begin/End pair that returns an IAsyncResult, and an Async overload pair that reports through a
' Completed event. All three pass the same operation name string to the base
' SoapHttpClientProtocol, which uses that name to find the SOAP attributes on the blocking method.
' The Async style keeps one completion delegate field per operation, created on first use and
' reused after that.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CCService

    Partial Public Class CCServiceLegacy
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Sets the SOAPAction value and the request and response namespaces for this operation.
        ''' Literal use with Wrapped style means the arguments go out as child elements of one
        ''' wrapper element named after the method, in parameter order. The Begin and Async variants
        ''' below carry no attribute of their own. They get this mapping only because they pass the
        ''' same "AuthorizeCreditCard" string, so a rename must change the method and every string
        ''' together.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.payportal.example/Legacy/AuthorizeCreditCard", RequestNamespace:="http://secure.payportal.example/Legacy", ResponseNamespace:="http://secure.payportal.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function AuthorizeCreditCard(ByVal Testmode As Boolean, ByVal Password As String, ByVal DepositorGUID As System.Guid, ByVal RecipientGUID As System.Guid, ByVal Request As clCCAuthorizeRequest, ByVal Credentials As AccessTokenAnswerComponents) As CCAuthorizeResponse
            ' Blocks until the server replies. The object array must list the arguments in the
            ' same order as this method's parameters, because the base class pairs them by
            ' position with the parameter metadata it reads from this method. A SOAP fault from
            ' the server comes back as a SoapException and is not returned as a value.
            Dim results() As Object = Me.Invoke("AuthorizeCreditCard", New Object() {Testmode, Password, DepositorGUID, RecipientGUID, Request, Credentials})
            ' The base class puts the operation's return value first in the results array. The
            ' cast fails at run time if the deserialized element is not a CCAuthorizeResponse.
            Return CType(results(0), CCAuthorizeResponse)
        End Function

        ''' <summary>
        ''' Starts the same request without blocking and returns at once. The callback, if any, runs
        ''' when the reply arrives, and asyncState is handed back through the IAsyncResult. The
        ''' caller must later pass the returned IAsyncResult to EndAuthorizeCreditCard to get the
        ''' result or see any error.
        ''' </summary>
        Public Function BeginAuthorizeCreditCard(ByVal Testmode As Boolean, ByVal Password As String, ByVal DepositorGUID As System.Guid, ByVal RecipientGUID As System.Guid, ByVal Request As clCCAuthorizeRequest, ByVal Credentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AuthorizeCreditCard", New Object() {Testmode, Password, DepositorGUID, RecipientGUID, Request, Credentials}, callback, asyncState)
        End Function

        Public Function EndAuthorizeCreditCard(ByVal asyncResult As System.IAsyncResult) As CCAuthorizeResponse
            ' Waits if the call is still running. Any transport error or SOAP fault from the call
            ' is thrown here, not in the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), CCAuthorizeResponse)
        End Function

        ''' <summary>
        ''' A convenience overload that passes Nothing as the user state. A caller using it cannot
        ''' tell apart, or cancel one by one, several authorizations that are running at the same
        ''' time.
        ''' </summary>
        Public Overloads Sub AuthorizeCreditCardAsync(ByVal Testmode As Boolean, ByVal Password As String, ByVal DepositorGUID As System.Guid, ByVal RecipientGUID As System.Guid, ByVal Request As clCCAuthorizeRequest, ByVal Credentials As AccessTokenAnswerComponents)
            Me.AuthorizeCreditCardAsync(Testmode, Password, DepositorGUID, RecipientGUID, Request, Credentials, Nothing)
        End Sub

        Public Overloads Sub AuthorizeCreditCardAsync(ByVal Testmode As Boolean, ByVal Password As String, ByVal DepositorGUID As System.Guid, ByVal RecipientGUID As System.Guid, ByVal Request As clCCAuthorizeRequest, ByVal Credentials As AccessTokenAnswerComponents, ByVal userState As Object)
            ' The completion delegate is created on the first async call and then reused, so
            ' repeated calls do not allocate a new delegate each time.
            If (Me.AuthorizeCreditCardOperationCompleted Is Nothing) Then
                Me.AuthorizeCreditCardOperationCompleted = AddressOf Me.OnAuthorizeCreditCardOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context. When the call finishes,
            ' it calls the cached delegate there, so a UI caller gets the completion on its own
            ' thread. The userState value is what comes back to the handler and what CancelAsync
            ' uses to pick a call.
            Me.InvokeAsync("AuthorizeCreditCard", New Object() {Testmode, Password, DepositorGUID, RecipientGUID, Request, Credentials}, Me.AuthorizeCreditCardOperationCompleted, userState)
        End Sub

        Private Sub OnAuthorizeCreditCardOperationCompleted(ByVal arg As Object)
            ' Reads the event's backing field so nothing is built when no handler is attached. In
            ' that case the reply, including any error, is dropped without notice.
            If (Not (Me.AuthorizeCreditCardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the results array, error, cancel flag and user state into the operation's
                ' own event args type. Handlers should check Error and Cancelled before they read
                ' the result.
                RaiseEvent AuthorizeCreditCardCompleted(Me, New AuthorizeCreditCardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same mapping as AuthorizeCreditCard under its own action and wrapper name. This
        ''' operation takes no Credentials argument, so its wrapper has five child elements instead
        ''' of six.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.payportal.example/Legacy/AuthorizeCreditCard2", RequestNamespace:="http://secure.payportal.example/Legacy", ResponseNamespace:="http://secure.payportal.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function AuthorizeCreditCard2(ByVal Testmode As Boolean, ByVal Password As String, ByVal DepositorGUID As System.Guid, ByVal RecipientGUID As System.Guid, ByVal Request As clCCAuthorizeRequest) As CCAuthorizeResponse
            ' Five arguments in parameter order. Adding a parameter here means changing the array
            ' in all three call styles below.
            Dim results() As Object = Me.Invoke("AuthorizeCreditCard2", New Object() {Testmode, Password, DepositorGUID, RecipientGUID, Request})
            Return CType(results(0), CCAuthorizeResponse)
        End Function

        ''' <summary>
        ''' The Begin form sends the same five-element array, so its order must match the blocking
        ''' method's parameter list exactly.
        ''' </summary>
        Public Function BeginAuthorizeCreditCard2(ByVal Testmode As Boolean, ByVal Password As String, ByVal DepositorGUID As System.Guid, ByVal RecipientGUID As System.Guid, ByVal Request As clCCAuthorizeRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AuthorizeCreditCard2", New Object() {Testmode, Password, DepositorGUID, RecipientGUID, Request}, callback, asyncState)
        End Function

        Public Function EndAuthorizeCreditCard2(ByVal asyncResult As System.IAsyncResult) As CCAuthorizeResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), CCAuthorizeResponse)
        End Function

        ''' <summary>
        ''' Forwards with a Nothing user state to the full overload below.
        ''' </summary>
        Public Overloads Sub AuthorizeCreditCard2Async(ByVal Testmode As Boolean, ByVal Password As String, ByVal DepositorGUID As System.Guid, ByVal RecipientGUID As System.Guid, ByVal Request As clCCAuthorizeRequest)
            Me.AuthorizeCreditCard2Async(Testmode, Password, DepositorGUID, RecipientGUID, Request, Nothing)
        End Sub

        ''' <summary>
        ''' The delegate cache here is separate from the one AuthorizeCreditCard uses. Each
        ''' operation's completion goes only to its own Completed event.
        ''' </summary>
        Public Overloads Sub AuthorizeCreditCard2Async(ByVal Testmode As Boolean, ByVal Password As String, ByVal DepositorGUID As System.Guid, ByVal RecipientGUID As System.Guid, ByVal Request As clCCAuthorizeRequest, ByVal userState As Object)
            If (Me.AuthorizeCreditCard2OperationCompleted Is Nothing) Then
                Me.AuthorizeCreditCard2OperationCompleted = AddressOf Me.OnAuthorizeCreditCard2OperationCompleted
            End If
            Me.InvokeAsync("AuthorizeCreditCard2", New Object() {Testmode, Password, DepositorGUID, RecipientGUID, Request}, Me.AuthorizeCreditCard2OperationCompleted, userState)
        End Sub

        Private Sub OnAuthorizeCreditCard2OperationCompleted(ByVal arg As Object)
            ' With no handler attached, an async AuthorizeCreditCard2 call finishes silently.
            If (Not (Me.AuthorizeCreditCard2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AuthorizeCreditCard2Completed(Me, New AuthorizeCreditCard2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Adds three byte-array parameters. The XmlElement attribute marks each one as
        ''' base64Binary, so the bytes travel as base64 text inside their elements. The response is
        ''' a separate type from the plain authorize operations, and the mapping holds only while
        ''' the other variants pass the string "AuthorizeCreditCardEncrypted".
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.payportal.example/Legacy/AuthorizeCreditCardEncrypted", RequestNamespace:="http://secure.payportal.example/Legacy", ResponseNamespace:="http://secure.payportal.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function AuthorizeCreditCardEncrypted(ByVal Testmode As Boolean, ByVal Password As String, ByVal DepositorGUID As System.Guid, ByVal RecipientGUID As System.Guid, ByVal Request As clCCAuthorizeRequest, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal Credentials As AccessTokenAnswerComponents) As CCAuthorizeEncryptedResponse
            ' Nine arguments. The three byte arrays sit between Request and Credentials, matching
            ' their position in the parameter list. Moving one would send its bytes under another
            ' element's name.
            Dim results() As Object = Me.Invoke("AuthorizeCreditCardEncrypted", New Object() {Testmode, Password, DepositorGUID, RecipientGUID, Request, EncryptedTrack1, EncryptedTrack2, KSN, Credentials})
            ' Casts to CCAuthorizeEncryptedResponse, not CCAuthorizeResponse. Code that handles
            ' both kinds of authorization cannot share one cast.
            Return CType(results(0), CCAuthorizeEncryptedResponse)
        End Function

        ''' <summary>
        ''' The Begin and Async signatures leave out the base64Binary attributes. They still
        ''' serialize the same way because serialization follows the blocking method found through
        ''' the operation name.
        ''' </summary>
        Public Function BeginAuthorizeCreditCardEncrypted(ByVal Testmode As Boolean, ByVal Password As String, ByVal DepositorGUID As System.Guid, ByVal RecipientGUID As System.Guid, ByVal Request As clCCAuthorizeRequest, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal Credentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AuthorizeCreditCardEncrypted", New Object() {Testmode, Password, DepositorGUID, RecipientGUID, Request, EncryptedTrack1, EncryptedTrack2, KSN, Credentials}, callback, asyncState)
        End Function

        Public Function EndAuthorizeCreditCardEncrypted(ByVal asyncResult As System.IAsyncResult) As CCAuthorizeEncryptedResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), CCAuthorizeEncryptedResponse)
        End Function

        Public Overloads Sub AuthorizeCreditCardEncryptedAsync(ByVal Testmode As Boolean, ByVal Password As String, ByVal DepositorGUID As System.Guid, ByVal RecipientGUID As System.Guid, ByVal Request As clCCAuthorizeRequest, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal Credentials As AccessTokenAnswerComponents)
            Me.AuthorizeCreditCardEncryptedAsync(Testmode, Password, DepositorGUID, RecipientGUID, Request, EncryptedTrack1, EncryptedTrack2, KSN, Credentials, Nothing)
        End Sub

        Public Overloads Sub AuthorizeCreditCardEncryptedAsync(ByVal Testmode As Boolean, ByVal Password As String, ByVal DepositorGUID As System.Guid, ByVal RecipientGUID As System.Guid, ByVal Request As clCCAuthorizeRequest, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal Credentials As AccessTokenAnswerComponents, ByVal userState As Object)
            ' Lazily creates the delegate for the encrypted-authorize completion. Later calls on
            ' this instance reuse it.
            If (Me.AuthorizeCreditCardEncryptedOperationCompleted Is Nothing) Then
                Me.AuthorizeCreditCardEncryptedOperationCompleted = AddressOf Me.OnAuthorizeCreditCardEncryptedOperationCompleted
            End If
            ' The argument array must stay in the same nine-element order as in the blocking and
            ' Begin forms.
            Me.InvokeAsync("AuthorizeCreditCardEncrypted", New Object() {Testmode, Password, DepositorGUID, RecipientGUID, Request, EncryptedTrack1, EncryptedTrack2, KSN, Credentials}, Me.AuthorizeCreditCardEncryptedOperationCompleted, userState)
        End Sub

        Private Sub OnAuthorizeCreditCardEncryptedOperationCompleted(ByVal arg As Object)
            If (Not (Me.AuthorizeCreditCardEncryptedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AuthorizeCreditCardEncryptedCompleted(Me, New AuthorizeCreditCardEncryptedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes Password, ResidentGUID, a PaymentMethodTypes value and three base64 byte arrays,
        ''' with no Testmode flag, and returns a plain Integer. The enum travels as its member name
        ''' or its XmlEnum value, so an enum member the server does not know causes a serialization
        ''' error.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.payportal.example/Legacy/SaveSwipedCardEncrypted", RequestNamespace:="http://secure.payportal.example/Legacy", ResponseNamespace:="http://secure.payportal.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveSwipedCardEncrypted(ByVal Password As String, ByVal ResidentGUID As System.Guid, ByVal Type As PaymentMethodTypes, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Track1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Track2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal Credentials As AccessTokenAnswerComponents) As Integer
            ' Seven arguments in parameter order. Credentials comes last here, as in the encrypted
            ' authorize call.
            Dim results() As Object = Me.Invoke("SaveSwipedCardEncrypted", New Object() {Password, ResidentGUID, Type, Track1, Track2, KSN, Credentials})
            ' The reply element is deserialized as an int and unboxed by CType. A reply that
            ' cannot be read as an integer fails during deserialization, before this cast.
            Return CType(results(0), Integer)
        End Function

        Public Function BeginSaveSwipedCardEncrypted(ByVal Password As String, ByVal ResidentGUID As System.Guid, ByVal Type As PaymentMethodTypes, ByVal Track1() As Byte, ByVal Track2() As Byte, ByVal KSN() As Byte, ByVal Credentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveSwipedCardEncrypted", New Object() {Password, ResidentGUID, Type, Track1, Track2, KSN, Credentials}, callback, asyncState)
        End Function

        Public Function EndSaveSwipedCardEncrypted(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Integer)
        End Function

        Public Overloads Sub SaveSwipedCardEncryptedAsync(ByVal Password As String, ByVal ResidentGUID As System.Guid, ByVal Type As PaymentMethodTypes, ByVal Track1() As Byte, ByVal Track2() As Byte, ByVal KSN() As Byte, ByVal Credentials As AccessTokenAnswerComponents)
            Me.SaveSwipedCardEncryptedAsync(Password, ResidentGUID, Type, Track1, Track2, KSN, Credentials, Nothing)
        End Sub

        ''' <summary>
        ''' Same lazy delegate setup as the other operations, kept in this operation's own field.
        ''' </summary>
        Public Overloads Sub SaveSwipedCardEncryptedAsync(ByVal Password As String, ByVal ResidentGUID As System.Guid, ByVal Type As PaymentMethodTypes, ByVal Track1() As Byte, ByVal Track2() As Byte, ByVal KSN() As Byte, ByVal Credentials As AccessTokenAnswerComponents, ByVal userState As Object)
            If (Me.SaveSwipedCardEncryptedOperationCompleted Is Nothing) Then
                Me.SaveSwipedCardEncryptedOperationCompleted = AddressOf Me.OnSaveSwipedCardEncryptedOperationCompleted
            End If
            Me.InvokeAsync("SaveSwipedCardEncrypted", New Object() {Password, ResidentGUID, Type, Track1, Track2, KSN, Credentials}, Me.SaveSwipedCardEncryptedOperationCompleted, userState)
        End Sub

        Private Sub OnSaveSwipedCardEncryptedOperationCompleted(ByVal arg As Object)
            ' Skips building event args when nothing is subscribed to
            ' SaveSwipedCardEncryptedCompleted.
            If (Not (Me.SaveSwipedCardEncryptedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveSwipedCardEncryptedCompleted(Me, New SaveSwipedCardEncryptedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends only a user Guid and Credentials. The return type is an array, so the reply's
        ''' wrapper element holds a sequence of WSPaymentMethod2 elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.payportal.example/Legacy/GetPaymentMethodsV2", RequestNamespace:="http://secure.payportal.example/Legacy", ResponseNamespace:="http://secure.payportal.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetPaymentMethodsV2(ByVal UserGUID As System.Guid, ByVal Credentials As AccessTokenAnswerComponents) As WSPaymentMethod2()
            Dim results() As Object = Me.Invoke("GetPaymentMethodsV2", New Object() {UserGUID, Credentials})
            ' The cast is to the array type. Depending on how the server encodes an empty list,
            ' the result can be Nothing or a zero-length array, so callers should handle both.
            Return CType(results(0), WSPaymentMethod2())
        End Function

        Public Function BeginGetPaymentMethodsV2(ByVal UserGUID As System.Guid, ByVal Credentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPaymentMethodsV2", New Object() {UserGUID, Credentials}, callback, asyncState)
        End Function

        ''' <summary>
        ''' EndInvoke returns the same results array as the blocking call. The list is again in
        ''' position zero.
        ''' </summary>
        Public Function EndGetPaymentMethodsV2(ByVal asyncResult As System.IAsyncResult) As WSPaymentMethod2()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), WSPaymentMethod2())
        End Function

        Public Overloads Sub GetPaymentMethodsV2Async(ByVal UserGUID As System.Guid, ByVal Credentials As AccessTokenAnswerComponents)
            Me.GetPaymentMethodsV2Async(UserGUID, Credentials, Nothing)
        End Sub

        ''' <summary>
        ''' Passes UserGUID and Credentials to InvokeAsync in the same two-element order as the
        ''' blocking call.
        ''' </summary>
        Public Overloads Sub GetPaymentMethodsV2Async(ByVal UserGUID As System.Guid, ByVal Credentials As AccessTokenAnswerComponents, ByVal userState As Object)
            If (Me.GetPaymentMethodsV2OperationCompleted Is Nothing) Then
                Me.GetPaymentMethodsV2OperationCompleted = AddressOf Me.OnGetPaymentMethodsV2OperationCompleted
            End If
            Me.InvokeAsync("GetPaymentMethodsV2", New Object() {UserGUID, Credentials}, Me.GetPaymentMethodsV2OperationCompleted, userState)
        End Sub

        Private Sub OnGetPaymentMethodsV2OperationCompleted(ByVal arg As Object)
            ' The list reaches the handler only through GetPaymentMethodsV2CompletedEventArgs. No
            ' subscriber means the list is discarded.
            If (Not (Me.GetPaymentMethodsV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPaymentMethodsV2Completed(Me, New GetPaymentMethodsV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Looks up one payment method by a user Guid plus an Integer id. It returns a single
        ''' WSPaymentMethod2 rather than an array. A reply with no element gives Nothing, so callers
        ''' should check for it before use.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.payportal.example/Legacy/GetPaymentMethodByUniqueID", RequestNamespace:="http://secure.payportal.example/Legacy", ResponseNamespace:="http://secure.payportal.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetPaymentMethodByUniqueID(ByVal UserGUID As System.Guid, ByVal PaymentMethodID As Integer, ByVal Credentials As AccessTokenAnswerComponents) As WSPaymentMethod2
            ' Three arguments, with the Integer id between the Guid and Credentials.
            Dim results() As Object = Me.Invoke("GetPaymentMethodByUniqueID", New Object() {UserGUID, PaymentMethodID, Credentials})
            Return CType(results(0), WSPaymentMethod2)
        End Function

        Public Function BeginGetPaymentMethodByUniqueID(ByVal UserGUID As System.Guid, ByVal PaymentMethodID As Integer, ByVal Credentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPaymentMethodByUniqueID", New Object() {UserGUID, PaymentMethodID, Credentials}, callback, asyncState)
        End Function

        Public Function EndGetPaymentMethodByUniqueID(ByVal asyncResult As System.IAsyncResult) As WSPaymentMethod2
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), WSPaymentMethod2)
        End Function

        Public Overloads Sub GetPaymentMethodByUniqueIDAsync(ByVal UserGUID As System.Guid, ByVal PaymentMethodID As Integer, ByVal Credentials As AccessTokenAnswerComponents)
            Me.GetPaymentMethodByUniqueIDAsync(UserGUID, PaymentMethodID, Credentials, Nothing)
        End Sub

        ''' <summary>
        ''' The user state given here comes back on the event args. It is the only way to match a
        ''' completion to its request when several lookups overlap.
        ''' </summary>
        Public Overloads Sub GetPaymentMethodByUniqueIDAsync(ByVal UserGUID As System.Guid, ByVal PaymentMethodID As Integer, ByVal Credentials As AccessTokenAnswerComponents, ByVal userState As Object)
            If (Me.GetPaymentMethodByUniqueIDOperationCompleted Is Nothing) Then
                Me.GetPaymentMethodByUniqueIDOperationCompleted = AddressOf Me.OnGetPaymentMethodByUniqueIDOperationCompleted
            End If
            Me.InvokeAsync("GetPaymentMethodByUniqueID", New Object() {UserGUID, PaymentMethodID, Credentials}, Me.GetPaymentMethodByUniqueIDOperationCompleted, userState)
        End Sub

        Private Sub OnGetPaymentMethodByUniqueIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPaymentMethodByUniqueIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPaymentMethodByUniqueIDCompleted(Me, New GetPaymentMethodByUniqueIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Deletes a stored payment method named by a second Guid, PaymentTicket, not by the
        ''' Integer id used in GetPaymentMethodByUniqueID. The Boolean result is the server's answer
        ''' and is returned without any change.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.payportal.example/Legacy/DeletePaymentMethod", RequestNamespace:="http://secure.payportal.example/Legacy", ResponseNamespace:="http://secure.payportal.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function DeletePaymentMethod(ByVal Password As String, ByVal OwnerGUID As System.Guid, ByVal PaymentTicket As System.Guid, ByVal Credentials As AccessTokenAnswerComponents) As Boolean
            ' Four arguments: Password, OwnerGUID, PaymentTicket, then Credentials. Swapping the
            ' two Guids would still compile but send each value under the wrong element.
            Dim results() As Object = Me.Invoke("DeletePaymentMethod", New Object() {Password, OwnerGUID, PaymentTicket, Credentials})
            ' Unboxes the server's Boolean. A False result is an ordinary return, not an
            ' exception, so callers must check it.
            Return CType(results(0), Boolean)
        End Function

        Public Function BeginDeletePaymentMethod(ByVal Password As String, ByVal OwnerGUID As System.Guid, ByVal PaymentTicket As System.Guid, ByVal Credentials As AccessTokenAnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeletePaymentMethod", New Object() {Password, OwnerGUID, PaymentTicket, Credentials}, callback, asyncState)
        End Function

        Public Function EndDeletePaymentMethod(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        Public Overloads Sub DeletePaymentMethodAsync(ByVal Password As String, ByVal OwnerGUID As System.Guid, ByVal PaymentTicket As System.Guid, ByVal Credentials As AccessTokenAnswerComponents)
            Me.DeletePaymentMethodAsync(Password, OwnerGUID, PaymentTicket, Credentials, Nothing)
        End Sub

        ''' <summary>
        ''' The delete operation keeps its own cached completion delegate, separate from the other
        ''' operations.
        ''' </summary>
        Public Overloads Sub DeletePaymentMethodAsync(ByVal Password As String, ByVal OwnerGUID As System.Guid, ByVal PaymentTicket As System.Guid, ByVal Credentials As AccessTokenAnswerComponents, ByVal userState As Object)
            If (Me.DeletePaymentMethodOperationCompleted Is Nothing) Then
                Me.DeletePaymentMethodOperationCompleted = AddressOf Me.OnDeletePaymentMethodOperationCompleted
            End If
            Me.InvokeAsync("DeletePaymentMethod", New Object() {Password, OwnerGUID, PaymentTicket, Credentials}, Me.DeletePaymentMethodOperationCompleted, userState)
        End Sub

        Private Sub OnDeletePaymentMethodOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when DeletePaymentMethodCompleted has no handlers.
            If (Not (Me.DeletePaymentMethodCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeletePaymentMethodCompleted(Me, New DeletePaymentMethodCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes only an Integer and sends no password, GUIDs or Credentials. Its result is an
        ''' array of CCTransaction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.payportal.example/Legacy/GetUpdatedTransactionInfo", RequestNamespace:="http://secure.payportal.example/Legacy", ResponseNamespace:="http://secure.payportal.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetUpdatedTransactionInfo(ByVal LastTransID As Integer) As CCTransaction()
            ' One-element argument array. The server receives LastTransID as the only child of the
            ' wrapper element.
            Dim results() As Object = Me.Invoke("GetUpdatedTransactionInfo", New Object() {LastTransID})
            ' The cast needs the reply to deserialize as a CCTransaction array. An empty reply can
            ' give Nothing rather than a zero-length array.
            Return CType(results(0), CCTransaction())
        End Function

        Public Function BeginGetUpdatedTransactionInfo(ByVal LastTransID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUpdatedTransactionInfo", New Object() {LastTransID}, callback, asyncState)
        End Function

        Public Function EndGetUpdatedTransactionInfo(ByVal asyncResult As System.IAsyncResult) As CCTransaction()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), CCTransaction())
        End Function

        Public Overloads Sub GetUpdatedTransactionInfoAsync(ByVal LastTransID As Integer)
            Me.GetUpdatedTransactionInfoAsync(LastTransID, Nothing)
        End Sub

        ''' <summary>
        ''' Lazy delegate creation, then InvokeAsync with the single Integer argument.
        ''' </summary>
        Public Overloads Sub GetUpdatedTransactionInfoAsync(ByVal LastTransID As Integer, ByVal userState As Object)
            If (Me.GetUpdatedTransactionInfoOperationCompleted Is Nothing) Then
                Me.GetUpdatedTransactionInfoOperationCompleted = AddressOf Me.OnGetUpdatedTransactionInfoOperationCompleted
            End If
            Me.InvokeAsync("GetUpdatedTransactionInfo", New Object() {LastTransID}, Me.GetUpdatedTransactionInfoOperationCompleted, userState)
        End Sub

        Private Sub OnGetUpdatedTransactionInfoOperationCompleted(ByVal arg As Object)
            ' No handler means the transaction array from the async call is lost.
            If (Not (Me.GetUpdatedTransactionInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUpdatedTransactionInfoCompleted(Me, New GetUpdatedTransactionInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Fetches a result keyed by a transaction Guid alone, with no credentials, and returns a
        ''' GetCCResponseResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.payportal.example/Legacy/GetCCResponse", RequestNamespace:="http://secure.payportal.example/Legacy", ResponseNamespace:="http://secure.payportal.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetCCResponse(ByVal TransGUID As System.Guid) As GetCCResponseResult
            ' The Guid is the only argument, serialized in the Guid's standard text form inside
            ' the wrapper element.
            Dim results() As Object = Me.Invoke("GetCCResponse", New Object() {TransGUID})
            ' Position zero holds the deserialized GetCCResponseResult. The cast fails if the
            ' server returns some other type.
            Return CType(results(0), GetCCResponseResult)
        End Function

        Public Function BeginGetCCResponse(ByVal TransGUID As System.Guid, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCCResponse", New Object() {TransGUID}, callback, asyncState)
        End Function

        Public Function EndGetCCResponse(ByVal asyncResult As System.IAsyncResult) As GetCCResponseResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), GetCCResponseResult)
        End Function

        Public Overloads Sub GetCCResponseAsync(ByVal TransGUID As System.Guid)
            Me.GetCCResponseAsync(TransGUID, Nothing)
        End Sub

        ''' <summary>
        ''' Stores the completion delegate once and passes the Guid and user state to InvokeAsync.
        ''' </summary>
        Public Overloads Sub GetCCResponseAsync(ByVal TransGUID As System.Guid, ByVal userState As Object)
            If (Me.GetCCResponseOperationCompleted Is Nothing) Then
                Me.GetCCResponseOperationCompleted = AddressOf Me.OnGetCCResponseOperationCompleted
            End If
            Me.InvokeAsync("GetCCResponse", New Object() {TransGUID}, Me.GetCCResponseOperationCompleted, userState)
        End Sub

        Private Sub OnGetCCResponseOperationCompleted(ByVal arg As Object)
            ' Builds GetCCResponseCompletedEventArgs only when GetCCResponseCompleted has
            ' subscribers. Otherwise the completion is ignored.
            If (Not (Me.GetCCResponseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCCResponseCompleted(Me, New GetCCResponseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

    End Class

End Namespace
