' Calls a remote SOAP service for a weekly deposit total and for several kinds of card
' authorization: single, a second single operation, batch, and one that carries encrypted track
' data. The SoapHttpClientProtocol base class does the actual calls. Each operation can be called
' in three ways: a blocking call through Invoke, a Begin/End pair built on IAsyncResult, and an
' event-based Async method that ends in a Completed event. Every style puts its arguments in an
' object array in parameter order and passes the operation name as a string. Invoke uses that name
' to find the attributed synchronous method, whose SOAP action, namespaces and parameter
' attributes control how the XML is written. The reply's first result element is then cast to the
' typed response.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CreditCardFunctions
    
    Partial Public Class CCService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Document/literal wrapped style puts the three parameters as child elements inside a
        ''' wrapper element named after the operation, in the request namespace. The first string is
        ''' sent as the SOAPAction header, so the server routes on it and it must match exactly.
        ''' IsNullable:=true makes a Nothing argument go out as an element marked xsi:nil rather
        ''' than being left out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetWeeklyDepositTotal", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWeeklyDepositTotal(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal CreditCardCode As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal ResidentID As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> GetWeeklyDepositTotalResponse
            ' The string passed to Invoke must equal this method's own name, because the base
            ' class finds the method's SOAP metadata by that name. The array order must also
            ' follow the declared parameter order, since values are matched by position and not by
            ' name.
            Dim results() As Object = Me.Invoke("GetWeeklyDepositTotal", New Object() {Password, CreditCardCode, ResidentID})
            ' Invoke returns the return value first and then any out values. This method has none
            ' of the latter, so index 0 holds the deserialized response and the cast only narrows
            ' it from Object.
            Return CType(results(0),GetWeeklyDepositTotalResponse)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. BeginInvoke reads its metadata from the
        ''' synchronous GetWeeklyDepositTotal method, so that method's attributes also shape this
        ''' call's XML. The callback runs when the reply arrives, and asyncState comes back
        ''' unchanged on the returned IAsyncResult.
        ''' </summary>
        Public Function BeginGetWeeklyDepositTotal(ByVal Password As String, ByVal CreditCardCode As String, ByVal ResidentID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWeeklyDepositTotal", New Object() {Password, CreditCardCode, ResidentID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from the matching Begin call. EndInvoke blocks until the
        ''' reply is in, and any SOAP fault or transport error from the call is thrown here, not in
        ''' Begin.
        ''' </summary>
        Public Function EndGetWeeklyDepositTotal(ByVal asyncResult As System.IAsyncResult) As GetWeeklyDepositTotalResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),GetWeeklyDepositTotalResponse)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as the user state. Each pending call then has
        ''' no token to tell it apart in the Completed handler, so callers running overlapping
        ''' requests should use the other overload.
        ''' </summary>
        Public Overloads Sub GetWeeklyDepositTotalAsync(ByVal Password As String, ByVal CreditCardCode As String, ByVal ResidentID As String)
            Me.GetWeeklyDepositTotalAsync(Password, CreditCardCode, ResidentID, Nothing)
        End Sub
        
        Public Overloads Sub GetWeeklyDepositTotalAsync(ByVal Password As String, ByVal CreditCardCode As String, ByVal ResidentID As String, ByVal userState As Object)
            ' The completion delegate is created once, on first use, and kept in a field. Later
            ' calls reuse the same delegate instead of allocating a new one per request.
            If (Me.GetWeeklyDepositTotalOperationCompleted Is Nothing) Then
                Me.GetWeeklyDepositTotalOperationCompleted = AddressOf Me.OnGetWeeklyDepositTotalOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the completion
            ' delegate, and through it the event, runs back on that context, for example a UI
            ' thread. userState travels through unchanged to the event arguments.
            Me.InvokeAsync("GetWeeklyDepositTotal", New Object() {Password, CreditCardCode, ResidentID}, Me.GetWeeklyDepositTotalOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base class's untyped completion callback to the typed
        ''' GetWeeklyDepositTotalCompleted event. arg is always an InvokeCompletedEventArgs because
        ''' InvokeAsync is what supplies it.
        ''' </summary>
        Private Sub OnGetWeeklyDepositTotalOperationCompleted(ByVal arg As Object)
            ' VB backs each event with a hidden field named after the event plus Event. It is
            ' Nothing when no handler is attached, and in that case the result, including any
            ' error, is silently dropped.
            If (Not (Me.GetWeeklyDepositTotalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on as they are. The typed
                ' event-args class decides how Results is exposed, and handlers should check Error
                ' and Cancelled before reading it.
                RaiseEvent GetWeeklyDepositTotalCompleted(Me, New GetWeeklyDepositTotalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The TestModeSpecified parameter is marked XmlIgnore, so it is never sent itself. Under
        ''' the XmlSerializer Specified convention it instead decides whether the TestMode element
        ''' is written. If it is False, the server sees no TestMode at all, whatever TestMode holds.
        ''' The two GUID strings have no IsNullable setting, so passing Nothing leaves their
        ''' elements out rather than sending nil.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/AuthorizeCreditCard", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AuthorizeCreditCard(ByVal TestMode As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal TestModeSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal DepositorGUID As String, ByVal RecipientGUID As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Request As clCCAuthorizeRequest) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> CCAuthorizeResponse
            ' TestModeSpecified must stay in the array at its declared position even though it is
            ' not serialized. Removing it would shift every later value onto the wrong parameter.
            Dim results() As Object = Me.Invoke("AuthorizeCreditCard", New Object() {TestMode, TestModeSpecified, Password, DepositorGUID, RecipientGUID, Request})
            Return CType(results(0),CCAuthorizeResponse)
        End Function
        
        ''' <summary>
        ''' Same payload as AuthorizeCreditCard, started asynchronously. The request shape comes
        ''' from the attributes on the synchronous method of the same name.
        ''' </summary>
        Public Function BeginAuthorizeCreditCard(ByVal TestMode As Boolean, ByVal TestModeSpecified As Boolean, ByVal Password As String, ByVal DepositorGUID As String, ByVal RecipientGUID As String, ByVal Request As clCCAuthorizeRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AuthorizeCreditCard", New Object() {TestMode, TestModeSpecified, Password, DepositorGUID, RecipientGUID, Request}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Throws any fault from the call. On success it returns the CCAuthorizeResponse
        ''' deserialized from the reply's first result element.
        ''' </summary>
        Public Function EndAuthorizeCreditCard(ByVal asyncResult As System.IAsyncResult) As CCAuthorizeResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CCAuthorizeResponse)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state, so completions of overlapping calls cannot be
        ''' told apart.
        ''' </summary>
        Public Overloads Sub AuthorizeCreditCardAsync(ByVal TestMode As Boolean, ByVal TestModeSpecified As Boolean, ByVal Password As String, ByVal DepositorGUID As String, ByVal RecipientGUID As String, ByVal Request As clCCAuthorizeRequest)
            Me.AuthorizeCreditCardAsync(TestMode, TestModeSpecified, Password, DepositorGUID, RecipientGUID, Request, Nothing)
        End Sub
        
        Public Overloads Sub AuthorizeCreditCardAsync(ByVal TestMode As Boolean, ByVal TestModeSpecified As Boolean, ByVal Password As String, ByVal DepositorGUID As String, ByVal RecipientGUID As String, ByVal Request As clCCAuthorizeRequest, ByVal userState As Object)
            ' Uses the same lazy, cached delegate pattern as the weekly-total call, but with its
            ' own field, so each operation's completions are routed separately.
            If (Me.AuthorizeCreditCardOperationCompleted Is Nothing) Then
                Me.AuthorizeCreditCardOperationCompleted = AddressOf Me.OnAuthorizeCreditCardOperationCompleted
            End If
            ' The operation name and argument order must match AuthorizeCreditCard exactly.
            ' Otherwise the metadata lookup fails, or values are bound to the wrong parameters.
            Me.InvokeAsync("AuthorizeCreditCard", New Object() {TestMode, TestModeSpecified, Password, DepositorGUID, RecipientGUID, Request}, Me.AuthorizeCreditCardOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises AuthorizeCreditCardCompleted only when a handler is attached. The cast is safe
        ''' because InvokeAsync always supplies an InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnAuthorizeCreditCardOperationCompleted(ByVal arg As Object)
            If (Not (Me.AuthorizeCreditCardCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AuthorizeCreditCardCompleted(Me, New AuthorizeCreditCardCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same signature and parameter attributes as AuthorizeCreditCard, but sent under a
        ''' different SOAPAction and operation name, so the server treats it as a separate
        ''' operation. Swapping the two would reach the other endpoint without any compile-time
        ''' error.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/AuthorizeCreditCard2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AuthorizeCreditCard2(ByVal TestMode As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal TestModeSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal DepositorGUID As String, ByVal RecipientGUID As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Request As clCCAuthorizeRequest) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> CCAuthorizeResponse
            ' The name string here must read AuthorizeCreditCard2. If it is copied as
            ' AuthorizeCreditCard, Invoke would use the other method's metadata and SOAPAction.
            Dim results() As Object = Me.Invoke("AuthorizeCreditCard2", New Object() {TestMode, TestModeSpecified, Password, DepositorGUID, RecipientGUID, Request})
            Return CType(results(0),CCAuthorizeResponse)
        End Function
        
        Public Function BeginAuthorizeCreditCard2(ByVal TestMode As Boolean, ByVal TestModeSpecified As Boolean, ByVal Password As String, ByVal DepositorGUID As String, ByVal RecipientGUID As String, ByVal Request As clCCAuthorizeRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AuthorizeCreditCard2", New Object() {TestMode, TestModeSpecified, Password, DepositorGUID, RecipientGUID, Request}, callback, asyncState)
        End Function
        
        Public Function EndAuthorizeCreditCard2(ByVal asyncResult As System.IAsyncResult) As CCAuthorizeResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CCAuthorizeResponse)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub AuthorizeCreditCard2Async(ByVal TestMode As Boolean, ByVal TestModeSpecified As Boolean, ByVal Password As String, ByVal DepositorGUID As String, ByVal RecipientGUID As String, ByVal Request As clCCAuthorizeRequest)
            Me.AuthorizeCreditCard2Async(TestMode, TestModeSpecified, Password, DepositorGUID, RecipientGUID, Request, Nothing)
        End Sub
        
        ''' <summary>
        ''' Keeps its own cached completion delegate, separate from the AuthorizeCreditCard one, so
        ''' the two operations never raise each other's events.
        ''' </summary>
        Public Overloads Sub AuthorizeCreditCard2Async(ByVal TestMode As Boolean, ByVal TestModeSpecified As Boolean, ByVal Password As String, ByVal DepositorGUID As String, ByVal RecipientGUID As String, ByVal Request As clCCAuthorizeRequest, ByVal userState As Object)
            If (Me.AuthorizeCreditCard2OperationCompleted Is Nothing) Then
                Me.AuthorizeCreditCard2OperationCompleted = AddressOf Me.OnAuthorizeCreditCard2OperationCompleted
            End If
            Me.InvokeAsync("AuthorizeCreditCard2", New Object() {TestMode, TestModeSpecified, Password, DepositorGUID, RecipientGUID, Request}, Me.AuthorizeCreditCard2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the untyped completion into AuthorizeCreditCard2Completed. If no handler is
        ''' attached, the outcome is discarded.
        ''' </summary>
        Private Sub OnAuthorizeCreditCard2OperationCompleted(ByVal arg As Object)
            If (Not (Me.AuthorizeCreditCard2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AuthorizeCreditCard2Completed(Me, New AuthorizeCreditCard2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Batch form. The Requests array is written as a wrapper element holding one child per
        ''' request, and each child is qualified with the data-contract namespace given on
        ''' XmlArrayItem rather than the request namespace. BatchTypesSpecified gates the BatchTypes
        ''' element the same way TestModeSpecified gates TestMode. With BatchTypesSpecified False,
        ''' no batch type is sent even if BatchTypes holds one.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/AuthorizeCreditCards", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AuthorizeCreditCards(ByVal TestMode As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal TestModeSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal BatchID As String, ByVal BatchTypes As ICCServiceAuthorizeBatchTypes, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal BatchTypesSpecified As Boolean, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> ByVal Requests() As clCCAuthorizeRequest) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> AuthorizeCreditCardsResponse
            ' Seven positional values in declared order, including both XmlIgnore Specified flags.
            ' A Nothing Requests array is sent as a nil wrapper because the array allows nulls,
            ' while an empty array is sent as an empty wrapper.
            Dim results() As Object = Me.Invoke("AuthorizeCreditCards", New Object() {TestMode, TestModeSpecified, Password, BatchID, BatchTypes, BatchTypesSpecified, Requests})
            Return CType(results(0),AuthorizeCreditCardsResponse)
        End Function
        
        ''' <summary>
        ''' Starts the batch call asynchronously, with the same argument order as the synchronous
        ''' method.
        ''' </summary>
        Public Function BeginAuthorizeCreditCards(ByVal TestMode As Boolean, ByVal TestModeSpecified As Boolean, ByVal Password As String, ByVal BatchID As String, ByVal BatchTypes As ICCServiceAuthorizeBatchTypes, ByVal BatchTypesSpecified As Boolean, ByVal Requests() As clCCAuthorizeRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AuthorizeCreditCards", New Object() {TestMode, TestModeSpecified, Password, BatchID, BatchTypes, BatchTypesSpecified, Requests}, callback, asyncState)
        End Function
        
        Public Function EndAuthorizeCreditCards(ByVal asyncResult As System.IAsyncResult) As AuthorizeCreditCardsResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),AuthorizeCreditCardsResponse)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub AuthorizeCreditCardsAsync(ByVal TestMode As Boolean, ByVal TestModeSpecified As Boolean, ByVal Password As String, ByVal BatchID As String, ByVal BatchTypes As ICCServiceAuthorizeBatchTypes, ByVal BatchTypesSpecified As Boolean, ByVal Requests() As clCCAuthorizeRequest)
            Me.AuthorizeCreditCardsAsync(TestMode, TestModeSpecified, Password, BatchID, BatchTypes, BatchTypesSpecified, Requests, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates and caches this operation's completion delegate, then starts the batch
        ''' call on the captured synchronization context.
        ''' </summary>
        Public Overloads Sub AuthorizeCreditCardsAsync(ByVal TestMode As Boolean, ByVal TestModeSpecified As Boolean, ByVal Password As String, ByVal BatchID As String, ByVal BatchTypes As ICCServiceAuthorizeBatchTypes, ByVal BatchTypesSpecified As Boolean, ByVal Requests() As clCCAuthorizeRequest, ByVal userState As Object)
            If (Me.AuthorizeCreditCardsOperationCompleted Is Nothing) Then
                Me.AuthorizeCreditCardsOperationCompleted = AddressOf Me.OnAuthorizeCreditCardsOperationCompleted
            End If
            Me.InvokeAsync("AuthorizeCreditCards", New Object() {TestMode, TestModeSpecified, Password, BatchID, BatchTypes, BatchTypesSpecified, Requests}, Me.AuthorizeCreditCardsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises AuthorizeCreditCardsCompleted only when a handler is attached, passing the base
        ''' class's results and error through unchanged.
        ''' </summary>
        Private Sub OnAuthorizeCreditCardsOperationCompleted(ByVal arg As Object)
            If (Not (Me.AuthorizeCreditCardsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AuthorizeCreditCardsCompleted(Me, New AuthorizeCreditCardsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the three byte arrays, EncryptedTrack1, EncryptedTrack2 and KSN, as base64 text
        ''' inside their elements. For example, a 3-byte array becomes a 4-character base64 string.
        ''' A Nothing array is sent as nil because IsNullable is True. This parameter is spelled
        ''' Testmode, but only its position and the Specified flag matter when values are bound.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/AuthorizeCreditCardEncrypted", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AuthorizeCreditCardEncrypted(ByVal Testmode As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal TestmodeSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal DepositorGUID As String, ByVal RecipientGUID As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Request As clCCAuthorizeRequest, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)> ByVal KSN() As Byte) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> CCAuthorizeEncryptedResponse
            ' Nine positional values. The three byte arrays must keep their order after Request,
            ' because swapping the two track arrays or the KSN would still serialize without error
            ' but send each value under the wrong element.
            Dim results() As Object = Me.Invoke("AuthorizeCreditCardEncrypted", New Object() {Testmode, TestmodeSpecified, Password, DepositorGUID, RecipientGUID, Request, EncryptedTrack1, EncryptedTrack2, KSN})
            Return CType(results(0),CCAuthorizeEncryptedResponse)
        End Function
        
        ''' <summary>
        ''' Starts the encrypted authorization asynchronously. Its metadata, including the base64
        ''' encoding of the byte arrays, comes from the synchronous method.
        ''' </summary>
        Public Function BeginAuthorizeCreditCardEncrypted(ByVal Testmode As Boolean, ByVal TestmodeSpecified As Boolean, ByVal Password As String, ByVal DepositorGUID As String, ByVal RecipientGUID As String, ByVal Request As clCCAuthorizeRequest, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AuthorizeCreditCardEncrypted", New Object() {Testmode, TestmodeSpecified, Password, DepositorGUID, RecipientGUID, Request, EncryptedTrack1, EncryptedTrack2, KSN}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the CCAuthorizeEncryptedResponse from the first result element, or throws the
        ''' call's fault.
        ''' </summary>
        Public Function EndAuthorizeCreditCardEncrypted(ByVal asyncResult As System.IAsyncResult) As CCAuthorizeEncryptedResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CCAuthorizeEncryptedResponse)
        End Function
        
        Public Overloads Sub AuthorizeCreditCardEncryptedAsync(ByVal Testmode As Boolean, ByVal TestmodeSpecified As Boolean, ByVal Password As String, ByVal DepositorGUID As String, ByVal RecipientGUID As String, ByVal Request As clCCAuthorizeRequest, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte)
            ' Passes Nothing as the user state to the overload that also takes userState.
            Me.AuthorizeCreditCardEncryptedAsync(Testmode, TestmodeSpecified, Password, DepositorGUID, RecipientGUID, Request, EncryptedTrack1, EncryptedTrack2, KSN, Nothing)
        End Sub
        
    End Class
    
End Namespace
