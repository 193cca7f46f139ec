' Sends sixteen operations to the SOAP service at Url over HTTP and returns each reply as a typed
' response object. All sixteen send Token, Endpoint, Username, Password and InmateID first. The
' eight whose names end in 2 add ExternalSiteID and an AnswerComponents value after their base
' operation's arguments. Each operation has three forms: a blocking call, a Begin/End pair joined
' by an IAsyncResult, and an Async call whose result reaches a Completed event through a callback
' field created on first use. The constructor, the shadowed Url and UseDefaultCredentials setters
' and IsLocalFileSystemWebService share one flag, which decides whether leaving a localhost
' address clears default credentials.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ZenriVio
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ZenriVioProxySoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ZenriVioProxy
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has one callback field. It stays Nothing until that operation is first
        ''' started asynchronously, and is then reused by later asynchronous calls.
        ''' </summary>
        Private CreateInmateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The first CreateInmate2Async call fills this with a delegate to
        ''' OnCreateInmate2OperationCompleted. The blocking and Begin/End forms of CreateInmate2
        ''' never read it.
        ''' </summary>
        Private CreateInmate2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnUpdateInmateOperationCompleted after UpdateInmateAsync has run. Only that
        ''' method assigns it.
        ''' </summary>
        Private UpdateInmateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the callback for UpdateInmate2Async. It is kept separate from UpdateInmate's so
        ''' that each operation's completion raises its own event.
        ''' </summary>
        Private UpdateInmate2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set by GetInmateInfoAsync. Completions then pass through
        ''' OnGetInmateInfoOperationCompleted and on to GetInmateInfoCompleted.
        ''' </summary>
        Private GetInmateInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Its target, OnGetInmateInfo2OperationCompleted, raises GetInmateInfo2Completed and never
        ''' GetInmateInfoCompleted.
        ''' </summary>
        Private GetInmateInfo2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Stays Nothing on a proxy that only uses the blocking or Begin/End forms of
        ''' GetInmateStatus.
        ''' </summary>
        Private GetInmateStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetInmateStatus2Async is the only method that reads or writes this field.
        ''' </summary>
        Private GetInmateStatus2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Every asynchronous SetInmateStatus started on this instance through SetInmateStatusAsync
        ''' completes through this one delegate.
        ''' </summary>
        Private SetInmateStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Its target is OnSetInmateStatus2OperationCompleted. SetInmateStatus keeps its own field,
        ''' so the two never share a handler.
        ''' </summary>
        Private SetInmateStatus2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetInmateBalanceAsync sets this to OnGetInmateBalanceOperationCompleted.
        ''' </summary>
        Private GetInmateBalanceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetInmateBalance2Async is the only method that reads or writes this field.
        ''' </summary>
        Private GetInmateBalance2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Used only by AddDebitTimeAsync. BeginAddDebitTime uses the caller's AsyncCallback
        ''' instead and never touches this field.
        ''' </summary>
        Private AddDebitTimeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The delegate target is OnAddDebitTime2OperationCompleted.
        ''' </summary>
        Private AddDebitTime2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' RefundInmateAsync sets this field, and its target raises RefundInmateCompleted.
        ''' </summary>
        Private RefundInmateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The callback for RefundInmate2Async, the last of the sixteen per-operation callback
        ''' fields.
        ''' </summary>
        Private RefundInmate2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Becomes True once UseDefaultCredentials has been decided, either by the caller or by the
        ''' constructor for a non-local address. While it is False, the Url setter may turn default
        ''' credentials off by itself. Nothing in this class sets it back to False after
        ''' construction.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first and leaves useDefaultCredentialsSetExplicitly at
            ' False, the default for a Boolean field. So when the next line runs the Url setter,
            ' its flag test passes, and the outcome depends only on the old base address and the
            ' new one.
            MyBase.New
            ' This goes through the shadowed Url setter, not straight to MyBase.Url. Traced
            ' through IsLocalFileSystemWebService: this built-in address uses the https scheme
            ' with no explicit port, so its Uri port is 443. Since 443 is below 1024 and the host
            ' is not localhost, the test below returns False and the Else branch marks the
            ' credential choice as already made.
            Me.Url = "https://test.deposits.example/services/zenrivioproxy.asmx"
            ' A localhost address on port 1024 or higher gets default credentials, and the flag
            ' stays False. That way a later move to a remote address can still turn them off. Any
            ' other address leaves UseDefaultCredentials as the base class set it, and marks the
            ' choice as already made.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowed property has a side effect: its setter also sets
                ' useDefaultCredentialsSetExplicitly to True.
                Me.UseDefaultCredentials = true
                ' This must stay after the line above, because it undoes the True that the
                ' UseDefaultCredentials setter has just written. In the other order the flag would
                ' end True, and a later Url change to a remote address would keep default
                ' credentials switched on.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' With the flag True, the second test in the Url setter always fails. After this,
                ' no Url change touches UseDefaultCredentials, and only an explicit assignment to
                ' that property changes it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property rather than overriding it. An address assigned through a
        ''' base-class reference skips the credential check in the setter below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Returns the base value unchanged. Shadowing changes only what happens on
                ' assignment.
                Return MyBase.Url
            End Get
            Set
                ' Example: the proxy is at localhost on port 8080 with the flag False, and a
                ' remote https address is assigned. The old address tests True, the flag test is
                ' True, and the new address tests False (another host, port 443), so default
                ' credentials are cleared. AndAlso stops at the first False, so New Uri parses
                ' value only when both earlier tests pass. In every other case value is stored
                ' without being checked here.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This only ever clears the setting. Moving from a remote address back to
                    ' localhost does not switch default credentials on again, because the first
                    ' test reads the old, non-local address.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is stored only after the check, because the first test must read the
                ' previous address. If the two steps were swapped, that test would read the new
                ' address, and leaving localhost would no longer clear default credentials.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows hides the base property rather than overriding it. Code that holds this object
        ''' as SoapHttpClientProtocol or WebClientProtocol calls the base setter directly, and then
        ''' the explicit flag is not updated.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' This class keeps no copy of the value, so an assignment made through a
                ' base-class reference shows up here as well.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' After construction, this setter is the only place that makes the flag True. The
                ' Url setter writes MyBase.UseDefaultCredentials rather than this property, so an
                ' automatic clear does not count as a caller's choice and leaves the flag as it
                ' was.
                MyBase.UseDefaultCredentials = value
                ' Any assignment counts as explicit, including False. After it, the Url setter
                ' never changes UseDefaultCredentials again.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event CreateInmateCompleted As CreateInmateCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateInmate2Completed As CreateInmate2CompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateInmateCompleted As UpdateInmateCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateInmate2Completed As UpdateInmate2CompletedEventHandler
        
        '''<remarks/>
        Public Event GetInmateInfoCompleted As GetInmateInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInmateInfo2Completed As GetInmateInfo2CompletedEventHandler
        
        '''<remarks/>
        Public Event GetInmateStatusCompleted As GetInmateStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInmateStatus2Completed As GetInmateStatus2CompletedEventHandler
        
        '''<remarks/>
        Public Event SetInmateStatusCompleted As SetInmateStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event SetInmateStatus2Completed As SetInmateStatus2CompletedEventHandler
        
        '''<remarks/>
        Public Event GetInmateBalanceCompleted As GetInmateBalanceCompletedEventHandler
        
        '''<remarks/>
        Public Event GetInmateBalance2Completed As GetInmateBalance2CompletedEventHandler
        
        '''<remarks/>
        Public Event AddDebitTimeCompleted As AddDebitTimeCompletedEventHandler
        
        '''<remarks/>
        Public Event AddDebitTime2Completed As AddDebitTime2CompletedEventHandler
        
        '''<remarks/>
        Public Event RefundInmateCompleted As RefundInmateCompletedEventHandler
        
        '''<remarks/>
        Public Event RefundInmate2Completed As RefundInmate2CompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CreateInmate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateInmate(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Pin As String, ByVal Location As String) As dralaDexGenericResponse
            ' Invoke reads the SOAP action and namespaces from the attribute on the method whose
            ' name matches this string, so the string must equal the function name. With the
            ' Wrapped, Literal style each array element becomes a child of the request element,
            ' named after the parameter in the same position. Reordering the array sends values
            ' under the wrong names. A SOAP fault returned by the service is thrown here as
            ' SoapException, and transport failures are thrown as WebException.
            Dim results() As Object = Me.Invoke("CreateInmate", New Object() {Token, Endpoint, Username, Password, InmateID, FirstName, MiddleName, LastName, Pin, Location})
            ' Element 0 is the return value. No parameter is ByRef, so the array holds nothing
            ' else. CType returns Nothing for a Nothing element instead of throwing, so callers
            ' must check before reading fields.
            Return CType(results(0),dralaDexGenericResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginCreateInmate(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Pin As String, ByVal Location As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same operation name and argument order as the blocking call. The returned
            ' IAsyncResult has to be handed to EndCreateInmate to collect the response or the
            ' error.
            Return Me.BeginInvoke("CreateInmate", New Object() {Token, Endpoint, Username, Password, InmateID, FirstName, MiddleName, LastName, Pin, Location}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCreateInmate(ByVal asyncResult As System.IAsyncResult) As dralaDexGenericResponse
            ' EndInvoke waits until the call has finished and rethrows any SOAP fault or transport
            ' error from it. Failures therefore surface here, not in BeginCreateInmate.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Receives the object that the base class deserialized when the asynchronous request
            ' finished. The cast matches the blocking CreateInmate, so both forms return the same
            ' type.
            Return CType(results(0),dralaDexGenericResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateInmateAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Pin As String, ByVal Location As String)
            ' Passing Nothing as userState means this call cannot be told apart from other pending
            ' calls that also carry Nothing. That matters both for CancelAsync and for the
            ' completed handler.
            Me.CreateInmateAsync(Token, Endpoint, Username, Password, InmateID, FirstName, MiddleName, LastName, Pin, Location, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateInmateAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Pin As String, ByVal Location As String, ByVal userState As Object)
            ' The delegate is created on the first CreateInmateAsync call and then kept. Every
            ' later asynchronous CreateInmate on this instance reuses the same callback.
            If (Me.CreateInmateOperationCompleted Is Nothing) Then
                ' AddressOf produces a SendOrPostCallback because the field's type fixes the
                ' delegate type. That is why the handler takes a single Object parameter.
                Me.CreateInmateOperationCompleted = AddressOf Me.OnCreateInmateOperationCompleted
            End If
            ' This method returns before the request completes and does not throw for service or
            ' transport failures. Those arrive in the Error and Cancelled values of
            ' CreateInmateCompleted. userState is the key that CancelAsync uses to find this call.
            Me.InvokeAsync("CreateInmate", New Object() {Token, Endpoint, Username, Password, InmateID, FirstName, MiddleName, LastName, Pin, Location}, Me.CreateInmateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives every completion of CreateInmateAsync on this proxy, whichever overload started
        ''' it. The base class posts it through the SynchronizationContext captured when InvokeAsync
        ''' was called. In a Windows Forms or WPF program it therefore runs on the thread that
        ''' started the call, not on a network thread.
        ''' </summary>
        Private Sub OnCreateInmateOperationCompleted(ByVal arg As Object)
            ' CreateInmateCompletedEvent is the hidden backing field that VB declares for the
            ' event. Testing it avoids building event arguments when no handler is attached, and
            ' then the result is simply dropped.
            If (Not (Me.CreateInmateCompletedEvent) Is Nothing) Then
                ' The base class passes an InvokeCompletedEventArgs to the callback given to
                ' InvokeAsync. Any other object makes this cast throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. When Error
                ' is set or Cancelled is True, Results may not contain a response.
                RaiseEvent CreateInmateCompleted(Me, New CreateInmateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CreateInmate2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateInmate2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Pin As String, ByVal Location As String, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents) As dralaDexGenericResponse
            ' Same order on the wire as CreateInmate, with ExternalSiteID and TokenCredentials
            ' appended at the end. TokenCredentials is written as a nested AnswerComponents
            ' element.
            Dim results() As Object = Me.Invoke("CreateInmate2", New Object() {Token, Endpoint, Username, Password, InmateID, FirstName, MiddleName, LastName, Pin, Location, ExternalSiteID, TokenCredentials})
            ' CreateInmate and CreateInmate2 both return dralaDexGenericResponse, so code that
            ' reads the result can serve either operation.
            Return CType(results(0),dralaDexGenericResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginCreateInmate2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Pin As String, ByVal Location As String, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must use the argument order of CreateInmate2. Pair the returned IAsyncResult with
            ' EndCreateInmate2.
            Return Me.BeginInvoke("CreateInmate2", New Object() {Token, Endpoint, Username, Password, InmateID, FirstName, MiddleName, LastName, Pin, Location, ExternalSiteID, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCreateInmate2(ByVal asyncResult As System.IAsyncResult) As dralaDexGenericResponse
            ' Any SOAP fault or transport error from the CreateInmate2 request started by
            ' BeginCreateInmate2 is thrown from this line. Error handling belongs around this
            ' call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dralaDexGenericResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateInmate2Async(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Pin As String, ByVal Location As String, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents)
            ' Passes every argument through unchanged to the overload below and adds only Nothing
            ' as userState.
            Me.CreateInmate2Async(Token, Endpoint, Username, Password, InmateID, FirstName, MiddleName, LastName, Pin, Location, ExternalSiteID, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateInmate2Async(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Pin As String, ByVal Location As String, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            ' The callback is created once for CreateInmate2, separately from CreateInmate, so
            ' completions of the two operations go to different events.
            If (Me.CreateInmate2OperationCompleted Is Nothing) Then
                ' Created on the first CreateInmate2Async call and kept for the life of this
                ' proxy.
                Me.CreateInmate2OperationCompleted = AddressOf Me.OnCreateInmate2OperationCompleted
            End If
            ' Sends twelve values in CreateInmate2's parameter order. The check above has already
            ' filled the callback field, so it is never Nothing here.
            Me.InvokeAsync("CreateInmate2", New Object() {Token, Endpoint, Username, Password, InmateID, FirstName, MiddleName, LastName, Pin, Location, ExternalSiteID, TokenCredentials}, Me.CreateInmate2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completions of CreateInmate2Async only. CreateInmate has its own handler and its
        ''' own event.
        ''' </summary>
        Private Sub OnCreateInmate2OperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateInmate2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies Results, Error, Cancelled and UserState into a
                ' CreateInmate2CompletedEventArgs, in the order its constructor takes them. A
                ' handler should look at Error and Cancelled before it reads the response.
                RaiseEvent CreateInmate2Completed(Me, New CreateInmate2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateInmate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateInmate(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal IsActive As Boolean, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Pin As String, ByVal Location As String) As dralaDexGenericResponse
            ' IsActive comes right after InmateID, which differs from CreateInmate's order. The
            ' Boolean is boxed into the array and sent as an XML boolean, "true" or "false".
            Dim results() As Object = Me.Invoke("UpdateInmate", New Object() {Token, Endpoint, Username, Password, InmateID, IsActive, FirstName, MiddleName, LastName, Pin, Location})
            ' Returns dralaDexGenericResponse, the same type as the two create operations.
            Return CType(results(0),dralaDexGenericResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateInmate(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal IsActive As Boolean, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Pin As String, ByVal Location As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' IsActive is a Boolean, so a VB caller who passes Nothing gets False, and the request
            ' says false. The Begin form's callback is not marshalled to the caller's
            ' SynchronizationContext the way the Async form's completion is, so it may run on
            ' another thread.
            Return Me.BeginInvoke("UpdateInmate", New Object() {Token, Endpoint, Username, Password, InmateID, IsActive, FirstName, MiddleName, LastName, Pin, Location}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateInmate(ByVal asyncResult As System.IAsyncResult) As dralaDexGenericResponse
            ' Collects the UpdateInmate response, or rethrows its failure, for an IAsyncResult
            ' returned by BeginUpdateInmate on this proxy.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dralaDexGenericResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateInmateAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal IsActive As Boolean, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Pin As String, ByVal Location As String)
            ' Adds Nothing as userState and passes all eleven arguments through in the same order.
            Me.UpdateInmateAsync(Token, Endpoint, Username, Password, InmateID, IsActive, FirstName, MiddleName, LastName, Pin, Location, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateInmateAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal IsActive As Boolean, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Pin As String, ByVal Location As String, ByVal userState As Object)
            If (Me.UpdateInmateOperationCompleted Is Nothing) Then
                ' Created once. Later UpdateInmateAsync calls reuse this delegate instead of
                ' building a new one.
                Me.UpdateInmateOperationCompleted = AddressOf Me.OnUpdateInmateOperationCompleted
            End If
            ' Returns at once. The outcome, including any fault, reaches UpdateInmateCompleted
            ' later.
            Me.InvokeAsync("UpdateInmate", New Object() {Token, Endpoint, Username, Password, InmateID, IsActive, FirstName, MiddleName, LastName, Pin, Location}, Me.UpdateInmateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion target for UpdateInmateAsync. It is called with the
        ''' InvokeCompletedEventArgs that the base class builds for the request.
        ''' </summary>
        Private Sub OnUpdateInmateOperationCompleted(ByVal arg As Object)
            ' If no UpdateInmateCompleted handler is attached, the result and any error are
            ' dropped without notice.
            If (Not (Me.UpdateInmateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateInmateCompleted(Me, New UpdateInmateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateInmate2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateInmate2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal IsActive As Boolean, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Pin As String, ByVal Location As String, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents) As dralaDexGenericResponse
            ' Same order as UpdateInmate, with ExternalSiteID and TokenCredentials after Location.
            Dim results() As Object = Me.Invoke("UpdateInmate2", New Object() {Token, Endpoint, Username, Password, InmateID, IsActive, FirstName, MiddleName, LastName, Pin, Location, ExternalSiteID, TokenCredentials})
            ' Sends thirteen values. IsActive keeps sixth place, as in UpdateInmate.
            Return CType(results(0),dralaDexGenericResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateInmate2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal IsActive As Boolean, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Pin As String, ByVal Location As String, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument list must match UpdateInmate2 exactly so that the Begin form sends the
            ' same request as the blocking one.
            Return Me.BeginInvoke("UpdateInmate2", New Object() {Token, Endpoint, Username, Password, InmateID, IsActive, FirstName, MiddleName, LastName, Pin, Location, ExternalSiteID, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateInmate2(ByVal asyncResult As System.IAsyncResult) As dralaDexGenericResponse
            ' Pass the IAsyncResult from BeginUpdateInmate2. EndInvoke blocks until that request
            ' has finished.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dralaDexGenericResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateInmate2Async(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal IsActive As Boolean, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Pin As String, ByVal Location As String, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents)
            ' Adds Nothing as userState and forwards the thirteen arguments.
            Me.UpdateInmate2Async(Token, Endpoint, Username, Password, InmateID, IsActive, FirstName, MiddleName, LastName, Pin, Location, ExternalSiteID, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateInmate2Async(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal IsActive As Boolean, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Pin As String, ByVal Location As String, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.UpdateInmate2OperationCompleted Is Nothing) Then
                ' The delegate to OnUpdateInmate2OperationCompleted, made once per proxy instance.
                Me.UpdateInmate2OperationCompleted = AddressOf Me.OnUpdateInmate2OperationCompleted
            End If
            ' Does not wait for the reply. UpdateInmate2Completed reports the response, an error
            ' or a cancellation.
            Me.InvokeAsync("UpdateInmate2", New Object() {Token, Endpoint, Username, Password, InmateID, IsActive, FirstName, MiddleName, LastName, Pin, Location, ExternalSiteID, TokenCredentials}, Me.UpdateInmate2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises UpdateInmate2Completed. It is never called for blocking or Begin/End
        ''' UpdateInmate2 requests.
        ''' </summary>
        Private Sub OnUpdateInmate2OperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateInmate2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState lets a handler match this completion to the UpdateInmate2Async call
                ' that carried the same object.
                RaiseEvent UpdateInmate2Completed(Me, New UpdateInmate2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInmateInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInmateInfo(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String) As dralaDexInmateInfoResponse
            ' Only the identifying values are sent. The response is a dralaDexInmateInfoResponse, so
            ' the cast on the next line must name that type and not the generic response used by
            ' create and update.
            Dim results() As Object = Me.Invoke("GetInmateInfo", New Object() {Token, Endpoint, Username, Password, InmateID})
            ' Casts to dralaDexInmateInfoResponse. Invoke deserializes the reply according to
            ' GetInmateInfo's declared return type, so the cast and the signature must name the
            ' same type.
            Return CType(results(0),dralaDexInmateInfoResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInmateInfo(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends five values only. The caller's asyncState comes back as the AsyncState of the
            ' returned IAsyncResult and of the one handed to the callback.
            Return Me.BeginInvoke("GetInmateInfo", New Object() {Token, Endpoint, Username, Password, InmateID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInmateInfo(ByVal asyncResult As System.IAsyncResult) As dralaDexInmateInfoResponse
            ' Blocks until the GetInmateInfo request started by BeginGetInmateInfo completes, then
            ' rethrows any failure it had.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dralaDexInmateInfoResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInmateInfoAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String)
            ' Forwards the five values, with Nothing as userState.
            Me.GetInmateInfoAsync(Token, Endpoint, Username, Password, InmateID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInmateInfoAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal userState As Object)
            If (Me.GetInmateInfoOperationCompleted Is Nothing) Then
                ' Created on first use, so a proxy that never calls GetInmateInfoAsync never
                ' allocates it.
                Me.GetInmateInfoOperationCompleted = AddressOf Me.OnGetInmateInfoOperationCompleted
            End If
            ' Sends the same five-value array as the blocking form. Because the base class looks
            ' up the method named GetInmateInfo, the reply is typed by that method's signature,
            ' not by anything in this call.
            Me.InvokeAsync("GetInmateInfo", New Object() {Token, Endpoint, Username, Password, InmateID}, Me.GetInmateInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The target of GetInmateInfoOperationCompleted. It raises GetInmateInfoCompleted only
        ''' when a handler is attached.
        ''' </summary>
        Private Sub OnGetInmateInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInmateInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes UserState back so a handler can tell which GetInmateInfoAsync call has
                ' finished.
                RaiseEvent GetInmateInfoCompleted(Me, New GetInmateInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInmateInfo2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInmateInfo2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents) As dralaDexInmateInfoResponse
            ' Same as GetInmateInfo, with ExternalSiteID and TokenCredentials after InmateID.
            Dim results() As Object = Me.Invoke("GetInmateInfo2", New Object() {Token, Endpoint, Username, Password, InmateID, ExternalSiteID, TokenCredentials})
            ' Returns the same dralaDexInmateInfoResponse type as GetInmateInfo.
            Return CType(results(0),dralaDexInmateInfoResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInmateInfo2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends seven values, in the order of GetInmateInfo2's parameters.
            Return Me.BeginInvoke("GetInmateInfo2", New Object() {Token, Endpoint, Username, Password, InmateID, ExternalSiteID, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInmateInfo2(ByVal asyncResult As System.IAsyncResult) As dralaDexInmateInfoResponse
            ' Pair this with BeginGetInmateInfo2 only. Failures of that request surface here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dralaDexInmateInfoResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInmateInfo2Async(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents)
            ' Forwards the seven values, with Nothing as userState.
            Me.GetInmateInfo2Async(Token, Endpoint, Username, Password, InmateID, ExternalSiteID, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInmateInfo2Async(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.GetInmateInfo2OperationCompleted Is Nothing) Then
                ' Made once. Repeated GetInmateInfo2Async calls share it.
                Me.GetInmateInfo2OperationCompleted = AddressOf Me.OnGetInmateInfo2OperationCompleted
            End If
            ' Returns before the reply arrives. GetInmateInfo2Completed carries the result.
            Me.InvokeAsync("GetInmateInfo2", New Object() {Token, Endpoint, Username, Password, InmateID, ExternalSiteID, TokenCredentials}, Me.GetInmateInfo2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetInmateInfo2Completed. A GetInmateInfo completion never reaches this handler.
        ''' </summary>
        Private Sub OnGetInmateInfo2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInmateInfo2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInmateInfo2Completed(Me, New GetInmateInfo2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInmateStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInmateStatus(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String) As dralaDexInmateStatusResponse
            ' Sends the same five values as GetInmateInfo but names a different SOAP operation.
            ' The result is a dralaDexInmateStatusResponse.
            Dim results() As Object = Me.Invoke("GetInmateStatus", New Object() {Token, Endpoint, Username, Password, InmateID})
            ' The cast target is dralaDexInmateStatusResponse, not the info response, even though
            ' the request values are identical.
            Return CType(results(0),dralaDexInmateStatusResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInmateStatus(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same five values as the blocking form. Collect the reply with
            ' EndGetInmateStatus.
            Return Me.BeginInvoke("GetInmateStatus", New Object() {Token, Endpoint, Username, Password, InmateID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInmateStatus(ByVal asyncResult As System.IAsyncResult) As dralaDexInmateStatusResponse
            ' EndInvoke waits for the GetInmateStatus request to finish and returns its results
            ' array. Element 0 holds the reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dralaDexInmateStatusResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInmateStatusAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String)
            ' Adds Nothing as userState and changes nothing else.
            Me.GetInmateStatusAsync(Token, Endpoint, Username, Password, InmateID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInmateStatusAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal userState As Object)
            If (Me.GetInmateStatusOperationCompleted Is Nothing) Then
                Me.GetInmateStatusOperationCompleted = AddressOf Me.OnGetInmateStatusOperationCompleted
            End If
            ' Starts the request and returns. The reply and any error arrive through
            ' GetInmateStatusCompleted.
            Me.InvokeAsync("GetInmateStatus", New Object() {Token, Endpoint, Username, Password, InmateID}, Me.GetInmateStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each GetInmateStatusAsync call that completes.
        ''' </summary>
        Private Sub OnGetInmateStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInmateStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are passed along unchanged beside Results.
                RaiseEvent GetInmateStatusCompleted(Me, New GetInmateStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInmateStatus2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInmateStatus2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents) As dralaDexInmateStatusResponse
            ' Same as GetInmateStatus, with ExternalSiteID and TokenCredentials after InmateID.
            Dim results() As Object = Me.Invoke("GetInmateStatus2", New Object() {Token, Endpoint, Username, Password, InmateID, ExternalSiteID, TokenCredentials})
            ' Returns the same response type as GetInmateStatus.
            Return CType(results(0),dralaDexInmateStatusResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInmateStatus2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends seven values, with ExternalSiteID and TokenCredentials last.
            Return Me.BeginInvoke("GetInmateStatus2", New Object() {Token, Endpoint, Username, Password, InmateID, ExternalSiteID, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInmateStatus2(ByVal asyncResult As System.IAsyncResult) As dralaDexInmateStatusResponse
            ' Use this only with an IAsyncResult from BeginGetInmateStatus2.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dralaDexInmateStatusResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInmateStatus2Async(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents)
            ' Forwards the arguments, with Nothing as userState.
            Me.GetInmateStatus2Async(Token, Endpoint, Username, Password, InmateID, ExternalSiteID, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInmateStatus2Async(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.GetInmateStatus2OperationCompleted Is Nothing) Then
                Me.GetInmateStatus2OperationCompleted = AddressOf Me.OnGetInmateStatus2OperationCompleted
            End If
            ' Service failures do not escape from here as exceptions. GetInmateStatus2Completed
            ' reports them.
            Me.InvokeAsync("GetInmateStatus2", New Object() {Token, Endpoint, Username, Password, InmateID, ExternalSiteID, TokenCredentials}, Me.GetInmateStatus2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion target for GetInmateStatus2Async only.
        ''' </summary>
        Private Sub OnGetInmateStatus2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInmateStatus2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInmateStatus2Completed(Me, New GetInmateStatus2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetInmateStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetInmateStatus(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal StatusType As StatusTypeEnum) As dralaDexGenericResponse
            ' StatusType is an enum. XmlSerializer writes it by member name or XmlEnum name, not
            ' by its number, so renaming a member of StatusTypeEnum changes the request that is
            ' sent.
            Dim results() As Object = Me.Invoke("SetInmateStatus", New Object() {Token, Endpoint, Username, Password, InmateID, StatusType})
            ' Returns dralaDexGenericResponse, the type shared with the create and update
            ' operations.
            Return CType(results(0),dralaDexGenericResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginSetInmateStatus(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal StatusType As StatusTypeEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' StatusType keeps sixth place, as in the blocking call.
            Return Me.BeginInvoke("SetInmateStatus", New Object() {Token, Endpoint, Username, Password, InmateID, StatusType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSetInmateStatus(ByVal asyncResult As System.IAsyncResult) As dralaDexGenericResponse
            ' Collects the SetInmateStatus outcome for an IAsyncResult from BeginSetInmateStatus.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dralaDexGenericResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetInmateStatusAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal StatusType As StatusTypeEnum)
            ' Adds Nothing as userState. StatusType is passed through unchanged.
            Me.SetInmateStatusAsync(Token, Endpoint, Username, Password, InmateID, StatusType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetInmateStatusAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal StatusType As StatusTypeEnum, ByVal userState As Object)
            If (Me.SetInmateStatusOperationCompleted Is Nothing) Then
                Me.SetInmateStatusOperationCompleted = AddressOf Me.OnSetInmateStatusOperationCompleted
            End If
            ' Returns at once. SetInmateStatusCompleted later brings either the
            ' dralaDexGenericResponse or the error.
            Me.InvokeAsync("SetInmateStatus", New Object() {Token, Endpoint, Username, Password, InmateID, StatusType}, Me.SetInmateStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completions of SetInmateStatusAsync only.
        ''' </summary>
        Private Sub OnSetInmateStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetInmateStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetInmateStatusCompleted(Me, New SetInmateStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetInmateStatus2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetInmateStatus2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal StatusType As StatusTypeEnum, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents) As dralaDexGenericResponse
            ' StatusType stays in sixth place. ExternalSiteID and TokenCredentials follow it.
            Dim results() As Object = Me.Invoke("SetInmateStatus2", New Object() {Token, Endpoint, Username, Password, InmateID, StatusType, ExternalSiteID, TokenCredentials})
            ' Sends eight values in all. This cast matches SetInmateStatus.
            Return CType(results(0),dralaDexGenericResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginSetInmateStatus2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal StatusType As StatusTypeEnum, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must list the values exactly as SetInmateStatus2 does.
            Return Me.BeginInvoke("SetInmateStatus2", New Object() {Token, Endpoint, Username, Password, InmateID, StatusType, ExternalSiteID, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSetInmateStatus2(ByVal asyncResult As System.IAsyncResult) As dralaDexGenericResponse
            ' Rethrows any failure of the request started by BeginSetInmateStatus2.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dralaDexGenericResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetInmateStatus2Async(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal StatusType As StatusTypeEnum, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents)
            ' Forwards the arguments, with Nothing as userState.
            Me.SetInmateStatus2Async(Token, Endpoint, Username, Password, InmateID, StatusType, ExternalSiteID, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetInmateStatus2Async(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal StatusType As StatusTypeEnum, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.SetInmateStatus2OperationCompleted Is Nothing) Then
                Me.SetInmateStatus2OperationCompleted = AddressOf Me.OnSetInmateStatus2OperationCompleted
            End If
            ' SetInmateStatus2Completed receives the outcome after this method has returned.
            Me.InvokeAsync("SetInmateStatus2", New Object() {Token, Endpoint, Username, Password, InmateID, StatusType, ExternalSiteID, TokenCredentials}, Me.SetInmateStatus2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SetInmateStatus2Completed when a handler is attached.
        ''' </summary>
        Private Sub OnSetInmateStatus2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SetInmateStatus2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetInmateStatus2Completed(Me, New SetInmateStatus2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInmateBalance", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInmateBalance(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String) As dralaDexInmateBalanceResponse
            ' A read-only call with the same five values as GetInmateInfo. The result is a
            ' dralaDexInmateBalanceResponse.
            Dim results() As Object = Me.Invoke("GetInmateBalance", New Object() {Token, Endpoint, Username, Password, InmateID})
            ' Casts to dralaDexInmateBalanceResponse. GetInmateInfo, GetInmateStatus and
            ' GetInmateBalance each have their own response type, although their requests carry
            ' the same five values.
            Return CType(results(0),dralaDexInmateBalanceResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInmateBalance(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same five values. The reply comes back from EndGetInmateBalance.
            Return Me.BeginInvoke("GetInmateBalance", New Object() {Token, Endpoint, Username, Password, InmateID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInmateBalance(ByVal asyncResult As System.IAsyncResult) As dralaDexInmateBalanceResponse
            ' Blocks until the BeginGetInmateBalance request ends, and rethrows its failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dralaDexInmateBalanceResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInmateBalanceAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String)
            ' Supplies Nothing as userState.
            Me.GetInmateBalanceAsync(Token, Endpoint, Username, Password, InmateID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInmateBalanceAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal userState As Object)
            If (Me.GetInmateBalanceOperationCompleted Is Nothing) Then
                Me.GetInmateBalanceOperationCompleted = AddressOf Me.OnGetInmateBalanceOperationCompleted
            End If
            ' GetInmateBalanceCompleted carries the reply once it arrives.
            Me.InvokeAsync("GetInmateBalance", New Object() {Token, Endpoint, Username, Password, InmateID}, Me.GetInmateBalanceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion target for GetInmateBalanceAsync.
        ''' </summary>
        Private Sub OnGetInmateBalanceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInmateBalanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is passed back so that a handler can match this completion to its
                ' call.
                RaiseEvent GetInmateBalanceCompleted(Me, New GetInmateBalanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInmateBalance2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInmateBalance2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents) As dralaDexInmateBalanceResponse
            ' Same as GetInmateBalance, with ExternalSiteID and TokenCredentials after InmateID.
            Dim results() As Object = Me.Invoke("GetInmateBalance2", New Object() {Token, Endpoint, Username, Password, InmateID, ExternalSiteID, TokenCredentials})
            ' Returns the same response type as GetInmateBalance.
            Return CType(results(0),dralaDexInmateBalanceResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInmateBalance2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends seven values, in GetInmateBalance2's order.
            Return Me.BeginInvoke("GetInmateBalance2", New Object() {Token, Endpoint, Username, Password, InmateID, ExternalSiteID, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInmateBalance2(ByVal asyncResult As System.IAsyncResult) As dralaDexInmateBalanceResponse
            ' Pair this with BeginGetInmateBalance2.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dralaDexInmateBalanceResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetInmateBalance2Async(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents)
            ' Forwards the arguments, with Nothing as userState.
            Me.GetInmateBalance2Async(Token, Endpoint, Username, Password, InmateID, ExternalSiteID, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetInmateBalance2Async(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.GetInmateBalance2OperationCompleted Is Nothing) Then
                Me.GetInmateBalance2OperationCompleted = AddressOf Me.OnGetInmateBalance2OperationCompleted
            End If
            ' Returns immediately. GetInmateBalance2Completed brings the reply.
            Me.InvokeAsync("GetInmateBalance2", New Object() {Token, Endpoint, Username, Password, InmateID, ExternalSiteID, TokenCredentials}, Me.GetInmateBalance2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetInmateBalance2Completed.
        ''' </summary>
        Private Sub OnGetInmateBalance2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInmateBalance2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInmateBalance2Completed(Me, New GetInmateBalance2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AddDebitTime", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddDebitTime(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal Amount As String, ByVal TransactionID As Integer) As dralaDexDebitDepositResponse
            ' Amount is a String and is sent exactly as given. No numeric parsing, rounding or
            ' culture formatting happens on this side, so the caller decides its format.
            ' TransactionID is an Integer and is written as an XML int.
            Dim results() As Object = Me.Invoke("AddDebitTime", New Object() {Token, Endpoint, Username, Password, InmateID, Amount, TransactionID})
            ' Returns a dralaDexDebitDepositResponse. Only the two AddDebitTime operations in this
            ' class use that type.
            Return CType(results(0),dralaDexDebitDepositResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginAddDebitTime(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal Amount As String, ByVal TransactionID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keep Amount before TransactionID, matching the blocking call.
            Return Me.BeginInvoke("AddDebitTime", New Object() {Token, Endpoint, Username, Password, InmateID, Amount, TransactionID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAddDebitTime(ByVal asyncResult As System.IAsyncResult) As dralaDexDebitDepositResponse
            ' Collects the AddDebitTime reply or rethrows its failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dralaDexDebitDepositResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddDebitTimeAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal Amount As String, ByVal TransactionID As Integer)
            ' TransactionID is an Integer, so a VB caller who passes Nothing sends 0. Values must
            ' fit Int32, from -2147483648 to 2147483647.
            Me.AddDebitTimeAsync(Token, Endpoint, Username, Password, InmateID, Amount, TransactionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddDebitTimeAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal Amount As String, ByVal TransactionID As Integer, ByVal userState As Object)
            If (Me.AddDebitTimeOperationCompleted Is Nothing) Then
                Me.AddDebitTimeOperationCompleted = AddressOf Me.OnAddDebitTimeOperationCompleted
            End If
            ' Returns before the request completes. A caller that needs the outcome must handle
            ' AddDebitTimeCompleted, because nothing is thrown from here for a failed request.
            Me.InvokeAsync("AddDebitTime", New Object() {Token, Endpoint, Username, Password, InmateID, Amount, TransactionID}, Me.AddDebitTimeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion target for AddDebitTimeAsync.
        ''' </summary>
        Private Sub OnAddDebitTimeOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddDebitTimeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddDebitTimeCompleted(Me, New AddDebitTimeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AddDebitTime2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddDebitTime2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal Amount As String, ByVal TransactionID As Integer, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents) As dralaDexDebitDepositResponse
            ' ExternalSiteID and TokenCredentials follow TransactionID. The result type is the
            ' same dralaDexDebitDepositResponse as AddDebitTime.
            Dim results() As Object = Me.Invoke("AddDebitTime2", New Object() {Token, Endpoint, Username, Password, InmateID, Amount, TransactionID, ExternalSiteID, TokenCredentials})
            ' Uses the same cast as AddDebitTime.
            Return CType(results(0),dralaDexDebitDepositResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginAddDebitTime2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal Amount As String, ByVal TransactionID As Integer, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends nine values, in AddDebitTime2's order.
            Return Me.BeginInvoke("AddDebitTime2", New Object() {Token, Endpoint, Username, Password, InmateID, Amount, TransactionID, ExternalSiteID, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAddDebitTime2(ByVal asyncResult As System.IAsyncResult) As dralaDexDebitDepositResponse
            ' Use this only with the IAsyncResult from BeginAddDebitTime2.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dralaDexDebitDepositResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddDebitTime2Async(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal Amount As String, ByVal TransactionID As Integer, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents)
            ' Forwards the arguments, with Nothing as userState.
            Me.AddDebitTime2Async(Token, Endpoint, Username, Password, InmateID, Amount, TransactionID, ExternalSiteID, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddDebitTime2Async(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal Amount As String, ByVal TransactionID As Integer, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.AddDebitTime2OperationCompleted Is Nothing) Then
                Me.AddDebitTime2OperationCompleted = AddressOf Me.OnAddDebitTime2OperationCompleted
            End If
            ' AddDebitTime2Completed reports the outcome later.
            Me.InvokeAsync("AddDebitTime2", New Object() {Token, Endpoint, Username, Password, InmateID, Amount, TransactionID, ExternalSiteID, TokenCredentials}, Me.AddDebitTime2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises AddDebitTime2Completed.
        ''' </summary>
        Private Sub OnAddDebitTime2OperationCompleted(ByVal arg As Object)
            If (Not (Me.AddDebitTime2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddDebitTime2Completed(Me, New AddDebitTime2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RefundInmate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RefundInmate(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal TransactionID As Integer) As dralaDexCashoutResponse
            ' No amount is sent. Only InmateID and TransactionID identify the refund. The result
            ' is a dralaDexCashoutResponse.
            Dim results() As Object = Me.Invoke("RefundInmate", New Object() {Token, Endpoint, Username, Password, InmateID, TransactionID})
            ' Only the two refund operations in this class use dralaDexCashoutResponse.
            Return CType(results(0),dralaDexCashoutResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginRefundInmate(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal TransactionID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' TransactionID stays sixth, right after InmateID, as in the blocking call.
            Return Me.BeginInvoke("RefundInmate", New Object() {Token, Endpoint, Username, Password, InmateID, TransactionID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRefundInmate(ByVal asyncResult As System.IAsyncResult) As dralaDexCashoutResponse
            ' Rethrows any failure of the request started by BeginRefundInmate.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dralaDexCashoutResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RefundInmateAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal TransactionID As Integer)
            ' Supplies Nothing as userState. TransactionID is passed through unchanged.
            Me.RefundInmateAsync(Token, Endpoint, Username, Password, InmateID, TransactionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RefundInmateAsync(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal TransactionID As Integer, ByVal userState As Object)
            If (Me.RefundInmateOperationCompleted Is Nothing) Then
                Me.RefundInmateOperationCompleted = AddressOf Me.OnRefundInmateOperationCompleted
            End If
            ' Returns at once. RefundInmateCompleted reports the outcome.
            Me.InvokeAsync("RefundInmate", New Object() {Token, Endpoint, Username, Password, InmateID, TransactionID}, Me.RefundInmateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The completion target for RefundInmateAsync.
        ''' </summary>
        Private Sub OnRefundInmateOperationCompleted(ByVal arg As Object)
            If (Not (Me.RefundInmateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RefundInmateCompleted(Me, New RefundInmateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RefundInmate2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RefundInmate2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal TransactionID As Integer, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents) As dralaDexCashoutResponse
            ' Same as RefundInmate, with ExternalSiteID and TokenCredentials after TransactionID.
            Dim results() As Object = Me.Invoke("RefundInmate2", New Object() {Token, Endpoint, Username, Password, InmateID, TransactionID, ExternalSiteID, TokenCredentials})
            ' Returns the same response type as RefundInmate.
            Return CType(results(0),dralaDexCashoutResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginRefundInmate2(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal TransactionID As Integer, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends eight values, in RefundInmate2's order.
            Return Me.BeginInvoke("RefundInmate2", New Object() {Token, Endpoint, Username, Password, InmateID, TransactionID, ExternalSiteID, TokenCredentials}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRefundInmate2(ByVal asyncResult As System.IAsyncResult) As dralaDexCashoutResponse
            ' Pair this with BeginRefundInmate2.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),dralaDexCashoutResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RefundInmate2Async(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal TransactionID As Integer, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents)
            ' Forwards the arguments, with Nothing as userState.
            Me.RefundInmate2Async(Token, Endpoint, Username, Password, InmateID, TransactionID, ExternalSiteID, TokenCredentials, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RefundInmate2Async(ByVal Token As String, ByVal Endpoint As String, ByVal Username As String, ByVal Password As String, ByVal InmateID As String, ByVal TransactionID As Integer, ByVal ExternalSiteID As String, ByVal TokenCredentials As AnswerComponents, ByVal userState As Object)
            If (Me.RefundInmate2OperationCompleted Is Nothing) Then
                ' The delegate is made on the first call and kept.
                Me.RefundInmate2OperationCompleted = AddressOf Me.OnRefundInmate2OperationCompleted
            End If
            ' Failures in a RefundInmate2 started here show up only in RefundInmate2Completed. If
            ' no handler is attached, they are not seen at all.
            Me.InvokeAsync("RefundInmate2", New Object() {Token, Endpoint, Username, Password, InmateID, TransactionID, ExternalSiteID, TokenCredentials}, Me.RefundInmate2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The last of the sixteen completion handlers. It raises RefundInmate2Completed.
        ''' </summary>
        Private Sub OnRefundInmate2OperationCompleted(ByVal arg As Object)
            If (Not (Me.RefundInmate2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RefundInmate2Completed(Me, New RefundInmate2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels a pending call that was started through one of the ...Async methods with
            ' this same userState object. Calls started through the Begin methods or the blocking
            ' methods are not tracked by userState.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as a localhost service for the credential rule in the
        ''' constructor and the Url setter. Example: localhost on port 8080 gives True. The same
        ''' host on port 80, or any other host on any port, gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing address counts as not local. New Uri would throw ArgumentNullException if
            ' handed Nothing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Returning False here means a missing address never sets off the credential clear
                ' in the Url setter.
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed address. That
            ' exception reaches whoever set Url or constructed the proxy, and the address is not
            ' stored.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Ports below 1024, which include the scheme defaults 80 for http and 443 for https,
            ' make even a localhost address count as remote.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' The host match ignores case, so LOCALHOST and localhost compare equal. Only that
                ' literal name matches, so a numeric loopback address still returns False.
                Return true
            End If
            ' Reached for every other address, including localhost on a port below 1024.
            Return false
        End Function
    End Class
    
End Namespace
