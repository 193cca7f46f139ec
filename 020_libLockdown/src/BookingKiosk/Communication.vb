' Provides a typed SOAP client for a service on the local machine: each public method sends one
' document-literal request named after itself and converts the first element of the reply to its
' declared return type. The constructor fixes the endpoint URL once, so every call through an
' instance goes to the same port. Card operations report their outcome in a SmartCardError whose
' ErrorCode holds an enum value. Some operations also have Begin/End pairs, and each Begin call
' must be matched by an End call with the same IAsyncResult to get the result or the fault.
Namespace BookingKiosk
    ''' <summary>
    ''' SOAP client for the kiosk service's ICommunication contract. Each synchronous method blocks
    ''' on an HTTP request. Transport and service faults surface as exceptions from Invoke, not as
    ''' return values.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Web.Services.WebServiceBindingAttribute(Name:="BasicHttpBinding_ICommunication", [Namespace]:="http://tempuri.org/")>
    Public Class Communication
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

#Region " Boilerplate Code "

        ''' <summary>
        ''' The port is read once, at construction, so a changed option only affects clients created
        ''' afterwards.
        ''' </summary>
        Public Sub New()
            ' The port comes from the user options, and the host is always localhost.
            MyClass.New(Globals.GlobalSettings.UserOptions.KioskPort())
        End Sub

        ''' <summary>
        ''' The URL is fixed here and is not rebuilt later, so a different port needs a new instance
        ''' or a direct change to Url.
        ''' </summary>
        Public Sub New(Port As String)
            MyBase.New()
            ' The string is built before the check, so for a missing port it is computed but not
            ' used.
            Dim urlSetting As String = "http://localhost:" & Port & "/BookingKiosk"
            If Not String.IsNullOrEmpty(Port) Then
                Me.Url = urlSetting
            Else
                ' Fallback endpoint: the same host and path as above, on port 8080.
                Me.Url = "http://localhost:8080/BookingKiosk"
            End If
        End Sub

#End Region

