' Client-side types for two SOAP web services. In the GTLVACI namespace, each *CompletedEventArgs
' class takes the raw object array from a finished asynchronous call and exposes each slot as a
' typed read-only property, throwing first if the call failed or was cancelled. In
' HDIJMSInterface, lcsojms is the SOAP HTTP client, and GetActiveList can be called three ways:
' synchronously, through Begin/End, or through GetActiveListAsync. The asynchronous path wraps its
' outcome in a GetActiveListCompletedEventArgs and raises GetActiveListCompleted. Inmate is the
' XML-serialized record in the returned array. The Url and UseDefaultCredentials members of
' lcsojms share one flag, which decides whether moving away from a local address turns default
' credentials off.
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
    ''' Completion data for an AddInmate asynchronous call, read by position from a nine-slot array:
    ''' slot 0 is the integer result, and slots 1 to 8 back UserName through sLog in declaration
    ''' order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AddInmateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array passed in, with no copy and no check. Its length must reach the highest
        ''' index a getter reads (8 here), or that getter throws IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly builds these objects. The base class stores the
        ''' error, the cancel flag and the caller's state, which RaiseExceptionIfNecessary checks
        ''' later.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                ' Throws before any slot is read: InvalidOperationException if the call was
                ' cancelled, otherwise a TargetInvocationException wrapping the stored error. A
                ' failed call therefore never exposes partial values.
                Me.RaiseExceptionIfNecessary
                ' With Option Strict Off this converts at run time. A Nothing slot yields 0 rather
                ' than throwing.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        Public ReadOnly Property UserName() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' String slots pass through unchanged, so a Nothing slot stays Nothing and callers
                ' must allow for it.
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        Public ReadOnly Property Pin() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Read as a String, so any leading zeros in the value sent back survive. No
                ' numeric conversion happens here.
                Return CType(Me.results(2),String)
            End Get
        End Property
        
        Public ReadOnly Property LName() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),String)
            End Get
        End Property
        
        Public ReadOnly Property FName() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(4),String)
            End Get
        End Property
        
        Public ReadOnly Property MName() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(5),String)
            End Get
        End Property
        
        Public ReadOnly Property LU() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Integer slot 6, converted the same way as Result, so Nothing gives 0.
                Return CType(Me.results(6),Integer)
            End Get
        End Property
        
        Public ReadOnly Property lSiteNum() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(7),Integer)
            End Get
        End Property
        
        Public ReadOnly Property sLog() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The last slot in this layout; reading it needs an array of at least nine
                ' elements.
                Return CType(Me.results(8),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern with four slots: integer result, UserName, lSiteNum and sLog at indexes 0 to 3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReleaseInmateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Every getter repeats the exception check, so a failed call throws on whichever
                ' property is read first.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        Public ReadOnly Property UserName() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        Public ReadOnly Property lSiteNum() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Integer)
            End Get
        End Property
        
        Public ReadOnly Property sLog() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Extends the ReleaseInmate layout by one slot. iFunds sits at index 4, after sLog, so indexes
    ''' 0 to 3 line up with ReleaseInmateCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReleaseInmateWithFundsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        Public ReadOnly Property UserName() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        Public ReadOnly Property lSiteNum() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Integer)
            End Get
        End Property
        
        Public ReadOnly Property sLog() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),String)
            End Get
        End Property
        
        Public ReadOnly Property iFunds() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' iFunds is read as Integer, not Long, unlike the balance slots in
                ' GetInmInfoCompletedEventArgs.
                Return CType(Me.results(4),Integer)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same four-slot layout as ReleaseInmateCompletedEventArgs. The two are separate types, so a
    ''' handler written for one cannot take the other even though indexes 0 to 3 match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ChangeRidCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        Public ReadOnly Property UserName() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        Public ReadOnly Property lSiteNum() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Integer)
            End Get
        End Property
        
        Public ReadOnly Property sLog() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Five slots. lSiteTo sits at index 3, between lSiteNum and sLog, which pushes sLog to index 4
    ''' here instead of 3 as in the four-slot classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TransferInmateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        Public ReadOnly Property UserName() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        Public ReadOnly Property lSiteNum() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Integer)
            End Get
        End Property
        
        Public ReadOnly Property lSiteTo() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Read like lSiteNum, so a Nothing slot gives 0 for both site values.
                Return CType(Me.results(3),Integer)
            End Get
        End Property
        
        Public ReadOnly Property sLog() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(4),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same slot layout as AddInmateCompletedEventArgs, index for index, from Result at 0 to sLog
    ''' at 8.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ChangeInmateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        Public ReadOnly Property UserName() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        Public ReadOnly Property Pin() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
        
        Public ReadOnly Property LName() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),String)
            End Get
        End Property
        
        Public ReadOnly Property FName() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(4),String)
            End Get
        End Property
        
        Public ReadOnly Property MName() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(5),String)
            End Get
        End Property
        
        Public ReadOnly Property LU() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(6),Integer)
            End Get
        End Property
        
        Public ReadOnly Property lSiteNum() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(7),Integer)
            End Get
        End Property
        
        Public ReadOnly Property sLog() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(8),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Four-slot layout matching ReleaseInmateCompletedEventArgs: Result, UserName, lSiteNum and
    ''' sLog.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdatePhoneCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        Public ReadOnly Property UserName() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        Public ReadOnly Property lSiteNum() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Integer)
            End Get
        End Property
        
        Public ReadOnly Property sLog() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Six slots. After lSiteNum come xactid as Long at index 3 and uid at index 4, with sLog last
    ''' at index 5.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InmateDepositCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        Public ReadOnly Property UserName() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        Public ReadOnly Property lSiteNum() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Integer)
            End Get
        End Property
        
        Public ReadOnly Property xactid() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' Converted to Long. A boxed Integer in this slot widens without loss, and Nothing
                ' gives 0.
                Return CType(Me.results(3),Long)
            End Get
        End Property
        
        Public ReadOnly Property uid() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(4),Integer)
            End Get
        End Property
        
        Public ReadOnly Property sLog() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(5),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Twelve slots, the widest layout here. Indexes 0 to 7 match AddInmateCompletedEventArgs, then
    ''' IStatus, IBalance, AvlBal and uid fill indexes 8 to 11; unlike the other classes, this one
    ''' has no sLog.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetInmInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        Public ReadOnly Property UserName() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        Public ReadOnly Property Pin() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
        
        Public ReadOnly Property LName() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),String)
            End Get
        End Property
        
        Public ReadOnly Property FName() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(4),String)
            End Get
        End Property
        
        Public ReadOnly Property MName() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(5),String)
            End Get
        End Property
        
        Public ReadOnly Property LU() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(6),Integer)
            End Get
        End Property
        
        Public ReadOnly Property lSiteNum() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(7),Integer)
            End Get
        End Property
        
        Public ReadOnly Property IStatus() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 8 holds IStatus here, where the AddInmate and ChangeInmate layouts put
                ' sLog. Handlers must not share index assumptions across these classes.
                Return CType(Me.results(8),Integer)
            End Get
        End Property
        
        Public ReadOnly Property IBalance() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' IBalance and AvlBal are both read as Long from separate slots; nothing here
                ' relates one to the other.
                Return CType(Me.results(9),Long)
            End Get
        End Property
        
        Public ReadOnly Property AvlBal() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(10),Long)
            End Get
        End Property
        
        Public ReadOnly Property uid() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' The highest index read in this file, so the array must hold twelve elements for
                ' this getter to succeed.
                Return CType(Me.results(11),Integer)
            End Get
        End Property
    End Class
    
