' Client-side SOAP calls to a card and transaction service: one operation sends encrypted card
' authorization data, one stores encrypted swiped track data, and the rest fetch transaction lists
' filtered by last ID, date range, entity GUIDs, inmate ID, name or a combined search. Most
' operations come in several shapes: a blocking call carrying the SOAP action attribute, Begin/End
' methods for the IAsyncResult pattern, and event-based Async overloads whose completion runs a
' private handler that raises a Completed event. Each Invoke, BeginInvoke and InvokeAsync call
' names its operation by string, and the base protocol uses that string to find the attributed
' method of the same name for its XML layout. The name and the order of values in each object
' array must therefore stay in step with that method. The event-based path keeps one cached
' callback delegate per operation and reuses it across calls.
Imports System.CodeDom.Compiler
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System

Namespace CreditCardFunctions
Partial Public Class CCService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    ''' <summary>
    ''' Event-based start of the encrypted authorization call. It returns at once, and the outcome
    ''' arrives through AuthorizeCreditCardEncryptedCompleted on the synchronization context that
    ''' was current when this was called. userState comes back in the event arguments and is also
    ''' the key CancelAsync takes to cancel this particular call.
    ''' </summary>
    Public Overloads Sub AuthorizeCreditCardEncryptedAsync(ByVal Testmode As Boolean, ByVal TestmodeSpecified As Boolean, ByVal Password As String, ByVal DepositorGUID As String, ByVal RecipientGUID As String, ByVal Request As clCCAuthorizeRequest, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal userState As Object)
        ' The completion delegate is built on first use and then reused by every later call on
        ' this instance, so repeated calls don't create new callbacks.
        If (Me.AuthorizeCreditCardEncryptedOperationCompleted Is Nothing) Then
            Me.AuthorizeCreditCardEncryptedOperationCompleted = AddressOf Me.OnAuthorizeCreditCardEncryptedOperationCompleted
        End If
        ' The nine values are bound by position to the parameters of the method the base protocol
        ' finds under this name, so their order must track that list. The track and KSN arrays are
        ' passed as given.
        Me.InvokeAsync("AuthorizeCreditCardEncrypted", New Object() {Testmode, TestmodeSpecified, Password, DepositorGUID, RecipientGUID, Request, EncryptedTrack1, EncryptedTrack2, KSN}, Me.AuthorizeCreditCardEncryptedOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Runs when the asynchronous authorization finishes and receives the base protocol's
    ''' InvokeCompletedEventArgs boxed as Object. It repackages the results, error, cancellation
    ''' flag and userState into the operation's own event arguments.
    ''' </summary>
    Private Sub OnAuthorizeCreditCardEncryptedOperationCompleted(ByVal arg As Object)
        ' Visual Basic keeps an event's handlers in a hidden field named after the event with an
        ' Event suffix. That field is Nothing while no handler is attached, and then the outcome
        ' is dropped without building any event arguments.
        If (Not (Me.AuthorizeCreditCardEncryptedCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' A failed or cancelled call still raises the event, with Error or Cancelled set, so
            ' handlers must check those before reading any result.
            RaiseEvent AuthorizeCreditCardEncryptedCompleted(Me, New AuthorizeCreditCardEncryptedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Blocking call that stores encrypted swiped track data for a resident. In wrapped literal
    ''' style, parameter names become the element names on the wire, so renaming a parameter here
    ''' changes the request. The Begin and Async variants below find this method by name and reuse
    ''' its layout. Track1, Track2 and KSN go out as base64 text, and a Nothing array is sent as an
    ''' explicit nil element rather than left out. TypeSpecified is ignored by the serializer and
    ''' only decides whether Type is written at all.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/SaveSwipedCardEncrypted", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Sub SaveSwipedCardEncrypted(<System.Xml.Serialization.XmlElement(IsNullable:=True)> ByVal Password As String, ByVal ResidentGUID As String, ByVal Type As PaymentMethodPaymentMethodTypes, <System.Xml.Serialization.XmlIgnore()> ByVal TypeSpecified As Boolean, <System.Xml.Serialization.XmlElement(DataType:="base64Binary", IsNullable:=True)> ByVal Track1() As Byte, <System.Xml.Serialization.XmlElement(DataType:="base64Binary", IsNullable:=True)> ByVal Track2() As Byte, <System.Xml.Serialization.XmlElement(DataType:="base64Binary", IsNullable:=True)> ByVal KSN() As Byte, ByRef SaveSwipedCardEncryptedResult As Integer, <System.Xml.Serialization.XmlIgnore()> ByRef SaveSwipedCardEncryptedResultSpecified As Boolean)
        ' The inputs array holds only the seven request values. The two ByRef parameters are not
        ' in it; they are filled from the reply below.
        Dim results() As Object = Me.Invoke("SaveSwipedCardEncrypted", New Object() {Password, ResidentGUID, Type, TypeSpecified, Track1, Track2, KSN})
        ' results holds the reply's output values in declared order: index 0 is the integer result
        ' and index 1 is its Specified flag.
        SaveSwipedCardEncryptedResult = CType(results(0), Integer)
        ' A False flag means the reply carried no result element, so the integer above is only a
        ' default and not a real value.
        SaveSwipedCardEncryptedResultSpecified = CType(results(1), Boolean)
    End Sub

    ''' <summary>
    ''' Starts the same save without blocking and returns an IAsyncResult at once. callback runs
    ''' when the reply is in, and the call must later be closed with EndSaveSwipedCardEncrypted
    ''' using that same IAsyncResult.
    ''' </summary>
    Public Function BeginSaveSwipedCardEncrypted(ByVal Password As String, ByVal ResidentGUID As String, ByVal Type As PaymentMethodPaymentMethodTypes, ByVal TypeSpecified As Boolean, ByVal Track1() As Byte, ByVal Track2() As Byte, ByVal KSN() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SaveSwipedCardEncrypted", New Object() {Password, ResidentGUID, Type, TypeSpecified, Track1, Track2, KSN}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Finishes a call begun by BeginSaveSwipedCardEncrypted and blocks if the reply is not yet in.
    ''' A SOAP fault or transport error from the call surfaces here as an exception, not in Begin.
    ''' </summary>
    Public Sub EndSaveSwipedCardEncrypted(ByVal asyncResult As System.IAsyncResult, ByRef SaveSwipedCardEncryptedResult As Integer, ByRef SaveSwipedCardEncryptedResultSpecified As Boolean)
        ' EndInvoke yields the same results layout as the blocking Invoke, so the two assignments
        ' below mirror SaveSwipedCardEncrypted exactly.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        SaveSwipedCardEncryptedResult = CType(results(0), Integer)
        SaveSwipedCardEncryptedResultSpecified = CType(results(1), Boolean)
    End Sub

    ''' <summary>
    ''' Convenience overload that passes Nothing as userState, so its calls can't be told apart by
    ''' state in the Completed handler.
    ''' </summary>
    Public Overloads Sub SaveSwipedCardEncryptedAsync(ByVal Password As String, ByVal ResidentGUID As String, ByVal Type As PaymentMethodPaymentMethodTypes, ByVal TypeSpecified As Boolean, ByVal Track1() As Byte, ByVal Track2() As Byte, ByVal KSN() As Byte)
        Me.SaveSwipedCardEncryptedAsync(Password, ResidentGUID, Type, TypeSpecified, Track1, Track2, KSN, Nothing)
    End Sub

    ''' <summary>
    ''' Event-based save, reported through SaveSwipedCardEncryptedCompleted. Its event arguments are
    ''' built from the raw results array, which holds the integer result and its flag at indexes 0
    ''' and 1.
    ''' </summary>
    Public Overloads Sub SaveSwipedCardEncryptedAsync(ByVal Password As String, ByVal ResidentGUID As String, ByVal Type As PaymentMethodPaymentMethodTypes, ByVal TypeSpecified As Boolean, ByVal Track1() As Byte, ByVal Track2() As Byte, ByVal KSN() As Byte, ByVal userState As Object)
        ' Same one-time setup of the completion delegate as the other operations. The field
        ' belongs to the instance, so each proxy object has its own.
        If (Me.SaveSwipedCardEncryptedOperationCompleted Is Nothing) Then
            Me.SaveSwipedCardEncryptedOperationCompleted = AddressOf Me.OnSaveSwipedCardEncryptedOperationCompleted
        End If
        ' The argument order matches the blocking SaveSwipedCardEncrypted inputs. The ByRef
        ' outputs are not part of an asynchronous request.
        Me.InvokeAsync("SaveSwipedCardEncrypted", New Object() {Password, ResidentGUID, Type, TypeSpecified, Track1, Track2, KSN}, Me.SaveSwipedCardEncryptedOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Converts the base protocol's completion data into SaveSwipedCardEncryptedCompletedEventArgs,
    ''' and raises the event only when a handler is attached.
    ''' </summary>
    Private Sub OnSaveSwipedCardEncryptedOperationCompleted(ByVal arg As Object)
        If (Not (Me.SaveSwipedCardEncryptedCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveSwipedCardEncryptedCompleted(Me, New SaveSwipedCardEncryptedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Blocking fetch of card transactions keyed on a last transaction ID. With
    ''' LastTransIDSpecified False, the ID element is left out of the request. For example,
    ''' LastTransID 500 with the flag True sends 500, while the same 500 with the flag False sends
    ''' nothing for the ID.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetUpdatedTransactionInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetUpdatedTransactionInfo(ByVal LastTransID As Integer, <System.Xml.Serialization.XmlIgnore()> ByVal LastTransIDSpecified As Boolean) As <System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)> CCTransaction()
        ' The switch is passed by position next to the ID. The serializer reads it as a switch and
        ' does not send it as a value.
        Dim results() As Object = Me.Invoke("GetUpdatedTransactionInfo", New Object() {LastTransID, LastTransIDSpecified})
        ' The response array is declared nullable, so a nil reply comes back as Nothing. Callers
        ' need to handle Nothing as well as an empty array.
        Return CType(results(0), CCTransaction())
    End Function

    ''' <summary>
    ''' IAsyncResult form of the last-ID fetch. Pair it with EndGetUpdatedTransactionInfo on the
    ''' same IAsyncResult to get the array.
    ''' </summary>
    Public Function BeginGetUpdatedTransactionInfo(ByVal LastTransID As Integer, ByVal LastTransIDSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetUpdatedTransactionInfo", New Object() {LastTransID, LastTransIDSpecified}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Blocks until the reply is in, then casts the first result to a CCTransaction array. A fault
    ''' returned by the service is thrown from here.
    ''' </summary>
    Public Function EndGetUpdatedTransactionInfo(ByVal asyncResult As System.IAsyncResult) As CCTransaction()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), CCTransaction())
    End Function

    ''' <summary>
    ''' Shortcut with no userState that forwards to the overload below.
    ''' </summary>
    Public Overloads Sub GetUpdatedTransactionInfoAsync(ByVal LastTransID As Integer, ByVal LastTransIDSpecified As Boolean)
        Me.GetUpdatedTransactionInfoAsync(LastTransID, LastTransIDSpecified, Nothing)
    End Sub

    ''' <summary>
    ''' Event-based last-ID fetch. The array is delivered through
    ''' GetUpdatedTransactionInfoCompleted, and userState lets several outstanding calls be told
    ''' apart or cancelled one at a time.
    ''' </summary>
    Public Overloads Sub GetUpdatedTransactionInfoAsync(ByVal LastTransID As Integer, ByVal LastTransIDSpecified As Boolean, ByVal userState As Object)
        If (Me.GetUpdatedTransactionInfoOperationCompleted Is Nothing) Then
            Me.GetUpdatedTransactionInfoOperationCompleted = AddressOf Me.OnGetUpdatedTransactionInfoOperationCompleted
        End If
        ' Two values, in the same order as the blocking method's parameters.
        Me.InvokeAsync("GetUpdatedTransactionInfo", New Object() {LastTransID, LastTransIDSpecified}, Me.GetUpdatedTransactionInfoOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises GetUpdatedTransactionInfoCompleted with the results, error, cancellation and state
    ''' taken unchanged from the base protocol's arguments. Nothing is raised when no handler is
    ''' attached.
    ''' </summary>
    Private Sub OnGetUpdatedTransactionInfoOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetUpdatedTransactionInfoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetUpdatedTransactionInfoCompleted(Me, New GetUpdatedTransactionInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Blocking fetch of all ATM transactions, with Password as the only input. Password is a
    ''' nullable element, so Nothing is sent as nil rather than dropped. The reply is a
    ''' wsATMTransaction array that may come back as Nothing.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsAll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetTransactionsAll(<System.Xml.Serialization.XmlElement(IsNullable:=True)> ByVal Password As String) As <System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)> wsATMTransaction()
        ' A single-value inputs array, since the operation takes nothing but Password.
        Dim results() As Object = Me.Invoke("GetTransactionsAll", New Object() {Password})
        Return CType(results(0), wsATMTransaction())
    End Function

    ''' <summary>
    ''' Begin form of the full fetch. The returned IAsyncResult must reach EndGetTransactionsAll to
    ''' collect the array and any error.
    ''' </summary>
    Public Function BeginGetTransactionsAll(ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetTransactionsAll", New Object() {Password}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Uses the same cast as the blocking call, so both paths give the same Nothing-or-array
    ''' result.
    ''' </summary>
    Public Function EndGetTransactionsAll(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), wsATMTransaction())
    End Function

    ''' <summary>
    ''' Forwards with Nothing as userState.
    ''' </summary>
    Public Overloads Sub GetTransactionsAllAsync(ByVal Password As String)
        Me.GetTransactionsAllAsync(Password, Nothing)
    End Sub

    ''' <summary>
    ''' Event-based full fetch. The delegate field is shared by every call on this instance, while
    ''' userState tells the calls apart.
    ''' </summary>
    Public Overloads Sub GetTransactionsAllAsync(ByVal Password As String, ByVal userState As Object)
        If (Me.GetTransactionsAllOperationCompleted Is Nothing) Then
            Me.GetTransactionsAllOperationCompleted = AddressOf Me.OnGetTransactionsAllOperationCompleted
        End If
        ' The request starts here and the method returns before any reply. The outcome reaches
        ' OnGetTransactionsAllOperationCompleted.
        Me.InvokeAsync("GetTransactionsAll", New Object() {Password}, Me.GetTransactionsAllOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Completion handler for the full fetch. It does nothing when GetTransactionsAllCompleted has
    ''' no handler.
    ''' </summary>
    Private Sub OnGetTransactionsAllOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetTransactionsAllCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetTransactionsAllCompleted(Me, New GetTransactionsAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Blocking date-range fetch. Each date has its own Specified switch, so a range can be left
    ''' open at one end. For example, StartDateSpecified True with EndDateSpecified False writes the
    ''' start element and omits the end element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsAllByDate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetTransactionsAllByDate(<System.Xml.Serialization.XmlElement(IsNullable:=True)> ByVal Password As String, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnore()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnore()> ByVal EndDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)> wsATMTransaction()
        ' The order must match this method's parameter list: Password, then each date followed by
        ' its switch.
        Dim results() As Object = Me.Invoke("GetTransactionsAllByDate", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified})
        ' Same nullable array result as the other transaction fetches.
        Return CType(results(0), wsATMTransaction())
    End Function

    ''' <summary>
    ''' Begin form of the date-range fetch. callback and asyncState are handed to the base protocol
    ''' unchanged.
    ''' </summary>
    Public Function BeginGetTransactionsAllByDate(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetTransactionsAllByDate", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Completes the date-range fetch and throws any error the call met.
    ''' </summary>
    Public Function EndGetTransactionsAllByDate(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), wsATMTransaction())
    End Function

    ''' <summary>
    ''' Forwards with Nothing as userState.
    ''' </summary>
    Public Overloads Sub GetTransactionsAllByDateAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean)
        Me.GetTransactionsAllByDateAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Nothing)
    End Sub

    ''' <summary>
    ''' Event-based date-range fetch, reported through GetTransactionsAllByDateCompleted.
    ''' </summary>
    Public Overloads Sub GetTransactionsAllByDateAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal userState As Object)
        If (Me.GetTransactionsAllByDateOperationCompleted Is Nothing) Then
            Me.GetTransactionsAllByDateOperationCompleted = AddressOf Me.OnGetTransactionsAllByDateOperationCompleted
        End If
        ' Values go in the blocking method's order, with the cached delegate set just above as the
        ' callback.
        Me.InvokeAsync("GetTransactionsAllByDate", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, Me.GetTransactionsAllByDateOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Wraps the completion data in GetTransactionsAllByDateCompletedEventArgs when a handler is
    ''' attached.
    ''' </summary>
    Private Sub OnGetTransactionsAllByDateOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetTransactionsAllByDateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetTransactionsAllByDateCompleted(Me, New GetTransactionsAllByDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Blocking date-range fetch narrowed to a list of entity GUIDs. The list goes out as an array
    ''' whose items are elements named guid in a serialization-arrays namespace. A Nothing list is
    ''' sent as nil.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsAllByDateAndEntityGuidList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetTransactionsAllByDateAndEntityGuidList(<System.Xml.Serialization.XmlElement(IsNullable:=True)> ByVal Password As String, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnore()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnore()> ByVal EndDateSpecified As Boolean, <System.Xml.Serialization.XmlArrayItemAttribute("guid", IsNullable:=False, Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays"), System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)> ByVal guidList() As String) As <System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)> wsATMTransaction()
        ' guidList travels as the sixth value, after the date pairs. Its strings are sent as
        ' written, with no parsing on this side.
        Dim results() As Object = Me.Invoke("GetTransactionsAllByDateAndEntityGuidList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, guidList})
        Return CType(results(0), wsATMTransaction())
    End Function

    ''' <summary>
    ''' Begin form of the GUID-list fetch. It takes the same six values plus callback and
    ''' asyncState.
    ''' </summary>
    Public Function BeginGetTransactionsAllByDateAndEntityGuidList(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal guidList() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetTransactionsAllByDateAndEntityGuidList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, guidList}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Completes the GUID-list fetch, rethrowing any error, and returns the transaction array,
    ''' which may be Nothing.
    ''' </summary>
    Public Function EndGetTransactionsAllByDateAndEntityGuidList(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), wsATMTransaction())
    End Function

    ''' <summary>
    ''' Forwards with Nothing as userState.
    ''' </summary>
    Public Overloads Sub GetTransactionsAllByDateAndEntityGuidListAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal guidList() As String)
        Me.GetTransactionsAllByDateAndEntityGuidListAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, guidList, Nothing)
    End Sub

    ''' <summary>
    ''' Event-based GUID-list fetch, reported through
    ''' GetTransactionsAllByDateAndEntityGuidListCompleted.
    ''' </summary>
    Public Overloads Sub GetTransactionsAllByDateAndEntityGuidListAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal guidList() As String, ByVal userState As Object)
        If (Me.GetTransactionsAllByDateAndEntityGuidListOperationCompleted Is Nothing) Then
            Me.GetTransactionsAllByDateAndEntityGuidListOperationCompleted = AddressOf Me.OnGetTransactionsAllByDateAndEntityGuidListOperationCompleted
        End If
        ' The argument order matches the blocking method: Password, both date pairs, then the
        ' list.
        Me.InvokeAsync("GetTransactionsAllByDateAndEntityGuidList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, guidList}, Me.GetTransactionsAllByDateAndEntityGuidListOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises the GUID-list Completed event with the base protocol's results, error, cancellation
    ''' and state.
    ''' </summary>
    Private Sub OnGetTransactionsAllByDateAndEntityGuidListOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetTransactionsAllByDateAndEntityGuidListCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetTransactionsAllByDateAndEntityGuidListCompleted(Me, New GetTransactionsAllByDateAndEntityGuidListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Blocking combined search. Its spelling is shared by the SOAP action, the method name and
    ''' every operation string below, so all of them must change together. The arrays and strings
    ''' may be Nothing and then go out as nil. Each value-type input (the dates, the amount bounds
    ''' and the fraud-only switch) has its own Specified switch that decides whether it is written
    ''' at all.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransacionsGenericFind", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetTransacionsGenericFind(<System.Xml.Serialization.XmlElement(IsNullable:=True)> ByVal Password As String, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnore()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnore()> ByVal EndDateSpecified As Boolean, <System.Xml.Serialization.XmlArrayItemAttribute("guid", IsNullable:=False, Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays"), System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)> ByVal TransGUIDList() As String, <System.Xml.Serialization.XmlArrayItemAttribute("guid", IsNullable:=False, Namespace:="http://schemas.microsoft.com/2003/10/Serialization/Arrays"), System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)> ByVal EntityGUIDList() As String, <System.Xml.Serialization.XmlElement(IsNullable:=True)> ByVal InmateID As String, <System.Xml.Serialization.XmlElement(IsNullable:=True)> ByVal DepositorName As String, ByVal MinimumAmount As Long, <System.Xml.Serialization.XmlIgnore()> ByVal MinimumAmountSpecified As Boolean, ByVal MaximumAmount As Long, <System.Xml.Serialization.XmlIgnore()> ByVal MaximumAmountSpecified As Boolean, ByVal OnlyFraud As Boolean, <System.Xml.Serialization.XmlIgnore()> ByVal OnlyFraudSpecified As Boolean) As <System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)> wsATMTransaction()
        ' Fifteen values in parameter order. For example, MinimumAmount 100 with its switch True
        ' and MaximumAmount 0 with its switch False writes a minimum element of 100 and no maximum
        ' element. OnlyFraud False with OnlyFraudSpecified True still sends an explicit false.
        Dim results() As Object = Me.Invoke("GetTransacionsGenericFind", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, TransGUIDList, EntityGUIDList, InmateID, DepositorName, MinimumAmount, MinimumAmountSpecified, MaximumAmount, MaximumAmountSpecified, OnlyFraud, OnlyFraudSpecified})
        ' A nil reply comes back as Nothing, as with the other searches.
        Return CType(results(0), wsATMTransaction())
    End Function

    ''' <summary>
    ''' Begin form of the combined search. It takes the same fifteen values plus callback and
    ''' asyncState.
    ''' </summary>
    Public Function BeginGetTransacionsGenericFind(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal TransGUIDList() As String, ByVal EntityGUIDList() As String, ByVal InmateID As String, ByVal DepositorName As String, ByVal MinimumAmount As Long, ByVal MinimumAmountSpecified As Boolean, ByVal MaximumAmount As Long, ByVal MaximumAmountSpecified As Boolean, ByVal OnlyFraud As Boolean, ByVal OnlyFraudSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetTransacionsGenericFind", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, TransGUIDList, EntityGUIDList, InmateID, DepositorName, MinimumAmount, MinimumAmountSpecified, MaximumAmount, MaximumAmountSpecified, OnlyFraud, OnlyFraudSpecified}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Completes the combined search and returns its array, rethrowing any error.
    ''' </summary>
    Public Function EndGetTransacionsGenericFind(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), wsATMTransaction())
    End Function

    ''' <summary>
    ''' Forwards the fifteen filters with Nothing as userState.
    ''' </summary>
    Public Overloads Sub GetTransacionsGenericFindAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal TransGUIDList() As String, ByVal EntityGUIDList() As String, ByVal InmateID As String, ByVal DepositorName As String, ByVal MinimumAmount As Long, ByVal MinimumAmountSpecified As Boolean, ByVal MaximumAmount As Long, ByVal MaximumAmountSpecified As Boolean, ByVal OnlyFraud As Boolean, ByVal OnlyFraudSpecified As Boolean)
        Me.GetTransacionsGenericFindAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, TransGUIDList, EntityGUIDList, InmateID, DepositorName, MinimumAmount, MinimumAmountSpecified, MaximumAmount, MaximumAmountSpecified, OnlyFraud, OnlyFraudSpecified, Nothing)
    End Sub

    ''' <summary>
    ''' Event-based combined search, reported through GetTransacionsGenericFindCompleted.
    ''' </summary>
    Public Overloads Sub GetTransacionsGenericFindAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal TransGUIDList() As String, ByVal EntityGUIDList() As String, ByVal InmateID As String, ByVal DepositorName As String, ByVal MinimumAmount As Long, ByVal MinimumAmountSpecified As Boolean, ByVal MaximumAmount As Long, ByVal MaximumAmountSpecified As Boolean, ByVal OnlyFraud As Boolean, ByVal OnlyFraudSpecified As Boolean, ByVal userState As Object)
        If (Me.GetTransacionsGenericFindOperationCompleted Is Nothing) Then
            Me.GetTransacionsGenericFindOperationCompleted = AddressOf Me.OnGetTransacionsGenericFindOperationCompleted
        End If
        ' Values are bound by position to the blocking method's parameters, so this fifteen-value
        ' order must track that list.
        Me.InvokeAsync("GetTransacionsGenericFind", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, TransGUIDList, EntityGUIDList, InmateID, DepositorName, MinimumAmount, MinimumAmountSpecified, MaximumAmount, MaximumAmountSpecified, OnlyFraud, OnlyFraudSpecified}, Me.GetTransacionsGenericFindOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Completion handler for the combined search. No event is raised when no handler is attached.
    ''' </summary>
    Private Sub OnGetTransacionsGenericFindOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetTransacionsGenericFindCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetTransacionsGenericFindCompleted(Me, New GetTransacionsGenericFindCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Blocking date-range fetch narrowed to one InmateID string, which is sent as nil when
    ''' Nothing.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsAllByDateAndInmateID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetTransactionsAllByDateAndInmateID(<System.Xml.Serialization.XmlElement(IsNullable:=True)> ByVal Password As String, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnore()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnore()> ByVal EndDateSpecified As Boolean, <System.Xml.Serialization.XmlElement(IsNullable:=True)> ByVal InmateID As String) As <System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)> wsATMTransaction()
        ' Password, both date pairs, then InmateID, in the blocking method's order.
        Dim results() As Object = Me.Invoke("GetTransactionsAllByDateAndInmateID", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, InmateID})
        Return CType(results(0), wsATMTransaction())
    End Function

    ''' <summary>
    ''' Begin form of the InmateID fetch. Close it with EndGetTransactionsAllByDateAndInmateID.
    ''' </summary>
    Public Function BeginGetTransactionsAllByDateAndInmateID(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal InmateID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetTransactionsAllByDateAndInmateID", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, InmateID}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Ends the InmateID fetch and casts result 0 to the transaction array.
    ''' </summary>
    Public Function EndGetTransactionsAllByDateAndInmateID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), wsATMTransaction())
    End Function

    ''' <summary>
    ''' Forwards with Nothing as userState.
    ''' </summary>
    Public Overloads Sub GetTransactionsAllByDateAndInmateIDAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal InmateID As String)
        Me.GetTransactionsAllByDateAndInmateIDAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, InmateID, Nothing)
    End Sub

    ''' <summary>
    ''' Event-based InmateID fetch, reported through GetTransactionsAllByDateAndInmateIDCompleted.
    ''' </summary>
    Public Overloads Sub GetTransactionsAllByDateAndInmateIDAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal InmateID As String, ByVal userState As Object)
        If (Me.GetTransactionsAllByDateAndInmateIDOperationCompleted Is Nothing) Then
            Me.GetTransactionsAllByDateAndInmateIDOperationCompleted = AddressOf Me.OnGetTransactionsAllByDateAndInmateIDOperationCompleted
        End If
        ' The request starts here, and the outcome is posted to
        ' OnGetTransactionsAllByDateAndInmateIDOperationCompleted.
        Me.InvokeAsync("GetTransactionsAllByDateAndInmateID", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, InmateID}, Me.GetTransactionsAllByDateAndInmateIDOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Builds the InmateID Completed arguments only when a handler is attached.
    ''' </summary>
    Private Sub OnGetTransactionsAllByDateAndInmateIDOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetTransactionsAllByDateAndInmateIDCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetTransactionsAllByDateAndInmateIDCompleted(Me, New GetTransactionsAllByDateAndInmateIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Blocking date-range fetch narrowed by a Name string. In wrapped style the element on the
    ''' wire is also called Name, and a Nothing value is sent as nil.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsAllByDateAndName", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetTransactionsAllByDateAndName(<System.Xml.Serialization.XmlElement(IsNullable:=True)> ByVal Password As String, ByVal StartDate As Date, <System.Xml.Serialization.XmlIgnore()> ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, <System.Xml.Serialization.XmlIgnore()> ByVal EndDateSpecified As Boolean, <System.Xml.Serialization.XmlElement(IsNullable:=True)> ByVal Name As String) As <System.Xml.Serialization.XmlArrayItemAttribute(Namespace:="http://schemas.datacontract.org/2004/07/SecureService")> <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True)> wsATMTransaction()
        ' Six values ending with Name, in parameter order.
        Dim results() As Object = Me.Invoke("GetTransactionsAllByDateAndName", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Name})
        Return CType(results(0), wsATMTransaction())
    End Function

    ''' <summary>
    ''' Begin form of the name fetch. It takes the same six values plus callback and asyncState.
    ''' </summary>
    Public Function BeginGetTransactionsAllByDateAndName(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal Name As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetTransactionsAllByDateAndName", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Name}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Ends the name fetch, returning the array (which may be Nothing) or throwing the call's
    ''' error.
    ''' </summary>
    Public Function EndGetTransactionsAllByDateAndName(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), wsATMTransaction())
    End Function

    ''' <summary>
    ''' Shortcut without userState that forwards to a seven-argument overload taking userState.
    ''' </summary>
    Public Overloads Sub GetTransactionsAllByDateAndNameAsync(ByVal Password As String, ByVal StartDate As Date, ByVal StartDateSpecified As Boolean, ByVal EndDate As Date, ByVal EndDateSpecified As Boolean, ByVal Name As String)
        Me.GetTransactionsAllByDateAndNameAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Name, Nothing)
    End Sub

End Class
End Namespace
