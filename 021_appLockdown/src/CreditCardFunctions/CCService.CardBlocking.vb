' Calls a remote SOAP service for card work: syncing transactions, checking a settings password,
' blocking and unblocking cards by user or by transaction, fetching cards, clearing subscription
' methods and verifying a payment ticket. It does this through the inherited
' SoapHttpClientProtocol. Each operation comes in three shapes that share one operation-name
' string: a blocking call through Invoke, a Begin/End pair over the IAsyncResult pattern, and an
' event-based Async overload. The event-based path stores one callback delegate per operation in a
' field, passes it to InvokeAsync, and that callback raises the matching Completed event only when
' a handler is attached. Boolean replies are read as a value plus a Specified flag from positions
' 0 and 1 of the results array, while object replies are read from position 0 alone.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CreditCardFunctions
    
    Partial Public Class CCService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Sends the password and GCNumbers as a wrapped, literal document request described by
        ''' this attribute. The string passed to Invoke, BeginInvoke and InvokeAsync must match this
        ''' method's name, because the base class finds the call's SOAP metadata by that name. A
        ''' Nothing GCNumbers goes out as a nil array because of IsNullable, while items cannot be
        ''' nil; for example, {3, 7} becomes two int items.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/TransactionsSynced", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub TransactionsSynced(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
            System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays", IsNullable:=false)> ByVal GCNumbers() As Integer, ByRef TransactionsSyncedResult As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef TransactionsSyncedResultSpecified As Boolean)
            ' Invoke blocks until the reply arrives and throws on a SOAP fault or transport error,
            ' so the assignments below run only on success. The argument array must follow the
            ' parameter order above, because values are mapped to request elements by position.
            Dim results() As Object = Me.Invoke("TransactionsSynced", New Object() {Password, GCNumbers})
            ' results holds only the outputs, in declaration order: index 0 is the Boolean answer
            ' and index 1 its Specified flag. Keeping them apart lets a caller tell an explicit
            ' False from a reply that omitted the element.
            TransactionsSyncedResult = CType(results(0),Boolean)
            ' When this flag is False, the reply had no result element, and
            ' TransactionsSyncedResult holds the Boolean default False rather than an answer from
            ' the service.
            TransactionsSyncedResultSpecified = CType(results(1),Boolean)
        End Sub
        
        ''' <summary>
        ''' Starts the same TransactionsSynced request without blocking. callback runs when the
        ''' reply arrives, and asyncState rides along on the returned IAsyncResult for the caller's
        ''' own bookkeeping.
        ''' </summary>
        Public Function BeginTransactionsSynced(ByVal Password As String, ByVal GCNumbers() As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TransactionsSynced", New Object() {Password, GCNumbers}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginTransactionsSynced. EndInvoke waits if
        ''' the call is still running and rethrows any fault it raised; the outputs are then
        ''' unpacked with the same index layout as the blocking call.
        ''' </summary>
        Public Sub EndTransactionsSynced(ByVal asyncResult As System.IAsyncResult, ByRef TransactionsSyncedResult As Boolean, ByRef TransactionsSyncedResultSpecified As Boolean)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            TransactionsSyncedResult = CType(results(0),Boolean)
            TransactionsSyncedResultSpecified = CType(results(1),Boolean)
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as user state, so the Completed event reports a Nothing UserState and
        ''' cannot by itself tell overlapping calls apart.
        ''' </summary>
        Public Overloads Sub TransactionsSyncedAsync(ByVal Password As String, ByVal GCNumbers() As Integer)
            Me.TransactionsSyncedAsync(Password, GCNumbers, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back in the Completed event arguments and is also the token CancelAsync
        ''' takes to cancel this particular call.
        ''' </summary>
        Public Overloads Sub TransactionsSyncedAsync(ByVal Password As String, ByVal GCNumbers() As Integer, ByVal userState As Object)
            ' The callback delegate is created on first use and kept in the field, so every later
            ' call reuses the same instance instead of allocating a new one.
            If (Me.TransactionsSyncedOperationCompleted Is Nothing) Then
                Me.TransactionsSyncedOperationCompleted = AddressOf Me.OnTransactionsSyncedOperationCompleted
            End If
            ' InvokeAsync returns at once. The base class later calls the stored delegate with an
            ' InvokeCompletedEventArgs on the synchronization context that was current when the
            ' call began, such as a UI thread.
            Me.InvokeAsync("TransactionsSynced", New Object() {Password, GCNumbers}, Me.TransactionsSyncedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base class's untyped completion callback to the typed
        ''' TransactionsSyncedCompleted event.
        ''' </summary>
        Private Sub OnTransactionsSyncedOperationCompleted(ByVal arg As Object)
            ' TransactionsSyncedCompletedEvent is the delegate field that Visual Basic creates
            ' behind the TransactionsSyncedCompleted event. With no handler attached it is
            ' Nothing, and the reply, including any error, is dropped without notice.
            If (Not (Me.TransactionsSyncedCompletedEvent) Is Nothing) Then
                ' arg is typed as Object because of the callback delegate's signature; InvokeAsync
                ' hands it an InvokeCompletedEventArgs carrying the outcome of the call.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. When Error is
                ' set or Cancelled is True, Results carries no usable reply.
                RaiseEvent TransactionsSyncedCompleted(Me, New TransactionsSyncedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only the password and gets back a Boolean with its Specified flag. Because of
        ''' IsNullable, a Nothing password goes out as an explicit nil element rather than being
        ''' left out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/CheckEditBankSettingsPassword", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CheckEditBankSettingsPassword(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByRef CheckEditBankSettingsPasswordResult As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef CheckEditBankSettingsPasswordResultSpecified As Boolean)
            ' A single-element argument array. Adding a parameter to this operation means changing
            ' this array, the Begin and Async variants and the signature together, since all of
            ' them must describe the same request.
            Dim results() As Object = Me.Invoke("CheckEditBankSettingsPassword", New Object() {Password})
            ' Same layout as TransactionsSynced: index 0 holds the answer and index 1 holds
            ' whether the reply contained it.
            CheckEditBankSettingsPasswordResult = CType(results(0),Boolean)
            CheckEditBankSettingsPasswordResultSpecified = CType(results(1),Boolean)
        End Sub
        
        ''' <summary>
        ''' Non-blocking start of the password check; pair it with EndCheckEditBankSettingsPassword
        ''' to collect the outcome.
        ''' </summary>
        Public Function BeginCheckEditBankSettingsPassword(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckEditBankSettingsPassword", New Object() {Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any fault from the request, so the ByRef outputs are set only when the call
        ''' succeeded.
        ''' </summary>
        Public Sub EndCheckEditBankSettingsPassword(ByVal asyncResult As System.IAsyncResult, ByRef CheckEditBankSettingsPasswordResult As Boolean, ByRef CheckEditBankSettingsPasswordResultSpecified As Boolean)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            CheckEditBankSettingsPasswordResult = CType(results(0),Boolean)
            CheckEditBankSettingsPasswordResultSpecified = CType(results(1),Boolean)
        End Sub
        
        ''' <summary>
        ''' Forwards with Nothing as user state, so CancelAsync has no distinct token for this call.
        ''' </summary>
        Public Overloads Sub CheckEditBankSettingsPasswordAsync(ByVal Password As String)
            Me.CheckEditBankSettingsPasswordAsync(Password, Nothing)
        End Sub
        
        Public Overloads Sub CheckEditBankSettingsPasswordAsync(ByVal Password As String, ByVal userState As Object)
            ' Created only once per instance; later password checks reuse the stored delegate.
            If (Me.CheckEditBankSettingsPasswordOperationCompleted Is Nothing) Then
                Me.CheckEditBankSettingsPasswordOperationCompleted = AddressOf Me.OnCheckEditBankSettingsPasswordOperationCompleted
            End If
            ' The password travels in a one-element array in the same order as the blocking call.
            Me.InvokeAsync("CheckEditBankSettingsPassword", New Object() {Password}, Me.CheckEditBankSettingsPasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckEditBankSettingsPasswordOperationCompleted(ByVal arg As Object)
            ' If nobody subscribed to CheckEditBankSettingsPasswordCompleted, the result is
            ' discarded and nothing is raised.
            If (Not (Me.CheckEditBankSettingsPasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the raw results array, so subscribers read the outcome
                ' through the event arguments rather than from this method.
                RaiseEvent CheckEditBankSettingsPasswordCompleted(Me, New CheckEditBankSettingsPasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the password-based operations, UserGUID has no IsNullable marking, so a Nothing
        ''' value is omitted from the request, while a Nothing User is sent as nil. No password is
        ''' part of this request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/BlockCreditCardsForUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub BlockCreditCardsForUser(ByVal UserGUID As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal User As String, ByRef BlockCreditCardsForUserResult As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef BlockCreditCardsForUserResultSpecified As Boolean)
            ' UserGUID is sent as plain text and is not checked for GUID format on this side; the
            ' service receives whatever string is given.
            Dim results() As Object = Me.Invoke("BlockCreditCardsForUser", New Object() {UserGUID, User})
            ' Index 0 is whether the block succeeded by the service's reply, and index 1 is
            ' whether that element was present at all.
            BlockCreditCardsForUserResult = CType(results(0),Boolean)
            BlockCreditCardsForUserResultSpecified = CType(results(1),Boolean)
        End Sub
        
        ''' <summary>
        ''' Same two inputs as the blocking call, started without waiting; finish with
        ''' EndBlockCreditCardsForUser.
        ''' </summary>
        Public Function BeginBlockCreditCardsForUser(ByVal UserGUID As String, ByVal User As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BlockCreditCardsForUser", New Object() {UserGUID, User}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke rethrows a fault from the block request, so callers should wrap this call when
        ''' failure matters.
        ''' </summary>
        Public Sub EndBlockCreditCardsForUser(ByVal asyncResult As System.IAsyncResult, ByRef BlockCreditCardsForUserResult As Boolean, ByRef BlockCreditCardsForUserResultSpecified As Boolean)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            BlockCreditCardsForUserResult = CType(results(0),Boolean)
            BlockCreditCardsForUserResultSpecified = CType(results(1),Boolean)
        End Sub
        
        Public Overloads Sub BlockCreditCardsForUserAsync(ByVal UserGUID As String, ByVal User As String)
            Me.BlockCreditCardsForUserAsync(UserGUID, User, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState lets a caller match each BlockCreditCardsForUserCompleted event to the user it
        ''' blocked when several requests overlap.
        ''' </summary>
        Public Overloads Sub BlockCreditCardsForUserAsync(ByVal UserGUID As String, ByVal User As String, ByVal userState As Object)
            If (Me.BlockCreditCardsForUserOperationCompleted Is Nothing) Then
                Me.BlockCreditCardsForUserOperationCompleted = AddressOf Me.OnBlockCreditCardsForUserOperationCompleted
            End If
            Me.InvokeAsync("BlockCreditCardsForUser", New Object() {UserGUID, User}, Me.BlockCreditCardsForUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnBlockCreditCardsForUserOperationCompleted(ByVal arg As Object)
            ' No handler means no event; the outcome of the block is not surfaced anywhere else on
            ' this path.
            If (Not (Me.BlockCreditCardsForUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BlockCreditCardsForUserCompleted(Me, New BlockCreditCardsForUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' TransactionIDSpecified travels next to TransactionID only to steer serialization: when
        ''' it is False, TransactionID is omitted entirely. For example, ID 42 with the flag False
        ''' sends no ID at all, so callers must set it True. The capital L in BLock must stay, since
        ''' both the SOAP action and the operation-name strings spell it that way.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/BLockCreditCardsForTransaction", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub BLockCreditCardsForTransaction(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal password As String, ByVal TransactionID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal TransactionIDSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal User As String, ByRef BLockCreditCardsForTransactionResult As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef BLockCreditCardsForTransactionResultSpecified As Boolean)
            ' The flag takes a slot in the array right after TransactionID, matching the parameter
            ' order, but because of XmlIgnore it produces no element of its own.
            Dim results() As Object = Me.Invoke("BLockCreditCardsForTransaction", New Object() {password, TransactionID, TransactionIDSpecified, User})
            ' Read the same way as the user-based block: index 0 is the answer and index 1 its
            ' presence flag.
            BLockCreditCardsForTransactionResult = CType(results(0),Boolean)
            BLockCreditCardsForTransactionResultSpecified = CType(results(1),Boolean)
        End Sub
        
        ''' <summary>
        ''' The same four inputs, TransactionIDSpecified included, must be passed here or the ID can
        ''' be dropped from the non-blocking request too.
        ''' </summary>
        Public Function BeginBLockCreditCardsForTransaction(ByVal password As String, ByVal TransactionID As Integer, ByVal TransactionIDSpecified As Boolean, ByVal User As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BLockCreditCardsForTransaction", New Object() {password, TransactionID, TransactionIDSpecified, User}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be paired with an IAsyncResult from BeginBLockCreditCardsForTransaction; results
        ''' from another operation would be unpacked with this layout.
        ''' </summary>
        Public Sub EndBLockCreditCardsForTransaction(ByVal asyncResult As System.IAsyncResult, ByRef BLockCreditCardsForTransactionResult As Boolean, ByRef BLockCreditCardsForTransactionResultSpecified As Boolean)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            BLockCreditCardsForTransactionResult = CType(results(0),Boolean)
            BLockCreditCardsForTransactionResultSpecified = CType(results(1),Boolean)
        End Sub
        
        Public Overloads Sub BLockCreditCardsForTransactionAsync(ByVal password As String, ByVal TransactionID As Integer, ByVal TransactionIDSpecified As Boolean, ByVal User As String)
            Me.BLockCreditCardsForTransactionAsync(password, TransactionID, TransactionIDSpecified, User, Nothing)
        End Sub
        
        ''' <summary>
        ''' As in the blocking call, TransactionIDSpecified decides whether TransactionID reaches
        ''' the service on this event-based path.
        ''' </summary>
        Public Overloads Sub BLockCreditCardsForTransactionAsync(ByVal password As String, ByVal TransactionID As Integer, ByVal TransactionIDSpecified As Boolean, ByVal User As String, ByVal userState As Object)
            If (Me.BLockCreditCardsForTransactionOperationCompleted Is Nothing) Then
                Me.BLockCreditCardsForTransactionOperationCompleted = AddressOf Me.OnBLockCreditCardsForTransactionOperationCompleted
            End If
            Me.InvokeAsync("BLockCreditCardsForTransaction", New Object() {password, TransactionID, TransactionIDSpecified, User}, Me.BLockCreditCardsForTransactionOperationCompleted, userState)
        End Sub
        
        Private Sub OnBLockCreditCardsForTransactionOperationCompleted(ByVal arg As Object)
            ' Raises BLockCreditCardsForTransactionCompleted only when a handler is attached;
            ' otherwise the reply is lost.
            If (Not (Me.BLockCreditCardsForTransactionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BLockCreditCardsForTransactionCompleted(Me, New BLockCreditCardsForTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same UserGUID and User inputs as BlockCreditCardsForUser, with the same
        ''' nil-versus-omitted behavior, and reports success the same way.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/UnBlockCreditCardsForUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UnBlockCreditCardsForUser(ByVal UserGUID As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal User As String, ByRef UnBlockCreditCardsForUserResult As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef UnBlockCreditCardsForUserResultSpecified As Boolean)
            ' Sent under its own operation name; sharing inputs with the block call does not make
            ' the two requests interchangeable.
            Dim results() As Object = Me.Invoke("UnBlockCreditCardsForUser", New Object() {UserGUID, User})
            UnBlockCreditCardsForUserResult = CType(results(0),Boolean)
            ' A False flag means the reply lacked the result element, not that the unblock failed.
            UnBlockCreditCardsForUserResultSpecified = CType(results(1),Boolean)
        End Sub
        
        Public Function BeginUnBlockCreditCardsForUser(ByVal UserGUID As String, ByVal User As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UnBlockCreditCardsForUser", New Object() {UserGUID, User}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Unpacks the unblock outcome with the same index layout as the blocking call, after
        ''' EndInvoke has rethrown any fault.
        ''' </summary>
        Public Sub EndUnBlockCreditCardsForUser(ByVal asyncResult As System.IAsyncResult, ByRef UnBlockCreditCardsForUserResult As Boolean, ByRef UnBlockCreditCardsForUserResultSpecified As Boolean)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            UnBlockCreditCardsForUserResult = CType(results(0),Boolean)
            UnBlockCreditCardsForUserResultSpecified = CType(results(1),Boolean)
        End Sub
        
        Public Overloads Sub UnBlockCreditCardsForUserAsync(ByVal UserGUID As String, ByVal User As String)
            Me.UnBlockCreditCardsForUserAsync(UserGUID, User, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own stored callback and Completed event, so block and unblock replies never
        ''' arrive through each other's handlers.
        ''' </summary>
        Public Overloads Sub UnBlockCreditCardsForUserAsync(ByVal UserGUID As String, ByVal User As String, ByVal userState As Object)
            If (Me.UnBlockCreditCardsForUserOperationCompleted Is Nothing) Then
                Me.UnBlockCreditCardsForUserOperationCompleted = AddressOf Me.OnUnBlockCreditCardsForUserOperationCompleted
            End If
            Me.InvokeAsync("UnBlockCreditCardsForUser", New Object() {UserGUID, User}, Me.UnBlockCreditCardsForUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnUnBlockCreditCardsForUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.UnBlockCreditCardsForUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UnBlockCreditCardsForUserCompleted(Me, New UnBlockCreditCardsForUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mirrors BLockCreditCardsForTransaction, including the password, the
        ''' TransactionIDSpecified rule and the BLock spelling in the operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/UnBLockCreditCardsForTransaction", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UnBLockCreditCardsForTransaction(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal password As String, ByVal TransactionID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal TransactionIDSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal User As String, ByRef UnBLockCreditCardsForTransactionResult As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef UnBLockCreditCardsForTransactionResultSpecified As Boolean)
            ' Leaving TransactionIDSpecified False sends the password and User without any
            ' transaction ID.
            Dim results() As Object = Me.Invoke("UnBLockCreditCardsForTransaction", New Object() {password, TransactionID, TransactionIDSpecified, User})
            UnBLockCreditCardsForTransactionResult = CType(results(0),Boolean)
            UnBLockCreditCardsForTransactionResultSpecified = CType(results(1),Boolean)
        End Sub
        
        Public Function BeginUnBLockCreditCardsForTransaction(ByVal password As String, ByVal TransactionID As Integer, ByVal TransactionIDSpecified As Boolean, ByVal User As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UnBLockCreditCardsForTransaction", New Object() {password, TransactionID, TransactionIDSpecified, User}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Outputs follow the usual layout: index 0 is the answer and index 1 its presence flag.
        ''' </summary>
        Public Sub EndUnBLockCreditCardsForTransaction(ByVal asyncResult As System.IAsyncResult, ByRef UnBLockCreditCardsForTransactionResult As Boolean, ByRef UnBLockCreditCardsForTransactionResultSpecified As Boolean)
            Dim results() As Object = Me.EndInvoke(asyncResult)
            UnBLockCreditCardsForTransactionResult = CType(results(0),Boolean)
            UnBLockCreditCardsForTransactionResultSpecified = CType(results(1),Boolean)
        End Sub
        
        Public Overloads Sub UnBLockCreditCardsForTransactionAsync(ByVal password As String, ByVal TransactionID As Integer, ByVal TransactionIDSpecified As Boolean, ByVal User As String)
            Me.UnBLockCreditCardsForTransactionAsync(password, TransactionID, TransactionIDSpecified, User, Nothing)
        End Sub
        
        ''' <summary>
        ''' The event-based unblock goes through the same argument array as the blocking call, so
        ''' both must change together.
        ''' </summary>
        Public Overloads Sub UnBLockCreditCardsForTransactionAsync(ByVal password As String, ByVal TransactionID As Integer, ByVal TransactionIDSpecified As Boolean, ByVal User As String, ByVal userState As Object)
            If (Me.UnBLockCreditCardsForTransactionOperationCompleted Is Nothing) Then
                Me.UnBLockCreditCardsForTransactionOperationCompleted = AddressOf Me.OnUnBLockCreditCardsForTransactionOperationCompleted
            End If
            Me.InvokeAsync("UnBLockCreditCardsForTransaction", New Object() {password, TransactionID, TransactionIDSpecified, User}, Me.UnBLockCreditCardsForTransactionOperationCompleted, userState)
        End Sub
        
        Private Sub OnUnBLockCreditCardsForTransactionOperationCompleted(ByVal arg As Object)
            If (Not (Me.UnBLockCreditCardsForTransactionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UnBLockCreditCardsForTransactionCompleted(Me, New UnBLockCreditCardsForTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns an array of wsCard instead of ByRef outputs, so only results(0) is used. Because
        ''' of IsNullable on the array, a nil reply comes back as Nothing rather than an empty
        ''' array, and callers should check before looping. A Nothing UserGuid is left out of the
        ''' request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetCardsForUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCardsForUser(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal UserGuid As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
            System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsCard()
            Dim results() As Object = Me.Invoke("GetCardsForUser", New Object() {Password, UserGuid})
            ' The cast fails with InvalidCastException if the reply deserializes to anything other
            ' than a wsCard array.
            Return CType(results(0),wsCard())
        End Function
        
        Public Function BeginGetCardsForUser(ByVal Password As String, ByVal UserGuid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCardsForUser", New Object() {Password, UserGuid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke rethrows a fault from the lookup; on success the card array is read from index
        ''' 0 exactly as in GetCardsForUser.
        ''' </summary>
        Public Function EndGetCardsForUser(ByVal asyncResult As System.IAsyncResult) As wsCard()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsCard())
        End Function
        
        Public Overloads Sub GetCardsForUserAsync(ByVal Password As String, ByVal UserGuid As String)
            Me.GetCardsForUserAsync(Password, UserGuid, Nothing)
        End Sub
        
        ''' <summary>
        ''' The cards reach subscribers through GetCardsForUserCompleted; this method itself returns
        ''' nothing.
        ''' </summary>
        Public Overloads Sub GetCardsForUserAsync(ByVal Password As String, ByVal UserGuid As String, ByVal userState As Object)
            If (Me.GetCardsForUserOperationCompleted Is Nothing) Then
                Me.GetCardsForUserOperationCompleted = AddressOf Me.OnGetCardsForUserOperationCompleted
            End If
            Me.InvokeAsync("GetCardsForUser", New Object() {Password, UserGuid}, Me.GetCardsForUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCardsForUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCardsForUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCardsForUserCompleted(Me, New GetCardsForUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns one wsCard, which is Nothing when the reply holds a nil element. As with the
        ''' transaction block calls, TransactionIDSpecified must be True for TransactionID to be
        ''' sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetCardForTransaction", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCardForTransaction(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal TransactionID As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal TransactionIDSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> wsCard
            Dim results() As Object = Me.Invoke("GetCardForTransaction", New Object() {Password, TransactionID, TransactionIDSpecified})
            ' A single card is read from index 0; there are no Specified outputs for object-typed
            ' replies.
            Return CType(results(0),wsCard)
        End Function
        
        Public Function BeginGetCardForTransaction(ByVal Password As String, ByVal TransactionID As Integer, ByVal TransactionIDSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCardForTransaction", New Object() {Password, TransactionID, TransactionIDSpecified}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Same unpacking as GetCardForTransaction, after EndInvoke has rethrown any fault from the
        ''' request.
        ''' </summary>
        Public Function EndGetCardForTransaction(ByVal asyncResult As System.IAsyncResult) As wsCard
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsCard)
        End Function
        
        Public Overloads Sub GetCardForTransactionAsync(ByVal Password As String, ByVal TransactionID As Integer, ByVal TransactionIDSpecified As Boolean)
            Me.GetCardForTransactionAsync(Password, TransactionID, TransactionIDSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' TransactionIDSpecified decides here too whether the ID reaches the service.
        ''' </summary>
        Public Overloads Sub GetCardForTransactionAsync(ByVal Password As String, ByVal TransactionID As Integer, ByVal TransactionIDSpecified As Boolean, ByVal userState As Object)
            If (Me.GetCardForTransactionOperationCompleted Is Nothing) Then
                Me.GetCardForTransactionOperationCompleted = AddressOf Me.OnGetCardForTransactionOperationCompleted
            End If
            Me.InvokeAsync("GetCardForTransaction", New Object() {Password, TransactionID, TransactionIDSpecified}, Me.GetCardForTransactionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCardForTransactionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCardForTransactionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCardForTransactionCompleted(Me, New GetCardForTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes two GUID strings and no password, and returns a
        ''' RemoveAllMethodsAsSubscriptionResponse that may be Nothing, given IsNullable on the
        ''' return. Neither GUID is marked nullable, so a Nothing value is omitted from the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/RemoveAllMethodsAsSubscription", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveAllMethodsAsSubscription(ByVal UserGUID As String, ByVal UserAlteredGUID As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> RemoveAllMethodsAsSubscriptionResponse
            Dim results() As Object = Me.Invoke("RemoveAllMethodsAsSubscription", New Object() {UserGUID, UserAlteredGUID})
            ' The response object is read from index 0; its contents are defined by the
            ' RemoveAllMethodsAsSubscriptionResponse type.
            Return CType(results(0),RemoveAllMethodsAsSubscriptionResponse)
        End Function
        
        Public Function BeginRemoveAllMethodsAsSubscription(ByVal UserGUID As String, ByVal UserAlteredGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RemoveAllMethodsAsSubscription", New Object() {UserGUID, UserAlteredGUID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any fault, then returns the same response object the blocking call would.
        ''' </summary>
        Public Function EndRemoveAllMethodsAsSubscription(ByVal asyncResult As System.IAsyncResult) As RemoveAllMethodsAsSubscriptionResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),RemoveAllMethodsAsSubscriptionResponse)
        End Function
        
        Public Overloads Sub RemoveAllMethodsAsSubscriptionAsync(ByVal UserGUID As String, ByVal UserAlteredGUID As String)
            Me.RemoveAllMethodsAsSubscriptionAsync(UserGUID, UserAlteredGUID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Replies arrive through RemoveAllMethodsAsSubscriptionCompleted; keep the two GUIDs in
        ''' the same order as the blocking call.
        ''' </summary>
        Public Overloads Sub RemoveAllMethodsAsSubscriptionAsync(ByVal UserGUID As String, ByVal UserAlteredGUID As String, ByVal userState As Object)
            If (Me.RemoveAllMethodsAsSubscriptionOperationCompleted Is Nothing) Then
                Me.RemoveAllMethodsAsSubscriptionOperationCompleted = AddressOf Me.OnRemoveAllMethodsAsSubscriptionOperationCompleted
            End If
            Me.InvokeAsync("RemoveAllMethodsAsSubscription", New Object() {UserGUID, UserAlteredGUID}, Me.RemoveAllMethodsAsSubscriptionOperationCompleted, userState)
        End Sub
        
        Private Sub OnRemoveAllMethodsAsSubscriptionOperationCompleted(ByVal arg As Object)
            If (Not (Me.RemoveAllMethodsAsSubscriptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RemoveAllMethodsAsSubscriptionCompleted(Me, New RemoveAllMethodsAsSubscriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the password and payment ticket and returns a CCAuthorizeResponse, which may be
        ''' Nothing because of IsNullable on the return. A Nothing PaymentTicket is omitted rather
        ''' than sent as nil.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/VerifyTransactionByPaymentTicket", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyTransactionByPaymentTicket(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Password As String, ByVal PaymentTicket As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> CCAuthorizeResponse
            Dim results() As Object = Me.Invoke("VerifyTransactionByPaymentTicket", New Object() {Password, PaymentTicket})
            ' Only index 0 is used, since this operation returns a single object rather than ByRef
            ' outputs.
            Return CType(results(0),CCAuthorizeResponse)
        End Function
        
        Public Function BeginVerifyTransactionByPaymentTicket(ByVal Password As String, ByVal PaymentTicket As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VerifyTransactionByPaymentTicket", New Object() {Password, PaymentTicket}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pair with BeginVerifyTransactionByPaymentTicket; EndInvoke waits for completion and
        ''' rethrows any fault before the response is cast.
        ''' </summary>
        Public Function EndVerifyTransactionByPaymentTicket(ByVal asyncResult As System.IAsyncResult) As CCAuthorizeResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CCAuthorizeResponse)
        End Function
        
        Public Overloads Sub VerifyTransactionByPaymentTicketAsync(ByVal Password As String, ByVal PaymentTicket As String)
            Me.VerifyTransactionByPaymentTicketAsync(Password, PaymentTicket, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState lets overlapping verifications be matched to their tickets when
        ''' VerifyTransactionByPaymentTicketCompleted fires.
        ''' </summary>
        Public Overloads Sub VerifyTransactionByPaymentTicketAsync(ByVal Password As String, ByVal PaymentTicket As String, ByVal userState As Object)
            If (Me.VerifyTransactionByPaymentTicketOperationCompleted Is Nothing) Then
                Me.VerifyTransactionByPaymentTicketOperationCompleted = AddressOf Me.OnVerifyTransactionByPaymentTicketOperationCompleted
            End If
            Me.InvokeAsync("VerifyTransactionByPaymentTicket", New Object() {Password, PaymentTicket}, Me.VerifyTransactionByPaymentTicketOperationCompleted, userState)
        End Sub
        
        Private Sub OnVerifyTransactionByPaymentTicketOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the verification outcome and any error are silently
            ' discarded.
            If (Not (Me.VerifyTransactionByPaymentTicketCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VerifyTransactionByPaymentTicketCompleted(Me, New VerifyTransactionByPaymentTicketCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