End Namespace

Namespace HDIJMSInterface
    
    ''' <summary>
    ''' Client for the lcsojmsSoap binding. Each call posts a SOAP request to Url, with its request
    ''' element written in the namespace named in the method attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="lcsojmsSoap", [Namespace]:="https://landavel.example:8888/")>  _
    Public Class lcsojms
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first GetActiveListAsync call and reused afterwards, so every
        ''' asynchronous call shares one completion handler.
        ''' </summary>
        Private GetActiveListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Becomes true once UseDefaultCredentials is assigned through this class, or when the
        ''' constructor sees a non-local address. While it is false, the Url setter may turn default
        ''' credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Sets the built-in service address, then decides the credential flag from that address.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = "https://landavel.example:8888/landavel.asmx"
            ' With the built-in address the host is landavel.example, not localhost, so this branch is
            ' skipped and the flag below becomes true. After that, no change to Url ever touches
            ' UseDefaultCredentials.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' For a local address, sends the current Windows credentials but leaves the flag
                ' false, so a later move to a remote Url clears them again.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the address can reset credentials that were only
        ''' turned on because the old address was local.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Tests the old address (MyBase.Url) before assigning the new one. With the flag
                ' false, moving from localhost on port 8080 to a remote host turns
                ' UseDefaultCredentials off, while moving from localhost to localhost leaves it
                ' alone.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the flag stays false; going through the shadowed
                    ' property would mark the setting explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base so that every assignment, even of the current value, is recorded as
        ''' explicit and the Url setter no longer overrides it.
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
        ''' Raised only when GetActiveListAsync completes; the synchronous and Begin/End paths never
        ''' raise it.
        ''' </summary>
        Public Event GetActiveListCompleted As GetActiveListCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://landavel.example:8888/GetActiveList", RequestNamespace:="https://landavel.example:8888/", ResponseNamespace:="https://landavel.example:8888/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetActiveList() As Inmate()
            ' New Object(-1) {} is a zero-length argument array, since the operation takes no
            ' parameters. A SOAP fault from the server surfaces as a thrown SoapException.
            Dim results() As Object = Me.Invoke("GetActiveList", New Object(-1) {})
            ' Slot 0 is the operation's return value. A Nothing slot casts to Nothing, so callers
            ' must check before iterating.
            Return CType(results(0),Inmate())
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback runs when the request finishes,
        ''' and EndGetActiveList must be called with the returned IAsyncResult to collect the array
        ''' or the error.
        ''' </summary>
        Public Function BeginGetActiveList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetActiveList", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetActiveList(ByVal asyncResult As System.IAsyncResult) As Inmate()
            ' Blocks until the request completes if it has not already. Any transport or SOAP
            ' error from the call is thrown here, not in BeginGetActiveList.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Inmate())
        End Function
        
        Public Overloads Sub GetActiveListAsync()
            ' Passes Nothing as the state token, so this call cannot later be picked out by a
            ' specific state in CancelAsync.
            Me.GetActiveListAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies the call to CancelAsync and comes back in the event args. The base
        ''' class throws ArgumentException if the same state is already in use by another pending
        ''' call.
        ''' </summary>
        Public Overloads Sub GetActiveListAsync(ByVal userState As Object)
            If (Me.GetActiveListOperationCompleted Is Nothing) Then
                Me.GetActiveListOperationCompleted = AddressOf Me.OnGetActiveListOperationCompleted
            End If
            ' The base captures an AsyncOperation here and posts completion through it, so a call
            ' started on a UI thread has its event raised back on that thread.
            Me.InvokeAsync("GetActiveList", New Object(-1) {}, Me.GetActiveListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's InvokeCompletedEventArgs and repackages its Results, Error,
        ''' Cancelled and UserState into the typed args.
        ''' </summary>
        Private Sub OnGetActiveListOperationCompleted(ByVal arg As Object)
            ' GetActiveListCompletedEvent is the event's backing delegate. With no handlers
            ' attached, the outcome is dropped, including any error.
            If (Not (Me.GetActiveListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetActiveListCompleted(Me, New GetActiveListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base, which finds the pending call by the userState that was given to
        ''' GetActiveListAsync.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an address as local when its host is localhost in any letter case and its port is
        ''' 1024 or above. For example, localhost on port 8080 counts, while localhost on HTTP's
        ''' default port 80, or a numeric loopback address, does not.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Returns False for Nothing or String.Empty before parsing. Any other string goes to
            ' the Uri constructor below, which throws UriFormatException for a relative or
            ' malformed address.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Record type that the XML serializer fills from each element of the GetActiveList response.
    ''' It relies on the public parameterless constructor and the read/write properties, and its XML
    ''' type is placed in the service namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2102.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://landavel.example:8888/")>  _
    Public Class Inmate
        
        ''' <summary>
        ''' Every field is a String, including dob, so no date or number parsing happens on receipt.
        ''' An element missing from the response leaves its property Nothing.
        ''' </summary>
        Private idField As String
        
        Private booking_noField As String
        
        Private dobField As String
        
        Private sexField As String
        
        Private name_firstField As String
        
        Private name_middleField As String
        
        Private name_lastField As String
        
        Private cellField As String
        
        ''' <summary>
        ''' With no element-name attributes, property names double as the XML element names.
        ''' Renaming one would stop that value from being read from the response.
        ''' </summary>
        Public Property id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property booking_no() As String
            Get
                Return Me.booking_noField
            End Get
            Set
                Me.booking_noField = value
            End Set
        End Property
        
        Public Property dob() As String
            Get
                Return Me.dobField
            End Get
            Set
                Me.dobField = value
            End Set
        End Property
        
        Public Property sex() As String
            Get
                Return Me.sexField
            End Get
            Set
                Me.sexField = value
            End Set
        End Property
        
        Public Property name_first() As String
            Get
                Return Me.name_firstField
            End Get
            Set
                Me.name_firstField = value
            End Set
        End Property
        
        Public Property name_middle() As String
            Get
                Return Me.name_middleField
            End Get
            Set
                Me.name_middleField = value
            End Set
        End Property
        
        Public Property name_last() As String
            Get
                Return Me.name_lastField
            End Get
            Set
                Me.name_lastField = value
            End Set
        End Property
        
        Public Property cell() As String
            Get
                Return Me.cellField
            End Get
            Set
                Me.cellField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for GetActiveListCompleted, holding the results array that the base class
    ''' produced for the asynchronous call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2046.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetActiveListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Inmate()
            Get
                ' Throws if the call failed or was cancelled. Handlers that want to deal with
                ' those cases without an exception should check Error and Cancelled before reading
                ' Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Inmate())
            End Get
        End Property
    End Class
    
End Namespace
