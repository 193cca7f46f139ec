' Client-side proxy that turns ordinary method calls into SOAP document/literal requests against a
' card-deposit web service, and turns the replies back into typed objects. The operations cover
' card authorization with plain or encrypted track data, saving a swiped card, reading and
' deleting stored payment methods, querying transactions by status, customer, date range or batch
' date, and reading or updating customer and transaction records. Each operation appears as a
' blocking function plus a Begin/End pair. The blocking function and its Begin send the same
' operation name and argument array through the base class, which builds the message from the
' attribute on the blocking function. The only state the class sets itself is the endpoint Url,
' assigned in the constructor and used by every later call on the instance. An End method must
' receive the IAsyncResult returned by the Begin method of the same operation on the same
' instance.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ResidentCardService
    ''' <summary>
    ''' Inheriting SoapHttpClientProtocol supplies the HTTP transport, the XmlSerializer-based
    ''' message building, and the Timeout, Credentials and Proxy settings used by every method here.
    ''' The binding attribute fixes the binding name and the XML namespace the operations belong to.
    ''' DebuggerStepThrough makes the debugger step over these wrappers, and
    ''' DesignerCategory("code") opens the class in the code editor instead of a component designer.
    ''' </summary>
    <System.Web.Services.WebServiceBindingAttribute(Name:="CCServiceLegacySoap", [Namespace]:="http://secure.cardservice.example/Legacy"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CCServiceLegacy
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Sub New()
            ' VB requires MyBase.New as the first statement of a constructor. It installs the
            ' protocol defaults, including a Timeout of 100000 milliseconds that each blocking
            ' call below inherits unless a caller changes it.
            MyBase.New
            ' Each new instance starts on this fixed HTTPS endpoint. Invoke and BeginInvoke read
            ' Url when they build each request, so assigning another address after construction
            ' redirects all later calls made through that instance.
            Me.Url = "https://deposits.cardservice.example/deposittest/secureservice/ccservicelegacy.asmx"
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/AuthorizeCreditCard", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AuthorizeCreditCard(ByVal Testmode As Boolean, ByVal Password As String, ByVal DepositorGUID As System.Guid, ByVal RecipientGUID As System.Guid, ByVal Request As clCCAuthorizeRequest) As CCAuthorizeResponse
            ' The string passed to Invoke must equal this function's own name, because the base
            ' class finds the SoapDocumentMethod attribute by that name to learn the action,
            ' namespaces and element names. The array's five positions bind to the parameters in
            ' declared order, so swapping DepositorGUID and RecipientGUID still compiles and sends
            ' each Guid under the other's element name.
            Dim results() As Object = Me.Invoke("AuthorizeCreditCard", New Object() {Testmode, Password, DepositorGUID, RecipientGUID, Request})
            ' Invoke puts the deserialized return value at index 0, with any ByRef values after
            ' it, and this operation has none. A SOAP fault arrives as a SoapException and a
            ' network failure as a WebException, both thrown from Invoke, so this cast runs only
            ' on a successful reply.
            Return CType(results(0),CCAuthorizeResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginAuthorizeCreditCard(ByVal Testmode As Boolean, ByVal Password As String, ByVal DepositorGUID As System.Guid, ByVal RecipientGUID As System.Guid, ByVal Request As clCCAuthorizeRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes the same operation name and five-element array as the blocking call, so the
            ' attribute on AuthorizeCreditCard governs serialization here too. The method returns
            ' as soon as the request is started; callback runs on completion, and asyncState comes
            ' back as IAsyncResult.AsyncState so replies can be matched to requests.
            Return Me.BeginInvoke("AuthorizeCreditCard", New Object() {Testmode, Password, DepositorGUID, RecipientGUID, Request}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAuthorizeCreditCard(ByVal asyncResult As System.IAsyncResult) As CCAuthorizeResponse
            ' EndInvoke waits if the call has not finished and then rethrows any fault or network
            ' error, so failures on the asynchronous path surface here rather than at Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast is the only check that the IAsyncResult belonged to this operation. A
            ' handle from BeginGetCCResponse would leave a GetCCResponseResult at index 0, and
            ' this line would throw InvalidCastException.
            Return CType(results(0),CCAuthorizeResponse)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/AuthorizeCreditCardEncrypted", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AuthorizeCreditCardEncrypted(ByVal Testmode As Boolean, ByVal Password As String, ByVal DepositorGUID As System.Guid, ByVal RecipientGUID As System.Guid, ByVal Request As clCCAuthorizeRequest, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte) As CCAuthorizeEncryptedResponse
            ' Eight positions: the five of AuthorizeCreditCard in the same order, then
            ' EncryptedTrack1, EncryptedTrack2 and KSN. The XmlElement attributes make each byte
            ' array travel as base64 text, so a 16-byte array becomes 24 characters (six groups of
            ' three bytes, each written as four characters).
            Dim results() As Object = Me.Invoke("AuthorizeCreditCardEncrypted", New Object() {Testmode, Password, DepositorGUID, RecipientGUID, Request, EncryptedTrack1, EncryptedTrack2, KSN})
            ' The reply is a CCAuthorizeEncryptedResponse, a separate declared type from the plain
            ' authorization reply, so the two operations need their own result variables and their
            ' own End methods.
            Return CType(results(0),CCAuthorizeEncryptedResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginAuthorizeCreditCardEncrypted(ByVal Testmode As Boolean, ByVal Password As String, ByVal DepositorGUID As System.Guid, ByVal RecipientGUID As System.Guid, ByVal Request As clCCAuthorizeRequest, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This signature carries no XmlElement attributes, yet the arrays are still sent as
            ' base64, because serialization follows the attributed AuthorizeCreditCardEncrypted
            ' found under the same name. The array must keep the same eight-position order.
            Return Me.BeginInvoke("AuthorizeCreditCardEncrypted", New Object() {Testmode, Password, DepositorGUID, RecipientGUID, Request, EncryptedTrack1, EncryptedTrack2, KSN}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAuthorizeCreditCardEncrypted(ByVal asyncResult As System.IAsyncResult) As CCAuthorizeEncryptedResponse
            ' Must receive the handle from BeginAuthorizeCreditCardEncrypted. A handle from
            ' BeginAuthorizeCreditCard would complete normally here but fail the cast on the next
            ' line, since its reply is a CCAuthorizeResponse.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CCAuthorizeEncryptedResponse)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/SaveSwipedCardEncrypted", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveSwipedCardEncrypted(ByVal Password As String, ByVal ResidentGUID As System.Guid, ByVal Type As PaymentMethodTypes, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Track1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Track2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte) As Integer
            ' Six positions, with Password first and no Testmode flag, unlike the two
            ' authorization operations. Track1, Track2 and KSN are base64-encoded by their
            ' XmlElement attributes, while Type is written by XmlSerializer according to however
            ' PaymentMethodTypes is declared.
            Dim results() As Object = Me.Invoke("SaveSwipedCardEncrypted", New Object() {Password, ResidentGUID, Type, Track1, Track2, KSN})
            ' CType from Object uses VB's runtime conversion. A boxed Integer unboxes directly,
            ' and if results(0) were Nothing the result would be 0, which cannot be told apart
            ' from a returned zero.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveSwipedCardEncrypted(ByVal Password As String, ByVal ResidentGUID As System.Guid, ByVal Type As PaymentMethodTypes, ByVal Track1() As Byte, ByVal Track2() As Byte, ByVal KSN() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same six-element array as SaveSwipedCardEncrypted. The integer reply is
            ' not handed to callback; it can be read only by calling EndSaveSwipedCardEncrypted
            ' with the returned handle.
            Return Me.BeginInvoke("SaveSwipedCardEncrypted", New Object() {Password, ResidentGUID, Type, Track1, Track2, KSN}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveSwipedCardEncrypted(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Any fault from the save is rethrown at this line, so a callback that calls End needs
            ' its own exception handling, because nothing else observes the error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' CType from Object converts rather than only unboxing. A mismatched handle from
            ' BeginDeletePaymentMethod would therefore turn a Boolean True into -1 here instead of
            ' throwing.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetPaymentMethodsV2", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPaymentMethodsV2(ByVal UserGUID As System.Guid) As WSPaymentMethod2()
            ' The user Guid is the only argument. XmlSerializer writes a Guid as its 36-character
            ' hyphenated text, 32 hex digits plus four hyphens.
            Dim results() As Object = Me.Invoke("GetPaymentMethodsV2", New Object() {UserGUID})
            ' When results(0) is Nothing this cast returns Nothing, not an empty array, so the
            ' result has to be tested for Nothing before Length is read or the array is looped
            ' over.
            Return CType(results(0),WSPaymentMethod2())
        End Function
        
        '''<remarks/>
        Public Function BeginGetPaymentMethodsV2(ByVal UserGUID As System.Guid, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin counterpart with the one-element Guid array. Besides using the callback, a
            ' caller can wait on IAsyncResult.AsyncWaitHandle or simply call
            ' EndGetPaymentMethodsV2, which blocks until the reply arrives.
            Return Me.BeginInvoke("GetPaymentMethodsV2", New Object() {UserGUID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPaymentMethodsV2(ByVal asyncResult As System.IAsyncResult) As WSPaymentMethod2()
            ' Pairs only with BeginGetPaymentMethodsV2. Calling Abort on this instance while the
            ' request is outstanding cancels it, and the cancellation then surfaces here as a
            ' WebException.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same WSPaymentMethod2 array cast as the blocking call. A handle from
            ' BeginGetPaymentMethodByUniqueID would hold a single WSPaymentMethod2, not an array,
            ' and would fail here.
            Return CType(results(0),WSPaymentMethod2())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetPaymentMethodByUniqueID", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPaymentMethodByUniqueID(ByVal UserGUID As System.Guid, ByVal PaymentMethodID As Integer) As WSPaymentMethod2
            ' Two positions, UserGUID then PaymentMethodID. Unlike GetPaymentMethodsV2, the reply
            ' is cast to a single WSPaymentMethod2 rather than an array.
            Dim results() As Object = Me.Invoke("GetPaymentMethodByUniqueID", New Object() {UserGUID, PaymentMethodID})
            ' If the reply carries no payment method, results(0) is Nothing and the cast passes
            ' Nothing through, so callers test the result before using its members.
            Return CType(results(0),WSPaymentMethod2)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPaymentMethodByUniqueID(ByVal UserGUID As System.Guid, ByVal PaymentMethodID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same two-element array. PaymentMethodID must stay in position 1,
            ' because positions, not names, bind values to parameters.
            Return Me.BeginInvoke("GetPaymentMethodByUniqueID", New Object() {UserGUID, PaymentMethodID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPaymentMethodByUniqueID(ByVal asyncResult As System.IAsyncResult) As WSPaymentMethod2
            ' Waits for and completes the lookup started by BeginGetPaymentMethodByUniqueID,
            ' rethrowing any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Single-object cast. A handle from BeginGetPaymentMethodsV2 would hold a
            ' WSPaymentMethod2 array at index 0 and fail here with InvalidCastException.
            Return CType(results(0),WSPaymentMethod2)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/DeletePaymentMethod", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeletePaymentMethod(ByVal Password As String, ByVal OwnerGUID As System.Guid, ByVal PaymentTicket As System.Guid) As Boolean
            ' Three positions: Password, OwnerGUID, PaymentTicket. Both Guids share a type, so
            ' transposing them compiles and sends each under the other's element name.
            Dim results() As Object = Me.Invoke("DeletePaymentMethod", New Object() {Password, OwnerGUID, PaymentTicket})
            ' CType to Boolean maps a Nothing result to False, the same value as an explicit False
            ' reply, so the return value alone cannot tell the two apart.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginDeletePaymentMethod(ByVal Password As String, ByVal OwnerGUID As System.Guid, ByVal PaymentTicket As System.Guid, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete with the same three arguments. The outcome, including any fault,
            ' is known only once EndDeletePaymentMethod is called with this handle.
            Return Me.BeginInvoke("DeletePaymentMethod", New Object() {Password, OwnerGUID, PaymentTicket}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeletePaymentMethod(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Every Begin should be matched by one End call; otherwise the Boolean reply and any
            ' error from the delete are never observed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A handle from another Boolean-returning operation, such as BeginUpdateATMCustomer,
            ' passes this cast unchanged, so matching Begin and End pairs is left to the caller.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetUpdatedTransactionInfo", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUpdatedTransactionInfo(ByVal LastTransID As Integer) As CCTransaction()
            ' LastTransID is the single integer argument. The reply element type is CCTransaction,
            ' a different declared type from the wsATMTransaction arrays returned by the
            ' GetTransactions operations further down.
            Dim results() As Object = Me.Invoke("GetUpdatedTransactionInfo", New Object() {LastTransID})
            ' Nothing at index 0 gives Nothing here, not a zero-length CCTransaction array.
            Return CType(results(0),CCTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetUpdatedTransactionInfo(ByVal LastTransID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' LastTransID is an Integer, so the array holds a boxed copy, and the request carries
            ' the value as it was at the moment of this call.
            Return Me.BeginInvoke("GetUpdatedTransactionInfo", New Object() {LastTransID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetUpdatedTransactionInfo(ByVal asyncResult As System.IAsyncResult) As CCTransaction()
            ' Completes the request started by BeginGetUpdatedTransactionInfo, waiting first if
            ' the reply has not yet arrived.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),CCTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetCCResponse", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCCResponse(ByVal TransGUID As System.Guid) As GetCCResponseResult
            ' Sends the transaction Guid alone and gets back a GetCCResponseResult, a declared
            ' type separate from both authorization reply types.
            Dim results() As Object = Me.Invoke("GetCCResponse", New Object() {TransGUID})
            ' Single-object cast, with Nothing at index 0 yielding Nothing.
            Return CType(results(0),GetCCResponseResult)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCCResponse(ByVal TransGUID As System.Guid, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form taking the Guid. asyncState can carry that same Guid, so the callback
            ' knows which transaction a reply belongs to.
            Return Me.BeginInvoke("GetCCResponse", New Object() {TransGUID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCCResponse(ByVal asyncResult As System.IAsyncResult) As GetCCResponseResult
            ' Rethrows any fault from the lookup, so the caller's handling of a failed
            ' GetCCResponse belongs around this call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),GetCCResponseResult)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsAll", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsAll() As wsATMTransaction()
            ' New Object(-1) {} declares an array with upper bound -1, that is, zero elements, so
            ' the request is just the wrapper element for the operation with nothing inside.
            Dim results() As Object = Me.Invoke("GetTransactionsAll", New Object(-1) {})
            ' Casts to an array of wsATMTransaction, the element type shared by GetTransactionByID
            ' and every GetTransactions operation. Nothing at index 0 stays Nothing.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsAll(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form also sends the empty array; callback and asyncState are the only
            ' values the caller supplies.
            Return Me.BeginInvoke("GetTransactionsAll", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsAll(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Waits for the unfiltered listing if it is still in progress; a large reply is read
            ' and deserialized in full before this returns.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' All of those queries share wsATMTransaction(), so a handle from any of them passes
            ' this cast, and a wrong pairing of Begin and End goes unnoticed here.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionByID", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionByID(ByVal ID As Integer) As wsATMTransaction()
            ' Sends the integer ID as the single argument, yet the reply is still cast to an array
            ' of wsATMTransaction. A caller after one record reads element 0 after checking for
            ' Nothing and zero length.
            Dim results() As Object = Me.Invoke("GetTransactionByID", New Object() {ID})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionByID(ByVal ID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the one-element ID array, in the same position as the blocking call.
            Return Me.BeginInvoke("GetTransactionByID", New Object() {ID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionByID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes GetTransactionByID and rethrows any error raised during it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Array cast, as in the blocking call: one logical record still arrives wrapped in an
            ' array or as Nothing.
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsNewerThanID", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsNewerThanID(ByVal ID As Integer) As wsATMTransaction()
            ' Same one-integer request shape as GetTransactionByID, but under a different
            ' operation name, so only the name string and its attribute decide which query the
            ' server runs.
            Dim results() As Object = Me.Invoke("GetTransactionsNewerThanID", New Object() {ID})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsNewerThanID(ByVal ID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string must match GetTransactionsNewerThanID exactly, including case. With
            ' a different spelling the base class cannot find the method metadata and throws
            ' instead of sending.
            Return Me.BeginInvoke("GetTransactionsNewerThanID", New Object() {ID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsNewerThanID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the newer-than query started by the Begin method above and rethrows any
            ' fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsApprovedAllCustomers", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedAllCustomers() As wsATMTransaction()
            ' No arguments, sent as the empty array; the filter is carried entirely by the
            ' operation name.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedAllCustomers", New Object(-1) {})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsApprovedAllCustomers(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the empty argument array, matching the blocking call.
            Return Me.BeginInvoke("GetTransactionsApprovedAllCustomers", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsApprovedAllCustomers(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the approved-transactions listing and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsApprovedAllCustomersBetweenDates", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedAllCustomersBetweenDates(ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' StartDate goes in position 0 and EndDate in position 1. Both are Date, so swapping
            ' them compiles and reverses the range sent to the server.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedAllCustomersBetweenDates", New Object() {StartDate, EndDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsApprovedAllCustomersBetweenDates(ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' XmlSerializer writes each Date as an xsd:dateTime including the time of day, so a
            ' value with no time part is sent as midnight. The value's DateTimeKind decides
            ' whether a UTC offset, a Z, or neither is written.
            Return Me.BeginInvoke("GetTransactionsApprovedAllCustomersBetweenDates", New Object() {StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsApprovedAllCustomersBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the ranged query and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsApprovedACHCustomers", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedACHCustomers() As wsATMTransaction()
            ' Another parameterless query. It differs from GetTransactionsApprovedAllCustomers
            ' only in the name string, which selects the operation the server runs.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedACHCustomers", New Object(-1) {})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsApprovedACHCustomers(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form sending the empty array under this operation's own name.
            Return Me.BeginInvoke("GetTransactionsApprovedACHCustomers", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsApprovedACHCustomers(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes this parameterless query and rethrows any fault raised during it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsApprovedACHCustomersBetweenDates", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedACHCustomersBetweenDates(ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' Same two-Date request as GetTransactionsApprovedAllCustomersBetweenDates; only the
            ' operation name differs, and the StartDate/EndDate order matters in the same way.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedACHCustomersBetweenDates", New Object() {StartDate, EndDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsApprovedACHCustomersBetweenDates(ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Positions 0 and 1 must match the blocking function's StartDate and EndDate, because
            ' this call uses that function's parameter metadata.
            Return Me.BeginInvoke("GetTransactionsApprovedACHCustomersBetweenDates", New Object() {StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsApprovedACHCustomersBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the ranged query and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsApprovedNonACHCustomers", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedNonACHCustomers() As wsATMTransaction()
            ' Parameterless counterpart of the ACH listing, under a name of its own.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedNonACHCustomers", New Object(-1) {})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsApprovedNonACHCustomers(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the empty array.
            Return Me.BeginInvoke("GetTransactionsApprovedNonACHCustomers", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsApprovedNonACHCustomers(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the parameterless query and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsApprovedNonACHCustomersBetweenDates", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedNonACHCustomersBetweenDates(ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' Two Date positions, ordered StartDate then EndDate like the other ranged queries.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedNonACHCustomersBetweenDates", New Object() {StartDate, EndDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsApprovedNonACHCustomersBetweenDates(ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin array repeats the blocking function's two-Date order.
            Return Me.BeginInvoke("GetTransactionsApprovedNonACHCustomersBetweenDates", New Object() {StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsApprovedNonACHCustomersBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the ranged query and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsApprovedForCustomerID", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedForCustomerID(ByVal CustomerID As Integer) As wsATMTransaction()
            ' CustomerID is the single Integer argument. Its boxed copy is what gets serialized,
            ' so later changes to the caller's variable do not affect this request.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedForCustomerID", New Object() {CustomerID})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsApprovedForCustomerID(ByVal CustomerID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the one-element CustomerID array.
            Return Me.BeginInvoke("GetTransactionsApprovedForCustomerID", New Object() {CustomerID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsApprovedForCustomerID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the per-customer query and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsApprovedForCustomerIDBetweenDates", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsApprovedForCustomerIDBetweenDates(ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' Three positions: CustomerID, StartDate, EndDate. The Integer cannot be mixed up with
            ' the Dates by type, but the two Dates can be swapped without a compile error.
            Dim results() As Object = Me.Invoke("GetTransactionsApprovedForCustomerIDBetweenDates", New Object() {CustomerID, StartDate, EndDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsApprovedForCustomerIDBetweenDates(ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three-position order as the blocking function; any other order binds values to
            ' the wrong parameters.
            Return Me.BeginInvoke("GetTransactionsApprovedForCustomerIDBetweenDates", New Object() {CustomerID, StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsApprovedForCustomerIDBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the per-customer ranged query and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsFailed", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsFailed() As wsATMTransaction()
            ' Parameterless query for failed transactions. The reply uses the same
            ' wsATMTransaction element type as the approved queries, so the result type does not
            ' show which status was asked for.
            Dim results() As Object = Me.Invoke("GetTransactionsFailed", New Object(-1) {})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsFailed(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the empty array.
            Return Me.BeginInvoke("GetTransactionsFailed", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsFailed(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the failed-transactions listing and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsFailedBetweenDates", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsFailedBetweenDates(ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' StartDate then EndDate, following the same rule as the approved ranged queries.
            Dim results() As Object = Me.Invoke("GetTransactionsFailedBetweenDates", New Object() {StartDate, EndDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsFailedBetweenDates(ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin array keeps the two-Date order of the blocking function.
            Return Me.BeginInvoke("GetTransactionsFailedBetweenDates", New Object() {StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsFailedBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the ranged failed query and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsFailedForCustomerID", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsFailedForCustomerID(ByVal CustomerID As Integer) As wsATMTransaction()
            ' CustomerID is the only argument for this failed-transactions query.
            Dim results() As Object = Me.Invoke("GetTransactionsFailedForCustomerID", New Object() {CustomerID})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsFailedForCustomerID(ByVal CustomerID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the CustomerID array.
            Return Me.BeginInvoke("GetTransactionsFailedForCustomerID", New Object() {CustomerID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsFailedForCustomerID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the per-customer failed query and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsFailedForCustomerIDBetweenDates", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsFailedForCustomerIDBetweenDates(ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' Three positions, CustomerID, StartDate, EndDate; the two Dates are interchangeable
            ' by type, so their order carries the meaning.
            Dim results() As Object = Me.Invoke("GetTransactionsFailedForCustomerIDBetweenDates", New Object() {CustomerID, StartDate, EndDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsFailedForCustomerIDBetweenDates(ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin array mirrors that three-position order exactly.
            Return Me.BeginInvoke("GetTransactionsFailedForCustomerIDBetweenDates", New Object() {CustomerID, StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsFailedForCustomerIDBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the query and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsVoided", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsVoided() As wsATMTransaction()
            ' Parameterless query for voided transactions; again only the name differs from the
            ' approved and failed listings.
            Dim results() As Object = Me.Invoke("GetTransactionsVoided", New Object(-1) {})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsVoided(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the empty array.
            Return Me.BeginInvoke("GetTransactionsVoided", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsVoided(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the voided listing and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsVoidedBetweenDates", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsVoidedBetweenDates(ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' StartDate then EndDate, written as xsd:dateTime values as in the other ranged
            ' queries.
            Dim results() As Object = Me.Invoke("GetTransactionsVoidedBetweenDates", New Object() {StartDate, EndDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsVoidedBetweenDates(ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-Date order as the blocking function.
            Return Me.BeginInvoke("GetTransactionsVoidedBetweenDates", New Object() {StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsVoidedBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the ranged voided query and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsVoidedForCustomerID", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsVoidedForCustomerID(ByVal CustomerID As Integer) As wsATMTransaction()
            ' CustomerID is the only argument for this voided query.
            Dim results() As Object = Me.Invoke("GetTransactionsVoidedForCustomerID", New Object() {CustomerID})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsVoidedForCustomerID(ByVal CustomerID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the CustomerID array.
            Return Me.BeginInvoke("GetTransactionsVoidedForCustomerID", New Object() {CustomerID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsVoidedForCustomerID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the per-customer voided query and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsVoidedForCustomerIDBetweenDates", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsVoidedForCustomerIDBetweenDates(ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' Three positions, CustomerID, StartDate, EndDate, in the same order as the other
            ' per-customer ranged queries.
            Dim results() As Object = Me.Invoke("GetTransactionsVoidedForCustomerIDBetweenDates", New Object() {CustomerID, StartDate, EndDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsVoidedForCustomerIDBetweenDates(ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin array mirrors that order.
            Return Me.BeginInvoke("GetTransactionsVoidedForCustomerIDBetweenDates", New Object() {CustomerID, StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsVoidedForCustomerIDBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the query and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsACHUnprocessed", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsACHUnprocessed() As wsATMTransaction()
            ' Parameterless query whose filter lives entirely in the operation name.
            Dim results() As Object = Me.Invoke("GetTransactionsACHUnprocessed", New Object(-1) {})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsACHUnprocessed(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the empty array.
            Return Me.BeginInvoke("GetTransactionsACHUnprocessed", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsACHUnprocessed(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the query and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsACHUnprocessedBetweenDates", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsACHUnprocessedBetweenDates(ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' StartDate then EndDate, following the same order rule as every ranged query here.
            Dim results() As Object = Me.Invoke("GetTransactionsACHUnprocessedBetweenDates", New Object() {StartDate, EndDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsACHUnprocessedBetweenDates(ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-Date order as the blocking function.
            Return Me.BeginInvoke("GetTransactionsACHUnprocessedBetweenDates", New Object() {StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsACHUnprocessedBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the ranged query and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsACHBatchDate", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsACHBatchDate(ByVal ACHBatchDate As Date) As wsATMTransaction()
            ' A single Date argument. XmlSerializer writes it as a full dateTime, so the time part
            ' of ACHBatchDate is sent as well, not just the day.
            Dim results() As Object = Me.Invoke("GetTransactionsACHBatchDate", New Object() {ACHBatchDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsACHBatchDate(ByVal ACHBatchDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the one-element ACHBatchDate array.
            Return Me.BeginInvoke("GetTransactionsACHBatchDate", New Object() {ACHBatchDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsACHBatchDate(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the batch-date query and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsACHUnprocessedByCustomerID", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsACHUnprocessedByCustomerID(ByVal CustomerID As Integer) As wsATMTransaction()
            ' CustomerID is the only argument; this operation's name uses By rather than For, and
            ' the string must match it exactly.
            Dim results() As Object = Me.Invoke("GetTransactionsACHUnprocessedByCustomerID", New Object() {CustomerID})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsACHUnprocessedByCustomerID(ByVal CustomerID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the CustomerID array.
            Return Me.BeginInvoke("GetTransactionsACHUnprocessedByCustomerID", New Object() {CustomerID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsACHUnprocessedByCustomerID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the per-customer query and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsACHUnprocessedByCustomerIDBetweenDates", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsACHUnprocessedByCustomerIDBetweenDates(ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' Three positions, CustomerID, StartDate, EndDate; only the Dates can be transposed
            ' without a compile error.
            Dim results() As Object = Me.Invoke("GetTransactionsACHUnprocessedByCustomerIDBetweenDates", New Object() {CustomerID, StartDate, EndDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsACHUnprocessedByCustomerIDBetweenDates(ByVal CustomerID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin array mirrors the three-position order.
            Return Me.BeginInvoke("GetTransactionsACHUnprocessedByCustomerIDBetweenDates", New Object() {CustomerID, StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsACHUnprocessedByCustomerIDBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the query and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsACHBatchDateByCustomerID", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsACHBatchDateByCustomerID(ByVal CustomerID As Integer, ByVal ACHBatchDate As Date) As wsATMTransaction()
            ' Two positions, CustomerID then ACHBatchDate; the differing types make a
            ' transposition a runtime problem rather than a silent one.
            Dim results() As Object = Me.Invoke("GetTransactionsACHBatchDateByCustomerID", New Object() {CustomerID, ACHBatchDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsACHBatchDateByCustomerID(ByVal CustomerID As Integer, ByVal ACHBatchDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same two positions.
            Return Me.BeginInvoke("GetTransactionsACHBatchDateByCustomerID", New Object() {CustomerID, ACHBatchDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsACHBatchDateByCustomerID(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the query and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetTransactionsACHBatchDateByCustomerIDBetweenDates", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransactionsACHBatchDateByCustomerIDBetweenDates(ByVal CustomerID As Integer, ByVal ACHBatchDate As Date, ByVal StartDate As Date, ByVal EndDate As Date) As wsATMTransaction()
            ' Four positions: CustomerID, ACHBatchDate, StartDate, EndDate. Three of them are
            ' Date, so any reordering among positions 1 to 3 compiles; passing the batch date
            ' third, for example, would send it as the range start.
            Dim results() As Object = Me.Invoke("GetTransactionsACHBatchDateByCustomerIDBetweenDates", New Object() {CustomerID, ACHBatchDate, StartDate, EndDate})
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransactionsACHBatchDateByCustomerIDBetweenDates(ByVal CustomerID As Integer, ByVal ACHBatchDate As Date, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin array must repeat that exact four-position order, since this call uses the
            ' blocking function's parameter metadata.
            Return Me.BeginInvoke("GetTransactionsACHBatchDateByCustomerIDBetweenDates", New Object() {CustomerID, ACHBatchDate, StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransactionsACHBatchDateByCustomerIDBetweenDates(ByVal asyncResult As System.IAsyncResult) As wsATMTransaction()
            ' Completes the four-argument query and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMTransaction())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetCustomersAll", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomersAll() As wsATMCustomer()
            ' Customer queries return arrays of wsATMCustomer; this one sends no arguments.
            Dim results() As Object = Me.Invoke("GetCustomersAll", New Object(-1) {})
            ' Nothing at index 0 yields Nothing rather than an empty wsATMCustomer array.
            Return CType(results(0),wsATMCustomer())
        End Function
        
        '''<remarks/>
        Public Function BeginGetCustomersAll(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the empty array.
            Return Me.BeginInvoke("GetCustomersAll", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCustomersAll(ByVal asyncResult As System.IAsyncResult) As wsATMCustomer()
            ' Completes the customer listing and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A handle from any other wsATMCustomer() operation would also pass this cast, so the
            ' pairing is not checked by type.
            Return CType(results(0),wsATMCustomer())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetCustomersAllACH", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomersAllACH() As wsATMCustomer()
            ' Parameterless customer listing under its own name.
            Dim results() As Object = Me.Invoke("GetCustomersAllACH", New Object(-1) {})
            Return CType(results(0),wsATMCustomer())
        End Function
        
        '''<remarks/>
        Public Function BeginGetCustomersAllACH(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the empty array.
            Return Me.BeginInvoke("GetCustomersAllACH", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCustomersAllACH(ByVal asyncResult As System.IAsyncResult) As wsATMCustomer()
            ' Completes the listing and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMCustomer())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetCustomersAllNonACH", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomersAllNonACH() As wsATMCustomer()
            ' Parameterless customer listing, complementary in name to GetCustomersAllACH.
            Dim results() As Object = Me.Invoke("GetCustomersAllNonACH", New Object(-1) {})
            Return CType(results(0),wsATMCustomer())
        End Function
        
        '''<remarks/>
        Public Function BeginGetCustomersAllNonACH(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the empty array.
            Return Me.BeginInvoke("GetCustomersAllNonACH", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCustomersAllNonACH(ByVal asyncResult As System.IAsyncResult) As wsATMCustomer()
            ' Completes the listing and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMCustomer())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetCustomerByID", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomerByID(ByVal CustomerID As Integer) As wsATMCustomer()
            ' The Integer CustomerID is the only argument, yet the reply is an array of
            ' wsATMCustomer like the unfiltered listing, so callers read element 0 after checking
            ' for Nothing and length.
            Dim results() As Object = Me.Invoke("GetCustomerByID", New Object() {CustomerID})
            Return CType(results(0),wsATMCustomer())
        End Function
        
        '''<remarks/>
        Public Function BeginGetCustomerByID(ByVal CustomerID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the CustomerID array.
            Return Me.BeginInvoke("GetCustomerByID", New Object() {CustomerID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCustomerByID(ByVal asyncResult As System.IAsyncResult) As wsATMCustomer()
            ' Completes the lookup and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMCustomer())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/GetCustomerByCode", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomerByCode(ByVal Code As String) As wsATMCustomer()
            ' Code is a String, so this lookup differs from GetCustomerByID only in the argument
            ' type and the operation name; the reply is still an array.
            Dim results() As Object = Me.Invoke("GetCustomerByCode", New Object() {Code})
            Return CType(results(0),wsATMCustomer())
        End Function
        
        '''<remarks/>
        Public Function BeginGetCustomerByCode(ByVal Code As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the one-element Code array.
            Return Me.BeginInvoke("GetCustomerByCode", New Object() {Code}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCustomerByCode(ByVal asyncResult As System.IAsyncResult) As wsATMCustomer()
            ' Completes the lookup by code and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),wsATMCustomer())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/UpdateATMCustomer", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateATMCustomer(ByVal Customer As wsATMCustomer) As Boolean
            ' The whole wsATMCustomer object is serialized into the request, and the server works
            ' on that copy. Only a Boolean comes back, so changes made on the server do not flow
            ' back into Customer.
            Dim results() As Object = Me.Invoke("UpdateATMCustomer", New Object() {Customer})
            ' Nothing at index 0 converts to False, the same as an explicit False reply.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateATMCustomer(ByVal Customer As wsATMCustomer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form sending the Customer object as the single argument.
            Return Me.BeginInvoke("UpdateATMCustomer", New Object() {Customer}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateATMCustomer(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Completes the update and rethrows any fault from it; a fault here means no Boolean
            ' was received at all.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://secure.cardservice.example/Legacy/UpdateATMTransaction", RequestNamespace:="http://secure.cardservice.example/Legacy", ResponseNamespace:="http://secure.cardservice.example/Legacy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateATMTransaction(ByVal Trans As wsATMTransaction) As Boolean
            ' Like UpdateATMCustomer, but for one wsATMTransaction: the object's serializable
            ' members are written into the request, and the reply is only a Boolean.
            Dim results() As Object = Me.Invoke("UpdateATMTransaction", New Object() {Trans})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateATMTransaction(ByVal Trans As wsATMTransaction, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form sending the transaction object as the single argument.
            Return Me.BeginInvoke("UpdateATMTransaction", New Object() {Trans}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateATMTransaction(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Completes the transaction update and rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' This cast accepts a handle from any Boolean-returning operation, including
            ' BeginUpdateATMCustomer and BeginDeletePaymentMethod, so with mixed-up handles the
            ' result does not show which operation completed.
            Return CType(results(0),Boolean)
        End Function
    End Class
    
End Namespace