#Region " Methods end Properties "

        ''' <summary>
        ''' The SOAPAction and both namespaces in this attribute must match the service contract, or
        ''' the service will not recognise the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/EnableKiosk", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Sub EnableKiosk(ByVal EntityID As String, ByVal EntityName As String, ByVal MaxDeposit As Integer)
            ' The name passed to Invoke must be that of the method carrying the attribute. The
            ' array must list the parameters in declaration order, because the wrapped style
            ' writes them as child elements in that sequence.
            Me.Invoke("EnableKiosk", New Object() {EntityID, EntityName, MaxDeposit})
        End Sub

        ''' <summary>
        ''' The Begin and End methods have no attribute of their own. BeginInvoke finds the
        ''' attribute of the synchronous method through the "EnableKiosk" name, so renaming that
        ''' method breaks both.
        ''' </summary>
        Public Function BeginEnableKiosk(ByVal EntityID As String, ByVal EntityName As String, ByVal MaxDeposit As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback runs when the request completes, and asyncState comes back through the
            ' AsyncState of the returned IAsyncResult.
            Return Me.BeginInvoke("EnableKiosk", New Object() {EntityID, EntityName, MaxDeposit}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Pass the IAsyncResult returned by BeginEnableKiosk, not one from another Begin call.
        ''' </summary>
        Public Sub EndEnableKiosk(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke rethrows any fault from the call, so calling it is the only way to see a
            ' failed asynchronous request.
            Me.EndInvoke(asyncResult)
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/DisableKiosk", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Sub DisableKiosk()
            ' An empty array sends the request element with no parameters.
            Me.Invoke("DisableKiosk", New Object(-1) {})
        End Sub

        ''' <summary>
        ''' Works like BeginEnableKiosk, sending no parameters.
        ''' </summary>
        Public Function BeginDisableKiosk(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DisableKiosk", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Rethrows any fault of the request, as EndEnableKiosk does.
        ''' </summary>
        Public Sub EndDisableKiosk(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/KioskRunning", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function KioskRunning() As Boolean
            ' The call blocks until the reply arrives or the Timeout inherited from
            ' SoapHttpClientProtocol expires, which is 100 seconds unless changed.
            Dim results() As Object = Me.Invoke("KioskRunning", New Object(-1) {})
            ' Invoke returns the return value first and then any out parameters, so results(0) is
            ' the reply value.
            Return CType(results(0), Boolean)
        End Function

        Public Function BeginKioskRunning(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("KioskRunning", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndKioskRunning(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' EndInvoke returns the same array layout as Invoke, so the reply value is again at
            ' index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Same pattern as KioskRunning: no parameters, and a Boolean read from the first reply
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/FoundBillAcceptor", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function FoundBillAcceptor() As Boolean
            Dim results() As Object = Me.Invoke("FoundBillAcceptor", New Object(-1) {})
            Return CType(results(0), Boolean)
        End Function

        Public Function BeginFoundBillAcceptor(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FoundBillAcceptor", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndFoundBillAcceptor(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Same pattern as FoundBillAcceptor, for the other acceptor query.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/FoundCoinAcceptor", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function FoundCoinAcceptor() As Boolean
            Dim results() As Object = Me.Invoke("FoundCoinAcceptor", New Object(-1) {})
            Return CType(results(0), Boolean)
        End Function

        Public Function BeginFoundCoinAcceptor(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FoundCoinAcceptor", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndFoundCoinAcceptor(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Same no-parameter Boolean query as the acceptor checks, with its own Begin and End pair
        ''' below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/IsNewCredit", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function IsNewCredit() As Boolean
            Dim results() As Object = Me.Invoke("IsNewCredit", New Object(-1) {})
            Return CType(results(0), Boolean)
        End Function

        Public Function BeginIsNewCredit(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsNewCredit", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndIsNewCredit(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Offered only synchronously here, and there is no reply value to read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/KillService", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Sub KillService()
            Me.Invoke("KillService", New Object(-1) {})
        End Sub

        ''' <summary>
        ''' The card-reader operations from here on have no Begin and End pairs in this class, so
        ''' each of them blocks the calling thread.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/InitializeReader", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function InitializeReader() As SmartCardError
            ' The reply element is deserialized into the nested SmartCardError class, so the
            ' caller checks ErrorCode rather than catching an exception for card-level failures.
            Dim results() As Object = Me.Invoke("InitializeReader", New Object(-1) {})
            Return CType(results(0), SmartCardError)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/IsCardPresent", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function IsCardPresent() As Boolean
            ' Like the other Boolean queries, this reads results(0) and casts it without further
            ' checks.
            Dim results() As Object = Me.Invoke("IsCardPresent", New Object(-1) {})
            Return CType(results(0), Boolean)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/IsValid", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function IsValid() As Boolean
            Dim results() As Object = Me.Invoke("IsValid", New Object(-1) {})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Returned as a string exactly as received, with no parsing on this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/GetLastLoadID", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetLastLoadID() As String
            Dim results() As Object = Me.Invoke("GetLastLoadID", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The value is sent as a single wrapped child element and nothing is returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/SetLastLoadID", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Sub SetLastLoadID(ByVal Value As String)
            Me.Invoke("SetLastLoadID", New Object() {Value})
        End Sub

        ''' <summary>
        ''' Same result handling as InitializeReader: the outcome is in ErrorCode, with any text in
        ''' ErrorMessage.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/ReadCard", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function ReadCard() As SmartCardError
            Dim results() As Object = Me.Invoke("ReadCard", New Object(-1) {})
            Return CType(results(0), SmartCardError)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/GetResidentID", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetResidentID() As Long
            ' The reply arrives as an XML long and is cast to a VB Long, a 64-bit value.
            Dim results() As Object = Me.Invoke("GetResidentID", New Object(-1) {})
            Return CType(results(0), Long)
        End Function

        ''' <summary>
        ''' Sends a 64-bit Long, matching the type that GetResidentID reads back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/SetResidentID", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Sub SetResidentID(ByVal Value As Long)
            Me.Invoke("SetResidentID", New Object() {Value})
        End Sub

        ''' <summary>
        ''' Returns a SmartCardError, like ReadCard and InitializeReader.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/WriteCard", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function WriteCard() As SmartCardError
            Dim results() As Object = Me.Invoke("WriteCard", New Object(-1) {})
            Return CType(results(0), SmartCardError)
        End Function

        ''' <summary>
        ''' Sends no parameters and returns nothing, so only an exception shows that it failed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/FinalizeReader", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Sub FinalizeReader()
            Me.Invoke("FinalizeReader", New Object(-1) {})
        End Sub

        ''' <summary>
        ''' Returned as the raw string from the reply, with no conversion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/GetCSN", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetCSN() As String
            Dim results() As Object = Me.Invoke("GetCSN", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/GetBalance", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Function GetBalance() As String
            ' The balance travels as a string both ways, and this client neither parses nor
            ' formats it.
            Dim results() As Object = Me.Invoke("GetBalance", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Counterpart of GetBalance: whatever string the caller passes is sent unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://BookingKiosk/ICommunication/SetBalance", RequestNamespace:="http://BookingKiosk", ResponseNamespace:="http://BookingKiosk", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
        Public Sub SetBalance(ByVal Value As String)
            ' The single value is wrapped as the only child element of the request.
            Me.Invoke("SetBalance", New Object() {Value})
        End Sub

        <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://BookingKiosk"), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         Serializable()>
        Public Class SmartCardError

            ''' <summary>
            ''' An enum field starts at 0, which is Success, so a reply that omits ErrorCode reads
            ''' as success.
            ''' </summary>
            Private errorCodeField As SmartCardErrorEnum

            ''' <summary>
            ''' Stays Nothing when the reply has no message element.
            ''' </summary>
            Private errorMessageField As String

            ''' <summary>
            ''' XmlSerializer fills this through the public setter, so the property needs both Get
            ''' and Set to be deserialized.
            ''' </summary>
            Public Property ErrorCode() As SmartCardErrorEnum
                Get
                    Return Me.errorCodeField
                End Get
                Set(value As SmartCardErrorEnum)
                    Me.errorCodeField = value
                End Set
            End Property

            ''' <summary>
            ''' Both properties are read and written as XML elements, under the namespace set on the
            ''' class.
            ''' </summary>
            Public Property ErrorMessage() As String
                Get
                    Return Me.errorMessageField
                End Get
                Set(value As String)
                    Me.errorMessageField = value
                End Set
            End Property

        End Class

        ''' <summary>
        ''' XmlSerializer writes enum members by name rather than number. Member names must
        ''' therefore match the values the service sends.
        ''' </summary>
        <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://BookingKiosk"), _
         [Serializable]()>
        Public Enum SmartCardErrorEnum
            ''' <summary>
            ''' Success is 0, the default value of the enum, so a newly created SmartCardError
            ''' reports Success until ErrorCode is set.
            ''' </summary>
            Success = 0
            NoCardReaderFound = 1
            FailedToInitializeReader = 2
            GenericError = 3
            HighValuePurseSetup = 4
            InvalidCardData = 5
            CardSwapped = 6
            ''' <summary>
            ''' A name sent by the service that is not listed here makes deserialization of the
            ''' reply fail, and that failure surfaces as an exception from Invoke.
            ''' </summary>
            InvalidLastLoadID = 7
        End Enum
#End Region

    End Class

End Namespace
