' Exposes a remote commissary SOAP RPC service over HTTP as a client proxy covering totals,
' orders, the catalog, item photos and resident classes. Each operation comes in three styles: a
' blocking call through Invoke, a Begin/End pair built on IAsyncResult, and an event style where
' XxxAsync hands a cached SendOrPostCallback to InvokeAsync, whose handler then raises the
' matching XxxCompleted event. All styles share the same endpoint and credential settings. The
' constructor sets a fixed endpoint, and the shadowed Url and UseDefaultCredentials properties
' work with a private flag so that moving from a local high-port endpoint to another host drops
' default credentials unless the caller chose them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace TelmateCommissaryPodService
    
    ''' <summary>
    ''' The binding name and the urn:ActionWebService namespace must match the service's description
    ''' for requests to be accepted. SoapInclude registers CwsOrderItem with the serializer so it
    ''' can be written and read when it appears inside other message types, even though no method
    ''' here names it. DebuggerStepThrough makes the debugger step over these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CommissaryWsCommissaryWsBinding", [Namespace]:="urn:ActionWebService"),  _
     System.Xml.Serialization.SoapIncludeAttribute(GetType(CwsOrderItem))>  _
    Public Class CommissaryWsService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the completion delegate for GetCommissaryTotalStatusAsync. It is created on the
        ''' first XxxAsync call and reused afterwards, so each call does not allocate a new
        ''' delegate; the ten fields that follow work the same way for their own operations.
        ''' </summary>
        Private GetCommissaryTotalStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetItemPhotoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MakeCommissaryOrdersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCommissaryOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPendingCommissaryTotalsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetResidentClassesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AdjustCommissaryOrderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetResidentClassesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConfirmPendingCommissaryTotalsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCatalogOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetCatalogOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials counts as a caller's choice. When it is False, the
        ''' Url setter may switch default credentials off when the endpoint moves away from a local
        ''' service.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the endpoint through the shadowed Url property, so the credential rule in its
        ''' setter applies from the start.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = "https://secure2.intelmate.com/commissary_ws/api"
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can also reset credentials that were
        ''' only switched on implicitly.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes through MyBase rather than Me so that the explicit-flag setter is
                    ' bypassed and the flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The assignment comes after the check because the check needs the previous URL. A
                ' malformed value throws from IsLocalFileSystemWebService before it can be stored.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even one that repeats the current value, marks credentials as explicit,
        ''' and the Url setter then stops changing them.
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
        ''' These events are raised only for calls started through the XxxAsync methods. The
        ''' blocking and Begin/End styles never raise them.
        ''' </summary>
        Public Event GetCommissaryTotalStatusCompleted As GetCommissaryTotalStatusCompletedEventHandler
        
        Public Event SetItemPhotoCompleted As SetItemPhotoCompletedEventHandler
        
        Public Event MakeCommissaryOrdersCompleted As MakeCommissaryOrdersCompletedEventHandler
        
        Public Event GetCommissaryOrderCompleted As GetCommissaryOrderCompletedEventHandler
        
        Public Event GetPendingCommissaryTotalsCompleted As GetPendingCommissaryTotalsCompletedEventHandler
        
        Public Event GetResidentClassesCompleted As GetResidentClassesCompletedEventHandler
        
        Public Event AdjustCommissaryOrderCompleted As AdjustCommissaryOrderCompletedEventHandler
        
        Public Event SetResidentClassesCompleted As SetResidentClassesCompletedEventHandler
        
        Public Event ConfirmPendingCommissaryTotalsCompleted As ConfirmPendingCommissaryTotalsCompletedEventHandler
        
        Public Event GetCatalogCompleted As GetCatalogCompletedEventHandler
        
        Public Event SetCatalogCompleted As SetCatalogCompletedEventHandler
        
        ''' <summary>
        ''' The SOAPAction path and request/response namespaces identify the operation on the wire.
        ''' In RPC style, parameter names become the part element names, so renaming a parameter
        ''' changes the message the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("/commissary_ws/api/GetCommissaryTotalStatus", RequestNamespace:="urn:ActionWebService", ResponseNamespace:="urn:ActionWebService")>  _
        Public Function GetCommissaryTotalStatus(ByVal reference_id As String) As <System.Xml.Serialization.SoapElementAttribute("return")> CommissaryTotal
            ' Invoke serializes the argument array in parameter order, posts it and blocks until
            ' the reply arrives. A SOAP fault or transport failure surfaces here as an exception.
            Dim results() As Object = Me.Invoke("GetCommissaryTotalStatus", New Object() {reference_id})
            ' The reply's single "return" element comes back as the first item of the results
            ' array. The cast fails if the service sends a different type.
            Return CType(results(0),CommissaryTotal)
        End Function
        
        ''' <summary>
        ''' Starts the request without blocking. The callback runs when the request finishes, and
        ''' asyncState is handed back unchanged through IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginGetCommissaryTotalStatus(ByVal reference_id As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCommissaryTotalStatus", New Object() {reference_id}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by the matching Begin call. It waits if the call
        ''' is still running and rethrows any failure from the request.
        ''' </summary>
        Public Function EndGetCommissaryTotalStatus(ByVal asyncResult As System.IAsyncResult) As CommissaryTotal
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CommissaryTotal)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState; that value is the key CancelAsync uses to find the call.
        ''' </summary>
        Public Overloads Sub GetCommissaryTotalStatusAsync(ByVal reference_id As String)
            Me.GetCommissaryTotalStatusAsync(reference_id, Nothing)
        End Sub
        
        Public Overloads Sub GetCommissaryTotalStatusAsync(ByVal reference_id As String, ByVal userState As Object)
            ' Creates the delegate on first use only; later calls reuse the stored one.
            If (Me.GetCommissaryTotalStatusOperationCompleted Is Nothing) Then
                Me.GetCommissaryTotalStatusOperationCompleted = AddressOf Me.OnGetCommissaryTotalStatusOperationCompleted
            End If
            ' InvokeAsync returns at once. When the request ends, the base class calls the stored
            ' callback with an InvokeCompletedEventArgs that carries results, error, cancellation
            ' and userState.
            Me.InvokeAsync("GetCommissaryTotalStatus", New Object() {reference_id}, Me.GetCommissaryTotalStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class's completion data into typed event args and raises the public
        ''' event.
        ''' </summary>
        Private Sub OnGetCommissaryTotalStatusOperationCompleted(ByVal arg As Object)
            ' GetCommissaryTotalStatusCompletedEvent is the hidden backing field the language
            ' creates for the event. When nobody has subscribed, the result is discarded without
            ' any error.
            If (Not (Me.GetCommissaryTotalStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the error and cancel flags, so a handler must check them
                ' before reading a result, because Results is unusable after a failed call.
                RaiseEvent GetCommissaryTotalStatusCompleted(Me, New GetCommissaryTotalStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes two parameters and returns the catalog item as the service reports it after the
        ''' photo is set.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("/commissary_ws/api/SetItemPhoto", RequestNamespace:="urn:ActionWebService", ResponseNamespace:="urn:ActionWebService")>  _
        Public Function SetItemPhoto(ByVal item_key As String, ByVal photo As Photo) As <System.Xml.Serialization.SoapElementAttribute("return")> CwsCatalogItem
            ' The array order item_key, photo must match the method's parameter order, because RPC
            ' serialization pairs values with parameters by position.
            Dim results() As Object = Me.Invoke("SetItemPhoto", New Object() {item_key, photo})
            Return CType(results(0),CwsCatalogItem)
        End Function
        
        ''' <summary>
        ''' Sends the same two arguments as the blocking call; the result is read later with
        ''' EndSetItemPhoto.
        ''' </summary>
        Public Function BeginSetItemPhoto(ByVal item_key As String, ByVal photo As Photo, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetItemPhoto", New Object() {item_key, photo}, callback, asyncState)
        End Function
        
        Public Function EndSetItemPhoto(ByVal asyncResult As System.IAsyncResult) As CwsCatalogItem
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CwsCatalogItem)
        End Function
        
        Public Overloads Sub SetItemPhotoAsync(ByVal item_key As String, ByVal photo As Photo)
            Me.SetItemPhotoAsync(item_key, photo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Works like the other XxxAsync methods: it caches the delegate and passes both arguments
        ''' plus userState.
        ''' </summary>
        Public Overloads Sub SetItemPhotoAsync(ByVal item_key As String, ByVal photo As Photo, ByVal userState As Object)
            If (Me.SetItemPhotoOperationCompleted Is Nothing) Then
                Me.SetItemPhotoOperationCompleted = AddressOf Me.OnSetItemPhotoOperationCompleted
            End If
            Me.InvokeAsync("SetItemPhoto", New Object() {item_key, photo}, Me.SetItemPhotoOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetItemPhotoOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is attached to SetItemPhotoCompleted.
            If (Not (Me.SetItemPhotoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetItemPhotoCompleted(Me, New SetItemPhotoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a batch of orders in one request and returns an array of orders from the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("/commissary_ws/api/MakeCommissaryOrders", RequestNamespace:="urn:ActionWebService", ResponseNamespace:="urn:ActionWebService")>  _
        Public Function MakeCommissaryOrders(ByVal orders() As CwsOrder) As <System.Xml.Serialization.SoapElementAttribute("return")> CwsOrder()
            ' The orders array is wrapped as the only item of the Object array, so it travels as
            ' one array-typed parameter and not as separate arguments.
            Dim results() As Object = Me.Invoke("MakeCommissaryOrders", New Object() {orders})
            ' The returned array is read from the single return element. Its length and order are
            ' whatever the service sends.
            Return CType(results(0),CwsOrder())
        End Function
        
        ''' <summary>
        ''' Begin/End version of the batch order call; the same wrapping of the array applies.
        ''' </summary>
        Public Function BeginMakeCommissaryOrders(ByVal orders() As CwsOrder, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MakeCommissaryOrders", New Object() {orders}, callback, asyncState)
        End Function
        
        Public Function EndMakeCommissaryOrders(ByVal asyncResult As System.IAsyncResult) As CwsOrder()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CwsOrder())
        End Function
        
        Public Overloads Sub MakeCommissaryOrdersAsync(ByVal orders() As CwsOrder)
            Me.MakeCommissaryOrdersAsync(orders, Nothing)
        End Sub
        
        ''' <summary>
        ''' The same orders array reference is held until the request is serialized, so changing it
        ''' right after this call may affect what is sent.
        ''' </summary>
        Public Overloads Sub MakeCommissaryOrdersAsync(ByVal orders() As CwsOrder, ByVal userState As Object)
            If (Me.MakeCommissaryOrdersOperationCompleted Is Nothing) Then
                Me.MakeCommissaryOrdersOperationCompleted = AddressOf Me.OnMakeCommissaryOrdersOperationCompleted
            End If
            Me.InvokeAsync("MakeCommissaryOrders", New Object() {orders}, Me.MakeCommissaryOrdersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises MakeCommissaryOrdersCompleted with the reply array, error or cancel state.
        ''' </summary>
        Private Sub OnMakeCommissaryOrdersOperationCompleted(ByVal arg As Object)
            If (Not (Me.MakeCommissaryOrdersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MakeCommissaryOrdersCompleted(Me, New MakeCommissaryOrdersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up one order by its id string and returns it, or fails with an exception if the
        ''' service answers with a fault.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("/commissary_ws/api/GetCommissaryOrder", RequestNamespace:="urn:ActionWebService", ResponseNamespace:="urn:ActionWebService")>  _
        Public Function GetCommissaryOrder(ByVal telmate_order_id As String) As <System.Xml.Serialization.SoapElementAttribute("return")> CwsOrder
            ' A single string argument is serialized as the only RPC part.
            Dim results() As Object = Me.Invoke("GetCommissaryOrder", New Object() {telmate_order_id})
            Return CType(results(0),CwsOrder)
        End Function
        
        Public Function BeginGetCommissaryOrder(ByVal telmate_order_id As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCommissaryOrder", New Object() {telmate_order_id}, callback, asyncState)
        End Function
        
        Public Function EndGetCommissaryOrder(ByVal asyncResult As System.IAsyncResult) As CwsOrder
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CwsOrder)
        End Function
        
        Public Overloads Sub GetCommissaryOrderAsync(ByVal telmate_order_id As String)
            Me.GetCommissaryOrderAsync(telmate_order_id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches its own delegate, separate from the other operations, so completions are never
        ''' routed to the wrong event.
        ''' </summary>
        Public Overloads Sub GetCommissaryOrderAsync(ByVal telmate_order_id As String, ByVal userState As Object)
            If (Me.GetCommissaryOrderOperationCompleted Is Nothing) Then
                Me.GetCommissaryOrderOperationCompleted = AddressOf Me.OnGetCommissaryOrderOperationCompleted
            End If
            Me.InvokeAsync("GetCommissaryOrder", New Object() {telmate_order_id}, Me.GetCommissaryOrderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the completion into GetCommissaryOrderCompletedEventArgs for subscribers.
        ''' </summary>
        Private Sub OnGetCommissaryOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCommissaryOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCommissaryOrderCompleted(Me, New GetCommissaryOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns an array of pending totals.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("/commissary_ws/api/GetPendingCommissaryTotals", RequestNamespace:="urn:ActionWebService", ResponseNamespace:="urn:ActionWebService")>  _
        Public Function GetPendingCommissaryTotals() As <System.Xml.Serialization.SoapElementAttribute("return")> CommissaryTotal()
            ' New Object(-1) {} is an empty array (upper bound -1), which tells Invoke the
            ' operation has no parameters.
            Dim results() As Object = Me.Invoke("GetPendingCommissaryTotals", New Object(-1) {})
            Return CType(results(0),CommissaryTotal())
        End Function
        
        Public Function BeginGetPendingCommissaryTotals(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes the same empty argument array through the Begin/End path.
            Return Me.BeginInvoke("GetPendingCommissaryTotals", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetPendingCommissaryTotals(ByVal asyncResult As System.IAsyncResult) As CommissaryTotal()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CommissaryTotal())
        End Function
        
        Public Overloads Sub GetPendingCommissaryTotalsAsync()
            Me.GetPendingCommissaryTotalsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the empty argument array as well; only userState tells this call apart from others.
        ''' </summary>
        Public Overloads Sub GetPendingCommissaryTotalsAsync(ByVal userState As Object)
            If (Me.GetPendingCommissaryTotalsOperationCompleted Is Nothing) Then
                Me.GetPendingCommissaryTotalsOperationCompleted = AddressOf Me.OnGetPendingCommissaryTotalsOperationCompleted
            End If
            Me.InvokeAsync("GetPendingCommissaryTotals", New Object(-1) {}, Me.GetPendingCommissaryTotalsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetPendingCommissaryTotalsCompleted with the array read from Results.
        ''' </summary>
        Private Sub OnGetPendingCommissaryTotalsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPendingCommissaryTotalsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPendingCommissaryTotalsCompleted(Me, New GetPendingCommissaryTotalsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the class names for one resident key as a string array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("/commissary_ws/api/GetResidentClasses", RequestNamespace:="urn:ActionWebService", ResponseNamespace:="urn:ActionWebService")>  _
        Public Function GetResidentClasses(ByVal resident_key As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String()
            ' The resident key is the only argument and is sent as the resident_key part.
            Dim results() As Object = Me.Invoke("GetResidentClasses", New Object() {resident_key})
            Return CType(results(0),String())
        End Function
        
        Public Function BeginGetResidentClasses(ByVal resident_key As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetResidentClasses", New Object() {resident_key}, callback, asyncState)
        End Function
        
        Public Function EndGetResidentClasses(ByVal asyncResult As System.IAsyncResult) As String()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetResidentClassesAsync(ByVal resident_key As String)
            Me.GetResidentClassesAsync(resident_key, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same cache-then-InvokeAsync sequence as the other event-style operations.
        ''' </summary>
        Public Overloads Sub GetResidentClassesAsync(ByVal resident_key As String, ByVal userState As Object)
            If (Me.GetResidentClassesOperationCompleted Is Nothing) Then
                Me.GetResidentClassesOperationCompleted = AddressOf Me.OnGetResidentClassesOperationCompleted
            End If
            Me.InvokeAsync("GetResidentClasses", New Object() {resident_key}, Me.GetResidentClassesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetResidentClassesCompleted when at least one handler is attached.
        ''' </summary>
        Private Sub OnGetResidentClassesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetResidentClassesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetResidentClassesCompleted(Me, New GetResidentClassesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one order and returns the order the service sends back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("/commissary_ws/api/AdjustCommissaryOrder", RequestNamespace:="urn:ActionWebService", ResponseNamespace:="urn:ActionWebService")>  _
        Public Function AdjustCommissaryOrder(ByVal order As CwsOrder) As <System.Xml.Serialization.SoapElementAttribute("return")> CwsOrder
            ' The order object is the only argument; its fields are serialized according to the
            ' CwsOrder type's serialization settings.
            Dim results() As Object = Me.Invoke("AdjustCommissaryOrder", New Object() {order})
            Return CType(results(0),CwsOrder)
        End Function
        
        Public Function BeginAdjustCommissaryOrder(ByVal order As CwsOrder, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AdjustCommissaryOrder", New Object() {order}, callback, asyncState)
        End Function
        
        Public Function EndAdjustCommissaryOrder(ByVal asyncResult As System.IAsyncResult) As CwsOrder
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CwsOrder)
        End Function
        
        Public Overloads Sub AdjustCommissaryOrderAsync(ByVal order As CwsOrder)
            Me.AdjustCommissaryOrderAsync(order, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-style version of the order adjustment; the result arrives through
        ''' AdjustCommissaryOrderCompleted.
        ''' </summary>
        Public Overloads Sub AdjustCommissaryOrderAsync(ByVal order As CwsOrder, ByVal userState As Object)
            If (Me.AdjustCommissaryOrderOperationCompleted Is Nothing) Then
                Me.AdjustCommissaryOrderOperationCompleted = AddressOf Me.OnAdjustCommissaryOrderOperationCompleted
            End If
            Me.InvokeAsync("AdjustCommissaryOrder", New Object() {order}, Me.AdjustCommissaryOrderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the completion into AdjustCommissaryOrderCompletedEventArgs.
        ''' </summary>
        Private Sub OnAdjustCommissaryOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.AdjustCommissaryOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AdjustCommissaryOrderCompleted(Me, New AdjustCommissaryOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a resident key and a list of class names, and returns a string array from the
        ''' reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("/commissary_ws/api/SetResidentClasses", RequestNamespace:="urn:ActionWebService", ResponseNamespace:="urn:ActionWebService")>  _
        Public Function SetResidentClasses(ByVal resident_key As String, ByVal resident_classes() As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String()
            ' Two arguments, in the order key then array. The array stays a single parameter
            ' because it sits inside the Object array.
            Dim results() As Object = Me.Invoke("SetResidentClasses", New Object() {resident_key, resident_classes})
            Return CType(results(0),String())
        End Function
        
        Public Function BeginSetResidentClasses(ByVal resident_key As String, ByVal resident_classes() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetResidentClasses", New Object() {resident_key, resident_classes}, callback, asyncState)
        End Function
        
        Public Function EndSetResidentClasses(ByVal asyncResult As System.IAsyncResult) As String()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub SetResidentClassesAsync(ByVal resident_key As String, ByVal resident_classes() As String)
            Me.SetResidentClassesAsync(resident_key, resident_classes, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passes both arguments and userState to InvokeAsync, with the cached delegate handling
        ''' completion.
        ''' </summary>
        Public Overloads Sub SetResidentClassesAsync(ByVal resident_key As String, ByVal resident_classes() As String, ByVal userState As Object)
            If (Me.SetResidentClassesOperationCompleted Is Nothing) Then
                Me.SetResidentClassesOperationCompleted = AddressOf Me.OnSetResidentClassesOperationCompleted
            End If
            Me.InvokeAsync("SetResidentClasses", New Object() {resident_key, resident_classes}, Me.SetResidentClassesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SetResidentClassesCompleted with the returned array or the failure.
        ''' </summary>
        Private Sub OnSetResidentClassesOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetResidentClassesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetResidentClassesCompleted(Me, New SetResidentClassesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends an array of totals back to the service and returns the array the reply contains.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("/commissary_ws/api/ConfirmPendingCommissaryTotals", RequestNamespace:="urn:ActionWebService", ResponseNamespace:="urn:ActionWebService")>  _
        Public Function ConfirmPendingCommissaryTotals(ByVal commissary_totals() As CommissaryTotal) As <System.Xml.Serialization.SoapElementAttribute("return")> CommissaryTotal()
            ' The totals array is sent as one parameter named commissary_totals.
            Dim results() As Object = Me.Invoke("ConfirmPendingCommissaryTotals", New Object() {commissary_totals})
            Return CType(results(0),CommissaryTotal())
        End Function
        
        Public Function BeginConfirmPendingCommissaryTotals(ByVal commissary_totals() As CommissaryTotal, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ConfirmPendingCommissaryTotals", New Object() {commissary_totals}, callback, asyncState)
        End Function
        
        Public Function EndConfirmPendingCommissaryTotals(ByVal asyncResult As System.IAsyncResult) As CommissaryTotal()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CommissaryTotal())
        End Function
        
        Public Overloads Sub ConfirmPendingCommissaryTotalsAsync(ByVal commissary_totals() As CommissaryTotal)
            Me.ConfirmPendingCommissaryTotalsAsync(commissary_totals, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-style version of the totals confirmation.
        ''' </summary>
        Public Overloads Sub ConfirmPendingCommissaryTotalsAsync(ByVal commissary_totals() As CommissaryTotal, ByVal userState As Object)
            If (Me.ConfirmPendingCommissaryTotalsOperationCompleted Is Nothing) Then
                Me.ConfirmPendingCommissaryTotalsOperationCompleted = AddressOf Me.OnConfirmPendingCommissaryTotalsOperationCompleted
            End If
            Me.InvokeAsync("ConfirmPendingCommissaryTotals", New Object() {commissary_totals}, Me.ConfirmPendingCommissaryTotalsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Delivers the confirmation result through ConfirmPendingCommissaryTotalsCompleted.
        ''' </summary>
        Private Sub OnConfirmPendingCommissaryTotalsOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConfirmPendingCommissaryTotalsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConfirmPendingCommissaryTotalsCompleted(Me, New ConfirmPendingCommissaryTotalsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns the catalog as an array of items.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("/commissary_ws/api/GetCatalog", RequestNamespace:="urn:ActionWebService", ResponseNamespace:="urn:ActionWebService")>  _
        Public Function GetCatalog() As <System.Xml.Serialization.SoapElementAttribute("return")> CwsCatalogItem()
            ' Uses the same empty argument array as GetPendingCommissaryTotals.
            Dim results() As Object = Me.Invoke("GetCatalog", New Object(-1) {})
            Return CType(results(0),CwsCatalogItem())
        End Function
        
        Public Function BeginGetCatalog(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCatalog", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetCatalog(ByVal asyncResult As System.IAsyncResult) As CwsCatalogItem()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CwsCatalogItem())
        End Function
        
        Public Overloads Sub GetCatalogAsync()
            Me.GetCatalogAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the catalog request without blocking; the reply arrives through
        ''' GetCatalogCompleted.
        ''' </summary>
        Public Overloads Sub GetCatalogAsync(ByVal userState As Object)
            If (Me.GetCatalogOperationCompleted Is Nothing) Then
                Me.GetCatalogOperationCompleted = AddressOf Me.OnGetCatalogOperationCompleted
            End If
            Me.InvokeAsync("GetCatalog", New Object(-1) {}, Me.GetCatalogOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetCatalogCompleted when handlers are attached.
        ''' </summary>
        Private Sub OnGetCatalogOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCatalogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCatalogCompleted(Me, New GetCatalogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends an array of catalog items and returns an array of items. The parameter name param0
        ''' is the RPC part name sent on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("/commissary_ws/api/SetCatalog", RequestNamespace:="urn:ActionWebService", ResponseNamespace:="urn:ActionWebService")>  _
        Public Function SetCatalog(ByVal param0() As CwsCatalogItem) As <System.Xml.Serialization.SoapElementAttribute("return")> CwsCatalogItem()
            ' The items array travels as the single param0 part.
            Dim results() As Object = Me.Invoke("SetCatalog", New Object() {param0})
            Return CType(results(0),CwsCatalogItem())
        End Function
        
        Public Function BeginSetCatalog(ByVal param0() As CwsCatalogItem, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetCatalog", New Object() {param0}, callback, asyncState)
        End Function
        
        Public Function EndSetCatalog(ByVal asyncResult As System.IAsyncResult) As CwsCatalogItem()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CwsCatalogItem())
        End Function
        
        Public Overloads Sub SetCatalogAsync(ByVal param0() As CwsCatalogItem)
            Me.SetCatalogAsync(param0, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-style version of SetCatalog, with its own cached completion delegate.
        ''' </summary>
        Public Overloads Sub SetCatalogAsync(ByVal param0() As CwsCatalogItem, ByVal userState As Object)
            If (Me.SetCatalogOperationCompleted Is Nothing) Then
                Me.SetCatalogOperationCompleted = AddressOf Me.OnSetCatalogOperationCompleted
            End If
            Me.InvokeAsync("SetCatalog", New Object() {param0}, Me.SetCatalogOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SetCatalogCompleted with the reply, error or cancel state.
        ''' </summary>
        Private Sub OnSetCatalogOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetCatalogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetCatalogCompleted(Me, New SetCatalogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending XxxAsync call started with this userState. Its completed event then
        ''' reports Cancelled, and it does not stop Begin/End or blocking calls.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False before the Uri is built; the String.Empty test is a reference
            ' comparison, not a value comparison.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string throws UriFormatException here, and that exception
            ' reaches callers of the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both conditions must hold; for a URL with no port given, Uri uses the scheme's
            ' default port (80 or 443), which fails the 1024 test.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
