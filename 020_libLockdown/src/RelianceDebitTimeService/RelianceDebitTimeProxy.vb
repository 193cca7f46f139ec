' Client-side SOAP proxy that exposes eight inmate account operations of a remote web service
' (add, credit, debit, delete, list activity, sync, read, update) as ordinary method calls. Each
' operation comes in three forms that all funnel into the base protocol class: a blocking call
' through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based Async
' call through InvokeAsync that later raises a matching Completed event. The Url and
' UseDefaultCredentials properties are shadowed so that they share one flag. Default Windows
' credentials are switched on only for a local development endpoint, and they are switched off
' again when the endpoint moves elsewhere, unless the caller chose a setting themselves.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RelianceDebitTimeService
    
    ''' <summary>
    ''' The binding name ties the methods below to one SOAP port. DebuggerStepThrough makes the
    ''' debugger step over these members instead of into them, and DesignerCategory("code") keeps
    ''' design tools from opening the class in a visual designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="RelianceDebitTimeProxySoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class RelianceDebitTimeProxy
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached completion delegate for AddInmateAsync. It stays Nothing until the first Async
        ''' call creates it, and later calls reuse the same instance instead of building a new
        ''' delegate each time. The seven fields below follow the same rule for their operations.
        ''' </summary>
        Private AddInmateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreditInmateFundsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DebitInmateFundsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteInmateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ListActivityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SyncInmatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReadInmateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateInmateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether a caller has assigned UseDefaultCredentials through the shadowed
        ''' property. While it stays False, the Url setter may turn default credentials off again
        ''' when the endpoint leaves the local machine.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the default endpoint through the shadowed Url setter, then decides the initial
        ''' credential mode from that endpoint. Callers can reassign Url after construction; the
        ''' setter then runs its credential check against the endpoint chosen here.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = "https://test.deposits.example/services_dev/reliancedebittimeproxy.asmx"
            ' A local endpoint is one on localhost with a port of 1024 or higher, as tested by
            ' IsLocalFileSystemWebService. For the endpoint assigned above, the host is not
            ' localhost, so the Else branch runs and the flag ends up True.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowed property sets the flag to True as a side effect,
                ' so the next line must run after it to mark this choice as automatic rather than
                ' the caller's.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Marking the setting as explicit here means a later change of Url never touches
                ' UseDefaultCredentials for a proxy that started on a non-local endpoint.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can also undo the automatic
        ''' credential choice made in the constructor. Code that holds this object as the base
        ''' protocol type calls the base Url directly and skips this check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current endpoint is local, the caller never
                ' set credentials, and the new endpoint is not local. For example, moving from
                ' localhost on port 8080 to a remote host turns default credentials off. Moving
                ' from one local port to another leaves them on, and so does any move made after
                ' the caller set the property.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to MyBase, not Me, so the flag stays False and a later move back
                    ' and away again is still handled automatically.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new endpoint is stored only after the check, because the check has to
                ' compare the old value in MyBase.Url with the incoming one.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment, True or False, is remembered as the
        ''' caller's own choice and is never overridden by the Url setter.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from OnAddInmateOperationCompleted once an AddInmateAsync call finishes, fails or
        ''' is cancelled. The remaining events follow the same pattern for their own Async methods.
        ''' </summary>
        Public Event AddInmateCompleted As AddInmateCompletedEventHandler
        
        Public Event CreditInmateFundsCompleted As CreditInmateFundsCompletedEventHandler
        
        Public Event DebitInmateFundsCompleted As DebitInmateFundsCompletedEventHandler
        
        Public Event DeleteInmateCompleted As DeleteInmateCompletedEventHandler
        
        Public Event ListActivityCompleted As ListActivityCompletedEventHandler
        
        Public Event SyncInmatesCompleted As SyncInmatesCompletedEventHandler
        
        Public Event ReadInmateCompleted As ReadInmateCompletedEventHandler
        
        Public Event UpdateInmateCompleted As UpdateInmateCompletedEventHandler
        
        ''' <summary>
        ''' The action attribute gives the SOAPAction header and namespaces, and selects
        ''' document/literal with wrapped parameters. The method's parameter names therefore become
        ''' child elements of one request element named after the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AddInmate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddInmate(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal InmatePin As String, ByVal FirstName As String, ByVal LastName As String, ByVal TokenCredentials As AnswerComponents) As addInmateResult
            ' The string passed to Invoke must match the name of a method in this class that
            ' carries the SOAP attribute, because the base class reads the message layout from
            ' that method. The array order must follow the parameter order of that method.
            Dim results() As Object = Me.Invoke("AddInmate", New Object() {SecToken, WSCredentials, InmateID, InmatePin, FirstName, LastName, TokenCredentials})
            ' With the wrapped style, the single return value comes back as element 0 of the
            ' results array. A SOAP fault from the server is raised as an exception by Invoke, so
            ' this line runs only on success.
            Return CType(results(0),addInmateResult)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The caller must pass the returned IAsyncResult
        ''' to EndAddInmate to get the result or to see any exception.
        ''' </summary>
        Public Function BeginAddInmate(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal InmatePin As String, ByVal FirstName As String, ByVal LastName As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AddInmate", New Object() {SecToken, WSCredentials, InmateID, InmatePin, FirstName, LastName, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndAddInmate(ByVal asyncResult As System.IAsyncResult) As addInmateResult
            ' EndInvoke blocks until the call completes if it has not yet finished, and rethrows
            ' any failure from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),addInmateResult)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as the user state, so the call cannot be
        ''' targeted individually by CancelAsync.
        ''' </summary>
        Public Overloads Sub AddInmateAsync(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal InmatePin As String, ByVal FirstName As String, ByVal LastName As String, ByVal TokenCredentials As AnswerComponents)
            Me.AddInmateAsync(SecToken, WSCredentials, InmateID, InmatePin, FirstName, LastName, TokenCredentials, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState object comes back unchanged in the Completed event arguments. It lets a
        ''' caller tell concurrent calls apart and pick one to cancel.
        ''' </summary>
        Public Overloads Sub AddInmateAsync(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal InmatePin As String, ByVal FirstName As String, ByVal LastName As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The completion delegate is built on first use and cached in the field, so every
            ' later call hands the same delegate to InvokeAsync.
            If (Me.AddInmateOperationCompleted Is Nothing) Then
                Me.AddInmateOperationCompleted = AddressOf Me.OnAddInmateOperationCompleted
            End If
            ' InvokeAsync returns at once. When the request ends, the base class calls the cached
            ' delegate with an InvokeCompletedEventArgs that carries the results, error, cancel
            ' flag and user state.
            Me.InvokeAsync("AddInmate", New Object() {SecToken, WSCredentials, InmateID, InmatePin, FirstName, LastName, TokenCredentials}, Me.AddInmateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an AddInmateAsync request ends. It repackages the base completion data into
        ''' the operation's own event arguments so that handlers get a typed result.
        ''' </summary>
        Private Sub OnAddInmateOperationCompleted(ByVal arg As Object)
            ' AddInmateCompletedEvent is the backing delegate field that VB creates for the event.
            ' When no handler is attached, the outcome, including any error, is dropped without
            ' notice.
            If (Not (Me.AddInmateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed straight through. A handler
                ' must check Error and Cancelled before it reads the result.
                RaiseEvent AddInmateCompleted(Me, New AddInmateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same calling shape as AddInmate, but it sends an inmate ID and a Decimal amount and
        ''' returns the shared operation result type used by Debit, Delete and Update.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CreditInmateFunds", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreditInmateFunds(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal Amount As Decimal, ByVal TokenCredentials As AnswerComponents) As inmateOperationResult
            Dim results() As Object = Me.Invoke("CreditInmateFunds", New Object() {SecToken, WSCredentials, InmateID, Amount, TokenCredentials})
            Return CType(results(0),inmateOperationResult)
        End Function
        
        Public Function BeginCreditInmateFunds(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal Amount As Decimal, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CreditInmateFunds", New Object() {SecToken, WSCredentials, InmateID, Amount, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndCreditInmateFunds(ByVal asyncResult As System.IAsyncResult) As inmateOperationResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),inmateOperationResult)
        End Function
        
        Public Overloads Sub CreditInmateFundsAsync(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal Amount As Decimal, ByVal TokenCredentials As AnswerComponents)
            Me.CreditInmateFundsAsync(SecToken, WSCredentials, InmateID, Amount, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub CreditInmateFundsAsync(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal Amount As Decimal, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.CreditInmateFundsOperationCompleted Is Nothing) Then
                Me.CreditInmateFundsOperationCompleted = AddressOf Me.OnCreditInmateFundsOperationCompleted
            End If
            ' The amount is boxed into the argument array together with the other values and
            ' serialized by the base class. No range or sign check happens on this side.
            Me.InvokeAsync("CreditInmateFunds", New Object() {SecToken, WSCredentials, InmateID, Amount, TokenCredentials}, Me.CreditInmateFundsOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreditInmateFundsOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreditInmateFundsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreditInmateFundsCompleted(Me, New CreditInmateFundsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same parameters and return type as CreditInmateFunds. Only the action name and
        ''' the operation string differ, so that string alone decides which operation the server
        ''' runs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DebitInmateFunds", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DebitInmateFunds(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal Amount As Decimal, ByVal TokenCredentials As AnswerComponents) As inmateOperationResult
            Dim results() As Object = Me.Invoke("DebitInmateFunds", New Object() {SecToken, WSCredentials, InmateID, Amount, TokenCredentials})
            Return CType(results(0),inmateOperationResult)
        End Function
        
        Public Function BeginDebitInmateFunds(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal Amount As Decimal, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DebitInmateFunds", New Object() {SecToken, WSCredentials, InmateID, Amount, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndDebitInmateFunds(ByVal asyncResult As System.IAsyncResult) As inmateOperationResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),inmateOperationResult)
        End Function
        
        Public Overloads Sub DebitInmateFundsAsync(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal Amount As Decimal, ByVal TokenCredentials As AnswerComponents)
            Me.DebitInmateFundsAsync(SecToken, WSCredentials, InmateID, Amount, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub DebitInmateFundsAsync(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal Amount As Decimal, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.DebitInmateFundsOperationCompleted Is Nothing) Then
                Me.DebitInmateFundsOperationCompleted = AddressOf Me.OnDebitInmateFundsOperationCompleted
            End If
            ' Uses its own cached delegate and event, so a debit completion never raises the
            ' credit event even when both run at the same time on one proxy.
            Me.InvokeAsync("DebitInmateFunds", New Object() {SecToken, WSCredentials, InmateID, Amount, TokenCredentials}, Me.DebitInmateFundsOperationCompleted, userState)
        End Sub
        
        Private Sub OnDebitInmateFundsOperationCompleted(ByVal arg As Object)
            If (Not (Me.DebitInmateFundsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DebitInmateFundsCompleted(Me, New DebitInmateFundsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Needs only the identifying values and credentials, with no amount or name fields. It
        ''' returns the shared operation result type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeleteInmate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteInmate(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal TokenCredentials As AnswerComponents) As inmateOperationResult
            Dim results() As Object = Me.Invoke("DeleteInmate", New Object() {SecToken, WSCredentials, InmateID, TokenCredentials})
            Return CType(results(0),inmateOperationResult)
        End Function
        
        Public Function BeginDeleteInmate(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteInmate", New Object() {SecToken, WSCredentials, InmateID, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndDeleteInmate(ByVal asyncResult As System.IAsyncResult) As inmateOperationResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),inmateOperationResult)
        End Function
        
        Public Overloads Sub DeleteInmateAsync(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal TokenCredentials As AnswerComponents)
            Me.DeleteInmateAsync(SecToken, WSCredentials, InmateID, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub DeleteInmateAsync(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.DeleteInmateOperationCompleted Is Nothing) Then
                Me.DeleteInmateOperationCompleted = AddressOf Me.OnDeleteInmateOperationCompleted
            End If
            Me.InvokeAsync("DeleteInmate", New Object() {SecToken, WSCredentials, InmateID, TokenCredentials}, Me.DeleteInmateOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteInmateOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteInmateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteInmateCompleted(Me, New DeleteInmateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same inputs as DeleteInmate and ReadInmate, but returns an activity list
        ''' result type for the one inmate ID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ListActivity", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ListActivity(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal TokenCredentials As AnswerComponents) As activityListResult
            Dim results() As Object = Me.Invoke("ListActivity", New Object() {SecToken, WSCredentials, InmateID, TokenCredentials})
            Return CType(results(0),activityListResult)
        End Function
        
        Public Function BeginListActivity(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ListActivity", New Object() {SecToken, WSCredentials, InmateID, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndListActivity(ByVal asyncResult As System.IAsyncResult) As activityListResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),activityListResult)
        End Function
        
        Public Overloads Sub ListActivityAsync(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal TokenCredentials As AnswerComponents)
            Me.ListActivityAsync(SecToken, WSCredentials, InmateID, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub ListActivityAsync(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.ListActivityOperationCompleted Is Nothing) Then
                Me.ListActivityOperationCompleted = AddressOf Me.OnListActivityOperationCompleted
            End If
            Me.InvokeAsync("ListActivity", New Object() {SecToken, WSCredentials, InmateID, TokenCredentials}, Me.ListActivityOperationCompleted, userState)
        End Sub
        
        Private Sub OnListActivityOperationCompleted(ByVal arg As Object)
            If (Not (Me.ListActivityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ListActivityCompleted(Me, New ListActivityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation that takes an array. The whole set of inmate records travels in one
        ''' request, and a single sync result comes back for all of them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SyncInmates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SyncInmates(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal LockdownInmates() As wsRelianceInmate, ByVal TokenCredentials As AnswerComponents) As wsRelianceSyncInmateResult
            ' The array is placed in the argument list as one object, so the base class serializes
            ' it as one repeated element rather than spreading it over several parameters.
            Dim results() As Object = Me.Invoke("SyncInmates", New Object() {SecToken, WSCredentials, LockdownInmates, TokenCredentials})
            Return CType(results(0),wsRelianceSyncInmateResult)
        End Function
        
        Public Function BeginSyncInmates(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal LockdownInmates() As wsRelianceInmate, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SyncInmates", New Object() {SecToken, WSCredentials, LockdownInmates, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndSyncInmates(ByVal asyncResult As System.IAsyncResult) As wsRelianceSyncInmateResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsRelianceSyncInmateResult)
        End Function
        
        Public Overloads Sub SyncInmatesAsync(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal LockdownInmates() As wsRelianceInmate, ByVal TokenCredentials As AnswerComponents)
            Me.SyncInmatesAsync(SecToken, WSCredentials, LockdownInmates, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub SyncInmatesAsync(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal LockdownInmates() As wsRelianceInmate, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.SyncInmatesOperationCompleted Is Nothing) Then
                Me.SyncInmatesOperationCompleted = AddressOf Me.OnSyncInmatesOperationCompleted
            End If
            Me.InvokeAsync("SyncInmates", New Object() {SecToken, WSCredentials, LockdownInmates, TokenCredentials}, Me.SyncInmatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSyncInmatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.SyncInmatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SyncInmatesCompleted(Me, New SyncInmatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A read-only lookup by inmate ID that returns its own result type. Otherwise it follows
        ''' the same three-form pattern as the other operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReadInmate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReadInmate(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal TokenCredentials As AnswerComponents) As readInmateResult
            Dim results() As Object = Me.Invoke("ReadInmate", New Object() {SecToken, WSCredentials, InmateID, TokenCredentials})
            Return CType(results(0),readInmateResult)
        End Function
        
        Public Function BeginReadInmate(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReadInmate", New Object() {SecToken, WSCredentials, InmateID, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndReadInmate(ByVal asyncResult As System.IAsyncResult) As readInmateResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),readInmateResult)
        End Function
        
        Public Overloads Sub ReadInmateAsync(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal TokenCredentials As AnswerComponents)
            Me.ReadInmateAsync(SecToken, WSCredentials, InmateID, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub ReadInmateAsync(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.ReadInmateOperationCompleted Is Nothing) Then
                Me.ReadInmateOperationCompleted = AddressOf Me.OnReadInmateOperationCompleted
            End If
            Me.InvokeAsync("ReadInmate", New Object() {SecToken, WSCredentials, InmateID, TokenCredentials}, Me.ReadInmateOperationCompleted, userState)
        End Sub
        
        Private Sub OnReadInmateOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReadInmateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReadInmateCompleted(Me, New ReadInmateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same parameters as AddInmate, in the same order, but returns the shared
        ''' operation result type instead of the add result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateInmate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateInmate(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal InmatePin As String, ByVal FirstName As String, ByVal LastName As String, ByVal TokenCredentials As AnswerComponents) As inmateOperationResult
            Dim results() As Object = Me.Invoke("UpdateInmate", New Object() {SecToken, WSCredentials, InmateID, InmatePin, FirstName, LastName, TokenCredentials})
            Return CType(results(0),inmateOperationResult)
        End Function
        
        Public Function BeginUpdateInmate(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal InmatePin As String, ByVal FirstName As String, ByVal LastName As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateInmate", New Object() {SecToken, WSCredentials, InmateID, InmatePin, FirstName, LastName, TokenCredentials}, callback, asyncState)
        End Function
        
        Public Function EndUpdateInmate(ByVal asyncResult As System.IAsyncResult) As inmateOperationResult
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),inmateOperationResult)
        End Function
        
        Public Overloads Sub UpdateInmateAsync(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal InmatePin As String, ByVal FirstName As String, ByVal LastName As String, ByVal TokenCredentials As AnswerComponents)
            Me.UpdateInmateAsync(SecToken, WSCredentials, InmateID, InmatePin, FirstName, LastName, TokenCredentials, Nothing)
        End Sub
        
        Public Overloads Sub UpdateInmateAsync(ByVal SecToken As String, ByVal WSCredentials As wsRelianceCredentials, ByVal InmateID As String, ByVal InmatePin As String, ByVal FirstName As String, ByVal LastName As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.UpdateInmateOperationCompleted Is Nothing) Then
                Me.UpdateInmateOperationCompleted = AddressOf Me.OnUpdateInmateOperationCompleted
            End If
            Me.InvokeAsync("UpdateInmate", New Object() {SecToken, WSCredentials, InmateID, InmatePin, FirstName, LastName, TokenCredentials}, Me.UpdateInmateOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateInmateOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateInmateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateInmateCompleted(Me, New UpdateInmateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which stops the pending Async call started with the same
        ''' userState. Its Completed event then reports Cancelled as True. Calls started with a
        ''' Nothing user state cannot be singled out this way.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as a local development service, which controls the
        ''' automatic credential choice in the constructor and in the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Missing input is treated as not local, so clearing the Url never turns default
            ' credentials on or off.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Constructing the Uri throws UriFormatException for a string that is not an absolute
            ' URI, so the constructor and the Url setter fail on such input instead of returning
            ' False.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests must pass. A localhost address on port 8080 returns True, while localhost
            ' on the default port 80 or 443 returns False because the port is below 1024. The host
            ' name is compared without regard to case, but a loopback IP address written as
            ' numbers does not match.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
