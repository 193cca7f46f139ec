' Wraps four SOAP operations of a remote service in one client class: two balance lookups keyed by
' AIS and Org (one returns a DataSet1 table, the other a string), an upload of a CanteenDataTable
' that returns an Integer, and an upload of a byte array that returns a string. Each operation
' goes through the base protocol's Invoke, BeginInvoke or InvokeAsync under its SOAP action name,
' and the first element of the returned object array is cast to the result type. The event-based
' calls share one lazily built callback per operation, which turns the base completion data into
' the typed Completed event. The Url and UseDefaultCredentials properties work together through a
' private flag, so moving off a local endpoint drops default credentials unless a caller chose
' them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FenlaVex_ITF_Interface

    ''' <summary>
    ''' SOAP client for the trust fund service. Each operation has a blocking call, a Begin/End
    ''' pair, and an event-based Async call whose result arrives through the matching Completed
    ''' event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Web.Services.WebServiceBindingAttribute(Name:="ITF_InterfaceSoap", [Namespace]:="http://tempuri.org/")> _
    Public Class ITF_Interface
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Each of these completion callbacks belongs to one operation and stays Nothing until the
        ''' first event-based call of that operation creates it.
        ''' </summary>
        Private GetBalanceSTOperationCompleted As System.Threading.SendOrPostCallback

        Private CanteenTransSTOperationCompleted As System.Threading.SendOrPostCallback

        Private GetBalanceOperationCompleted As System.Threading.SendOrPostCallback

        Private UploadCanTranOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once the credential choice is no longer tied to the endpoint. The constructor sets
        ''' it for a non-local Url, and so does any caller assignment of UseDefaultCredentials.
        ''' While it is false, the Url setter may clear default credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New()
            ' This host is not localhost, so the Else branch runs.
            Me.Url = "http://10.144.43.79/itf/ITF_Interface.asmx"
            ' Only a local endpoint gets default credentials here. The flag stays false, so a
            ' later move to a remote Url can turn them off again.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Marking the flag true here means later Url changes leave UseDefaultCredentials
                ' alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows hides the base property. Code that sets Url through a base-class reference skips
        ''' the credential check above.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three tests must hold: the current Url is local, nobody has fixed the
                ' credential choice, and the new value is not local. AndAlso short-circuits, so
                ' the new value is parsed only when the first two tests pass. A malformed value
                ' can therefore throw here, before anything is replaced.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Example: credentials were turned on by a local endpoint on port 8080 and the
                    ' flag is false. Assigning a remote address turns them off. Assigning
                    ' localhost on port 9000 keeps them, because the new value is still local.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address is replaced only after the check, so the test above compares the old
                ' address with the new one.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' As with Url, a set through a base-class reference skips this property, so the flag stays
        ''' as it was.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once a caller sets this, later Url changes never reset it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Each Completed event fires once for each finished event-based call of its operation. It
        ''' is posted through the synchronization context that was current when the Async method was
        ''' called. Error or Cancelled may be filled in instead of a usable result.
        ''' </summary>
        Public Event GetBalanceSTCompleted As GetBalanceSTCompletedEventHandler

        Public Event CanteenTransSTCompleted As CanteenTransSTCompletedEventHandler

        Public Event GetBalanceCompleted As GetBalanceCompletedEventHandler

        Public Event UploadCanTranCompleted As UploadCanTranCompletedEventHandler

        ''' <summary>
        ''' The action and both namespaces must match the service's description. Wrapped style sends
        ''' AIS and Org as child elements of one GetBalanceST element, in the order they appear in
        ''' the argument array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetBalanceST", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetBalanceST(ByVal AIS As String, ByVal Org As String) As DataSet1.InmateBalanceDataTable
            ' Index 0 of the response array holds the operation's return value.
            Dim results() As Object = Me.Invoke("GetBalanceST", New Object() {AIS, Org})
            ' A SOAP fault surfaces as an exception from Invoke, so this cast runs only after a
            ' successful reply. An absent table gives Nothing.
            Return CType(results(0),DataSet1.InmateBalanceDataTable)
        End Function

        ''' <summary>
        ''' The callback runs when the response arrives. Pass its IAsyncResult to EndGetBalanceST to
        ''' get the table or the call's exception.
        ''' </summary>
        Public Function BeginGetBalanceST(ByVal AIS As String, ByVal Org As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBalanceST", New Object() {AIS, Org}, callback, asyncState)
        End Function

        Public Function EndGetBalanceST(ByVal asyncResult As System.IAsyncResult) As DataSet1.InmateBalanceDataTable
            ' EndInvoke waits if the call is still pending and rethrows any failure from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),DataSet1.InmateBalanceDataTable)
        End Function

        Public Overloads Sub GetBalanceSTAsync(ByVal AIS As String, ByVal Org As String)
            ' With Nothing as userState, this call cannot be singled out by CancelAsync.
            Me.GetBalanceSTAsync(AIS, Org, Nothing)
        End Sub

        Public Overloads Sub GetBalanceSTAsync(ByVal AIS As String, ByVal Org As String, ByVal userState As Object)
            ' The delegate is created once on first use and reused for every later call.
            If (Me.GetBalanceSTOperationCompleted Is Nothing) Then
                Me.GetBalanceSTOperationCompleted = AddressOf Me.OnGetBalanceSTOperationCompleted
            End If
            ' userState tags this call for CancelAsync. A userState already used by a pending call
            ' is rejected.
            Me.InvokeAsync("GetBalanceST", New Object() {AIS, Org}, Me.GetBalanceSTOperationCompleted, userState)
        End Sub

        Private Sub OnGetBalanceSTOperationCompleted(ByVal arg As System.Object)
            ' The event is raised only when it has subscribers. With none, the result and any
            ' error are dropped.
            If (Not (Me.GetBalanceSTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through, so handlers must check them before
                ' reading the result.
                RaiseEvent GetBalanceSTCompleted(Me, New GetBalanceSTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CanteenTransST", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function CanteenTransST(ByVal CanteenTransactions As DataSet1.CanteenDataTable) As Integer
            ' CanteenTransactions is serialized whole as a single table parameter, so every row it
            ' holds goes in one request.
            Dim results() As Object = Me.Invoke("CanteenTransST", New Object() {CanteenTransactions})
            ' With Option Strict Off, CType turns a Nothing result into 0.
            Return CType(results(0),Integer)
        End Function

        Public Function BeginCanteenTransST(ByVal CanteenTransactions As DataSet1.CanteenDataTable, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CanteenTransST", New Object() {CanteenTransactions}, callback, asyncState)
        End Function

        Public Function EndCanteenTransST(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As in the blocking form, an empty result becomes 0, so a 0 here cannot tell a
            ' missing value from a real zero.
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub CanteenTransSTAsync(ByVal CanteenTransactions As DataSet1.CanteenDataTable)
            Me.CanteenTransSTAsync(CanteenTransactions, Nothing)
        End Sub

        Public Overloads Sub CanteenTransSTAsync(ByVal CanteenTransactions As DataSet1.CanteenDataTable, ByVal userState As Object)
            If (Me.CanteenTransSTOperationCompleted Is Nothing) Then
                Me.CanteenTransSTOperationCompleted = AddressOf Me.OnCanteenTransSTOperationCompleted
            End If
            ' Concurrent calls may share this one callback, because the base class carries each
            ' call's userState through to its own completion.
            Me.InvokeAsync("CanteenTransST", New Object() {CanteenTransactions}, Me.CanteenTransSTOperationCompleted, userState)
        End Sub

        Private Sub OnCanteenTransSTOperationCompleted(ByVal arg As System.Object)
            If (Not (Me.CanteenTransSTCompletedEvent) Is Nothing) Then
                ' The whole Results array is handed to the event args here, not unwrapped, so
                ' index 0 is read only when a handler asks for the result.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CanteenTransSTCompleted(Me, New CanteenTransSTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetBalance", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetBalance(ByVal AIS As String, ByVal Org As String) As String
            Dim results() As Object = Me.Invoke("GetBalance", New Object() {AIS, Org})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetBalance(ByVal AIS As String, ByVal Org As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBalance", New Object() {AIS, Org}, callback, asyncState)
        End Function

        Public Function EndGetBalance(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A failed call throws from EndInvoke before this cast, so a Nothing here means the
            ' service returned no string.
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetBalanceAsync(ByVal AIS As String, ByVal Org As String)
            Me.GetBalanceAsync(AIS, Org, Nothing)
        End Sub

        Public Overloads Sub GetBalanceAsync(ByVal AIS As String, ByVal Org As String, ByVal userState As Object)
            If (Me.GetBalanceOperationCompleted Is Nothing) Then
                Me.GetBalanceOperationCompleted = AddressOf Me.OnGetBalanceOperationCompleted
            End If
            Me.InvokeAsync("GetBalance", New Object() {AIS, Org}, Me.GetBalanceOperationCompleted, userState)
        End Sub

        Private Sub OnGetBalanceOperationCompleted(ByVal arg As System.Object)
            If (Not (Me.GetBalanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBalanceCompleted(Me, New GetBalanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadCanTran", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function UploadCanTran(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal f() As Byte) As String
            Dim results() As Object = Me.Invoke("UploadCanTran", New Object() {f})
            Return CType(results(0),String)
        End Function

        Public Function BeginUploadCanTran(ByVal f() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The whole array goes into the request in one piece, so large files make a large
            ' message.
            Return Me.BeginInvoke("UploadCanTran", New Object() {f}, callback, asyncState)
        End Function

        Public Function EndUploadCanTran(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub UploadCanTranAsync(ByVal f() As Byte)
            Me.UploadCanTranAsync(f, Nothing)
        End Sub

        Public Overloads Sub UploadCanTranAsync(ByVal f() As Byte, ByVal userState As Object)
            If (Me.UploadCanTranOperationCompleted Is Nothing) Then
                Me.UploadCanTranOperationCompleted = AddressOf Me.OnUploadCanTranOperationCompleted
            End If
            ' A userState already in use by a pending call is rejected by the base class, just as
            ' for the other operations.
            Me.InvokeAsync("UploadCanTran", New Object() {f}, Me.UploadCanTranOperationCompleted, userState)
        End Sub

        Private Sub OnUploadCanTranOperationCompleted(ByVal arg As System.Object)
            If (Not (Me.UploadCanTranCompletedEvent) Is Nothing) Then
                ' With no handlers attached, the returned string and any error from the upload are
                ' discarded.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadCanTranCompleted(Me, New UploadCanTranCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This cancels only the pending call tagged with this userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Decides whether default credentials belong to an address. It returns true only for a
        ''' host named localhost, matched in any letter case, on port 1024 or above. Nothing returns
        ''' false without parsing.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw, and the exception
            ' reaches the constructor or the Url setter that called this method.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Example: localhost on port 8080 gives true. Localhost with no port uses the default
            ' port 80 and gives false. A numeric loopback host on port 8080 also gives false,
            ' because only the host name is compared.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

End Namespace
