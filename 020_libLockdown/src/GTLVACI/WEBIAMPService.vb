' Wraps a remote SOAP service that manages inmate records behind typed Visual Basic methods:
' adding, releasing, transferring and changing inmates, updating phone entries, posting deposits
' and reading account information. Each of the nine remote operations is offered three ways: a
' blocking call, a Begin/End pair built on IAsyncResult, and an event-based XxxAsync call. The
' event-based call completes through a cached SendOrPostCallback field into a private handler that
' raises the matching XxxCompleted event. Every form packs the arguments into an object array and
' reads back a result array. Slot 0 of that array is the integer return value, and the later slots
' refresh the ByRef parameters in declaration order. The Url and UseDefaultCredentials properties
' share a flag, so credentials switched on automatically for a local development host are switched
' off again when the URL moves elsewhere, without overriding a caller's explicit choice.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace GTLVACI
    
    ''' <summary>
    ''' The binding name and namespace here, together with each method's SoapDocumentMethod
    ''' attribute, decide the SOAP action and the XML element names sent on the wire, so they have
    ''' to match the service's description. DebuggerStepThrough makes the debugger step over these
    ''' members. The designer category keeps designers from treating the class as a visual
    ''' component.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WEBIAMPServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class WEBIAMPService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One completion delegate exists per operation. Each is created lazily on the first
        ''' event-based call and then reused, so later calls of that operation hand InvokeAsync the
        ''' same instance. A delegate stays Nothing for an operation that was only called
        ''' synchronously or through Begin/End.
        ''' </summary>
        Private AddInmateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReleaseInmateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReleaseInmateWithFundsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ChangeRidOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TransferInmateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ChangeInmateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdatePhoneOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InmateDepositOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInmInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials reflects a deliberate choice. It becomes True
        ''' whenever a caller sets the property, and also when the constructor starts with a
        ''' non-local URL. It is False only while credentials were switched on automatically for a
        ''' local host. The Url setter reads it to decide whether it may undo that automatic switch.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Points the proxy at its default endpoint and then decides the credentials mode from that
        ''' URL. With the default shown, the host is not localhost, so the Else branch runs and sets
        ''' the flag True. Because nothing else resets the flag to False, later Url changes then
        ''' leave UseDefaultCredentials alone.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The assignment goes through the shadowing Url property below, so its local-host
            ' comparison runs. A malformed string here would make New Uri throw during the check
            ' on the next line, and construction would fail.
            Me.Url = "http://webservice.example/iampwebservice/webiampservice.asmx"
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' A localhost endpoint on a high port gets the default credentials of the current
                ' security context without the caller asking for them.
                Me.UseDefaultCredentials = true
                ' The order of these two lines matters. The shadowed setter just called has
                ' already set the flag True, so it must be reset to False afterwards; otherwise
                ' the automatic choice would look deliberate and could never be withdrawn.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing endpoints also revisits the automatic credentials
        ''' choice. The value itself is still stored in and read from the base class.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are cleared only when all three tests hold: the current URL
                ' is local, nobody set UseDefaultCredentials explicitly, and the new URL is not
                ' local. For example, moving from a localhost URL on port 8080 to a remote host
                ' clears them. Moving to another localhost URL on port 9000 leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit-choice flag stays False.
                    ' Going through the shadowing setter would mark this automatic change as
                    ' deliberate.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new URL is stored only after the comparison, because the first test must
                ' look at the old URL.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any outside assignment, even one repeating the current
        ''' value, marks the choice as explicit. After that, the Url setter never changes
        ''' credentials again.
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
        ''' Each event is raised by its OnXxxOperationCompleted handler once an event-based call
        ''' ends, whether it succeeded, failed or was cancelled. Handlers should inspect the error
        ''' and cancellation fields before reading results.
        ''' </summary>
        Public Event AddInmateCompleted As AddInmateCompletedEventHandler
        
        Public Event ReleaseInmateCompleted As ReleaseInmateCompletedEventHandler
        
        Public Event ReleaseInmateWithFundsCompleted As ReleaseInmateWithFundsCompletedEventHandler
        
        Public Event ChangeRidCompleted As ChangeRidCompletedEventHandler
        
        Public Event TransferInmateCompleted As TransferInmateCompletedEventHandler
        
        Public Event ChangeInmateCompleted As ChangeInmateCompletedEventHandler
        
        Public Event UpdatePhoneCompleted As UpdatePhoneCompletedEventHandler
        
        Public Event InmateDepositCompleted As InmateDepositCompletedEventHandler
        
        Public Event GetInmInfoCompleted As GetInmInfoCompletedEventHandler
        
        ''' <summary>
        ''' Sends the ten arguments in declaration order and blocks until the reply arrives. The
        ''' Wrapped, Literal style makes each parameter name an XML element name inside the request,
        ''' so renaming a parameter changes the message the service receives. The Begin and Async
        ''' forms pass the same operation name and so rely on this method's attribute and signature
        ''' for serialization.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AddInmate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddInmate(ByRef UserName As String, ByVal Password As String, ByVal InmateID As String, ByRef Pin As String, ByRef LName As String, ByRef FName As String, ByRef MName As String, ByRef LU As Integer, ByRef lSiteNum As Integer, ByRef sLog As String) As Integer
            ' Password and InmateID are ByVal and are not read back, so the reply holds nine
            ' values. Slot 0 is the returned integer, and slots 1 to 8 are UserName, Pin, LName,
            ' FName, MName, LU, lSiteNum and sLog. If Invoke throws on a SOAP fault or a transport
            ' failure, none of the ByRef arguments is changed.
            Dim results() As Object = Me.Invoke("AddInmate", New Object() {UserName, Password, InmateID, Pin, LName, FName, MName, LU, lSiteNum, sLog})
            UserName = CType(results(1),String)
            Pin = CType(results(2),String)
            LName = CType(results(3),String)
            FName = CType(results(4),String)
            MName = CType(results(5),String)
            LU = CType(results(6),Integer)
            lSiteNum = CType(results(7),Integer)
            sLog = CType(results(8),String)
            ' The return value is taken from slot 0 only after the ByRef copies. CType turns a
            ' Nothing slot into 0 for an Integer rather than throwing.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Starts the same exchange without blocking. Every parameter is ByVal because the updated
        ''' values only become available from EndAddInmate, which must be given the IAsyncResult
        ''' returned here.
        ''' </summary>
        Public Function BeginAddInmate(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal Pin As String, ByVal LName As String, ByVal FName As String, ByVal MName As String, ByVal LU As Integer, ByVal lSiteNum As Integer, ByVal sLog As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AddInmate", New Object() {UserName, Password, InmateID, Pin, LName, FName, MName, LU, lSiteNum, sLog}, callback, asyncState)
        End Function
        
        Public Function EndAddInmate(ByVal asyncResult As System.IAsyncResult, ByRef UserName As String, ByRef Pin As String, ByRef LName As String, ByRef FName As String, ByRef MName As String, ByRef LU As Integer, ByRef lSiteNum As Integer, ByRef sLog As String) As Integer
            ' EndInvoke waits for the call started by BeginAddInmate if it is still running and
            ' rethrows any failure. The slot layout matches the blocking form, so the two must
            ' change together.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            UserName = CType(results(1),String)
            Pin = CType(results(2),String)
            LName = CType(results(3),String)
            FName = CType(results(4),String)
            MName = CType(results(5),String)
            LU = CType(results(6),Integer)
            lSiteNum = CType(results(7),Integer)
            sLog = CType(results(8),String)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the completed event's UserState is Nothing and handlers
        ''' cannot tell concurrent AddInmate calls apart by it.
        ''' </summary>
        Public Overloads Sub AddInmateAsync(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal Pin As String, ByVal LName As String, ByVal FName As String, ByVal MName As String, ByVal LU As Integer, ByVal lSiteNum As Integer, ByVal sLog As String)
            Me.AddInmateAsync(UserName, Password, InmateID, Pin, LName, FName, MName, LU, lSiteNum, sLog, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the completion delegate on first use, then queues the call. When the call ends,
        ''' the delegate runs OnAddInmateOperationCompleted on the synchronization context captured
        ''' when the call was queued. The userState value travels through to the event arguments.
        ''' </summary>
        Public Overloads Sub AddInmateAsync(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal Pin As String, ByVal LName As String, ByVal FName As String, ByVal MName As String, ByVal LU As Integer, ByVal lSiteNum As Integer, ByVal sLog As String, ByVal userState As Object)
            If (Me.AddInmateOperationCompleted Is Nothing) Then
                Me.AddInmateOperationCompleted = AddressOf Me.OnAddInmateOperationCompleted
            End If
            Me.InvokeAsync("AddInmate", New Object() {UserName, Password, InmateID, Pin, LName, FName, MName, LU, lSiteNum, sLog}, Me.AddInmateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a queued AddInmate call ends. Here arg is the base class's
        ''' InvokeCompletedEventArgs, and its Results array, error, cancellation flag and user state
        ''' are passed into AddInmateCompletedEventArgs. Testing the event's backing field first
        ''' skips building arguments when no handler is attached.
        ''' </summary>
        Private Sub OnAddInmateOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddInmateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddInmateCompleted(Me, New AddInmateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking release call with a smaller reply than AddInmate. Besides the return value,
        ''' only UserName, lSiteNum and sLog come back, in slots 1 to 3, so the caller's Password
        ''' and InmateID variables are never modified.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReleaseInmate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReleaseInmate(ByRef UserName As String, ByVal Password As String, ByVal InmateID As String, ByRef lSiteNum As Integer, ByRef sLog As String) As Integer
            Dim results() As Object = Me.Invoke("ReleaseInmate", New Object() {UserName, Password, InmateID, lSiteNum, sLog})
            UserName = CType(results(1),String)
            lSiteNum = CType(results(2),Integer)
            sLog = CType(results(3),String)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Non-blocking counterpart. Finish it with EndReleaseInmate, passing the IAsyncResult
        ''' returned here, to read the same three slots.
        ''' </summary>
        Public Function BeginReleaseInmate(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal lSiteNum As Integer, ByVal sLog As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReleaseInmate", New Object() {UserName, Password, InmateID, lSiteNum, sLog}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the same slots as the blocking ReleaseInmate. A failure raised during the call
        ''' surfaces here, before any ByRef argument is assigned.
        ''' </summary>
        Public Function EndReleaseInmate(ByVal asyncResult As System.IAsyncResult, ByRef UserName As String, ByRef lSiteNum As Integer, ByRef sLog As String) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            UserName = CType(results(1),String)
            lSiteNum = CType(results(2),Integer)
            sLog = CType(results(3),String)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub ReleaseInmateAsync(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal lSiteNum As Integer, ByVal sLog As String)
            Me.ReleaseInmateAsync(UserName, Password, InmateID, lSiteNum, sLog, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses the cached ReleaseInmate delegate after the first call. The request array must
        ''' keep the blocking method's parameter order, because serialization follows that
        ''' signature.
        ''' </summary>
        Public Overloads Sub ReleaseInmateAsync(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal lSiteNum As Integer, ByVal sLog As String, ByVal userState As Object)
            If (Me.ReleaseInmateOperationCompleted Is Nothing) Then
                Me.ReleaseInmateOperationCompleted = AddressOf Me.OnReleaseInmateOperationCompleted
            End If
            Me.InvokeAsync("ReleaseInmate", New Object() {UserName, Password, InmateID, lSiteNum, sLog}, Me.ReleaseInmateOperationCompleted, userState)
        End Sub
        
        Private Sub OnReleaseInmateOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when no handler is subscribed. The reply is then
            ' discarded.
            If (Not (Me.ReleaseInmateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReleaseInmateCompleted(Me, New ReleaseInmateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same exchange as ReleaseInmate with iFunds appended as the sixth argument. Its reply
        ''' slot is 4, after sLog, because slots follow parameter declaration order, not argument
        ''' meaning.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReleaseInmateWithFunds", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReleaseInmateWithFunds(ByRef UserName As String, ByVal Password As String, ByVal InmateID As String, ByRef lSiteNum As Integer, ByRef sLog As String, ByRef iFunds As Integer) As Integer
            Dim results() As Object = Me.Invoke("ReleaseInmateWithFunds", New Object() {UserName, Password, InmateID, lSiteNum, sLog, iFunds})
            UserName = CType(results(1),String)
            lSiteNum = CType(results(2),Integer)
            sLog = CType(results(3),String)
            iFunds = CType(results(4),Integer)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Sends all six values, including the caller's starting iFunds. The updated iFunds is only
        ''' available through EndReleaseInmateWithFunds.
        ''' </summary>
        Public Function BeginReleaseInmateWithFunds(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal lSiteNum As Integer, ByVal sLog As String, ByVal iFunds As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReleaseInmateWithFunds", New Object() {UserName, Password, InmateID, lSiteNum, sLog, iFunds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Slot 4 is read as an Integer, matching the blocking form, so the two must stay in step
        ''' if the iFunds type changes.
        ''' </summary>
        Public Function EndReleaseInmateWithFunds(ByVal asyncResult As System.IAsyncResult, ByRef UserName As String, ByRef lSiteNum As Integer, ByRef sLog As String, ByRef iFunds As Integer) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            UserName = CType(results(1),String)
            lSiteNum = CType(results(2),Integer)
            sLog = CType(results(3),String)
            iFunds = CType(results(4),Integer)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub ReleaseInmateWithFundsAsync(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal lSiteNum As Integer, ByVal sLog As String, ByVal iFunds As Integer)
            Me.ReleaseInmateWithFundsAsync(UserName, Password, InmateID, lSiteNum, sLog, iFunds, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate cached on the first call routes every later completion of this operation to
        ''' the handler below.
        ''' </summary>
        Public Overloads Sub ReleaseInmateWithFundsAsync(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal lSiteNum As Integer, ByVal sLog As String, ByVal iFunds As Integer, ByVal userState As Object)
            If (Me.ReleaseInmateWithFundsOperationCompleted Is Nothing) Then
                Me.ReleaseInmateWithFundsOperationCompleted = AddressOf Me.OnReleaseInmateWithFundsOperationCompleted
            End If
            Me.InvokeAsync("ReleaseInmateWithFunds", New Object() {UserName, Password, InmateID, lSiteNum, sLog, iFunds}, Me.ReleaseInmateWithFundsOperationCompleted, userState)
        End Sub
        
        Private Sub OnReleaseInmateWithFundsOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReleaseInmateWithFundsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReleaseInmateWithFundsCompleted(Me, New ReleaseInmateWithFundsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RidOld is sent ByVal and never read back, so the reply has only four slots, the same
        ''' layout as ReleaseInmate: 0 is the return value, 1 UserName, 2 lSiteNum and 3 sLog.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ChangeRid", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChangeRid(ByRef UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal RidOld As String, ByRef lSiteNum As Integer, ByRef sLog As String) As Integer
            Dim results() As Object = Me.Invoke("ChangeRid", New Object() {UserName, Password, InmateID, RidOld, lSiteNum, sLog})
            UserName = CType(results(1),String)
            lSiteNum = CType(results(2),Integer)
            sLog = CType(results(3),String)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The RidOld value is carried in the fourth request position, matching the blocking
        ''' signature.
        ''' </summary>
        Public Function BeginChangeRid(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal RidOld As String, ByVal lSiteNum As Integer, ByVal sLog As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ChangeRid", New Object() {UserName, Password, InmateID, RidOld, lSiteNum, sLog}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' No RidOld output exists, so only UserName, lSiteNum and sLog are refreshed.
        ''' </summary>
        Public Function EndChangeRid(ByVal asyncResult As System.IAsyncResult, ByRef UserName As String, ByRef lSiteNum As Integer, ByRef sLog As String) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            UserName = CType(results(1),String)
            lSiteNum = CType(results(2),Integer)
            sLog = CType(results(3),String)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub ChangeRidAsync(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal RidOld As String, ByVal lSiteNum As Integer, ByVal sLog As String)
            Me.ChangeRidAsync(UserName, Password, InmateID, RidOld, lSiteNum, sLog, Nothing)
        End Sub
        
        Public Overloads Sub ChangeRidAsync(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal RidOld As String, ByVal lSiteNum As Integer, ByVal sLog As String, ByVal userState As Object)
            If (Me.ChangeRidOperationCompleted Is Nothing) Then
                Me.ChangeRidOperationCompleted = AddressOf Me.OnChangeRidOperationCompleted
            End If
            Me.InvokeAsync("ChangeRid", New Object() {UserName, Password, InmateID, RidOld, lSiteNum, sLog}, Me.ChangeRidOperationCompleted, userState)
        End Sub
        
        Private Sub OnChangeRidOperationCompleted(ByVal arg As Object)
            If (Not (Me.ChangeRidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ChangeRidCompleted(Me, New ChangeRidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both site numbers are ByRef, so slot 2 refreshes lSiteNum and slot 3 refreshes lSiteTo.
        ''' After the call, the caller sees whatever site values the service echoes, and sLog shifts
        ''' to slot 4.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TransferInmate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TransferInmate(ByRef UserName As String, ByVal Password As String, ByVal InmateID As String, ByRef lSiteNum As Integer, ByRef lSiteTo As Integer, ByRef sLog As String) As Integer
            Dim results() As Object = Me.Invoke("TransferInmate", New Object() {UserName, Password, InmateID, lSiteNum, lSiteTo, sLog})
            UserName = CType(results(1),String)
            lSiteNum = CType(results(2),Integer)
            lSiteTo = CType(results(3),Integer)
            sLog = CType(results(4),String)
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginTransferInmate(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal lSiteNum As Integer, ByVal lSiteTo As Integer, ByVal sLog As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TransferInmate", New Object() {UserName, Password, InmateID, lSiteNum, lSiteTo, sLog}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads lSiteTo from slot 3 and sLog from slot 4, the same positions as the blocking
        ''' TransferInmate.
        ''' </summary>
        Public Function EndTransferInmate(ByVal asyncResult As System.IAsyncResult, ByRef UserName As String, ByRef lSiteNum As Integer, ByRef lSiteTo As Integer, ByRef sLog As String) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            UserName = CType(results(1),String)
            lSiteNum = CType(results(2),Integer)
            lSiteTo = CType(results(3),Integer)
            sLog = CType(results(4),String)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub TransferInmateAsync(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal lSiteNum As Integer, ByVal lSiteTo As Integer, ByVal sLog As String)
            Me.TransferInmateAsync(UserName, Password, InmateID, lSiteNum, lSiteTo, sLog, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both site numbers are sent by value here; their echoed values reach the caller only
        ''' through the event arguments' results.
        ''' </summary>
        Public Overloads Sub TransferInmateAsync(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal lSiteNum As Integer, ByVal lSiteTo As Integer, ByVal sLog As String, ByVal userState As Object)
            If (Me.TransferInmateOperationCompleted Is Nothing) Then
                Me.TransferInmateOperationCompleted = AddressOf Me.OnTransferInmateOperationCompleted
            End If
            Me.InvokeAsync("TransferInmate", New Object() {UserName, Password, InmateID, lSiteNum, lSiteTo, sLog}, Me.TransferInmateOperationCompleted, userState)
        End Sub
        
        Private Sub OnTransferInmateOperationCompleted(ByVal arg As Object)
            If (Not (Me.TransferInmateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TransferInmateCompleted(Me, New TransferInmateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same ten-argument shape and nine-slot reply as AddInmate, differing only in the
        ''' operation name and SOAP action. A signature change in one of them does not carry over to
        ''' the other.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ChangeInmate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChangeInmate(ByRef UserName As String, ByVal Password As String, ByVal InmateID As String, ByRef Pin As String, ByRef LName As String, ByRef FName As String, ByRef MName As String, ByRef LU As Integer, ByRef lSiteNum As Integer, ByRef sLog As String) As Integer
            Dim results() As Object = Me.Invoke("ChangeInmate", New Object() {UserName, Password, InmateID, Pin, LName, FName, MName, LU, lSiteNum, sLog})
            UserName = CType(results(1),String)
            Pin = CType(results(2),String)
            LName = CType(results(3),String)
            FName = CType(results(4),String)
            MName = CType(results(5),String)
            LU = CType(results(6),Integer)
            lSiteNum = CType(results(7),Integer)
            sLog = CType(results(8),String)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Queues the ChangeInmate exchange with the same ten values. EndChangeInmate unpacks the
        ''' reply.
        ''' </summary>
        Public Function BeginChangeInmate(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal Pin As String, ByVal LName As String, ByVal FName As String, ByVal MName As String, ByVal LU As Integer, ByVal lSiteNum As Integer, ByVal sLog As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ChangeInmate", New Object() {UserName, Password, InmateID, Pin, LName, FName, MName, LU, lSiteNum, sLog}, callback, asyncState)
        End Function
        
        Public Function EndChangeInmate(ByVal asyncResult As System.IAsyncResult, ByRef UserName As String, ByRef Pin As String, ByRef LName As String, ByRef FName As String, ByRef MName As String, ByRef LU As Integer, ByRef lSiteNum As Integer, ByRef sLog As String) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            UserName = CType(results(1),String)
            Pin = CType(results(2),String)
            LName = CType(results(3),String)
            FName = CType(results(4),String)
            MName = CType(results(5),String)
            LU = CType(results(6),Integer)
            lSiteNum = CType(results(7),Integer)
            sLog = CType(results(8),String)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub ChangeInmateAsync(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal Pin As String, ByVal LName As String, ByVal FName As String, ByVal MName As String, ByVal LU As Integer, ByVal lSiteNum As Integer, ByVal sLog As String)
            Me.ChangeInmateAsync(UserName, Password, InmateID, Pin, LName, FName, MName, LU, lSiteNum, sLog, Nothing)
        End Sub
        
        Public Overloads Sub ChangeInmateAsync(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal Pin As String, ByVal LName As String, ByVal FName As String, ByVal MName As String, ByVal LU As Integer, ByVal lSiteNum As Integer, ByVal sLog As String, ByVal userState As Object)
            If (Me.ChangeInmateOperationCompleted Is Nothing) Then
                Me.ChangeInmateOperationCompleted = AddressOf Me.OnChangeInmateOperationCompleted
            End If
            Me.InvokeAsync("ChangeInmate", New Object() {UserName, Password, InmateID, Pin, LName, FName, MName, LU, lSiteNum, sLog}, Me.ChangeInmateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the raw results to ChangeInmateCompletedEventArgs only when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnChangeInmateOperationCompleted(ByVal arg As Object)
            If (Not (Me.ChangeInmateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ChangeInmateCompleted(Me, New ChangeInmateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' PhonNbr, PhnAction and PhnNotes are inputs only. The reply uses the same four-slot
        ''' layout as ReleaseInmate.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdatePhone", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdatePhone(ByRef UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal PhonNbr As String, ByVal PhnAction As String, ByVal PhnNotes As String, ByRef lSiteNum As Integer, ByRef sLog As String) As Integer
            Dim results() As Object = Me.Invoke("UpdatePhone", New Object() {UserName, Password, InmateID, PhonNbr, PhnAction, PhnNotes, lSiteNum, sLog})
            UserName = CType(results(1),String)
            lSiteNum = CType(results(2),Integer)
            sLog = CType(results(3),String)
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginUpdatePhone(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal PhonNbr As String, ByVal PhnAction As String, ByVal PhnNotes As String, ByVal lSiteNum As Integer, ByVal sLog As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdatePhone", New Object() {UserName, Password, InmateID, PhonNbr, PhnAction, PhnNotes, lSiteNum, sLog}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Only UserName, lSiteNum and sLog come back. The phone fields have no reply slots.
        ''' </summary>
        Public Function EndUpdatePhone(ByVal asyncResult As System.IAsyncResult, ByRef UserName As String, ByRef lSiteNum As Integer, ByRef sLog As String) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            UserName = CType(results(1),String)
            lSiteNum = CType(results(2),Integer)
            sLog = CType(results(3),String)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub UpdatePhoneAsync(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal PhonNbr As String, ByVal PhnAction As String, ByVal PhnNotes As String, ByVal lSiteNum As Integer, ByVal sLog As String)
            Me.UpdatePhoneAsync(UserName, Password, InmateID, PhonNbr, PhnAction, PhnNotes, lSiteNum, sLog, Nothing)
        End Sub
        
        Public Overloads Sub UpdatePhoneAsync(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal PhonNbr As String, ByVal PhnAction As String, ByVal PhnNotes As String, ByVal lSiteNum As Integer, ByVal sLog As String, ByVal userState As Object)
            If (Me.UpdatePhoneOperationCompleted Is Nothing) Then
                Me.UpdatePhoneOperationCompleted = AddressOf Me.OnUpdatePhoneOperationCompleted
            End If
            Me.InvokeAsync("UpdatePhone", New Object() {UserName, Password, InmateID, PhonNbr, PhnAction, PhnNotes, lSiteNum, sLog}, Me.UpdatePhoneOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdatePhoneOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdatePhoneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdatePhoneCompleted(Me, New UpdatePhoneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DepAmnt, DepReason and ProcUserN are ByVal, so the reply skips them. The tenth argument,
        ''' sLog, therefore lands in slot 5, because ProcUserN in request position nine has no reply
        ''' slot.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/InmateDeposit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InmateDeposit(ByRef UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal DepAmnt As Long, ByVal DepReason As Integer, ByRef lSiteNum As Integer, ByRef xactid As Long, ByRef uid As Integer, ByVal ProcUserN As String, ByRef sLog As String) As Integer
            Dim results() As Object = Me.Invoke("InmateDeposit", New Object() {UserName, Password, InmateID, DepAmnt, DepReason, lSiteNum, xactid, uid, ProcUserN, sLog})
            UserName = CType(results(1),String)
            lSiteNum = CType(results(2),Integer)
            ' xactid and uid start as caller-supplied values in the request and are replaced by
            ' the service's values from slots 3 and 4. xactid is read as Long, matching its
            ' declaration.
            xactid = CType(results(3),Long)
            uid = CType(results(4),Integer)
            sLog = CType(results(5),String)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The deposit amount is sent as a Long alongside the other ByVal values. Completion is
        ''' read with EndInmateDeposit.
        ''' </summary>
        Public Function BeginInmateDeposit(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal DepAmnt As Long, ByVal DepReason As Integer, ByVal lSiteNum As Integer, ByVal xactid As Long, ByVal uid As Integer, ByVal ProcUserN As String, ByVal sLog As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InmateDeposit", New Object() {UserName, Password, InmateID, DepAmnt, DepReason, lSiteNum, xactid, uid, ProcUserN, sLog}, callback, asyncState)
        End Function
        
        Public Function EndInmateDeposit(ByVal asyncResult As System.IAsyncResult, ByRef UserName As String, ByRef lSiteNum As Integer, ByRef xactid As Long, ByRef uid As Integer, ByRef sLog As String) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            UserName = CType(results(1),String)
            lSiteNum = CType(results(2),Integer)
            xactid = CType(results(3),Long)
            uid = CType(results(4),Integer)
            sLog = CType(results(5),String)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub InmateDepositAsync(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal DepAmnt As Long, ByVal DepReason As Integer, ByVal lSiteNum As Integer, ByVal xactid As Long, ByVal uid As Integer, ByVal ProcUserN As String, ByVal sLog As String)
            Me.InmateDepositAsync(UserName, Password, InmateID, DepAmnt, DepReason, lSiteNum, xactid, uid, ProcUserN, sLog, Nothing)
        End Sub
        
        ''' <summary>
        ''' The first call caches the delegate; later calls reuse it, and each completion raises
        ''' InmateDepositCompleted if subscribed.
        ''' </summary>
        Public Overloads Sub InmateDepositAsync(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal DepAmnt As Long, ByVal DepReason As Integer, ByVal lSiteNum As Integer, ByVal xactid As Long, ByVal uid As Integer, ByVal ProcUserN As String, ByVal sLog As String, ByVal userState As Object)
            If (Me.InmateDepositOperationCompleted Is Nothing) Then
                Me.InmateDepositOperationCompleted = AddressOf Me.OnInmateDepositOperationCompleted
            End If
            Me.InvokeAsync("InmateDeposit", New Object() {UserName, Password, InmateID, DepAmnt, DepReason, lSiteNum, xactid, uid, ProcUserN, sLog}, Me.InmateDepositOperationCompleted, userState)
        End Sub
        
        Private Sub OnInmateDepositOperationCompleted(ByVal arg As Object)
            If (Not (Me.InmateDepositCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InmateDepositCompleted(Me, New InmateDepositCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the widest reply, with twelve slots. Every parameter except Password and InmateID is
        ''' ByRef, so slots 1 to 11 follow the remaining eleven parameters in order. IBalance and
        ''' AvlBal are read as Long, and IStatus and uid as Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInmInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInmInfo(ByRef UserName As String, ByVal Password As String, ByVal InmateID As String, ByRef Pin As String, ByRef LName As String, ByRef FName As String, ByRef MName As String, ByRef LU As Integer, ByRef lSiteNum As Integer, ByRef IStatus As Integer, ByRef IBalance As Long, ByRef AvlBal As Long, ByRef uid As Integer) As Integer
            ' The ByRef fields are still sent in the request, so callers supply starting values
            ' even for fields they only want to read. Thirteen values go out and twelve come back.
            Dim results() As Object = Me.Invoke("GetInmInfo", New Object() {UserName, Password, InmateID, Pin, LName, FName, MName, LU, lSiteNum, IStatus, IBalance, AvlBal, uid})
            UserName = CType(results(1),String)
            Pin = CType(results(2),String)
            LName = CType(results(3),String)
            FName = CType(results(4),String)
            MName = CType(results(5),String)
            LU = CType(results(6),Integer)
            lSiteNum = CType(results(7),Integer)
            IStatus = CType(results(8),Integer)
            IBalance = CType(results(9),Long)
            AvlBal = CType(results(10),Long)
            uid = CType(results(11),Integer)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' All thirteen values are sent ByVal. The eleven refreshed fields plus the return value
        ''' are available only from EndGetInmInfo.
        ''' </summary>
        Public Function BeginGetInmInfo(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal Pin As String, ByVal LName As String, ByVal FName As String, ByVal MName As String, ByVal LU As Integer, ByVal lSiteNum As Integer, ByVal IStatus As Integer, ByVal IBalance As Long, ByVal AvlBal As Long, ByVal uid As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetInmInfo", New Object() {UserName, Password, InmateID, Pin, LName, FName, MName, LU, lSiteNum, IStatus, IBalance, AvlBal, uid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Uses slot positions identical to the blocking GetInmInfo, so the two must stay in step
        ''' if a field is added or reordered.
        ''' </summary>
        Public Function EndGetInmInfo(ByVal asyncResult As System.IAsyncResult, ByRef UserName As String, ByRef Pin As String, ByRef LName As String, ByRef FName As String, ByRef MName As String, ByRef LU As Integer, ByRef lSiteNum As Integer, ByRef IStatus As Integer, ByRef IBalance As Long, ByRef AvlBal As Long, ByRef uid As Integer) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            UserName = CType(results(1),String)
            Pin = CType(results(2),String)
            LName = CType(results(3),String)
            FName = CType(results(4),String)
            MName = CType(results(5),String)
            LU = CType(results(6),Integer)
            lSiteNum = CType(results(7),Integer)
            IStatus = CType(results(8),Integer)
            IBalance = CType(results(9),Long)
            AvlBal = CType(results(10),Long)
            uid = CType(results(11),Integer)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetInmInfoAsync(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal Pin As String, ByVal LName As String, ByVal FName As String, ByVal MName As String, ByVal LU As Integer, ByVal lSiteNum As Integer, ByVal IStatus As Integer, ByVal IBalance As Long, ByVal AvlBal As Long, ByVal uid As Integer)
            Me.GetInmInfoAsync(UserName, Password, InmateID, Pin, LName, FName, MName, LU, lSiteNum, IStatus, IBalance, AvlBal, uid, Nothing)
        End Sub
        
        ''' <summary>
        ''' The event-based form returns fields only through GetInmInfoCompletedEventArgs, whose
        ''' constructor receives the raw Results array.
        ''' </summary>
        Public Overloads Sub GetInmInfoAsync(ByVal UserName As String, ByVal Password As String, ByVal InmateID As String, ByVal Pin As String, ByVal LName As String, ByVal FName As String, ByVal MName As String, ByVal LU As Integer, ByVal lSiteNum As Integer, ByVal IStatus As Integer, ByVal IBalance As Long, ByVal AvlBal As Long, ByVal uid As Integer, ByVal userState As Object)
            If (Me.GetInmInfoOperationCompleted Is Nothing) Then
                Me.GetInmInfoOperationCompleted = AddressOf Me.OnGetInmInfoOperationCompleted
            End If
            Me.InvokeAsync("GetInmInfo", New Object() {UserName, Password, InmateID, Pin, LName, FName, MName, LU, lSiteNum, IStatus, IBalance, AvlBal, uid}, Me.GetInmInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetInmInfoCompleted only when a handler is attached; otherwise the reply is
        ''' dropped.
        ''' </summary>
        Private Sub OnGetInmInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInmInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInmInfoCompleted(Me, New GetInmInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base implementation, which cancels a pending event-based call started
        ''' with the same userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats a URL as a local development service only when its host equals localhost,
        ''' ignoring case, and its port is 1024 or higher. A localhost URL on port 8080 gives True.
        ''' One with no port gives False, because the http default port 80 is below 1024. A machine
        ''' name or loopback address also gives False, since only the host text is compared.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing, or the String.Empty instance, returns False before parsing. Any other
            ' string goes to New Uri, which throws for a relative or malformed URL, and that
            ' exception reaches the constructor or the Url setter.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is the explicit port when one is given, otherwise the scheme's default, so both
            ' tests together decide the result.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
