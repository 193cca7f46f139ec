' Wraps a SOAP web service for canteen accounts in a client proxy with three operations: reading
' weekly spending limits, posting a sale and posting a refund. Each operation comes in three
' forms: a blocking call, a Begin/End pair, and an event-based Async call. All three forms pass
' the operation name and an argument array of the request plus an AnswerComponents object to the
' SoapHttpClientProtocol Invoke, BeginInvoke or InvokeAsync methods. The request and response
' classes below are written to and read from the SOAP body by XmlSerializer. Async completions
' flow through one cached callback per operation, which turns the base InvokeCompletedEventArgs
' into a typed event args object whose Result property rethrows any failure. Url and
' UseDefaultCredentials are shadowed so that default credentials turned on automatically for a
' local service are turned off again when the proxy moves to a non-local one.
Option Strict On
Option Explicit On

Imports Microsoft.VisualBasic
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace BRISANEXCanteenProxy
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="BRISANEXCanteenProxySoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class BRISANEXCanteenProxy
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first GetWeeklySpendingLimitAsync call and reused after that; InvokeAsync
        ''' calls it when the operation finishes, and it passes the result to
        ''' OnGetWeeklySpendingLimitOperationCompleted.
        ''' </summary>
        Private GetWeeklySpendingLimitOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion callback for PostCanteenSaleAsync; it stays Nothing until that method
        ''' is first called.
        ''' </summary>
        Private PostCanteenSaleOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion callback for PostCanteenRefundAsync; it stays Nothing until that
        ''' method is first called.
        ''' </summary>
        Private PostCanteenRefundOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on by the constructor for a local
        ''' URL; any assignment to UseDefaultCredentials, or a non-local starting URL, sets it to
        ''' true. The Url setter reads it to decide whether to undo the automatic credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor must run before Url is assigned, because the shadowed Url
            ' setter reads MyBase.Url and the credentials flag.
            MyBase.New
            ' Assigns through the shadowed Url property, so its setter runs; the setter only
            ' changes credentials when the old URL was local and the flag is false.
            Me.Url = "https://test.payments.example/services/BRISANEXCanteenProxy.asmx"
            ' A URL counts as local when its host is localhost on port 1024 or above. For such a
            ' URL the default credentials are turned on, but the flag stays false so that a later
            ' move to a remote URL can turn them off again.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local start URL marks credentials as already decided, so later Url changes
                ' never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that every assignment through this proxy type first checks
        ''' whether the automatic local credentials must be dropped; an assignment made through a
        ''' base-class reference skips this check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old URL is local, the caller never set
                ' credentials, and the new URL is not local. Moving from localhost port 8080 to a
                ' remote host turns the credentials off, while moving from localhost port 8080 to
                ' localhost port 9090 keeps them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit-credentials flag stays
                    ' false.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new value is stored only after the check, because the check reads the old
                ' value from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any caller assignment, true or false, is recorded as
        ''' an explicit choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once this is true, the Url setter no longer changes credentials, whatever URLs
                ' follow.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GetWeeklySpendingLimitCompleted As GetWeeklySpendingLimitCompletedEventHandler
        
        '''<remarks/>
        Public Event PostCanteenSaleCompleted As PostCanteenSaleCompletedEventHandler
        
        '''<remarks/>
        Public Event PostCanteenRefundCompleted As PostCanteenRefundCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetWeeklySpendingLimit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWeeklySpendingLimit(ByVal request As WeeklySpendingRequest, ByVal TokenCredentials As AnswerComponents) As WeeklySpendingResponse
            ' Invoke serializes the request and the credentials as child elements of the wrapped
            ' operation element, then blocks until the response arrives. A SOAP fault is thrown as
            ' a SoapException. Element 0 of the returned array holds the deserialized return
            ' value, which may be Nothing.
            Dim results() As Object = Me.Invoke("GetWeeklySpendingLimit", New Object() {request, TokenCredentials})
            Return CType(results(0),WeeklySpendingResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginGetWeeklySpendingLimit(ByVal request As WeeklySpendingRequest, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The returned IAsyncResult must be handed to EndGetWeeklySpendingLimit to obtain the
            ' response or any exception.
            Return Me.BeginInvoke("GetWeeklySpendingLimit", New Object() {request, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetWeeklySpendingLimit(ByVal asyncResult As System.IAsyncResult) As WeeklySpendingResponse
            ' EndInvoke blocks until the call finishes, and any fault from the call is thrown here
            ' instead of from the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),WeeklySpendingResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetWeeklySpendingLimitAsync(ByVal request As WeeklySpendingRequest, ByVal TokenCredentials As AnswerComponents)
            ' Calls the full overload with a Nothing user state.
            Me.GetWeeklySpendingLimitAsync(request, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetWeeklySpendingLimitAsync(ByVal request As WeeklySpendingRequest, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' AddressOf creates a new delegate each time it runs, so the delegate is built once
            ' and the same instance is reused for later calls.
            If (Me.GetWeeklySpendingLimitOperationCompleted Is Nothing) Then
                Me.GetWeeklySpendingLimitOperationCompleted = AddressOf Me.OnGetWeeklySpendingLimitOperationCompleted
            End If
            ' InvokeAsync captures the current synchronization context, so the completion callback
            ' runs on the caller's context where one exists, such as a UI thread. userState is
            ' handed back in the event args and is also the key that CancelAsync uses.
            Me.InvokeAsync("GetWeeklySpendingLimit", New Object() {request, TokenCredentials}, Me.GetWeeklySpendingLimitOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is the InvokeCompletedEventArgs built by the base class when the call ends, whether
        ''' it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnGetWeeklySpendingLimitOperationCompleted(ByVal arg As Object)
            ' GetWeeklySpendingLimitCompletedEvent is the hidden backing field Visual Basic
            ' declares for the event; when it is Nothing, no handler is attached and the result is
            ' dropped without building event args.
            If (Not (Me.GetWeeklySpendingLimitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are copied, not thrown here; a failure only surfaces when a
                ' handler reads Result on the event args.
                RaiseEvent GetWeeklySpendingLimitCompleted(Me, New GetWeeklySpendingLimitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PostCanteenSale", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PostCanteenSale(ByVal request As PostCanteenRequest, ByVal TokenCredentials As AnswerComponents) As PostCanteenResponse
            ' Same pattern as GetWeeklySpendingLimit. Element 0 holds the PostCanteenResponse,
            ' whose status fields are returned to the caller without any check.
            Dim results() As Object = Me.Invoke("PostCanteenSale", New Object() {request, TokenCredentials})
            Return CType(results(0),PostCanteenResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginPostCanteenSale(ByVal request As PostCanteenRequest, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair with EndPostCanteenSale to collect the response.
            Return Me.BeginInvoke("PostCanteenSale", New Object() {request, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPostCanteenSale(ByVal asyncResult As System.IAsyncResult) As PostCanteenResponse
            ' Rethrows any fault from the sale call and returns element 0 of the results.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),PostCanteenResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PostCanteenSaleAsync(ByVal request As PostCanteenRequest, ByVal TokenCredentials As AnswerComponents)
            ' Calls the full overload with a Nothing user state.
            Me.PostCanteenSaleAsync(request, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PostCanteenSaleAsync(ByVal request As PostCanteenRequest, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The delegate is built once and reused for later sale calls.
            If (Me.PostCanteenSaleOperationCompleted Is Nothing) Then
                Me.PostCanteenSaleOperationCompleted = AddressOf Me.OnPostCanteenSaleOperationCompleted
            End If
            ' The completion is posted to OnPostCanteenSaleOperationCompleted on the caller's
            ' synchronization context.
            Me.InvokeAsync("PostCanteenSale", New Object() {request, TokenCredentials}, Me.PostCanteenSaleOperationCompleted, userState)
        End Sub
        
        Private Sub OnPostCanteenSaleOperationCompleted(ByVal arg As Object)
            ' No attached handler means the completion is ignored.
            If (Not (Me.PostCanteenSaleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors are deferred until the handler reads Result.
                RaiseEvent PostCanteenSaleCompleted(Me, New PostCanteenSaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PostCanteenRefund", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PostCanteenRefund(ByVal request As PostCanteenRequest, ByVal TokenCredentials As AnswerComponents) As PostCanteenResponse
            ' The refund call takes the same PostCanteenRequest and returns the same
            ' PostCanteenResponse as the sale call; only the SOAP action and operation name
            ' differ.
            Dim results() As Object = Me.Invoke("PostCanteenRefund", New Object() {request, TokenCredentials})
            Return CType(results(0),PostCanteenResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginPostCanteenRefund(ByVal request As PostCanteenRequest, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair with EndPostCanteenRefund to collect the response.
            Return Me.BeginInvoke("PostCanteenRefund", New Object() {request, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPostCanteenRefund(ByVal asyncResult As System.IAsyncResult) As PostCanteenResponse
            ' Rethrows any fault from the refund call and returns element 0 of the results.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),PostCanteenResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PostCanteenRefundAsync(ByVal request As PostCanteenRequest, ByVal TokenCredentials As AnswerComponents)
            ' Calls the full overload with a Nothing user state.
            Me.PostCanteenRefundAsync(request, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PostCanteenRefundAsync(ByVal request As PostCanteenRequest, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The delegate is built once and reused for later refund calls.
            If (Me.PostCanteenRefundOperationCompleted Is Nothing) Then
                Me.PostCanteenRefundOperationCompleted = AddressOf Me.OnPostCanteenRefundOperationCompleted
            End If
            ' The completion is posted to OnPostCanteenRefundOperationCompleted on the caller's
            ' synchronization context.
            Me.InvokeAsync("PostCanteenRefund", New Object() {request, TokenCredentials}, Me.PostCanteenRefundOperationCompleted, userState)
        End Sub
        
        Private Sub OnPostCanteenRefundOperationCompleted(ByVal arg As Object)
            ' No attached handler means the completion is ignored.
            If (Not (Me.PostCanteenRefundCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors are deferred until the handler reads Result.
                RaiseEvent PostCanteenRefundCompleted(Me, New PostCanteenRefundCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending Async call that was started with the same userState object. The
            ' matching Completed event still fires, with Cancelled set to true.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Used by both the constructor and the Url setter. It returns true only for a host named
        ''' localhost, compared without regard to case, on port 1024 or above. A Nothing or empty
        ''' URL returns false, and a relative or malformed URL makes the Uri constructor throw.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            ' A localhost URL on port 443 fails the port test and is treated like a remote
            ' service. A numeric loopback address also fails, because only the host name is
            ' compared.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class WeeklySpendingRequest
        
        ''' <summary>
        ''' Each property below is written by XmlSerializer as a child element of the request, in
        ''' the order the properties are declared; a string left as Nothing is omitted from the XML.
        ''' </summary>
        Private userField As String
        
        ''' <summary>
        ''' Sent as plain text inside the SOAP body, next to user.
        ''' </summary>
        Private passwordField As String
        
        ''' <summary>
        ''' Identifies the person whose weekly spending limit is requested; the value is passed as
        ''' given.
        ''' </summary>
        Private inmateDOCNumberField As String
        
        ''' <summary>
        ''' Travels inside the request body and is unrelated to the proxy's Url property.
        ''' </summary>
        Private endpointField As String
        
        '''<remarks/>
        Public Property user() As String
            Get
                Return Me.userField
            End Get
            Set
                Me.userField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inmateDOCNumber() As String
            Get
                Return Me.inmateDOCNumberField
            End Get
            Set
                Me.inmateDOCNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property endpoint() As String
            Get
                Return Me.endpointField
            End Get
            Set
                Me.endpointField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class PostCanteenResponse
        
        ''' <summary>
        ''' Returned by both PostCanteenSale and PostCanteenRefund.
        ''' </summary>
        Private transactionIDField As String
        
        ''' <summary>
        ''' The proxy throws only for transport errors or SOAP faults. Values in status and
        ''' errordesc are handed back unchecked, so callers must inspect them.
        ''' </summary>
        Private statusField As String
        
        Private errordescField As String
        
        '''<remarks/>
        Public Property transactionID() As String
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property errordesc() As String
            Get
                Return Me.errordescField
            End Get
            Set
                Me.errordescField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Item
        
        ''' <summary>
        ''' One line of a sale or refund. Integer and Decimal fields are value types, so they are
        ''' always serialized and hold 0 when not set.
        ''' </summary>
        Private upcField As String
        
        Private itemDescriptionField As String
        
        ''' <summary>
        ''' Sent as an integer element; this class does not check for zero or negative values.
        ''' </summary>
        Private quantityField As Integer
        
        Private unitOfMeasureField As String
        
        ''' <summary>
        ''' No total is computed here; the request's amount fields are set separately by the caller,
        ''' and nothing checks them against the items.
        ''' </summary>
        Private sellingPriceField As Decimal
        
        ''' <summary>
        ''' Passed through as given; this class applies no tax calculation.
        ''' </summary>
        Private taxRateField As Decimal
        
        '''<remarks/>
        Public Property upc() As String
            Get
                Return Me.upcField
            End Get
            Set
                Me.upcField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property itemDescription() As String
            Get
                Return Me.itemDescriptionField
            End Get
            Set
                Me.itemDescriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property quantity() As Integer
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property unitOfMeasure() As String
            Get
                Return Me.unitOfMeasureField
            End Get
            Set
                Me.unitOfMeasureField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sellingPrice() As Decimal
            Get
                Return Me.sellingPriceField
            End Get
            Set
                Me.sellingPriceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxRate() As Decimal
            Get
                Return Me.taxRateField
            End Get
            Set
                Me.taxRateField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class PostCanteenRequest
        
        ''' <summary>
        ''' The property order here places endpoint before inmateDOCNumber, unlike
        ''' WeeklySpendingRequest, and the serialized element order follows the property order.
        ''' </summary>
        Private userField As String
        
        Private passwordField As String
        
        Private endpointField As String
        
        Private inmateDOCNumberField As String
        
        Private transactionIDField As String
        
        ''' <summary>
        ''' Date and time are plain strings. This class applies no format or parsing, so their
        ''' layout is whatever the caller supplies.
        ''' </summary>
        Private saleDateField As String
        
        Private saleTimeField As String
        
        ''' <summary>
        ''' The three amounts are always sent, defaulting to 0. Nothing here derives them from items
        ''' or checks that they agree.
        ''' </summary>
        Private nonTaxableAmountField As Decimal
        
        Private taxableAmountField As Decimal
        
        Private amountOfTaxField As Decimal
        
        ''' <summary>
        ''' Serialized as an items wrapper element with one Item child per entry. Nothing omits the
        ''' wrapper, while an empty array sends it with no children.
        ''' </summary>
        Private itemsField() As Item
        
        '''<remarks/>
        Public Property user() As String
            Get
                Return Me.userField
            End Get
            Set
                Me.userField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property endpoint() As String
            Get
                Return Me.endpointField
            End Get
            Set
                Me.endpointField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inmateDOCNumber() As String
            Get
                Return Me.inmateDOCNumberField
            End Get
            Set
                Me.inmateDOCNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property transactionID() As String
            Get
                Return Me.transactionIDField
            End Get
            Set
                Me.transactionIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property saleDate() As String
            Get
                Return Me.saleDateField
            End Get
            Set
                Me.saleDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property saleTime() As String
            Get
                Return Me.saleTimeField
            End Get
            Set
                Me.saleTimeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property nonTaxableAmount() As Decimal
            Get
                Return Me.nonTaxableAmountField
            End Get
            Set
                Me.nonTaxableAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property taxableAmount() As Decimal
            Get
                Return Me.taxableAmountField
            End Get
            Set
                Me.taxableAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property amountOfTax() As Decimal
            Get
                Return Me.amountOfTaxField
            End Get
            Set
                Me.amountOfTaxField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property items() As Item()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Inmate
        
        ''' <summary>
        ''' Serialized as a nested InmateName element, named after the property, not the field.
        ''' </summary>
        Private inmateNameField As Name
        
        Private facilityIdField As String
        
        Private inmateDOCNumberField As String
        
        ''' <summary>
        ''' Dates are kept as the strings received and are not parsed.
        ''' </summary>
        Private admitDateField As String
        
        Private releaseDateField As String
        
        Private statusField As String
        
        Private dobField As String
        
        Private housingAreaField As String
        
        Private bedIdField As String
        
        ''' <summary>
        ''' The Decimal fields default to 0 when their element is absent from the response.
        ''' </summary>
        Private trustFundAccountBalanceField As Decimal
        
        Private canteenSpendingLimitField As Decimal
        
        Private canteenPurchasesField As Decimal
        
        ''' <summary>
        ''' Stored as received; this class does not compute it from the limit, the purchases or the
        ''' frozen amount.
        ''' </summary>
        Private computedCanteenSpendingLimitField As Decimal
        
        Private frozenAmountField As Decimal
        
        '''<remarks/>
        Public Property InmateName() As Name
            Get
                Return Me.inmateNameField
            End Get
            Set
                Me.inmateNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property facilityId() As String
            Get
                Return Me.facilityIdField
            End Get
            Set
                Me.facilityIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property inmateDOCNumber() As String
            Get
                Return Me.inmateDOCNumberField
            End Get
            Set
                Me.inmateDOCNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property admitDate() As String
            Get
                Return Me.admitDateField
            End Get
            Set
                Me.admitDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property releaseDate() As String
            Get
                Return Me.releaseDateField
            End Get
            Set
                Me.releaseDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property dob() As String
            Get
                Return Me.dobField
            End Get
            Set
                Me.dobField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property housingArea() As String
            Get
                Return Me.housingAreaField
            End Get
            Set
                Me.housingAreaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property bedId() As String
            Get
                Return Me.bedIdField
            End Get
            Set
                Me.bedIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property trustFundAccountBalance() As Decimal
            Get
                Return Me.trustFundAccountBalanceField
            End Get
            Set
                Me.trustFundAccountBalanceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property canteenSpendingLimit() As Decimal
            Get
                Return Me.canteenSpendingLimitField
            End Get
            Set
                Me.canteenSpendingLimitField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property canteenPurchases() As Decimal
            Get
                Return Me.canteenPurchasesField
            End Get
            Set
                Me.canteenPurchasesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property computedCanteenSpendingLimit() As Decimal
            Get
                Return Me.computedCanteenSpendingLimitField
            End Get
            Set
                Me.computedCanteenSpendingLimitField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property frozenAmount() As Decimal
            Get
                Return Me.frozenAmountField
            End Get
            Set
                Me.frozenAmountField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class WeeklySpendingResponse
        
        ''' <summary>
        ''' Read from the response of GetWeeklySpendingLimit.
        ''' </summary>
        Private statusField As String
        
        Private errordescField As String
        
        ''' <summary>
        ''' Can hold several Inmate records; it is Nothing when the response has no Inmates element.
        ''' </summary>
        Private inmatesField() As Inmate
        
        '''<remarks/>
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property errordesc() As String
            Get
                Return Me.errordescField
            End Get
            Set
                Me.errordescField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Inmates() As Inmate()
            Get
                Return Me.inmatesField
            End Get
            Set
                Me.inmatesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class AnswerComponents
        
        ''' <summary>
        ''' Passed as the second argument of every operation. Because the methods use wrapped
        ''' parameter style, it travels as a body element beside the request, not as a SOAP header.
        ''' </summary>
        Private encryptedAnswerField As String
        
        ''' <summary>
        ''' An Integer, so it is always sent and defaults to 0 when not set.
        ''' </summary>
        Private emailCodeField As Integer
        
        '''<remarks/>
        Public Property EncryptedAnswer() As String
            Get
                Return Me.encryptedAnswerField
            End Get
            Set
                Me.encryptedAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EmailCode() As Integer
            Get
                Return Me.emailCodeField
            End Get
            Set
                Me.emailCodeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetWeeklySpendingLimitCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The Results array from InvokeCompletedEventArgs; element 0 holds the operation's return
        ''' value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend access means these args are built inside this assembly, by the proxy's completion
        ''' callback.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As WeeklySpendingResponse
            Get
                ' RaiseExceptionIfNecessary throws InvalidOperationException when the call was
                ' cancelled, and a TargetInvocationException that wraps Error when the call
                ' failed; only a successful call reaches the cast.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),WeeklySpendingResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class PostCanteenSaleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the results array; element 0 is the sale response.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PostCanteenResponse
            Get
                ' Throws when the sale call failed or was cancelled, before the cast to
                ' PostCanteenResponse.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),PostCanteenResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class PostCanteenRefundCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the results array; element 0 is the refund response.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As PostCanteenResponse
            Get
                ' Throws when the refund call failed or was cancelled, before the cast to
                ' PostCanteenResponse.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),PostCanteenResponse)
            End Get
        End Property
    End Class
    
End Namespace
