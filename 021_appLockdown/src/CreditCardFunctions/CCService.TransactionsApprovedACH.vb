#Region " IMPORTS "

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

#End Region

Namespace CreditCardFunctions

    Partial Public Class CCService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

#Region " Deprecated web service functions - use version with password - 02/05/2021 "

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return all transactions that have occurred since the last one
        '''     pulled down by the SOP
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Overloads Sub GetTransactionsNewerThanIDAsync(Password As String, ID As Integer, IDSpecified As Boolean)
            ' With Nothing as userState, the Completed handler cannot tell this call from others,
            ' and CancelAsync cannot pick it out.
            Me.GetTransactionsNewerThanIDAsync(Password, ID, IDSpecified, Nothing)
        End Sub


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return all transactions that have occurred since the last one
        '''     pulled down by the SOP
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Overloads Sub GetTransactionsNewerThanIDAsync(Password As String, ID As Integer, IDSpecified As Boolean, userState As Object)
            ' The delegate is created on first use and kept, so every later call on this instance
            ' shares one completion callback.
            If (Me.GetTransactionsNewerThanIDOperationCompleted Is Nothing) Then
                Me.GetTransactionsNewerThanIDOperationCompleted = AddressOf Me.OnGetTransactionsNewerThanIDOperationCompleted
            End If
            ' The method name string must equal the name of a method on this class that carries
            ' SoapDocumentMethodAttribute, because the SOAP action and namespaces come from that
            ' attribute. The object array must list the values in that method's parameter order.
            ' Two calls outstanding at once need different userState objects.
            Me.InvokeAsync("GetTransactionsNewerThanID", New Object() {Password, ID, IDSpecified}, Me.GetTransactionsNewerThanIDOperationCompleted, userState)
        End Sub


        Private Sub OnGetTransactionsNewerThanIDOperationCompleted(arg As Object)
            ' This is the hidden backing field of the VB event, and it is Nothing while no handler
            ' is attached. In that case the reply is dropped silently, including any Error, so
            ' subscribe before starting the call.
            If (Not (Me.GetTransactionsNewerThanIDCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands back an InvokeCompletedEventArgs here. The handler runs
                ' on the SynchronizationContext captured when the call started, which is the UI
                ' thread in Windows Forms when started from there.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. Results
                ' hold nothing usable when Error is set or Cancelled is True, so handlers must
                ' check those first.
                RaiseEvent GetTransactionsNewerThanIDCompleted(Me, New GetTransactionsNewerThanIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return all approved transactions
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsApprovedAllCustomers", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetTransactionsApprovedAllCustomers(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> Password As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' This blocks until the reply arrives, which freezes a Windows Forms window if called
            ' on the UI thread. A SOAP fault is thrown as SoapException and a transport failure as
            ' WebException. A Nothing password goes out as a nil element rather than being
            ' omitted.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedAllCustomers", New Object() {Password})
            ' The first result is the return value. It is Nothing when the service answers with a
            ' nil array, so check for that before looping.
            Return CType(results(0), wsATMTransaction())
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return all approved transactions
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Function BeginGetTransactionsApprovedAllCustomers(Password As String, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            ' This returns at once without waiting for the reply. The callback runs on a
            ' thread-pool thread, not the UI thread, so it must marshal before touching controls.
            ' This differs from the Async and Completed pattern.
            Return Me.BeginInvoke("GetTransactionsApprovedAllCustomers", New Object() {Password}, callback, asyncState)
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return all approved transactions
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Function EndGetTransactionsApprovedAllCustomers(asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' This must receive the IAsyncResult from the matching Begin call on this instance. It
            ' blocks until the reply is in and throws any SOAP or transport error here rather than
            ' in Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The result is Nothing if the service sent a nil array. The items map to
            ' wsATMTransaction only while their namespace matches the SecureService data contract
            ' namespace in the attribute.
            Return CType(results(0), wsATMTransaction())
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return all approved transactions
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Overloads Sub GetTransactionsApprovedAllCustomersAsync(Password As String)
            ' This passes Nothing as userState. Use the other overload when several calls may be
            ' outstanding or one must be cancelled.
            Me.GetTransactionsApprovedAllCustomersAsync(Password, Nothing)
        End Sub


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return all approved transactions
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Overloads Sub GetTransactionsApprovedAllCustomersAsync(Password As String, userState As Object)
            ' The delegate is built once per instance and reused by every later call.
            If (Me.GetTransactionsApprovedAllCustomersOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedAllCustomersOperationCompleted = AddressOf Me.OnGetTransactionsApprovedAllCustomersOperationCompleted
            End If
            ' The name must match the synchronous method above so the SOAP action and namespaces
            ' are taken from its attribute.
            Me.InvokeAsync("GetTransactionsApprovedAllCustomers", New Object() {Password}, Me.GetTransactionsApprovedAllCustomersOperationCompleted, userState)
        End Sub


        Private Sub OnGetTransactionsApprovedAllCustomersOperationCompleted(arg As Object)
            ' When no handler is attached, the result and any error are discarded.
            If (Not (Me.GetTransactionsApprovedAllCustomersCompletedEvent) Is Nothing) Then
                ' The handler runs on the context that started the call, which is the UI thread in
                ' Windows Forms.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must check Error and Cancelled before reading the transactions.
                RaiseEvent GetTransactionsApprovedAllCustomersCompleted(Me, New GetTransactionsApprovedAllCustomersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return transactions that occurred between the passed in dates
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsApprovedAllCustomersBetweenDates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetTransactionsApprovedAllCustomersBetweenDates(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> Password As String, StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> StartDateSpecified As Boolean, EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> EndDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' When StartDateSpecified or EndDateSpecified is False, the matching date element is
            ' left out of the request and the Date passed beside it is not sent. Pass True for
            ' every date the service should see. Values go in the same order as the parameters.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedAllCustomersBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified})
            ' The result is Nothing when the service sends a nil array.
            Return CType(results(0), wsATMTransaction())
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return transactions that occurred between the passed in dates
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Function BeginGetTransactionsApprovedAllCustomersBetweenDates(Password As String, StartDate As Date, StartDateSpecified As Boolean, EndDate As Date, EndDateSpecified As Boolean, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            ' The Specified flags decide whether each date is sent at all. The callback arrives on
            ' a thread-pool thread.
            Return Me.BeginInvoke("GetTransactionsApprovedAllCustomersBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, callback, asyncState)
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return transactions that occurred between the passed in dates
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Function EndGetTransactionsApprovedAllCustomersBetweenDates(asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Pass the IAsyncResult from BeginGetTransactionsApprovedAllCustomersBetweenDates.
            ' Errors from the call are thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), wsATMTransaction())
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return transactions that occurred between the passed in dates
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Overloads Sub GetTransactionsApprovedAllCustomersBetweenDatesAsync(Password As String, StartDate As Date, StartDateSpecified As Boolean, EndDate As Date, EndDateSpecified As Boolean)
            ' This passes Nothing as userState, so the call cannot be told apart or cancelled on
            ' its own.
            Me.GetTransactionsApprovedAllCustomersBetweenDatesAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Nothing)
        End Sub


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return transactions that occurred between the passed in dates
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Overloads Sub GetTransactionsApprovedAllCustomersBetweenDatesAsync(Password As String, StartDate As Date, StartDateSpecified As Boolean, EndDate As Date, EndDateSpecified As Boolean, userState As Object)
            ' The delegate is built once per instance and shared by later calls.
            If (Me.GetTransactionsApprovedAllCustomersBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedAllCustomersBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsApprovedAllCustomersBetweenDatesOperationCompleted
            End If
            ' A date whose Specified flag is False is left out of the request. A userState still
            ' in use by another pending call is rejected.
            Me.InvokeAsync("GetTransactionsApprovedAllCustomersBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, Me.GetTransactionsApprovedAllCustomersBetweenDatesOperationCompleted, userState)
        End Sub


        Private Sub OnGetTransactionsApprovedAllCustomersBetweenDatesOperationCompleted(arg As Object)
            ' With no handler attached, the reply and any error are dropped.
            If (Not (Me.GetTransactionsApprovedAllCustomersBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Check Error and Cancelled before using the result.
                RaiseEvent GetTransactionsApprovedAllCustomersBetweenDatesCompleted(Me, New GetTransactionsApprovedAllCustomersBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Calls the web service to return transactions that occurred between the passed in dates
        ''' and optionally filters for the passed in states
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        ''' <param name="Password">Password of the Web Service</param>
        ''' <param name="StartDate">Start Date</param>
        ''' <param name="EndDate">End Date</param>
        ''' <param name="StateList">String array of states to filter transactions</param>
        ''' -----------------------------------------------------------------------------
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsApprovedAllCustomersBetweenDatesByStateList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetTransactionsApprovedAllCustomersBetweenDatesByStateList(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> Password As String, StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> StartDateSpecified As Boolean, EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> EndDateSpecified As Boolean, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")> StateList As String()) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' StateList is Nothing is sent as a nil element because of IsNullable, while an empty
            ' array is sent as an empty list, so the service receives two different requests. The
            ' items are written in the serialization arrays namespace that WCF uses for string
            ' arrays.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedAllCustomersBetweenDatesByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList})
            ' The result is Nothing when the service returns a nil array.
            Return CType(results(0), wsATMTransaction())
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Calls the web service to return transactions that occurred between the passed in dates
        ''' and optionally filters for the passed in states
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        ''' <param name="Password">Password of the Web Service</param>
        ''' <param name="StartDate">Start Date</param>
        ''' <param name="EndDate">End Date</param>
        ''' <param name="StateList">String array of states to filter transactions</param>
        ''' -----------------------------------------------------------------------------
        Public Function BeginGetTransactionsApprovedAllCustomersBetweenDatesByStateList(Password As String, StartDate As Date, StartDateSpecified As Boolean, EndDate As Date, EndDateSpecified As Boolean, StateList As String(), callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            ' The values follow the parameter order of the synchronous method. A Nothing StateList
            ' goes out as nil, and an empty one as an empty list.
            Return Me.BeginInvoke("GetTransactionsApprovedAllCustomersBetweenDatesByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList}, callback, asyncState)
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return transactions that occurred between the passed in dates
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Function EndGetTransactionsApprovedAllCustomersBetweenDatesByStateList(asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Pass the IAsyncResult from the matching Begin call. Any fault is thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), wsATMTransaction())
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Calls the web service to return transactions that occurred between the passed in dates
        ''' and optionally filters for the passed in states
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        ''' <param name="Password">Password of the Web Service</param>
        ''' <param name="StartDate">Start Date</param>
        ''' <param name="EndDate">End Date</param>
        ''' <param name="StateList">String array of states to filter transactions</param>
        ''' -----------------------------------------------------------------------------
        Public Overloads Sub GetTransactionsApprovedAllCustomersBetweenDatesByStateListAsync(Password As String, StartDate As Date, StartDateSpecified As Boolean, EndDate As Date, EndDateSpecified As Boolean, StateList As String())
            ' This passes Nothing as userState, so the call cannot be cancelled on its own.
            Me.GetTransactionsApprovedAllCustomersBetweenDatesByStateListAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList, Nothing)
        End Sub


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Calls the web service to return transactions that occurred between the passed in dates
        ''' and optionally filters for the passed in states
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        ''' <param name="Password">Password of the Web Service</param>
        ''' <param name="StartDate">Start Date</param>
        ''' <param name="EndDate">End Date</param>
        ''' <param name="StateList">String array of states to filter transactions</param>
        ''' -----------------------------------------------------------------------------
        Public Overloads Sub GetTransactionsApprovedAllCustomersBetweenDatesByStateListAsync(Password As String, StartDate As Date, StartDateSpecified As Boolean, EndDate As Date, EndDateSpecified As Boolean, StateList As String(), userState As Object)
            ' The delegate is created on first use and reused afterwards.
            If (Me.GetTransactionsApprovedAllCustomersBetweenDatesByStateListOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedAllCustomersBetweenDatesByStateListOperationCompleted = AddressOf Me.OnGetTransactionsApprovedAllCustomersBetweenDatesByStateListOperationCompleted
            End If
            ' Two pending calls need distinct userState objects. Undated values follow the
            ' Specified flags.
            Me.InvokeAsync("GetTransactionsApprovedAllCustomersBetweenDatesByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList}, Me.GetTransactionsApprovedAllCustomersBetweenDatesByStateListOperationCompleted, userState)
        End Sub


        Private Sub OnGetTransactionsApprovedAllCustomersBetweenDatesByStateListOperationCompleted(arg As Object)
            ' The reply, including any error, is dropped if nobody subscribed.
            If (Not (Me.GetTransactionsApprovedAllCustomersBetweenDatesByStateListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must check Error and Cancelled first.
                RaiseEvent GetTransactionsApprovedAllCustomersBetweenDatesByStateListCompleted(Me, New GetTransactionsApprovedAllCustomersBetweenDatesByStateListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return approved transactions
        '''   that are argent ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsApprovedArgentACHCustomers", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetTransactionsApprovedArgentACHCustomers(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> Password As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' This blocks until the reply arrives and throws SoapException or WebException on
            ' failure.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedArgentACHCustomers", New Object() {Password})
            ' The result is Nothing if the service sends a nil array.
            Return CType(results(0), wsATMTransaction())
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return approved transactions
        '''   that are argent ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Function BeginGetTransactionsApprovedArgentACHCustomers(Password As String, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            ' The callback runs on a thread-pool thread, not the UI thread.
            Return Me.BeginInvoke("GetTransactionsApprovedArgentACHCustomers", New Object() {Password}, callback, asyncState)
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return approved transactions
        '''   that are argent ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Function EndGetTransactionsApprovedArgentACHCustomers(asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Use the IAsyncResult from the matching Begin call. Errors surface here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), wsATMTransaction())
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return approved transactions
        '''   that are argent ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Overloads Sub GetTransactionsApprovedArgentACHCustomersAsync(Password As String)
            ' This passes Nothing as userState.
            Me.GetTransactionsApprovedArgentACHCustomersAsync(Password, Nothing)
        End Sub


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return approved transactions
        '''   that are argent ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Overloads Sub GetTransactionsApprovedArgentACHCustomersAsync(Password As String, userState As Object)
            ' The delegate is built once per instance.
            If (Me.GetTransactionsApprovedArgentACHCustomersOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedArgentACHCustomersOperationCompleted = AddressOf Me.OnGetTransactionsApprovedArgentACHCustomersOperationCompleted
            End If
            ' The name must match the synchronous method so its SOAP attribute is used.
            Me.InvokeAsync("GetTransactionsApprovedArgentACHCustomers", New Object() {Password}, Me.GetTransactionsApprovedArgentACHCustomersOperationCompleted, userState)
        End Sub


        Private Sub OnGetTransactionsApprovedArgentACHCustomersOperationCompleted(arg As Object)
            ' Nothing is raised, and any error is lost, when no handler is attached.
            If (Not (Me.GetTransactionsApprovedArgentACHCustomersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Check Error and Cancelled before reading the transactions.
                RaiseEvent GetTransactionsApprovedArgentACHCustomersCompleted(Me, New GetTransactionsApprovedArgentACHCustomersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Gets the transactions that occurred between the passed in dates
        ''' and optionally filters for the passed in states for all argent ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        ''' <param name="Password">Password of the Web Service</param>
        ''' <param name="StartDate">Start Date</param>
        ''' <param name="EndDate">End Date</param>
        ''' <param name="StateList">String array of states to filter transactions</param>
        ''' -----------------------------------------------------------------------------
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsApprovedArgentACHCustomersBetweenDatesByStateList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetTransactionsApprovedArgentACHCustomersBetweenDatesByStateList(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> Password As String, StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> StartDateSpecified As Boolean, EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> EndDateSpecified As Boolean, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")> StateList As String()) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' The Specified flags control whether each date is sent. A Nothing StateList is sent
            ' as nil, which differs from an empty list.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedArgentACHCustomersBetweenDatesByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList})
            ' The result is Nothing when the service returns nil.
            Return CType(results(0), wsATMTransaction())
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Gets the transactions that occurred between the passed in dates
        ''' and optionally filters for the passed in states for all argent ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        ''' <param name="Password">Password of the Web Service</param>
        ''' <param name="StartDate">Start Date</param>
        ''' <param name="EndDate">End Date</param>
        ''' <param name="StateList">String array of states to filter transactions</param>
        ''' -----------------------------------------------------------------------------
        Public Function BeginGetTransactionsApprovedArgentACHCustomersBetweenDatesByStateList(Password As String, StartDate As Date, StartDateSpecified As Boolean, EndDate As Date, EndDateSpecified As Boolean, StateList As String(), callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            ' The callback runs on a thread-pool thread. The values follow the synchronous
            ' method's parameter order.
            Return Me.BeginInvoke("GetTransactionsApprovedArgentACHCustomersBetweenDatesByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList}, callback, asyncState)
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Gets the transactions that occurred between the passed in dates
        ''' and optionally filters for the passed in states for all argent ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Function EndGetTransactionsApprovedArgentACHCustomersBetweenDatesByStateList(asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Pass the IAsyncResult from the matching Begin call. Faults are thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), wsATMTransaction())
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Gets the transactions that occurred between the passed in dates
        ''' and optionally filters for the passed in states for all argent ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        ''' <param name="Password">Password of the Web Service</param>
        ''' <param name="StartDate">Start Date</param>
        ''' <param name="EndDate">End Date</param>
        ''' <param name="StateList">String array of states to filter transactions</param>
        ''' -----------------------------------------------------------------------------
        Public Overloads Sub GetTransactionsApprovedArgentACHCustomersBetweenDatesByStateListAsync(Password As String, StartDate As Date, StartDateSpecified As Boolean, EndDate As Date, EndDateSpecified As Boolean, StateList As String())
            ' This passes Nothing as userState, so the call cannot be cancelled by itself.
            Me.GetTransactionsApprovedArgentACHCustomersBetweenDatesByStateListAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList, Nothing)
        End Sub


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Gets the transactions that occurred between the passed in dates
        ''' and optionally filters for the passed in states for all argent ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        ''' <param name="Password">Password of the Web Service</param>
        ''' <param name="StartDate">Start Date</param>
        ''' <param name="EndDate">End Date</param>
        ''' <param name="StateList">String array of states to filter transactions</param>
        ''' -----------------------------------------------------------------------------
        Public Overloads Sub GetTransactionsApprovedArgentACHCustomersBetweenDatesByStateListAsync(Password As String, StartDate As Date, StartDateSpecified As Boolean, EndDate As Date, EndDateSpecified As Boolean, StateList As String(), userState As Object)
            ' The delegate is created once and kept for this instance.
            If (Me.GetTransactionsApprovedArgentACHCustomersBetweenDatesByStateListOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedArgentACHCustomersBetweenDatesByStateListOperationCompleted = AddressOf Me.OnGetTransactionsApprovedArgentACHCustomersBetweenDatesByStateListOperationCompleted
            End If
            ' Pending calls need distinct userState objects.
            Me.InvokeAsync("GetTransactionsApprovedArgentACHCustomersBetweenDatesByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList}, Me.GetTransactionsApprovedArgentACHCustomersBetweenDatesByStateListOperationCompleted, userState)
        End Sub


        Private Sub OnGetTransactionsApprovedArgentACHCustomersBetweenDatesByStateListOperationCompleted(arg As Object)
            ' The reply and any error are dropped if no handler is attached.
            If (Not (Me.GetTransactionsApprovedArgentACHCustomersBetweenDatesByStateListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must check Error and Cancelled first.
                RaiseEvent GetTransactionsApprovedArgentACHCustomersBetweenDatesByStateListCompleted(Me, New GetTransactionsApprovedArgentACHCustomersBetweenDatesByStateListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub


#End Region '" Deprecated web service functions - use version with password - 20210205 "

#Region " Approved Argent ACH Customers Functions "

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return approved transactions
        '''   that are argent ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsApprovedArgentACHCustomersBetweenDates", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetTransactionsApprovedArgentACHCustomersBetweenDates(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> Password As String, StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> StartDateSpecified As Boolean, EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> EndDateSpecified As Boolean) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' This blocks until the reply arrives. A date with its Specified flag False is left
            ' out of the request.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedArgentACHCustomersBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified})
            ' The result is Nothing when the service sends a nil array.
            Return CType(results(0), wsATMTransaction())
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return approved transactions
        '''   that are argent ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Function BeginGetTransactionsApprovedArgentACHCustomersBetweenDates(Password As String, StartDate As Date, StartDateSpecified As Boolean, EndDate As Date, EndDateSpecified As Boolean, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            ' The callback runs on a thread-pool thread. The Specified flags decide which dates
            ' are sent.
            Return Me.BeginInvoke("GetTransactionsApprovedArgentACHCustomersBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, callback, asyncState)
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return approved transactions
        '''   that are argent ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Function EndGetTransactionsApprovedArgentACHCustomersBetweenDates(asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Use the IAsyncResult from the matching Begin call. Errors are thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), wsATMTransaction())
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return approved transactions
        '''   that are argent ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Overloads Sub GetTransactionsApprovedArgentACHCustomersBetweenDatesAsync(Password As String, StartDate As Date, StartDateSpecified As Boolean, EndDate As Date, EndDateSpecified As Boolean)
            ' This passes Nothing as userState.
            Me.GetTransactionsApprovedArgentACHCustomersBetweenDatesAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, Nothing)
        End Sub


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return approved transactions
        '''   that are argent ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Overloads Sub GetTransactionsApprovedArgentACHCustomersBetweenDatesAsync(Password As String, StartDate As Date, StartDateSpecified As Boolean, EndDate As Date, EndDateSpecified As Boolean, userState As Object)
            ' The delegate is built on first use and reused.
            If (Me.GetTransactionsApprovedArgentACHCustomersBetweenDatesOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedArgentACHCustomersBetweenDatesOperationCompleted = AddressOf Me.OnGetTransactionsApprovedArgentACHCustomersBetweenDatesOperationCompleted
            End If
            ' The name must match the synchronous method above. Pending calls need distinct
            ' userState objects.
            Me.InvokeAsync("GetTransactionsApprovedArgentACHCustomersBetweenDates", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified}, Me.GetTransactionsApprovedArgentACHCustomersBetweenDatesOperationCompleted, userState)
        End Sub


        Private Sub OnGetTransactionsApprovedArgentACHCustomersBetweenDatesOperationCompleted(arg As Object)
            ' With no handler attached, the reply and any error are lost.
            If (Not (Me.GetTransactionsApprovedArgentACHCustomersBetweenDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Check Error and Cancelled before using the result.
                RaiseEvent GetTransactionsApprovedArgentACHCustomersBetweenDatesCompleted(Me, New GetTransactionsApprovedArgentACHCustomersBetweenDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub


#End Region '" Approved Argent ACH Customers Functions "

#Region " Approved ACH Customers Functions "

        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Calls the web service to return approved transactions
        ''' that are ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsApprovedACHCustomers", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetTransactionsApprovedACHCustomers(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> Password As String) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' This blocks the caller and throws SoapException or WebException on failure. A
            ' Nothing password is sent as nil.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedACHCustomers", New Object() {Password})
            ' The result is Nothing if the service returns a nil array.
            Return CType(results(0), wsATMTransaction())
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return approved transactions
        '''   that are ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Function BeginGetTransactionsApprovedACHCustomers(Password As String, callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            ' The callback arrives on a thread-pool thread.
            Return Me.BeginInvoke("GetTransactionsApprovedACHCustomers", New Object() {Password}, callback, asyncState)
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return approved transactions
        '''   that are ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Function EndGetTransactionsApprovedACHCustomers(asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Pass the IAsyncResult from BeginGetTransactionsApprovedACHCustomers. Faults surface
            ' here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), wsATMTransaction())
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return approved transactions
        '''   that are ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Overloads Sub GetTransactionsApprovedACHCustomersAsync(Password As String)
            ' This passes Nothing as userState, so the call cannot be cancelled on its own.
            Me.GetTransactionsApprovedACHCustomersAsync(Password, Nothing)
        End Sub


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        '''   Calls the web service to return approved transactions
        '''   that are ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Overloads Sub GetTransactionsApprovedACHCustomersAsync(Password As String, userState As Object)
            ' The delegate is created once per instance.
            If (Me.GetTransactionsApprovedACHCustomersOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedACHCustomersOperationCompleted = AddressOf Me.OnGetTransactionsApprovedACHCustomersOperationCompleted
            End If
            ' Two outstanding calls need different userState objects.
            Me.InvokeAsync("GetTransactionsApprovedACHCustomers", New Object() {Password}, Me.GetTransactionsApprovedACHCustomersOperationCompleted, userState)
        End Sub


        Private Sub OnGetTransactionsApprovedACHCustomersOperationCompleted(arg As Object)
            ' The reply and any error are dropped when no handler is attached.
            If (Not (Me.GetTransactionsApprovedACHCustomersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must check Error and Cancelled first.
                RaiseEvent GetTransactionsApprovedACHCustomersCompleted(Me, New GetTransactionsApprovedACHCustomersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Gets the transactions that occurred between the passed in dates
        ''' and optionally filters for the passed in states for all ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        ''' <param name="Password">Password of the Web Service</param>
        ''' <param name="StartDate">Start Date</param>
        ''' <param name="EndDate">End Date</param>
        ''' <param name="StateList">String array of states to filter transactions</param>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ICCService/GetTransactionsApprovedACHCustomersBetweenDatesByStateList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetTransactionsApprovedACHCustomersBetweenDatesByStateList(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> Password As String, StartDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> StartDateSpecified As Boolean, EndDate As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> EndDateSpecified As Boolean, <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")> StateList As String()) As <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=True), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/SecureService")> wsATMTransaction()
            ' A Nothing StateList is sent as nil and an empty one as an empty list. Dates are sent
            ' only when their Specified flag is True.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedACHCustomersBetweenDatesByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList})
            ' The result is Nothing when the service sends a nil array.
            Return CType(results(0), wsATMTransaction())
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Gets the transactions that occurred between the passed in dates
        ''' and optionally filters for the passed in states for all ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        ''' <param name="Password">Password of the Web Service</param>
        ''' <param name="StartDate">Start Date</param>
        ''' <param name="EndDate">End Date</param>
        ''' <param name="StateList">String array of states to filter transactions</param>
        Public Function BeginGetTransactionsApprovedACHCustomersBetweenDatesByStateList(Password As String, StartDate As Date, StartDateSpecified As Boolean, EndDate As Date, EndDateSpecified As Boolean, StateList As String(), callback As System.AsyncCallback, asyncState As Object) As System.IAsyncResult
            ' The values follow the synchronous method's parameter order. The callback runs on a
            ' thread-pool thread.
            Return Me.BeginInvoke("GetTransactionsApprovedACHCustomersBetweenDatesByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList}, callback, asyncState)
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Gets the transactions that occurred between the passed in dates
        ''' and optionally filters for the passed in states for all ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Public Function EndGetTransactionsApprovedACHCustomersBetweenDatesByStateList(asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Use the IAsyncResult from the matching Begin call. Errors are thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), wsATMTransaction())
        End Function


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Gets the transactions that occurred between the passed in dates
        ''' and optionally filters for the passed in states for all ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        ''' <param name="Password">Password of the Web Service</param>
        ''' <param name="StartDate">Start Date</param>
        ''' <param name="EndDate">End Date</param>
        ''' <param name="StateList">String array of states to filter transactions</param>
        Public Overloads Sub GetTransactionsApprovedACHCustomersBetweenDatesByStateListAsync(Password As String, StartDate As Date, StartDateSpecified As Boolean, EndDate As Date, EndDateSpecified As Boolean, StateList As String())
            ' This passes Nothing as userState.
            Me.GetTransactionsApprovedACHCustomersBetweenDatesByStateListAsync(Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList, Nothing)
        End Sub


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Gets the transactions that occurred between the passed in dates
        ''' and optionally filters for the passed in states for all ach customers
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        ''' <param name="Password">Password of the Web Service</param>
        ''' <param name="StartDate">Start Date</param>
        ''' <param name="EndDate">End Date</param>
        ''' <param name="StateList">String array of states to filter transactions</param>
        Public Overloads Sub GetTransactionsApprovedACHCustomersBetweenDatesByStateListAsync(Password As String, StartDate As Date, StartDateSpecified As Boolean, EndDate As Date, EndDateSpecified As Boolean, StateList As String(), userState As Object)
            ' The delegate is built on first use and shared by later calls.
            If (Me.GetTransactionsApprovedACHCustomersBetweenDatesByStateListOperationCompleted Is Nothing) Then
                Me.GetTransactionsApprovedACHCustomersBetweenDatesByStateListOperationCompleted = AddressOf Me.OnGetTransactionsApprovedACHCustomersBetweenDatesByStateListOperationCompleted
            End If
            ' The name must match the synchronous method so its SOAP attribute applies. Pending
            ' calls need distinct userState objects.
            Me.InvokeAsync("GetTransactionsApprovedACHCustomersBetweenDatesByStateList", New Object() {Password, StartDate, StartDateSpecified, EndDate, EndDateSpecified, StateList}, Me.GetTransactionsApprovedACHCustomersBetweenDatesByStateListOperationCompleted, userState)
        End Sub


#End Region '" Approved ACH Customers Functions "

    End Class

End Namespace
